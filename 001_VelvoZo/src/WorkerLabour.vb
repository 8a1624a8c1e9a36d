''' <summary>
''' Opened from the Labour Entry menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class WorkerLabour
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Labour Entry"
    End Sub
End Class
