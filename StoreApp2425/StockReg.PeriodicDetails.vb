' Builds a stock register for each commodity and site over the date range in dp1 and dp2, and
' shows it in dg1. It empties Issue_ItemTemp, then works through every commodity in CommoLocation
' except five named ones, and through each of that commodity's named sites. For each site it first
' computes a balance from movements dated before dp1, then adds the movements inside the range,
' and inserts one row holding the totals, the closing balance and a valuation. The all-zero rows
' are then deleted, the table is read back into the grid, and a pink totals row is appended. The
' form-level fields cn, cmd, adp, st, ds1 and r are shared and overwritten step by step, and cn is
' closed when the method ends.
Imports System.Data.OleDb
Namespace Global.StoreApp2425

Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One click rebuilds the whole report from scratch. All the work sits inside one Try whose
    ''' Finally closes cn and restores the cursor, so the early Exit Sub paths also clean up.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Binding the grid to a new empty DataSet clears the previous report while the slow
        ' rebuild runs. ds1 is later reused as scratch space for queries, but the grid stays bound
        ' to this empty set until the final rebinding.
        ds1 = New DataSet()
        dg1.DataSource = ds1
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The connection is opened only when it is closed, because opening an open
            ' OleDbConnection throws. The Finally closes it whatever happens.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Issue_ItemTemp holds the report rows, so it is emptied first to keep rows from an
            ' earlier run out of this one.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select  distinct Commodity from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rcount As Integer
            ' Fill returns the number of rows loaded. With no commodities the method shows a
            ' message and leaves.
            rcount = adp.Fill(ds, "cha")
            If rcount = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If
            Dim i, cou As Integer
            Dim commodity As String
            Dim unit As String
            Dim s1, s5, s7, s3, s4, s8, s6, shortage As Double
            Dim bal As Double
            Dim ds2 As DataSet
            For i = 0 To rcount - 1
                ' These totals are reset for each commodity. s4 and s6 are only ever set to zero
                ' in this method, so they add nothing to bal and go into their columns as 0.
                s7 = 0
                s4 = 0
                s6 = 0
                bal = 0
                s8 = 0
                s1 = 0
                s5 = 0
                shortage = 0
                commodity = ds.Tables("cha").Rows(i).Item(0).ToString
                unit = ""
                ' These five commodities are skipped entirely, and no rows are written for them.
                If commodity = "SKIM MILK" Or commodity = "LOOSE KHOA" Or commodity = "LOOSE GHEE" Or commodity = "LOOSE PANEER" Or commodity = "LOOSE CHHANA" Then Continue For
                ' Sites with an empty name are excluded. A commodity with no named site gives cou
                ' = 0, the site loop does not run, and nothing is inserted for it.
                st = "select  distinct SiteName from CommoLocation where Commodity=? and SiteName<>''"
                adp = New OleDbDataAdapter(st, cn)
                ' OleDb binds ? placeholders by position, not by name. The AddWithValue calls must
                ' therefore follow the order of the placeholders in the SQL.
                adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                ds2 = New DataSet
                cou = adp.Fill(ds2, "cha")

                For c As Integer = 0 To cou - 1
                    Dim location As String
                    location = ds2.Tables("cha").Rows(c).Item(0).ToString
                    ' First pass: the balance as at the day before dp1. If it fails, the error is
                    ' shown and this site is skipped.
                    Try
                        ' The per-site totals are reset here. s7 is not reset, but the aggregate
                        ' query below always returns one row, so s7 is overwritten for each site.
                        s1 = 0
                        s3 = 0
                        s5 = 0
                        s8 = 0
                        shortage = 0
                        ' A Sum aggregate returns a single row even when nothing matches, with a
                        ' NULL value. Val of its empty text gives 0, so a site with no stored
                        ' opening starts from 0.
                        st = "select Sum(OpeningQty) from CommoLocation where Commodity=? and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        Dim ds12 As New DataSet
                        Dim co As Integer
                        co = adp.Fill(ds12, "cha")
                        If co <> 0 Then
                            s7 = Val(ds12.Tables("cha").Rows(0).Item(0).ToString)
                        End If
                        ' This counts purchases dated strictly before dp1. The range pass uses
                        ' BETWEEN, which is inclusive, so a purchase dated exactly dp1 is counted
                        ' in the range and not here, and nothing is counted twice. dp1.Text goes
                        ' in as text, and Access's CDate parses it, so the result depends on the
                        ' date format.
                        st = "select Sum(Qty) from PurchaseItem  where Commodity=? and PurchaseId in(select PurchaseId from PurchaseMaster where cdate(Purchase_Date) < cdate(?)) and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        ds1 = New DataSet
                        Dim Co1 As Integer
                        Co1 = adp.Fill(ds1, "cha")

                        ' Over no matching rows the sum is NULL, which reads as an empty string,
                        ' so s1 keeps 0. The string-to-Double assignment relies on implicit
                        ' conversion.
                        If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            s1 = ds1.Tables("cha").Rows(0).Item(0).ToString
                        End If

                        st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and ReturnId in(select ReturnId from PurchaseMasterRetu where cdate(Return_Date) < cdate(?)) and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        Dim ds8 As New DataSet
                        Dim col8 As Integer
                        col8 = adp.Fill(ds8, "cha")

                        If ds8.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            s5 = ds8.Tables("cha").Rows(0).Item(0).ToString
                        End If

                        ' Processing quantities are deducted only at the sites NA, FACTORY or an
                        ' empty name. At any other site s8 stays 0, even when this query finds
                        ' rows.
                        st = "select Sum(Qty) from ProcessItem  where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate(?)) and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        Dim ds3x As New DataSet
                        Dim co8 As Integer
                        co8 = adp.Fill(ds3x, "cha")

                        If ds3x.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            If location = "NA" Or location = "FACTORY" Or location = "" Then
                                s8 = ds3x.Tables("cha").Rows(0).Item(0).ToString
                            End If
                        End If

                        st = "select Sum(Qty) from ProcessItemOther  where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate(?)) and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        Dim ds3xx As New DataSet
                        Dim co3xx As Integer
                        co3xx = adp.Fill(ds3xx, "cha")

                        If ds3xx.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            If location = "NA" Or location = "FACTORY" Or location = "" Then
                                ' The += makes the ProcessItemOther quantities add to the
                                ' ProcessItem quantities already in s8.
                                s8 += Val(ds3xx.Tables("cha").Rows(0).Item(0).ToString)
                            End If
                        End If

                        ' Here SiteName comes before the date in the SQL, so location is bound
                        ' before dp1.Text to match the placeholder order.
                        st = "select Sum(Qty) from MilkCollectReturn  where Commodity=? and SiteName=? and cdate(TransferDate) < cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        Dim ds5 As New DataSet
                        Dim co5 As Integer
                        co5 = adp.Fill(ds5, "cha")

                        ' s3 collects MilkCollectReturn and then MilkCollectExpiry through the +=
                        ' below, and both enter bal with a plus sign.
                        If ds5.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            s3 = ds5.Tables("cha").Rows(0).Item(0).ToString
                        End If

                        st = "select Sum(Qty) from MilkCollectExpiry  where Commodity=? and SiteName=? and cdate(TransferDate) < cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        Dim ds1x As New DataSet
                        Dim col1x As Integer
                        col1x = adp.Fill(ds1x, "cha")

                        If ds1x.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            s3 += ds1x.Tables("cha").Rows(0).Item(0).ToString
                        End If

                        ' Shortages are matched on FromSite rather than SiteName.
                        st = "select Sum(Qty) from ShortageItem  where Commodity=? and ID in(select ID from ShortageMaster where cdate(tDate) < cdate(?)) and FromSite=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        Dim ds3x1 As New DataSet
                        Dim co9 As Integer
                        co9 = adp.Fill(ds3x1, "cha")

                        If ds3x1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            shortage = (ds3x1.Tables("cha").Rows(0).Item(0).ToString)
                        End If

                        ' Format rounds to three decimals and returns text, which is converted
                        ' back to Double. For example, s7=100, s1=20, s3=5, s5=2, s8=30 and
                        ' shortage=1.25 give bal = 100+20+5-2-30-1.25 = 91.75.
                        bal = Format(s7 + s1 + s3 + s4 - s5 - s8 - s6 - shortage, "0.000")
                    Catch ex As Exception
                        MsgBox(ex.ToString)
                        ' Continue For here moves to the next site of the inner loop. The failed
                        ' site gets no row in Issue_ItemTemp.
                        Continue For
                    End Try

                    Try
                        ' The pre-range balance becomes the opening of the range. It must be
                        ' copied before bal and the other totals are reset.
                        s7 = bal
                        s1 = 0
                        s3 = 0
                        s4 = 0
                        s5 = 0
                        s8 = 0
                        s6 = 0
                        shortage = 0
                        bal = 0

                        ' BETWEEN includes both dp1 and dp2, so movements on either end date count
                        ' in the range.
                        st = "select Sum(Qty) from PurchaseItem  where Commodity=? and PurchaseId in(select PurchaseId from PurchaseMaster where cdate(Purchase_Date) between cdate(?) and cdate(?)) and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        ds1 = New DataSet
                        Dim Co1x As Integer
                        Co1x = adp.Fill(ds1, "cha")

                        If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            s1 = ds1.Tables("cha").Rows(0).Item(0).ToString
                        End If

                        st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and ReturnId in(select ReturnId from PurchaseMasterRetu where cdate(Return_Date) between cdate(?) and cdate(?)) and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        Dim ds8x As New DataSet
                        Dim col8x As Integer
                        col8x = adp.Fill(ds8x, "cha")

                        If ds8x.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            s5 = ds8x.Tables("cha").Rows(0).Item(0).ToString
                        End If

                        ' The same site rule as in the first pass applies: process quantities are
                        ' deducted only at NA, FACTORY or an empty site name.
                        st = "select Sum(Qty) from ProcessItem  where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?)) and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        Dim ds3x2 As New DataSet
                        Dim co8x As Integer
                        co8x = adp.Fill(ds3x2, "cha")

                        If ds3x2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            If location = "NA" Or location = "FACTORY" Or location = "" Then
                                s8 = ds3x2.Tables("cha").Rows(0).Item(0).ToString
                            End If

                        End If

                        st = "select Sum(Qty) from ProcessItemOther  where Commodity=? and ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?)) and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        Dim ds3x22 As New DataSet
                        Dim co3x22 As Integer
                        co3x22 = adp.Fill(ds3x22, "cha")

                        If ds3x22.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            If location = "NA" Or location = "FACTORY" Or location = "" Then
                                s8 += Val(ds3x22.Tables("cha").Rows(0).Item(0).ToString)
                            End If
                        End If

                        ' As in the first pass, location precedes the two dates here because
                        ' SiteName=? comes first in this SQL.
                        st = "select Sum(Qty) from MilkCollectReturn  where Commodity=? and SiteName=? and cdate(TransferDate) between cdate(?) and cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        Dim ds5x As New DataSet
                        Dim co5x As Integer
                        co5x = adp.Fill(ds5x, "cha")

                        If ds5x.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            s3 = ds5x.Tables("cha").Rows(0).Item(0).ToString
                        End If

                        st = "select Sum(Qty) from MilkCollectExpiry  where Commodity=? and SiteName=? and cdate(TransferDate) between cdate(?) and cdate(?)"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        Dim ds1xx As New DataSet
                        Dim col1xx As Integer
                        col1xx = adp.Fill(ds1xx, "cha")

                        If ds1xx.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            s3 += ds1xx.Tables("cha").Rows(0).Item(0).ToString
                        End If

                        ' Range shortages are also taken from FromSite.
                        st = "select Sum(Qty) from ShortageItem  where Commodity=? and ID in(select ID from ShortageMaster where cdate(tDate) between cdate(?) and cdate(?)) and FromSite=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                        adp.SelectCommand.Parameters.AddWithValue("?", location)
                        Dim ds3x2x As New DataSet
                        Dim co9x As Integer
                        co9x = adp.Fill(ds3x2x, "cha")

                        If ds3x2x.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            shortage = (ds3x2x.Tables("cha").Rows(0).Item(0).ToString)
                        End If

                        ' Each range total is rounded to three decimals before the closing balance
                        ' is formed. For example, an opening s7=91.75 with s1=10, s8=15.5 and
                        ' everything else 0 gives bal = 91.75+10-15.5 = 86.25.
                        s1 = Format(s1, "0.000")
                        s3 = Format(s3, "0.000")
                        s4 = Format(s4, "0.000")
                        s5 = Format(s5, "0.000")
                        s8 = Format(s8, "0.000")
                        s6 = Format(s6, "0.000")
                        shortage = Format(shortage, "0.000")
                        bal = Format(s7 + s1 + s3 + s4 - s5 - s8 - s6 - shortage, "0.000")
                    Catch ex As Exception
                        ' After this message the method does not skip the site. The rate lookup
                        ' and the insert still run with the totals reached before the failure; for
                        ' instance bal stays 0 if the failure came before it was computed.
                        MsgBox(ex.ToString)
                    End Try

                    Dim rate1 As Double = 0
                    ' The rate is the plain average of every Rate for the commodity in
                    ' PurchaseItem, across all sites and dates and not weighted by quantity. An
                    ' empty result leads to the fallback below.
                    st = "select avg(Rate) from PurchaseItem  where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                    Dim ds1x1 As New DataSet
                    Dim co1x1 As Integer
                    co1x1 = adp.Fill(ds1x1, "cha")

                    If ds1x1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                        rate1 = ds1x1.Tables("cha").Rows(0).Item(0).ToString
                    Else
                        ' The fallback rate comes from CommoNot, using its first row. With no row
                        ' there, rate1 stays 0 and the valuation is 0.
                        st = "select Rate from CommoNot where Commodity=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                        ds1 = New DataSet
                        r = adp.Fill(ds1, "cha")
                        If r <> 0 Then
                            rate1 = ds1.Tables("cha").Rows(0).Item(0).ToString
                        End If
                    End If
                    ' rate1 now becomes the stock value: the rate times the closing balance,
                    ' rounded to two decimals. For example, 40 × 86.25 = 3450.00. A negative
                    ' balance gives a negative value.
                    rate1 = Format(rate1 * bal, "0.00")

                    ' The first non-empty Unit recorded for the commodity is used. With none, unit
                    ' stays the empty string set at the start of the commodity.
                    st = "select  Unit from CommoLocation where Commodity=? and Unit<>''"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", commodity)
                    ds1 = New DataSet
                    r = adp.Fill(ds1, "cha")
                    If r <> 0 Then
                        unit = ds1.Tables("cha").Rows(0).Item(0).ToString
                    End If
                    ' VALUES is positional, so this order must match the column order of
                    ' Issue_ItemTemp. The three ? are bound to commodity, unit and location, in
                    ' that order, just below. The numeric totals are concatenated through SqlNum,
                    ' and rate1 is wrapped in quotes so it goes in as text.
                    st = "insert into Issue_ItemTemp values(0,?,?,?," & SqlNum(s1) & "," & SqlNum(s3) & "," & SqlNum(s4) & "," & SqlNum(s8) & "," & SqlNum(s5) & "," & SqlNum(s6) & "," & SqlNum(shortage) & "," & SqlNum(bal) & "," & SqlNum(s7) & ",'" & SqlNum(rate1) & "')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", commodity)
                    cmd.Parameters.AddWithValue("?", unit)
                    cmd.Parameters.AddWithValue("?", location)
                    cmd.ExecuteNonQuery()
                Next
            Next i
            ' A site row is kept if any one of these four columns is non-zero.
            st = "delete from  Issue_ItemTemp where NewIssueQty=0 and PurchaseQty=0 and IssueQty=0 and BalanceQty=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select GRNno,Commodity,Unit,Location,ReceiveQty,IssueQty,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            st = "select Commodity,Unit,Location,NewIssueQty as Opening, PurchaseQty,Transfer_In,IssueQty,PurchaseReturn,Transfer_Out,DamageQty as Shortage,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            st = "select Commodity, Unit,Unit, sum(NewIssueQty) as Opening, sum(PurchaseQty) as Purchase, sum(Transfer_In) as TransferIn, sum(IssueQty) as Issue, sum(PurchaseReturn) as Purchase_Return, sum(Transfer_Out) as TransferOut, sum(DamageQty) as Shortage, format(sum(BalanceQty),'#0.0##') as Balance,  format(sum(val(Comments)),'#0.00') as Valuation  from Issue_ItemTemp  group by Commodity,Unit,Unit order by 1"
            ' Each report row is one commodity-site row, sorted by its first column (Commodity).
            ' TransferIn adds Transfer_In and IssueReturn. Balance comes back as formatted text,
            ' and Valuation is Comments read through val and formatted to two decimals.
            st = "select Commodity, Unit, Location as SiteName, (NewIssueQty) as Opening, (PurchaseQty) as Purchase, (Transfer_In+IssueReturn) as TransferIn, (IssueQty) as Issue, (PurchaseReturn) as Purchase_Return, (Transfer_Out) as TransferOut, (DamageQty) as Shortage, format((BalanceQty),'#0.0##') as Balance,  format((val(Comments)),'#0.00') as Valuation  from Issue_ItemTemp  order by 1"

            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            rcount = adp.Fill(ds, "cha")
            ' With no rows left after the clean-up, the method shows stPrint and leaves. The
            ' Finally still closes cn.
            If rcount = 0 Then
                MsgBox(stPrint)
                Exit Sub
            End If
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            ' The widths are set by position, so they assume the column order of the select above;
            ' changing that select shifts them. Freezing column 3 also freezes the columns to its
            ' left, so columns 0 to 3 stay in view when the grid scrolls sideways.
            dg1.Columns(0).Width = 370
            dg1.Columns(1).Width = 40
            dg1.Columns(2).Width = 200
            dg1.Columns(3).Frozen = True
            dg1.Columns(3).Width = 80
            dg1.Columns(4).Width = 80
            dg1.Columns(5).Width = 80
            dg1.Columns(6).Width = 80
            dg1.Columns(7).Width = 100
            ' The count is taken before the totals row is added, so it counts data rows only.
            co2.Text = "No.of Record Found:" & CStr(rcount)

            Dim totalRow As DataGridViewRow
            Dim stotqty1, kount As Double
            Dim indx As Integer

            ' An added row is used for the totals. Its label goes in column 0, and its cells
            ' from column 2 onward are overwritten.
            ds.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' Count - 2 steps past the grid's trailing new-row line to reach the row just added.
            ' Without that line showing, this index would land on the last data row instead.
            indx = dg1.Rows.Count - 2
            totalRow = dg1.Rows(indx)
            stotqty1 = 0
            kount = 0

            ' The label goes in column 0, the Commodity column, which the summing loop below never
            ' touches.
            totalRow.Cells(0).Value = "  TOTAL ="
            totalRow.DefaultCellStyle.BackColor = Color.LightPink
            totalRow.DefaultCellStyle.Font = New Font("Tahoma", 9)
            Dim col As Integer

            For col = 2 To dg1.ColumnCount - 1
                stotqty1 = 0
                ' The rows scanned include the empty totals row itself, whose empty cells are
                ' skipped. Any cell whose Value is Nothing makes ToString throw, and the empty
                ' Catch skips that cell.
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(col).Value.ToString <> "" Then
                            ' Val reads the leading number of the text, so "86.25" gives 86.25 and
                            ' text that does not start with a number gives 0.
                            stotqty1 += Val(dg1.Rows(p).Cells(col).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' Each total is written as text rounded to two decimals. For example, Balance
                ' cells "91.75" and "86.25" give "178.00".
                totalRow.Cells(col).Value = Format(stotqty1, "0.00")
            Next col

        Catch ex As Exception
            ' Any failure not caught by the inner Try blocks ends up here, and it shows the same
            ' "Opening Balance not set." prefix whatever the cause.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            ' The Finally runs on every path, including both Exit Sub returns, so the connection
            ' is closed and the wait cursor is cleared.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub
End Class
End Namespace
