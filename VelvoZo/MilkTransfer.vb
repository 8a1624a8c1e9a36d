''' <summary>
''' Opened from the Milk Store to Store Transfer button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkTransfer
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Milk Store to Store Transfer"
    End Sub
End Class
