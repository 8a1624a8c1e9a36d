' Records cream produced from skim-milk process batches in the ProductCream table, shows running
' cream and skim-milk stock balances, and can export the dg1 grid to an Excel workbook. Loading
' the form runs new_inv_Click, which fills cNo with the SKIM MILK batch IDs from ProcessMaster and
' then calls SkimMilkStock to compute the balances. Choosing a batch in cNo loads its header
' boxes, the dg2 and dg3 ingredient grids, and any saved ProductCream row. Save, update and delete
' write ProductCream, then refresh dg1 through dispMaster. Every database method reuses the shared
' st, adp, ds1, r, cmd and cn variables, so each query overwrites the state left by the previous
' one.
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Text
Imports Microsoft.Office.Interop
Namespace Global.StoreApp2425


Public Class ProductionCream

    ''' <summary>
    ''' Releases one COM reference and then forces a garbage collection. Any exception from
    ''' ReleaseComObject is swallowed, including the one thrown for Nothing. Setting obj to Nothing
    ''' changes only this ByVal parameter, so callers must clear their own variable, as
    ''' exp_excel_Click does for oExcel.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    ''' <summary>
    ''' Writes dg1's headers and cell values into a new workbook, saves it as report.xls in the
    ''' current directory, and quits this Excel instance. It then opens the saved file in a separate
    ''' excel.exe process.
    ''' </summary>
    Private Sub exp_excel_Click(sender As Object, e As EventArgs) Handles exp_excel.Click
        Dim oExcel As Excel.Application = Nothing
        Try
            Dim misValue As Object = Reflection.Missing.Value
            Dim oBook As Excel.Workbook
            Dim oSheet As Excel.Worksheet

            ' Start Excel and get Application object.
            oExcel = New Excel.Application
            ' Get a new workbook.
            oBook = oExcel.Workbooks.Add(misValue)
            'Add table headers going cell by cell.
            oSheet = oBook.Sheets("sheet1")
            '********** Header *********
            Dim iCol As Integer = 0
            ' Sheet row 1 holds the headers. Excel cells are 1-based, so grid column 0 goes to
            ' sheet column 1.
            For iCol = 0 To dg1.ColumnCount - 1
                oSheet.Cells(1, iCol + 1) = dg1.Columns(iCol).HeaderText
            Next
            '*********** Rows *************************
            Dim RowsCount As Integer
            ' The last grid row is treated as the empty new-row line, as in dg1_CellDoubleClick,
            ' and grid row 0 lands on sheet row 2. With 3 data rows, RowCount is 4 and rows 0 to 2
            ' are written.
            For RowsCount = 0 To dg1.RowCount - 2
                For ColCount = 0 To dg1.ColumnCount - 1
                    ' Headers containing "dat" in any letter case get a leading apostrophe, so
                    ' Excel keeps the value as the entered text instead of converting it.
                    If dg1.Columns(ColCount).HeaderText.ToLower.Contains("dat") Then
                        oSheet.Cells(RowsCount + 2, ColCount + 1) = "'" & dg1(ColCount, RowsCount).Value.ToString
                    Else
                        oSheet.Cells(RowsCount + 2, ColCount + 1) = dg1(ColCount, RowsCount).Value.ToString
                    End If

                    ' Columns whose header contains "code" are written a second time with an
                    ' apostrophe. This keeps them as text, so values such as 007 keep their
                    ' leading zeros.
                    If dg1.Columns(ColCount).HeaderText.ToLower.Contains("code") Then
                        oSheet.Cells(RowsCount + 2, ColCount + 1) = "'" & dg1(ColCount, RowsCount).Value.ToString
                    End If
                Next
            Next
            ''*********** Formatting Excel Sheet **********
            oSheet.Cells.EntireColumn.AutoFit()
            ' The file is saved and reopened by its full path in the current folder.
            oSheet.SaveAs(IO.Path.GetFullPath("report.xls"), Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value, Reflection.Missing.Value)
            ' Close the workbook.
            CType(oBook, Excel._Workbook).Close(misValue, misValue, misValue)
            ' Close Excel.
            oExcel.Quit()
            ' Release the Excel objects.
            releaseObject(oExcel)
            ' oExcel is cleared once it is released. If a later step throws, the Catch block then
            ' finds Nothing and does not quit or release this instance again.
            oExcel = Nothing
            releaseObject(oBook)
            releaseObject(oSheet)
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in double quotes so that a folder name with spaces reaches
            ' excel.exe as one argument.
            Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            ' On failure, alerts are turned off before Quit so that Excel closes the unsaved
            ' workbook without a prompt.
            MsgBox(ex.ToString)
            If oExcel IsNot Nothing Then oExcel.DisplayAlerts = False : oExcel.Quit() : releaseObject(oExcel)
        End Try
    End Sub
  
    ''' <summary>
    ''' new_inv_Click already ends by calling SkimMilkStock, so the stock queries run once more
    ''' here.
    ''' </summary>
    Private Sub ProductCreamInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
        SkimMilkStock()
    End Sub
    ''' <summary>
    ''' Cream balance is opening CommoLocation stock, plus PurchaseItem purchases, plus ProductCream
    ''' CreamRec receipts, minus ProcessItem use, minus SaleItem PC. The skim-milk litres, kg, kg
    ''' fat and kg SNF start from the CommoSkimMilk row, add the ProductCream totals and subtract
    ''' the ProcessItem SKIM MILK totals.
    ''' </summary>
    Public Sub SkimMilkStock()
        Try
            Dim Qty As Double = 0
            Dim QtyLtr As Double = 0
            Dim skimQtyBal, FatQ, skimQty, fat, skimKgSnf As Double
            Dim dc, r As Integer
            Dim ds As DataSet
            Dim CQty, PurcQty, Salecream, CQtyLtr, recSkimLtr, usedSkimLtr As Double
            ' The opening cream quantity is column 2 of the first matching row. With no row, CQty
            ' stays 0, and the string assignment converts implicitly to Double.
            st = "select * from CommoLocation where Commodity='CREAM'"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                CQty = ds1.Tables("cha").Rows(0)(2).ToString
            End If
            skimQty = 0
            fat = 0
            skimKgSnf = 0

            st = "select * from CommoSkimMilk where  Commodity='SKIM MILK'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            dc = adp.Fill(ds, "cha")
            If dc <> 0 Then
                ' The opening skim-milk values come from the first row by position: column 2 is
                ' litres, 3 is kg, 6 is kg fat and 7 is kg SNF.
                CQtyLtr = ds.Tables("cha").Rows(0)(2).ToString
                skimQty = ds.Tables("cha").Rows(0)(3).ToString
                fat = ds.Tables("cha").Rows(0)(6).ToString
                skimKgSnf = ds.Tables("cha").Rows(0)(7).ToString
            End If
            st = "select sum(Qty) from PurchaseItem where Commodity='CREAM'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' An aggregate query always returns one row. SUM over no rows gives DBNull, whose text
            ' is empty, so the assignment is skipped and the total stays 0.
            If ds1.Tables("cha").Rows(0)(0).ToString <> "" Then
                PurcQty = ds1.Tables("cha").Rows(0)(0).ToString
            End If
            st = "select sum(CreamRec), sum(SkimMilkLtr),Sum(Qty), Sum(KgFat), Sum(KgSnf) from ProductCream"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim KgFat1 As Double = 0
            Dim KgSnf1 As Double = 0
            Dim recSkimQty As Double = 0
            ' Only the CreamRec sum is tested. When it has a value, all five totals are read, and
            ' the CreamRec total is added to purchases as incoming cream.
            If ds1.Tables("cha").Rows(0)(0).ToString <> "" Then
                PurcQty = PurcQty + ds1.Tables("cha").Rows(0)(0).ToString
                recSkimLtr = ds1.Tables("cha").Rows(0)(1).ToString
                recSkimQty = ds1.Tables("cha").Rows(0)(2).ToString
                KgFat1 = ds1.Tables("cha").Rows(0)(3).ToString
                KgSnf1 = ds1.Tables("cha").Rows(0)(4).ToString
            End If
            ' Cream used in processing and cream sold both accumulate in Salecream as outgoing
            ' quantity.
            st = "select sum(Qty) from ProcessItem where Commodity='CREAM'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0)(0).ToString <> "" Then
                Salecream = ds1.Tables("cha").Rows(0)(0).ToString
            End If
            st = "select sum(PC) from SaleItem where Commodity='CREAM'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0)(0).ToString <> "" Then
                Salecream = Salecream + ds1.Tables("cha").Rows(0)(0).ToString
            End If
            st = "select  Sum(QtyLtr), Sum(Qty), Sum(KgFat), Sum(KgSnf) from ProcessItem where Commodity='SKIM MILK'"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim usedSkimQty As Double = 0
            Dim KgFat2 As Double = 0
            Dim KgSnf2 As Double = 0
            If ds1.Tables("cha").Rows(0)(0).ToString <> "" Then
                usedSkimLtr = ds1.Tables("cha").Rows(0)(0).ToString
                usedSkimQty = ds1.Tables("cha").Rows(0)(1).ToString
                KgFat2 = ds1.Tables("cha").Rows(0)(2).ToString
                KgSnf2 = ds1.Tables("cha").Rows(0)(3).ToString
            End If

            ' Example: opening 10, purchases 5 and received 3 make PurcQty 8, used 2 and sold 4
            ' make Salecream 6, so Qty = 10 + 8 - 6 = 12.
            Qty = CQty + PurcQty - Salecream
            QtyLtr = CQtyLtr + recSkimLtr - usedSkimLtr
            ' Format returns text rounded to two decimals, which converts back to Double, so
            ' 12.3456 becomes 12.35. Qty and QtyLtr are not rounded.
            skimQtyBal = Format(skimQty + recSkimQty - usedSkimQty, "0.00")
            FatQ = Format(fat + KgFat1 - KgFat2, "0.00")
            skimKgSnf = Format(skimKgSnf + KgSnf1 - KgSnf2, "0.00")
            Scr.Text = Qty
            Smi.Text = QtyLtr
            Sqt.Text = skimQtyBal
            Sfatq.Text = FatQ
            Ssnfq.Text = skimKgSnf
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form by binding both grids to an empty DataSet, zeroing the entry boxes and
    ''' reloading cNo, then recomputes stock. Any exception is swallowed without a message.
    ''' </summary>
    Private Sub new_inv_Click(sender As Object, e As EventArgs) Handles new_inv.Click
        Try

            Dim ds7 As New DataSet
            dg1.DataSource = ds7
            dg2.DataSource = ds7

            Ncr.Text = 0

            Nmi.Text = 0

            Brem.Text = ""

            woQty.Text = 0

            ' cNo lists IDs in ascending order, which is the order upMemo_Click and downMemo_Click
            ' step through.
            st = "select  ID from ProcessMaster where Type='SKIM MILK' order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cNo.Items.Clear()
            For t = 0 To r - 1
                cNo.Items.Add(ds1.Tables("cha").Rows(t)(0).ToString)
            Next
            ' With no SKIM MILK batch there is nothing to record cream against, so the form
            ' closes, even when this runs from Load.
            If r = 0 Then
                MsgBox("No Batch Found for 'SKIM MILK'")
                Me.WindowState = FormWindowState.Normal ' Mono's Show reads a maximized form's handle after Load, which Close disposes
                Me.Close()
            End If
            co.Text = 0
            co2.Text = 0
            co3.Text = 0
            rat.Text = 0
            Bty.Text = ""

            BqtLtr.Text = 0
            Bqt.Text = 0
            BfatP.Text = 0
            BsnfP.Text = 0
            BfatK.Text = 0
            BsnfK.Text = 0

            qt.Text = 0
            fatP.Text = 0
            snfP.Text = 0
            fatQ.Text = 0
            snfQ.Text = 0

            ' These boxes are refilled straight away by SkimMilkStock below, which also overwrites
            ' Scr.
            Smi.Text = 0
            Sqt.Text = 0
            Sfatq.Text = 0
            Ssnfq.Text = 0

            SkimMilkStock()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills the B boxes from the ProcessMaster row by column position, loads dg2 and dg3, then
    ''' reads the batch's ProductCream row. With no ProductCream row, the method exits before dg1 is
    ''' refreshed.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cNo.SelectedIndexChanged
        Try
            Dim ds6 As DataSet
            st = "select  * from ProcessMaster where ID=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ' CDbl throws on non-numeric text in cNo, and the Catch shows it as a selection error.
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
            ds6 = New DataSet
            r = adp.Fill(ds6, "cha")
            If r = 0 Then
                MsgBox(" Invalid ID.")
                Exit Sub
            End If
            cdat.Text = ds6.Tables("cha").Rows(0)(1).ToString
            Bty.Text = ds6.Tables("cha").Rows(0)(3).ToString
            Bshi.Text = ds6.Tables("cha").Rows(0)(4).ToString

            BqtLtr.Text = ds6.Tables("cha").Rows(0)(6).ToString
            Bqt.Text = ds6.Tables("cha").Rows(0)(7).ToString
            BfatP.Text = ds6.Tables("cha").Rows(0)(8).ToString
            BsnfP.Text = ds6.Tables("cha").Rows(0)(9).ToString
            BfatK.Text = ds6.Tables("cha").Rows(0)(10).ToString
            BsnfK.Text = ds6.Tables("cha").Rows(0)(11).ToString

            ' dispItem does not use this string. It builds its own parameterized query from
            ' cNo.Text.
            st = "select * from ProcessItem where ID=" & CDbl(cNo.Text)
            dispItem(st)


            st = "select * from ProcessItemOther where Id=" & CDbl(cNo.Text)
            dispItemOther(st)
            st = "select  * from ProductCream where ID=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
            ds6 = New DataSet
            r = adp.Fill(ds6, "cha")
            If r = 0 Then
                Ncr.Text = 0
                Nmi.Text = 0
                Brem.Text = ""
                MsgBox("No Receive Done.")
                Exit Sub
            End If
            ' Positions 1, 2 and 10 are where saveMaster_Click inserts Ncr, Nmi and Brem.
            Ncr.Text = ds6.Tables("cha").Rows(0)(1).ToString
            Nmi.Text = ds6.Tables("cha").Rows(0)(2).ToString
            Brem.Text = ds6.Tables("cha").Rows(0)(10).ToString
            st = "select * from ProductCream where Id =" & CDbl(cNo.Text)
            dispMaster(st)

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Groups the batch's ProcessItem rows by commodity with summed quantity, kg fat and kg SNF,
    ''' and shows them in dg2. co2 gets the group count and mixT the quantity total, so groups of 40
    ''' and 60 give "100.00".
    ''' </summary>
    Public Sub dispItem(ByVal ss As String)
        st = "select ID,Commodity,sum(Qty) as Quantity, sum(KgFat) as FatKg, sum(KgSnf) as SnfKg from ProcessItem  where  ID=? group by ID,Commodity order by 1"
        ds = New DataSet
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
        r = adp.Fill(ds, "mat_req")
        co2.Text = CStr(r)
        dg2.DataSource = ds
        dg2.DataMember = "mat_req"
        dg2.Columns(0).Width = 50
        dg2.Columns(1).Width = 100
        dg2.Columns(2).Width = 60
        dg2.Columns(3).Width = 50
        dg2.Columns(4).Width = 50
        Dim aaa As Double = 0
        For t = 0 To r - 1
            aaa = aaa + CDbl(ds.Tables("mat_req").Rows(t)(2).ToString)
        Next
        mixT.Text = Format(aaa, "0.00")
    End Sub
    ''' <summary>
    ''' Runs the given query into dg3, puts the row count in co3, and shows the column 4 total in
    ''' tot3 to two decimals. Column 6 is also summed into sumamt3, which nothing displays.
    ''' </summary>
    Public Sub dispItemOther(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co3.Text = CStr(r)
        dg3.DataSource = ds
        dg3.DataMember = "mat_req"
        Dim SumAmt As Double = 0
        Dim sumamt3 As Double = 0
        For t = 0 To r - 1
            SumAmt = SumAmt + CDbl(ds.Tables("mat_req").Rows(t)(4).ToString)
            sumamt3 = sumamt3 + CDbl(ds.Tables("mat_req").Rows(t)(6).ToString)
        Next
        tot3.Text = Format(SumAmt, "0.00")
    End Sub
    ''' <summary>
    ''' Binds the query result to dg1 and puts the row count in co. Unlike dispMaster, it does not
    ''' clear dg1 before the fill.
    ''' </summary>
    Public Sub dispItemProduct(ByVal ss As String)
        Dim ds As New DataSet
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = CStr(r)
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
    End Sub
    ''' <summary>
    ''' Binding the empty DataSet first clears dg1's old rows, even if the fill then throws. After
    ''' the fill, DataMember selects the "mat_req" table and co shows its row count.
    ''' </summary>
    Public Sub dispMaster(ByVal ss As String)
        Dim ds As New DataSet
        dg1.DataSource = ds
        st = ss
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(ds, "mat_req")
        co.Text = CStr(r)
        dg1.DataSource = ds
        dg1.DataMember = "mat_req"
    End Sub
    Private Sub clForm_Click(sender As Object, e As EventArgs) Handles clForm.Click
        Me.Close()
    End Sub
    Private Sub dg1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Copies a ProductCream row from dg1 into the entry boxes, using the column layout of the
    ''' insert in saveMaster_Click. Column 9, the fixed site value, is skipped.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' A header row (-1) and the trailing new-row line are rejected.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            Ncr.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            Nmi.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            qt.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            fatP.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            snfP.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            fatQ.Text = dg1.Rows(e.RowIndex).Cells(6).Value
            snfQ.Text = dg1.Rows(e.RowIndex).Cells(7).Value
            rat.Text = dg1.Rows(e.RowIndex).Cells(8).Value
            Brem.Text = dg1.Rows(e.RowIndex).Cells(10).Value

        Catch ex As Exception
            MsgBox(" Database error")
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Kg fat is kg quantity times percentage over 100, so Bqt 200 and BfatP 4.5 give "9.00".
    ''' Non-numeric input leaves BfatK unchanged because the exception is swallowed.
    ''' </summary>
    Private Sub BfatP_Leave(sender As Object, e As EventArgs) Handles BfatP.Leave
        Try
            BfatK.Text = Format(CDbl(Bqt.Text) * CDbl(BfatP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BfatP_TextChanged(sender As Object, e As EventArgs) Handles BfatP.TextChanged

    End Sub
    ''' <summary>
    ''' Same rule for SNF: 200 at 8.5 percent gives "17.00".
    ''' </summary>
    Private Sub BsnfP_Leave(sender As Object, e As EventArgs) Handles BsnfP.Leave
        Try
            BsnfK.Text = Format(CDbl(Bqt.Text) * CDbl(BsnfP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BsnfP_TextChanged(sender As Object, e As EventArgs) Handles BsnfP.TextChanged

    End Sub
    ''' <summary>
    ''' Shows ProductCream rows whose ProcessMaster batch date falls between the two pickers, both
    ''' ends included. cdate converts both sides, so dates are compared as dates, not as text.
    ''' </summary>
    Private Sub Period_Click(sender As Object, e As EventArgs) Handles Period.Click
        st = "select * from ProductCream where Id in(select Id from ProcessMaster where cdate(BatchDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')) order by Id"
        dispMaster(st)
    End Sub
    ''' <summary>
    ''' Steps cNo back one item. Nothing happens on the first item, on an empty box, or on text not
    ''' in the list (IndexOf gives -1). Setting Text to a list item selects it, which loads that
    ''' batch through cNo_SelectedIndexChanged.
    ''' </summary>
    Private Sub downMemo_Click(sender As Object, e As EventArgs) Handles downMemo.Click
        Dim ii As Integer
        Dim oItem As String = cNo.Text
        If oItem = "" Or cNo.Items.Count = 0 Then
            Exit Sub
        Else
            ii = cNo.Items.IndexOf(cNo.Text)
            If ii < 1 Then
                Exit Sub
            Else
                ii = ii - 1
                cNo.Text = cNo.Items(ii)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steps cNo forward one item and stops on the last one. An empty box goes to the first item.
    ''' Text not in the list gives IndexOf -1, and adding 1 also lands on index 0.
    ''' </summary>
    Private Sub upMemo_Click(sender As Object, e As EventArgs) Handles upMemo.Click
        Dim ii As Integer
        Dim oItem As String = cNo.Text
        ii = 0
        If cNo.Items.Count = 0 Then
            Exit Sub
        Else
            If oItem = "" Then
                ii = 0
            Else
                ii = cNo.Items.IndexOf(cNo.Text)
                If ii = cNo.Items.Count - 1 Then
                    Exit Sub
                Else
                    ii = ii + 1
                End If
            End If
            cNo.Text = cNo.Items(ii)
        End If
    End Sub
    ''' <summary>
    ''' Lists each selected dg1 value and their total in a Sum_Display window. If every cell is
    ''' selected, only the count is reported.
    ''' </summary>
    Private Sub dgSum_Click(sender As Object, e As EventArgs) Handles dgSum.Click
        Dim numSelectedCells As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If numSelectedCells > 0 Then
            MessageBox.Show("No of cells selected=" & numSelectedCells)
            If (dg1.AreAllCellsSelected(True)) Then
                MessageBox.Show("All cells are selected." & numSelectedCells, "Selected Cells")
            Else
                Try
                    Dim sb As New System.Text.StringBuilder
                    Dim Sum As Double = 0.0
                    For c = 0 To numSelectedCells - 1
                        sb.Append("Item " & c + 1 & " : " & dg1.SelectedCells(c).Value.ToString)
                        ' Adding text to 0.0 converts it to Double, so an empty or non-numeric
                        ' cell aborts with "Invalid Data."
                        Sum += 0.0 + dg1.SelectedCells(c).Value.ToString
                        sb.Append(System.Environment.NewLine)
                    Next
                    ' Format returns text with five decimals, which converts back to Double.
                    ' Values 1.5 and 2.25 therefore print as "Total:(2) = 3.75".
                    Sum = Format(Sum, "0.00000")
                    sb.Append("Total:(" & numSelectedCells & ") = " & Sum)
                    Dim rr As New Sum_Display
                    rr.t1.Text = sb.ToString
                    rr.Text = "Selected Cells Values."
                    rr.Show()
                    rr.Show()
                Catch ex As Exception
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inserts a ProductCream row for the selected batch once the batch ID exists in ProcessMaster
    ''' and neither quantity box reads "0". Any exception, including a rejected insert, appears
    ''' after "Duplicate Data.", and Finally closes cn.
    ''' </summary>
    Private Sub saveMaster_Click(sender As Object, e As EventArgs) Handles saveMaster.Click
        Try
            Dim ds6 As DataSet
            st = "select  * from ProcessMaster where ID=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
            ds6 = New DataSet
            r = adp.Fill(ds6, "cha")
            If r = 0 Then
                MsgBox("Invalid Batch-ID.")
                Exit Sub
            End If
            If cNo.Text = "" Or Ncr.Text.Trim = "0" Or Nmi.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If

            ' The adapter fills above open and close the connection themselves. The commands need
            ' it open explicitly, and Finally closes it on every path.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Values are positional. The parameters must follow the table's column order, and
            ' the site column is always 'FACTORY'.
            st = "insert into ProductCream values (?,?,?,?,?,?,?,?,?,'FACTORY',?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            ' The nine numeric boxes are converted in table column order. A non-numeric box throws
            ' before the command executes, so nothing is written.
            For Each v In New String() {cNo.Text, Ncr.Text, Nmi.Text, qt.Text, fatP.Text, snfP.Text, fatQ.Text, snfQ.Text, rat.Text}
                cmd.Parameters.AddWithValue("?", CDbl(v))
            Next
            cmd.Parameters.AddWithValue("?", Brem.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Saved.")
            st = "select * from ProductCream where Id =" & CDbl(cNo.Text)
            dispMaster(st)
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the batch's ProductCream row by deleting by Id and then inserting from the form. It
    ''' uses the same box checks as saveMaster_Click but skips the ProcessMaster lookup. If no row
    ''' existed, the delete affects nothing and the insert still creates one.
    ''' </summary>
    Private Sub updat_Click(sender As Object, e As EventArgs) Handles updat.Click
        Try
            If cNo.Text = "" Or Ncr.Text.Trim = "0" Or Nmi.Text = "0" Then
                MsgBox("Empty Field Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Update deletes the batch's row and inserts it again. Every column is rewritten from
            ' the form, including the fixed 'FACTORY'.
            st = "delete from  ProductCream where Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            ' A non-numeric cNo makes CDbl throw here, before the delete runs.
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            st = "insert into ProductCream values (?,?,?,?,?,?,?,?,?,'FACTORY',?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            For Each v In New String() {cNo.Text, Ncr.Text, Nmi.Text, qt.Text, fatP.Text, snfP.Text, fatQ.Text, snfQ.Text, rat.Text}
                cmd.Parameters.AddWithValue("?", CDbl(v))
            Next
            cmd.Parameters.AddWithValue("?", Brem.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Updated.")
            st = "select * from ProductCream where Id =" & CDbl(cNo.Text)
            dispMaster(st)
        Catch ex As Exception
            MsgBox(" Duplicate Data. " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the batch's ProductCream row only when Yes is pressed. No is the default button, and
    ''' No, Cancel or closing the dialog all exit. Afterwards dg1 is reloaded for the same Id.
    ''' </summary>
    Private Sub cDELETE_Click(sender As Object, e As EventArgs) Handles cDELETE.Click
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", _
MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) _
<> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The connection is already open here, but the Exit Sub still runs Finally, which
            ' closes it.
            If cNo.Text = "" Then
                MsgBox(" Empty Field Data.")
                Exit Sub
            End If
            st = "delete from  ProductCream where Id=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Delete.")
            st = "select * from ProductCream where Id =" & CDbl(cNo.Text)
            dispMaster(st)
        Catch ex As Exception
            MsgBox("Improper Data" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' fatQ is qt times fatP over 100, so qt 103.2 and fatP 5 give "5.16".
    ''' </summary>
    Private Sub fatP_Leave(sender As Object, e As EventArgs) Handles fatP.Leave
        Try
            fatQ.Text = Format(CDbl(qt.Text) * CDbl(fatP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub fatP_TextChanged(sender As Object, e As EventArgs) Handles fatP.TextChanged

    End Sub
    ''' <summary>
    ''' snfQ follows the same rule: 103.2 at 8 percent is 8.256, shown as "8.26".
    ''' </summary>
    Private Sub snfP_Leave(sender As Object, e As EventArgs) Handles snfP.Leave
        Try
            snfQ.Text = Format(CDbl(qt.Text) * CDbl(snfP.Text) / 100, "0.00")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub snfP_TextChanged(sender As Object, e As EventArgs) Handles snfP.TextChanged

    End Sub
    ''' <summary>
    ''' qt is Nmi times 1.032, so 100 gives 103.2, with no rounding. fatQ and snfQ are not
    ''' recomputed until their percentage boxes are left again.
    ''' </summary>
    Private Sub Nmi_Leave(sender As Object, e As EventArgs) Handles Nmi.Leave
        Try
            qt.Text = 1.032 * CDbl(Nmi.Text)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Nmi_TextChanged(sender As Object, e As EventArgs) Handles Nmi.TextChanged

    End Sub

End Class
End Namespace
