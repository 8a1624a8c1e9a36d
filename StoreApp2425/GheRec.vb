Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Namespace Global.StoreApp2425


Public Class GheRec

    ''' <summary>
    ''' Releases a COM reference and then forces a garbage collection so that Excel's runtime
    ''' wrappers are finalized. Any failure during the release is swallowed. Because obj is passed
    ''' ByVal, setting it to Nothing clears only the local copy, so callers clear their own
    ''' variable, as exp_excel_Click does with exApp.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' GC.Collect runs in Finally, so it happens whether or not ReleaseComObject threw.
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Exports whatever dg1 currently shows to a new Excel workbook. Headers go in row 1 and data
    ''' starts in row 2. The workbook is saved as report.xls in the current working directory and
    ''' then opened in Excel. On any failure it shows the exception and quits Excel without prompts,
    ''' so no hidden Excel process is left running.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim exApp As Excel.ApplicationClass = Nothing
        Try
            Dim i, j As Integer

            ' Missing.Value fills the optional template argument of Workbooks.Add, which produces
            ' a default blank workbook.
            Dim missing As Object = System.Reflection.Missing.Value

            exApp = New Excel.ApplicationClass()
            Dim exBook As Excel.Workbook = exApp.Workbooks.Add(missing)
            Dim exSheet As Excel.Worksheet = exBook.Sheets("sheet1")

            ' Excel cells are 1-based, so grid column i is written to sheet column i + 1.
            For i = 0 To dg1.ColumnCount - 1
                exSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' The loop stops at RowCount - 2 to skip the grid's trailing new-row line. A null cell
            ' value would throw on ToString and send control to the Catch block.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel store the value as text. Columns whose
                    ' header contains "dat" therefore keep their exact text instead of being
                    ' converted to Excel dates.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        exSheet.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString()
                    Else
                        exSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString()
                    End If

                    ' "code" columns are rewritten with the apostrophe so that codes such as 007
                    ' keep their leading zeros. A header containing both "dat" and "code" simply
                    ' gets the same prefixed text written twice.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        exSheet.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString()
                    End If

                Next
            Next

            ' Column widths are fitted only after all values are written, so each column sizes to
            ' its longest entry.
            exSheet.Cells.EntireColumn.AutoFit()

            ' GetFullPath resolves report.xls against the process's current directory, which is
            ' the same path that is later opened.
            exSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            exBook.Close()
            exApp.Quit()

            ' exApp is set to Nothing right after release, so the Catch block cannot try to quit
            ' an already-released instance.
            releaseObject(exApp)
            exApp = Nothing
            releaseObject(exBook)
            releaseObject(exSheet)

            MsgBox("You can find the file report.xls")
            ' The full path is wrapped in quotes so that a directory containing spaces reaches
            ' excel.exe as a single argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            MsgBox(ex.ToString)
            If exApp IsNot Nothing Then
                ' DisplayAlerts is turned off before Quit so that Excel does not block on a save
                ' prompt for the unsaved workbook.
                exApp.DisplayAlerts = False
                exApp.Quit()
                releaseObject(exApp)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Opening the form runs the same reset as the New button, which fills the batch list and the
    ''' stock labels. This can close the form at once if no GHEE batch exists.
    ''' </summary>
    Private Sub PanRecInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Computes current ghee stock and shows it in Spc (pieces), Swt (jar weight) and Lwt (loose
    ''' weight). Each figure is the Brand row's base values, plus GHEERec receipts, minus
    ''' GHEECutMaster issues. Loose weight also adds RecLooseWt and subtracts LOOSE GHEE quantity
    ''' consumed in ProcessItem.
    ''' </summary>
    Public Sub GHEEBlockStock()
        Try
            Dim sg As Integer
            Dim sw, sl As Double

            Dim xg As Integer = 0
            Dim xw As Double = 0, xl As Double = 0
            Dim bg As Integer = 0
            Dim bw As Double = 0
            Dim rcg As Integer = 0
            Dim rcw As Double = 0, rl As Double = 0
            Dim csw As Double = 0
            Dim rows As Integer
            st = "select * from Brand where Commodity='GHEE'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rows = adp.Fill(ds1, "cha")
            ' If no GHEE row exists in Brand, the base values stay 0 instead of throwing on
            ' Rows(0).
            If Not rows = 0 Then
                ' Columns 1, 2 and 3 of the Brand row are read by position, so the table's column
                ' order must stay fixed. The string results are converted implicitly to Integer or
                ' Double.
                xg = ds1.Tables("cha").Rows(0).Item(1).ToString
                xw = ds1.Tables("cha").Rows(0).Item(2).ToString
                xl = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If

            st = "select sum(JarPcs), sum(JarWt) from GHEERec"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rows = adp.Fill(ds1, "cha")
            ' An aggregate over an empty table still returns one row, but its sums are null.
            ' DBNull.ToString is "", so this check leaves the receipt totals at 0 when GHEERec has
            ' no rows.
            If Not ds1.Tables("cha").Rows(0).Item(1).ToString = "" Then
                bg = ds1.Tables("cha").Rows(0).Item(0).ToString
                bw = ds1.Tables("cha").Rows(0).Item(1).ToString
            End If

            st = "select sum(IssJarPcs), sum(IssJarWt), sum(RecLooseWt), sum(WasteWt) from GHEECutMaster"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rows = adp.Fill(ds1, "cha")
            ' Only column 1 (the issued weight sum) is tested; the other sums are assumed to be
            ' null or non-null together with it. The WasteWt sum (column 3) is fetched but does
            ' not enter the stock figures.
            If Not ds1.Tables("cha").Rows(0).Item(1).ToString = "" Then
                rcg = ds1.Tables("cha").Rows(0).Item(0).ToString
                rcw = ds1.Tables("cha").Rows(0).Item(1).ToString
                rl = ds1.Tables("cha").Rows(0).Item(2).ToString
            End If

            st = "select sum(Qty) from ProcessItem where Commodity='LOOSE GHEE'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rows = adp.Fill(ds1, "cha")
            If Not ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                csw = ds1.Tables("cha").Rows(0).Item(0).ToString
            End If

            ' Example: base pieces 10, received 5, issued 3 gives sg = 12. Integer arithmetic is
            ' used, so pieces stay whole.
            sg = xg + bg - rcg
            sw = xw + bw - rcw
            ' Loose stock: base 2.5, plus recovered loose 4, minus LOOSE GHEE consumed 1.5, gives
            ' sl = 5.
            sl = xl + rl - csw

            Spc.Text = sg
            Swt.Text = sw

            Lwt.Text = sl


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Suggests the next ProcessMaster ID as max(ID) + 1 and puts it in cNo. An empty table yields
    ''' a null max, which ToString renders as "", so numbering starts at 1.
    ''' </summary>
    Public Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds2 As New DataSet
        r = adp.Fill(ds2, "cha")
        If ds2.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim maxM As Integer
            ' Item(0) is an Object; subtracting 0 forces late-bound numeric arithmetic before
            ' adding 1. For example, a max of 41 becomes 42, not string concatenation.
            maxM = ds2.Tables("cha").Rows(0).Item(0) - 0 + 1
            cNo.Text = maxM
        End If
    End Sub
    ''' <summary>
    ''' Resets the form for a new entry. It recomputes stock, detaches both grids, zeroes the entry
    ''' and batch fields, and reloads cNo with every GHEE batch ID in ascending order, which is the
    ''' order downMemo and upMemo step through.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try

            ' Stock is refreshed first so the labels reflect any save, update or delete done since
            ' the last reset.
            GHEEBlockStock()
            Dim dsEmpty As New DataSet
            ' Binding an empty DataSet clears the grids without leaving old columns from a
            ' previous query.
            dg1.DataSource = dsEmpty
            dg2.DataSource = dsEmpty


            Npc.Text = 0
            Nwt.Text = 0
            Brem.Text = ""
            woQty.Text = 0

            st = "select  ID from ProcessMaster where Type='GHEE' order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim c As Integer
            cNo.Items.Clear()
            For c = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(c).Item(0).ToString)
            Next
            ' With no GHEE batches the form cannot be used, so it closes. Field resets after this
            ' point still run before the handler returns.
            If r = 0 Then
                MsgBox("No Batch Found for 'GHEE'")
                Me.WindowState = FormWindowState.Normal ' Mono's Show reads a maximized form's handle after Load, which Close disposes
                Me.Close()
            End If

            co.Text = 0
            co2.Text = 0
            co3.Text = 0

            Bty.Text = ""
            Bqt.Text = 0
            BfatP.Text = 0
            BsnfP.Text = 0
            BfatK.Text = 0
            BsnfK.Text = 0

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads everything for the chosen batch. The ProcessMaster header fills the batch fields, dg2
    ''' and dg3 show its input items, and the GHEERec receipt (if any) fills Npc, Nwt and Brem and
    ''' is shown in dg1. A non-numeric cNo.Text makes CLng throw, which shows the selection error.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try

            Try
                st = "select  * from ProcessMaster where ID=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@ID", CLng(cNo.Text))
                Dim ds2 As New DataSet
                r = adp.Fill(ds2, "cha")
                ' Exit Sub inside the Try still runs the outer Finally, which is empty.
                If r = 0 Then MsgBox(" Invalid ID.") : Exit Sub



                ' ProcessMaster fields are read by column position (1, 3, 4, 6–11, 14). Inserting
                ' or reordering columns in that table would shift every field shown here.
                cdat.Text = ds2.Tables("cha").Rows(0).Item(1).ToString
                Bty.Text = ds2.Tables("cha").Rows(0).Item(3).ToString
                Bshi.Text = ds2.Tables("cha").Rows(0).Item(4).ToString
                BqtLtr.Text = ds2.Tables("cha").Rows(0).Item(6).ToString
                Bqt.Text = ds2.Tables("cha").Rows(0).Item(7).ToString
                BfatP.Text = ds2.Tables("cha").Rows(0).Item(8).ToString
                BsnfP.Text = ds2.Tables("cha").Rows(0).Item(9).ToString
                BfatK.Text = ds2.Tables("cha").Rows(0).Item(10).ToString
                BsnfK.Text = ds2.Tables("cha").Rows(0).Item(11).ToString
                Brem.Text = ds2.Tables("cha").Rows(0).Item(14).ToString

                ' These query strings are passed in for form's sake; dispItem builds its own
                ' grouped query from cNo.Text.
                st = "select * from ProcessItem where ID=" & CLng(cNo.Text)
                dispItem(st)

                st = "select * from ProcessItemOther where Id=" & CLng(cNo.Text)
                dispItemOther(st)

                st = "select  * from GHEERec where ID=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@ID", CLng(cNo.Text))
                ds2 = New DataSet
                r = adp.Fill(ds2, "cha")
                ' A batch with no receipt yet clears the entry fields and dg1, so a following Save
                ' starts from zero values.
                If r = 0 Then
                    Npc.Text = 0
                    Nwt.Text = 0
                    Brem.Text = ""
                    dg1.DataSource = New DataSet
                    MsgBox("No Receive Done.") : Exit Sub
                End If
                ' GHEERec is read by position as ID, JarPcs, JarWt, Remark. This is the same order
                ' the positional INSERT in saveMaster and updat relies on.
                Npc.Text = ds2.Tables("cha").Rows(0).Item(1).ToString
                Nwt.Text = ds2.Tables("cha").Rows(0).Item(2).ToString
                Brem.Text = ds2.Tables("cha").Rows(0).Item(3).ToString
                st = "select * from GHEERec where Id=" & CLng(cNo.Text)
                dispMaster(st)

            Catch ex As Exception
                MsgBox(" Selection Error" & ex.ToString)
            End Try

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Shows the batch's ProcessItem rows grouped per commodity in dg2, with summed quantity, fat
    ''' kg and SNF kg. The summed Quantity column (index 2) is totalled into mixT. Example: 12.5 and
    ''' 7.25 give "19.75".
    ''' </summary>
    Sub dispItem(ByVal ss As String)
        st = "select ID,Commodity,sum(Qty) as Quantity, sum(KgFat) as FatKg, sum(KgSnf) as SnfKg from ProcessItem  where  ID=" & CLng(cNo.Text) & " group by ID,Commodity order by 1"

        ds = New DataSet
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        ' co2 receives the number of grouped commodity rows returned by Fill.
        co2.Text = r
        dg2.DataSource = ds
        dg2.DataMember = "mat_req"

        dg2.Columns(0).Width = 50
        dg2.Columns(1).Width = 100
        dg2.Columns(2).Width = 60
        dg2.Columns(2).Width = 50

        dg2.Columns(2).Width = 50

        ' Each Quantity value is added through implicit string-to-Double conversion; a null sum
        ' would render as "" and throw.
        Dim sumqty As Double = 0, i As Integer
        For i = 0 To r - 1
            sumqty = sumqty + ds.Tables("mat_req").Rows(i).Item(2).ToString
        Next
        mixT.Text = Format(sumqty, "0.00")

    End Sub

    ''' <summary>
    ''' Binds the given query to dg3. It totals column 4 of the result into tot3 with two decimals
    ''' and puts the row count in co3. Column 6 is also accumulated, into tw, but tw is not
    ''' displayed.
    ''' </summary>
    Sub dispItemOther(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co3.Text = r
        dg3.DataSource = ds
        dg3.DataMember = "mat_req"

        Dim sumqty As Double = 0, i As Integer
        Dim tw As Double = 0
        For i = 0 To r - 1
            sumqty = sumqty + ds.Tables("mat_req").Rows(i).Item(4).ToString
            tw = tw + ds.Tables("mat_req").Rows(i).Item(6).ToString
        Next
        tot3.Text = Format(sumqty, "0.00")

    End Sub

    ''' <summary>
    ''' Same pattern as dispItemOther but for dg1: column 4 of the result is totalled into woQty and
    ''' the row count is shown in co.
    ''' </summary>
    Sub dispItemProduct(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"

        Dim sumqty As Double = 0, i As Integer
        For i = 0 To r - 1
            sumqty = sumqty + ds.Tables("mat_req").Rows(i).Item(4).ToString
        Next
        woQty.Text = Format(sumqty, "0.00")

    End Sub
    ''' <summary>
    ''' Runs the given query and shows the result in dg1, with its row count in co. It is the common
    ''' refresh used after save, update and delete and by the period listing.
    ''' </summary>
    Sub dispMaster(ByVal ss As String)
        Dim ds As New DataSet
        ' The grid is pointed at the new, still-empty DataSet before filling, then rebound with
        ' DataMember once the "mat_req" table exists.
        dg1.DataSource = ds
        st = ss

        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"

    End Sub
    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Me.Close()
    End Sub
    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Double-clicking a row loads the batch whose ID is in its first cell. Setting cNo.Text to a
    ''' listed item selects it, which triggers cNo_SelectedIndexChanged.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try

            ' Header clicks (RowIndex -1) and the trailing new-row line are rejected because they
            ' have no batch ID.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then MsgBox("Selection is wrong. Double click on cell") : Exit Sub

            cNo.Text = dg1.Rows(e.RowIndex).Cells(0).Value

        Catch ex As Exception
            MsgBox(" Database error")
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' When focus leaves the fat % box, fat kg is recalculated from batch quantity. Example: Bqt
    ''' 200 at 6.5% gives BfatK "13.00". Non-numeric input is ignored and leaves BfatK unchanged.
    ''' </summary>
    Private Sub BfatP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BfatP.Leave
        Try
            BfatK.Text = Format(CDbl(Bqt.Text) * CDbl(BfatP.Text) / 100, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BfatP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BfatP.TextChanged

    End Sub

    ''' <summary>
    ''' SNF kg is derived the same way as fat kg, as Bqt × BsnfP / 100 formatted to two decimals.
    ''' Invalid input leaves BsnfK unchanged.
    ''' </summary>
    Private Sub BsnfP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BsnfP.Leave
        Try
            BsnfK.Text = Format(CDbl(Bqt.Text) * CDbl(BsnfP.Text) / 100, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BsnfP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BsnfP.TextChanged

    End Sub

    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click

    End Sub

    ''' <summary>
    ''' Lists GHEERec receipts whose ProcessMaster batch date lies within dp1..dp2, inclusive,
    ''' ordered by ID.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Period.Click

        ' cdate is applied to both the stored BatchDate and the picker texts, so the range is
        ' compared as dates rather than as text.
        st = "select * from GHEERec where Id in(select Id from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) order by Id"

        dispMaster(st)

    End Sub

    ''' <summary>
    ''' Steps cNo to the previous batch in the list; the text change then loads that batch.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim indexValue As Integer
        Dim curVoucher As String = cNo.Text
        If curVoucher = "" Or cNo.Items.Count = 0 Then Exit Sub
        indexValue = cNo.Items.IndexOf(cNo.Text)
        ' An index of 0 (first item) or -1 (text not in the list) stops here, so no step is taken.
        If indexValue < 1 Then Exit Sub
        indexValue = indexValue - 1
        cNo.Text = cNo.Items(indexValue)
    End Sub

    ''' <summary>
    ''' Steps cNo to the next batch. An empty box jumps to the first item, and the last item stays
    ''' put.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim indexValue As Integer = 0
        Dim curVoucher As String = cNo.Text
        If cNo.Items.Count = 0 Then Exit Sub
        If curVoucher = "" Then
            indexValue = 0
        Else
            ' Text not in the list gives -1, and -1 + 1 is 0, so an unknown ID also jumps to the
            ' first item.
            indexValue = cNo.Items.IndexOf(cNo.Text)
            If indexValue = cNo.Items.Count - 1 Then Exit Sub
            indexValue = indexValue + 1
        End If
        cNo.Text = cNo.Items(indexValue)
    End Sub

    ''' <summary>
    ''' Builds a per-cutting report for dp1..dp2 in a scratch table SaleRegTemp. There is one row
    ''' per GHEECutMaster record and one numeric column per product code cut in that range. Each
    ''' cutting's item quantities are added into its row, then a TotalQty column and a totals row
    ''' are computed in the grid.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click
        Dim RowTot As DataGridViewRow
        Dim k22 As Integer

        Try

            ' dg1 is detached first so the old SaleRegTemp can be dropped and recreated underneath
            ' it.
            ds1 = New DataSet
            dg1.DataSource = ds1

            Dim createSql As String
            Dim dsBatch As DataSet

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The drop fails when the table does not exist yet; that error is swallowed so the
            ' rebuild always proceeds.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            ' Only product codes that actually occur in cuttings within the range become columns.
            ' Commodities with no Commo entry are left out here and in the per-item join below.
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from GHEECutItem where ID in(select ID from GHEECutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            createSql = ""
            ' The fixed columns are Type, Shift, BatchQty, BatchDate and ID, at grid indexes 0–4.
            ' Product columns start at index 5, which the totalling loops below depend on.
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            Dim c As Integer
            Dim productCode As String
            For c = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(c).Item(0).ToString
                ' Codes are bracketed because they become column names and may contain spaces or
                ' start with digits. default 0 lets the updates below add to them directly.
                createSql = createSql & ", [" & productCode & "] NUMBER default 0"
            Next
            createSql = createSql & ")"
            cmd = New OleDb.OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()

            ' One row per cutting is inserted with its issued jar weight as BatchQty. ID links the
            ' row to the cutting for the updates that follow.
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty, BatchDate, ID) "
            st = st & "select  'GHEE', Shift, IssJarWt, CuttingDate, ID from GHEECutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from GHEECutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            dsBatch = New DataSet
            Dim Ni As Integer = adp.Fill(dsBatch, "cha")

            Dim i, Nia As Integer
            Dim batchId As String
            ' Column 0 of each GHEECutMaster row is taken as the cutting ID used to match
            ' SaleRegTemp.ID.
            For i = 0 To Ni - 1
                batchId = dsBatch.Tables("cha").Rows(i).Item(0).ToString
                st = "select  ProductCode, Qty from GHEECutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Nia = adp.Fill(dsDepo, "cha")
                Dim l As Integer
                Dim cod As String
                Dim itemQty As String
                Dim qtyValue As Double
                For l = 0 To Nia - 1
                    cod = dsDepo.Tables("cha").Rows(l).Item(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(l).Item(1).ToString
                    qtyValue = itemQty

                    ' Adds the item quantity into that product's column. If a cutting lists the
                    ' same product twice, both quantities accumulate.
                    st = "Update SaleRegTemp set [" & cod & "]=[" & cod & "]+" & itemQty & " where ID=" & batchId
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Next

            Next

        Catch ex As Exception
            ' Any failure in the build ends up here. The Finally closes the connection before the
            ' second block reopens it.
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' TotalQty is added last, so it is always the final column. The row-total loop below
            ' writes into it.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(1).Width = 70
            dg1.Columns(2).Width = 70
            dg1.Columns(3).Width = 100
            dg1.Columns(4).Width = 70


            Dim sumQty9 As Double = 0
            Dim sum9 As Double = 0
            ' RowCount - 2 skips the grid's new-row line.
            For k22 = 0 To dg1.RowCount - 2
                sumQty9 = 0
                sum9 = 0
                ' The loop covers product columns from index 5 up to the one before TotalQty. When
                ' it finishes, p is one past its end, which is exactly the TotalQty column.
                ' Example: 5 fixed columns, 3 products and TotalQty make 9 columns; p runs 5–7 and
                ' exits at 8.
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(k22).Cells(p).Value.ToString <> "" Then
                            sumQty9 = sumQty9 + Val(dg1.Rows(k22).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try

                Next
                ' The row total is written into the grid cell, which also updates the bound
                ' DataTable.
                dg1.Rows(k22).Cells(p).Value = Format(sumQty9, "0.00000")
                dg1.Rows(k22).Cells(p).Style.BackColor = Color.LightPink
            Next

            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' After the blank DataTable row is added, it sits just above the new-row line, so
            ' Count - 2 addresses it.
            RowTot = dg1.Rows(dg1.Rows.Count - 2)
            Dim sumC As Double = 0, sumC2 As Double = 0
            RowTot.Cells(0).Value = "  TOTAL ="
            RowTot.DefaultCellStyle.BackColor = Color.LightPink
            RowTot.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9)
            ' Column totals start at index 5, so Shift, BatchQty, BatchDate and ID are not summed,
            ' while TotalQty is. Val reads blanks and text as 0, and null cells throw and are
            ' skipped by the empty Catch.
            For k22 = 5 To dg1.ColumnCount - 1
                sumC = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(k22).Value.ToString <> "" Then
                            sumC = sumC + Val(dg1.Rows(p).Cells(k22).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                RowTot.Cells(k22).Value = Format(sumC, "0.00")
            Next


        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Shift summary for dp1..dp2. It has the same scratch-table steps as detail_Click, but with
    ''' one row per Shift holding the summed issued weight. Each cutting's product quantities are
    ''' added to its shift's row.
    ''' </summary>
    Private Sub Summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Summa.Click
        Dim RowTot As DataGridViewRow
        Dim k22 As Integer

        Try

            ds1 = New DataSet
            dg1.DataSource = ds1

            Dim createSql As String
            Dim dsBatch As DataSet

            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from GHEECutItem where ID in(select ID from GHEECutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            createSql = ""
            ' Without BatchDate and ID, product columns start at grid index 3; the loops below
            ' start there.
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            Dim c As Integer
            Dim productCode As String
            For c = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(c).Item(0).ToString
                createSql = createSql & ", [" & productCode & "] NUMBER default 0"
            Next
            createSql = createSql & ")"
            cmd = New OleDb.OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()

            ' GROUP BY Shift gives one row per shift, including one for a null shift.
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st & "select  'GHEE', Shift, sum(IssJarWt) from GHEECutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Shift"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from GHEECutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            dsBatch = New DataSet
            Dim Ni As Integer = adp.Fill(dsBatch, "cha")

            Dim i, Nia As Integer
            Dim batchId, batchType As String
            For i = 0 To Ni - 1
                batchId = dsBatch.Tables("cha").Rows(i).Item(0).ToString
                batchType = "GHEE"
                st = "select  ProductCode, Qty from GHEECutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Nia = adp.Fill(dsDepo, "cha")
                Dim l As Integer
                Dim cod, itemQty As String
                Dim qtyValue As Double
                For l = 0 To Nia - 1
                    cod = dsDepo.Tables("cha").Rows(l).Item(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(l).Item(1).ToString
                    qtyValue = itemQty

                    ' Shift & '' turns the stored shift into text, and a null shift into "". The
                    ' rows then match the parameter, which is column 2 of the cutting row as a
                    ' string; a null value there also becomes "" through DBNull.ToString.
                    st = "Update SaleRegTemp set [" & cod & "]=[" & cod & "]+" & itemQty & " where Type='" & batchType & "' and Shift & ''=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    ' OleDb binds ? placeholders by position, so the parameter name plays no part.
                    cmd.Parameters.AddWithValue("?", dsBatch.Tables("cha").Rows(i).Item(2).ToString)
                    cmd.ExecuteNonQuery()
                Next

            Next

        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by Type"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80

            Dim sumQty9 As Double = 0
            Dim sum9 As Double = 0
            For k22 = 0 To dg1.RowCount - 2
                sumQty9 = 0
                sum9 = 0
                ' Starting at 3 sums every product column. On exit p lands on TotalQty, as in
                ' detail_Click.
                For p = 3 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(k22).Cells(p).Value.ToString <> "" Then
                            sumQty9 = sumQty9 + Val(dg1.Rows(k22).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try

                Next
                dg1.Rows(k22).Cells(p).Value = Format(sumQty9, "0.00000")
                dg1.Rows(k22).Cells(p).Style.BackColor = Color.LightPink
            Next

            ds1.Tables("cha").Rows.Add()
            RowTot = dg1.Rows(dg1.Rows.Count - 2)
            Dim sumC As Double = 0, sumC2 As Double = 0
            RowTot.Cells(0).Value = "  TOTAL ="
            RowTot.DefaultCellStyle.BackColor = Color.LightPink
            RowTot.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9)
            ' Totals run from column 3, so BatchQty is left out of the totals row and Type holds
            ' the "TOTAL =" label.
            For k22 = 3 To dg1.ColumnCount - 1
                sumC = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(k22).Value.ToString <> "" Then
                            sumC = sumC + Val(dg1.Rows(p).Cells(k22).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                RowTot.Cells(k22).Value = Format(sumC, "0.00")
            Next


        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Shows the count, each value and the sum of the currently selected dg1 cells in a Sum_Display
    ''' window. A selection of the whole grid only reports the count.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim c As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If c > 0 Then
            MessageBox.Show("No of cells selected=" & c)

            'Check to see if the whole DataGridView is selected.
            If dg1.AreAllCellsSelected(True) = True Then
                MessageBox.Show("All cells are selected." & c, "Selected Cells")
                Exit Sub
            End If

            Try
                Dim i As Integer
                Dim sb As New Text.StringBuilder()
                Dim totalAmount As Double = 0.0

                'Loop through each selected cell.
                For i = 0 To c - 1
                    sb.Append("Item " & (i + 1) & " : " & dg1.SelectedCells(i).Value.ToString)
                    ' Adding each value's string to 0.0 converts it to Double by late binding. A
                    ' non-numeric or null cell throws and ends in "Invalid Data."
                    totalAmount += 0.0 + dg1.SelectedCells(i).Value.ToString
                    sb.Append(Environment.NewLine)
                Next

                ' Assigning the formatted string back to the Double rounds the total to five
                ' decimals, e.g. 3.1234567 becomes 3.12346.
                totalAmount = Format(totalAmount, "0.00000")
                'Add the Total Amount string to the end of the string.
                sb.Append("Total:" & "(" & c & ") = " & totalAmount)
                Dim sumDis As New Sum_Display
                sumDis.t1.Text = sb.ToString
                sumDis.Text = "Selected Cells Values."
                sumDis.Show()
                sumDis.Show()
            Catch
                MsgBox("Invalid Data.")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Shift summary like Summa_Click, but each product gets a weight column and a paired _PCS
    ''' piece-count column. Each row then gets a TotalQty and a TotalPcs.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim RowTot As DataGridViewRow
        Dim k22 As Integer

        Try

            ds1 = New DataSet
            dg1.DataSource = ds1

            Dim createSql As String
            Dim dsBatch As DataSet

            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from GHEECutItem where ID in(select ID from GHEECutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            createSql = ""
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            Dim c As Integer
            Dim productCode, pcsColumn As String
            For c = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(c).Item(0).ToString
                pcsColumn = ds1.Tables("cha").Rows(c).Item(0).ToString & "_PCS"
                ' Columns are created in pairs, so product weights fall on odd grid indexes (3, 5,
                ' …) and piece counts on even ones (4, 6, …). The parity test below depends on
                ' this.
                createSql = createSql & ", [" & productCode & "] NUMBER default 0, [" & pcsColumn & "] NUMBER default 0 "

            Next
            createSql = createSql & ")"
            cmd = New OleDb.OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st & "select  'GHEE', Shift, sum(IssJarWt) from GHEECutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Shift"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from GHEECutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            dsBatch = New DataSet
            Dim Ni As Integer = adp.Fill(dsBatch, "cha")

            Dim i, Nia As Integer
            Dim batchId, batchType As String
            For i = 0 To Ni - 1
                batchId = dsBatch.Tables("cha").Rows(i).Item(0).ToString
                batchType = "GHEE"
                st = "select  ProductCode, Qty, Pcs  from GHEECutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Nia = adp.Fill(dsDepo, "cha")
                Dim l As Integer
                Dim cod, itemQty As String
                Dim itemPcs As Long
                For l = 0 To Nia - 1
                    cod = dsDepo.Tables("cha").Rows(l).Item(0).ToString
                    itemQty = dsDepo.Tables("cha").Rows(l).Item(1).ToString
                    ' Pieces are converted to Long, so a null Pcs value ("") throws and is handled
                    ' by the outer Catch.
                    itemPcs = dsDepo.Tables("cha").Rows(l).Item(2).ToString

                    ' One statement updates both the weight and the piece column of the product
                    ' for the matching shift. The shift matching uses the same text comparison as
                    ' in Summa_Click.
                    st = "Update SaleRegTemp set [" & cod & "]=[" & cod & "]+" & itemQty & ",[" & cod & "_PCS]=[" & cod & "_PCS]+" & itemPcs & " where Type='" & batchType & "' and Shift & ''=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", dsBatch.Tables("cha").Rows(i).Item(2).ToString)
                    cmd.ExecuteNonQuery()
                Next

            Next

        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' TotalQty and TotalPcs are appended in that order, so they are the last two columns.
            st = "alter table SaleRegTemp add column TotalPcs number"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from SaleRegTemp order by Type"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")

            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(3).Width = 120

            Dim sumQty9 As Double = 0
            Dim sum9 As Double = 0
            For k22 = 0 To dg1.RowCount - 2
                sumQty9 = 0
                sum9 = 0
                ' The loop stops before the two total columns. On exit p is the TotalQty column
                ' and p + 1 is TotalPcs. Example: two products give columns 3–6, then 7 and 8 out
                ' of 9; p runs 3–6 and exits at 7.
                For p = 3 To dg1.ColumnCount - 3
                    Try
                        If dg1.Rows(k22).Cells(p).Value.ToString <> "" Then
                            ' Odd indexes are weights and even indexes are pieces, following the
                            ' pairing set when the table was created.
                            If p Mod 2 = 1 Then
                                sumQty9 = sumQty9 + Val(dg1.Rows(k22).Cells(p).Value.ToString)
                            Else
                                sum9 = sum9 + Val(dg1.Rows(k22).Cells(p).Value.ToString)
                            End If

                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(k22).Cells(p).Value = Format(sumQty9, "0.00")
                dg1.Rows(k22).Cells(p).Style.BackColor = Color.LightPink

                ' Piece totals are formatted with no decimals, while weights keep two.
                dg1.Rows(k22).Cells(p + 1).Value = Format(sum9, "0")
                dg1.Rows(k22).Cells(p + 1).Style.BackColor = Color.LightPink
            Next

            ds1.Tables("cha").Rows.Add()
            RowTot = dg1.Rows(dg1.Rows.Count - 2)
            Dim sumC As Double = 0, sumC2 As Double = 0
            RowTot.Cells(0).Value = "  TOTAL ="
            RowTot.DefaultCellStyle.BackColor = Color.LightPink
            RowTot.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9)
            ' The totals row sums weight and piece columns alike, including both total columns.
            For k22 = 3 To dg1.ColumnCount - 1
                sumC = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(k22).Value.ToString <> "" Then
                            sumC = sumC + Val(dg1.Rows(p).Cells(k22).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                RowTot.Cells(k22).Value = Format(sumC, "0.00")
            Next


        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Saves a new receipt for the batch in cNo. The batch must exist in ProcessMaster, and pieces
    ''' and weight must not be "0". An existing receipt for the ID makes the insert fail, which is
    ''' reported as duplicate data.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        If cNo.Text = "" Then MsgBox("Empty ID.") : Exit Sub

        Try
            st = "select  * from ProcessMaster where ID=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@ID", CLng(cNo.Text))
            Dim ds2 As New DataSet
            r = adp.Fill(ds2, "cha")
            If r = 0 Then MsgBox("Invalid Batch-ID.") : Exit Sub

            ' Only the literal "0" is rejected; other non-numeric text is caught when CDbl throws.
            If cNo.Text = "" Or Npc.Text.Trim = "0" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.") : Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then cn.Open()

            ' The INSERT has no column list, so values must follow the GHEERec column order: ID,
            ' JarPcs, JarWt, Remark.
            st = "insert into GHEERec values (?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@ID", CLng(cNo.Text))
            cmd.Parameters.AddWithValue("@JarPcs", CDbl(Npc.Text))
            cmd.Parameters.AddWithValue("@JarWt", CDbl(Nwt.Text))
            cmd.Parameters.AddWithValue("@Remark", Brem.Text)
            cmd.ExecuteNonQuery()

            MsgBox(" Successfully Saved.")
            st = "select * from GHEERec where Id=" & CLng(cNo.Text)
            ' The saved row is shown in dg1 as confirmation.
            dispMaster(st)

        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the batch's receipt by deleting any GHEERec row with this ID and inserting the
    ''' current values. Unlike saveMaster, it does not check that the batch exists in ProcessMaster.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Try

            If cNo.Text = "" Or Npc.Text.Trim = "0" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.") : Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then cn.Open()

            ' Both numbers are converted before the delete, so non-numeric input throws while the
            ' old receipt is still in place.
            Dim pcs As Double = CDbl(Npc.Text)
            Dim wt As Double = CDbl(Nwt.Text)
            st = "delete from  GHEERec where Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@ID", CLng(cNo.Text))
            cmd.ExecuteNonQuery()

            st = "insert into GHEERec values (?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@ID", CLng(cNo.Text))
            cmd.Parameters.AddWithValue("@JarPcs", pcs)
            cmd.Parameters.AddWithValue("@JarWt", wt)
            cmd.Parameters.AddWithValue("@Remark", Brem.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Updated.")
            st = "select * from GHEERec where Id=" & CLng(cNo.Text)
            dispMaster(st)

        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the GHEERec receipt for the batch in cNo after confirmation. ProcessMaster and its
    ''' items stay as they are.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click

        ' Only an explicit Yes continues; No, Cancel or closing the box does nothing. No is the
        ' default button.
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then

        Else
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()

                ' This check comes after the connection is opened, but Exit Sub still runs the
                ' Finally, which closes it.
                If cNo.Text = "" Then MsgBox(" Empty Field Data.") : Exit Sub

                st = "delete from  GHEERec where Id=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@ID", CLng(cNo.Text))
                cmd.ExecuteNonQuery()

                MsgBox(" Successfully Delete.")
                ' The refresh after the delete normally shows an empty grid, which confirms the
                ' row is gone.
                st = "select * from GHEERec where Id=" & CLng(cNo.Text)
                dispMaster(st)

            Catch ex As Exception
                MsgBox("Improper Data" & ex.ToString)
            Finally
                cn.Close()
            End Try
        End If
    End Sub

End Class
End Namespace
