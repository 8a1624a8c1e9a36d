' Builds stock register reports by filling the RateAmtTemp work table and then opening a
' RepotPRINT form over it. The summary and detail handlers both clear the table, write an opening
' row from CommoLocation, and add purchase and issue rows for the commodity in cnam from the
' opening date on. They then call copyPrint, which reads the rows back in date order, turns the
' Rate column into a running balance and rewrites the table. The all-items handler instead writes
' one closing line per commodity and unit pair. Every path shares the form's connection cn and
' fields such as st, cmd, adp, ds1, r and startDat, and copyPrint closes cn when it ends.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a register with one row per date string. Purchases and issues on the same date are
    ''' merged by trying an update first and inserting only when no row matched. Example: purchase
    ''' dates A and B plus an issue on B yield three rows (opening, A and B), with the issue added
    ''' to the Amount of row B.
    ''' </summary>
    Private Sub balSumm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balSumm.Click
        Try
            ' An empty name stops here. Exit Sub inside the Try still runs the Finally block,
            ' which closes cn and resets the cursor.
            If cnam.Text = "" Then MsgBox("Empty Item Name.") : Exit Sub
            Dim i As Integer
            Dim ho As Integer
            Dim l, ko, ko1 As Integer
            Me.Cursor = Cursors.WaitCursor
            Dim n As Integer = 0
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The work table is emptied first so that rows left by an earlier report do not mix
            ' into this one.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds1 = New DataSet
            st = "select * from CommoLocation  where Commodity=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            r = adp.Fill(ds1, "cha")
            ' Column 3 of the first matching CommoLocation row becomes the start date for every
            ' later query. With no rows the handler stops, leaving only the emptied table.
            If r <> 0 Then startDat = ds1.Tables("cha").Rows(0).Item(3).ToString Else MsgBox("Opening Data Not Present.") : Exit Sub

            st = "select * from CommoLocation where Commodity=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            Dim ds As New DataSet
            ko1 = adp.Fill(ds, "cha")
            Dim commodity, tr1 As String
            tr1 = ""
            commodity = cnam.Text
            Dim opnQty As Double = 0
            ' Each location row adds its column 0 to tr1 with a trailing comma and its column 2 to
            ' opnQty through Val, so a non-numeric value counts as 0. Two rows, X with 10 and Y
            ' with 5, give tr1 "X, Y, " and opnQty 15.
            For i = 0 To ko1 - 1
                tr1 = tr1 & ds.Tables("cha").Rows(i).Item(0).ToString & ", "
                opnQty = opnQty + Val(ds.Tables("cha").Rows(i).Item(2).ToString)
            Next
            ' The opening row is keyed on the start date and carries the opening quantity in Rate,
            ' which copyPrint uses as the first balance. Qty and Amount are 0.
            st = "Insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & 0 & ",?,'Opening Balance',?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@iName", startDat)
            cmd.Parameters.AddWithValue("@Rate", opnQty)
            cmd.Parameters.AddWithValue("@Remark", tr1)
            cmd.ExecuteNonQuery()

            st = "select Purchase_Date,sum(Qty) from PurchaseItemPost " & _
                 "where Commodity='" & commodity & "' and Location='" & tr1 & "' and cdate(Purchase_Date)>=cdate('" & startDat & "') and cdate(Purchase_Date)<=cdate('" & dp.Text & "') " & _
              "group by Purchase_Date"

            ' Purchases are summed per date from the start date on, with no upper date bound, and
            ' ordered by date.
            st = "select Purchase_Date,sum(Qty) from PurchaseItemPost " & _
               "where Commodity=? and cdate(Purchase_Date)>=cdate(?) group by Purchase_Date order by cdate(Purchase_Date)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", commodity)
            adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
            Dim ds3 As New DataSet
            l = adp.Fill(ds3, "cha")
            Dim purDate, ds4, qty, stoop, rate As String
            For i = 0 To l - 1
                purDate = ds3.Tables("cha").Rows(i).Item(0).ToString
                ds4 = 0
                qty = ds3.Tables("cha").Rows(i).Item(1).ToString
                stoop = 0
                rate = 0
                ' Adds the day's purchase total to an existing row whose iName text equals the
                ' purchase date. This also hits the opening row when a purchase date's text equals
                ' startDat.
                st = "Update RateAmtTemp set Qty=Qty+? where  iName=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Qty", qty)
                cmd.Parameters.AddWithValue("@iName", purDate)
                ho = cmd.ExecuteNonQuery
                ' No row was updated, so the date is new and gets its own row, with the quantity
                ' in Qty and zeros elsewhere.
                If ho = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?,?," & 0 & "," & 0 & ",'','')"

                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@iName", purDate)
                    cmd.Parameters.AddWithValue("@Qty", qty)

                    cmd.ExecuteNonQuery()
                End If
            Next

            ' Issues are joined from header to items and summed per date the same way. Their
            ' totals go into Amount, so Qty holds receipts and Amount holds issues for copyPrint.
            st = "select Issue_Date,sum(Qty) from Issue_Master mm, Issue_Item ii " & _
                "where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?) group by Issue_Date order by cdate(Issue_Date)"


            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", commodity)
            adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
            Dim ds2 As New DataSet
            ko = adp.Fill(ds2, "cha")
            Dim issDate, dss4, issQty As String
            For i = 0 To ko - 1
                issDate = ds2.Tables("cha").Rows(i).Item(0).ToString
                dss4 = 0
                issQty = 0
                issQty = ds2.Tables("cha").Rows(i).Item(1).ToString
                ' Update first and insert when zero rows are affected, as for purchases. An issue
                ' on a purchase date lands in that date's existing row.
                st = "Update RateAmtTemp set Amount=Amount+? where  iName=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Amount", issQty)
                cmd.Parameters.AddWithValue("@iName", issDate)
                n = cmd.ExecuteNonQuery
                If n = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & ",?," & 0 & ",'','')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@iName", issDate)
                    cmd.Parameters.AddWithValue("@Amount", issQty)
                    cmd.ExecuteNonQuery()
                End If

            Next


            ' copyPrint computes the running balances and closes cn in its Finally block, so the
            ' connection is reopened below before the next command. copyPrint also catches its own
            ' errors, so this handler carries on even if it failed.
            copyPrint()
            'report in stock register

            If cn.State = 0 Then cn.Open()
            ' Title and Remark are blanked on every row after copyPrint. This also drops the
            ' "Opening Balance" label and the location list on the opening row, so the summary
            ' report shows neither.
            st = "update RateAmtTemp set Title='',Remark=''"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Type and stPrint are assigned before RepotPRINT is created and shown. The report
            ' query reads the whole table with no order clause.
            Type = "summ"
            stPrint = "select * from RateAmtTemp"
            Dim rep1 As New RepotPRINT
            rep1.Show()
        Catch ex As Exception
            ' Any failure is shown with its full exception text, and the Finally block still
            ' closes cn and restores the cursor.
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Turns the rows in RateAmtTemp into a running stock balance. It reads them by date into a
    ''' NewStock array, carries the balance forward in the bal field, then deletes and reinserts
    ''' every row and stamps the heading columns Note1 and FromDate. It opens cn if it is closed,
    ''' closes cn on exit, and reports its own errors instead of passing them to the caller.
    ''' </summary>
    Public Sub copyPrint()
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Slot 0 is never filled. Rows are stored from index 1 so that row i's balance can
            ' read row i-1.
            Dim stock(1) As NewStock
            ds1 = New DataSet
            ' Rows are sorted by the date held in iName and then by Qty. On one date, a row with a
            ' smaller Qty, such as the opening row with Qty 0, comes before larger ones.
            st = "select iName,Qty,Amount,Rate,Title,Remark from RateAmtTemp order by cdate(iName) ,Qty"

            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            For i As Integer = 1 To r
                ' The array grows by one slot per row while keeping the earlier entries.
                ReDim Preserve stock(i)
                stock(i) = New NewStock
                stock(i).dat = ds1.Tables("cha").Rows(i - 1).Item(0).ToString
                stock(i).pur = ds1.Tables("cha").Rows(i - 1).Item(1).ToString
                stock(i).iss = ds1.Tables("cha").Rows(i - 1).Item(2).ToString
                stock(i).bal = ds1.Tables("cha").Rows(i - 1).Item(3).ToString
                stock(i).des = ds1.Tables("cha").Rows(i - 1).Item(4).ToString
                stock(i).loc = ds1.Tables("cha").Rows(i - 1).Item(5).ToString
            Next

            For i As Integer = 1 To r

                ' The first row starts from its own Rate column, which for the opening row is the
                ' opening quantity. Each later row takes the previous balance plus its Qty minus
                ' its Amount. Example: opening 100, then a row with Qty 20 and Amount 5 gives 115,
                ' then a row with Amount 30 alone gives 85.
                If i = 1 Then stock(i).bal = stock(i).bal + stock(i).pur - stock(i).iss Else stock(i).bal = stock(i - 1).bal + stock(i).pur - stock(i).iss

            Next

            ' The table is cleared and refilled from the array, so the stored Rate column holds
            ' the computed balance, in the sorted order.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For i As Integer = 1 To r

                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?,?,?,?,?,?)"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@iName", stock(i).dat)
                cmd.Parameters.AddWithValue("@Qty", stock(i).pur)
                cmd.Parameters.AddWithValue("@Amount", stock(i).iss)
                cmd.Parameters.AddWithValue("@Rate", stock(i).bal)
                cmd.Parameters.AddWithValue("@Title", stock(i).des)
                cmd.Parameters.AddWithValue("@Remark", stock(i).loc)

                cmd.ExecuteNonQuery()
            Next

            ' This update has no where clause, so every row gets the same heading text, built from
            ' the item name, uni1 and the dp1 to dp2 range.
            st = "update RateAmtTemp set Note1=?,FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@Note1", cnam.Text & " in " & uni1.Text)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' cn is closed whether or not the copy worked, so callers must reopen it before
            ' running further commands.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Builds a register with one row per purchase line and one per issue line, each labelled
    ''' Purchase or Issue in Title with its location in Remark. It then runs the same copyPrint
    ''' balance and report as the summary.
    ''' </summary>
    Private Sub balDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balDetail.Click
        Try
            If cnam.Text = "" Then MsgBox("Empty Item Name.") : Exit Sub
            Dim i As Integer
            Dim l, ko, ko1 As Integer
            Dim n As Integer = 0
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Me.Cursor = Cursors.WaitCursor
            ds1 = New DataSet
            st = "select * from CommoLocation  where Commodity=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            r = adp.Fill(ds1, "cha")
            ' As in the summary, column 3 of the first location row sets startDat, and a missing
            ' opening row stops the handler.
            If r <> 0 Then startDat = ds1.Tables("cha").Rows(0).Item(3).ToString Else MsgBox("Opening Data Not Present.") : Exit Sub
            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            Dim ds As New DataSet
            ko1 = adp.Fill(ds, "cha")
            Dim commodity, tr1 As String
            tr1 = ""
            commodity = cnam.Text
            Dim opnQty As Double = 0
            For i = 0 To ko1 - 1
                tr1 = tr1 & ds.Tables("cha").Rows(i).Item(0).ToString & ", "
                opnQty = opnQty + Val(ds.Tables("cha").Rows(i).Item(2).ToString)
            Next
            st = "Insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & 0 & ",?,'Opening Balance',?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@iName", startDat)
            cmd.Parameters.AddWithValue("@Rate", opnQty)
            cmd.Parameters.AddWithValue("@Remark", tr1)
            cmd.ExecuteNonQuery()

            ' Purchase lines are not grouped, so several lines on one date each become separate
            ' rows with their own location.
            st = "select Purchase_Date,Qty,Location from PurchaseItemPost " & _
               "where Commodity=? and cdate(Purchase_Date)>=cdate(?) order by cdate(Purchase_Date)"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", commodity)
            adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
            Dim ds3 As New DataSet
            l = adp.Fill(ds3, "cha")
            Dim purDate, purLocation As String
            Dim qty As String
            For i = 0 To l - 1
                purDate = ds3.Tables("cha").Rows(i).Item(0).ToString
                qty = ds3.Tables("cha").Rows(i).Item(1).ToString
                purLocation = ds3.Tables("cha").Rows(i).Item(2).ToString
                Dim tr As String = "Purchase"
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?,?," & 0 & "," & 0 & ",?,?)"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@iName", purDate)
                cmd.Parameters.AddWithValue("@Qty", qty)
                cmd.Parameters.AddWithValue("@Title", tr)
                cmd.Parameters.AddWithValue("@Remark", purLocation)

                cmd.ExecuteNonQuery()
            Next

            ' Issue lines are likewise inserted one by one, with the quantity in Amount so that
            ' copyPrint subtracts it.
            st = "select Issue_Date,Qty,Location from Issue_Master mm, Issue_Item ii " & _
               "where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?) order by cdate(Issue_Date)"


            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", commodity)
            adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
            Dim ds2 As New DataSet
            ko = adp.Fill(ds2, "cha")
            Dim issDate, issLocation As String
            Dim issQty As String
            For i = 0 To ko - 1
                issDate = ds2.Tables("cha").Rows(i).Item(0).ToString
                issQty = ds2.Tables("cha").Rows(i).Item(1).ToString
                issLocation = ds2.Tables("cha").Rows(i).Item(2).ToString
                Dim ss As String = "Issue"
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & ",?," & 0 & ",?,?)"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@iName", issDate)
                cmd.Parameters.AddWithValue("@Amount", issQty)
                cmd.Parameters.AddWithValue("@Title", ss)
                cmd.Parameters.AddWithValue("@Remark", issLocation)

                cmd.ExecuteNonQuery()
            Next
            ' Title and Remark are left as written here, so the report keeps each row's Purchase
            ' or Issue label and location.
            copyPrint()
            Type = "summ"
            stPrint = "select * from RateAmtTemp"
            Dim rep1 As New RepotPRINT
            rep1.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes one closing-stock line for each commodity and unit pair in CommoLocation, with
    ''' quantity, averaged rate and value. No item name is needed from the form.
    ''' </summary>
    Private Sub balALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balALL.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            If cn.State = 0 Then
                cn.Open()
            End If
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds1 = New DataSet
            st = "select * from CommoLocation"

            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            ' The first CommoLocation row, in whatever order the unordered query returns, sets a
            ' single start date shared by all commodities.
            If r <> 0 Then startDat = ds1.Tables("cha").Rows(0).Item(3).ToString Else MsgBox("Opening Data Not Present.") : Exit Sub
            st = "select distinct Commodity from CommoLocation"
            ' Commodity and Unit are joined with '*' so that one distinct column can be split back
            ' into both. A pair such as Rice and Kg comes back as "Rice*Kg".
            st = "select distinct Commodity&'*'&Unit from CommoLocation"
            ' The local val hides the Val function for the rest of this method.
            Dim purqty, purRate, issqty, opnQty, openRate, qty, val As Double
            Dim rate As Single
            Dim str, commodity, unit As String
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim i As Integer
            Dim k, ko, ko1, l, m As Integer
            k = adp.Fill(ds, "cha")
            For i = 0 To k - 1
                ' Totals are reset for each commodity, so a missing figure counts as 0 instead of
                ' keeping the previous commodity's value.
                opnQty = 0 : purqty = 0 : issqty = 0 : openRate = 0 : purRate = 0

                str = ds.Tables("cha").Rows(i).Item(0).ToString
                ' The split is at the first '*', so a commodity name that contains '*' is cut
                ' there and the rest moves into unit.
                commodity = str.Substring(0, str.IndexOf("*"))
                unit = str.Substring(str.IndexOf("*") + 1)
                st = "select sum(OpeningQty) from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", commodity)
                Dim ds5 As New DataSet
                ko = adp.Fill(ds5, "cha")
                ' A sum over no rows or only nulls comes back as one row with an empty value, so
                ' the text test decides whether an opening figure exists. The opening rate is
                ' looked up only when it does.
                If ds5.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    opnQty = ds5.Tables("cha").Rows(0).Item(0).ToString
                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", commodity)
                    Dim ds4 As New DataSet
                    ko1 = adp.Fill(ds4, "cha")
                    If ko1 <> 0 Then
                        ' Column 1 of the first CommoNot row is taken as the opening rate.
                        openRate = ds4.Tables("cha").Rows(0).Item(1).ToString

                    End If
                End If


                ' Purchase quantity is summed and rate averaged from the start date on, with no
                ' upper date bound. An empty result leaves both at 0.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", commodity)
                adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
                ' This local ds1 hides the form's ds1 inside the loop.
                Dim ds1 As New DataSet
                l = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    purqty = ds1.Tables("cha").Rows(0).Item(0).ToString
                    purRate = ds1.Tables("cha").Rows(0).Item(1).ToString


                End If

                ' Issue quantities are summed the same way. An empty result leaves issqty at 0.
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", commodity)
                adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
                Dim ds2 As New DataSet
                m = adp.Fill(ds2, "cha")
                If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issqty = ds2.Tables("cha").Rows(0).Item(0).ToString


                End If
                ' Closing quantity: opening 50, purchases 30 and issues 20 give 60.
                qty = opnQty + purqty - issqty

                ' This is the mean of openRate and purRate, rounded to two places. For example, 10
                ' and 12.5 give 11.25. With no purchases purRate stays 0, so 10 gives 5.00.
                rate = Format((openRate + purRate) / 2, "0.00")
                ' The value uses the rounded rate, so 60 at 11.25 gives 675.
                val = qty * rate
                ' The unit goes into Title here, unlike in the register reports.
                st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@iName", commodity)
                cmd.Parameters.AddWithValue("@Qty", qty)
                cmd.Parameters.AddWithValue("@Rate", rate)
                cmd.Parameters.AddWithValue("@Amount", val)
                cmd.Parameters.AddWithValue("@Title", unit)
                cmd.ExecuteNonQuery()

            Next


            '*************Printing
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            ' Every row gets ToDate set to "Stock Report" and a FromDate range running from
            ' startDat to dp2.
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

            ' The unit is appended to each item name, so the ordered report below sorts by the
            ' combined text.
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' This report uses type PurchDetail-3 and a query ordered by the combined name.
            Type = "PurchDetail-3"

            stPrint = "select * from RateAmtTemp order by iName"
            Dim rep1 As New RepotPRINT
            rep1.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub


End Class
End Namespace
