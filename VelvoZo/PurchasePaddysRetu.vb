''' <summary>
''' Opened from the Purchase Return button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class PurchasePaddysRetu
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Purchase Return"
    End Sub
End Class
