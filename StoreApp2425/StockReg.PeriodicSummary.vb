' Builds a per-commodity stock summary for the period between the two date pickers and shows it in
' the grid with a totals row. A button handler passes a query that lists commodities. summPeriod
' empties the Issue_ItemTemp work table and, for each commodity, computes the balance carried up
' to the start date, then the period's movements and closing balance, values it at an average
' rate, and inserts one row. The filled work table is then read back and bound to the grid, and a
' pink totals row is appended and summed. The connection, command, adapter and query text are
' form-level fields that each step overwrites, so the connection is opened once and closed in the
' final block.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ss must be a select whose first column is the commodity name, because only column 0 of each
    ''' row is read. The temp table is emptied before any row is read, so an early exit leaves it
    ''' empty.
    ''' </summary>
    Sub summPeriod(ByVal ss As String)
        Dim cht As DataSet
        ' A fresh empty data set is bound first, so the grid shows nothing while the work runs or
        ' if the method exits early.
        ds1 = New DataSet
        dg1.DataSource = ds1
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The connection is opened only if it is closed. The Finally block closes it on every
            ' path, including the Exit Sub exits inside this Try.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Issue_ItemTemp is a work table rebuilt on each run, so all earlier rows are removed
            ' before any are inserted.
            st = "delete from  Issue_ItemTemp" : cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            st = ss
            ' An empty commodity list shows a message and stops here without filling the grid.
            adp = New OleDbDataAdapter(st, cn) : cht = New DataSet : Dim rr As Integer = adp.Fill(cht, "cha") : If rr = 0 Then MsgBox("No Stock Present for the Item.") : Exit Sub
            For k As Integer = 0 To rr - 1
                ' Every movement total starts at zero for each commodity. transferIn and
                ' transferOut are never given a query result below, so they stay zero in every
                ' balance.
                Dim openStock, transferIn, transferOut, bal, issc, puc, purrc, shortage, issuretC As Double : openStock = 0 : transferIn = 0 : transferOut = 0 : bal = 0 : issc = 0 : puc = 0 : purrc = 0 : shortage = 0 : issuretC = 0 : Dim ko As Integer
                Dim com, Loc, un As String : com = cht.Tables("cha").Rows(k).Item(0).ToString()
                ' Loc stays empty for the whole loop, so every Loc test below passes and process
                ' quantities are always counted.
                Loc = "" : un = ""
                ' These five commodities take the empty branch. No balance is computed and no temp
                ' row is written for them, so they never appear in the summary.
                If com = "SKIM MILK" Or com = "LOOSE KHOA" Or com = "LOOSE GHEE" Or com = "LOOSE PANEER" Or com = "LOOSE CHHANA" Then

                Else
                    Try   ''' opening balance calculation
                        ' A Sum query returns one row even when nothing matches, so ko is not
                        ' zero. The cell is then DBNull, whose ToString is empty, and Val of empty
                        ' gives 0.
                        st = "select Sum(OpeningQty) from CommoLocation where Commodity=?" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : Dim dss11 As New DataSet : ko = adp.Fill(dss11, "cha")
                        If ko <> 0 Then openStock = Val(dss11.Tables("cha").Rows(0).Item(0).ToString())

                        ' Purchases strictly before the start date add to the carried balance.
                        ' cdate parses the picker text inside the database engine, so that text
                        ' must be in a format the engine reads as a date.
                        st = "select Sum(Qty) from PurchaseItem  where Commodity=? and PurchaseId in(select PurchaseId from PurchaseMaster where cdate(Purchase_Date) < cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : ds1 = New DataSet : Dim purc1 As Integer = adp.Fill(ds1, "cha")
                        ' Sum over no rows gives DBNull, hence the empty-string test. The string
                        ' is turned into a Double by implicit conversion.
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then puc = ds1.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and ReturnId in(select ReturnId from PurchaseMasterRetu where cdate(Return_Date) < cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : Dim ds2 As New DataSet : Dim urc As Integer = adp.Fill(ds2, "cha")
                        If ds2.Tables("cha").Rows(0).Item(0).ToString() <> "" Then purrc = ds2.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from ProcessItem  where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : Dim ds3 As New DataSet : Dim urc1 As Integer = adp.Fill(ds3, "cha")
                        ' Process usage counts as stock going out. The nested If assigns only when
                        ' the location is NA, FACTORY or empty.
                        If ds3.Tables("cha").Rows(0).Item(0).ToString() <> "" Then If Loc = "NA" Or Loc = "FACTORY" Or Loc = "" Then issc = ds3.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from ProcessItemOther  where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : Dim ds4 As New DataSet : Dim urc2 As Integer = adp.Fill(ds4, "cha")
                        ' ProcessItemOther usage is added to the same outgoing total, so issc
                        ' holds both kinds of process consumption.
                        If ds4.Tables("cha").Rows(0).Item(0).ToString() <> "" Then If Loc = "NA" Or Loc = "FACTORY" Or Loc = "" Then issc += Val(ds4.Tables("cha").Rows(0).Item(0).ToString())

                        st = "select Sum(Qty) from MilkCollectReturn  where Commodity=? and cdate(TransferDate) < cdate(?)" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : Dim ds5 As New DataSet : Dim urc4 As Integer = adp.Fill(ds5, "cha")
                        ' Milk collection returns, and expiries from the next query, both bring
                        ' stock back in and are summed into issuretC.
                        If ds5.Tables("cha").Rows(0).Item(0).ToString() <> "" Then issuretC = ds5.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from MilkCollectExpiry  where Commodity=? and cdate(TransferDate) < cdate(?)" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : Dim ds5ab As New DataSet : Dim urc4ab As Integer = adp.Fill(ds5ab, "cha")
                        If ds5ab.Tables("cha").Rows(0).Item(0).ToString() <> "" Then issuretC += ds5ab.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from ShortageItem  where Commodity=? and ID in(select ID from ShortageMaster where cdate(tDate) < cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : Dim dss12 As New DataSet : Dim urc5 As Integer = adp.Fill(dss12, "cha")
                        If dss12.Tables("cha").Rows(0).Item(0).ToString() <> "" Then shortage = dss12.Tables("cha").Rows(0).Item(0).ToString()

                        ' The balance before the period is inflows minus outflows, rounded to
                        ' three decimals by formatting and converting back. For example, opening
                        ' 10, purchases 5, returns in 1, purchase returns 2, process 3 and
                        ' shortage 0.5 give 10.500.
                        bal = Format((openStock + puc + issuretC + transferIn - purrc - issc - transferOut - shortage), "0.000")
                    Catch ex As Exception : MsgBox(ex.ToString()) : Exit Sub
                    End Try
                    ' A failure in the carry-forward stage ends the whole method. A failure in
                    ' this period stage is only reported, and the commodity row is still written
                    ' with whatever totals were reached.
                    Try
                        ' The carried balance becomes the period's opening stock, and every
                        ' movement total is cleared so the period queries start from zero.
                        openStock = bal : puc = 0 : issuretC = 0 : transferIn = 0 : purrc = 0 : issc = 0 : transferOut = 0 : shortage = 0 : bal = 0
                        ' The period queries repeat the carry-forward ones with Between, which
                        ' includes both the start and end dates. Dates before dp1 were counted
                        ' above, so no movement falls in both stages.
                        st = "select Sum(Qty) from PurchaseItem  where Commodity=? and PurchaseId in(select PurchaseId from PurchaseMaster where cdate(Purchase_Date) between cdate(?) and cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : adp.SelectCommand.Parameters.AddWithValue("@d2", dp2.Text) : ds1 = New DataSet : Dim purc2 As Integer = adp.Fill(ds1, "cha")
                        If ds1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then puc = ds1.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and ReturnId in(select ReturnId from PurchaseMasterRetu where cdate(Return_Date) between cdate(?) and cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : adp.SelectCommand.Parameters.AddWithValue("@d2", dp2.Text) : Dim dst2 As New DataSet : Dim urc2t As Integer = adp.Fill(dst2, "cha")
                        If dst2.Tables("cha").Rows(0).Item(0).ToString() <> "" Then purrc = dst2.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from ProcessItem  where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : adp.SelectCommand.Parameters.AddWithValue("@d2", dp2.Text) : Dim ds3t As New DataSet : Dim urc1t As Integer = adp.Fill(ds3t, "cha")
                        If ds3t.Tables("cha").Rows(0).Item(0).ToString() <> "" Then If Loc = "NA" Or Loc = "FACTORY" Or Loc = "" Then issc = ds3t.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from ProcessItemOther  where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : adp.SelectCommand.Parameters.AddWithValue("@d2", dp2.Text) : Dim ds4t As New DataSet : Dim urc2t1 As Integer = adp.Fill(ds4t, "cha")
                        If ds4t.Tables("cha").Rows(0).Item(0).ToString() <> "" Then If Loc = "NA" Or Loc = "FACTORY" Or Loc = "" Then issc += Val(ds4t.Tables("cha").Rows(0).Item(0).ToString())

                        st = "select Sum(Qty) from MilkCollectReturn  where Commodity=? and cdate(TransferDate) between cdate(?) and cdate(?)" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : adp.SelectCommand.Parameters.AddWithValue("@d2", dp2.Text) : Dim dst5t As New DataSet : Dim urc4t As Integer = adp.Fill(dst5t, "cha")
                        If dst5t.Tables("cha").Rows(0).Item(0).ToString() <> "" Then issuretC = dst5t.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from MilkCollectExpiry  where Commodity=? and cdate(TransferDate) between cdate(?) and cdate(?)" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : adp.SelectCommand.Parameters.AddWithValue("@d2", dp2.Text) : Dim dst5tab As New DataSet : Dim urc4tab As Integer = adp.Fill(dst5tab, "cha")
                        If dst5tab.Tables("cha").Rows(0).Item(0).ToString() <> "" Then issuretC += dst5tab.Tables("cha").Rows(0).Item(0).ToString()

                        st = "select Sum(Qty) from ShortageItem  where Commodity=? and ID in(select ID from ShortageMaster where cdate(tDate) between cdate(?) and cdate(?))" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text) : adp.SelectCommand.Parameters.AddWithValue("@d2", dp2.Text) : Dim dss12t As New DataSet : Dim urc5t As Integer = adp.Fill(dss12t, "cha")
                        If dss12t.Tables("cha").Rows(0).Item(0).ToString() <> "" Then shortage = dss12t.Tables("cha").Rows(0).Item(0).ToString()

                        ' Each total is rounded to three decimals before the closing balance is
                        ' computed, so the stored columns and the balance agree. Continuing the
                        ' example, opening 10.5 with period purchases 4 and process 1.25 closes at
                        ' 13.250.
                        puc = Format((puc), "0.000") : issuretC = Format((issuretC), "0.000") : transferIn = Format((transferIn), "0.000") : purrc = Format((purrc), "0.000") : issc = Format((issc), "0.000") : transferOut = Format((transferOut), "0.000") : shortage = Format((shortage), "0.000") : bal = Format((openStock + puc + issuretC + transferIn - purrc - issc - transferOut - shortage), "0.000")
                    Catch ex As Exception : MsgBox(ex.ToString())
                    End Try

                    Dim price As Double : price = 0
                    ' The unit price is the average Rate over all purchase lines of the commodity,
                    ' regardless of the period.
                    st = "select avg(Rate) from PurchaseItem  where Commodity=?" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : Dim ds11 As New DataSet : Dim dd1 As Integer = adp.Fill(ds11, "cha")
                    If ds11.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        price = ds11.Tables("cha").Rows(0).Item(0).ToString()
                    Else
                        ' With no purchase history the rate comes from the first CommoNot row for
                        ' the commodity. If there is none, price stays 0 and the valuation is 0.
                        st = "select Rate from CommoNot where Commodity=?" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : ds1 = New DataSet : r = adp.Fill(ds1, "cha")
                        If r <> 0 Then price = ds1.Tables("cha").Rows(0).Item(0).ToString()
                    End If

                    ' price now holds the stock value, the closing balance times the rate rounded
                    ' to two decimals; 13.25 at 40.00 gives 530.00.
                    price = Format((price * bal), "0.00")
                    ' The unit is taken from the first CommoLocation row with a non-empty Unit. If
                    ' there is none, un stays empty.
                    st = "select  Unit from CommoLocation where Commodity=? and Unit<>''" : adp = New OleDbDataAdapter(st, cn) : adp.SelectCommand.Parameters.AddWithValue("@com", com) : ds1 = New DataSet : r = adp.Fill(ds1, "cha")
                    If r <> 0 Then un = ds1.Tables("cha").Rows(0).Item(0).ToString()

                    ' The ? placeholders are bound by position, not by the @ names, so the order
                    ' of the AddWithValue calls below must follow the column order of
                    ' Issue_ItemTemp after the leading 0.
                    st = "insert into Issue_ItemTemp values(0,?,?,?,?,?,?,?,?,?,?,?,?,?)" : cmd = New OleDbCommand(st, cn)
                    ' The value is passed as text through CStr, while the quantities go in as
                    ' Double.
                    cmd.Parameters.AddWithValue("@com", com) : cmd.Parameters.AddWithValue("@un", un) : cmd.Parameters.AddWithValue("@loc", Loc) : cmd.Parameters.AddWithValue("@puc", puc) : cmd.Parameters.AddWithValue("@issuretc", issuretC) : cmd.Parameters.AddWithValue("@purc", transferIn) : cmd.Parameters.AddWithValue("@issc", issc) : cmd.Parameters.AddWithValue("@purrc", purrc) : cmd.Parameters.AddWithValue("@prcsc", transferOut) : cmd.Parameters.AddWithValue("@exp", shortage) : cmd.Parameters.AddWithValue("@bal", bal) : cmd.Parameters.AddWithValue("@open", openStock) : cmd.Parameters.AddWithValue("@price", CStr(price))
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' Rows with zero in all four of these columns are dropped, so commodities with no
            ' opening, purchase, issue or balance do not appear.
            st = "delete from  Issue_ItemTemp where NewIssueQty=0 and PurchaseQty=0 and IssueQty=0 and BalanceQty=0" : cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            st = "select GRNno,Commodity,Unit,Location,ReceiveQty,IssueQty,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            st = "select Commodity,Unit,Location,NewIssueQty as Opening, PurchaseQty,Transfer_In,IssueQty,PurchaseReturn,Transfer_Out,DamageQty as Shortage,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            st = "select Commodity, Unit,Unit, sum(NewIssueQty) as Opening, sum(PurchaseQty) as Purchase, sum(Transfer_In) as TransferIn, sum(IssueQty) as Issue, sum(PurchaseReturn) as Purchase_Return, sum(Transfer_Out) as TransferOut, sum(DamageQty) as Shortage, format(sum(BalanceQty),'#0.0##') as Balance,  format(sum(val(Comments)),'#0.00') as Valuation  from Issue_ItemTemp  group by Commodity,Unit,Unit order by 1"
            ' This assignment is the query read back. It gives one grid row per temp row, adds
            ' Transfer_In and IssueReturn together as TransferIn, shows the balance with up to
            ' three decimals and shows the valuation with two via val(Comments).
            st = "select Commodity, Unit, (NewIssueQty) as Opening, (PurchaseQty) as Purchase, (Transfer_In+IssueReturn) as TransferIn, (IssueQty) as Issue, (PurchaseReturn) as Purchase_Return, (Transfer_Out) as TransferOut, (DamageQty) as Shortage, format((BalanceQty),'#0.0##') as Balance,  format((val(Comments)),'#0.00') as Valuation  from Issue_ItemTemp  order by 1"

            ' An empty result ends the method before binding, and the grid keeps the empty data
            ' set bound at the start.
            adp = New OleDbDataAdapter(st, cn) : cht = New DataSet : rr = adp.Fill(cht, "cha") : If rr = 0 Then MsgBox(stPrint) : Exit Sub
            dg1.DataSource = cht : dg1.DataMember = "cha"

            dg1.Columns(0).Width = 300
            dg1.Columns(1).Width = 60
            dg1.Columns(2).Width = 100
            ' Freezing column 3 keeps it and all columns to its left in view when the grid scrolls
            ' sideways.
            dg1.Columns(3).Frozen = True
            dg1.Columns(3).Width = 80
            dg1.Columns(4).Width = 80
            dg1.Columns(5).Width = 80
            dg1.Columns(6).Width = 80
            dg1.Columns(7).Width = 100

            ' The count is taken before the totals row is added, so it counts only commodity rows.
            co2.Text = "No.of Record Found:" & rr

            ' The totals are written into a row added for them.
            cht.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' The -2 relies on the grid showing its new-row line last. With 5 commodity rows plus
            ' the totals row plus that line, Count is 7 and the totals row is at index 5.
            Dim rowt As Integer : rowt = dg1.Rows.Count - 2
            Dim row As DataGridViewRow : row = dg1.Rows(rowt) : Dim bot, tot As Double : bot = 0 : tot = 0
            ' The label goes in column 0, and column 1 holds the unit, which is why summing starts
            ' at column 2.
            row.Cells(0).Value = "  TOTAL =" : row.DefaultCellStyle.BackColor = Color.LightPink : row.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Columns from index 2 (Opening) to the last are summed, and Commodity and Unit are
            ' skipped.
            For j As Integer = 2 To dg1.ColumnCount - 1
                bot = 0
                ' The loop also visits the totals row, whose cells are still empty and add
                ' nothing. It also visits the new-row line, whose null values make ToString throw,
                ' and the empty Catch skips those cells.
                For p = 0 To dg1.RowCount - 1
                    Try
                        ' Val reads the leading number of the text, so the formatted Balance and
                        ' Valuation strings sum as numbers.
                        If dg1.Rows(p).Cells(j).Value.ToString <> "" Then bot += Val(dg1.Rows(p).Cells(j).Value.ToString())
                    Catch ex5 As Exception
                    End Try
                Next
                ' Each total is written as text with two decimals into the bound totals row.
                row.Cells(j).Value = Format(bot, "0.00")
            Next

        Catch exp As Exception : MsgBox("Opening Balance not set." & exp.ToString())
        Finally
            ' The connection is closed and the cursor restored whether the run finished, exited
            ' early or failed.
            cn.Close() : Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each commodity in CommoLocation is summarized once, because distinct leaves one row per
    ''' commodity name.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        st = "select  distinct Commodity from CommoLocation"
        summPeriod(st)

    End Sub

End Class
End Namespace
