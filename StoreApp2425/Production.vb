' Fills the stack dropdown with distinct site names when the form loads, finds the next process
' ID, and exports the dg1 grid to Excel. The load handler and NextID share the form fields st, adp
' and r to run their queries. The load handler then calls new_inv_Click. The export writes headers
' to row 1 and data from row 2, saves report.xls in the current directory, frees the Excel
' objects, then opens the file.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class Production
    Inherits System.Windows.Forms.Form

    'excel
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Forces a collection so released COM wrappers are finalized promptly.
            GC.Collect()
        End Try
    End Sub
    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Try
            Dim Icol, Irow, Icol2 As Integer
            Dim valDef As Object = System.Reflection.Missing.Value

            Dim xlApp As Microsoft.Office.Interop.Excel.Application
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook = Nothing
            Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing

            xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass()
            Try
            xlWorkBook = xlApp.Workbooks.Add(valDef)
            xlWorkSheet = xlWorkBook.Sheets("sheet1")

            For Icol = 0 To dg1.ColumnCount - 1
                xlWorkSheet.Cells(1, Icol + 1) = dg1.Columns(Icol).HeaderText
            Next
            ' Stops one row short of RowCount, so the grid's last row is not exported.
            For Irow = 0 To dg1.RowCount - 2

                For Icol2 = 0 To dg1.ColumnCount - 1

                    ' A leading apostrophe makes Excel store the value as text instead of
                    ' converting it to a date.
                    If dg1.Columns(Icol2).HeaderText.ToLower.Contains("dat") = True Then

                        xlWorkSheet.Cells(Irow + 2, Icol2 + 1) = "'" + dg1.Item(Icol2, Irow).Value.ToString

                    Else

                        xlWorkSheet.Cells(Irow + 2, Icol2 + 1) = dg1.Item(Icol2, Irow).Value.ToString

                    End If


                    ' Code columns are rewritten as text so values like 007 keep their leading
                    ' zeros.
                    If dg1.Columns(Icol2).HeaderText.ToLower.Contains("code") = True Then

                        xlWorkSheet.Cells(Irow + 2, Icol2 + 1) = "'" + dg1.Item(Icol2, Irow).Value.ToString

                    End If
                Next
            Next

            xlWorkSheet.Cells.EntireColumn.AutoFit()
            xlWorkSheet.SaveAs(IO.Path.GetFullPath("report.xls"))
            Finally
            ' Closes without saving again, since SaveAs already wrote the file.
            If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False)
            xlApp.Quit()

            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)
            End Try

            MsgBox("You can find the file report.xls")

            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ProductionInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        st = "select distinct SiteName from CommoMilk order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        stack.Items.Clear()
        ' r holds the number of rows Fill loaded.
        For i As Integer = 0 To r - 1
            stack.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next

        new_inv_Click(sender, e)
    End Sub


    Sub NextID()
        st = "select max(ID) from ProcessMaster"
        adp = New OleDbDataAdapter(st, cn)
        Dim ds1 As New DataSet
        r = adp.Fill(ds1, "cha")
        ' MAX over an empty table yields DBNull, whose text is empty, so numbering starts at 1.
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            Dim x As Integer
            ' Subtracting 0 forces a numeric value, e.g. a maximum of 41 gives 42.
            x = ds1.Tables("cha").Rows(0).Item(0) - 0 + 1
            cNo.Text = x
        End If
    End Sub

End Class
End Namespace
