''' <summary>
''' Opened from the Cash Book menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class CashBook
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Cash Book"
    End Sub
End Class
