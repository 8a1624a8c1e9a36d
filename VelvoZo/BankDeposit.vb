''' <summary>
''' Money into the bank. The menu buttons preset it: cash deposit hides rd22 and the
''' party's bank panel PanelBankFrom; receipts from a party hide rd11 and check rd22, with the
''' party in recFrom.
''' </summary>
Public Class BankDeposit
    Inherits System.Windows.Forms.Form

    Friend WithEvents recFrom As New TextBox
    Friend WithEvents rd11 As New RadioButton
    Friend WithEvents rd22 As New RadioButton
    Friend WithEvents PanelBankFrom As New Panel

    Public Sub New()
        Text = "Cash Deposit To Bank"
        recFrom.SetBounds(12, 12, 300, 20)
        rd11.Text = "Cash"
        rd11.SetBounds(12, 38, 75, 20)
        rd22.Text = "NEFT / RTGS"
        rd22.SetBounds(89, 38, 100, 20)
        PanelBankFrom.SetBounds(12, 64, 460, 100)
        Controls.AddRange(New Control() {recFrom, rd11, rd22, PanelBankFrom})
        ClientSize = New Size(484, 176)
    End Sub

    ''' <summary>
    ''' Runs on Load and is called by one menu button before it sets the caption; it changes
    ''' nothing the caller set.
    ''' </summary>
    Public Sub BankDeposit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub
End Class
