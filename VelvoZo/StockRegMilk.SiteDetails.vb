' Rebuilds a per-site milk stock register. For each site name returned by a caller-supplied query,
' it totals the opening balance, receipts, flushes, returns, transfers, production and processing,
' each in four measures, and writes one row per site to the scratch table MilkStockTemp. That
' table is then shown in the grid. The scratch table is emptied first, so the grid reflects only
' the latest run. Every query reuses the shared connection cn and the fields adp, cmd and st, and
' the Finally block closes cn on every exit path. Each site is computed inside its own Try, so a
' failing site shows a message and the loop moves on.
Imports System.Data.OleDb

Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ss is run exactly as given and must be a SELECT whose first column holds the site name. Each
    ''' returned row, duplicates included, produces its own set of queries and its own temp row.
    ''' </summary>
    Public Sub filter(ByVal ss As String, ByVal flagin As Integer)
        ' Binding the grid to a fresh, empty DataSet clears it before any query runs, so an early
        ' exit leaves the grid blank rather than showing stale totals.
        ds1 = New DataSet
        dg1.DataSource = ds1
        Try
            Dim i As Integer
            Dim ds As DataSet
            Dim c As DataSet
            Dim i1 As Integer
            Dim n As Integer
            Dim qty As Double
            Dim fat As Double
            Dim snf As Double
            Dim qtyltr As Double
            Dim dsopen, dsrec, dsflush, dsret, dsexp, dstrin, dsprod, dsproc, dstrout As DataSet
            Dim openqty, openfat, opensnf, openltr As Double
            Dim recqty, recfat, recsnf, recltr As Double
            Dim flushqty, flushfat, flushsnf, flushltr As Double
            Dim retqty, retfat, retsnf, retltr As Double
            Dim trinqty, trinfat, trinsnf, trinltr As Double
            Dim prodqty, prodfat, prodsnf, prodltr As Double
            Dim procqty, procfat, procsnf, procltr As Double
            Dim troutqty, troutfat, troutsnf, troutltr As Double
            Dim cntopen, cntrec, cntflush, cntret, cntexp, cnttrin, cntprod, cntproc, cnttrout As Integer

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            'delete from temp
            st = "delete from  MilkStockTemp"
            ' The delete runs before the site list is read, so the temp table is already empty
            ' even when ss returns no rows and the method exits.
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            'sitename list
            st = ss
            adp = New OleDbDataAdapter(st, cn)
            c = New DataSet
            ' Fill returns the number of rows added. The table name "cha" is reused for every
            ' result, but each Fill targets a new DataSet, so results never mix.
            i1 = adp.Fill(c, "cha")
            If i1 = 0 Then
                ' Exit Sub still runs the Finally block, so cn is closed and the cursor is reset.
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            Else
                Dim siteName As String = ""
                For n = 0 To i1 - 1
                    Try
                        siteName = c.Tables("cha").Rows(n).Item(0).ToString
                        openqty = 0
                        openfat = 0
                        opensnf = 0
                        openltr = 0
                        'value from opening balance
                        st = "select * from CommoMilk where  SiteName=?"
                        ' Only the first CommoMilk row for the site is read, and its columns are
                        ' taken by position (2, 5, 6, 8) from select *. With no row, all four
                        ' opening values stay zero. The strings are converted to Double
                        ' implicitly.
                        adp = New OleDbDataAdapter(st, cn)
                        ' OleDb placeholders are positional, so the name given to AddWithValue
                        ' does not matter; siteName fills the only "?" in the query.
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        dsopen = New DataSet
                        cntopen = adp.Fill(dsopen, "cha")
                        If cntopen <> 0 Then
                            openqty = dsopen.Tables("cha").Rows(0).Item(2).ToString
                            openfat = dsopen.Tables("cha").Rows(0).Item(5).ToString
                            opensnf = dsopen.Tables("cha").Rows(0).Item(6).ToString
                            openltr = dsopen.Tables("cha").Rows(0).Item(8).ToString
                        End If

                        'value from receive item
                        st = "select Sum(StoreQty), Sum(StoreKgFat), Sum(StoreKgSnf), Sum(StoreQtyLtr) from MilkReceiveItem  where SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        dsrec = New DataSet
                        cntrec = adp.Fill(dsrec, "cha")
                        recqty = 0
                        recfat = 0
                        recsnf = 0
                        recltr = 0
                        ' A Sum without GROUP BY returns exactly one row even when nothing
                        ' matches, with NULL in each column. DBNull.ToString gives "", so this
                        ' check keeps the zeros for a site with no receipts. Only the first column
                        ' is tested.
                        If dsrec.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            recqty = dsrec.Tables("cha").Rows(0).Item(0).ToString
                            recfat = dsrec.Tables("cha").Rows(0).Item(1).ToString
                            recsnf = dsrec.Tables("cha").Rows(0).Item(2).ToString
                            recltr = dsrec.Tables("cha").Rows(0).Item(3).ToString
                        End If

                        'value from milkstoreflush
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreFlush  where SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        dsflush = New DataSet
                        cntflush = adp.Fill(dsflush, "cha")
                        flushqty = 0
                        flushfat = 0
                        flushsnf = 0
                        flushltr = 0
                        If dsflush.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            flushqty = dsflush.Tables("cha").Rows(0).Item(0).ToString
                            flushfat = dsflush.Tables("cha").Rows(0).Item(1).ToString
                            flushsnf = dsflush.Tables("cha").Rows(0).Item(2).ToString
                            flushltr = dsflush.Tables("cha").Rows(0).Item(3).ToString
                        End If

                        'value from milkstorereturn
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreReturn  where SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        dsret = New DataSet
                        cntret = adp.Fill(dsret, "cha")
                        retqty = 0
                        retfat = 0
                        retsnf = 0
                        retltr = 0
                        If dsret.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            retqty = dsret.Tables("cha").Rows(0).Item(0).ToString
                            retfat = dsret.Tables("cha").Rows(0).Item(1).ToString
                            retsnf = dsret.Tables("cha").Rows(0).Item(2).ToString
                            retltr = dsret.Tables("cha").Rows(0).Item(3).ToString
                        End If

                        'value from milkstoreexpiry
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreExpiry  where SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        dsexp = New DataSet
                        cntexp = adp.Fill(dsexp, "cha")
                        ' The ret* totals are not reset here. Expiry sums are added on top of the
                        ' return sums, and the leak sums below are added as well, so the return
                        ' group holds returns plus expiry plus leak.
                        If dsexp.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            retqty += dsexp.Tables("cha").Rows(0).Item(0).ToString
                            retfat += dsexp.Tables("cha").Rows(0).Item(1).ToString
                            retsnf += dsexp.Tables("cha").Rows(0).Item(2).ToString
                            retltr += dsexp.Tables("cha").Rows(0).Item(3).ToString
                        End If

                        'value from productionleakmaster
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from ProductionLeakMaster  where SiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        ' dsret and cntret are reused for the leak query. The MilkStoreReturn
                        ' values were already copied into ret*, so overwriting the DataSet loses
                        ' nothing.
                        dsret = New DataSet
                        cntret = adp.Fill(dsret, "cha")
                        If dsret.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            retqty += dsret.Tables("cha").Rows(0).Item(0).ToString
                            retfat += dsret.Tables("cha").Rows(0).Item(1).ToString
                            retsnf += dsret.Tables("cha").Rows(0).Item(2).ToString
                            retltr += dsret.Tables("cha").Rows(0).Item(3).ToString
                        End If

                        'sum of transfer in
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer  where ToSiteName=?"
                        ' Incoming transfers match on ToSiteName, and outgoing ones (further down)
                        ' match on FromSiteName. A transfer between two listed sites therefore
                        ' adds at one site and subtracts at the other.
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        dstrin = New DataSet
                        trinqty = 0
                        trinfat = 0
                        trinsnf = 0
                        trinltr = 0
                        cnttrin = adp.Fill(dstrin, "cha")
                        If dstrin.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            trinqty = dstrin.Tables("cha").Rows(0).Item(0).ToString
                            trinfat = dstrin.Tables("cha").Rows(0).Item(1).ToString
                            trinsnf = dstrin.Tables("cha").Rows(0).Item(2).ToString
                            trinltr = dstrin.Tables("cha").Rows(0).Item(3).ToString
                        End If

                        'sum of production
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from ProductionByMilk  where RMST=?"
                        ' Production and process totals are matched by the RMST column against the
                        ' site name, not by SiteName.
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        dsprod = New DataSet
                        prodqty = 0
                        prodfat = 0
                        prodsnf = 0
                        prodltr = 0
                        cntprod = adp.Fill(dsprod, "cha")
                        If dsprod.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            prodqty = dsprod.Tables("cha").Rows(0).Item(0).ToString
                            prodfat = dsprod.Tables("cha").Rows(0).Item(1).ToString
                            prodsnf = dsprod.Tables("cha").Rows(0).Item(2).ToString
                            prodltr = dsprod.Tables("cha").Rows(0).Item(3).ToString
                        End If

                        'value of process item commodity rawmilk
                        st = "select Sum(Qty*1.032), Sum(KgFat), Sum(KgSnf), Sum(Qty) from ProcessItem  where Commodity='RAW_MILK' and RMST=?"
                        ' Only RAW_MILK rows count. The quantity is Qty multiplied by 1.032, while
                        ' the litre value takes plain Qty. Qty 100 gives procqty 103.2 and procltr
                        ' 100.
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        dsproc = New DataSet
                        procqty = 0
                        procfat = 0
                        procsnf = 0
                        procltr = 0
                        cntproc = adp.Fill(dsproc, "cha")
                        If dsproc.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            procqty = dsproc.Tables("cha").Rows(0).Item(0).ToString
                            procfat = dsproc.Tables("cha").Rows(0).Item(1).ToString
                            procsnf = dsproc.Tables("cha").Rows(0).Item(2).ToString
                            procltr = dsproc.Tables("cha").Rows(0).Item(3).ToString
                        End If

                        'sum of transfer out
                        st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer  where FromSiteName=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", siteName)
                        dstrout = New DataSet
                        troutqty = 0
                        troutfat = 0
                        troutsnf = 0
                        troutltr = 0
                        cnttrout = adp.Fill(dstrout, "cha")
                        If dstrout.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            troutqty = dstrout.Tables("cha").Rows(0).Item(0).ToString
                            troutfat = dstrout.Tables("cha").Rows(0).Item(1).ToString
                            troutsnf = dstrout.Tables("cha").Rows(0).Item(2).ToString
                            troutltr = dstrout.Tables("cha").Rows(0).Item(3).ToString
                        End If

                        ' Closing equals opening + receipts + flush + returns (including expiry
                        ' and leak) + transfer in + production − processing − transfer out. Format
                        ' turns the result into a two-decimal string, which is converted back into
                        ' Double. Example: open 100, rec 50, ret 10, trin 20, proc 30, trout 40
                        ' and the rest 0 give 110, then "110.00", then 110.
                        qty = Format((openqty + recqty + flushqty + retqty + trinqty + prodqty - procqty - troutqty), "0.00")
                        fat = Format((openfat + recfat + flushfat + retfat + trinfat + prodfat - procfat - troutfat), "0.00")
                        snf = Format((opensnf + recsnf + flushsnf + retsnf + trinsnf + prodsnf - procsnf - troutsnf), "0.00")
                        qtyltr = Format((openltr + recltr + flushltr + retltr + trinltr + prodltr - procltr - troutltr), "0.00")

                        st = "insert into MilkStockTemp values(?,''," & openltr & "," & openqty & "," & openfat & "," & opensnf & "," &
                            recltr & "," & recqty & "," & recfat & "," & recsnf & "," &
                            flushltr & "," & flushqty & "," & flushfat & "," & flushsnf & "," &
                            retltr & "," & retqty & "," & retfat & "," & retsnf & "," &
                            trinltr & "," & trinqty & "," & trinfat & "," & trinsnf & "," &
                            procltr & "," & procqty & "," & procfat & "," & procsnf & "," &
                            troutltr & "," & troutqty & "," & troutfat & "," & troutsnf & "," &
                            qtyltr & "," & qty & "," & fat & "," & snf & ")"
                        ' This is the statement that actually runs. The values come in a fixed
                        ' order: site name as the parameter, an empty literal, then for each of
                        ' nine groups (opening, receive, flush, return, transfer in, production,
                        ' process, transfer out, closing) the values ltr, qty, fat, snf, for 38
                        ' values in all. With no column list, this order must match the
                        ' MilkStockTemp column order, and the grid column indexes below depend on
                        ' it. Only the site name is a parameter; the numbers are concatenated
                        ' through SqlNum.
                        st = "insert into MilkStockTemp values(?,''," & SqlNum(openltr) & "," & SqlNum(openqty) & "," & SqlNum(openfat) & "," & SqlNum(opensnf) & "," &
                            SqlNum(recltr) & "," & SqlNum(recqty) & "," & SqlNum(recfat) & "," & SqlNum(recsnf) & "," &
                            SqlNum(flushltr) & "," & SqlNum(flushqty) & "," & SqlNum(flushfat) & "," & SqlNum(flushsnf) & "," &
                            SqlNum(retltr) & "," & SqlNum(retqty) & "," & SqlNum(retfat) & "," & SqlNum(retsnf) & "," &
                            SqlNum(trinltr) & "," & SqlNum(trinqty) & "," & SqlNum(trinfat) & "," & SqlNum(trinsnf) & "," &
                            SqlNum(prodltr) & "," & SqlNum(prodqty) & "," & SqlNum(prodfat) & "," & SqlNum(prodsnf) & "," &
                            SqlNum(procltr) & "," & SqlNum(procqty) & "," & SqlNum(procfat) & "," & SqlNum(procsnf) & "," &
                            SqlNum(troutltr) & "," & SqlNum(troutqty) & "," & SqlNum(troutfat) & "," & SqlNum(troutsnf) & "," &
                            SqlNum(qtyltr) & "," & SqlNum(qty) & "," & SqlNum(fat) & "," & SqlNum(snf) & ")"

                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", siteName)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ' Any failure for this site lands here, including a field that does not
                        ' convert to Double. If the failure comes before ExecuteNonQuery, the site
                        ' gets no temp row, and the loop continues with the next site.
                        MsgBox(siteName & ex.ToString)
                    End Try

                Next
            End If
            'get all data from temp
            st = "select * from MilkStockTemp  order by SiteName"
            ' select * reads the rows back in the table's column order, which matches the
            ' positions written by the insert. The rows are sorted by SiteName.
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            i = adp.Fill(ds, "cha")

            ' i can be zero even when the site list was not empty, if every site failed before its
            ' insert.
            If i = 0 Then
                MsgBox("No Stock Present.")
                Exit Sub
            Else
                ' Binding to ds with DataMember "cha" replaces the empty DataSet bound at the
                ' start.
                dg1.DataSource = ds
                dg1.DataMember = "cha"
                dg1.Columns(0).Width = 80

                ' Column 1 holds the empty second value; 5, the least width a column takes
                ' (1 throws), keeps it nearly out of view.
                dg1.Columns(1).Width = 5
                ' Column indexes follow the insert layout, four columns per group in the order
                ' ltr, qty, fat, snf. Columns 6–9 are receipts, 14–17 return totals, 26–29
                ' processing and 34–37 closing stock.
                dg1.Columns(6).DefaultCellStyle.BackColor = Color.Aqua
                dg1.Columns(7).DefaultCellStyle.BackColor = Color.Aqua
                dg1.Columns(8).DefaultCellStyle.BackColor = Color.Aqua
                dg1.Columns(9).DefaultCellStyle.BackColor = Color.Aqua
                ' DataGridView freezes a column together with all columns to its left. Freezing
                ' column 5 keeps the site, the blank column and the four opening values in view
                ' while scrolling sideways.
                dg1.Columns(5).Frozen = True
                dg1.Columns(14).DefaultCellStyle.BackColor = Color.YellowGreen
                dg1.Columns(15).DefaultCellStyle.BackColor = Color.YellowGreen
                dg1.Columns(16).DefaultCellStyle.BackColor = Color.YellowGreen
                dg1.Columns(17).DefaultCellStyle.BackColor = Color.YellowGreen
                dg1.Columns(26).DefaultCellStyle.BackColor = Color.Aquamarine
                dg1.Columns(27).DefaultCellStyle.BackColor = Color.Aquamarine
                dg1.Columns(28).DefaultCellStyle.BackColor = Color.Aquamarine
                dg1.Columns(29).DefaultCellStyle.BackColor = Color.Aquamarine
                dg1.Columns(34).DefaultCellStyle.BackColor = Color.LightGreen
                dg1.Columns(35).DefaultCellStyle.BackColor = Color.LightGreen
                dg1.Columns(36).DefaultCellStyle.BackColor = Color.LightGreen
                dg1.Columns(37).DefaultCellStyle.BackColor = Color.LightGreen
                ' The count shown is the number of rows read back from the temp table, which can
                ' be fewer than the sites listed.
                co2.Text = "No.of Record Found:" & i

            End If
        Catch ex As Exception
            ' Errors outside the per-site Try end here with this fixed message whatever their
            ' cause. That includes opening cn, the delete, the site-list query and the grid setup.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            ' This runs on both Exit Sub paths and after either Catch, so the connection is closed
            ' and the default cursor restored however the method ends.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
