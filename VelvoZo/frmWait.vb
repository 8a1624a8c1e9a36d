''' <summary>
''' A form whose constructor sets only its caption.
''' </summary>
Public Class frmWait
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Please Wait..."
    End Sub
End Class
