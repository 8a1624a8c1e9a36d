''' <summary>
''' Opened from the Gate Pass button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class GatePassToday
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Gate Pass"
    End Sub
End Class
