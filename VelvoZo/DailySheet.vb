''' <summary>
''' Opened from the Daily Sheet menu item and the Fixed Assets Purchase button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class DailySheet
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Daily Sheet"
    End Sub
End Class
