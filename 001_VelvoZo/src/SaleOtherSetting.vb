''' <summary>
''' Buyer Setting. The sale form's buyer button opens it with the buyer's name and address in
''' bNam and bAdd; the menu item opens it empty.
''' </summary>
Public Class SaleOtherSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents bNam As New TextBox
    Friend WithEvents bAdd As New TextBox

    Public Sub New()
        Text = "Buyer Setting"
        bNam.SetBounds(12, 12, 300, 20)
        bAdd.SetBounds(12, 38, 300, 20)
        Controls.AddRange(New Control() {bNam, bAdd})
    End Sub
End Class
