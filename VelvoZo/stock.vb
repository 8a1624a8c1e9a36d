''' <summary>
''' Opened from the Stock Register menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class stock
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Stock Register"
    End Sub
End Class
