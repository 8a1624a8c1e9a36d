''' <summary>
''' Opened from the Return-Product Receive button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkReturnReceive
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Return-Product Receive"
    End Sub
End Class
