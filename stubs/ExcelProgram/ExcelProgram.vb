' Stand-in for the Excel program (a host program this machine lacks). The exports run
' Process.Start("excel.Exe", "report.xls"); this program, built under that name beside the
' programs, shows the file it is given (the tab-separated text stubs/Excel writes) in a grid.
Module ExcelProgram
    Sub Main(ByVal args() As String)
        Dim g As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True}
        Dim lines = IO.File.ReadAllLines(args(0))
        For Each l In lines
            Dim cells = l.Split(ControlChars.Tab)
            While g.ColumnCount < cells.Length
                g.Columns.Add("C" & (g.ColumnCount + 1), Chr(65 + g.ColumnCount Mod 26))
            End While
            If cells.Length > 0 Then g.Rows.Add(cells)
        Next
        Dim f As New Form With {.Text = IO.Path.GetFileName(args(0)), .Width = 800, .Height = 500}
        f.Controls.Add(g)
        Application.Run(f)
    End Sub
End Module
