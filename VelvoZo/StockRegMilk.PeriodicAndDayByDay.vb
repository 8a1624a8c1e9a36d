' Builds milk stock reports for the form. Each report gives litres, quantity, kg fat and kg snf
' for the dates in dp1 and dp2. The per-site register and the all-sites summary both empty the
' shared MilkStockTemp table, refill it and bind it to dg1. The day-by-day report rebuilds
' StockMilkDay and hands it to stockCommNew. In every report, receipts, flush, return, expiry,
' leak, transfers in and ProductionByMilk add to stock, while raw-milk processing and transfers
' out take away. All three handlers share the form's cn, cmd, adp and st fields, open cn only if
' it is closed and close it in Finally, so they can run in any order.
Imports System.Data.OleDb

Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stock register by site, for the God site or for every CommoMilk site when God is blank or
    ''' NA. Each site gets one MilkStockTemp row: the opening before dp1, seven movement groups for
    ''' dp1 to dp2, and the closing. Every group holds litres, quantity, kg fat and kg snf. dg1 then
    ''' shows all the rows, coloured by group, with a totals row added beneath them.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' These are scratch DataSets, and several are reused for different queries. ad3 first
            ' holds transfers in before dp1 and later processing in the period. ad7 and ad9 are
            ' each refilled the same way.
            Dim ad As System.Data.DataSet
            Dim ad1 As System.Data.DataSet
            Dim ad2 As System.Data.DataSet
            Dim ad3 As System.Data.DataSet
            Dim ad4 As System.Data.DataSet
            Dim ad5 As System.Data.DataSet
            Dim ad6 As System.Data.DataSet
            Dim ad7 As System.Data.DataSet
            Dim ad8 As System.Data.DataSet
            Dim ad9 As System.Data.DataSet
            Dim ad10 As System.Data.DataSet
            Me.Cursor = Cursors.WaitCursor
            ' Binding dg1 to an empty DataSet clears the previous report from the grid while the
            ' slow queries run.
            ds1 = New DataSet
            dg1.DataSource = ds1
            ' cn is the connection shared by all handlers. It is opened here only if it is closed,
            ' and the outer Finally closes it again.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' MilkStockTemp is a scratch table shared with Button2. It is emptied first so that
            ' the final select shows only this run's rows.
            st = "delete from  MilkStockTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim pr As Integer
            pr = 0
            ' pr records whether the site query carries a ? placeholder, so the parameter below is
            ' added only when the SQL has one to fill.
            If God.Text = "" Or God.Text = "NA" Then
                st = "select  SiteName from CommoMilk"
            Else
                st = "select  SiteName from CommoMilk where SiteName=?"
                pr = 1
            End If


            Dim c As System.Data.DataSet
            Dim ir1 As Integer
            adp = New OleDb.OleDbDataAdapter(st, cn)
            If pr = 1 Then
                adp.SelectCommand.Parameters.AddWithValue("@SiteName", God.Text)
            End If
            c = New System.Data.DataSet
            ir1 = adp.Fill(c, "cha")
            ' GoTo st1 leaves through the outer Finally, so cn is closed and the cursor restored
            ' even on this early exit.
            If ir1 = 0 Then
                MsgBox("No Stock Present for the Item.")
                GoTo st1
            End If
            Dim siteName As String
            siteName = ""
            Dim rf As Integer

            ' Each site runs in its own Try. If a site fails, a message naming it appears and the
            ' loop moves on to the next site. That site gets no MilkStockTemp row.
            For rf = 0 To ir1 - 1
                Try
                    Dim t2 As Double
                    Dim t3 As Double
                    Dim t4 As Double
                    Dim t5 As Double
                    Dim sr As Integer
                    Dim sr3 As Integer
                    Dim sr7 As Integer
                    Dim sr10 As Integer
                    ' siteName is declared outside the loop and set first here, so the per-site
                    ' Catch below reports the site that was being processed.
                    siteName = c.Tables("cha").Rows(rf).Item(0).ToString()
                    Dim er As Integer
                    Dim er1 As Integer
                    Dim bala1Qty As Double
                    Dim bala1Qtyltr As Double
                    Dim bala1KgFat As Double
                    Dim bala1KgSnf As Double

                    bala1KgFat = 0
                    bala1KgSnf = 0
                    bala1Qty = 0
                    bala1Qtyltr = 0

                    ' The opening starts from the site's CommoMilk row and adds every movement
                    ' dated strictly before dp1. If any query in this block throws, the empty
                    ' Catch skips the sums at the block's end, and the bala1 values stay as read
                    ' from CommoMilk (or 0). The period part below still runs.
                    Try
                        st = "select * from CommoMilk where  SiteName=?"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        ad1 = New System.Data.DataSet
                        Dim ir As Integer
                        ir = adp.Fill(ad1, "cha")
                        If ir <> 0 Then
                            ' Only the first matching CommoMilk row is read, and columns are taken
                            ' by position: 2, 5, 6 and 8 fill quantity, kg fat, kg snf and litres.
                            ' The text is converted to Double implicitly, so a blank cell here
                            ' throws into the empty Catch.
                            bala1Qty = ad1.Tables("cha").Rows(0).Item(2).ToString()
                            bala1KgFat = ad1.Tables("cha").Rows(0).Item(5).ToString()
                            bala1KgSnf = ad1.Tables("cha").Rows(0).Item(6).ToString()
                            bala1Qtyltr = ad1.Tables("cha").Rows(0).Item(8).ToString()
                        End If

                        ' OleDb binds ? parameters by position, not by name, so the names given to
                        ' AddWithValue are ignored. The order of the calls must match the order of
                        ' the ? marks. Both the stored date and dp1.Text pass through Access's
                        ' cdate, so dates are compared, not text.
                        st = "select Sum(StoreQty), Sum(StoreKgFat), Sum(StoreKgSnf), Sum(StoreQtyLtr) from  MilkReceiveItem  where SiteName=? and ReceiveNo in(select ReceiveNo from MilkReceive where cdate(ReceiveDate) < cdate(?))"

                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ad1 = New DataSet
                        er1 = adp.Fill(ad1, "cha")
                        Dim bala2Qty As Double
                        bala2Qty = 0
                        Dim bala2Qtyltr As Double
                        bala2Qtyltr = 0
                        Dim bala2KgFat As Double
                        bala2KgFat = 0
                        Dim bala2KgSnf As Double
                        bala2KgSnf = 0
                        ' A Sum over no matching rows still returns one row, but with null values
                        ' whose ToString is "". This test keeps the totals at 0 rather than
                        ' converting an empty string.
                        If ad1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            bala2Qty = ad1.Tables("cha").Rows(0).Item(0).ToString()
                            bala2KgFat = ad1.Tables("cha").Rows(0).Item(1).ToString()
                            bala2KgSnf = ad1.Tables("cha").Rows(0).Item(2).ToString()
                            bala2Qtyltr = ad1.Tables("cha").Rows(0).Item(3).ToString()
                        End If


                        ' Flush movements before dp1 form their own group, bala3.
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreFlush  where SiteName=? and cdate(TransferDate) < cdate(?)"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ad1 = New DataSet
                        Dim bala3Qty As Double
                        bala3Qty = 0
                        Dim bala3Qtyltr As Double
                        bala3Qtyltr = 0
                        Dim bala3KgFat As Double
                        bala3KgFat = 0
                        Dim bala3KgSnf As Double
                        bala3KgSnf = 0

                        Dim er3 As Integer
                        er3 = adp.Fill(ad1, "cha")
                        If ad1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            bala3Qty = ad1.Tables("cha").Rows(0).Item(0).ToString()
                            bala3KgFat = ad1.Tables("cha").Rows(0).Item(1).ToString()
                            bala3KgSnf = ad1.Tables("cha").Rows(0).Item(2).ToString()
                            bala3Qtyltr = ad1.Tables("cha").Rows(0).Item(3).ToString()
                        End If

                        ' Return, expiry and leak are pooled into the single bala4 group. This
                        ' query assigns it, and the next two queries add to it.
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreReturn  where SiteName=? and  cdate(TransferDate) < cdate(?)"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ad1 = New DataSet
                        Dim bala4Qty As Double
                        bala4Qty = 0
                        Dim bala4Qtyltr As Double
                        bala4Qtyltr = 0
                        Dim bala4KgFat As Double
                        bala4KgFat = 0
                        Dim bala4KgSnf As Double
                        bala4KgSnf = 0
                        Dim er4 As Integer
                        er4 = adp.Fill(ad1, "cha")
                        If ad1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            bala4Qty = ad1.Tables("cha").Rows(0).Item(0).ToString()
                            bala4KgFat = ad1.Tables("cha").Rows(0).Item(1).ToString()
                            bala4KgSnf = ad1.Tables("cha").Rows(0).Item(2).ToString()
                            bala4Qtyltr = ad1.Tables("cha").Rows(0).Item(3).ToString()
                        End If

                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreExpiry  where SiteName=? and  cdate(TransferDate) < cdate(?)"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ad1 = New DataSet
                        Dim er5 As Integer
                        er5 = adp.Fill(ad1, "cha")
                        If ad1.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            bala4Qty = bala4Qty + ad1.Tables("cha").Rows(0).Item(0).ToString()
                            bala4KgFat = bala4KgFat + ad1.Tables("cha").Rows(0).Item(1).ToString()
                            bala4KgSnf = bala4KgSnf + ad1.Tables("cha").Rows(0).Item(2).ToString()
                            bala4Qtyltr = bala4Qtyltr + ad1.Tables("cha").Rows(0).Item(3).ToString()
                        End If

                        ' Leak rows are dated by BatchDate rather than TransferDate, but they land
                        ' in the same pooled group.
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from ProductionLeakMaster  where SiteName=? and  cdate(BatchDate) < cdate(?)"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ad4 = New DataSet
                        Dim er7 As Integer
                        er7 = adp.Fill(ad4, "cha")
                        If ad4.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            bala4Qty = bala4Qty + ad4.Tables("cha").Rows(0).Item(0).ToString()
                            bala4KgFat = bala4KgFat + ad4.Tables("cha").Rows(0).Item(1).ToString()
                            bala4KgSnf = bala4KgSnf + ad4.Tables("cha").Rows(0).Item(2).ToString()
                            bala4Qtyltr = bala4Qtyltr + ad4.Tables("cha").Rows(0).Item(3).ToString()
                        End If

                        ' Transfers in match on ToSiteName. Transfers out, further on, match the
                        ' same table on FromSiteName. A transfer between two sites therefore
                        ' counts as an addition at one and a deduction at the other.
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer  where ToSiteName=? and  cdate(TransferDate) < cdate(?)"

                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ad3 = New DataSet
                        Dim bala6Qty As Double
                        bala6Qty = 0
                        Dim bala6Qtyltr As Double
                        bala6Qtyltr = 0
                        Dim bala6KgFat As Double
                        bala6KgFat = 0
                        Dim bala6KgSnf As Double
                        bala6KgSnf = 0
                        Dim er6 As Integer
                        er6 = adp.Fill(ad3, "cha")
                        If ad3.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            bala6Qty = ad3.Tables("cha").Rows(0).Item(0).ToString()
                            bala6KgFat = ad3.Tables("cha").Rows(0).Item(1).ToString()
                            bala6KgSnf = ad3.Tables("cha").Rows(0).Item(2).ToString()
                            bala6Qtyltr = ad3.Tables("cha").Rows(0).Item(3).ToString()
                        End If


                        ' ProductionByMilk and ProcessItem match the site against their RMST
                        ' column, not SiteName.
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from ProductionByMilk  where RMST=? and  cdate(BatchDate) < cdate(?)"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ad7 = New DataSet
                        Dim bala9Qty As Double
                        bala9Qty = 0
                        Dim bala9Qtyltr As Double
                        bala9Qtyltr = 0
                        Dim bala9KgFat As Double
                        bala9KgFat = 0
                        Dim bala9KgSnf As Double
                        bala9KgSnf = 0
                        Dim er9 As Integer
                        er9 = adp.Fill(ad7, "cha")
                        If ad7.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            bala9Qty = ad7.Tables("cha").Rows(0).Item(0).ToString()
                            bala9KgFat = ad7.Tables("cha").Rows(0).Item(1).ToString()
                            bala9KgSnf = ad7.Tables("cha").Rows(0).Item(2).ToString()
                            bala9Qtyltr = ad7.Tables("cha").Rows(0).Item(3).ToString()
                        End If

                        ' For raw milk sent to processing, litres come from Sum(Qty) and quantity
                        ' from Sum(Qty*1.032). For example, 1000 in Qty gives 1000 litres and 1032
                        ' quantity. Items are tied to batches through ProcessMaster's BatchDate.
                        st = "select Sum(Qty*1.032), Sum(KgFat), Sum(KgSnf), Sum(Qty) from ProcessItem  where Commodity='RAW_MILK' and RMST=?  and ID in(select ID from ProcessMaster where cdate(BatchDate) < cdate(?))"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ad2 = New DataSet
                        Dim bala8Qty As Double
                        bala8Qty = 0
                        Dim bala8Qtyltr As Double
                        bala8Qtyltr = 0
                        Dim bala8KgFat As Double
                        bala8KgFat = 0
                        Dim bala8KgSnf As Double
                        bala8KgSnf = 0
                        Dim er2 As Integer
                        er2 = adp.Fill(ad2, "cha")
                        If ad2.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            bala8Qty = ad2.Tables("cha").Rows(0).Item(0).ToString()
                            bala8KgFat = ad2.Tables("cha").Rows(0).Item(1).ToString()
                            bala8KgSnf = ad2.Tables("cha").Rows(0).Item(2).ToString()
                            bala8Qtyltr = ad2.Tables("cha").Rows(0).Item(3).ToString()
                        End If

                        ' Transfers out of the site before dp1. These and processing are the two
                        ' groups subtracted in the sums below.
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer  where FromSiteName=? and  cdate(TransferDate) < cdate(?)"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                        adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                        ad6 = New DataSet
                        Dim bala12Qty As Double
                        bala12Qty = 0
                        Dim bala12Qtyltr As Double
                        bala12Qtyltr = 0
                        Dim bala12KgFat As Double
                        bala12KgFat = 0
                        Dim bala12KgSnf As Double
                        bala12KgSnf = 0
                        Dim er12 As Integer
                        er12 = adp.Fill(ad6, "cha")
                        If ad6.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                            bala12Qty = ad6.Tables("cha").Rows(0).Item(0).ToString()
                            bala12KgFat = ad6.Tables("cha").Rows(0).Item(1).ToString()
                            bala12KgSnf = ad6.Tables("cha").Rows(0).Item(2).ToString()
                            bala12Qtyltr = ad6.Tables("cha").Rows(0).Item(3).ToString()
                        End If

                        ' Opening = CommoMilk figure + receipts + flush + return group + transfers
                        ' in + ProductionByMilk − processing − transfers out. Format rounds to
                        ' text, five decimals for quantity and fat and two for litres and snf,
                        ' which is converted back to Double. Example: 100 + 20 + 0 + 5 + 10 + 0 −
                        ' 30 − 15 = 90 → "90.00000".
                        bala1Qty = Format(CDbl(bala1Qty) + bala2Qty + bala3Qty + bala4Qty + bala6Qty + bala9Qty - bala8Qty - bala12Qty, "0.00000")
                        bala1Qtyltr = Format(CDbl(bala1Qtyltr) + bala2Qtyltr + bala3Qtyltr + bala4Qtyltr + bala6Qtyltr + bala9Qtyltr - bala8Qtyltr - bala12Qtyltr, "0.00")
                        bala1KgFat = Format(CDbl(bala1KgFat) + bala2KgFat + bala3KgFat + bala4KgFat + bala6KgFat + bala9KgFat - bala8KgFat - bala12KgFat, "0.00000")
                        bala1KgSnf = Format(CDbl(bala1KgSnf) + bala2KgSnf + bala3KgSnf + bala4KgSnf + bala6KgSnf + bala9KgSnf - bala8KgSnf - bala12KgSnf, "0.00")

                    Catch ex As Exception
                    End Try

                    ' Period movements use the same sources restricted with Between, which
                    ' includes both end dates. dp1 itself therefore counts in the period, not in
                    ' the opening, which used "< dp1". The two date parameters follow the site in
                    ' ? order.
                    st = "select Sum(StoreQty), Sum(StoreKgFat), Sum(StoreKgSnf), Sum(StoreQtyLtr) from  MilkReceiveItem  where SiteName=? and ReceiveNo in(select ReceiveNo from MilkReceive where cdate(ReceiveDate) between cdate(?) and cdate(?))"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ad = New System.Data.DataSet
                    sr = adp.Fill(ad, "cha")
                    Dim Qty2 As Double
                    Qty2 = 0
                    Dim kgfat2 As Double
                    kgfat2 = 0
                    Dim kgsnf2 As Double
                    kgsnf2 = 0
                    Dim qtyltr2 As Double
                    qtyltr2 = 0
                    If ad.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        Qty2 = ad.Tables("cha").Rows(0).Item(0).ToString()
                        kgfat2 = ad.Tables("cha").Rows(0).Item(1).ToString()
                        kgsnf2 = ad.Tables("cha").Rows(0).Item(2).ToString()
                        qtyltr2 = ad.Tables("cha").Rows(0).Item(3).ToString()
                    End If


                    ' Flush for the period feeds group 5 of the row.
                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreFlush  where SiteName=? and cdate(TransferDate) between cdate(?) and cdate(?)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ad = New System.Data.DataSet
                    sr = adp.Fill(ad, "cha")
                    Dim Qty5 As Double
                    Qty5 = 0
                    Dim kgfat5 As Double
                    kgfat5 = 0
                    Dim kgsnf5 As Double
                    kgsnf5 = 0
                    Dim qtyltr5 As Double
                    qtyltr5 = 0
                    If ad.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        Qty5 = ad.Tables("cha").Rows(0).Item(0).ToString()
                        kgfat5 = ad.Tables("cha").Rows(0).Item(1).ToString()
                        kgsnf5 = ad.Tables("cha").Rows(0).Item(2).ToString()
                        qtyltr5 = ad.Tables("cha").Rows(0).Item(3).ToString()
                    End If

                    ' Return, expiry and leak are pooled again for the period, this time into the
                    ' Qty7 group that the next two queries add to.
                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreReturn  where SiteName=? and  cdate(TransferDate) between cdate(?) and cdate(?)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ad9 = New System.Data.DataSet
                    er = adp.Fill(ad9, "cha")
                    Dim Qty7 As Double
                    Qty7 = 0
                    Dim kgfat7 As Double
                    kgfat7 = 0
                    Dim kgsnf7 As Double
                    kgsnf7 = 0
                    Dim qtyltr7 As Double
                    qtyltr7 = 0
                    If ad9.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        Qty7 = ad9.Tables("cha").Rows(0).Item(0).ToString()
                        kgfat7 = ad9.Tables("cha").Rows(0).Item(1).ToString()
                        kgsnf7 = ad9.Tables("cha").Rows(0).Item(2).ToString()
                        qtyltr7 = ad9.Tables("cha").Rows(0).Item(3).ToString()
                    End If

                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreExpiry  where SiteName=? and  cdate(TransferDate) between cdate(?) and cdate(?)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ad8 = New System.Data.DataSet
                    Dim er8 As Integer
                    er8 = adp.Fill(ad8, "cha")
                    If ad8.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        Qty7 = Qty7 + ad8.Tables("cha").Rows(0).Item(0).ToString()
                        kgfat7 = kgfat7 + ad8.Tables("cha").Rows(0).Item(1).ToString()
                        kgsnf7 = kgsnf7 + ad8.Tables("cha").Rows(0).Item(2).ToString()
                        qtyltr7 = qtyltr7 + ad8.Tables("cha").Rows(0).Item(3).ToString()
                    End If

                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from ProductionLeakMaster  where SiteName=? and  cdate(BatchDate) between cdate(?) and cdate(?)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ad9 = New System.Data.DataSet
                    er = adp.Fill(ad9, "cha")
                    If ad9.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        Qty7 = Qty7 + ad9.Tables("cha").Rows(0).Item(0).ToString()
                        kgfat7 = kgfat7 + ad9.Tables("cha").Rows(0).Item(1).ToString()
                        kgsnf7 = kgsnf7 + ad9.Tables("cha").Rows(0).Item(2).ToString()
                        qtyltr7 = qtyltr7 + ad9.Tables("cha").Rows(0).Item(3).ToString()
                    End If

                    ' Transfers in for the period, matched on ToSiteName.
                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer  where ToSiteName=? and  cdate(TransferDate) between cdate(?) and cdate(?)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ad5 = New System.Data.DataSet
                    sr = adp.Fill(ad5, "cha")
                    Dim Qty3 As Double
                    Qty3 = 0
                    Dim kgfat3 As Double
                    kgfat3 = 0
                    Dim kgsnf3 As Double
                    kgsnf3 = 0
                    Dim qtyltr3 As Double
                    qtyltr3 = 0
                    If ad5.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        Qty3 = ad5.Tables("cha").Rows(0).Item(0).ToString()
                        kgfat3 = ad5.Tables("cha").Rows(0).Item(1).ToString()
                        kgsnf3 = ad5.Tables("cha").Rows(0).Item(2).ToString()
                        qtyltr3 = ad5.Tables("cha").Rows(0).Item(3).ToString()
                    End If

                    ' ProductionByMilk for the period, matched on RMST.
                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from ProductionByMilk  where RMST=? and  cdate(BatchDate) between cdate(?) and cdate(?)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ad10 = New System.Data.DataSet
                    sr10 = adp.Fill(ad10, "cha")
                    Dim Qty9 As Double
                    Qty9 = 0
                    Dim kgfat9 As Double
                    kgfat9 = 0
                    Dim kgsnf9 As Double
                    kgsnf9 = 0
                    Dim qtyltr9 As Double
                    qtyltr9 = 0
                    If ad10.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        Qty9 = ad10.Tables("cha").Rows(0).Item(0).ToString()
                        kgfat9 = ad10.Tables("cha").Rows(0).Item(1).ToString()
                        kgsnf9 = ad10.Tables("cha").Rows(0).Item(2).ToString()
                        qtyltr9 = ad10.Tables("cha").Rows(0).Item(3).ToString()
                    End If


                    ' Processing for the period, with the same litres and quantity swap as the
                    ' opening query (Qty and Qty*1.032).
                    st = "select Sum(Qty*1.032), Sum(KgFat), Sum(KgSnf), Sum(Qty) from ProcessItem  where Commodity='RAW_MILK' and RMST=?  and ID in(select ID from ProcessMaster where cdate(BatchDate) between cdate(?) and cdate(?))"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ad3 = New System.Data.DataSet
                    sr3 = adp.Fill(ad3, "cha")
                    Dim Qty8 As Double
                    Qty8 = 0
                    Dim kgfat8 As Double
                    kgfat8 = 0
                    Dim kgsnf8 As Double
                    kgsnf8 = 0
                    Dim qtyltr8 As Double
                    qtyltr8 = 0
                    If ad3.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        Qty8 = ad3.Tables("cha").Rows(0).Item(0).ToString()
                        kgfat8 = ad3.Tables("cha").Rows(0).Item(1).ToString()
                        kgsnf8 = ad3.Tables("cha").Rows(0).Item(2).ToString()
                        qtyltr8 = ad3.Tables("cha").Rows(0).Item(3).ToString()
                    End If

                    ' Transfers out for the period, matched on FromSiteName.
                    st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer  where FromSiteName=? and  cdate(TransferDate) between cdate(?) and cdate(?)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@SiteName", siteName)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ad7 = New System.Data.DataSet
                    sr7 = adp.Fill(ad7, "cha")
                    Dim Qty4 As Double
                    Qty4 = 0
                    Dim kgfat4 As Double
                    kgfat4 = 0
                    Dim kgsnf4 As Double
                    kgsnf4 = 0
                    Dim qtyltr4 As Double
                    qtyltr4 = 0
                    If ad7.Tables("cha").Rows(0).Item(0).ToString() <> "" Then
                        Qty4 = ad7.Tables("cha").Rows(0).Item(0).ToString()
                        kgfat4 = ad7.Tables("cha").Rows(0).Item(1).ToString()
                        kgsnf4 = ad7.Tables("cha").Rows(0).Item(2).ToString()
                        qtyltr4 = ad7.Tables("cha").Rows(0).Item(3).ToString()
                    End If


                    ' The site's closing, rounded to two decimals: opening + receipts + flush +
                    ' return group + transfers in + ProductionByMilk − processing − transfers out.
                    ' t3 is quantity, t2 litres, t5 kg fat and t4 kg snf.
                    t3 = Format(CDbl(bala1Qty) + Qty2 + Qty5 + Qty7 + Qty3 + Qty9 - Qty8 - Qty4, "0.00")
                    t2 = Format(CDbl(bala1Qtyltr) + qtyltr2 + qtyltr5 + qtyltr7 + qtyltr3 + qtyltr9 - qtyltr8 - qtyltr4, "0.00")
                    t5 = Format(CDbl(bala1KgFat) + kgfat2 + kgfat5 + kgfat7 + kgfat3 + kgfat9 - kgfat8 - kgfat4, "0.00")
                    t4 = Format(CDbl(bala1KgSnf) + kgsnf2 + kgsnf5 + kgsnf7 + kgsnf3 + kgsnf9 - kgsnf8 - kgsnf4, "0.00")

                    ' MilkStockTemp's columns are: site (the one ? parameter), an empty text
                    ' column, then nine groups of litres, quantity, kg fat and kg snf. The groups
                    ' are opening, receipts, flush, return group, transfers in, ProductionByMilk,
                    ' processing, transfers out and closing, 38 columns in all. The grid styling
                    ' below relies on this order by index. Every number is spliced into the SQL
                    ' text through SqlNum.
                    st = "insert into MilkStockTemp values(?,''," & SqlNum(bala1Qtyltr) & "," & SqlNum(bala1Qty) & "," & SqlNum(bala1KgFat) & "," & SqlNum(bala1KgSnf) & "," & SqlNum(qtyltr2) & "," & SqlNum(Qty2) & "," & SqlNum(kgfat2) & "," & SqlNum(kgsnf2) & "," & SqlNum(qtyltr5) & "," & SqlNum(Qty5) & "," & SqlNum(kgfat5) & "," & SqlNum(kgsnf5) & "," & SqlNum(qtyltr7) & "," & SqlNum(Qty7) & "," & SqlNum(kgfat7) & "," & SqlNum(kgsnf7) & "," & SqlNum(qtyltr3) & "," & SqlNum(Qty3) & "," & SqlNum(kgfat3) & "," & SqlNum(kgsnf3) & "," & SqlNum(qtyltr9) & "," & SqlNum(Qty9) & "," & SqlNum(kgfat9) & "," & SqlNum(kgsnf9) & "," & SqlNum(qtyltr8) & "," & SqlNum(Qty8) & "," & SqlNum(kgfat8) & "," & SqlNum(kgsnf8) & "," & SqlNum(qtyltr4) & "," & SqlNum(Qty4) & "," & SqlNum(kgfat4) & "," & SqlNum(kgsnf4) & "," & SqlNum(t2) & "," & SqlNum(t3) & "," & SqlNum(t5) & "," & SqlNum(t4) & ")"

                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@SiteName", siteName)
                    cmd.ExecuteNonQuery()


                Catch ex As Exception
                    MsgBox(siteName & ex.ToString())
                End Try

            Next
            ' Ordering by SiteName fixes the display order, whatever order the sites were
            ' processed in.
            st = "select * from MilkStockTemp  order by SiteName"

            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ad1q As System.Data.DataSet
            Dim ir2 As Integer
            ad1q = New DataSet
            ir2 = adp.Fill(ad1q, "cha")
            ' The table can be empty even when sites exist, if every site's insert failed.
            If ir2 = 0 Then
                MsgBox("No Stock Present.")
                GoTo st1
            End If
            ' Binding to member "cha" makes the grid's columns follow MilkStockTemp's column
            ' order, which the index-based styling below assumes.
            dg1.DataSource = ad1q
            dg1.DataMember = "cha"
            ' Column 0 is the site name.
            dg1.Columns(0).Width = 80
            ' Width 5, the least a column takes (1 throws), all but hides the blank text column at index 1.
            dg1.Columns(1).Width = 5

            ' Columns 6 to 9 are receipts, 14 to 17 the return group, 26 to 29 processing and 34
            ' to 37 the closing. Freezing column 5 keeps the site and opening columns in view
            ' while the movements scroll.
            dg1.Columns(6).DefaultCellStyle.BackColor = System.Drawing.Color.Aqua
            dg1.Columns(7).DefaultCellStyle.BackColor = System.Drawing.Color.Aqua
            dg1.Columns(8).DefaultCellStyle.BackColor = System.Drawing.Color.Aqua
            dg1.Columns(9).DefaultCellStyle.BackColor = System.Drawing.Color.Aqua
            dg1.Columns(5).Frozen = True

            dg1.Columns(14).DefaultCellStyle.BackColor = System.Drawing.Color.YellowGreen
            dg1.Columns(15).DefaultCellStyle.BackColor = System.Drawing.Color.YellowGreen
            dg1.Columns(16).DefaultCellStyle.BackColor = System.Drawing.Color.YellowGreen
            dg1.Columns(17).DefaultCellStyle.BackColor = System.Drawing.Color.YellowGreen

            dg1.Columns(26).DefaultCellStyle.BackColor = System.Drawing.Color.Aquamarine
            dg1.Columns(27).DefaultCellStyle.BackColor = System.Drawing.Color.Aquamarine
            dg1.Columns(28).DefaultCellStyle.BackColor = System.Drawing.Color.Aquamarine
            dg1.Columns(29).DefaultCellStyle.BackColor = System.Drawing.Color.Aquamarine

            dg1.Columns(34).DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen
            dg1.Columns(35).DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen
            dg1.Columns(36).DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen
            dg1.Columns(37).DefaultCellStyle.BackColor = System.Drawing.Color.LightGreen


            ' ir2 counts the site rows only. It is read before the totals row is added.
            co2.Text = "No.of Record Found:" & ir2
            Dim lastRow As Integer
            ' Totals get a row of their own above the new-row line (Mono's grid takes no values
            ' there); the summing loop below also reads that row.
            ad1q.Tables("cha").Rows.Add() : lastRow = dg1.Rows.Count - 2
            ' Cells of the totals row are written through this grid row.
            Dim nr As DataGridViewRow = dg1.Rows(lastRow)
            Dim v As Double
            Dim kk As Double
            v = 0
            kk = 0
            ' The label goes in column 0, which the totals loop never sums because it starts at
            ' column 2.
            nr.Cells(0).Value = "  TOTAL ="
            nr.DefaultCellStyle.BackColor = System.Drawing.Color.Yellow
            nr.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9)

            ' The loop starts at column 2, skipping the site and blank columns, and sums every
            ' grid row, including the still-blank totals row and the new-row line. Their "" or
            ' missing values are skipped by the test or by the empty Catch. Val reads the cell
            ' text, so non-numeric text adds 0. Format "0" rounds to whole numbers: 100.4 + 50.3 =
            ' 150.7 shows as 151.
            For i As Integer = 2 To dg1.ColumnCount - 1
                v = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(i).Value.ToString() <> "" Then
                            v = v + Val(dg1.Rows(p).Cells(i).Value.ToString())
                        End If

                    Catch ex As Exception

                    End Try
                Next
                nr.Cells(i).Value = Format(v, "0")

            Next

' Both GoTo exits land here and fall straight through to the Finally.
st1:
        Catch ex As Exception
            ' This catches anything not handled per site, such as a failure to empty MilkStockTemp
            ' or to run the site query.
            MsgBox("Opening Balance not set." & ex.ToString())
        Finally
            ' Closing cn here returns every handler to a closed connection, which the others'
            ' open-if-closed check expects.
            cn.Close()

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Periodic Summary: one all-sites row in Button3's layout for dp1 to dp2 (opening before dp1,
    ''' the period's movements, closing), as filterSumm2 is to filter.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Each source gives litres, quantity, kg fat, kg snf; @ is its date test, g its group in the row.
        Dim f As String = "Sum(QtyLtr), Sum(Qty), Sum(KgFat), Sum(KgSnf) from "
        ' q lists nine sources in Button3's group order, with @ standing for the date test. With
        ' no site filter, the two MilkTransfer entries sum the same rows, once as transfers in and
        ' once as transfers out, so they offset each other in the opening and the closing. The
        ' ProcessItem entry puts Sum(Qty) first as litres and Sum(Qty*1.032) second as quantity.
        Dim q() As String = {"Sum(StoreQtyLtr), Sum(StoreQty), Sum(StoreKgFat), Sum(StoreKgSnf) from MilkReceiveItem where ReceiveNo in(select ReceiveNo from MilkReceive where cdate(ReceiveDate) @)", _
            f & "MilkStoreFlush where cdate(TransferDate) @", f & "MilkStoreReturn where cdate(TransferDate) @", f & "MilkStoreExpiry where cdate(TransferDate) @", _
            f & "ProductionLeakMaster where cdate(BatchDate) @", f & "MilkTransfer where cdate(TransferDate) @", f & "ProductionByMilk where cdate(BatchDate) @", _
            "Sum(Qty), Sum(Qty*1.032), Sum(KgFat), Sum(KgSnf) from ProcessItem where Commodity='RAW_MILK' and ID in(select ID from ProcessMaster where cdate(BatchDate) @)", _
            f & "MilkTransfer where cdate(TransferDate) @"}
        ' g maps each entry of q to its group in the row: 1 receipts, 2 flush, 3 for return,
        ' expiry and leak pooled, 4 transfers in, 5 ProductionByMilk, 6 processing, 7 transfers
        ' out. Group 0 is the opening and 8 the closing.
        Dim g() As Integer = {1, 2, 3, 3, 3, 4, 5, 6, 7}
        ' v holds the row's 36 figures at v(group*4 + j), where j 0 to 3 is litres, quantity, kg
        ' fat and kg snf.
        Dim v(35) As Double, ds As New DataSet
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The connection is opened only when closed, and the Finally closes it.
            If cn.State = ConnectionState.Closed Then cn.Open()
            cmd = New OleDbCommand("delete from MilkStockTemp", cn) : cmd.ExecuteNonQuery()
            ' The opening starts from the sum over every CommoMilk row.
            adp = New OleDbDataAdapter("select Sum(QtyLtr), Sum(OpeningQty), Sum(KgFat), Sum(KgSnf) from CommoMilk", cn)
            adp.Fill(ds, "cha")
            ' Val turns the "" of a null sum into 0, so an empty CommoMilk gives a zero opening
            ' rather than an error.
            For j = 0 To 3 : v(j) = Val(ds.Tables("cha").Rows(0)(j).ToString) : Next
            ' Even k: before dp1, into the opening (processing and transfer out taken off); odd k: the period.
            For k = 0 To 17
                ' Each source is queried twice: k \ 2 picks the source, and k Mod 2 picks which
                ' date test replaces @. Only the period query needs the second parameter, dp2.
                adp = New OleDbDataAdapter("select " & q(k \ 2).Replace("@", IIf(k Mod 2 = 0, "< cdate(?)", "between cdate(?) and cdate(?)")), cn)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                If k Mod 2 = 1 Then adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ds = New DataSet : adp.Fill(ds, "cha")
                For j = 0 To 3
                    ' Even k writes to v(0*g*4 + j) = v(j), the opening, with sign −1 for groups 6
                    ' and 7. Odd k writes to v(g*4 + j). For example, k = 14 is ProcessItem before
                    ' dp1: g(7) = 6, so its sums come off v(0..3). k = 15 adds the same source for
                    ' the period into v(24..27).
                    v((k Mod 2) * g(k \ 2) * 4 + j) += IIf(k Mod 2 = 0 And g(k \ 2) > 5, -1, 1) * Val(ds.Tables("cha").Rows(0)(j).ToString)
                Next
            Next
            ' Closing v(32..35) = opening + groups 1 to 5 − groups 6 and 7. This is Button3's
            ' formula, but without its rounding.
            For j = 0 To 3 : v(32 + j) = v(j) + v(4 + j) + v(8 + j) + v(12 + j) + v(16 + j) + v(20 + j) - v(24 + j) - v(28 + j) : Next
            ' Thirty-six ? marks follow 'ALL SITES' and the blank column, matching MilkStockTemp's
            ' 38 columns.
            cmd = New OleDbCommand("insert into MilkStockTemp values('ALL SITES',''" & String.Concat(Enumerable.Repeat(",?", 36)) & ")", cn)
            ' Parameters are added in v's index order, which OleDb binds to the ? marks by
            ' position.
            For Each x In v : cmd.Parameters.AddWithValue("?", x) : Next
            cmd.ExecuteNonQuery()
            ds = New DataSet : adp = New OleDbDataAdapter("select * from MilkStockTemp", cn)
            ' Only the all-sites row is in MilkStockTemp now, so the count shows 1. This report
            ' adds no colouring and no totals row.
            co2.Text = "No.of Record Found:" & adp.Fill(ds, "cha")
            dg1.DataSource = ds : dg1.DataMember = "cha"
        Catch ex As Exception
            ' Any failure in the queries or the insert lands here, and the Finally still runs.
            MsgBox("Opening Balance not set." & ex.ToString())
        Finally
            cn.Close() : Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Day by Day Balance: the God site's milk (every site's for none or NA) one row a day, made by
    ''' stockCommNew from StockMilkDay (a row a date: the opening on its date, receipts as Pur and
    ''' issues as Iss, with litres, quantity, kg fat, kg snf in Bag, Qty, Rat, Amt), shown for dp1 to dp2.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' s is a LIKE pattern: "%" matches every site when God is blank or NA, and otherwise the
        ' God site name is used. z supplies four zero columns for a slot a source does not fill.
        Dim s As String = IIf(God.Text = "" Or God.Text = "NA", "%", God.Text), z As String = ",0,0,0,0"
        ' Each fragment selects a date and twelve numbers in StockMilkDay's order: four opening,
        ' four receipt and four issue figures, each as litres, quantity, kg fat and kg snf. The
        ' first seven sources fill the receipt slot, while processing and transfers out fill the
        ' issue slot. Each fragment ends with its site column, to which " like ?" is appended.
        Dim u() As String = {"ReceiveDate" & z & ",StoreQtyLtr,StoreQty,StoreKgFat,StoreKgSnf" & z & " from MilkReceive r,MilkReceiveItem i where r.ReceiveNo=i.ReceiveNo and SiteName", _
            "TransferDate" & z & ",QtyLtr,Qty,KgFat,KgSnf" & z & " from MilkStoreFlush where SiteName", "TransferDate" & z & ",QtyLtr,Qty,KgFat,KgSnf" & z & " from MilkStoreReturn where SiteName", _
            "TransferDate" & z & ",QtyLtr,Qty,KgFat,KgSnf" & z & " from MilkStoreExpiry where SiteName", "BatchDate" & z & ",QtyLtr,Qty,KgFat,KgSnf" & z & " from ProductionLeakMaster where SiteName", _
            "TransferDate" & z & ",QtyLtr,Qty,KgFat,KgSnf" & z & " from MilkTransfer where ToSiteName", "BatchDate" & z & ",QtyLtr,Qty,KgFat,KgSnf" & z & " from ProductionByMilk where RMST", _
            "BatchDate" & z & z & ",Qty,Qty*1.032,KgFat,KgSnf from ProcessMaster p,ProcessItem i where p.ID=i.ID and Commodity='RAW_MILK' and RMST", _
            "TransferDate" & z & z & ",QtyLtr,Qty,KgFat,KgSnf from MilkTransfer where FromSiteName"}
        Try
            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' When s is "%", several CommoMilk rows match, and only the first returned row's
            ' OpenDate becomes the start date for all of them.
            adp = New OleDbDataAdapter("select OpenDate from CommoMilk where SiteName like ?", cn)
            adp.SelectCommand.Parameters.AddWithValue("?", s)
            Dim ds As New DataSet
            ' Exit Sub inside the Try still runs the Finally, so cn is closed and the cursor
            ' restored.
            If adp.Fill(ds, "cha") = 0 Then MsgBox("Opening Data Not Present.") : Exit Sub
            Dim o As String = ds.Tables("cha").Rows(0)(0).ToString
            Try
                ' CREATE throws when StockMilkDay already exists, and the Catch then empties the
                ' table instead. Either way, the insert starts from an empty table.
                cmd = New OleDbCommand("CREATE TABLE StockMilkDay (SDate text,OpeBag number,OpeQty number,OpeRat number,OpeAmt number,PurBag number,PurQty number,PurRat number,PurAmt number,IssBag number,IssQty number,IssRat number,IssAmt number)", cn) : cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd = New OleDbCommand("delete from StockMilkDay", cn) : cmd.ExecuteNonQuery()
            End Try
            ' One insert builds the whole table. The CommoMilk opening, tagged with date o, is
            ' unioned with all movement rows, summed per date text, and kept only from cdate(o)
            ' onwards. Rows with identical date text merge into one.
            cmd = New OleDbCommand("insert into StockMilkDay select d,sum(a),sum(b),sum(c),sum(f),sum(g),sum(h),sum(i),sum(j),sum(k),sum(l),sum(m),sum(n) from (" & _
                "select ? as d,QtyLtr as a,OpeningQty as b,KgFat as c,KgSnf as f,0 as g,0 as h,0 as i,0 as j,0 as k,0 as l,0 as m,0 as n from CommoMilk where SiteName like ?" & _
                String.Concat(u.Select(Function(x) " union all select " & x & " like ?")) & ") where cdate(d)>=cdate(?) group by d", cn)
            ' The first ? is the date given to the opening row.
            cmd.Parameters.AddWithValue("?", o)
            ' s fills the CommoMilk filter and each of the nine fragments, u.Length + 1 = 10
            ' values in all, which is why the loop runs to u.Length inclusive.
            For k = 0 To u.Length : cmd.Parameters.AddWithValue("?", s) : Next
            ' The last ? is the cut-off date in the outer where clause, which makes 12 parameters
            ' in all.
            cmd.Parameters.AddWithValue("?", o)
            cmd.ExecuteNonQuery()
            ' Rows before the opening are left out above, so stockCommNew reads them all (startDat "").
            startDat = "" : stockCommNew("MilkDay")
            ' StockMilkDayTemp's generic columns are renamed back to milk measures: Bag is litres,
            ' Qty quantity, Rat kg fat and Amt kg snf. Pur is receipts and Clo the closing. The
            ' rows handed over start at o, and this filter narrows the display to dp1 to dp2.
            adp = New OleDbDataAdapter("select SDate,OpeBag as OpeLtr,OpeQty,OpeRat as OpeKgFat,OpeAmt as OpeKgSnf,PurBag as RecLtr,PurQty as RecQty,PurRat as RecKgFat,PurAmt as RecKgSnf," & _
                "IssBag as IssLtr,IssQty,IssRat as IssKgFat,IssAmt as IssKgSnf,CloBag as CloLtr,CloQty,CloRat as CloKgFat,CloAmt as CloKgSnf from StockMilkDayTemp where cdate(SDate) between cdate(?) and cdate(?)", cn)
            ' Positional parameters: dp1 fills the lower bound and dp2 the upper, and Between
            ' includes both end dates.
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds = New DataSet
            ' The count is the number of day rows in the range.
            co2.Text = "No.of Record Found:" & adp.Fill(ds, "cha")
            dg1.DataSource = ds : dg1.DataMember = "cha"
        Catch ex As Exception
            ' ex.ToString() includes the stack trace, which helps trace failures in the generated
            ' SQL.
            MsgBox(ex.ToString())
        Finally
            ' The connection is closed and the cursor restored on every path, including the early
            ' Exit Sub.
            cn.Close() : Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
