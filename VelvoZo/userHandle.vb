''' <summary>
''' Opened from the User Handle menu item of both MainMenus, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class userHandle
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "User Handle"
    End Sub
End Class
