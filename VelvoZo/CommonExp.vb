''' <summary>
''' The expense entry most MainMenu expense buttons share. A caller calls CommonExp_Load, then
''' sets the caption, the heading ti (a label, so a doubled ampersand shows one) and the ledger lna, and
''' hides the payment-mode choices or shows the loan, tax, Depre, common or salary panel the
''' entry needs; those panels start hidden.
''' </summary>
Public Class CommonExp
    Inherits System.Windows.Forms.Form

    Friend WithEvents ti As New Label
    Friend WithEvents lna As New TextBox
    Friend WithEvents lnagrp As New TextBox
    Friend WithEvents dche As New TextBox
    Friend WithEvents rd11 As New RadioButton
    Friend WithEvents rd22 As New RadioButton
    Friend WithEvents rd33 As New RadioButton
    Friend WithEvents rdBank As New RadioButton
    Friend WithEvents rdOD As New RadioButton
    Friend WithEvents rdSal As New RadioButton
    Friend WithEvents loan As New Panel
    Friend WithEvents tax As New Panel
    Friend WithEvents Depre As New Panel
    Friend WithEvents common As New Panel
    Friend WithEvents salary As New Panel

    Public Sub New()
        Text = "Common Expenses"
        ti.SetBounds(12, 9, 460, 23)
        lna.SetBounds(12, 38, 250, 20)
        lnagrp.SetBounds(270, 38, 200, 20)
        dche.SetBounds(12, 64, 250, 20)
        Dim x As Integer = 12
        For Each rd As RadioButton In New RadioButton() {rd11, rd22, rd33, rdBank, rdOD, rdSal}
            rd.SetBounds(x, 90, 75, 20)
            x += 77
        Next
        rd11.Text = "Cash"
        rd22.Text = "NEFT / RTGS"
        rd33.Text = "Credit"
        rdBank.Text = "Bank"
        rdOD.Text = "OD"
        rdSal.Text = "Salary"
        For Each p As Panel In New Panel() {loan, tax, Depre, common, salary}
            p.SetBounds(12, 116, 460, 100)
            p.Visible = False
        Next
        Controls.AddRange(New Control() {ti, lna, lnagrp, dche, rd11, rd22, rd33, rdBank, rdOD, rdSal, loan, tax, Depre, common, salary})
        ClientSize = New Size(484, 228)
    End Sub

    ''' <summary>
    ''' Runs on Load and is called by the menu before it sets the captions; it changes nothing
    ''' the caller set.
    ''' </summary>
    Public Sub CommonExp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub
End Class
