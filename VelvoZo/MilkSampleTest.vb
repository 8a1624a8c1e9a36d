''' <summary>
''' Opened from the Milk Sample Test button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkSampleTest
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Milk Sample Test"
    End Sub
End Class
