Namespace Global.StoreApp2425
''' <summary>
''' Opened by a MainMenu handler that no control is joined to; it is only created and shown.
''' </summary>
Public Class Inword_Report
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "Inword Report"
    End Sub
End Class
End Namespace
