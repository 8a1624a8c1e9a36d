' Sums the selected cells of grid dg1 into a text report shown in a Sum_Display window, and
' exports the whole grid to Excel through COM interop. The export writes the column headers to
' sheet row 1 and the data from row 2 on. It saves the sheet as report.xls in the current
' directory, closes Excel and frees its COM objects through releaseObject, then opens the file in
' a new Excel process.
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.IO

Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    Private Sub dgSum_Click(sender As Object, e As EventArgs) Handles dgSum.Click
        Dim nSelectedCell As Integer = 0

        nSelectedCell = dg1.GetCellCount(DataGridViewElementStates.Selected)

        ' Nothing happens when no cell is selected.
        If nSelectedCell > 0 Then
            MessageBox.Show("No of cells selected=" & nSelectedCell)

            ' When every cell is selected, only the count is shown and nothing is summed.
            If (dg1.AreAllCellsSelected(True) = True) Then
                MessageBox.Show("All cells are selected." & nSelectedCell, "Selected Cells")
            Else
                Try

                    Dim strTempSelectedCells As System.Text.StringBuilder = New System.Text.StringBuilder()
                    Dim SelectedTotal As Double = 0.0

                    For i As Integer = 0 To nSelectedCell - 1
                        strTempSelectedCells.Append("Item " & (i + 1).ToString() & " : " & dg1.SelectedCells.Item(i).Value.ToString())
                        ' Adding 0 to the cell text makes VB convert it to Double, so a
                        ' non-numeric value, or an empty cell whose Value is Nothing, throws and
                        ' ends in the "Invalid Data." message.
                        SelectedTotal += (0 + dg1.SelectedCells.Item(i).Value.ToString())
                        strTempSelectedCells.Append(Environment.NewLine)
                    Next i
                    ' Format rounds to five decimals and returns text, which is converted back to
                    ' Double, e.g. 1.234567 becomes 1.23457.
                    SelectedTotal = Format(SelectedTotal, "0.00000")

                    strTempSelectedCells.Append("Total:(" & nSelectedCell & ") = " & SelectedTotal)

                    Dim Sdf As New Sum_Display
                    Sdf.t1.Text = strTempSelectedCells.ToString
                    Sdf.Text = "Selected Cells Values."
                    Sdf.Show()

                    Sdf.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub
    Private Sub releaseObject(obj As Object)
        Try
            ' GC.Collect in the Finally block runs whether or not the release succeeds.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    Private Sub exp_excel_Click(sender As Object, e As EventArgs) Handles exp_excel.Click
        Dim misValue As Object = System.Reflection.Missing.Value
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = Nothing
        Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Try

            ' The relative name is resolved against the process's current working directory.
            Dim reportPath As String = Path.GetFullPath("report.xls")

            xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass
            xlWorkBook = xlApp.Workbooks.Add(misValue)
            xlWorkSheet = CType(xlWorkBook.Sheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)


            ' Excel cells are 1-based, so grid column c goes to sheet column c + 1.
            For c As Integer = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, c + 1) = dg1.Columns(c).HeaderText
            Next
            ' The last grid row is left out; grid row r goes to sheet row r + 2 because row 1
            ' holds the headers.
            For r As Integer = 0 To dg1.RowCount - 2
                For c As Integer = 0 To dg1.ColumnCount - 1

                    ' A leading apostrophe makes Excel keep the value as typed text, so dates and
                    ' codes are not converted to dates or numbers.
                    If dg1.Columns(c).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet.Cells(r + 2, c + 1) = "'" & dg1.Item(c, r).Value.ToString()
                    Else
                        xlWorkSheet.Cells(r + 2, c + 1) = dg1.Item(c, r).Value.ToString()
                    End If
                    If dg1.Columns(c).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet.Cells(r + 2, c + 1) = "'" & dg1.Item(c, r).Value.ToString()
                    End If
                Next c
            Next r


            xlWorkSheet.Cells.EntireColumn.AutoFit()

            xlWorkSheet.SaveAs(reportPath, misValue, misValue, misValue, misValue, misValue, misValue, misValue, misValue, misValue)
            xlWorkBook.Close(misValue, misValue, misValue)
            xlApp.Quit()

            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            xlApp = Nothing

            MsgBox("You can find the file " & reportPath)
            ' The path is wrapped in quotes so that a path with spaces reaches Excel as one
            ' argument.
            Process.Start("excel.Exe", """" & reportPath & """")

        Catch ex As Exception
            MsgBox(ex.Message)
            If xlApp IsNot Nothing Then
                ' On failure, the workbook is closed without saving before Excel quits.
                If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False, misValue, misValue)
                xlApp.Quit()
                releaseObject(xlApp)
                releaseObject(xlWorkBook)
                releaseObject(xlWorkSheet)
            End If
        End Try

    End Sub

End Class
