''' <summary>
''' Opened from the Driver Entry menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class WorkerDriver
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Driver Entry"
    End Sub
End Class
