''' <summary>
''' Opened from the Bills Payable (Milk) menu item, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class DuePay
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Bills Payable (Milk)"
    End Sub
End Class
