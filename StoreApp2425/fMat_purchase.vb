Namespace Global.StoreApp2425
''' <summary>
''' Material purchase challan. The Material Posting handler retitles it, disables the challan
''' group pur_gb1 and the posting group post_gb, hides the challan buttons and enables post_bt.
''' </summary>
Public Class fMat_purchase
    Inherits System.Windows.Forms.Form

    Friend WithEvents challan_tit As New Label
    Friend WithEvents pur_gb1 As New GroupBox
    Friend WithEvents post_gb As New GroupBox
    Friend WithEvents challan_new As New Button
    Friend WithEvents challan_save As New Button
    Friend WithEvents challan_upda As New Button
    Friend WithEvents challan_del As New Button
    Friend WithEvents post_bt As New Button

    Public Sub New()
        Text = "Material Purchase"
        challan_tit.Text = "Material Purchase"
        challan_tit.SetBounds(12, 9, 460, 23)
        pur_gb1.SetBounds(12, 38, 460, 100)
        post_gb.SetBounds(12, 144, 460, 60)
        Dim x As Integer = 12
        For Each b As Button In New Button() {challan_new, challan_save, challan_upda, challan_del, post_bt}
            b.SetBounds(x, 210, 75, 23)
            x += 81
        Next
        challan_new.Text = "New"
        challan_save.Text = "Save"
        challan_upda.Text = "Update"
        challan_del.Text = "Delete"
        post_bt.Text = "Post"
        Controls.AddRange(New Control() {challan_tit, pur_gb1, post_gb, challan_new, challan_save, challan_upda, challan_del, post_bt})
        ClientSize = New Size(484, 245)
    End Sub
End Class
End Namespace
