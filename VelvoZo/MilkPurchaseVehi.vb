''' <summary>
''' Opened from the Purchase Vehicle Freight button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkPurchaseVehi
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Purchase Vehicle Freight"
    End Sub
End Class
