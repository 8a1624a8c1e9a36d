''' <summary>
''' Opened from the Bag Handle button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class BagHandle
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Bag Handle"
    End Sub
End Class
