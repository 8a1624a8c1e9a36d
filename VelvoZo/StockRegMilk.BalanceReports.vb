' Builds stock-balance reports for the commodity typed in cnam by filling the shared RateAmtTemp
' table, then setting [Type] and stPrint and opening RepotPRINT. The summary and detail handlers
' share the same start. Each clears the table and writes an opening row dated at the commodity's
' start date, whose Rate holds the summed opening quantity. Each then adds purchases into Qty and
' issues into Amount. Both then call copyPrint, which sorts the rows by date, turns Rate into a
' running balance and rewrites the table. balALL_Click instead writes one valuation row per
' commodity and unit. All of them work through the shared connection cn and the shared st, cmd,
' adp, ds1 and r, and copyPrint closes cn before it returns.
Imports System.IO
Imports System.Data.OleDb
Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Summary report with one row per date: purchases and issues of the same day are merged into a
    ''' single row before copyPrint computes the balance.
    ''' </summary>
    Private Sub balSumm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles balSumm.Click

        Try
            Me.Cursor = Cursors.WaitCursor


            Dim cnt, i, j, k, po, cc, kn, bio, vmqty As Integer
            Dim f, f1, f2 As String
            Dim ds, ds2 As DataSet
            Dim openQty As Double

            Dim newFile As System.IO.StreamWriter
            Dim nam As String
            Dim fd As String
            Dim fd1 As String
            Dim fd2 As String
            Dim dayPur As Integer
            Dim itemDate As String
            Dim issQty As String
            Dim qty As String
            Dim tra As Integer
            Dim unn As Integer
            cnt = 0

            ' cn may be left closed by an earlier report, because every method here closes it in
            ' Finally.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            ' The table is emptied first so rows from a previous report cannot mix into this one.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds1 = New DataSet
            st = "select * from CommoLocation  where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            r = adp.Fill(ds1, "cha")
            ' With no CommoLocation row there is no start date, so the report stops here; Finally
            ' still closes cn and resets the cursor.
            If r = 0 Then
                MsgBox("Opening Data Not Present.")
                Return
            Else
                ' Column 3 of the first location row gives the start date; every later query
                ' counts only movements on or after it.
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If

            ' The same rows are read again into ds2 to total the opening quantities and collect
            ' the location names.
            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            ds2 = New DataSet
            po = adp.Fill(ds2, "cha")
            Dim lct As String, commodity As String, opbala As Double
            lct = ""
            commodity = cnam.Text
            openQty = 0
            ' Opening quantities of all locations are added up, and location names are joined with
            ' ", " after each. Example: rows with 40 and 60 give openQty = 100. Val gives 0 for text
            ' that does not start with a number.
            For i = 0 To po - 1
                lct = lct + ds2.Tables("cha").Rows(i).Item(0).ToString + ", "
                openQty = openQty + Val(ds2.Tables("cha").Rows(i).Item(2).ToString)
            Next
            ' The opening row puts the date in iName and the opening quantity in Rate. copyPrint
            ' uses that Rate as the starting balance, because it is the first row after sorting.
            st = "Insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & 0 & ",?,'" & "Opening Balance" & "',?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat)
            cmd.Parameters.AddWithValue("?", openQty)
            cmd.Parameters.AddWithValue("?", lct)
            cmd.ExecuteNonQuery()

            '****************PURCHASE**************

            st = "select Purchase_Date,sum(Qty) from PurchaseItemPost where Commodity='" & commodity & "' and Location='" & lct & "' and cdate(Purchase_Date)>=cdate('" & startDat & "') and cdate(Purchase_Date)<=cdate('" & dp.Text & "') group by Purchase_Date"
            ' Purchases since the start date are summed per date, so each date gives one quantity.
            st = "select Purchase_Date,sum(Qty) from PurchaseItemPost where Commodity=? and cdate(Purchase_Date)>=cdate(?) group by Purchase_Date order by cdate(Purchase_Date)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", commodity)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            For i = 0 To r - 1
                itemDate = ds.Tables("cha").Rows(i).Item(0).ToString
                issQty = 0
                qty = ds.Tables("cha").Rows(i).Item(1).ToString
                fd = 0
                fd1 = 0
                st = "Update RateAmtTemp set Qty=Qty+? where  iName=?"
                'if iname already exists adding the qty to existing it else inserting a new record
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", qty)
                cmd.Parameters.AddWithValue("?", itemDate)
                ' vmqty is the number of rows updated. A purchase dated on the start date matches
                ' the opening row and is added to its Qty instead of making a new row.
                vmqty = cmd.ExecuteNonQuery()
                If vmqty = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?,?," & 0 & "," & 0 & ",'" & "" & "','" & "" & "')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", itemDate)
                    cmd.Parameters.AddWithValue("?", qty)
                    cmd.ExecuteNonQuery()
                End If

            Next

            '************************ISSUE***************
            st = "select Issue_Date,sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?) group by Issue_Date order by cdate(Issue_Date)"
            ' Issues since the start date are summed per date, in the same way as purchases.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", commodity)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            For i = 0 To r - 1
                fd2 = ds.Tables("cha").Rows(i).Item(0).ToString
                itemDate = 0
                issQty = 0
                issQty = ds.Tables("cha").Rows(i).Item(1).ToString
                ' issQty holds the issued quantity here. Issues go into Amount, so a date with both
                ' purchases and issues ends up as one row.
                st = "Update RateAmtTemp set Amount=Amount+? where  iName=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", issQty)
                cmd.Parameters.AddWithValue("?", fd2)
                ' bio of zero means no purchase row exists for this date, so an issues-only row
                ' with Qty 0 is inserted.
                bio = cmd.ExecuteNonQuery()
                If bio = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & ",?," & 0 & ",'" & "" & "','" & "" & "')"

                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", fd2)
                    cmd.Parameters.AddWithValue("?", issQty)
                    cmd.ExecuteNonQuery()
                End If
            Next

            ' copyPrint closes cn in its Finally block, so the connection must be reopened before
            ' the next update.
            copyPrint()
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' After the balances are computed, the labels are blanked. The summary therefore drops
            ' the "Opening Balance" title and the location list from the first row.
            st = "update RateAmtTemp set Title='',Remark=''"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            ' [Type] and stPrint are set before RepotPRINT is created, so they are in place when
            ' the report form opens.
            [Type] = "summ"

            stPrint = "select * from RateAmtTemp"
            Dim obj As New RepotPRINT
            obj.Show()


        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' This also runs after the early Return when opening data is missing.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Turns the Rate column of RateAmtTemp into a running balance. It reads the rows in date
    ''' order, with Qty as the tie-breaker, rewrites them in that order, and stamps the same header
    ''' text on every row. It expects the opening row to sort first.
    ''' </summary>
    Public Sub copyPrint()
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim kk() As NewStock
            Dim i As Integer
            ' kk is used from index 1; index 0 is never filled. ReDim Preserve grows the array by
            ' one slot for each row read.
            ReDim kk(1)

            ds1 = New DataSet
            st = "select iName,Qty,Amount,Rate,Title,Remark from RateAmtTemp order by cdate(iName) ,Qty"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            ' Row i - 1 of the table goes into kk(i), which keeps the 1-based indexing.
            For i = 1 To r

                ReDim Preserve kk(i)
                kk(i) = New NewStock
                kk(i).dat = ds1.Tables("cha").Rows(i - 1).Item(0).ToString
                kk(i).pur = ds1.Tables("cha").Rows(i - 1).Item(1).ToString
                kk(i).iss = ds1.Tables("cha").Rows(i - 1).Item(2).ToString
                kk(i).bal = ds1.Tables("cha").Rows(i - 1).Item(3).ToString
                kk(i).des = ds1.Tables("cha").Rows(i - 1).Item(4).ToString
                kk(i).loc = ds1.Tables("cha").Rows(i - 1).Item(5).ToString
            Next
            ' The first row starts from its own Rate, which is the opening quantity, and each
            ' later row starts from the previous result. Example: opening Rate 100 gives 100; then
            ' a day with Qty 30 and Amount 10 gives 100 + 30 - 10 = 120.
            For i = 1 To r
                If i = 1 Then
                    kk(i).bal = kk(i).bal + kk(i).pur - kk(i).iss
                Else
                    kk(i).bal = kk(i - 1).bal + kk(i).pur - kk(i).iss
                End If
            Next
            ' All rows are deleted and inserted again, so the table's stored order and its Rate
            ' values match the sorted, computed list. With zero rows read, the table simply stays
            ' empty.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For i = 1 To r
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?,?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", kk(i).dat)
                cmd.Parameters.AddWithValue("?", kk(i).pur)
                cmd.Parameters.AddWithValue("?", kk(i).iss)
                cmd.Parameters.AddWithValue("?", kk(i).bal)
                cmd.Parameters.AddWithValue("?", kk(i).des)
                cmd.Parameters.AddWithValue("?", kk(i).loc)
                cmd.ExecuteNonQuery()
            Next
            ' Every row gets the same Note1 and FromDate: the commodity joined with uni1, and the
            ' dp1 to dp2 range.
            st = "update RateAmtTemp set Note1=?,FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text & " in " & uni1.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' cn is closed here even when the caller still needs it, which is why balSumm_Click
            ' reopens it afterwards.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Detail report with one row per purchase or issue transaction. Each row keeps its Title
    ''' (Purchase or Issue) and its location in Remark, so the running balance shows every movement.
    ''' </summary>
    Private Sub balDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles balDetail.Click
        Try
            ' An empty commodity name would match no CommoLocation rows, so it is rejected before
            ' any table is touched.
            If cnam.Text = "" Then
                MsgBox("Empty Item Name.")
                Return
            End If
            Dim cnt, i, j, k, po, cc, kn, bio, vmqty As Integer
            Dim f, f1, f2 As String
            Dim ds, ds2 As DataSet
            Dim openQty As Double

            Dim newFile As System.IO.StreamWriter
            Dim nam As String
            Dim fd As String
            Dim fd1 As String
            Dim fd2 As String
            Dim dayPur As Integer
            Dim qtyPur As String
            Dim Unit As String
            Dim qty As String
            Dim tra As Integer
            Dim unn As Integer
            cnt = 0

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The wait cursor is set after the delete; the Finally block restores it on every
            ' exit.
            Me.Cursor = Cursors.WaitCursor
            ds1 = New DataSet
            st = "select * from CommoLocation  where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Opening Data Not Present.")
                Return
            Else
                ' As in the summary, the start date comes from column 3 of the first location row.
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            End If

            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            ds2 = New DataSet
            po = adp.Fill(ds2, "cha")
            Dim lct As String, commodity As String, opbala As Double
            lct = ""
            commodity = cnam.Text
            openQty = 0
            For i = 0 To po - 1
                lct = lct + ds2.Tables("cha").Rows(i).Item(0).ToString + ", "
                openQty = openQty + Val(ds2.Tables("cha").Rows(i).Item(2).ToString)

            Next
            ' This is the same opening row as in the summary: the opening quantity sits in Rate as
            ' the seed for copyPrint's running balance.
            st = "Insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & 0 & ",?,'" & "Opening Balance" & "',?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat)
            cmd.Parameters.AddWithValue("?", openQty)
            cmd.Parameters.AddWithValue("?", lct)
            cmd.ExecuteNonQuery()

            '****************PURCHASE**************

            st = "select Purchase_Date,Qty,Location from PurchaseItemPost where Commodity=? and cdate(Purchase_Date)>=cdate(?) order by cdate(Purchase_Date)"
            ' Purchase rows are not grouped here: each transaction since the start date is read
            ' with its own location.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", commodity)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            For i = 0 To r - 1
                ' qtyPur holds the purchase date and Unit holds the quantity; both are written as
                ' they stand into iName and Qty.
                qtyPur = ds.Tables("cha").Rows(i).Item(0).ToString
                Unit = ds.Tables("cha").Rows(i).Item(1).ToString
                lct = ds.Tables("cha").Rows(i).Item(2).ToString
                ' Title marks the row as a purchase, and Remark takes the purchase's own location
                ' in place of the opening list.
                fd = "Purchase"
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?,?," & 0 & "," & 0 & ",?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", qtyPur)
                cmd.Parameters.AddWithValue("?", Unit)
                cmd.Parameters.AddWithValue("?", fd)
                cmd.Parameters.AddWithValue("?", lct)
                cmd.ExecuteNonQuery()
            Next

            '************************ISSUE***************
            st = "select Issue_Date,Qty,Location from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?) order by cdate(Issue_Date)"
            ' Each issue since the start date is read with its date, quantity and location,
            ' without grouping.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", commodity)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            For i = 0 To r - 1

                ' Here fd2 is the issue date, qtyPur the issued quantity and Unit the location.
                ' The quantity goes into Amount so copyPrint subtracts it.
                fd2 = ds.Tables("cha").Rows(i).Item(0).ToString
                qtyPur = ds.Tables("cha").Rows(i).Item(1).ToString
                Unit = ds.Tables("cha").Rows(i).Item(2).ToString
                fd1 = "Issue"
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & ",?," & 0 & ",?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", fd2)
                cmd.Parameters.AddWithValue("?", qtyPur)
                cmd.Parameters.AddWithValue("?", fd1)
                cmd.Parameters.AddWithValue("?", Unit)
                cmd.ExecuteNonQuery()
            Next
            ' copyPrint orders same-day rows by Qty, so issue rows (Qty 0) come before purchase
            ' rows of that day.
            copyPrint()


            [Type] = "summ"

            stPrint = "select * from RateAmtTemp"
            Dim obj As New RepotPRINT
            obj.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Stock valuation across all commodities: one row per commodity and unit, holding closing
    ''' quantity, an averaged rate and the resulting amount.
    ''' </summary>
    Private Sub balALL_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            Me.Cursor = Cursors.WaitCursor

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The Module1 prefix is needed because this method later declares local ds1 and r,
            ' which would otherwise hide the shared members.
            Module1.ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Module1.r = adp.Fill(Module1.ds1, "cha")
            If Module1.r = 0 Then
                MsgBox("Opening Data Not Present.")
                Return
            Else
                ' The start date is taken from the first CommoLocation row returned and is used
                ' for every commodity.
                startDat = Module1.ds1.Tables("cha").Rows(0).Item(3).ToString
            End If

            st = "select distinct Commodity from CommoLocation"
            ' Commodity and Unit are joined with '*' so one distinct list covers each pair; the
            ' loop splits them again.
            st = "select distinct Commodity&'*'&Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds, ds1, ds2, ds3, ds11, ds22, ds33, ds4 As DataSet
            Dim r, r3, i, j, k As Integer
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            Dim lct As String, commodity As String, opbala As Double
            Dim team As String, team1 As String
            Dim rate As Single
            Dim clRate, pur, Pur1, qty, amt, rate1, openqty As Double
            Dim lli As Integer

            For i = 0 To r - 1

                openqty = 0
                pur = 0
                qty = 0
                clRate = 0
                rate1 = 0
                Dim val As String = ds.Tables("cha").Rows(i).Item(0).ToString
                ' The split happens at the first '*'. Example: "Ghee*Kg" gives commodity "Ghee"
                ' and unit "Kg".
                commodity = val.Substring(0, val.IndexOf("*"))
                Dim unit As String = val.Substring(val.IndexOf("*") + 1)

                st = "select sum(OpeningQty) from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                ds1 = New DataSet
                r3 = adp.Fill(ds1, "cha")
                ' A sum always returns one row, and it holds null when nothing matches. The
                ' empty-text check leaves openqty at 0, and clRate is then not looked up.
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    openqty = ds1.Tables("cha").Rows(0).Item(0).ToString

                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                    ds33 = New DataSet
                    Dim ke As Integer = adp.Fill(ds33, "cha")

                    If ke <> 0 Then
                        ' clRate comes from column 1 of the first CommoNot row for the commodity;
                        ' with no row it stays 0.
                        clRate = ds33.Tables("cha").Rows(0).Item(1).ToString
                    End If
                End If

                ' Purchases here come from PurchaseMaster and PurchaseItem, with the average item
                ' rate. Empty sums leave pur and rate1 at 0.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds11 = New DataSet
                Dim vvas As Integer = adp.Fill(ds11, "cha")
                If ds11.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    pur = ds11.Tables("cha").Rows(0).Item(0).ToString
                    rate1 = ds11.Tables("cha").Rows(0).Item(1).ToString
                End If
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds2 = New DataSet
                k = adp.Fill(ds2, "cha")
                If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    qty = ds2.Tables("cha").Rows(0).Item(0).ToString
                End If
                ' pur is reused as the closing quantity: opening plus purchases minus issues, for
                ' example 100 + 50 - 30 = 120.
                pur = openqty + pur - qty
                ' The rate is the mean of the purchase average and clRate, rounded to two places.
                ' Example: 24 and 26 give 25.00, so 120 units give an amount of 3000. With clRate
                ' 0, a purchase average of 24 gives 12.00.
                rate = Format((rate1 + clRate) / 2, "0.00")
                amt = pur * rate
                st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", commodity)
                cmd.Parameters.AddWithValue("?", pur)
                cmd.Parameters.AddWithValue("?", rate)
                cmd.Parameters.AddWithValue("?", amt)
                cmd.Parameters.AddWithValue("?", unit)
                cmd.ExecuteNonQuery()
            Next
            ' Every row gets the same report heading and a range from the start date to dp2.
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            ' The unit kept in Title is appended to each name, so the sorted report lists entries
            ' as name followed by unit.
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            [Type] = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"
            Dim obj As New RepotPRINT
            obj.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
