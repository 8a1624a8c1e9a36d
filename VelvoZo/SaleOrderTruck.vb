''' <summary>
''' Opened from the Delivery button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class SaleOrderTruck
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Delivery"
    End Sub
End Class
