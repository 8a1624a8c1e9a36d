''' <summary>
''' Opened from the Set Raw Milk OB button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class SetOpeningMilk
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Set Raw Milk OB"
    End Sub
End Class
