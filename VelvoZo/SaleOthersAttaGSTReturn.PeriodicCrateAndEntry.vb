' Manages crate returns from buyers and builds two crate-balance reports, all through OleDb
' queries on the shared connection cn. The return-entry handlers write a return header to
' SaleMasterRetu and its lines to SaleItemRetu, and they refresh the grid through showItem.
' Button6 fills Issue_ItemTemp with one balance row per buyer, using calopen to move an opening
' balance up to the period start. Button7 rebuilds PurchaseTemp as a running ledger for one party.
' Every handler shares and overwrites the class-level st, cmd, adp, ds1 and r, and the handlers
' that open cn close it again in Finally.
Imports System.Data.OleDb
Partial Public Class SaleOthersAttaGSTReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the per-buyer crate summary for the dp1 to dp2 period: opening balance, crates
    ''' despatched, crates returned and closing balance, written to Issue_ItemTemp and then shown
    ''' grouped.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ds1 = New DataSet
        dg1.DataSource = ds1
        Try
            ' Issue_ItemTemp is emptied first, so the grouped read at the end only sees rows from
            ' this run.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select  ii.*, mm.Return_Date, mm.Vehicle, mm.DriverName  from SaleMasterRetu mm, SaleItemRetu ii where mm.ReturnID=ii.ReturnID and Buyer='" & bNam.Text & "' and cdate(Return_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  order by ii.ReturnID"
            ' Buyers are taken from SaleItemRetu and SaleMaster, so a buyer with despatches but no
            ' return rows still gets a line in this report.
            st = "select Buyer from SaleItemRetu union select Buyer from SaleMaster order by 1"
            Dim da As Integer

            ' The union removes duplicate names, so each buyer is processed once even when it
            ' appears in both tables.
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim i1 As Integer = adp.Fill(ds, "cha")

            ' With no buyers the handler exits here, and Finally still closes cn.
            If i1 = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If
            Dim sd As String
            sd = ""
            For da = 0 To i1 - 1
                Dim ss As String
                ss = ds.Tables("cha").Rows(da).Item(0).ToString

                Dim bal As Integer
                Dim nbq = 0
                Dim pq As Integer
                Dim rq As Integer
                Dim bqty As Integer
                bal = 0
                nbq = 0
                pq = 0
                rq = 0
                ' The per-buyer totals are reset on every pass, so one buyer's figures never carry
                ' into the next buyer's row.
                sd = ""

                Dim i As Integer
                ' The Ledger row for the buyer supplies the stored opening balance from column 18
                ' and the date it applies to from column 7, both read by position.
                st = "select * from Ledger where Lname=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", ss)
                ds1 = New DataSet
                i = adp.Fill(ds1, "cha")
                If i <> 0 Then
                    ' The Integer conversion throws if column 18 is blank or not numeric, and the
                    ' outer Catch then reports it as "Opening Balance not set."
                    bal = ds1.Tables("cha").Rows(0).Item(18).ToString
                    sd = ds1.Tables("cha").Rows(0).Item(7).ToString
                End If
                ' When the stored opening date is not the same text as the period start, calopen
                ' adds all earlier movements to the opening. A buyer with no Ledger row keeps sd
                ' blank, so its opening starts at 0 and is still passed through calopen.
                If sd <> dp1.Text Then
                    bal = calopen(bal, ss)
                End If
                Dim iq As Integer
                ' A SUM with no matching rows still returns one row holding Null, so the check
                ' below sees an empty string and nbq stays 0.
                st = "select sum(Crate) from SaleItem where Invoice in(select Invoice from SaleMaster where Buyer=? and cdate(Invoice_Date) between cdate(?) and cdate(?))"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", ss)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ds1 = New DataSet
                iq = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    nbq = ds1.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' Extra crates recorded on the invoice header count as despatched, so they are
                ' added to the item crate total.
                st = "select sum(ExtraCrate) from SaleMaster where Buyer=? and cdate(Invoice_Date) between cdate(?) and cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", ss)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ds1 = New DataSet
                adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    nbq = nbq + Val(ds1.Tables("cha").Rows(0).Item(0).ToString)
                End If

                Dim ir As Integer
                ' Here the buyer filter is on the return line itself, and the date filter is on
                ' the return header.
                st = "select sum(RecCrate) from SaleItemRetu where Buyer=? and ReturnID in(select ReturnID from SaleMasterRetu where cdate(Return_Date) between cdate(?) and cdate(?))"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", ss)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ds1 = New DataSet
                ir = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    rq = ds1.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' Crates on product sale returns are added to rq, so they count as returns
                ' together with SaleItemRetu's received crates.
                st = "select sum(Crate) from SaleItemProRetu where SaleReturnNo in(select SaleReturnNo from SaleMasterProRetu where Buyer=? and cdate(Return_Date) between cdate(?) and cdate(?))"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", ss)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ds1 = New DataSet
                adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    rq = rq + ds1.Tables("cha").Rows(0).Item(0).ToString
                End If
                ' pq is never set above 0, so this is opening + despatched - returned; for example
                ' 25 + 40 - 15 = 50.
                bqty = bal + nbq + pq - rq
                ' If a buyer's insert fails, the exception is swallowed here, so the loop carries
                ' on with the next buyer.
                Try
                    ' The row is built with the buyer as its only parameter, and the quantities
                    ' are written in as numeric literals.
                    st = "insert into Issue_ItemTemp values(0,?,'',''," & nbq & "," & pq & ",0," & rq & ",0,0,0," & bqty & "," & bal & ",'')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", ss)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                End Try

            Next
            ' The temp rows are summed per Commodity column and sorted by it, so several rows
            ' under the same value fold into one line of the report.
            st = "select Commodity, sum(NewIssueQty) as Opening, sum(PurchaseQty) as Despatch, sum(IssueQty) as Return, sum(BalanceQty) as Balance from Issue_ItemTemp  group by Commodity order by 1"

            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            i1 = adp.Fill(ds, "cha")

            If i1 = 0 Then

            End If
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 300
            ' co shows the number of summary lines.
            co.Text = i1

        Catch ex As Exception
            ' Every failure in the report ends here, and Finally closes cn and resets the cursor.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Returns bal plus every crate despatched to buy before dp1, minus every crate returned before
    ''' dp1, using the same four sources as Button6. For example 10 + (25 + 5) - (12 + 3) = 25.
    ''' </summary>
    Function calopen(ByVal bal As Integer, ByVal buy As String) As Integer
        ' The function returns 0 if a query throws, because the Catch only shows the message.
        calopen = 0
        Try
            Dim nbq As Integer = 0
            Dim pq As Integer = 0
            Dim rq As Integer = 0
            Dim irp As Integer = 0

            ' Only the period start bounds these sums, with no lower date, so the whole history
            ' before dp1 is counted.
            st = "select sum(Crate) from SaleItem where Invoice in(select Invoice from SaleMaster where Buyer=? and cdate(Invoice_Date)<cdate(?))"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", buy)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            ds1 = New DataSet
            Dim iq As Integer
            iq = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                nbq = ds1.Tables("cha").Rows(0).Item(0).ToString
            End If

            st = "select sum(ExtraCrate) from SaleMaster where Buyer=? and cdate(Invoice_Date) < cdate(?)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", buy)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            ds1 = New DataSet
            adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                nbq = nbq + Val(ds1.Tables("cha").Rows(0).Item(0).ToString)
            End If

            st = "select sum(RecCrate) from SaleItemRetu where Buyer=? and ReturnID in(select ReturnID from SaleMasterRetu where cdate(Return_Date) < cdate(?))"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", buy)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            ds1 = New DataSet
            Dim irr As Integer
            irr = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                rq = ds1.Tables("cha").Rows(0).Item(0).ToString
            End If

            st = "select sum(Crate) from SaleItemProRetu where SaleReturnNo in(select SaleReturnNo from SaleMasterProRetu where Buyer=? and cdate(Return_Date) < cdate(?))"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", buy)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            ds1 = New DataSet
            adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                rq = rq + ds1.Tables("cha").Rows(0).Item(0).ToString
            End If

            ' pq and irp stay 0, so only bal, nbq and rq affect the result.
            calopen = bal + nbq + pq + irp - rq

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Builds a running crate ledger for the party in bNam and shows the dp1 to dp2 slice of it.
    ''' Cumulative despatch, cumulative return and balance are worked out over the party's whole
    ''' history.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If bNam.Text = "" Or bNam.Text = "NA" Then
            MsgBox("Empty Party Name.")
            Exit Sub
        End If
        Dim consolidatedLedgerDataSet As New DataSet

        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim rght As Integer
            ' PurchaseTemp is cleared before it is rebuilt for this one party.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim tc0 As Integer
            st = "select * from Ledger where Lname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            Dim ds7 As New DataSet
            Dim i2 As Integer
            i2 = adp.Fill(ds7, "cha")
            Dim stDat As String = ""
            Dim ty As String = ""
            tc0 = 0
            ' Without a Ledger row the opening stays 0, and startDat keeps whatever value it held
            ' before.
            If i2 <> 0 Then
                tc0 = Val(ds7.Tables("cha").Rows(0).Item(18).ToString)
                startDat = ds7.Tables("cha").Rows(0).Item(7).ToString
            End If
            ' The opening balance goes in as the first receipt-side row, dated by the ledger start
            ' date, and ty is still an empty string here.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_Desc, Rece_RefNo, Unit, Rece_Qty)  values(?,'Due Opening Balance','',?," & tc0 & ")"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat)
            cmd.Parameters.AddWithValue("?", ty)
            cmd.ExecuteNonQuery()
            ' Each invoice gives one receipt row, totalled per invoice and HSN code, with the HSN
            ' stored in Unit.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty)  select Invoice_Date, 'Inv.No-'&m.Invoice, Buyer, VNo, HSN, sum(Crate)  from SaleMaster m, SaleItem i where m.Invoice=i.Invoice and Buyer=? group by Invoice_Date, Buyer, VNo, HSN, m.Invoice  order by cdate(Invoice_Date),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.ExecuteNonQuery()

            ' Extra crates give a second receipt row per invoice, and the buyer name is stored in
            ' Unit.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty)  select Invoice_Date, 'Inv.No-'&m.Invoice, Buyer, VNo, Buyer, sum(ExtraCrate)  from SaleMaster m where Buyer=? group by Invoice_Date, Buyer, VNo, m.Invoice  order by cdate(Invoice_Date),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.ExecuteNonQuery()

            ' Returns go on the issue side: one row per ReturnID, totalling RecCrate.
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty)  select Return_Date, 'Ret.No-'&m.ReturnID, Buyer, VNo, Buyer, sum(RecCrate)  from SaleMasterRetu m, SaleItemRetu i where m.ReturnID=i.ReturnID and Buyer=? group by Return_Date, Buyer, VNo, m.ReturnID  order by cdate(Return_Date),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.ExecuteNonQuery()

            ' Product sale returns also go on the issue side, one row per SaleReturnNo.
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty)  select Return_Date, 'Sale Ret.No-'&m.SaleReturnNo, Buyer, VNo, Buyer, sum(Crate)  from SaleMasterProRetu m, SaleItemProRetu i where m.SaleReturnNo=i.SaleReturnNo and Buyer=? group by Return_Date, Buyer, VNo, m.SaleReturnNo  order by cdate(Return_Date),6"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.ExecuteNonQuery()

            ' Rows are read back in date order, and SLNO breaks ties on the same date.
            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds15 As New DataSet
            rght = adp.Fill(ds15, "cha")

            ' The upper bound is rght, so the array has rght + 1 slots, and only 0 to rght - 1 are
            ' filled.
            Dim l1(rght) As ledg2
            For i As Integer = 0 To rght - 1
                l1(i) = New ledg2
                l1(i).fd0 = ds15.Tables("cha").Rows(i).Item(0).ToString
                l1(i).fd1 = ds15.Tables("cha").Rows(i).Item(1).ToString
                l1(i).fd2 = ds15.Tables("cha").Rows(i).Item(2).ToString
                l1(i).fd3 = ds15.Tables("cha").Rows(i).Item(3).ToString
                l1(i).fd4 = ds15.Tables("cha").Rows(i).Item(4).ToString
                ' Val turns a blank quantity into 0 before the whole-number format is applied, so
                ' the running totals below always start from a number.
                l1(i).fd5 = Format(Val(ds15.Tables("cha").Rows(i).Item(5).ToString), "0")
                l1(i).fd6 = ds15.Tables("cha").Rows(i).Item(6).ToString
                l1(i).fd7 = ds15.Tables("cha").Rows(i).Item(7).ToString
                l1(i).fd8 = ds15.Tables("cha").Rows(i).Item(8).ToString
                l1(i).fd9 = ds15.Tables("cha").Rows(i).Item(9).ToString
                l1(i).fd10 = Format(Val(ds15.Tables("cha").Rows(i).Item(10).ToString), "0")
                l1(i).fd11 = ds15.Tables("cha").Rows(i).Item(11).ToString
                l1(i).fd12 = ds15.Tables("cha").Rows(i).Item(12).ToString
                l1(i).fd13 = ds15.Tables("cha").Rows(i).Item(13).ToString
            Next
            ' Each row's cumulative despatch (fd6) and cumulative return (fd11) is the previous
            ' row's value plus its own quantity, and the first row is seeded from its own stored
            ' value. With an opening of 10, a despatch of 20 and a return of 5, balances run 10,
            ' 30, 25.
            For j As Integer = 0 To rght - 1
                If j = 0 Then
                    l1(j).fd6 = l1(j).fd6 + l1(j).fd5
                Else
                    l1(j).fd6 = l1(j - 1).fd6 + l1(j).fd5
                End If
                If j = 0 Then
                    l1(j).fd11 = l1(j).fd11 + l1(j).fd10
                Else
                    l1(j).fd11 = l1(j - 1).fd11 + l1(j).fd10
                End If
                l1(j).fd12 = l1(j).fd6 - l1(j).fd11
            Next
            ' The table is emptied and refilled in sorted order with the computed totals, so the
            ' stored rows keep the sequence the totals were worked out in.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For j As Integer = 0 To rght - 1
                ' The text fields go in as parameters in column order, and the numeric fields are
                ' written in as literals.
                st = "INSERT INTO PurchaseTemp " & "VALUES(?,?,?,?,?," & l1(j).fd5 & "," & l1(j).fd6 & ",?,?,?," & l1(j).fd10 & "," & l1(j).fd11 & "," & l1(j).fd12 & "," & l1(j).fd13 & ",'')"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", l1(j).fd0)
                cmd.Parameters.AddWithValue("?", l1(j).fd1)
                cmd.Parameters.AddWithValue("?", l1(j).fd2)
                cmd.Parameters.AddWithValue("?", l1(j).fd3)
                cmd.Parameters.AddWithValue("?", l1(j).fd4)
                cmd.Parameters.AddWithValue("?", l1(j).fd7)
                cmd.Parameters.AddWithValue("?", l1(j).fd8)
                cmd.Parameters.AddWithValue("?", l1(j).fd9)
                cmd.ExecuteNonQuery()
            Next
            ' Every row is stamped with the party name in Note1, and r receives the count of rows
            ' changed.
            st = "Update PurchaseTemp set Note1=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            r = cmd.ExecuteNonQuery()

            st = "select * from PurchaseTemp where cdate(SDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(SDate),SLNO"
            ' The date filter is applied only here, after the totals are computed, so the first
            ' row shown already carries the balance from all earlier entries.
            st = "select SDate, Rece_No as InvNo, Rece_Desc as Party, Rece_Qty as DespatchQty, Cum_Rece_Qty as Cum_Despatch, Iss_No as ReturnNo, Issue_Qty as ReturnQty, Cum_Issue_Qty as Cum_Return, Balance_Qty  from PurchaseTemp where cdate(SDate) between cdate(?) and cdate(?) order by cdate(SDate),SLNO"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim ds As New DataSet
            Dim i1 As Integer
            i1 = adp.Fill(ds, "cha")
            ' With nothing in the date range the handler exits without rebinding, so dg1 keeps its
            ' previous contents.
            If i1 = 0 Then
                MsgBox("No Data Present for the Product.")
                Exit Sub
            End If
            dg1.DataSource = ds
            dg1.DataMember = "cha"

            dg1.Columns(0).Width = 80
            co.Text = i1

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Binds dg1 to the rows of ddd (? values from v) and totals SaleItemRetu's received crates
    ''' (4), PC (6) and amount (8).
    ''' </summary>
    Sub showItem(ByVal ddd As String, ByVal ParamArray v() As Object)
        Try
            ' The placeholders are OleDb positional markers, so the values in v must come in the
            ' same order as the "?" marks in ddd.
            st = ddd
            adp = New OleDbDataAdapter(st, cn)
            For Each x In v
                adp.SelectCommand.Parameters.AddWithValue("?", x)
            Next
            ' dsDepo is a class-level field, so the last loaded item set stays available after
            ' this call.
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim tc, tp, ta As Double
            For Each dr As DataRow In dsDepo.Tables("cha").Rows
                ' Columns are read by position, and Val turns a blank or non-numeric cell into 0.
                ' In bsave_1's column order, positions 4, 6 and 8 are crt, pc and amt.
                tc += Val(dr(4).ToString) : tp += Val(dr(6).ToString) : ta += Val(dr(8).ToString)
            Next
            Tcrt.Text = tc : Tpc.Text = tp : Tamt.Text = Format(ta, "0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a new return header, which needs both a return number and a vehicle.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        If cNo.Text = "" Or tno.Text = "" Then MsgBox(" Empty Return/Vehicle.") : Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The values go in by position: return ID, date, vehicle, driver, and vno converted to
            ' a number. cNo_SelectedIndexChanged reads them back in the same order.
            cmd = New OleDbCommand("INSERT INTO SaleMasterRetu VALUES(?,?,?,?,?)", cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.Parameters.AddWithValue("?", dNam.Text)
            cmd.Parameters.AddWithValue("?", Val(vno.Text))
            cmd.ExecuteNonQuery()
            ' After a successful save the item panel is shown and the save button is hidden, so
            ' the same view cannot insert the header a second time.
            pur_gb1.Visible = True
            saveMaster.Visible = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Rewrites the date, vehicle and driver of the return chosen in cNo, and leaves the
            ' stored vno unchanged.
            cmd = New OleDbCommand("update SaleMasterRetu set Return_Date=?,Vehicle=?,DriverName=? where ReturnID=?", cn)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.Parameters.AddWithValue("?", dNam.Text)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully  Updated.")
        Catch ex As Exception
            ' Any failure, including a lost connection, shows only this short message with no
            ' exception text.
            MsgBox("Wrond Data Input.")
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        ' init runs before the lookup, so the form is reset even when the return code turns out to
        ' be invalid.
        init()
        Try
            adp = New OleDbDataAdapter("select * from SaleMasterRetu where ReturnID=?", cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            Dim ds As New DataSet
            If adp.Fill(ds, "cha") = 0 Then MsgBox(" Invalid Return Code.") : Exit Sub
            ' Header columns 1 to 4 map to date, vehicle, driver and vno, the same order
            ' saveMaster writes.
            cdat.Text = ds.Tables("cha").Rows(0)(1).ToString
            tno.Text = ds.Tables("cha").Rows(0)(2).ToString
            dNam.Text = ds.Tables("cha").Rows(0)(3).ToString
            vno.Text = ds.Tables("cha").Rows(0)(4).ToString
            ' The return's lines are loaded into dg1 along with their crate, PC and amount totals.
            showItem("select * from SaleItemRetu where ReturnID=?", cNo.Text)
            pur_gb1.Visible = True
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        End Try
    End Sub

    Private Sub bsave_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsave_1.Click
        If cNo.Text = "" Or bNam.Text = "" Then MsgBox(" Empty Return/Party Name.") : Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' SaleItemRetu takes twelve positional values. They come from the controls below in
            ' this exact order, all as text, with the return number first.
            cmd = New OleDbCommand("INSERT INTO SaleItemRetu VALUES(?,?,?,?,?,?,?,?,?,?,?,?)", cn)
            ' dg1_CellDoubleClick fills the same controls, minus cNo, from cells 1 to 11, so both
            ' lists must keep the same order.
            For Each c As Control In New Control() {cNo, bNam, bAdd, bMob, crt, comm, pc, rat, amt, stat, action, crem}
                cmd.Parameters.AddWithValue("?", c.Text)
            Next
            cmd.ExecuteNonQuery()
            showItem("select * from SaleItemRetu where ReturnID=?", cNo.Text)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub delete_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete_item.Click
        If MsgBox("Confirm Deletion of " & bNam.Text & " " & comm.Text & " ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Every line in this return that matches both the party and the commodity is removed,
            ' including repeats of the same pair.
            cmd = New OleDbCommand("delete from SaleItemRetu where ReturnID=? and Buyer=? and Commodity=?", cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.Parameters.AddWithValue("?", comm.Text)
            cmd.ExecuteNonQuery()
            showItem("select * from SaleItemRetu where ReturnID=?", cNo.Text)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If cNo.Text = "" Then MsgBox(" Empty Return.") : Exit Sub
        If MsgBox(" Confirm Delete ? Return and its Items will be deleted.", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Items are deleted before the header, and both use the same return number.
            For Each s In {"delete from SaleItemRetu where ReturnID=?", "delete from SaleMasterRetu where ReturnID=?"}
                cmd = New OleDbCommand(s, cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.ExecuteNonQuery()
            Next
            MsgBox(" Successfully Deleted.")
            ' After deletion, new_inv_Click is called with the same sender and arguments.
            new_inv_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Refills the item fields from SaleItemRetu cells 1 to 11.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' A header click gives RowIndex -1, and the grid's last row is also refused.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            Dim i As Integer = 1
            For Each c As Control In New Control() {bNam, bAdd, bMob, crt, comm, pc, rat, amt, stat, action, crem}
                ' A cell whose Value is Nothing makes ToString throw, and the Catch reports it.
                c.Text = dg1.Rows(e.RowIndex).Cells(i).Value.ToString : i += 1
            Next
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        End Try
    End Sub

    Private Sub comm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.SelectedIndexChanged
        ' No connection is opened here. The data adapter opens cn for the Fill and closes it again
        ' when it started out closed.
        adp = New OleDbDataAdapter("select * from Commo where Commodity=?", cn)
        adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
        ds1 = New DataSet
        If adp.Fill(ds1, "cha") = 0 Then MsgBox("Invalid Product. Create New Commo..") : Exit Sub
        ' Commo columns 1, 4 and 10 supply the rate, HSN and MRP by position.
        rat.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
        hsn.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
        mrp.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
    End Sub

    Private Sub dNam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNam.Click

    End Sub

    Private Sub dNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNam.SelectedIndexChanged
        adp = New OleDbDataAdapter("select * from Ledger where Lname=?", cn)
        adp.SelectCommand.Parameters.AddWithValue("?", dNam.Text)
        ds1 = New DataSet
        If adp.Fill(ds1, "cha") = 0 Then dMob.Text = "" : Exit Sub
        ' The mobile number comes from Ledger column 12, and an unknown name clears it.
        dMob.Text = ds1.Tables("cha").Rows(0).Item(12).ToString
    End Sub

    ''' <summary>
    ''' Lists the vehicle ledgers, reloaded on each click.
    ''' </summary>
    Private Sub tno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.Click
        adp = New OleDbDataAdapter("select * from Ledger  where  HeadType='Vehicle' order by ucase(Lname)", cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' The list is cleared before it is refilled from column 1, so repeated clicks do not add
        ' duplicates.
        tno.Items.Clear()
        For i As Integer = 0 To r - 1
            tno.Items.Add(ds1.Tables("cha").Rows(i).Item(1).ToString)
        Next
    End Sub

    Private Sub tno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.SelectedIndexChanged

    End Sub

    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        ' The move happens only when the current return is past the first entry. A value not in
        ' the list gives -1, so nothing changes.
        Dim id As Integer = cNo.Items.IndexOf(cNo.Text)
        If id > 0 Then cNo.Text = cNo.Items(id - 1)
    End Sub

    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        Dim id As Integer = cNo.Items.IndexOf(cNo.Text)
        ' A value not in the list gives an id of -1, so this step jumps to the first entry.
        If cNo.Items.Count <> 0 And id < cNo.Items.Count - 1 Then cNo.Text = cNo.Items(id + 1)
    End Sub
End Class
