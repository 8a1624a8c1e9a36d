''' <summary>
''' Opened from the Balance Sheet menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class BSdisplay
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Balance Sheet"
    End Sub
End Class
