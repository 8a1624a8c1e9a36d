''' <summary>
''' Cash received from a party. Buttons may preset the party recFrom, the heading tit and the
''' group grp before Show.
''' </summary>
Public Class CashReceive
    Inherits System.Windows.Forms.Form

    Friend WithEvents tit As New Label
    Friend WithEvents recFrom As New TextBox
    Friend WithEvents grp As New TextBox

    Public Sub New()
        Text = "Receive From Party Cash"
        tit.SetBounds(12, 9, 460, 23)
        recFrom.SetBounds(12, 38, 250, 20)
        grp.SetBounds(270, 38, 200, 20)
        Controls.AddRange(New Control() {tit, recFrom, grp})
        ClientSize = New Size(484, 70)
    End Sub
End Class
