''' <summary>
''' Opened from the Bank menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class DailySheetBank
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Bank"
    End Sub
End Class
