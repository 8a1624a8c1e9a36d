''' <summary>
''' Opened from the Cash menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class DailySheetCash
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Cash"
    End Sub
End Class
