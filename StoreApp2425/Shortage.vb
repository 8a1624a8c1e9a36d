Namespace Global.StoreApp2425
''' <summary>
''' Opened from the Shortage/Scrap Entry button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class Shortage
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Shortage/Scrap Entry"
    End Sub
End Class
End Namespace
