' Builds a per-commodity stock summary for this form by totalling movement tables and showing the
' result in dg1. filterSumm first empties the Issue_ItemTemp table and runs the caller's ss query
' to get the rows to process. For each row it sums opening stock, purchases, purchase returns,
' process issues, transfers and shortages, narrowed to the site in God for some modes. Each item's
' closing balance goes into Issue_ItemTemp, rows that are zero in four chosen columns are deleted,
' and the caller's sss query then reads what is left into the grid. The form-level connection cn,
' the command and adapter objects and the string st are reused by every step, and cn is closed
' when the method ends.
Imports System.Data.OleDb
Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' flagin chooses where commodity and site come from: 0 takes each commodity from column 0 of
    ''' ss's rows across all sites, 1 uses cnam and God, 2 takes each commodity from ss at the God
    ''' site, and 3 uses cnam across all sites. sss runs only after the temp table is filled, so it
    ''' sees this run's rows.
    ''' </summary>
    Sub filterSumm(ByVal ss As String, ByVal sss As String, ByVal flagin As Integer)

        ' A new empty DataSet bound first clears the grid, so a run that stops early leaves it
        ' blank. Inside the loop, ds1 names a separate local DataSet instead.
        ds1 = New DataSet
        dg1.DataSource = ds1

        Try
            ' Opened only when closed; the Finally block closes it again, so each call leaves cn
            ' closed.
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' The whole temp table is cleared, so it holds only this run's rows.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = ss
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim i2 As Integer

            i2 = adp.Fill(ds, "cha")

            ' Exit Sub inside the Try still runs Finally, closing cn and restoring the cursor.
            If i2 = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If

            Dim j As Integer
            Dim cl As Double
            For j = 0 To i2 - 1

                Dim com1 As String = ""
                Dim site As String = ""
                If flagin = 0 Then
                    com1 = ds.Tables("cha").Rows(j).Item(0).ToString
                    st = "select * from CommoLocation where Commodity=?"
                End If
                ' In modes 1 and 3 every pass uses the same cnam commodity, so ss's row count only
                ' sets how many passes run.
                If flagin = 1 Then
                    com1 = cnam.Text
                    site = God.Text
                    st = "select * from CommoLocation where Commodity=? and SiteName=?"
                End If
                If flagin = 2 Then
                    com1 = ds.Tables("cha").Rows(j).Item(0).ToString
                    site = God.Text
                    st = "select * from CommoLocation where Commodity=? and SiteName=?"
                End If
                If flagin = 3 Then
                    com1 = cnam.Text
                    st = "select * from CommoLocation where Commodity=?"
                End If

                Dim openingStock, purchase, issueRetu, shortage, damage As Double

                Dim l As Integer
                Dim unit As String = ""
                openingStock = 0
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com1)
                ' The site parameter is added after the commodity because each statement puts the
                ' site test after Commodity=?.
                If flagin = 1 Or flagin = 2 Then adp.SelectCommand.Parameters.AddWithValue("?", site)
                Dim ds1 As New DataSet
                l = adp.Fill(ds1, "cha")
                ' Column 2 gives opening stock, summed over every matching CommoLocation row, and
                ' column 4 of the first row gives unit. In modes 0 and 3 this covers all sites.
                If Not l = 0 Then
                    unit = ds1.Tables("cha").Rows(0).Item(4).ToString
                    For Each r As DataRow In ds1.Tables("cha").Rows
                        openingStock = openingStock + CDbl(r.Item(2).ToString)
                    Next
                End If

                If flagin = 0 Then st = "select Sum(Qty) from PurchaseItem  where Commodity=?"
                If flagin = 1 Then st = "select Sum(Qty) from PurchaseItem  where Commodity=? and SiteName=?"
                If flagin = 2 Then st = "select Sum(Qty) from PurchaseItem  where Commodity=? and SiteName=?"
                If flagin = 3 Then st = "select Sum(Qty) from PurchaseItem  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com1)
                If flagin = 1 Or flagin = 2 Then adp.SelectCommand.Parameters.AddWithValue("?", site)
                Dim ds2 As New DataSet
                Dim m As Integer
                m = adp.Fill(ds2, "cha")
                purchase = 0
                ' Sum over no matching rows returns one row holding DBNull, whose ToString is "",
                ' so the total stays 0. Otherwise the string is converted to Double on assignment.
                If Not ds2.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    purchase = ds2.Tables("cha").Rows(0).Item(0).ToString
                End If

                If flagin = 0 Then st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=?"
                ' Purchase returns are matched to the site through the Location column, not
                ' SiteName.
                If flagin = 1 Then st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and Location=?"
                If flagin = 2 Then st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and Location=?"
                If flagin = 3 Then st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com1)
                If flagin = 1 Or flagin = 2 Then adp.SelectCommand.Parameters.AddWithValue("?", site)
                Dim ds3 As New DataSet
                Dim m1 As Integer
                Dim purchaseRetu As Double = 0
                m1 = adp.Fill(ds3, "cha")
                If Not ds3.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    purchaseRetu = ds3.Tables("cha").Rows(0).Item(0).ToString
                End If
                ' ProcessItem and the later ProcessItemOther totals are both added into processa,
                ' which the balance subtracts and stPrint reports as issue quantity.
                If flagin = 0 Then st = "select Sum(Qty) from ProcessItem where Commodity=?"
                If flagin = 1 Then st = "select Sum(Qty) from ProcessItem where Commodity=? and SiteName=?"
                If flagin = 2 Then st = "select Sum(Qty) from ProcessItem where Commodity=? and SiteName=?"
                If flagin = 3 Then st = "select Sum(Qty) from ProcessItem where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com1)
                If flagin = 1 Or flagin = 2 Then adp.SelectCommand.Parameters.AddWithValue("?", site)
                Dim ds4 As New DataSet
                Dim m2 As Integer
                m2 = adp.Fill(ds4, "cha")
                Dim processa As Double = 0
                If Not ds4.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    processa = ds4.Tables("cha").Rows(0).Item(0).ToString

                End If


                If flagin = 0 Then st = "select Sum(Qty) from ProcessItemOther where Commodity=?"
                If flagin = 1 Then st = "select Sum(Qty) from ProcessItemOther where Commodity=? and SiteName=?"
                If flagin = 2 Then st = "select Sum(Qty) from ProcessItemOther where Commodity=? and SiteName=?"
                If flagin = 3 Then st = "select Sum(Qty) from ProcessItemOther where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com1)
                If flagin = 1 Or flagin = 2 Then adp.SelectCommand.Parameters.AddWithValue("?", site)
                Dim ds99 As New DataSet
                Dim m99 As Integer
                m99 = adp.Fill(ds99, "cha")
                If Not ds99.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    ' Val reads the leading numeric part of the text and gives 0 if there is none.
                    processa = processa + Val(ds99.Tables("cha").Rows(0).Item(0).ToString)
                End If

                ' Incoming transfers join each item to its master row by ID and filter the site on
                ' ToSite. In modes 0 and 3 this counts only item rows with a master row, while the
                ' outgoing total below counts every item row.
                If flagin = 0 Then st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity=?"
                If flagin = 1 Then st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity=? and ToSite=?"
                If flagin = 2 Then st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity=? and ToSite=?"
                If flagin = 3 Then st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and  Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com1)
                If flagin = 1 Or flagin = 2 Then adp.SelectCommand.Parameters.AddWithValue("?", site)
                Dim ds6 As New DataSet
                Dim m4 As Integer
                m4 = adp.Fill(ds6, "cha")
                Dim transferIn As Double = 0
                If Not ds6.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    transferIn = ds6.Tables("cha").Rows(0).Item(0).ToString

                End If



                ' Outgoing transfers filter on FromSite in the item table itself, with no join.
                If flagin = 0 Then st = "select Sum(Qty) from SiteToSiteItem  where Commodity=?"
                If flagin = 1 Then st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and FromSite=?"
                If flagin = 2 Then st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and FromSite=?"
                If flagin = 3 Then st = "select Sum(Qty) from SiteToSiteItem  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com1)
                If flagin = 1 Or flagin = 2 Then adp.SelectCommand.Parameters.AddWithValue("?", site)
                Dim ds9 As New DataSet
                Dim m5 As Integer
                m5 = adp.Fill(ds9, "cha")
                Dim transferOut As Double = 0
                If Not ds9.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    transferOut = ds9.Tables("cha").Rows(0).Item(0).ToString

                End If

                ' Shortages are matched to the site through FromSite.
                If flagin = 0 Then st = "select Sum(Qty) from ShortageItem  where Commodity=?"
                If flagin = 1 Then st = "select Sum(Qty) from ShortageItem  where Commodity=? and FromSite=?"
                If flagin = 2 Then st = "select Sum(Qty) from ShortageItem  where Commodity=? and FromSite=?"
                If flagin = 3 Then st = "select Sum(Qty) from ShortageItem  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com1)
                If flagin = 1 Or flagin = 2 Then adp.SelectCommand.Parameters.AddWithValue("?", site)
                Dim ds10 As New DataSet
                Dim m99999 As Integer
                m99999 = adp.Fill(ds10, "cha")

                shortage = 0
                If Not ds10.Tables("cha").Rows(0).Item(0).ToString = "" Then
                    shortage = ds10.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' Format returns text that is converted back to Double, rounding to three places:
                ' 12.34567 becomes "12.346", then 12.346.
                purchase = Format(purchase, "0.000")
                ' issueRetu and damage are always 0 here; issueRetu still enters the balance and
                ' the insert.
                issueRetu = 0
                transferIn = Format(transferIn, "0.000")
                purchaseRetu = Format(purchaseRetu, "0.000")
                processa = Format(processa, "0.000")
                transferOut = Format(transferOut, "0.000")
                damage = 0
                shortage = Format(shortage, "0.000")

                ' Closing balance is opening plus incoming minus outgoing. Example: opening 100,
                ' purchase 50, transfer in 10, purchase return 5, process 30, transfer out 20,
                ' shortage 2 gives 103.000.
                cl = Format((openingStock + purchase + issueRetu + transferIn - purchaseRetu - processa - transferOut - shortage), "0.000")
                cl = Format(cl, "0.000")
                ' stPrint is overwritten on each pass, so after the loop it holds only the last
                ' item's figures. Its Damage line shows the shortage total.
                stPrint = com1 & " => Purchase Qty=" & purchase & System.Environment.NewLine & "Issue Qty=" & processa & System.Environment.NewLine & "Damage Qty=" & shortage & System.Environment.NewLine & "Balance Qty=" & cl

                ' If one item's insert throws, the error is shown and the loop goes on, so
                ' that item is absent from the temp table.
                Try
                    st = "insert into Issue_ItemTemp values(0,'" & com1 & "','" & unit & "','" & site & "'," & purchase & "," & issueRetu & "," & transferIn & "," & processa & "," & purchaseRetu & "," & transferOut & "," & shortage & "," & cl & ",0,'')"
                    ' OleDb parameters bind by position, so they must be added in the order com1,
                    ' unit, site. The value order must match Issue_ItemTemp's column order, with
                    ' opening stock in the second-last slot.
                    st = "insert into Issue_ItemTemp values(0,?,?,?," & purchase & "," & issueRetu & "," & transferIn & "," & processa & "," & purchaseRetu & "," & transferOut & "," & shortage & "," & cl & "," & openingStock & ",'')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", com1)
                    cmd.Parameters.AddWithValue("?", unit)
                    cmd.Parameters.AddWithValue("?", site)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Could not add " & com1 & " to the stock summary. " & ex.Message)
                End Try
            Next
            ' Rows with zero in all four of these columns are removed before display.
            st = "delete from  Issue_ItemTemp where NewIssueQty=0 and PurchaseQty=0 and IssueQty=0 and BalanceQty=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' sss reads the filled temp table for display, reusing ds and i2.
            st = sss
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            i2 = adp.Fill(ds, "cha")
            If i2 = 0 Then
                ' With nothing left to show, the last item's text from stPrint is displayed
                ' instead.
                MsgBox(stPrint)
                Exit Sub
            End If
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            ' These widths index columns 0 to 10, so sss must return at least eleven columns;
            ' fewer raises an error handled by the Catch below.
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
            ' Freezing column 4 also fixes every column to its left, so columns 0 to 4 stay in
            ' view during horizontal scrolling.
            dg1.Columns(4).Frozen = True
            co2.Text = "No.of Record Found:" & i2


        Catch ex As Exception
            ' Any error from opening, querying or binding ends the run here with this message and
            ' full exception text.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            ' Runs on every exit path, including the early Exit Sub calls.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub God_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles God.SelectedIndexChanged
    End Sub
End Class
