''' <summary>
''' Opened from the Day Book menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class DayBook
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Day Book"
    End Sub
End Class
