' Builds a stock-balance report for one commodity by staging rows in the RateAmtTemp table and
' then opening the RepotPRINT form on a query over that table. Both balance handlers empty the
' table, write an opening row from Commo, add purchase and issue rows dated on or after the
' opening date, and then call copyPrint. copyPrint sorts the rows by date and rewrites them with a
' running balance in the Rate column. The shared connection cn, the query text st and stPrint, and
' Type are set here before RepotPRINT is shown. copyPrint closes cn when it finishes, so any later
' database work must reopen it.
Imports System.Data.OleDb
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the Item_Name-ordered stock rows into arr, calls stockCopyLocatNew and opens the
    ''' report with type "weekALLSite". After a caught error, execution still falls through to those
    ''' steps, because only the empty-table case exits early.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            st = "select * from stock order by Item_Name"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            ' Fill returns the number of rows added, so zero means the stock table is empty and no
            ' report is opened.
            Dim r As Integer = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("Create Stock Register First.")
                Exit Sub
            End If
            ' arr(0) stays unused and row i1 goes to arr(i1 + 1), so three rows give arr(1) to
            ' arr(3) with an upper bound equal to r.
            ReDim arr(0)
            Dim I As Integer = 0
            For i1 = 0 To r - 1
                I = I + 1
                ReDim Preserve arr(I)
                arr(I) = ds.Tables("cha").Rows(i1).Item(0).ToString
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        stockCopyLocatNew()

        Type = "weekALLSite"
        stPrint = "select * from RateAmtTempNew order by Commodity"
        Dim r1 As New RepotPRINT
        r1.Show()
    End Sub
    ''' <summary>
    ''' Summary variant, which merges all purchases and issues of one date into a single row before
    ''' the balances are computed.
    ''' </summary>
    Private Sub balSumm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balSumm.Click
        Try
            If cnam.Text = "" Then
                MsgBox("Empty Item Name.")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim s11 As Integer = 0

            ' cn is shared and may already be open, so it is opened only when closed.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds1 = New DataSet
            st = "select * from Commo  where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)

            ' The opening date comes from column 3 of the first Commo row only. With no Commo row
            ' the handler exits, and Finally still closes cn and restores the cursor.
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            Dim ds13 As New DataSet
            ' Reads the same rows again. Column 0 of each row is joined with a trailing ", ", and
            ' column 2 is summed through Val, which turns non-numeric text into 0. For example,
            ' rows ("A", 10) and ("B", 5) give "A, B, " and 15.
            Dim t As Integer = adp.Fill(ds13, "cha")
            Dim i12 As Integer
            Dim locati As String = ""
            Dim commodity As String = cnam.Text
            Dim openQty As Double = 0
            For i12 = 0 To t - 1
                locati = locati & ds13.Tables("cha").Rows(i12).Item(0).ToString & ", "
                openQty = openQty + Val(ds13.Tables("cha").Rows(i12).Item(2).ToString)
            Next
            'For Opening Data   
            st = "Insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & 0 & ",?,'Opening Balance',?)"
            ' The opening quantity goes into Rate, not Qty, because copyPrint seeds the running
            ' balance from the first row's Rate. OleDb placeholders are positional, so the
            ' AddWithValue calls must follow the order of the ? marks.
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat)
            cmd.Parameters.AddWithValue("?", openQty)
            cmd.Parameters.AddWithValue("?", locati)
            cmd.ExecuteNonQuery()

            'Now to insert purchase data
            st = "select Purchase_Date,sum(Qty) from PurchaseItemPost where Commodity=? and cdate(Purchase_Date)>=cdate(?) group by Purchase_Date order by cdate(Purchase_Date)"
            ' Grouping by date yields one summed quantity per date. Wrapping both sides in CDate
            ' makes the date filter and the ordering chronological rather than textual.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", commodity)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            Dim ds3 As New DataSet
            Dim r2 As Integer = adp.Fill(ds3, "cha")
            Dim j As Integer
            Dim iname, purch, AMt1, itemDate, purQty As String
            For j = 0 To r2 - 1
                itemDate = ds3.Tables("cha").Rows(j).Item(0).ToString
                purch = 0
                purQty = ds3.Tables("cha").Rows(j).Item(1).ToString
                AMt1 = 0
                ' This acts as an upsert keyed on the date text in iName. A purchase dated on the
                ' opening date adds to the opening row. A date with no row yet affects 0 rows and
                ' is inserted below, so the match depends on both sides using the same date text.
                st = "Update RateAmtTemp set Qty=Qty+? where  iName=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", Val(purQty))
                cmd.Parameters.AddWithValue("?", itemDate)
                Dim q1 As Integer = cmd.ExecuteNonQuery()
                If q1 = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?,?," & 0 & "," & 0 & ",'','')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", itemDate)
                    cmd.Parameters.AddWithValue("?", Val(purQty))
                    cmd.ExecuteNonQuery()
                End If
            Next

            'Now to insert issue data
            st = "select Issue_Date,sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?) group by Issue_Date order by cdate(Issue_Date)"

            ' Issues follow the same upsert into Amount, so they merge with that date's purchase
            ' row. For example, a purchase of 5 and an issue of 3 on one date give a single row
            ' with Qty 5 and Amount 3.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", commodity)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)

            Dim ds31 As New DataSet
            Dim r21 As Integer = adp.Fill(ds31, "cha")
            Dim j1 As Integer
            Dim iname1, purch1, issQty, itemDate1 As String
            For j1 = 0 To r21 - 1
                itemDate1 = ds31.Tables("cha").Rows(j1).Item(0).ToString
                purch1 = 0
                issQty = 0

                issQty = ds31.Tables("cha").Rows(j1).Item(1).ToString
                st = "Update RateAmtTemp set Amount=Amount+? where  iName=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", Val(issQty))
                cmd.Parameters.AddWithValue("?", itemDate1)
                Dim q21 As Integer = cmd.ExecuteNonQuery()
                If q21 = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & ",?," & 0 & ",'','')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", itemDate1)
                    cmd.Parameters.AddWithValue("?", Val(issQty))
                    cmd.ExecuteNonQuery()
                End If

            Next

            ' copyPrint replaces the staged rows with balanced ones and closes cn before
            ' returning.
            copyPrint()

            ' The connection has to be reopened here because copyPrint closed it in its Finally
            ' block.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The summary report shows no transaction labels, so the opening row's title and
            ' location list are blanked after the balances are computed.
            st = "update RateAmtTemp set Title='',Remark=''"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery() : Type = "summ"
            stPrint = "select * from RateAmtTemp"

            Dim r1 As New RepotPRINT
            r1.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Finally also runs on the early Exit Sub paths above, so every exit closes the
            ' connection and restores the cursor.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reads the staged rows in date order into d, computes a running balance into bal, and then
    ''' replaces the whole table with those rows. The stamped heading text is added at the end.
    ''' </summary>
    Sub copyPrint()
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' d(0) is never used, and d(i) holds result row i - 1, so the loops run from 1 to r.
            Dim d(1) As NewStock
            ds1 = New DataSet
            ' The Qty sort key puts zero-quantity rows, such as the opening row and issue-only
            ' rows, ahead of purchase rows on the same date. The query leaves the order among rows
            ' with equal date and Qty undefined.
            st = "select iName,Qty,Amount,Rate,Title,Remark from RateAmtTemp order by cdate(iName) ,Qty"
            adp = New OleDbDataAdapter(st, cn)

            r = adp.Fill(ds1, "cha")

            Dim i As Integer
            For i = 1 To r

                ReDim Preserve d(i)
                d(i) = New NewStock
                d(i).dat = ds1.Tables("cha").Rows(i - 1).Item(0).ToString
                ' CDbl is applied to the cell text, and any conversion error is caught by the
                ' Catch below.
                d(i).pur = CDbl(ds1.Tables("cha").Rows(i - 1).Item(1).ToString)
                d(i).iss = CDbl(ds1.Tables("cha").Rows(i - 1).Item(2).ToString)
                d(i).bal = CDbl(ds1.Tables("cha").Rows(i - 1).Item(3).ToString)
                d(i).des = ds1.Tables("cha").Rows(i - 1).Item(4).ToString
                d(i).loc = ds1.Tables("cha").Rows(i - 1).Item(5).ToString

            Next
            ' Only the first sorted row's stored Rate enters the balance, and every later row
            ' overwrites its Rate with the previous balance plus purchases minus issues. For
            ' example, an opening Rate of 100 followed by pur 20 and iss 5 gives 115, and a
            ' following iss of 30 gives 85.
            For i = 1 To r

                If i = 1 Then
                    d(i).bal = d(i).bal + d(i).pur - d(i).iss
                Else
                    d(i).bal = d(i - 1).bal + d(i).pur - d(i).iss
                End If
            Next
            ' The table is emptied and refilled from d. When r is 0, it is left empty.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For i = 1 To r
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?,?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", d(i).dat)
                cmd.Parameters.AddWithValue("?", d(i).pur)
                cmd.Parameters.AddWithValue("?", d(i).iss)
                cmd.Parameters.AddWithValue("?", d(i).bal)
                cmd.Parameters.AddWithValue("?", d(i).des)
                cmd.Parameters.AddWithValue("?", d(i).loc)
                cmd.ExecuteNonQuery()
            Next
            ' Every row gets the same heading text, made from the item and unit fields and the two
            ' date pickers, for the report to show.
            st = "update RateAmtTemp set Note1=?,FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text & " in " & uni1.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' The connection is closed on every exit, so callers that still need the database must
            ' reopen it.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    '15April12
    Private Sub balDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balDetail.Click
        ' Detail variant, which writes one row per purchase or issue line, labelled with its type
        ' and location, so several rows can share a date.
        Try
            If cnam.Text = "" Then
                MsgBox("Empty Item Name.")
                Exit Sub
            End If
            Dim s11 As Integer = 0
            ' The table is cleared before the wait cursor is set, so the cursor change comes after
            ' this first command.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Me.Cursor = Cursors.WaitCursor
            ds1 = New DataSet
            st = "select * from Commo  where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)

            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            Dim ds13 As New DataSet
            Dim t As Integer = adp.Fill(ds13, "cha")
            Dim i12 As Integer
            Dim locati As String = ""
            Dim commodity As String = cnam.Text
            Dim openQty As Double = 0
            For i12 = 0 To t - 1
                locati = locati & ds13.Tables("cha").Rows(i12).Item(0).ToString & ", "
                openQty = openQty + Val(ds13.Tables("cha").Rows(i12).Item(2).ToString)
            Next
            'For Opening Data   
            st = "Insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & 0 & ",?,'Opening Balance',?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat)
            cmd.Parameters.AddWithValue("?", openQty)
            cmd.Parameters.AddWithValue("?", locati)
            cmd.ExecuteNonQuery()

            'Now to insert purchase data
            st = "select Purchase_Date,Qty,Location from PurchaseItemPost where Commodity=? and cdate(Purchase_Date)>=cdate(?) order by cdate(Purchase_Date)"
            ' The purchase lines are not grouped. Each line is inserted with its quantity in Qty,
            ' "Purchase" in Title and its location in Remark.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", commodity)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            Dim ds3 As New DataSet
            Dim r2 As Integer = adp.Fill(ds3, "cha")
            Dim j As Integer
            Dim iname, purch, AMt1, itemDate, purQty, tranType, loc As String
            For j = 0 To r2 - 1
                itemDate = ds3.Tables("cha").Rows(j).Item(0).ToString
                purQty = ds3.Tables("cha").Rows(j).Item(1).ToString
                loc = ds3.Tables("cha").Rows(j).Item(2).ToString
                tranType = "Purchase"
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?,?," & 0 & "," & 0 & ",?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", itemDate)
                cmd.Parameters.AddWithValue("?", Val(purQty))
                cmd.Parameters.AddWithValue("?", tranType)
                cmd.Parameters.AddWithValue("?", loc)
                cmd.ExecuteNonQuery()
            Next

            'Now to insert issue data
            st = "select Issue_Date,Qty,Location from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?) order by cdate(Issue_Date)"

            ' Each issue line is inserted with its quantity in Amount, "Issue" in Title and its
            ' location in Remark.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", commodity)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)

            Dim ds31 As New DataSet
            Dim r21 As Integer = adp.Fill(ds31, "cha")
            Dim j1 As Integer
            Dim iname1, purch1, issQty, itemDate1 As String
            For j1 = 0 To r21 - 1
                itemDate1 = ds31.Tables("cha").Rows(j1).Item(0).ToString
                issQty = ds31.Tables("cha").Rows(j1).Item(1).ToString
                loc = ds31.Tables("cha").Rows(j1).Item(2).ToString
                tranType = "Issue"
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & ",?," & 0 & ",?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", itemDate1)
                cmd.Parameters.AddWithValue("?", Val(issQty))
                cmd.Parameters.AddWithValue("?", tranType)
                cmd.Parameters.AddWithValue("?", loc)
                cmd.ExecuteNonQuery()
            Next

            ' Unlike the summary, Title and Remark are kept, so the report shows each row's type
            ' and location. No database work follows the call, so the connection closed by
            ' copyPrint is not reopened.
            copyPrint()
            Type = "summ"
            stPrint = "select * from RateAmtTemp"
            Dim r1 As New RepotPRINT
            r1.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
