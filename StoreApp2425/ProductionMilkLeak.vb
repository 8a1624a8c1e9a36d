Namespace Global.StoreApp2425
''' <summary>
''' Opened from the Leakage Receive from Production button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class ProductionMilkLeak
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Leakage Receive from Production"
    End Sub
End Class
End Namespace
