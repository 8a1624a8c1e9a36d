''' <summary>
''' Opened from the Salesman Entry menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class WorkerSalesman
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Salesman Entry"
    End Sub
End Class
