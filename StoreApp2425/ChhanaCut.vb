' Records cuttings of chhana blocks and reports on them over Access-style OleDb tables. A cutting
' is one ChhanaCutMaster row holding its date, shift, pieces, weight, loose weight, waste and
' remark, plus ChhanaCutItem rows under the same Id. Loading the form runs new_inv_Click, which
' clears the fields, proposes the next Id and refreshes the stock panel. Choosing an Id in cNo
' loads that cutting and its items through dispItemProduct, which also derives the item total and
' the remaining loose weight. The report buttons rebuild a SaleRegTemp table with one column per
' product code, then add total cells in the grid. Every method reuses the shared st, adp, ds1, r
' and cmd fields, so each one overwrites what the previous one left.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.IO
Namespace Global.StoreApp2425

Public Class ChhanaCut
    ''' <summary>
    ''' Releases one Excel interop COM reference and forces a garbage collection; errors from the
    ''' release are ignored. Because obj is passed ByVal, setting it to Nothing clears only the
    ''' parameter, not the caller's variable.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Runs after every release, whether it failed or not.
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Copies dg1's headers and rows into the first sheet of a new Excel workbook, saves it as
    ''' report.xls, quits Excel, then reopens the file in Excel. On any error, the Excel instance is
    ''' closed without prompting and the message is shown.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim i As Integer
        Dim j As Integer
        Dim excel As Microsoft.Office.Interop.Excel.Application = Nothing
        Try
            Dim missing = System.Reflection.Missing.Value
            excel = New Microsoft.Office.Interop.Excel.Application
            Dim wb As Microsoft.Office.Interop.Excel.Workbook = excel.Workbooks.Add(missing)
            Dim ws As Microsoft.Office.Interop.Excel.Worksheet = wb.Sheets("sheet1")
            For i = 0 To dg1.ColumnCount - 1
                ' Sheet row 1 holds the headers; Excel cells are 1-based, so grid column i goes to
                ' sheet column i + 1.
                ws.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' RowCount - 2 stops before the grid's last row, the empty new-row line. For example,
            ' 4 data rows plus the new-row line give i = 0..3, written to sheet rows 2..5.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1

                    ' A leading apostrophe makes Excel keep the value as text, so date columns are
                    ' not reinterpreted. A cell whose Value is Nothing throws on ToString and ends
                    ' in the Catch.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        ws.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString
                    Else
                        ws.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString
                    End If
                    ' Code columns are rewritten as text after the plain write above, so Excel
                    ' keeps leading zeros instead of turning them into numbers.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        ws.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString
                    End If
                Next j
            Next i
            ws.Cells.EntireColumn.AutoFit()
            ' report.xls is written to the working directory under its full path.
            Dim fileName As String = System.IO.Path.GetFullPath("report.xls")
            ws.SaveAs(fileName)
            ' The workbook is closed and Excel quit before the COM references are released.
            wb.Close()
            excel.Quit()
            releaseObject(excel)
            excel = Nothing
            releaseObject(wb)
            releaseObject(ws)
            MsgBox("You can find the file " & fileName)
            ' The path is wrapped in quotes so a working directory containing spaces reaches
            ' excel.exe as one argument.
            Process.Start("excel.Exe", """" & fileName & """")
        Catch ex As Exception
            If excel IsNot Nothing Then
                ' Turning off alerts stops Quit from asking to save the unsaved workbook.
                excel.DisplayAlerts = False
                excel.Quit()
                releaseObject(excel)
            End If
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opening the form performs the same reset as the New button.
    ''' </summary>
    Private Sub ChhanaCutMasterInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Proposes the next number as one more than the largest ProcessMaster ID. On an empty table,
    ''' max returns null and its text is empty, so numbering starts at 1. A largest ID of 41 gives
    ''' 42.
    ''' </summary>
    Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim aa As Integer = ds.Tables("cha").Rows(0).Item(0) - 0 + 1
            cNo.Text = aa
        End If
    End Sub


    ''' <summary>
    ''' Resets the entry form for a new cutting: it hides the item panel, zeroes the weights,
    ''' reloads the commodity and Id lists, proposes the next Id and recomputes the stock panel.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            PanItem.Visible = False
            saveMaster.Visible = True
            Dim ds As New DataSet
            ' Binding an empty DataSet clears whatever the grid was showing.
            dg1.DataSource = ds
            Npc.Text = 0
            Nwt.Text = 0
            Rwt.Text = 0
            Wwt.Text = 0
            Prem.Text = ""
            woQty.Text = 0

            ' The commodity list comes through cnLeg, while cutting data comes through cn.
            st = "select distinct Commodity from Commo order by 1"
            adp = New OleDbDataAdapter(st, cnLeg)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            comm3.Items.Clear()
            For i = 0 To r - 1
                comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' cNo lists every existing cutting Id in ascending order. upMemo_Click and
            ' downMemo_Click step through this order.
            st = "select  ID from ChhanaCutMaster ORDER BY ID"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For i = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' The new Id is the largest existing Id plus 1. For example, a largest Id of 17
            ' proposes 18, and an empty table proposes 1.
            st = "select max(ID) from ChhanaCutMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = 1
            Else
                Dim aa As Integer = ds1.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = aa
            End If
            co.Text = 0
            comm3.Text = ""
            uni3.Text = ""
            qt3.Text = 0
            rate3.Text = 0
            mrp3.Text = 0
            ' The stock panel is refreshed last, after the fields are reset. Any error in the
            ' steps above skips it and is shown.
            PanBlockStock()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub
    ''' <summary>
    ''' Computes the available chhana stock as base + received − used, for pieces, block weight and
    ''' loose weight. The base comes from columns 1–3 of the first Brand row for CHHANA. Receipts
    ''' are the ChhanaRec sums, and block issues are the ChhanaCutMaster sums. Loose weight adds
    ''' RecLooseWt and subtracts the LOOSE CHHANA quantity in ProcessItem. For example, a base of 10
    ''' pieces with 50 received and 45 issued shows 15.
    ''' </summary>
    Sub PanBlockStock()
        Try
            Dim aSpc As Integer
            Dim aSwt, aLwt As Double
            Dim rows As Integer
            Dim rSpc As Integer = 0
            Dim rSwt, rLwt As Double
            rSwt = 0
            rLwt = 0
            Dim cSpc As Integer = 0
            Dim cSwt, cLwt As Double
            cSwt = 0
            cLwt = 0
            Dim iSpc As Integer = 0
            Dim iSwt, iLwt As Double
            iSwt = 0
            iLwt = 0
            st = "select * from Brand where Commodity='CHHANA'"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rows = adp.Fill(ds1, "cha")
            ' With no Brand row for CHHANA, the base values stay 0.
            If rows <> 0 Then
                rSpc = ds1.Tables("cha").Rows(0).Item(1).ToString
                rSwt = ds1.Tables("cha").Rows(0).Item(2).ToString
                rLwt = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If
            st = "select sum(BlockPcs), sum(BlockWt) from ChhanaRec"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rows = adp.Fill(ds1, "cha")
            ' SUM over an empty table still returns one row, with nulls whose text is empty, so
            ' the guard leaves the totals at 0. The guard checks only the weight column but reads
            ' both.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                cSpc = ds1.Tables("cha").Rows(0).Item(0).ToString
                cSwt = ds1.Tables("cha").Rows(0).Item(1).ToString
            End If
            st = "select sum(IssBlockPcs), sum(IssBlockWt), sum(RecLooseWt), sum(WasteWt) from ChhanaCutMaster"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            rows = adp.Fill(ds1, "cha")
            ' This uses the same empty-table guard as above. The issued pieces, issued weight and
            ' received loose weight are read together here.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                iSpc = ds1.Tables("cha").Rows(0).Item(0).ToString
                iSwt = ds1.Tables("cha").Rows(0).Item(1).ToString
                cLwt = ds1.Tables("cha").Rows(0).Item(2).ToString
            End If
            st = "select sum(Qty) from ProcessItem where Commodity='LOOSE CHHANA'"
            adp = New OleDbDataAdapter(st, cn)

            ds1 = New DataSet
            rows = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                iLwt = ds1.Tables("cha").Rows(0).Item(0).ToString
            End If


            ' Each figure is calculated as base + added − taken. For example, a block weight of 5
            ' + 120 − 100 gives 25.
            aSpc = rSpc + cSpc - iSpc
            aSwt = rSwt + cSwt - iSwt
            aLwt = rLwt + cLwt - iLwt
            Spc.Text = aSpc
            Swt.Text = aSwt
            Lwt.Text = aLwt

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen cutting's master fields by position, then its items, and shows the item
    ''' panel. An Id with no master row leaves the form unchanged.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            st = "select  * from ChhanaCutMaster where ID=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", Val(cNo.Text))
            Dim ds1 As New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                Exit Sub
            End If
            ' Columns are read by position: 1 date, 2 shift, 3 pieces, 4 weight, 6 waste, 7
            ' remark. Column 5 is not shown, because Rwt is recalculated below.
            cdat.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
            shi.Text = ds1.Tables("cha").Rows(0).Item(2).ToString
            Npc.Text = ds1.Tables("cha").Rows(0).Item(3).ToString
            Nwt.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            Wwt.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
            Prem.Text = ds1.Tables("cha").Rows(0).Item(7).ToString

            ' Nwt and Wwt must be filled before this call, because dispItemProduct derives Rwt
            ' from them.
            st = "select * from ChhanaCutItem where Id=" & Val(cNo.Text)
            dispItemProduct(st)

            PanItem.Visible = True
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Shows the rows for the given item query in dg1 and stores the row count in co. It adds
    ''' column 4 (Qty in ChhanaCutItem's layout) into woQty, then sets Rwt = Nwt − woQty − Wwt. For
    ''' example, Nwt 50, items 12.5 + 7.5 and Wwt 1.2 give woQty 20.00 and Rwt 28.800.
    ''' </summary>
    Sub dispItemProduct(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim i As Integer
        Dim amt As Double = 0
        For i = 0 To r - 1
            ' The text is converted implicitly to Double. An empty or non-numeric Qty throws and
            ' goes to the caller's handler.
            amt = amt + ds.Tables("mat_req").Rows(i).Item(4).ToString

        Next
        woQty.Text = Format(amt, "0.00")
        ' This uses the same formula as Wwt_Leave and updat_Click, so all three show the same
        ' remaining weight.
        Rwt.Text = Format(Nwt.Text - woQty.Text - Wwt.Text, "0.000")
    End Sub
    ''' <summary>
    ''' Shows the rows for any query in dg1 and stores the count in co, with no totals. The report
    ''' queries use this.
    ''' </summary>
    Sub dispMaster(ByVal ss As String)
        Dim ds As New DataSet
        dg1.DataSource = ds
        st = ss
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"


    End Sub

    Private Sub clForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clForm.Click
        Close()
    End Sub
    '--------
    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick
    End Sub
    ''' <summary>
    ''' Copies a double-clicked item row into the edit fields, so save3 and dele3 can act on it. The
    ''' cell positions 1–8 match ChhanaCutItem's column order as shown by dispItemProduct.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' This rejects header clicks (RowIndex −1) and the empty new-row line at the bottom.
            If (e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1) Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            comm3.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            uni3.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            pcs3.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            qt3.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            mrp3.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            rate3.Text = dg1.Rows(e.RowIndex).Cells(6).Value
            amt3.Text = dg1.Rows(e.RowIndex).Cells(7).Value
            exDat.Text = dg1.Rows(e.RowIndex).Cells(8).Value

        Catch ex As Exception
            MsgBox(" Database error")
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Lists cuttings in the dp1..dp2 date range that contain the chosen commodity, joining each
    ''' master row to its items. CDate on both sides compares real dates instead of text.
    ''' </summary>
    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click
        If (comm3.Text = "") Then
            MsgBox("Product not Selected.")
            Exit Sub
        End If
        ' Quotes in the commodity name are doubled so the name stays inside its SQL string
        ' literal.
        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from ChhanaCutMaster m, ChhanaCutItem i " & _
            " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and " & _
            " Commodity='" & comm3.Text.Replace("'", "''") & "' and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub

    ''' <summary>
    ''' Lists the same master-and-item join as itemBase_Click for every commodity in the date range.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from ChhanaCutMaster m, ChhanaCutItem i " & _
            " where  cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub
    ''' <summary>
    ''' Moves cNo to the previous Id in its list. It stops when the box is empty, the list is empty,
    ''' the Id is first, or the Id is not in the list.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click

        Dim cur As Integer
        Dim ck As String
        ck = cNo.Text()
        If (ck = "" Or cNo.Items.Count = 0) Then
            Exit Sub
        Else
            cur = cNo.Items.IndexOf(cNo.Text)
            ' IndexOf returns −1 for text that is not in the list and 0 for the first entry. Both
            ' cases stop here.
            If cur < 1 Then

                Exit Sub
            End If
            cur -= 1
            cNo.Text = cNo.Items.Item(cur)

        End If
    End Sub
    ''' <summary>
    ''' Moves cNo to the next Id in its list. An empty box, or text not in the list (IndexOf −1
    ''' becomes 0), jumps to the first entry. The last entry stays where it is. For example, with
    ''' Ids 1..5, "3" moves to "4" and "5" stays.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim cur As Integer = 0
        Dim ck As String
        ck = cNo.Text
        If cNo.Items.Count = 0 Then
            Exit Sub
        End If
        If ck = "" Then
            cur = 0
        Else
            cur = cNo.Items.IndexOf(cNo.Text)
            If cur = cNo.Items.Count - 1 Then

                Exit Sub
            End If
            cur = cur + 1
        End If
        cNo.Text = cNo.Items.Item(cur)
    End Sub
    ''' <summary>
    ''' Builds a per-cutting report in SaleRegTemp. There is one row per cutting in the date range
    ''' and one numeric column per product code, filled with that cutting's item quantities. A
    ''' second phase adds a TotalQty column, shows the table, and writes row totals and a
    ''' column-total row into the grid.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click
        Try
            ds1 = New DataSet

            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Try
                ' Any earlier SaleRegTemp is dropped first. The error raised when none exists is
                ' ignored, so the CREATE below starts from a fresh table.
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            ' These product codes become the columns. Only codes of commodities used by cuttings
            ' in the date range are included.
            st = "select distinct ProductCode from Commo where " & _
                        "Commodity in(select Commodity from ChhanaCutItem " & _
                         "where ID in(select ID from ChhanaCutMaster " & _
                         "where cdate(CuttingDate) between cdate('" & dp1.Text & "') " & _
                         "and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            Dim createSql As String = ""

            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            For i = 0 To r - 1
                Dim productCode As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                ' Every distinct product code of a cutting in the date range becomes a numeric
                ' column defaulting to 0. The per-cutting updates below can then add to it without a
                ' null check.
                createSql = createSql & ", [" & productCode & "] NUMBER default 0"
            Next
            createSql = createSql & ")"
            cmd = New OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()

            ' One row per cutting is inserted, with the issued block weight as BatchQty and its ID
            ' kept so the item updates can find it.
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty, BatchDate, ID) "
            st = st & "select  'CHHANA', Shift, IssBlockWt, CuttingDate, ID from ChhanaCutMaster" & _
                " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" & _
                " order by cdate(CuttingDate),ID"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from ChhanaCutMaster" & _
                " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" & _
                " order by cdate(CuttingDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rr As Integer = adp.Fill(ds, "cha")

            ' Item(0) of each master row is its ID, which keys both the item lookup and the update
            ' below.
            For i1 = 0 To rr - 1
                Dim batchId As String = ds.Tables("cha").Rows(i1).Item(0).ToString

                ' Item quantities are looked up by ChhanaCutMaster ID in ChhanaCutItem and added to
                ' that cutting's row.
                st = "select  ProductCode, Qty from ChhanaCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim rn As Integer = adp.Fill(dsDepo, "cha")
                For k = 0 To rn - 1
                    Dim itemCode As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    Dim iQty As String = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    Dim iGm As Double = iQty

                    ' Product codes, in brackets, are used as column names here and in the CREATE
                    ' TABLE.
                    st = "Update SaleRegTemp set [" & itemCode & "]=[" & itemCode & "]+" & iQty & " where ID=" & batchId

                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Next
            Next


        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            ' The connection is closed even after an error. The second phase then reopens it and
            ' still runs.
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' TotalQty is added after the product columns, so it becomes the grid's last column.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by ID"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dg1.Columns(1).Width = 70
            dg1.Columns(2).Width = 70
            dg1.Columns(3).Width = 100
            dg1.Columns(4).Width = 70

            Dim amt, ttPcs As Double
            ttPcs = 0
            amt = 0
            ' RowCount − 2 skips the grid's new-row line.
            For i = 0 To dg1.RowCount - 2
                amt = 0
                ttPcs = 0
                ' Columns 0–4 are Type, Shift, BatchQty, BatchDate and ID, so product columns run
                ' from 5 up to the one before TotalQty. Empty or non-numeric cells are skipped by
                ' the inner Catch.
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            ttPcs = ttPcs + Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                ' After the loop, p is one past its limit, which is the TotalQty column. For
                ' example, with 8 columns (5 fixed, products at 5 and 6, TotalQty at 7), the loop
                ' covers 5..6 and leaves p = 7.
                dg1.Rows(i).Cells(p).Value = Format(ttPcs, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next

            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' Rows.Count − 2 is the row just added, which sits above the new-row line.
            Dim q As Integer = dg1.Rows.Count - 2
            Dim row As DataGridViewRow = dg1.Rows(q)
            Dim qty0 As Double = 0
            Dim amt0 As Double = 0
            ' The added row becomes the total row. Its own cells are empty while being summed,
            ' so they add nothing.
            row.Cells(0).Value = "  TOTAL ="
            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9)
            ' Column totals run from the first product column through TotalQty. BatchQty and the
            ' text columns are not totalled.
            For j = 5 To dg1.ColumnCount - 1
                qty0 = 0
                ' This also visits the new-row line, whose Nothing values throw on ToString and
                ' are skipped by the Catch.
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            qty0 = qty0 + Val(dg1.Rows(p).Cells(j).Value.ToString)

                        End If


                    Catch ex As Exception
                    End Try
                Next
                row.Cells(j).Value = Format(qty0, "0.00")

            Next
            Exit Sub
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same product-column report as detail_Click, but with one row per shift. BatchQty
    ''' is that shift's summed issued block weight, and each cutting's item quantities are added to
    ''' its shift's row. TotalQty and a total row are then added in the grid.
    ''' </summary>
    Private Sub Summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Summa.Click
        Try
            ds1 = New DataSet

            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            st = "select distinct ProductCode from Commo where " & _
                     "Commodity in(select Commodity from ChhanaCutItem " & _
                      "where ID in(select ID from ChhanaCutMaster " & _
                      "where cdate(CuttingDate) between cdate('" & dp1.Text & "') " & _
                      "and cdate('" & dp2.Text & "')) ) order by 1"

            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            Dim createSql As String = ""

            ' Without BatchDate and ID, product columns start at index 3 here.
            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For i = 0 To r - 1
                Dim productCode As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                createSql = createSql & ", [" & productCode & "] NUMBER default 0"
            Next
            createSql = createSql & ")"
            cmd = New OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            ' GROUP BY Shift makes one temp row per distinct shift in the date range.
            st = st & "select  'CHHANA', Shift, sum(IssBlockWt) from ChhanaCutMaster" & _
                " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" & _
                " group by Shift"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from ChhanaCutMaster" & _
                " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" & _
                " order by cdate(CuttingDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rr As Integer = adp.Fill(ds, "cha")

            For i1 = 0 To rr - 1
                ' Item(0) of ChhanaCutMaster is its ID, read by position.
                Dim batchId As String = ds.Tables("cha").Rows(i1).Item(0).ToString
                Dim batchType As String = "CHHANA"
                st = "select  ProductCode, Qty from ChhanaCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim rn As Integer = adp.Fill(dsDepo, "cha")
                For k = 0 To rn - 1
                    Dim itemCode As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    Dim iQty As String = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    Dim iGm As Double = iQty

                    ' The temp table has one row per Type and Shift, and this update matches on
                    ' both, so each product quantity is added to the cutting's own Type and Shift
                    ' row.
                    st = "Update SaleRegTemp set [" & itemCode & "]=[" & itemCode & "]+" & iQty & " where Type='" & batchType & "' and Shift & ''=?"

                    cmd = New OleDbCommand(st, cn)
                    ' The SQL uses Shift & '' so a null shift compares as empty text. That matches
                    ' the empty string produced by ToString on a null Shift here.
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(i1).Item("Shift").ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next


        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Every row has Type 'CHHANA', so this ordering does not set the order of the shifts.
            st = "select * from SaleRegTemp order by Type"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80

            Dim amt, ttPcs As Double
            ttPcs = 0
            amt = 0
            For i = 0 To dg1.RowCount - 2
                amt = 0
                ttPcs = 0
                ' Product columns run from 3 to the one before TotalQty. When the loop ends, p
                ' points at TotalQty, which receives the row sum below.
                For p = 3 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            ttPcs = ttPcs + Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(ttPcs, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next

            ds1.Tables("cha").Rows.Add()
            Dim q As Integer = dg1.Rows.Count - 2
            Dim row As DataGridViewRow = dg1.Rows(q)
            Dim qty0 As Double = 0
            Dim amt0 As Double = 0
            row.Cells(0).Value = "  TOTAL ="
            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9)
            ' The total row sums every column from 3 onward, TotalQty included. The new-row line's
            ' empty cells are skipped by the Catch.
            For j = 3 To dg1.ColumnCount - 1
                qty0 = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            qty0 = qty0 + Val(dg1.Rows(p).Cells(j).Value.ToString)

                        End If
                    Catch ex As Exception
                    End Try
                Next
                row.Cells(j).Value = Format(qty0, "0.00")

            Next
            Exit Sub
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows how many cells are selected in dg1. Unless every cell is selected, it opens a
    ''' Sum_Display window listing each selected value and their sum.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim cellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)

        If cellCount > 0 Then

            MessageBox.Show("No of cells selected=" & cellCount)

            If dg1.AreAllCellsSelected(True) Then

                MessageBox.Show("All cells are selected." & cellCount, "Selected Cells")

            Else

                Try

                    Dim stb As New System.Text.StringBuilder
                    Dim ddSum As Double = 0
                    For i As Integer = 0 To cellCount - 1
                        stb.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString())
                        ' Adding 0 to the text forces numeric conversion. An empty or non-numeric
                        ' cell throws, which shows "Invalid Data." and skips the window.
                        ddSum += 0 + dg1.SelectedCells(i).Value.ToString()
                        stb.Append(Environment.NewLine)
                    Next
                    ' Format returns text, and assigning it back to the Double rounds the sum to
                    ' five decimals. For example, 1.234567 becomes 1.23457.
                    ddSum = Format(ddSum, "0.00000")
                    ' Display the count.
                    stb.Append("Total:" & "(" & cellCount & ") = " & ddSum)
                    Dim page As New Sum_Display
                    page.t1.Text = stb.ToString
                    page.Text = "Selected Cells Values."
                    page.Show()
                    page.Show()

                Catch
                    MsgBox("Invalid Data.")
                End Try

            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds the per-shift report like Summa_Click, but gives each product two columns: quantity
    ''' and code_PCS for pieces. Both are filled per cutting's shift. TotalQty and TotalPcs are then
    ''' added, and the grid gets row and column totals.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ds1 = New DataSet

            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            st = "select distinct ProductCode from Commo where " & _
                     "Commodity in(select Commodity from ChhanaCutItem " & _
                      "where ID in(select ID from ChhanaCutMaster " & _
                      "where cdate(CuttingDate) between cdate('" & dp1.Text & "') " & _
                      "and cdate('" & dp2.Text & "')) ) order by 1"

            ds1 = New DataSet
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")

            Dim createSql As String = ""

            createSql = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For i = 0 To r - 1
                Dim productCode As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                Dim pcsColumn As String = ds1.Tables("cha").Rows(i).Item(0).ToString & "_PCS"
                ' Each code adds a quantity column and then its pieces column. With Type, Shift
                ' and BatchQty at 0–2, quantities land at odd indexes (3, 5, …) and pieces at even
                ' indexes (4, 6, …).
                createSql = createSql & ", [" & productCode & "] NUMBER default 0, [" & pcsColumn & "] NUMBER default 0 "
            Next
            createSql = createSql & ")"
            cmd = New OleDbCommand(createSql, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st & "select  'CHHANA', Shift, sum(IssBlockWt) from ChhanaCutMaster" & _
                " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" & _
                " group by Shift"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from ChhanaCutMaster" & _
                " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" & _
                " order by cdate(CuttingDate),ID"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rr As Integer = adp.Fill(ds, "cha")

            For i1 = 0 To rr - 1
                Dim batchId As String = ds.Tables("cha").Rows(i1).Item(0).ToString
                Dim batchType As String = "CHHANA"
                st = "select  ProductCode, Qty, Pcs  from ChhanaCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim rn As Integer = adp.Fill(dsDepo, "cha")
                For k = 0 To rn - 1
                    Dim itemCode As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    Dim iQty As String = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    ' Pieces are converted to Long. An empty Pcs value throws and ends this phase
                    ' in the Catch below.
                    Dim iPcs As Long = dsDepo.Tables("cha").Rows(k).Item(2).ToString

                    ' Both the quantity column and its _PCS column for the cutting's shift row are
                    ' increased in one statement.
                    st = "Update SaleRegTemp set [" & itemCode & "]=[" & itemCode & "]+" & iQty & ",[" & itemCode & "_PCS]=[" & itemCode & "_PCS]+" & iPcs & " where Type='" & batchType & "' and Shift & ''=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ds.Tables("cha").Rows(i1).Item("Shift").ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next


        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' TotalPcs follows TotalQty, so the two totals are the last two columns.
            st = "alter table SaleRegTemp add column TotalPcs number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from SaleRegTemp order by Type"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 100
            dg1.Columns(1).Width = 80
            dg1.Columns(3).Width = 120

            Dim amtq, ttPcs As Double
            ttPcs = 0
            amtq = 0
            For i = 0 To dg1.RowCount - 2
                amtq = 0
                ttPcs = 0
                ' The loop stops before the two total columns, and odd or even index chooses
                ' quantity or pieces. For example, two products give columns 0..8: p covers 3..6
                ' with quantities at 3 and 5 and pieces at 4 and 6, then ends at 7 (TotalQty), and
                ' p + 1 = 8 (TotalPcs).
                For p = 3 To dg1.ColumnCount - 3
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            If p Mod 2 = 1 Then
                                amtq = amtq + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            Else
                                ttPcs = ttPcs + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If

                        End If
                    Catch ex As Exception
                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(amtq, "0.00")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink

                dg1.Rows(i).Cells(p + 1).Value = Format(ttPcs, "0")
                dg1.Rows(i).Cells(p + 1).Style.BackColor = Color.LightPink
            Next

            ds1.Tables("cha").Rows.Add()
            Dim q As Integer = dg1.Rows.Count - 2
            Dim row As DataGridViewRow = dg1.Rows(q)
            Dim qty0 As Double = 0
            Dim amt0 As Double = 0
            row.Cells(0).Value = "  TOTAL ="
            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9)
            ' Quantity and pieces columns are both totalled and formatted with two decimals.
            For j = 3 To dg1.ColumnCount - 1
                qty0 = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            qty0 = qty0 + Val(dg1.Rows(p).Cells(j).Value.ToString)

                        End If
                    Catch ex As Exception
                    End Try
                Next
                row.Cells(j).Value = Format(qty0, "0.00")

            Next
            Exit Sub
        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the commodity list with only the names containing CHHANA, read through cnLeg.
    ''' </summary>
    Private Sub comm3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles comm3.Click
        st = "select Commodity from commo where Commodity like '%CHHANA%' order by 1"
        adp = New OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm3.Items.Clear()
        For i = 0 To r - 1
            comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Fills rate, HSN, unit and MRP from the chosen Commo row, reading columns 1, 4, 8 and 10 by
    ''' position.
    ''' </summary>
    Private Sub comm3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.SelectedIndexChanged
        st = "select * from Commo where Commodity=?"
        adp = New OleDbDataAdapter(st, cnLeg)
        adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            rate3.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
            hsn3.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            uni3.Text = ds1.Tables("cha").Rows(0).Item(8).ToString
            mrp3.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
        Else
            MsgBox("Invalid Item.")
        End If
    End Sub

    ''' <summary>
    ''' Adds one item to the current cutting after three checks: the item total must not exceed the
    ''' cutting weight, the required fields must be filled, and the commodity must exist in Commo.
    ''' It then refreshes the grid and totals.
    ''' </summary>
    Private Sub save3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save3.Click
        Try
            ' woQty.Text + 0 makes + numeric, so this is the current item total plus the new
            ' quantity. For example, 20.00 + 5 = 25 against Nwt 24 is rejected.
            If (Val(woQty.Text + 0 + qt3.Text) > Val(Nwt.Text)) Then
                MsgBox("Given Weight > Production Weight. Check It.")
                Exit Sub
            End If
            ' Only the exact text "0" counts as an empty quantity here.
            If cNo.Text = "" Or comm3.Text.Trim = "" Or qt3.Text.Trim = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cnLeg)
            adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Invalid Item Name. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The nine values follow ChhanaCutItem's column order: Id, commodity, unit, pieces,
            ' quantity, MRP, rate, amount and expiry.
            st = "insert into ChhanaCutItem values (?,?,?,?,?,?,?,?,?)"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.Parameters.AddWithValue("?", comm3.Text)
            cmd.Parameters.AddWithValue("?", uni3.Text)
            cmd.Parameters.AddWithValue("?", Val(pcs3.Text))
            cmd.Parameters.AddWithValue("?", Val(qt3.Text))
            cmd.Parameters.AddWithValue("?", Val(mrp3.Text))
            cmd.Parameters.AddWithValue("?", Val(rate3.Text))
            cmd.Parameters.AddWithValue("?", Val(amt3.Text))
            cmd.Parameters.AddWithValue("?", exDat.Text)
            cmd.ExecuteNonQuery()

            st = "select * from ChhanaCutItem where Id=" & Val(cNo.Text)
            dispItemProduct(st)
            comm3.Focus()
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the current cutting's item rows for the commodity in comm3 and
    ''' refreshes the grid and totals. Only Yes proceeds; No is the default button, and Cancel also
    ''' exits.
    ''' </summary>
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click

        Dim ii As DialogResult
        ii = MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If ii <> DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            ' Every row of that commodity under this Id is removed, not only the row that was
            ' double-clicked.
            st = "delete from  ChhanaCutItem where Commodity=? and Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", comm3.Text)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.ExecuteNonQuery()

            st = "select * from ChhanaCutItem where Id=" & Val(cNo.Text)
            dispItemProduct(st)

        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim opeCom As New SetOpeningProduct
        opeCom.Show()
    End Sub

    ''' <summary>
    ''' Derives the quantity from pieces using the pack size in the commodity name. The first
    ''' matching size wins. For example, "500GM" with 12 pieces gives 6. Names with none of these
    ''' sizes give 0, which save3_Click refuses.
    ''' </summary>
    Private Sub pcs3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pcs3.Leave
        If (comm3.Text.Contains("1000GM")) Then
            qt3.Text = Val(pcs3.Text) * 1
        ElseIf (comm3.Text.Contains("500GM")) Then
            qt3.Text = Val(pcs3.Text) * 0.5
        ElseIf (comm3.Text.Contains("200GM")) Then
            qt3.Text = Val(pcs3.Text) * 0.2
        ElseIf (comm3.Text.Contains("100GM")) Then
            qt3.Text = Val(pcs3.Text) * 0.1
        Else
            qt3.Text = 0
        End If
    End Sub

    Private Sub pcs3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcs3.TextChanged

    End Sub

    ''' <summary>
    ''' Amount is quantity × rate to two decimals, recalculated when leaving rate3 or clicking amt3.
    ''' </summary>
    Private Sub rate3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rate3.Leave, amt3.Click
        amt3.Text = Format(Val(qt3.Text) * Val(rate3.Text), "0.00")
    End Sub

    Private Sub rate3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rate3.TextChanged

    End Sub

    ''' <summary>
    ''' Inserts a new master row from the entry fields and opens the item panel. Rwt starts equal to
    ''' Nwt, because no items or waste exist yet.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        Try
            If cNo.Text = "" Or Npc.Text.Trim = "" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The two fixed zeros fill columns 5 and 6. Column 6 is read back as waste, and
            ' updat_Click later sets RecLooseWt and WasteWt.
            st = "insert into ChhanaCutMaster values (?,?,?,?,?,0,0,?)"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", shi.Text)
            cmd.Parameters.AddWithValue("?", Val(Npc.Text))
            cmd.Parameters.AddWithValue("?", Val(Nwt.Text))
            cmd.Parameters.AddWithValue("?", Prem.Text)
            cmd.ExecuteNonQuery()
            PanItem.Visible = True
            MsgBox(" Successfully Save.")
            Rwt.Text = Nwt.Text
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates the remaining weight, then stores it as RecLooseWt along with the waste and
    ''' remark for the current Id. Date, shift, pieces and weight are left unchanged. For example,
    ''' Nwt 50, items 20 and waste 1.2 store 28.8.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Try

            Rwt.Text = Format(Nwt.Text - woQty.Text - Wwt.Text, "0.000")
            If cNo.Text = "" Or Npc.Text.Trim = "" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "update ChhanaCutMaster set RecLooseWt=?, WasteWt=?, " & _
                 "Remark=?  where Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(Rwt.Text))
            cmd.Parameters.AddWithValue("?", Val(Wwt.Text))
            cmd.Parameters.AddWithValue("?", Prem.Text)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Updated.")
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the current cutting's master row and then its items, as two
    ''' separate statements. The cNo list and fields are left as they were.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        Dim ii As DialogResult
        ii = MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If ii <> DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            st = "delete from  ChhanaCutMaster where Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.ExecuteNonQuery()

            st = "delete from  ChhanaCutItem where Id=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Delete.")
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the Id list and proposes largest Id + 1, like new_inv_Click, but leaves the other
    ''' fields and the grid as they are.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        saveMaster.Visible = True
        st = "select  ID from ChhanaCutMaster order by ID"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        st = "select max(ID) from ChhanaCutMaster"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim aa As Integer = ds1.Tables("cha").Rows(0).Item(0) + 1
            cNo.Text = aa
        End If
    End Sub

    Private Sub Wwt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Wwt.Leave, Wwt.Click
        Try
            ' Non-numeric text in any of the three fields throws. The error is ignored, leaving
            ' the previous Rwt.
            Rwt.Text = Format(Nwt.Text - woQty.Text - Wwt.Text, "0.000")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Wwt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Wwt.TextChanged

    End Sub

    ''' <summary>
    ''' Fills the shift list with the Shift value of every ChhanaCutMaster row read through cnLeg,
    ''' so repeated shifts appear more than once.
    ''' </summary>
    Private Sub shi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles shi.Click
        st = "select Shift from ChhanaCutMaster order by 1"
        adp = New OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        shi.Items.Clear()
        For i = 0 To r - 1
            shi.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub shi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Resets the form, then lists cuttings in the date range with their waste. Column 3 (WasteWt)
    ''' is summed into woQty to three decimals.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        new_inv_Click(sender, e)
        st = "select ID,CuttingDate,Shift,WasteWt,Remark from ChhanaCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by Id"
        Dim ds As New DataSet
        dg1.DataSource = ds
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim i As Integer
        Dim amt1 As Double = 0
        For i = 0 To r - 1
            amt1 = amt1 + ds.Tables("mat_req").Rows(i).Item(3).ToString
        Next
        woQty.Text = Format(amt1, "0.000")
    End Sub

End Class
End Namespace
