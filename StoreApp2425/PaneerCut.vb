' Records paneer cutting batches and reports on them. Each cutting is a master row in PanCutMaster
' (ID, date, shift, block pieces and weight, two weights, remark) with product rows in PanCutItem
' under the same ID; saving, updating, deleting and browsing run through cNo, and after each item
' change dispItemProduct reloads the grid and recomputes used and remaining weight. PanBlockStock
' derives remaining block and loose stock from opening, receipt, issue and usage totals. Three
' report handlers rebuild a scratch table SaleRegTemp with one column per product code for the
' dp1–dp2 range, fill it and show it in dg1 with totals, and exp_excel_Click writes whatever dg1
' shows to an Excel file. Every handler reuses the shared st, adp, ds1, r and cmd and the
' connections cn and cnLeg, so each one overwrites what the previous one left there.
Imports System.IO
Imports System.Data
Imports System.Windows.Forms
Imports System.Math
Namespace Global.StoreApp2425
Public Class PaneerCut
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
    ''' Sheet row 1 gets the grid's column headers, and grid row i goes to sheet row i + 2. For
    ''' example, grid cell (column 0, row 0) lands in sheet cell (2, 1). The file is saved as
    ''' report.xls in the current directory and then opened in Excel.
    ''' </summary>
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim excelApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim excelWkbk As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim excelWk As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try
            Dim i As Integer
            Dim j As Integer
            ' Missing.Value passed to Workbooks.Add asks for a workbook built from the default
            ' template.
            Dim misValue As Object = System.Reflection.Missing.Value
            excelApp = New Microsoft.Office.Interop.Excel.Application
            excelWkbk = excelApp.Workbooks.Add(misValue)
            ' Relies on the new workbook having a sheet named sheet1.
            excelWk = excelWkbk.Sheets("sheet1")
            For i = 0 To dg1.ColumnCount - 1
                excelWk.Cells(1, (i + 1)) = dg1.Columns(i).HeaderText
            Next
            ' RowCount - 2 stops before the grid's trailing empty new-row line, whose cells hold
            ' Nothing and would throw on ToString.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1
                    ' A leading apostrophe makes Excel keep the value as text. Date-like columns
                    ' such as CuttingDate or BatchDate are therefore not reparsed into Excel
                    ' dates.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        excelWk.Cells(i + 2, j + 1) = ("'" & dg1(j, i).Value.ToString)
                    Else
                        excelWk.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString
                    End If
                    ' Code columns are rewritten with the apostrophe for the same reason, so that
                    ' leading zeros survive. A header containing both "dat" and "code" still gets
                    ' a single apostrophe, because this write replaces the earlier one.
                    If (dg1.Columns(j).HeaderText.ToLower.Contains("code")) Then
                        excelWk.Cells(i + 2, j + 1) = ("'" & dg1(j, i).Value.ToString)
                    End If
                Next
            Next
            excelWk.Cells.EntireColumn.AutoFit()
            ' GetFullPath resolves the bare name against the process's current directory.
            Dim fileName As String = Path.GetFullPath("report.xls")
            excelWk.SaveAs(fileName)
            excelWkbk.Close()
            excelApp.Quit()
            releaseObject(excelApp)
            releaseObject(excelWkbk)
            releaseObject(excelWk)
            excelApp = Nothing
            MsgBox("You can find the file " & fileName)
            ' The doubled quotes wrap the path in quotes, so a folder name with spaces reaches
            ' Excel as one argument.
            Process.Start("excel.Exe", """" & fileName & """")
        Catch ee As Exception
            MsgBox("Export error. " & ee.ToString)
            ' Runs only if Excel was started. Alerts are turned off so that Quit does not stop on
            ' a save prompt and leave the process running.
            If excelApp IsNot Nothing Then
                excelApp.DisplayAlerts = False
                excelApp.Quit()
                releaseObject(excelApp)
                releaseObject(excelWkbk)
                releaseObject(excelWk)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The form opens in new-cutting state by reusing the New button's handler.
    ''' </summary>
    Private Sub PanCutMasterInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Puts the next ID after ProcessMaster's highest ID into cNo. An empty table yields a null
    ''' maximum, whose text is "", so numbering starts at 1. Otherwise the maximum plus one is used,
    ''' for example 41 becomes 42.
    ''' </summary>
    Public Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        If (ds.Tables("cha").Rows(0).Item(0).ToString = "") Then
            cNo.Text = 1
        Else
            Dim max As Integer
            ' Subtracting 0 forces numeric arithmetic on the Object cell before 1 is added.
            max = ds.Tables("cha").Rows(0).Item(0) - 0 + 1
            cNo.Text = max
        End If
    End Sub
    ''' <summary>
    ''' Puts the form into entry state for a new cutting. It hides the item panel, shows the master
    ''' save button, clears the grid and the weight fields, reloads the product and ID lists,
    ''' proposes the next ID, and refreshes the stock labels.
    ''' </summary>
    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click
        Try
            PanItem.Visible = False
            saveMaster.Visible = True
            Dim ds As New DataSet
            ' Binding an empty DataSet is how the grid gets cleared throughout this form.
            dg1.DataSource = ds
            Npc.Text = 0
            Nwt.Text = 0
            Rwt.Text = 0
            Wwt.Text = 0
            Prem.Text = ""
            woQty.Text = 0
            ' Loads every commodity from the cnLeg database. comm3_Click later narrows this list
            ' to names containing PANEER.
            st = "select distinct Commodity from Commo order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cnLeg)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            comm3.Items.Clear()
            For i = 0 To r - 1
                comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next

            st = "select  ID from PanCutMaster ORDER BY ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' IDs are listed in ascending order, so upMemo and downMemo step through cuttings in
            ' ID order.
            cNo.Items.Clear()
            For i = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            st = "select max(ID) from PanCutMaster"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Uses the same max-plus-one rule as NextID, but on PanCutMaster. With existing IDs 1
            ' to 15, cNo shows 16, which is not yet in the list.
            If (ds1.Tables("cha").Rows(0).Item(0).ToString = "") Then
                cNo.Text = 1
            Else
                Dim max As Integer
                max = ds1.Tables("cha").Rows(0).Item(0) + 1
                cNo.Text = max
            End If
            co.Text = 0
            comm3.Text = ""
            uni3.Text = ""
            qt3.Text = 0
            rate3.Text = 0
            mrp3.Text = 0
            PanBlockStock()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Shows remaining stock as opening + received − used. For example, opening 10 pcs / 50 kg,
    ''' received 20 pcs / 100 kg and issued 25 pcs / 120 kg leave 5 pcs and 30 kg. Loose paneer is
    ''' opening loose weight + loose weight recovered from cuttings − LOOSE PANEER quantity consumed
    ''' in ProcessItem.
    ''' </summary>
    Public Sub PanBlockStock()
        Try
            Dim Spcs As Integer = 0
            Dim Swts As Double = 0
            Dim Lwts As Double = 0
            Dim i, j, k, l As Integer
            Dim m As Double

            Dim recPcs, usePcs As Integer
            Dim recWt, useWt, usedWt As Double
            recPcs = 0
            recWt = 0
            usePcs = 0
            useWt = 0
            usedWt = 0

            st = "select * from Brand where Commodity='PANEER'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            i = adp.Fill(ds1, "cha")
            ' Only the first PANEER row in Brand is read. Columns 1, 2 and 3 are taken as opening
            ' pieces, block weight and loose weight. With no such row, the opening values stay 0.
            If i <> 0 Then
                ' Values pass through text into Integer or Double. A null cell becomes "", which
                ' fails conversion and ends in the Catch below.
                Spcs = ds1.Tables("cha").Rows(0).Item(1).ToString
                Swts = ds1.Tables("cha").Rows(0).Item(2).ToString
                Lwts = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If

            st = "select sum(BlockPcs), sum(BlockWt) from PanRec"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            j = adp.Fill(ds1, "cha")
            ' SUM over an empty table still returns one row, with nulls. Testing the weight sum
            ' for "" keeps the received figures at 0 in that case.
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                recPcs = ds1.Tables("cha").Rows(0).Item(0).ToString
                recWt = ds1.Tables("cha").Rows(0).Item(1).ToString
            End If
            ' Columns 0, 1 and 2 of this result are the issued block pieces, issued block weight
            ' and recovered loose weight totals read below.
            st = "select sum(IssBlockPcs), sum(IssBlockWt), sum(RecLooseWt), sum(WasteWt) from PanCutMaster"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            k = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                usePcs = ds1.Tables("cha").Rows(0).Item(0).ToString
                useWt = ds1.Tables("cha").Rows(0).Item(1).ToString
                usedWt = ds1.Tables("cha").Rows(0).Item(2).ToString
            End If

            st = "select sum(Qty) from ProcessItem where Commodity='LOOSE PANEER'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            l = adp.Fill(ds1, "cha")
            ' m stays 0 when no LOOSE PANEER usage has been recorded.
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                m = ds1.Tables("cha").Rows(0).Item(0).ToString
            End If

            Dim remPcs As Integer = Spcs + recPcs - usePcs
            Dim remWt As Double = Swts + recWt - useWt
            Dim remPaneer As Double = Lwts + usedWt - m
            Spc.Text = remPcs
            Swt.Text = remWt
            Lwt.Text = remPaneer
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the chosen cutting's master fields by ID. CInt throws on non-numeric text, which the
    ''' Catch reports. The remaining-weight field is not read from the table; dispItemProduct
    ''' recomputes it from the items.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            st = "select  * from PanCutMaster where ID=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CInt(cNo.Text))
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            ' An ID with no master row leaves the form as it was.
            If r = 0 Then
                Exit Sub
            End If
            ' Item indexes follow the PanCutMaster column order that saveMaster_Click inserts: 1
            ' date, 2 shift, 3 pieces, 4 weight, 6 waste and 7 remark.
            cdat.Text = ds.Tables("cha").Rows(0).Item(1).ToString
            shi.Text = ds.Tables("cha").Rows(0).Item(2).ToString
            Npc.Text = ds.Tables("cha").Rows(0).Item(3).ToString
            Nwt.Text = ds.Tables("cha").Rows(0).Item(4).ToString
            Wwt.Text = ds.Tables("cha").Rows(0).Item(6).ToString
            Prem.Text = ds.Tables("cha").Rows(0).Item(7).ToString

            ' The ID has already passed through CInt, so only a number is concatenated into the
            ' query.
            st = "select * from PanCutItem where Id=" & CInt(cNo.Text)
            dispItemProduct(st)
            PanItem.Visible = True

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Binds the given query's rows to the grid as table mat_req, shows the row count in co, and
    ''' recomputes the weights. Column 4, the quantity in PanCutItem's insert order, is summed into
    ''' woQty. Then Rwt = Nwt − woQty − Wwt; for example, Nwt 50 with items 12.5 and 7.5 and waste
    ''' 1.2 gives woQty 20.00 and Rwt 28.800.
    ''' </summary>
    Sub dispItemProduct(ss As String)
        Dim ds As New DataSet
        st = ss 'mat_req
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim r2 As Double
        Dim jj As Integer
        r2 = 0
        For jj = 0 To r - 1
            r2 += ds.Tables("mat_req").Rows(jj).Item(4).ToString
        Next
        woQty.Text = Format((r2), "0.00")
        ' The subtraction converts the text fields to numbers, so non-numeric text throws to the
        ' caller's Catch.
        Rwt.Text = Format((Nwt.Text - woQty.Text - Wwt.Text), "0.000")
    End Sub
    ''' <summary>
    ''' Same grid binding as dispItemProduct but without the weight totals. It is used for the
    ''' joined master/item listings.
    ''' </summary>
    Sub dispMaster(ss As String)
        Dim ds As New DataSet
        dg1.DataSource = ds
        st = ss 'mat_req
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
    ''' Copies an item row back into the editor fields for changing or deleting. The header row
    ''' (index −1) and the trailing new-row line are refused. Cells 1 to 8 match PanCutItem's layout
    ''' (commodity, unit, pieces, quantity, MRP, rate, amount, expiry), so this is meaningful only
    ''' while the grid shows item rows.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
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
    ''' Lists master and item columns for every cutting in the date range that contains the selected
    ''' commodity. cdate on both sides compares dates rather than text. Doubling apostrophes keeps a
    ''' name such as O'NEIL inside one SQL string literal.
    ''' </summary>
    Private Sub itemBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itemBase.Click

        If comm3.Text = "" Then
            MsgBox("Product not Selected.")
            Exit Sub
        End If
        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from PanCutMaster m, PanCutItem i " &
        " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" &
        " and  Commodity='" & comm3.Text.Replace("'", "''") & "' and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub
    ''' <summary>
    ''' Same joined listing as itemBase_Click, with no commodity filter.
    ''' </summary>
    Private Sub Period_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period.Click

        st = "select m.*,Commodity, Pcs, Qty, MRP, Rate, ExpiryDate from PanCutMaster m, PanCutItem i " &
        " where  cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" &
        " and m.Id=i.Id order by m.Id"
        dispMaster(st)
    End Sub

    ''' <summary>
    ''' Moves cNo to the previous ID in its ascending list. For example, with items 3, 5 and 8 and
    ''' text 5, the index is 1 and cNo becomes 3.
    ''' </summary>
    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        Dim i As Integer
        Select Case cNo.Text
            Case ""
                Return
            Case Else
                i = cNo.Items.IndexOf(cNo.Text)
        End Select
        ' i < 1 covers both the first item (0) and text that is not in the list (−1); in both
        ' cases cNo stays put.
        If i < 1 Then Exit Sub
        i = i - 1
        cNo.Text = cNo.Items.Item(i)
    End Sub

    ''' <summary>
    ''' Moves cNo to the next ID. Empty text goes to the first item and the last item stays put.
    ''' Text not in the list gives IndexOf −1, which becomes 0, the first item.
    ''' </summary>
    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim i As Integer = 0
        If cNo.Items.Count = 0 Then Return
        If cNo.Text = "" Then
            i = 0
        Else
            i = cNo.Items.IndexOf(cNo.Text)
            If i = cNo.Items.Count - 1 Then
                Exit Sub
            End If
            i = i + 1
        End If
        cNo.Text = cNo.Items.Item(i)
    End Sub


    ''' <summary>
    ''' Builds a per-cutting report. It recreates SaleRegTemp with fixed columns plus one numeric
    ''' column per product code, inserts one row per cutting in the range, and adds each item's
    ''' quantity into its product column on that cutting's row. The second Try appends TotalQty,
    ''' shows the table, writes each row's product total, and adds a column-totals row.
    ''' </summary>
    Private Sub detail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles detail.Click
        Try
            Dim n, j, k, L As Integer
            Dim productCode, itemCode As String
            ds1 = New DataSet
            dg1.DataSource = ds1
            ' Commands need an open connection. The adapters used elsewhere open and close cn
            ' themselves.
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                ' The inner Try lets the first run continue when SaleRegTemp does not exist yet.
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            ' Only products of cuttings dated within the range get a column.
            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from PanCutItem where ID in(select ID from PanCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim st3 As String = ""
            ' Product codes, in brackets, become column names.
            st3 = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER, BatchDate text,ID NUMBER"
            ' For codes A and B the statement ends ", ID NUMBER, [A] NUMBER default 0, [B] NUMBER
            ' default 0)". The default of 0 lets the later "+?" updates add to 0 rather than to
            ' null.
            For j = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(j).Item(0).ToString
                st3 = st3 & ", [" & productCode & "] NUMBER default 0"
            Next
            st3 = st3 & ")"
            cmd = New OleDb.OleDbCommand(st3, cn)
            cmd.ExecuteNonQuery()

            ' The literal 'PANEER' fills Type, and the cutting's issued block weight becomes
            ' BatchQty.
            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty, BatchDate, ID) "
            st = st & "select  'PANEER', Shift, IssBlockWt, CuttingDate, ID from PanCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from PanCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim dsc As New DataSet
            Dim c As Integer = adp.Fill(dsc, "cha")
            For k = 0 To c - 1
                Dim batchId As String = dsc.Tables("cha").Rows(k).Item(0).ToString
                ' Joining through Commo maps each item's commodity to its product code. Two items
                ' with the same code both add into one column. An item whose commodity is absent
                ' from Commo adds nothing.
                st = "select  ProductCode, Qty from PanCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                n = adp.Fill(dsDepo, "cha")
                For L = 0 To n - 1
                    itemCode = dsDepo.Tables("cha").Rows(L).Item(0).ToString
                    Dim itemQty As String = dsDepo.Tables("cha").Rows(L).Item(1).ToString
                    Dim qtyValue As Double = itemQty
                    ' A column name cannot be a parameter, so the code goes into the SQL text in
                    ' brackets. OleDb parameters are positional, so the AddWithValue calls must
                    ' follow the order of the ? marks.
                    st = "Update SaleRegTemp set [" & itemCode & "]=[" & itemCode & "]+? where ID=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", qtyValue)
                    cmd.Parameters.AddWithValue("?", CInt(batchId))
                    cmd.ExecuteNonQuery()
                Next

            Next
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            ' The connection is closed here whatever happened, and the second Try reopens it.
            cn.Close()
        End Try
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' TotalQty is added after all columns are filled so that it becomes the last column.
            ' The row-total write and the column totals below depend on that.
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
            Dim h, hQty As Double
            hQty = 0D
            h = 0D
            ' Grid columns are 0 Type, 1 Shift, 2 BatchQty, 3 BatchDate, 4 ID, then the products,
            ' then TotalQty. Summing runs from 5 to ColumnCount − 2. When the loop ends, p is one
            ' past that range, which is the TotalQty column; with products in 5–7, p ends at 8.
            For L = 0 To dg1.RowCount - 2
                h = 0D
                hQty = 0D
                For p = 5 To dg1.ColumnCount - 2
                    Try
                        ' Val turns text that is not numeric into 0, and a cell holding Nothing
                        ' throws into the empty Catch and is skipped.
                        If dg1(p, L).Value.ToString <> "" Then
                            h = h + Val(dg1(p, L).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next

                dg1(p, L).Value = Format(h, "0.00000")
                dg1(p, L).Style.BackColor = Color.LightPink
            Next
            Dim s As Integer
            ' An empty row added above the new-row slot is the TOTAL row and is
            ' not a database row.
            ds1.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' After Rows.Add, Count − 1 is the new-row line, so Count − 2 is the added totals row.
            s = dg1.Rows.Count() - 2
            Dim row As DataGridViewRow = dg1.Rows(s)
            Dim t, v As Double
            t = 0
            v = 0
            row.Cells(0).Value = "  TOTAL ="
            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New Font("Tahoma", 9)
            Dim u As Integer
            ' Totals every column from the first product through TotalQty, over all rows. The
            ' empty totals row and the new-row line add nothing. Values 2.5 and 4 in a column give
            ' 6.50.
            For u = 5 To dg1.ColumnCount - 1
                t = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(u).Value.ToString <> "" Then
                            t = t + Val(dg1.Rows(p).Cells(u).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                row.Cells(u).Value = Format(t, "0.00")
            Next

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a per-shift summary. It works like detail_Click, but rows are grouped by Shift, the
    ''' table has no BatchDate or ID columns, and each item's quantity is added to the row for its
    ''' cutting's shift.
    ''' </summary>
    Private Sub Summa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Summa.Click
        Try
            Dim n, j, k, L As Integer
            Dim productCode, itemCode, batchType As String
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from PanCutItem where ID in(select ID from PanCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim st3 As String = ""
            st3 = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For j = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(j).Item(0).ToString
                st3 = st3 & ", [" & productCode & "] NUMBER default 0"
            Next
            st3 = st3 & ")"
            cmd = New OleDb.OleDbCommand(st3, cn)
            cmd.ExecuteNonQuery()

            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            ' One row per Shift of the cuttings, with issued block weights summed.
            st = st & "select  'PANEER', Shift, sum(IssBlockWt) from PanCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Shift"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from PanCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim dsc As New DataSet
            Dim c As Integer = adp.Fill(dsc, "cha")
            For k = 0 To c - 1
                Dim batchId As String = dsc.Tables("cha").Rows(k).Item(0).ToString
                ' Must equal the 'PANEER' literal inserted above, or the updates match no row.
                batchType = "PANEER"
                st = "select  ProductCode, Qty from PanCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                n = adp.Fill(dsDepo, "cha")
                For L = 0 To n - 1
                    itemCode = dsDepo.Tables("cha").Rows(L).Item(0).ToString
                    Dim itemQty As String = dsDepo.Tables("cha").Rows(L).Item(1).ToString
                    Dim qtyValue As Double = itemQty
                    ' Quantities are added to the report row whose Type is PANEER and whose
                    ' Shift equals the cutting's Shift.
                    st = "Update SaleRegTemp set [" & itemCode & "]=[" & itemCode & "]+? where Type=? and Shift & ''=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", qtyValue)
                    cmd.Parameters.AddWithValue("?", batchType)
                    cmd.Parameters.AddWithValue("?", dsc.Tables("cha").Rows(k).Item("Shift").ToString)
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
            Dim h, hQty As Double
            hQty = 0D
            h = 0D
            ' Here the products start at column 3, after Type, Shift and BatchQty. As in
            ' detail_Click, p finishes on the last column, TotalQty.
            For L = 0 To dg1.RowCount - 2
                h = 0D
                hQty = 0D
                For p = 3 To dg1.ColumnCount - 2
                    Try
                        If dg1(p, L).Value.ToString <> "" Then
                            h = h + Val(dg1(p, L).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next

                dg1(p, L).Value = Format(h, "0.00000")
                dg1(p, L).Style.BackColor = Color.LightPink
            Next
            Dim s As Integer
            ' An empty row added above the new-row slot is the TOTAL row here.
            ds1.Tables("cha").Rows.Add()
            s = dg1.Rows.Count() - 2
            Dim row As DataGridViewRow = dg1.Rows(s)
            Dim t, v As Double
            t = 0
            v = 0
            row.Cells(0).Value = "  TOTAL ="
            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New Font("Tahoma", 9)
            Dim u As Integer
            ' Column totals cover BatchQty's successors from column 3 through TotalQty.
            For u = 3 To dg1.ColumnCount - 1
                t = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(u).Value.ToString <> "" Then
                            t = t + Val(dg1.Rows(p).Cells(u).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                row.Cells(u).Value = Format(t, "0.00")
            Next

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the selected cells' values and their sum in a Sum_Display window. Each value is added
    ''' through numeric conversion of its text, so a text cell lands in Invalid Data. Format then
    ''' converts back to Double, dropping trailing zeros; 1.5 and 2.25 give 3.75.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim idx As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If idx > 0 Then
            MessageBox.Show("No of cells selected=" & idx)
            ' With the whole grid selected, only a message is shown and nothing is summed.
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & idx, "Selected Cells")
            Else
                Try
                    Dim sb As New System.Text.StringBuilder
                    Dim Total As Double = 0
                    For i As Integer = 0 To idx - 1
                        sb.Append("Item " & (i + 1) & " : " & dg1.SelectedCells(i).Value.ToString)
                        Total = Total + 0 + (dg1.SelectedCells(i).Value.ToString)
                        sb.Append(Environment.NewLine)
                    Next
                    Total = Format(Total, "0.00000")
                    sb.Append("Total:(" & idx & ") = " & Total)
                    Dim frm As New Sum_Display
                    frm.t1.Text = sb.ToString
                    frm.Text = "Selected Cells Values."
                    frm.Show()
                    frm.Show()
                Catch ex As Exception
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Per-shift summary with pieces. Each product code gets a weight column followed by a code_PCS
    ''' pieces column, and TotalQty and TotalPcs are appended at the end.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Dim n, j, k, L As Integer
            Dim productCode, itemCode, batchType As String
            ds1 = New DataSet
            dg1.DataSource = ds1
            If cn.State = ConnectionState.Closed Then cn.Open()
            Try
                st = "drop table SaleRegTemp"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            st = "select distinct ProductCode from Commo where Commodity in(select Commodity from PanCutItem where ID in(select ID from PanCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) ) order by 1"
            ds1 = New DataSet
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            Dim pcsColumn As String
            Dim st3 As String = ""
            st3 = "CREATE TABLE SaleRegTemp(Type text, Shift  text, BatchQty NUMBER"
            For j = 0 To r - 1
                productCode = ds1.Tables("cha").Rows(j).Item(0).ToString
                pcsColumn = ds1.Tables("cha").Rows(j).Item(0).ToString & "_PCS"
                ' Weight and pieces columns alternate. For products A and B the layout after
                ' BatchQty is A, A_PCS, B, B_PCS at indexes 3 to 6, and the odd/even test below
                ' depends on this order.
                st3 = st3 & ", [" & productCode & "] NUMBER default 0, [" & pcsColumn & "] NUMBER default 0 "
            Next
            st3 = st3 & ")"
            cmd = New OleDb.OleDbCommand(st3, cn)
            cmd.ExecuteNonQuery()


            st = "INSERT INTO SaleRegTemp(Type, Shift, BatchQty) "
            st = st & "select  'PANEER', Shift, sum(IssBlockWt) from PanCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Shift"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  * from PanCutMaster where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(CuttingDate),ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim dsc As New DataSet
            Dim c As Integer = adp.Fill(dsc, "cha")
            For k = 0 To c - 1
                Dim batchId As String = dsc.Tables("cha").Rows(k).Item(0).ToString
                batchType = "PANEER"
                st = "select  ProductCode, Qty, Pcs  from PanCutItem mm, Commo ii where mm.Commodity=ii.Commodity and ID=" & batchId
                adp = New OleDb.OleDbDataAdapter(st, cn)
                dsDepo = New DataSet
                n = adp.Fill(dsDepo, "cha")
                For L = 0 To n - 1
                    itemCode = dsDepo.Tables("cha").Rows(L).Item(0).ToString
                    Dim itemQty As String = dsDepo.Tables("cha").Rows(L).Item(1).ToString
                    Dim qtyValue As Double = itemQty
                    ' Pieces pass through text into Long, so a null Pcs cell throws and ends the
                    ' whole build in the Catch.
                    Dim itemPcs As Long = dsDepo.Tables("cha").Rows(L).Item(2).ToString
                    ' Weight and pieces are added in one statement to the row with the cutting's Type and Shift.
                    st = "Update SaleRegTemp set [" & itemCode & "]=[" & itemCode & "]+?,[" & itemCode & "_PCS]=[" & itemCode & "_PCS]+? where Type=? and Shift & ''=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", qtyValue)
                    cmd.Parameters.AddWithValue("?", itemPcs)
                    cmd.Parameters.AddWithValue("?", batchType)
                    cmd.Parameters.AddWithValue("?", dsc.Tables("cha").Rows(k).Item("Shift").ToString)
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
            Dim h, hPcs As Double
            hPcs = 0D
            h = 0D
            For L = 0 To dg1.RowCount - 2
                h = 0D
                hPcs = 0D
                ' The loop stops at ColumnCount − 3, before the two total columns. Odd indexes are
                ' weights and even indexes are pieces. With two products (ColumnCount 9), p ends
                ' at 7, TotalQty, and p + 1 is 8, TotalPcs.
                For p = 3 To dg1.ColumnCount - 3
                    Try
                        If dg1(p, L).Value.ToString <> "" Then
                            If p Mod 2 = 1 Then
                                h = h + Val(dg1(p, L).Value.ToString)
                            Else
                                hPcs = hPcs + Val(dg1(p, L).Value.ToString)
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next

                dg1(p, L).Value = Format(h, "0.00")
                dg1(p, L).Style.BackColor = Color.LightPink
                dg1(p + 1, L).Value = Format(hPcs, "0")
                dg1(p + 1, L).Style.BackColor = Color.LightPink
            Next
            Dim s As Integer
            ' An empty row added above the new-row slot is the TOTAL row here.
            ds1.Tables("cha").Rows.Add()
            s = dg1.Rows.Count() - 2
            Dim row As DataGridViewRow = dg1.Rows(s)
            Dim t, v As Double
            t = 0
            v = 0
            row.Cells(0).Value = "  TOTAL ="
            row.DefaultCellStyle.BackColor = Color.LightPink
            row.DefaultCellStyle.Font = New Font("Tahoma", 9)
            Dim u As Integer
            ' Totals both weight and pieces columns, and the two total columns, all formatted with
            ' two decimals.
            For u = 3 To dg1.ColumnCount - 1
                t = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(u).Value.ToString <> "" Then
                            t = t + Val(dg1.Rows(p).Cells(u).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                row.Cells(u).Value = Format(t, "0.00")
            Next

        Catch ex As Exception
            MsgBox("Empty No error." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the product list with only the commodities whose name contains PANEER, from the
    ''' cnLeg database.
    ''' </summary>
    Private Sub comm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.Click
        st = "select Commodity from commo where Commodity like '%PANEER%' order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cnLeg)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm3.Items.Clear()
        For i = 0 To r - 1
            comm3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Fills rate, HSN, unit and MRP from Commo columns 1, 4, 8 and 10 of the chosen commodity.
    ''' </summary>
    Private Sub comm3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm3.SelectedIndexChanged
        st = "select * from Commo where Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cnLeg)
        adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            rate3.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
            hsn3.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            uni3.Text = ds1.Tables("cha").Rows(0).Item(8).ToString
            mrp3.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
        Else : MsgBox("Invalid Item.")
        End If
    End Sub


    ''' <summary>
    ''' Adds an item to the current cutting. Items already cut plus this quantity may not exceed the
    ''' cutting weight. The commodity must exist in Commo. The insert is followed by a grid reload
    ''' that recomputes used and remaining weight.
    ''' </summary>
    Private Sub save3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles save3.Click
        Try
            ' Adding a number to the text makes VB add numerically. For example, woQty 20 and qt3
            ' 35 give 55, which is above Nwt 50, so the item is refused.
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
            adp.SelectCommand.Parameters.AddWithValue("?", comm3.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Invalid Item Name. Create Item in 'Set Opening Balance'")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Values go in the table's column order with no column list, so the nine parameters
            ' must stay in that order.
            st = "insert into PanCutItem values (?,?,?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.Parameters.AddWithValue("?", comm3.Text)
            cmd.Parameters.AddWithValue("?", uni3.Text)
            cmd.Parameters.AddWithValue("?", CDbl(pcs3.Text))
            cmd.Parameters.AddWithValue("?", CDbl(qt3.Text))
            cmd.Parameters.AddWithValue("?", CDbl(mrp3.Text))
            cmd.Parameters.AddWithValue("?", CDbl(rate3.Text))
            cmd.Parameters.AddWithValue("?", CDbl(amt3.Text))
            cmd.Parameters.AddWithValue("?", exDat.Text)
            cmd.ExecuteNonQuery()

            st = "select * from PanCutItem where Id=" & CInt(cNo.Text)
            dispItemProduct(st)
            comm3.Focus()

        Catch ex As Exception
            ' Any failure, including a key conflict or non-numeric text in pieces, MRP, rate or
            ' amount, is reported here.
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every item row of the selected commodity from the current cutting, then reloads the
    ''' grid and weights. Any answer other than Yes, including Cancel, stops first.
    ''' </summary>
    Private Sub dele3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dele3.Click
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            st = "delete from  PanCutItem where Commodity=? and Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", comm3.Text)
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.ExecuteNonQuery()
            st = "select * from PanCutItem where Id=" & CInt(cNo.Text)
            dispItemProduct(st)

        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim p2 As New SetOpeningProduct
        p2.Show()
    End Sub

    ''' <summary>
    ''' Derives quantity from the pack size in the product name, in units of 1000 GM. For example,
    ''' 12 pieces of a 500GM product give 6. A name with none of these sizes sets 0, which
    ''' save3_Click then refuses.
    ''' </summary>
    Private Sub pcs3_Leave(sender As Object, e As EventArgs) Handles pcs3.Leave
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

    Private Sub pcs3_TextChanged(sender As Object, e As EventArgs) Handles pcs3.TextChanged
    End Sub

    ''' <summary>
    ''' Amount is quantity × rate, for example 6 × 250 = 1500.00. It is recomputed when leaving the
    ''' rate field or clicking the amount field.
    ''' </summary>
    Private Sub rate3_Leave(sender As Object, e As EventArgs) Handles rate3.Leave, amt3.Click
        amt3.Text = Format((Val(qt3.Text) * Val(rate3.Text)), "0.00")
    End Sub

    Private Sub rate3_TextChanged(sender As Object, e As EventArgs) Handles rate3.TextChanged
    End Sub

    ''' <summary>
    ''' Creates the master row for the cutting in cNo and then opens the item panel. A zero weight
    ''' or empty pieces field is refused. The remaining loose weight starts equal to the cutting
    ''' weight until items are added.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        Try
            If cNo.Text = "" Or Npc.Text.Trim = "" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Positions 6 and 7 are stored as 0. They are the weights that updat_Click later sets
            ' from Rwt and Wwt.
            st = "insert into PanCutMaster values (?,?,?,?,?,0,0,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", shi.Text)
            cmd.Parameters.AddWithValue("?", CDbl(Npc.Text))
            cmd.Parameters.AddWithValue("?", CDbl(Nwt.Text))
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
    ''' Saves the remaining loose weight, waste and remark for the current cutting. Rwt is
    ''' recomputed first, so the stored value reflects the current item total and waste.
    ''' PanBlockStock sums this loose weight.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Try
            Rwt.Text = Format((Nwt.Text - woQty.Text - Wwt.Text), "0.000")
            If cNo.Text = "" Or Npc.Text.Trim = "" Or Nwt.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "update PanCutMaster set RecLooseWt=?, WasteWt=?, Remark=?  where Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(Rwt.Text))
            cmd.Parameters.AddWithValue("?", CDbl(Wwt.Text))
            cmd.Parameters.AddWithValue("?", Prem.Text)
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Updated.")
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the cutting's master row, then all of its item rows with the same ID.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            st = "delete from  PanCutMaster where Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.ExecuteNonQuery()
            st = "delete from  PanCutItem where Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CInt(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Delete.")

        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the ID list and proposes the next free ID, like new_inv_Click, but leaves the other
    ''' fields as they are.
    ''' </summary>
    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        saveMaster.Visible = True
        st = "select  ID from PanCutMaster order by ID"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        st = "select max(ID) from PanCutMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If (ds1.Tables("cha").Rows(0).Item(0).ToString = "") Then
            cNo.Text = 1
        Else
            Dim max As Integer
            max = ds1.Tables("cha").Rows(0).Item(0) + 1
            cNo.Text = max
        End If

    End Sub

    ''' <summary>
    ''' Keeps Rwt current as the waste weight is edited. Conversion errors from half-typed text are
    ''' ignored.
    ''' </summary>
    Private Sub Wwt_Leave(sender As Object, e As EventArgs) Handles Wwt.Click, Wwt.Leave
        Try
            Rwt.Text = Format((Nwt.Text - woQty.Text - Wwt.Text), "0.000")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Wwt_TextChanged(sender As Object, e As EventArgs) Handles Wwt.TextChanged
    End Sub
    ''' <summary>
    ''' Fills the shift list from the shifts of existing cuttings, read through cnLeg.
    ''' </summary>
    Private Sub shi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shi.Click
        st = "select Shift from PanCutMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cnLeg)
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
    ''' Resets the form, then lists the cuttings in the date range. Column 3, WasteWt, is summed
    ''' into woQty with three decimals; wastes 1.2 and 0.8 give 2.000.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        new_inv_Click(sender, e)
        st = "select ID,CuttingDate,Shift,WasteWt,Remark from PanCutMaster" &
        " where cdate(CuttingDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by Id"
        Dim ds As New DataSet
        dg1.DataSource = ds
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = r
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
        Dim r2 As Double
        Dim jj As Integer
        r2 = 0
        For jj = 0 To r - 1
            r2 += ds.Tables("mat_req").Rows(jj).Item(3).ToString
        Next
        woQty.Text = Format((r2), "0.000")
    End Sub


End Class
End Namespace
