''' <summary>
''' Opened from the Bills Receivable menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class DueRece
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Bills Receivable"
    End Sub
End Class
