''' <summary>
''' Opened from the Adjustment Entry button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class Adjustment
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Adjustment Entry"
    End Sub
End Class
