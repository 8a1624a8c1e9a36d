Namespace Global.StoreApp2425
''' <summary>
''' Scanned invoices of a purchase or return: the caller sets bno to its PurchaseId or ReturnId
''' before Show.
''' </summary>
Public Class SetDocumentChall
    Inherits System.Windows.Forms.Form

    Public bno As String

    Public Sub New()
        Text = "Save/Display Scan Invoice"
    End Sub
End Class
End Namespace
