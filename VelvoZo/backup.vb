''' <summary>
''' Opened from the Data Backup menu item of both MainMenus, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class backup
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Data Backup"
    End Sub
End Class
