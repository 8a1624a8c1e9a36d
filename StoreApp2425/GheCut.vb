Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Text
Namespace Global.StoreApp2425

Public Class GheCut
    ''' <summary>
    ''' Wraps a name in square brackets so it can be used as a column identifier in the generated
    ''' SQL, for example AB12 becomes [AB12]. Any bracket, backtick, exclamation mark or dot in the
    ''' name throws ArgumentException instead. In the report builders that exception lands in their
    ''' outer Catch, so the table is left half built.
    ''' </summary>
    Private Function QuoteColumn(ByVal name As String) As String
        If name.IndexOfAny(New Char() {"["c, "]"c, "`"c, "!"c, "."c}) >= 0 Then
            Throw New ArgumentException("Invalid column name: " & name)
        End If
        Return "[" & name & "]"
    End Function
    ''' <summary>
    ''' Drops the runtime wrapper's reference to an Excel COM object through ReleaseComObject. The
    ''' Finally runs GC.Collect whether or not the release throws, so wrappers that are no longer
    ''' reachable are collected straight away.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the grid to a new Excel workbook, saves it as report.xls in the current directory and
    ''' opens it in Excel. Row 1 holds the headers and data starts at row 2, because Excel cells are
    ''' 1-based.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        ' Export Grid data in the excel
        Dim xlexcel As Excel.Application = Nothing
        Try
            Dim xlWorkBook As Excel.Workbook
            Dim xlWorkSheet As Excel.Worksheet
            Dim misValue As Object = System.Reflection.Missing.Value
            Dim i As Integer
            Dim j As Integer

            xlexcel = New Excel.Application
            xlWorkBook = xlexcel.Workbooks.Add(misValue)
            ' The worksheet is looked up by the name sheet1 in the new workbook; if Excel names
            ' its default sheet differently, this throws and control goes to the Catch.
            xlWorkSheet = CType(xlWorkBook.Sheets("sheet1"), Excel.Worksheet)

            ' Grid column i goes to Excel column i + 1, so grid column 0 lands in column A.
            For i = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' Stops at RowCount - 2, so the grid's last row is never exported. The cell at grid
            ' (j, i) goes to Excel row i + 2, for example grid row 0 goes to sheet row 2.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel store the value as text, so values in
                    ' date-like columns are not reinterpreted as Excel dates.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString
                    Else
                        xlWorkSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString
                    End If
                    ' Code columns get the same apostrophe prefix, which keeps leading zeros, for
                    ' example 007 stays 007 instead of becoming 7. A header containing both "dat"
                    ' and "code" is simply written twice.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString
                    End If
                Next
            Next

            xlWorkSheet.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves report.xls against the process's current directory. The same
            ' call below must give the same path so that Excel opens the file that was just saved.
            xlWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            ' The workbook is closed and Excel quit before the COM references are released, so the
            ' Excel process can end once its references are gone.
            xlWorkBook.Close()
            xlexcel.Quit()
            releaseObject(xlexcel)
            xlexcel = Nothing
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)

            MsgBox("You can find the file report.xls")
            Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' If Excel was started before the failure, alerts are turned off so that Quit does not
            ' stop on a save prompt for the unsaved workbook.
            If xlexcel IsNot Nothing Then
                xlexcel.DisplayAlerts = False
                xlexcel.Quit()
                releaseObject(xlexcel)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' On load the form goes through the same reset as the new-entry button: lists, next ID and
    ''' stock figures.
    ''' </summary>
    Private Sub PanCutMasterInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
    End Sub
    ' Prepare New ID against + 1 
    Public Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            ' Subtracting 0 forces a numeric conversion of the field before the increment.
            Dim tt As Integer = ds.Tables("cha").Rows(0).Item(0) - 0 + 1
            cNo.Text = tt
        End If
    End Sub
    ''' <summary>
    ''' Resets the form for a new cutting entry. It clears the grid and the input boxes, reloads the
    ''' commodity list from Commo through cnLeg and the list of existing GHEECutMaster IDs, proposes
    ''' max(ID) + 1 as the new ID, and refreshes the stock figures. Any failure along the way is
    ''' only shown in a message box.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            PanItem.Visible = False
            saveMaster.Visible = True
            Dim ds As New DataSet
            ' Binding an empty DataSet clears whatever the grid was showing before.
            dg1.DataSource = ds
            Npc.Text = 0
            Nwt.Text = 0
            Rwt.Text = 0
            Wwt.Text = 0
            Prem.Text = ""
            woQty.Text = 0

            st = "select distinct Commodity from Commo order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cnLeg)

            ds1 = New DataSet

            r = adp.Fill(ds1, "cha")
            comm3.Items.Clear()
            For i As Integer = 0 To r - 1
                comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select  ID from GHEECutMaster ORDER BY ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For i As Integer = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select max(ID) from GHEECutMaster"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' max(ID) over an empty table comes back as Null, whose text is empty, so the first
            ' entry gets ID 1. Otherwise, for example, a max of 17 gives 18.
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                cNo.Text = 1
            Else
                Dim tt As Integer = ds1.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = tt
            End If
            co.Text = 0
            comm3.Text = ""
            uni3.Text = ""
            qt3.Text = 0
            rate3.Text = 0
            mrp3.Text = 0
            ' The stock figures are recomputed last, after the lists and defaults are in place.
            GHEEBlockStock()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Computes current ghee stock as opening plus received minus issued, for jars (pieces), jar
    ''' weight and loose weight, and shows the results in Spc, Swt and Lwt. For example, opening 10
    ''' jars and 150 kg, received 5 and 75, issued 3 and 45 gives 12 jars and 180 kg.
    ''' </summary>
    Public Sub GHEEBlockStock()
        Try
            Dim OpenStock As Integer = 0
            Dim OpenKgStock As Double = 0
            Dim OpenLooseStock As Double = 0
            Dim RecStock As Integer = 0
            Dim RecKgStock As Double = 0
            Dim RecLooseStock As Double = 0
            Dim IssStock As Integer = 0
            Dim IssKgStock As Double = 0
            Dim IssueStock As Double = 0
            Dim count As Integer = 0
            st = "select * from Brand where Commodity='GHEE'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            count = adp.Fill(ds1, "cha")
            ' The opening balance comes from columns 1 to 3 of the first Brand row for GHEE. With
            ' no such row, all three opening values stay 0.
            If count <> 0 Then
                OpenStock = ds1.Tables("cha").Rows(0).Item(1).ToString
                OpenKgStock = ds1.Tables("cha").Rows(0).Item(2).ToString
                OpenLooseStock = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If
            st = "select sum(JarPcs), sum(JarWt) from GHEERec"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            count = adp.Fill(ds1, "cha")
            ' sum() over an empty table returns one row holding Nulls, so the empty-text test
            ' keeps the zeros. Only the weight sum is tested, and the piece sum is read along with
            ' it.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                RecStock = ds1.Tables("cha").Rows(0).Item(0).ToString
                RecKgStock = ds1.Tables("cha").Rows(0).Item(1).ToString
            End If
            st = "select sum(IssJarPcs), sum(IssJarWt), sum(RecLooseWt), sum(WasteWt) from GHEECutMaster"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            count = adp.Fill(ds1, "cha")
            ' Issued jars and weight come from every GHEECutMaster entry, and loose ghee received
            ' comes from their RecLooseWt. The waste sum is fetched but not used in the balance.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                IssStock = ds1.Tables("cha").Rows(0).Item(0).ToString
                IssKgStock = ds1.Tables("cha").Rows(0).Item(1).ToString
                RecLooseStock = ds1.Tables("cha").Rows(0).Item(2).ToString
            End If
            ' Loose ghee going out is taken from the LOOSE GHEE quantities in ProcessItem.
            st = "select sum(Qty) from ProcessItem where Commodity='LOOSE GHEE'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            count = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                IssueStock = ds1.Tables("cha").Rows(0).Item(0).ToString
            End If

            ' The string-to-number conversions above follow VB's implicit rules. A non-numeric
            ' value raises an exception, which the Catch only reports.
            Dim ClStock As Integer = OpenStock + RecStock - IssStock
            Dim ClKgStock As Double = OpenKgStock + RecKgStock - IssKgStock
            Dim ClLooseStock As Double = OpenLooseStock + RecLooseStock - IssueStock
            Spc.Text = ClStock
            Swt.Text = ClKgStock
            Lwt.Text = ClLooseStock
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the selected cutting entry into the master boxes, then lists its items in the grid and
    ''' shows the item panel. An ID that matches no row leaves the form unchanged.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            st = "select  * from GHEECutMaster where ID=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@ID", CDbl(cNo.Text))
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                Exit Sub
            End If
            ' Fields are read by position. Item 5 is skipped, and Rwt is instead recomputed by
            ' dispItemProduct from net weight, item total and waste.
            cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString
            shi.Text = ds.Tables("cha").Rows(0).Item(2).ToString
            Npc.Text = ds.Tables("cha").Rows(0).Item(3).ToString
            Nwt.Text = ds.Tables("cha").Rows(0).Item(4).ToString
            Wwt.Text = ds.Tables("cha").Rows(0).Item(6).ToString
            Prem.Text = ds.Tables("cha").Rows(0).Item(7).ToString
            ' The item query is built with Val, so a non-numeric cNo text queries ID 0. By this
            ' point, though, CDbl above would already have thrown for such text.
            st = "select * from GHEECutItem where Id=" & Val(cNo.Text)
            dispItemProduct(st)
            PanItem.Visible = True

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Binds the query's rows to the grid and totals the item quantities into woQty. The remaining
    ''' loose weight is then Nwt - woQty - Wwt; for example, 100 - 60.5 - 2 gives 37.500. Any error
    ''' passes to the caller's Catch.
    ''' </summary>
    Public Sub dispItemProduct(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim oq As Double = 0
        For i As Integer = 0 To r - 1
            ' Column 4 is the quantity in the GHEECutItem layout (Id, Commodity, Unit, Pcs, Qty,
            ' ...). Adding its text to a Double relies on implicit conversion, so a Null quantity,
            ' which prints as empty, throws.
            oq = oq + ds.Tables("mat_req").Rows(i).Item(4).ToString
        Next
        woQty.Text = Format(oq, "0.00")
        ' The three text boxes are subtracted through implicit string-to-number conversion. An
        ' empty box throws, and the exception goes to the caller.
        Rwt.Text = Format(Nwt.Text - woQty.Text - Wwt.Text, "0.000")
    End Sub
    ''' <summary>
    ''' Runs any query given to it and binds the result to the grid. The empty DataSet bound first
    ''' clears the old columns before the new result set appears.
    ''' </summary>
    Public Sub dispMaster(ByVal ss As String)
        Dim ds As New DataSet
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
    ''' Copies a double-clicked item row into the item input boxes so it can be edited or deleted.
    ''' Header clicks (row -1) and the grid's last row are refused.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            ' Cells 1 to 8 follow the GHEECutItem column order, with cell 0 being Id. On a grid
            ' showing another query's columns the values are misplaced, or the conversion throws
            ' and goes to the Catch.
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
    ''' Lists cutting entries between the dp1 and dp2 dates that contain the chosen commodity, one
    ''' row per matching item. Doubling each apostrophe keeps a name such as O'NEIL inside its SQL
    ''' string literal.
    ''' </summary>
    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click
        If comm3.Text = "" Then
            MsgBox("Product not Selected.")
        Else
            st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from GHEECutMaster m, GHEECutItem i " &
                " where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') and  Commodity='" & Replace(comm3.Text, "'", "''") & "' and m.Id=i.Id order by m.Id"
            dispMaster(st)
        End If
    End Sub
    ''' <summary>
    ''' Same join as the commodity listing but for every commodity, so an entry with three items
    ''' appears as three rows.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click
        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from GHEECutMaster m, GHEECutItem i " &
        " where  cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub
    ''' <summary>
    ''' Steps cNo to the previous ID in its list. For items 1, 2, 3 and text 2, the index is 1, so
    ''' the text becomes 1. Text at the first item, or text not in the list (index -1), leaves it
    ''' unchanged.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim cID As Integer
        If cNo.Text = "" Or cNo.Items.Count = 0 Then
            Exit Sub
        End If
        cID = cNo.Items.IndexOf(cNo.Text)
        If cID < 1 Then Exit Sub
        cID = cID - 1
        cNo.Text = cNo.Items(cID)
    End Sub

    ''' <summary>
    ''' Steps cNo to the next ID in its list. Empty text, or text not in the list (IndexOf gives -1,
    ''' plus 1 gives 0), selects the first item. Text already on the last item stays put.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim c As Integer = 0
        If cNo.Items.Count = 0 Then
            Exit Sub
        End If
        If cNo.Text = "" Then
            c = 0
        Else
            c = cNo.Items.IndexOf(cNo.Text)
            If c = cNo.Items.Count - 1 Then Exit Sub
            c = c + 1
        End If
        cNo.Text = cNo.Items(c)
    End Sub
    ''' <summary>
    ''' Builds a date-range report with one row per cutting entry and one numeric column per product
    ''' code used. It fills the table in the database scratch table SaleRegTemp, then adds a total
    ''' per row and a totals row in the grid. For example, entry 7 with items A 10 and B 5 shows
    ''' A=10, B=5, TotalQty 15.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Dropping the previous SaleRegTemp must come first so that CREATE TABLE can succeed.
            ' The empty Catch ignores the case where the table does not exist yet.
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' Only product codes of commodities that actually appear in items within the period
            ' become columns, so the width of the report follows the data.
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from GHEECutItem where " +
                 "ID in(select ID from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')) )" +
                 " order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim stc As String = ""
            ' The fixed columns (Type, Shift, BatchQty, BatchDate, ID) occupy positions 0 to 4.
            ' The product columns therefore start at 5, which the total loops below rely on.
            stc = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            For i As Integer = 0 To r - 1
                Dim productCode As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                stc = stc + ", " + QuoteColumn(productCode) + " NUMBER default 0"
            Next
            stc = stc + ")"
            cmd = New OleDbCommand(stc, cn)
            cmd.ExecuteNonQuery()
            ' One row per master entry is seeded with its issued jar weight, so the per-item
            ' updates below have an ID row to add into.
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty, BatchDate, ID) "
            st = st + "select  'GHEE', Shift, IssJarWt, CuttingDate, ID from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by cdate(CuttingDate),ID"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Read All GHEECutMaster in dataset
            st = "select  * from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds4 As New DataSet
            Dim count As Integer = adp.Fill(ds4, "cha")
            ' Each item's quantity is added to its product's column on its entry's row. The
            ' default of 0 makes the first addition start from zero instead of Null.
            For i As Integer = 0 To count - 1
                Dim ID As String = ds4.Tables("cha").Rows(i).Item(0).ToString
                ' ID is spliced into the SQL as text from the master row. Items whose commodity
                ' has no match in Commo are dropped by the join and never counted.
                st = "select  ProductCode, Qty from GHEECutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & ID
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim m As Integer = adp.Fill(dsDepo, "cha")
                For k As Integer = 0 To m - 1
                    Dim itemCode As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    Dim itemQty As String = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    Dim dblitem As Double = itemQty
                    Dim col As String = QuoteColumn(itemCode)
                    ' The column name cannot be a parameter, so it is quoted and concatenated,
                    ' while the quantity and ID go in as positional parameters in the order they
                    ' are added.
                    st = "Update SaleRegTemp set " + col + "=" + col + "+? where ID=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Qty", dblitem)
                    cmd.Parameters.AddWithValue("@ID", CDbl(ID))
                    cmd.ExecuteNonQuery()
                Next
            Next
        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)
        Finally

            ' The connection is closed even when building the table fails. The totals section
            ' reopens it and then runs against whatever SaleRegTemp exists at that point.
            cn.Close()
        End Try
        '=========================================================
        ' set totals per row and in last row
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' TotalQty is added after the product columns, so it is always the last column of the
            ' select.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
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
            Dim stt3 As Double = 0
            Dim stt4 As Double = 0
            ' Row totals cover every data row except the grid's last row, and the columns from the
            ' first product column (5) up to but not including TotalQty. Cells that throw are
            ' skipped by the empty Catch.
            For i As Integer = 0 To dg1.RowCount - 2
                stt3 = 0
                stt4 = 0
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            stt3 = stt3 + Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' After its loop, p has stepped one past its upper bound to ColumnCount - 1, which
                ' is the TotalQty column. The total is written only into the bound DataSet and is
                ' never saved back to SaleRegTemp.
                dg1.Rows(i).Cells(p).Value = Format(stt3, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next
            '''''''''''''''''''''''''''''''''''''''' Total of each column
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' After the row is added, it sits second from the end of the grid, just above the
            ' trailing row.
            Dim addRow0 As Integer = CInt(dg1.Rows.Count) - 2
            Dim workRow0 As DataGridViewRow = dg1.Rows(addRow0)
            Dim stt1 As Double = 0
            Dim stt2 As Double = 0

            workRow0.Cells(0).Value = "  TOTAL ="
            workRow0.DefaultCellStyle.BackColor = Color.LightPink
            workRow0.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals run from column 5 through TotalQty. They include the row totals just
            ' written, and the empty totals row and trailing row contribute nothing because their
            ' cells are empty or throw and are skipped.
            For j = 5 To dg1.ColumnCount - 1
                stt1 = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            stt1 = stt1 + Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                workRow0.Cells(j).Value = Format(stt1, "0.00")
            Next
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try
        '===============================================================================
    End Sub

    ''' <summary>
    ''' Same report as the detailed one, but grouped by shift. The temp table has one row per
    ''' distinct Shift in the period, holding its summed jar weight, and every item's quantity is
    ''' added to its shift's row. For example, two shift M entries with A=10 and A=4 give row M with
    ''' A=14.
    ''' </summary>
    Private Sub Summa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Summa.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from GHEECutItem where " +
                 "ID in(select ID from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')) )" +
                 " order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim stc As String = ""
            ' Without the BatchDate and ID columns, the product columns here start at position 3.
            stc = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For i As Integer = 0 To r - 1
                Dim productCode As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                stc = stc + ", " + QuoteColumn(productCode) + " NUMBER default 0"
            Next
            stc = stc + ")"
            cmd = New OleDbCommand(stc, cn)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st + "select  'GHEE', Shift, sum(IssJarWt) from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') group by Shift"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Read All GHEECutMaster in dataset
            st = "select  * from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds4 As New DataSet
            Dim count As Integer = adp.Fill(ds4, "cha")
            For i As Integer = 0 To count - 1
                Dim ID As String = ds4.Tables("cha").Rows(i).Item(0).ToString
                Dim Type As String = "GHEE"
                st = "select  ProductCode, Qty from GHEECutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & ID
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim m As Integer = adp.Fill(dsDepo, "cha")
                For k As Integer = 0 To m - 1
                    Dim itemCode As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    Dim itemQty As String = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    Dim dblitem As Double = itemQty
                    Dim col As String = QuoteColumn(itemCode)
                    ' Shift & '' turns a Null shift into an empty string, which matches the
                    ' ToString of a DBNull shift from the master row, so entries without a shift
                    ' still find their grouped row.
                    st = "Update SaleRegTemp set " + col + "=" + col + "+? where Type=? and Shift & ''=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Qty", dblitem)
                    cmd.Parameters.AddWithValue("@Type", Type)
                    cmd.Parameters.AddWithValue("@Shift", ds4.Tables("cha").Rows(i).Item("Shift").ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next
        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)
        Finally

            cn.Close()
        End Try
        '=========================================================
        ' set totals per row and in last row
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Each shift row is seeded with the single value GHEE, so ordering by Type leaves the
            ' row order to the database.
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
            Dim stt3 As Double = 0
            Dim stt4 As Double = 0
            For i As Integer = 0 To dg1.RowCount - 2
                stt3 = 0
                stt4 = 0
                ' Row totals run from the first product column (3) up to just before TotalQty.
                ' After the loop, p equals ColumnCount - 1, the TotalQty column, which receives
                ' the total below.
                For p = 3 To dg1.ColumnCount - 2
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            stt3 = stt3 + Val(dg1.Rows(i).Cells(p).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(stt3, "0.00000")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
            Next
            '''''''''''''''''''''''''''''''''''''''' Total of each column
            ds1.Tables("cha").Rows.Add()
            Dim addRow0 As Integer = CInt(dg1.Rows.Count) - 2
            Dim workRow0 As DataGridViewRow = dg1.Rows(addRow0)
            Dim stt1 As Double = 0
            Dim stt2 As Double = 0

            workRow0.Cells(0).Value = "  TOTAL ="
            workRow0.DefaultCellStyle.BackColor = Color.LightPink
            workRow0.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals start at BatchQty's right neighbour (3) and include TotalQty, so the
            ' bottom-right cell is the grand total of all products.
            For j = 3 To dg1.ColumnCount - 1
                stt1 = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            stt1 = stt1 + Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                workRow0.Cells(j).Value = Format(stt1, "0.00")
            Next
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try
        '===============================================================================
    End Sub

    ''' <summary>
    ''' Shows the count, each value and the sum of the selected grid cells in a Sum_Display window.
    ''' Any selected cell that is empty or non-numeric makes CDbl throw, which is reported as
    ''' invalid data.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim selectedCellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If selectedCellCount > 0 Then

            System.Windows.Forms.MessageBox.Show("No of cells selected=" & selectedCellCount)
            ' Selecting the whole grid only reports the count, and no sum is computed.
            If dg1.AreAllCellsSelected(True) Then
                System.Windows.Forms.MessageBox.Show("All cells are selected." & selectedCellCount, "Selected Cells")
            Else
                Try
                    Dim i As Integer
                    Dim sb As StringBuilder = New StringBuilder
                    Dim totalValue As Double = 0
                    For i = 0 To selectedCellCount - 1
                        sb.Append("Item " & CStr(i + 1) & " : " & dg1.SelectedCells(i).Value.ToString)
                        totalValue = totalValue + 0 + CDbl(dg1.SelectedCells(i).Value.ToString)
                        sb.Append(Environment.NewLine)
                    Next
                    ' Format returns text, and assigning it back to the Double rounds the total to
                    ' 5 decimal places, for example 1.234567 becomes 1.23457.
                    totalValue = Format(totalValue, "0.00000")
                    sb.Append("Total:(" & selectedCellCount & ") = " & totalValue)
                    Dim s As New Sum_Display
                    s.t1.Text = sb.ToString
                    s.Text = "Selected Cells Values."
                    s.Show()
                    s.Show()
                Catch ex As Exception
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shift summary with two columns per product: quantity under the product code, and pieces
    ''' under code_PCS. Each shift row gets TotalQty and TotalPcs at the end.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from GHEECutItem where " +
                 "ID in(select ID from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')) )" +
                 " order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim stc As String = ""
            stc = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            Dim pcsColumn As String
            For i As Integer = 0 To r - 1
                Dim productCode As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                pcsColumn = ds1.Tables("cha").Rows(i).Item(0).ToString + "_PCS"
                ' Each product adds a pair, its quantity column then its _PCS column. From column
                ' 3 on, odd positions therefore hold quantities and even positions hold pieces,
                ' for example 3 = A, 4 = A_PCS, 5 = B, 6 = B_PCS.
                stc = stc + ", " + QuoteColumn(productCode) + " NUMBER default 0, " + QuoteColumn(pcsColumn) + " NUMBER default 0 "
            Next
            stc = stc + ")"
            cmd = New OleDbCommand(stc, cn)
            cmd.ExecuteNonQuery()
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st + "select  'GHEE', Shift, sum(IssJarWt) from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') group by Shift"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Read All GHEECutMaster in dataset
            st = "select  * from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds4 As New DataSet
            Dim count As Integer = adp.Fill(ds4, "cha")
            For i As Integer = 0 To count - 1
                Dim ID As String = ds4.Tables("cha").Rows(i).Item(0).ToString
                Dim Type As String = "GHEE"
                st = "select  ProductCode, Qty, Pcs  from GHEECutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & ID
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                Dim m As Integer = adp.Fill(dsDepo, "cha")
                For k As Integer = 0 To m - 1
                    Dim itemCode As String = dsDepo.Tables("cha").Rows(k).Item(0).ToString
                    Dim itemQty As String = dsDepo.Tables("cha").Rows(k).Item(1).ToString
                    ' Pieces are converted to Long from their text, so a Null piece count (empty
                    ' text) throws and ends the whole build in the Catch.
                    Dim itemPcs As Long = dsDepo.Tables("cha").Rows(k).Item(2).ToString
                    Dim dblitem As Double = itemQty
                    Dim col As String = QuoteColumn(itemCode)
                    Dim pcsCol As String = QuoteColumn(itemCode + "_PCS")
                    ' Four positional parameters are added in the same order as the placeholders:
                    ' quantity, pieces, type, shift.
                    st = "Update SaleRegTemp set " + col + "=" + col + "+?," + pcsCol + "=" + pcsCol + "+? where Type=? and Shift & ''=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Qty", dblitem)
                    cmd.Parameters.AddWithValue("@Pcs", itemPcs)
                    cmd.Parameters.AddWithValue("@Type", Type)
                    cmd.Parameters.AddWithValue("@Shift", ds4.Tables("cha").Rows(i).Item("Shift").ToString)
                    cmd.ExecuteNonQuery()
                Next
            Next
        Catch ex As Exception
            MsgBox("Commodity already present." + ex.ToString)
        Finally

            cn.Close()
        End Try
        '=========================================================
        ' set totals per row and in last row
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' TotalQty is added before TotalPcs, so they end up as the last two columns, in that
            ' order.
            st = "alter table SaleRegTemp add column TotalQty number"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "alter table SaleRegTemp add column TotalPcs number"
            cmd = New OleDbCommand(st, cn)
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
            Dim stt3 As Double = 0
            Dim stt4 As Double = 0
            For i As Integer = 0 To dg1.RowCount - 2
                stt3 = 0
                stt4 = 0
                ' The loop stops before the two total columns. After it, p equals ColumnCount - 2
                ' (TotalQty) and p + 1 is TotalPcs. Odd p adds into the quantity total and even p
                ' into the piece total.
                For p = 3 To dg1.ColumnCount - 3
                    Try
                        If dg1.Rows(i).Cells(p).Value.ToString <> "" Then
                            If p Mod 2 = 1 Then
                                stt3 = stt3 + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            Else
                                stt4 = stt4 + Val(dg1.Rows(i).Cells(p).Value.ToString)
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Next
                dg1.Rows(i).Cells(p).Value = Format(stt3, "0.00")
                dg1.Rows(i).Cells(p).Style.BackColor = Color.LightPink
                dg1.Rows(i).Cells(p + 1).Value = Format(stt4, "0")
                dg1.Rows(i).Cells(p + 1).Style.BackColor = Color.LightPink
            Next
            '''''''''''''''''''''''''''''''''''''''' Total of each column
            ds1.Tables("cha").Rows.Add()
            Dim addRow0 As Integer = CInt(dg1.Rows.Count) - 2
            Dim workRow0 As DataGridViewRow = dg1.Rows(addRow0)
            Dim stt1 As Double = 0
            Dim stt2 As Double = 0

            workRow0.Cells(0).Value = "  TOTAL ="
            workRow0.DefaultCellStyle.BackColor = Color.LightPink
            workRow0.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Column totals cover quantities, pieces and both total columns alike, each written
            ' with 2 decimals.
            For j = 3 To dg1.ColumnCount - 1
                stt1 = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then
                            stt1 = stt1 + Val(dg1.Rows(p).Cells(j).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                workRow0.Cells(j).Value = Format(stt1, "0.00")
            Next
        Catch ex As Exception
            MsgBox("Empty No error." + ex.ToString)
        Finally
            cn.Close()
        End Try
        '===============================================================================
    End Sub
    ''' <summary>
    ''' Reloads the commodity list with only names containing GHEE, replacing the full list that the
    ''' reset loads.
    ''' </summary>
    Private Sub comm3_Click(sender As Object, e As EventArgs) Handles comm3.Click
        st = "select Commodity from commo where Commodity like '%GHEE%' order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm3.Items.Clear()
        For i As Integer = 0 To r - 1
            comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    ''' <summary>
    ''' Fills the default rate, HSN, unit and MRP from the chosen commodity's Commo row (items 1, 4,
    ''' 8 and 10). A name not found in Commo only raises a message, and the old values stay.
    ''' </summary>
    Private Sub comm3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.SelectedIndexChanged
        st = "select * from Commo where Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cnLeg)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", comm3.Text)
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
    ''' Adds one item to the current cutting entry after three checks: the total weight, required
    ''' fields, and that the commodity exists in Commo. It then refreshes the item grid and totals.
    ''' </summary>
    Private Sub save3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save3.Click
        Try
            ' woQty text + 0 forces numeric addition, so the check compares the items already
            ' given plus the new quantity with the net weight. For example, 60.5 + 10 = 70.5 > 65
            ' blocks the save.
            If Val(woQty.Text + 0 + qt3.Text) > Val(Nwt.Text) Then
                MsgBox("Given Weight > Production Weight. Check It.")
                Exit Sub
            End If
            If cNo.Text = "" Or comm3.Text.Trim = "" Or qt3.Text.Trim = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            st = "select * from Commo where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cnLeg)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", comm3.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Invalid Item Name. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The nine values are positional and must follow the GHEECutItem column order: Id,
            ' Commodity, Unit, Pcs, Qty, MRP, Rate, Amount, ExpiryDate.
            st = "insert into GHEECutItem values (?,?,?,?,?,?,?,?,?)"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
            cmd.Parameters.AddWithValue("@Commodity", comm3.Text)
            cmd.Parameters.AddWithValue("@Unit", uni3.Text)
            ' CDbl throws on an empty pcs, mrp, rate or amount box. The Catch then reports it as
            ' duplicate data.
            cmd.Parameters.AddWithValue("@Pcs", CDbl(pcs3.Text))
            cmd.Parameters.AddWithValue("@Qty", CDbl(qt3.Text))
            cmd.Parameters.AddWithValue("@MRP", CDbl(mrp3.Text))
            cmd.Parameters.AddWithValue("@Rate", CDbl(rate3.Text))
            cmd.Parameters.AddWithValue("@Amount", CDbl(amt3.Text))
            cmd.Parameters.AddWithValue("@ExpiryDate", exDat.Text)
            cmd.ExecuteNonQuery()
            st = "select * from GHEECutItem where Id=" & Val(cNo.Text)
            dispItemProduct(st)
            comm3.Focus()
        Catch ex As Exception
            MsgBox(" Duplicate Data. " + ex.ToString)

        Finally
            cn.Close()
        End Try
        '========================================================================================= 
    End Sub
    ''' <summary>
    ''' Deletes every GHEECutItem row of the current entry whose commodity matches comm3. Only an
    ''' explicit Yes proceeds, and the default button is No.
    ''' </summary>
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete",
            MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
        Else : Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' The connection is opened before the empty-ID check, and the Finally closes it
                ' again on that early exit.
                If cNo.Text = "" Then
                    MsgBox(" Empty Field Data.")
                    Exit Sub
                End If
                st = "delete from  GHEECutItem where Commodity=? and Id=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Commodity", comm3.Text)
                cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                cmd.ExecuteNonQuery()
                st = "select * from GHEECutItem where Id=" & Val(cNo.Text)
                dispItemProduct(st)
            Catch ex As Exception
                MsgBox("Improper Data" + ex.ToString)
            Finally
                cn.Close()
            End Try
        End If
        '========================================================================================= 
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim f As New SetOpeningProduct
        f.Show()
    End Sub
    ''' <summary>
    ''' Derives the weight from the number of packs using the pack size in the commodity name. For
    ''' example, 24 packs of a 500GM item give 12, and a name with none of the listed sizes gives 0.
    ''' </summary>
    Private Sub pcs3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcs3.Leave
        If comm3.Text.Contains("1000GM") Then
            qt3.Text = Val(pcs3.Text) * 1.0
        ElseIf comm3.Text.Contains("500GM") Then
            qt3.Text = Val(pcs3.Text) * 0.5
        ElseIf comm3.Text.Contains("200GM") Then
            qt3.Text = Val(pcs3.Text) * 0.2
        ElseIf comm3.Text.Contains("100GM") Then
            qt3.Text = Val(pcs3.Text) * 0.1
        Else
            qt3.Text = 0
        End If
    End Sub
    Private Sub pcs3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pcs3.TextChanged

    End Sub

    ''' <summary>
    ''' Amount is quantity times rate with 2 decimals, for example 12 × 450 = 5400.00. Clicking the
    ''' amount box recomputes it too.
    ''' </summary>
    Private Sub rate3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rate3.Leave, amt3.Click
        amt3.Text = Format(Val(qt3.Text) * Val(rate3.Text), "0.00")
    End Sub
    Private Sub rate3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rate3.TextChanged

    End Sub
    ''' <summary>
    ''' Creates the master row for a new cutting entry and opens the item panel. The two literal
    ''' zeros start the loose and waste weights at 0, and with no items yet Rwt equals the full net
    ''' weight.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        Try

            If cNo.Text = "" Or Npc.Text.Trim = "" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Six parameters fill the non-literal positions in table column order, so the zeros
            ' sit in the sixth and seventh columns.
            st = "insert into GHEECutMaster values (?,?,?,?,?,0,0,?)"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
            cmd.Parameters.AddWithValue("@CuttingDate", cdat.Text)
            cmd.Parameters.AddWithValue("@Shift", shi.Text)
            cmd.Parameters.AddWithValue("@IssJarPcs", CDbl(Npc.Text))
            cmd.Parameters.AddWithValue("@IssJarWt", CDbl(Nwt.Text))
            cmd.Parameters.AddWithValue("@Remark", Prem.Text)
            cmd.ExecuteNonQuery()
            PanItem.Visible = True
            MsgBox(" Successfully Save.")
            Rwt.Text = Nwt.Text
        Catch ex As Exception
            MsgBox(" Duplicate Data. " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the remaining loose weight from the boxes, then stores it with the waste weight
    ''' and remark. ID, date, shift and issued jar figures are not changed here.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Try
            ' The recomputation runs before the empty-field check, so empty weight boxes throw
            ' into the Catch before that check is reached.
            Rwt.Text = Format(Nwt.Text - woQty.Text - Wwt.Text, "0.000")
            If cNo.Text = "" Or Npc.Text.Trim = "" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "update GHEECutMaster set RecLooseWt=?, WasteWt=?, Remark=?  where Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@RecLooseWt", CDbl(Rwt.Text))
            cmd.Parameters.AddWithValue("@WasteWt", CDbl(Wwt.Text))
            cmd.Parameters.AddWithValue("@Remark", Prem.Text)
            cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Updated.")
        Catch ex As Exception
            MsgBox(" Duplicate Data. " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes a whole cutting entry: the master row first, then all of its items with the same ID.
    ''' Only an explicit Yes proceeds.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete",
            MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
        Else : Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                If cNo.Text = "" Then
                    MsgBox(" Empty Field Data.")
                    Exit Sub
                End If
                st = "delete from  GHEECutMaster where Id=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                cmd.ExecuteNonQuery()
                st = "delete from  GHEECutItem where Id=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Id", CDbl(cNo.Text))
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Delete.")

            Catch ex As Exception
                MsgBox("Improper Data" + ex.ToString)
            Finally
                cn.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reloads the ID list and proposes max(ID) + 1 for a new entry, without clearing the other
    ''' boxes as the full reset does.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        saveMaster.Visible = True
        st = "select  ID from GHEECutMaster order by ID"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i As Integer = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        st = "select max(ID) from GHEECutMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim tt As Integer = ds1.Tables("cha").Rows(0).Item(0) + 1
            cNo.Text = tt
        End If

    End Sub
    ''' <summary>
    ''' Recomputes the remaining loose weight whenever the waste box is left or clicked. The empty
    ''' Catch ignores empty or non-numeric boxes and leaves Rwt as it was.
    ''' </summary>
    Private Sub Wwt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Wwt.Leave, Wwt.Click
        Try
            Rwt.Text = Format(Nwt.Text - woQty.Text - Wwt.Text, "0.000")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Wwt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Wwt.TextChanged

    End Sub

    ''' <summary>
    ''' Loads every Shift value from GHEECutMaster through cnLeg into the shift list. Without
    ''' distinct, each shift appears once per entry.
    ''' </summary>
    Private Sub shi_Click(sender As Object, e As EventArgs) Handles shi.Click
        st = "select Shift from GHEECutMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        shi.Items.Clear()
        For i As Integer = 0 To r - 1
            shi.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub
    Private Sub shi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Resets the form, then lists the entries between the dp1 and dp2 dates and totals their waste
    ''' weight into woQty. For example, wastes of 1.5 and 0.25 show 1.750.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        new_inv_Click(sender, e)
        st = "select ID,CuttingDate,Shift,WasteWt,Remark from GHEECutMaster where cdate(CuttingDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') order by Id"
        Dim ds As New DataSet
        dg1.DataSource = ds
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim tlast As Double = 0.0
        For i As Integer = 0 To r - 1
            ' Item 3 is WasteWt in this select's column order. A Null waste prints as empty and
            ' makes the addition throw, and no Catch guards this handler.
            tlast = tlast + ds.Tables("mat_req").Rows(i).Item(3).ToString
        Next
        woQty.Text = Format(tlast, "0.000")
    End Sub
End Class
End Namespace
