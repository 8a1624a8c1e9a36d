''' <summary>
''' Opened from the Own Bank to Bank Transfer button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class BankToBankTranfer
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Own Bank to Bank Transfer"
    End Sub
End Class
