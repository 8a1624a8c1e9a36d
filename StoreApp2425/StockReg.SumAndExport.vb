' Adds two grid actions to the stock register form: summing the selected cells of dg1, and
' exporting the whole grid to an Excel workbook. The sum handler lists each selected value, adds
' them up and shows the result in a Sum_Display window. The export handler drives Excel through
' COM interop and writes the headers and rows. It saves report.xls, frees the COM objects through
' releaseObject, then reopens the file in Excel.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Namespace Global.StoreApp2425

Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button

    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click

        Dim icount As Integer
        icount = dg1.GetCellCount(DataGridViewElementStates.Selected)

        If icount > 0 Then
            MessageBox.Show("No of cells selected=" & icount)

            'use AreAllCellsSelected() method
            If dg1.AreAllCellsSelected(True) = True Then
                MessageBox.Show("All cells are selected." & icount, "Selected Cells")
            Else
                'loop through each selected cell
                Try
                    Dim builder As New System.Text.StringBuilder()
                    Dim toInt1 As Double = 0.0
                    Dim i As Integer
                    For i = 0 To icount - 1
                        builder.Append("Item " & (i + 1) & " : " & dg1.SelectedCells(i).Value.ToString())

                        ' Adding the cell text to 0 converts it to a number, so a non-numeric or
                        ' empty cell throws and lands in the Catch; for example, cells 1.5 and
                        ' 2.25 total 3.75.
                        toInt1 += 0 + dg1.SelectedCells(i).Value.ToString()

                        builder.Append(Environment.NewLine)
                    Next

                    ' Format returns text, which converts back to Double, so the total is rounded
                    ' to five decimals.
                    toInt1 = Format(toInt1, "0.00000")
                    builder.Append("Total:(" & icount & ") = " & toInt1)

                    Dim sd As New Sum_Display
                    sd.t1.Text = builder.ToString()
                    sd.Text = "Selected Cells Values."
                    sd.Show()

                    sd.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub
    Private Sub releaseObject(ByVal obj As Object)
        Try
            ' Releasing the wrapper lets the Excel process exit, and the Finally block forces a
            ' collection whether or not the release failed.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Dim xlApp As Excel.Application = Nothing
        Try
            Dim xlWorkBook As Excel.Workbook
            Dim xlWorkSheet As Excel.Worksheet
            Dim misValue As Object = System.Reflection.Missing.Value
            Dim i As Integer
            Dim j As Integer

            xlApp = New Excel.Application
            xlWorkBook = xlApp.Workbooks.Add(misValue)
            xlWorkSheet = xlWorkBook.Sheets("sheet1")
            For i = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next
            ' Stops one short of RowCount, so the grid's last row is not exported; grid row i goes
            ' to sheet row i+2 because row 1 holds the headers.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1

                    ' A leading apostrophe makes Excel store the value as text, so date and code
                    ' columns are not reformatted.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString
                    Else
                        xlWorkSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString
                    End If

                    ' Runs after the branch above, so a column with code in its header is written
                    ' as text even without dat.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString
                    End If

                Next
            Next
            xlWorkSheet.Cells.EntireColumn.AutoFit()
            ' The relative file name resolves against the current working directory.
            xlWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            xlWorkBook.Close()
            xlApp.Quit()

            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            xlApp = Nothing
            MsgBox("You can find the file report.xls")
            Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            ' Alerts are turned off so that Quit does not stop at a save prompt.
            If xlApp IsNot Nothing Then xlApp.DisplayAlerts = False : xlApp.Quit() : releaseObject(xlApp)
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
End Namespace
