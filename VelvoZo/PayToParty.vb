''' <summary>
''' Payment To Party, set up like a CommonExp entry: CommonExp_Load, then the caption, ti, lna,
''' lnagrp, and rd33 hidden. The freight and unloading buttons also fix the remark rema, lock it
''' and hide refr.
''' </summary>
Public Class PayToParty
    Inherits System.Windows.Forms.Form

    Friend WithEvents ti As New Label
    Friend WithEvents lna As New TextBox
    Friend WithEvents lnagrp As New TextBox
    Friend WithEvents rd33 As New RadioButton
    Friend WithEvents rema As New TextBox
    Friend WithEvents refr As New TextBox

    Public Sub New()
        Text = "Payment To Party"
        ti.SetBounds(12, 9, 460, 23)
        lna.SetBounds(12, 38, 250, 20)
        lnagrp.SetBounds(270, 38, 200, 20)
        rd33.Text = "Credit"
        rd33.SetBounds(12, 64, 75, 20)
        rema.SetBounds(12, 90, 250, 20)
        refr.SetBounds(270, 90, 200, 20)
        Controls.AddRange(New Control() {ti, lna, lnagrp, rd33, rema, refr})
        ClientSize = New Size(484, 122)
    End Sub

    ''' <summary>
    ''' Runs on Load and is called by the menu before it sets the captions; it changes nothing
    ''' the caller set.
    ''' </summary>
    Public Sub CommonExp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub
End Class
