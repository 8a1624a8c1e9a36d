''' <summary>
''' The password gate. Its caller clears MyPass, shows it with ShowDialog and reads MyPass
''' afterwards; OK puts the typed password in MyPass and closes, so closing it any other way
''' leaves MyPass empty.
''' </summary>
Public Class AdvisedListDele
    Inherits System.Windows.Forms.Form

    Friend WithEvents pass As New TextBox
    Friend WithEvents ok As New Button

    Public Sub New()
        Text = "Password"
        pass.PasswordChar = "*"c
        pass.SetBounds(12, 12, 200, 20)
        ok.Text = "OK"
        ok.SetBounds(218, 10, 75, 23)
        Controls.AddRange(New Control() {pass, ok})
        AcceptButton = ok
        ClientSize = New Size(305, 45)
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        MyPass = pass.Text
        Close()
    End Sub
End Class
