' Exports the dg1 grid to an Excel workbook over COM and reloads the grid with sale return items
' in a date range. The export click writes headers to row 1 and cell text from row 2 down. It
' saves report.xls in the current directory, then calls closeExcel and opens the file in Excel.
' closeExcel runs again in Finally, but by then its ByRef arguments are Nothing, so that second
' call does nothing.
Imports Microsoft.Office.Interop
Partial Public Class SaleOthersAttaGSTReturn
    Inherits System.Windows.Forms.Form

    Private Sub exp_excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim c As Integer
        Dim i As Integer
        Dim xlApp As Excel.Application = Nothing
        Dim xlWorkBook As Excel.Workbook = Nothing
        Dim xlWorkSheet As Excel.Worksheet = Nothing
        Try
            Dim misvalue As Object = System.Reflection.Missing.Value
            xlApp = New Excel.Application
            xlWorkBook = xlApp.Workbooks.Add(misvalue)
            xlWorkSheet = xlWorkBook.Sheets("sheet1")

            For c = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, c + 1) = dg1.Columns(c).HeaderText

            Next

            ' Stops one short of RowCount, so the last grid row is never exported; with 5 rows,
            ' grid rows 0–3 become sheet rows 2–5.
            For c = 0 To dg1.RowCount - 2

                For i = 0 To dg1.ColumnCount - 1

                    ' A leading apostrophe makes Excel keep the value as literal text. Any header
                    ' containing "dat" or "code" in any case gets this treatment.
                    If dg1.Columns(i).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet.Cells(c + 2, i + 1) = "'" + dg1.Item(i, c).Value.ToString()
                    Else
                        xlWorkSheet.Cells(c + 2, i + 1) = dg1.Item(i, c).Value.ToString()
                    End If
                    If dg1.Columns(i).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet.Cells(c + 2, i + 1) = "'" + dg1.Item(i, c).Value.ToString()
                    End If
                Next
            Next

            xlWorkSheet.Cells.EntireColumn.AutoFit()
            xlWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            closeExcel(xlApp, xlWorkBook, xlWorkSheet)
            MsgBox("You can find the file report.xls")
            Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            closeExcel(xlApp, xlWorkBook, xlWorkSheet)
        End Try
    End Sub

    Private Sub closeExcel(ByRef xlApp As Excel.Application, ByRef xlWorkBook As Excel.Workbook, ByRef xlWorkSheet As Excel.Worksheet)
        Try
            ' Closes without saving because SaveAs has already written the file. Quit and the
            ' releases sit in Finally so they still run if Close throws.
            If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False)
        Finally
            If xlApp IsNot Nothing Then xlApp.Quit()
            If xlApp IsNot Nothing Then releaseObject(xlApp)
            If xlWorkBook IsNot Nothing Then releaseObject(xlWorkBook)
            If xlWorkSheet IsNot Nothing Then releaseObject(xlWorkSheet)
            xlApp = Nothing
            xlWorkBook = Nothing
            xlWorkSheet = Nothing
        End Try
    End Sub


    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Joins return masters to their items on ReturnID. It keeps rows with a non-empty Action
        ' and a Return_Date between the two picker dates inclusive.
        st = "select  ii.*, mm.Return_Date, mm.Vehicle, mm.DriverName  from SaleMasterRetu mm, SaleItemRetu ii where mm.ReturnID=ii.ReturnID and Action<>''" & _
            " and cdate(Return_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  order by ii.ReturnID"
        showItem(st)
    End Sub

End Class
