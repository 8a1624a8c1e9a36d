' Sums the selected cells of the grid dg1 and shows each value with the total in a Sum_Display
' window, and exports the whole grid to an Excel workbook through COM interop. The export writes
' headers to row 1 and data from row 2, saves report.xls and then opens it in Excel. releaseObject
' frees the interop objects, both after a successful save and on the failure path.
Imports System.Text
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Threading.Thread
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.IO
Imports System.Windows.Forms.DataGridViewCellStyle

Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents DayByDay As System.Windows.Forms.Button

    Private Sub dgSum_Click(sender As System.Object, e As System.EventArgs) Handles dgSum.Click
        ' Declare local variables.
        Dim noOfCellsSelected As Integer
        ' Save the number of cells selected.
        noOfCellsSelected = dg1.GetCellCount(DataGridViewElementStates.Selected)

        Dim i As Integer
        ' If the total number of selected cells is zero exit the sub procedure.
        If (noOfCellsSelected > 0) Then
            ' Display the number of selected cells (Iteration 1).
            MessageBox.Show("No of cells selected=" & noOfCellsSelected)
            ' If all cells are selected exit the sub procedure.
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & noOfCellsSelected, "Selected Cells")

            Else
                ' Loop through the selected cells (Iteration 2, 3, 4).
                Try

                    Dim sb As New System.Text.StringBuilder()
                    Dim dgv_amt As Double = 0.0
                    ' Each value goes through CDbl, so an empty or non-numeric cell jumps to the
                    ' catch, which shows "Invalid Data." and no window. Example: cells 1.5 and 2
                    ' give Total:(2) = 3.5.
                    For i = 0 To noOfCellsSelected - 1

                        sb.Append("Item " & (i + 1) & " : " & dg1.SelectedCells(i).Value.ToString)
                        dgv_amt = dgv_amt + CDbl(dg1.SelectedCells(i).Value.ToString)

                        sb.Append(Environment.NewLine)
                    Next
                    ' Format rounds to five decimals and returns the string "3.50000", which is
                    ' converted back to Double, so the appended total prints as 3.5.
                    dgv_amt = Microsoft.VisualBasic.Strings.Format(dgv_amt, "0.00000")
                    sb.Append("Total:(" & noOfCellsSelected & ") = " & dgv_amt)

                    Dim ss As New Sum_Display()
                    ss.t1.Text = sb.ToString
                    ss.Text = "Selected Cells Values."
                    ss.Show()
                    ss.Show()
                Catch ex As Exception
                    MsgBox("Invalid Data.")
                End Try


            End If
        End If
    End Sub


    ''' <summary>
    ''' ReleaseComObject drops the wrapper's hold on the COM object; any error is swallowed, and
    ''' GC.Collect runs in either case.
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

    Private Sub exp_excel_Click(sender As System.Object, e As System.EventArgs) Handles exp_excel.Click
        ' Any failure ends the export with a message and closes Excel.
        Dim xlapp As Excel.Application = Nothing
        Dim xlWorkBook As Excel.Workbook = Nothing
        Dim xlWorkSheet As Excel.Worksheet = Nothing
        Try
            Dim i, j As Integer
            Dim misValue As Object = System.Reflection.Missing.Value
            xlapp = New Excel.Application
            xlWorkBook = xlapp.Workbooks.Add(misValue)
            ' The lookup assumes the new workbook has a sheet named sheet1; if it does not, the
            ' catch below handles it.
            xlWorkSheet = xlWorkBook.Sheets("sheet1")
            For i = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' Stops one short of RowCount, so the grid's last row is not exported; a Nothing cell
            ' value raises here and ends the export.
            For i = 0 To dg1.RowCount - 2

                For j = 0 To dg1.ColumnCount - 1

                    ' Headers containing "dat" or "code", in any case, get a leading apostrophe so
                    ' Excel keeps the value as text instead of converting it.
                    If dg1.Columns(j).HeaderText.ToLower.Contains("dat") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString
                    Else
                        xlWorkSheet.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString
                    End If

                    If dg1.Columns(j).HeaderText.ToLower.Contains("code") Then
                        xlWorkSheet.Cells(i + 2, j + 1) = "'" & dg1(j, i).Value.ToString
                    End If
                Next
            Next
            xlWorkSheet.Cells.EntireColumn.AutoFit()
            ' The path is resolved against the process's current directory, so the file lands
            ' wherever that points.
            Dim savedFile As String = System.IO.Path.GetFullPath("report.xls")
            xlWorkSheet.SaveAs(savedFile)
            xlWorkBook.Close()
            xlapp.Quit()
            releaseObject(xlapp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            MsgBox("You can find the file report.xls")
            ' The path is wrapped in quotes so that spaces in it survive as a single argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & savedFile & """")
        Catch ex As Exception
            ' Errors while closing are ignored so the releases and the message still run;
            ' Close(False) discards the workbook without saving.
            Try
                If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False)
                If xlapp IsNot Nothing Then xlapp.Quit()
            Catch
            End Try
            If xlWorkSheet IsNot Nothing Then releaseObject(xlWorkSheet)
            If xlWorkBook IsNot Nothing Then releaseObject(xlWorkBook)
            If xlapp IsNot Nothing Then releaseObject(xlapp)
            MsgBox("Export failed: " & ex.Message)
        End Try


    End Sub

End Class
