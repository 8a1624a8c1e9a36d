Namespace Global.StoreApp2425
''' <summary>
''' Material Purchase Order (PO). The purchase and return forms open it with their PO number in
''' po_no.
''' </summary>
Public Class Material_PO
    Inherits System.Windows.Forms.Form

    Friend WithEvents po_no As New TextBox

    Public Sub New()
        Text = "Material Purchase Order (PO)"
        po_no.SetBounds(12, 12, 200, 20)
        Controls.Add(po_no)
    End Sub
End Class
End Namespace
