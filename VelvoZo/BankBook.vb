''' <summary>
''' Opened from the Bank Book menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class BankBook
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Bank Book"
    End Sub
End Class
