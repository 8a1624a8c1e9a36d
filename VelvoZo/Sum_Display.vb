''' <summary>
''' Shows the text a grid puts together from its selected cells (one value a line and the
''' total) in t1.
''' </summary>
Public Class Sum_Display
    Inherits System.Windows.Forms.Form

    Friend WithEvents t1 As New TextBox

    Public Sub New()
        Text = "Selected Cells Values."
        t1.Multiline = True
        t1.ScrollBars = ScrollBars.Vertical
        t1.Dock = DockStyle.Fill
        Controls.Add(t1)
    End Sub
End Class
