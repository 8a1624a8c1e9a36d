''' <summary>
''' Opened from the Staff Entry menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class WorkerStaff
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Staff Entry"
    End Sub
End Class
