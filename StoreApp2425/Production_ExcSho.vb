' Exports the grid dg1 to an Excel file named report.xls and opens it, fills the stack list with
' site names when the form loads, and works out the next ID from ProcessMaster. The Load handler
' and NextID share the query fields st, adp, r and cn, so each one overwrites what the previous
' query left there.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.IO
Namespace Global.StoreApp2425
Partial Public Class Production_ExcSho
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Releases one COM reference and then forces a garbage collection. A failed release is
    ''' ignored.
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

    Private Sub exp_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exp_excel.Click
        Try
            Dim i As Integer
            Dim j As Integer
            ' Passing Missing.Value as the template argument makes Workbooks.Add create a default
            ' blank workbook.
            Dim misValue As Object = System.Reflection.Missing.Value
            Dim xlApp As New Excel.Application
            Dim xlWorkBook As Excel.Workbook = Nothing
            Dim xlWorkSheet1 As Excel.Worksheet = Nothing
            Try
            xlWorkBook = xlApp.Workbooks.Add(misValue)
            xlWorkSheet1 = xlWorkBook.Sheets("sheet1")

            For i = 0 To dg1.ColumnCount - 1
                xlWorkSheet1.Cells(1, i + 1) = dg1.Columns(i).HeaderText
            Next

            ' Data goes into sheet rows starting at row 2, under the headers, and the grid's last
            ' row is left out. For example, a RowCount of 5 exports grid rows 0 to 3 to sheet rows
            ' 2 to 5.
            For i = 0 To dg1.RowCount - 2
                For j = 0 To dg1.ColumnCount - 1

                    ' A leading apostrophe makes Excel keep the value as text, so dates and codes
                    ' are not converted. A header that contains "code" overwrites the cell with
                    ' the same prefixed value.
                    If (dg1.Columns(j).HeaderText.ToLower().Contains("dat")) Then
                        xlWorkSheet1.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString()
                    Else
                        xlWorkSheet1.Cells(i + 2, j + 1) = dg1(j, i).Value.ToString()
                    End If

                    If (dg1.Columns(j).HeaderText.ToLower().Contains("code")) Then
                        xlWorkSheet1.Cells(i + 2, j + 1) = "'" + dg1(j, i).Value.ToString()
                    End If

                Next
            Next
            xlWorkSheet1.Cells.EntireColumn.AutoFit()
            xlWorkSheet1.SaveAs(IO.Path.GetFullPath("report.xls"))
            Finally
            If xlWorkBook IsNot Nothing Then xlWorkBook.Close(False)
            xlApp.Quit()
            ' Released only after Close and Quit, so the Excel process can end once the references
            ' are gone. This also runs when the export fails.
            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet1)
            End Try
            ' This is reached only if the save succeeded. Otherwise the outer Catch reports the
            ' error, and Excel is not launched.
            MsgBox("You can find the file report.xls")
            ' The path is quoted so that spaces in it stay as one argument.
            System.Diagnostics.Process.Start("excel.Exe", """" & IO.Path.GetFullPath("report.xls") & """")

        Catch ex As Exception
            MsgBox("The export to report.xls failed: " & ex.Message)

        End Try
    End Sub

    Private Sub ProductionInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        st = "select distinct SiteName from CommoMilk order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        stack.Items.Clear()
        ' r holds the row count returned by Fill.
        For i = 0 To r - 1
            stack.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString())
        Next
        new_inv_Click(sender, e)
    End Sub
    Sub NextID()
        Dim i As Integer
        st = "select max(ID) from ProcessMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")

        ' On an empty table, max returns a null, which gives an empty string, so numbering starts
        ' at 1. Otherwise, a max of 41 gives 42.
        If ds.Tables("cha").Rows(0)(0).ToString = "" Then
            cNo.Text = 1
        Else
            i = ds.Tables("cha").Rows(0)(0) - 0 + 1
            cNo.Text = i
        End If

    End Sub
End Class
End Namespace
