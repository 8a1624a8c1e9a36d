Namespace Global.StoreApp2425
''' <summary>
''' Opened from the Material OB button (ProcessMilk's New Item button opens it too), which only creates and shows it; its caption is that control's.
''' </summary>
Public Class SetOpening
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Material OB"
    End Sub
End Class
End Namespace
