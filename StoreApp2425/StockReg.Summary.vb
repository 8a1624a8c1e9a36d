' Responds to the Summary button on the stock register form. A few loose or skim commodities are
' refused with a message naming their production screen. Otherwise, one of four SQL queries is
' built from the site box (God) and commodity box (cnam) and stored in the shared field st. That
' query is handed, with a mode code, to filterSumm2.
Imports StoreApp2425.utility.DBValidator
Imports SA.Utility
Imports Microsoft.Office.Interop
Namespace Global.StoreApp2425

Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

#Region "Summary"

    ''' <summary>
    ''' Commodity names are compared exactly, case included, so "skim milk" in lower case falls
    ''' through to the query branches.
    ''' </summary>
    Private Sub summery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summery.Click
        If cnam.Text = "SKIM MILK" Then
            MsgBox("SKIM MILK can not be viewed. Instead use 'Cream Production'.")
        ElseIf cnam.Text = "LOOSE KHOA" Then
            MsgBox("It can not be viewed. Instead use 'KHOA Production'.")
        ElseIf cnam.Text = "LOOSE GHEE" Then
            MsgBox("It can not be viewed. Instead use 'GHEE Production'.")
        ElseIf cnam.Text = "LOOSE PANEER" Then
            MsgBox("It can not be viewed. Instead use 'PANEER Production'.")
        ElseIf cnam.Text = "LOOSE CHHANA" Then
            MsgBox("It can not be viewed. Instead use 'CHHANA Production'.")
        Else

            ' This method sets the wait cursor but never restores it itself.
            Me.Cursor = Cursors.WaitCursor
            Dim i As Integer = 0

            ' Blank and "NA" both mean no filter. Mode 1 applies when neither box is set: it lists
            ' every unit, commodity and site from locations, process items and both ends of
            ' site-to-site transfers, and UNION drops duplicate rows.
            If (God.Text = "" Or God.Text = "NA") And (cnam.Text = "" Or cnam.Text = "NA") Then
                i = 1
                st = _
                "select Unit,Commodity,SiteName from CommoLocation union select Unit,Commodity,SiteName from ProcessItem union select Unit,Commodity,ToSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID  union select Unit,Commodity,FromSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID"
            ElseIf (God.Text <> "" And God.Text <> "NA") And (cnam.Text <> "" And cnam.Text <> "NA") Then
                ' Mode 4 applies when both boxes are set; only CommoLocation and ProcessItem are
                ' searched. Each single quote is doubled, so A'B becomes A''B inside the literal.
                i = 4
                st = "select  Unit,Commodity,SiteName from CommoLocation where Commodity='" + Replace(cnam.Text, "'", "''") + "' and SiteName='" + Replace(God.Text, "'", "''") + "' union select  Unit,Commodity,SiteName from ProcessItem where Commodity='" + Replace(cnam.Text, "'", "''") + "' and SiteName='" + Replace(God.Text, "'", "''") + "'"
            ElseIf cnam.Text = "" Or cnam.Text = "NA" Then
                ' Mode 2 applies when a site is given but the commodity is blank or NA.
                i = 2
                st = "select Unit,Commodity from CommoLocation where SiteName='" + Replace(God.Text, "'", "''") & "'"

                ' Matches the site in locations, process items and either end of a transfer,
                ' keeping the three-column shape of modes 1 and 4.
                st = "select Unit,Commodity,SiteName from CommoLocation where SiteName='" + Replace(God.Text, "'", "''") + "' union select Unit,Commodity,SiteName from ProcessItem where SiteName='" + Replace(God.Text, "'", "''") + "'  union select Unit,Commodity,ToSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND ToSite='" + Replace(God.Text, "'", "''") + "'  union select Unit,Commodity,FromSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND FromSite='" + Replace(God.Text, "'", "''") + "'"
            Else
                ' Mode 3 applies when a commodity is given without a site; its rows carry only
                ' unit and site columns, unlike the other modes.
                i = 3
                st = "select  Unit,SiteName from CommoLocation where Commodity='" + Replace(cnam.Text, "'", "''") + "' union select  Unit,SiteName from ProcessItem where Commodity='" + Replace(cnam.Text, "'", "''") + "' union select Unit,FromSite from SiteToSiteItem where Commodity='" + Replace(cnam.Text, "'", "''") + "'  union select Unit,ToSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND Commodity='" + Replace(cnam.Text, "'", "''") + "'"
            End If
            ' The mode code tells filterSumm2 which filter case built st.
            filterSumm2(st, i)

        End If

    End Sub
#End Region
End Class
End Namespace
