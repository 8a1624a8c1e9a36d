' Builds a stock summary per item for this form. filterSumm empties Issue_ItemTemp, runs the
' caller's item query ss, and for each returned row totals the opening quantity, purchases,
' purchase returns, issues, inward and outward site transfers and shortages. It writes one
' computed row per item back into Issue_ItemTemp, drops rows whose quantities are all zero, then
' runs the caller's display query sss and binds it to dg1. flagin decides where the item and site
' come from and which site filter each query uses, and AddKeyParams must add parameters in the
' same order as those queries' placeholders.
Imports System.Data.OleDb
Imports System.Math
Namespace Global.StoreApp2425

Partial Public Class StockReg

    ''' <summary>
    ''' ss must return the item name in column 0 for flagin 0 and 2; sss must read the filled
    ''' Issue_ItemTemp back with at least 11 columns. flagin 3 behaves like 0 but takes the item
    ''' from cnam.Text.
    ''' </summary>
    Sub filterSumm(ByVal ss As String, ByVal sss As String, ByVal flagin As Integer)
        ''flagin=0,comname only
        'flagin=1,comname and Godown
        'flagin=2,Comboname and GodownSEARCH
        ds1 = New DataSet
        ' Binding an empty DataSet first clears the grid, so it stays empty on any early exit.
        dg1.DataSource = ds1
        Try
            ' cn is opened only when closed, but the Finally block closes it in every case,
            ' including both Exit Sub paths.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The temp table is shared scratch space, so rows from an earlier run are removed
            ' before this run refills it.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = ss
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            ' Fill returns the number of rows loaded, which also drives the loop below.
            Dim i As Integer = adp.Fill(ds, "cha")
            If i = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If
            Dim ro As Integer
            For ro = 0 To i - 1
                Dim commodity As String = ""
                Dim site As String = ""

                Dim v1, v2, v3, v4, v5, v6, v7 As Double
                ' With flagin 1 or 3 the item comes from cnam.Text rather than from the current
                ' row of ss. With flagin 0 or 3, site stays empty and no site parameter is added.
                If flagin = 0 Then
                    commodity = ds.Tables("cha").Rows(ro)(0).ToString
                    st = "select * from CommoLocation where Commodity=?"

                End If
                If flagin = 1 Then
                    commodity = cnam.Text
                    site = God.Text
                    st = "select * from CommoLocation where Commodity=? and SiteName=?"
                End If
                If flagin = 2 Then
                    commodity = ds.Tables("cha").Rows(ro)(0).ToString
                    site = God.Text
                    st = "select * from CommoLocation where Commodity=? and SiteName=?"
                End If
                If flagin = 3 Then
                    commodity = cnam.Text
                    st = "select * from CommoLocation where Commodity=?"
                End If
                Dim unit As String = ""
                Dim OBQty As Double = 0
                adp = New OleDb.OleDbDataAdapter(st, cn)
                AddKeyParams(adp.SelectCommand, commodity, site, flagin)
                Dim ds6 As New DataSet
                Dim d6 As Integer = adp.Fill(ds6, "cha")
                If d6 <> 0 Then
                    ' Only the first CommoLocation row is used. With none, the opening quantity is
                    ' 0 and unit is empty.
                    unit = ds6.Tables("cha").Rows(0)(4).ToString
                    ' The text is converted to Double on assignment. A value that cannot be
                    ' converted throws, and the outer Catch ends the whole run.
                    OBQty = ds6.Tables("cha").Rows(0)(2).ToString
                End If
                If flagin = 0 Then
                    st = "select Sum(Qty) from PurchaseItem  where Commodity=?"
                End If
                If flagin = 1 Then
                    st = "select Sum(Qty) from PurchaseItem  where Commodity=? and SiteName=?"
                End If
                If flagin = 2 Then
                    st = "select Sum(Qty) from PurchaseItem  where Commodity=? and SiteName=?"
                End If
                If flagin = 3 Then
                    st = "select Sum(Qty) from PurchaseItem  where Commodity=?"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                AddKeyParams(adp.SelectCommand, commodity, site, flagin)
                Dim ds3 As New DataSet
                Dim d3 As Integer = adp.Fill(ds3, "cha")
                v7 = 0
                ' Sum with no GROUP BY always yields one row, holding DBNull when nothing matches.
                ' DBNull.ToString gives "", so a missing total stays 0.
                If ds3.Tables("cha").Rows(0)(0).ToString <> "" Then v7 = ds3.Tables("cha").Rows(0)(0).ToString
                If flagin = 0 Then
                    st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=?"
                End If
                If flagin = 1 Then
                    ' Purchase returns are filtered by the Location column, not SiteName.
                    st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and Location=?"
                End If
                If flagin = 2 Then
                    st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and Location=?"
                End If
                If flagin = 3 Then
                    st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=?"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                AddKeyParams(adp.SelectCommand, commodity, site, flagin)
                Dim ds8 As New DataSet
                Dim d8 As Integer = adp.Fill(ds8, "cha")
                v6 = 0
                If ds8.Tables("cha").Rows(0)(0).ToString <> "" Then v6 = ds8.Tables("cha").Rows(0)(0).ToString
                If flagin = 0 Then
                    st = "select Sum(Qty) from ProcessItem where Commodity=?"
                End If
                If flagin = 1 Then
                    st = "select Sum(Qty) from ProcessItem where Commodity=? and SiteName=?"
                End If
                If flagin = 2 Then
                    st = "select Sum(Qty) from ProcessItem where Commodity=? and SiteName=?"
                End If
                If flagin = 3 Then
                    st = "select Sum(Qty) from ProcessItem where Commodity=?"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                AddKeyParams(adp.SelectCommand, commodity, site, flagin)
                Dim ds4 As New DataSet
                Dim d4 As Integer = adp.Fill(ds4, "cha")
                v3 = 0
                If ds4.Tables("cha").Rows(0)(0).ToString <> "" Then v3 = ds4.Tables("cha").Rows(0)(0).ToString
                If flagin = 0 Then
                    st = "select Sum(Qty) from ProcessItemOther where Commodity=?"
                End If
                If flagin = 1 Then
                    st = "select Sum(Qty) from ProcessItemOther where Commodity=? and SiteName=?"
                End If
                If flagin = 2 Then
                    st = "select Sum(Qty) from ProcessItemOther where Commodity=? and SiteName=?"
                End If
                If flagin = 3 Then
                    st = "select Sum(Qty) from ProcessItemOther where Commodity=?"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                AddKeyParams(adp.SelectCommand, commodity, site, flagin)
                Dim ds7 As New DataSet
                Dim d7 As Integer = adp.Fill(ds7, "cha")
                ' Issues are the sum of ProcessItem and ProcessItemOther, so v3 holds both.
                If ds7.Tables("cha").Rows(0)(0).ToString <> "" Then v3 = v3 + Val(ds7.Tables("cha").Rows(0)(0).ToString)
                If flagin = 0 Then
                    ' Inward transfers: item rows joined to their master row on ID and filtered on
                    ' ToSite when a site is given.
                    st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity=?"
                End If
                If flagin = 1 Then
                    st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity=? and ToSite=?"
                End If
                If flagin = 2 Then
                    st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity=? and ToSite=?"
                End If
                If flagin = 3 Then
                    st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity=?"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                AddKeyParams(adp.SelectCommand, commodity, site, flagin)
                Dim ds2 As New DataSet
                Dim d1 As Integer = adp.Fill(ds2, "cha")
                v2 = 0
                If ds2.Tables("cha").Rows(0)(0).ToString <> "" Then v2 = ds2.Tables("cha").Rows(0)(0).ToString
                If flagin = 0 Then
                    ' Outward transfers come from item rows alone, filtered on FromSite. With no
                    ' site filter, v2 and v4 sum the same transfers and cancel out, except for
                    ' item rows with no master row.
                    st = "select Sum(Qty) from SiteToSiteItem  where Commodity=?"
                End If
                If flagin = 1 Then
                    st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and FromSite=?"
                End If
                If flagin = 2 Then
                    st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and FromSite=?"
                End If
                If flagin = 3 Then
                    st = "select Sum(Qty) from SiteToSiteItem  where Commodity=?"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                AddKeyParams(adp.SelectCommand, commodity, site, flagin)
                Dim ds5 As New DataSet
                Dim d2 As Integer = adp.Fill(ds5, "cha")
                v4 = 0
                If ds5.Tables("cha").Rows(0)(0).ToString <> "" Then v4 = ds5.Tables("cha").Rows(0)(0).ToString
                If flagin = 0 Then
                    st = "select Sum(Qty) from ShortageItem  where Commodity=?"
                End If
                If flagin = 1 Then
                    st = "select Sum(Qty) from ShortageItem  where Commodity=? and FromSite=?"
                End If
                If flagin = 2 Then
                    st = "select Sum(Qty) from ShortageItem  where Commodity=? and FromSite=?"
                End If
                If flagin = 3 Then
                    st = "select Sum(Qty) from ShortageItem  where Commodity=?"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                AddKeyParams(adp.SelectCommand, commodity, site, flagin)
                Dim ds12 As New DataSet
                Dim d12 As Integer = adp.Fill(ds12, "cha")
                Dim v9 As Double = 0
                If ds12.Tables("cha").Rows(0)(0).ToString <> "" Then v9 = ds12.Tables("cha").Rows(0)(0).ToString
                ' Format then implicit conversion back to Double rounds each total to three
                ' decimals.
                v7 = Format(v7, "0.000")
                v5 = 0
                v2 = Format(v2, "0.000")
                v6 = Format(v6, "0.000")
                v3 = Format(v3, "0.000")
                v4 = Format(v4, "0.000")
                v1 = 0
                v9 = Format(v9, "0.000")
                ' Balance is opening + purchases + inward − returns − issues − outward −
                ' shortages, with v5 always 0. Example: opening 10, purchases 50, inward 5,
                ' returns 2, issues 20, outward 3, shortage 1 gives 10+50+5−2−20−3−1 = 39.000.
                v1 = Format(OBQty + v7 + v5 + v2 - v6 - v3 - v4 - v9, "0.000")
                v1 = Format(v1, "0.000")
                ' stPrint is rebuilt on every pass, so only the last item's text is shown when sss
                ' returns nothing.
                stPrint = commodity & " => Purchase Qty=" & v7 & Environment.NewLine & _
                         "Issue Qty=" & v3 & Environment.NewLine & _
                         "Damage Qty=" & v9 & Environment.NewLine & _
                         "Balance Qty=" & v1
                Try
                    st = "insert into Issue_ItemTemp values(0,?,?,?," & SqlNum(v7) & "," & SqlNum(v5) & "," & SqlNum(v2) & "," & SqlNum(v3) & "," & SqlNum(v6) & "," & SqlNum(v4) & "," & SqlNum(v9) & "," & SqlNum(v1) & ",0,'')"
                    ' The values must follow the Issue_ItemTemp column order. The three "?" take
                    ' the item, unit and site in that order.
                    st = "insert into Issue_ItemTemp values(0,?,?,?," & SqlNum(v7) & "," & SqlNum(v5) & "," & SqlNum(v2) & "," & SqlNum(v3) & "," & SqlNum(v6) & "," & SqlNum(v4) & "," & SqlNum(v9) & "," & SqlNum(v1) & "," & SqlNum(OBQty) & ",'')"

                    ' Only the second statement assigned to st is executed. Numbers are placed
                    ' into the SQL text through SqlNum, and the three text values go in as
                    ' parameters.
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", commodity)
                    cmd.Parameters.AddWithValue("?", unit)
                    cmd.Parameters.AddWithValue("?", site)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                    ' A failed insert is reported with its item name, and the loop continues with
                    ' the next item.
                    MsgBox(commodity & ": " & ex.Message)
                End Try
            Next

            ' Removes items with no purchase, no issue and zero balance, so they do not appear in
            ' the display query.
            st = "delete from  Issue_ItemTemp where NewIssueQty=0 and PurchaseQty=0 and IssueQty=0 and BalanceQty=0"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = sss
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds = New DataSet
            i = adp.Fill(ds, "cha")
            ' An empty display result shows the last item's text summary instead of the grid.
            If i = 0 Then
                MsgBox(stPrint)
                Exit Sub
            End If

            dg1.DataSource = ds
            dg1.DataMember = "cha"
            ' Widths are set by position, so sss must return at least 11 columns in the expected
            ' order. Fewer columns throw, and the error ends up in the outer Catch.
            dg1.Columns(0).Width = 300
            dg1.Columns(1).Width = 50
            dg1.Columns(2).Width = 100

            dg1.Columns(3).Width = 80
            dg1.Columns(4).Width = 80
            dg1.Columns(5).Width = 80
            dg1.Columns(6).Width = 80
            dg1.Columns(7).Width = 100
            dg1.Columns(8).Width = 80
            dg1.Columns(9).Width = 80
            dg1.Columns(10).Width = 80
            ' Freezing column 4 keeps the leading columns visible while scrolling horizontally.
            dg1.Columns(4).Frozen = True
            co2.Text = "No.of Record Found:" & i

        Catch ex As Exception
            ' Any failure anywhere in the run lands here, not only a missing opening balance, and
            ' the full exception text is shown.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, so the item is always added first and the site
    ''' second. The site is added only for flagin 1 and 2, whose queries have two placeholders. A
    ''' flagin outside 0–3 adds no parameters.
    ''' </summary>
    Private Sub AddKeyParams(ByVal com As OleDb.OleDbCommand, ByVal commodity As String, ByVal site As String, ByVal flagin As Integer)
        If flagin < 0 Or flagin > 3 Then Exit Sub
        com.Parameters.AddWithValue("?", commodity)
        If flagin = 1 Or flagin = 2 Then com.Parameters.AddWithValue("?", site)
    End Sub

    Private Sub God_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles God.SelectedIndexChanged

    End Sub
End Class
End Namespace
