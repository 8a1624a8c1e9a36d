Namespace Global.StoreApp2425
''' <summary>
''' Opened by a MainMenu handler that no control is joined to; it is only created and shown.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Form1"
    End Sub
End Class
End Namespace
