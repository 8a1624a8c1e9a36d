''' <summary>
''' Vehicle income: the Freight Receive button sets the caption, ti and lna.
''' </summary>
Public Class VehicleIncome
    Inherits System.Windows.Forms.Form

    Friend WithEvents ti As New Label
    Friend WithEvents lna As New TextBox

    Public Sub New()
        Text = "Freight Receive"
        ti.SetBounds(12, 9, 460, 23)
        lna.SetBounds(12, 38, 250, 20)
        Controls.AddRange(New Control() {ti, lna})
        ClientSize = New Size(484, 70)
    End Sub
End Class
