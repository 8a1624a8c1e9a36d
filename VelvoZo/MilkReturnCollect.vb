''' <summary>
''' Opened from the Return-Other to Process button, which only creates and shows it; its caption is that control's.
''' </summary>
Public Class MilkReturnCollect
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Return-Other to Process"
    End Sub
End Class
