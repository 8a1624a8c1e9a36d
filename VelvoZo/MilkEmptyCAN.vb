''' <summary>
''' Opened from the Empty CAN Despatch button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkEmptyCAN
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Empty CAN Despatch"
    End Sub
End Class
