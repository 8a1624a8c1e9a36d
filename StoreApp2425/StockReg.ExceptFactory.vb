' Builds a stock-balance report for the non-factory sites and shows it in the dg1 grid. Button9
' reads each commodity's summed opening quantity, then sums its purchases, returns,
' milk-collection returns and expiry, process issues, site-to-site transfers and shortages. It
' derives a balance and a valuation and writes one row per commodity into the Issue_ItemTemp
' scratch table. It then prunes idle rows, groups the table into the grid and appends a totals
' row. The work shares the form-level connection, command, adapter and query string, and depends
' on the order clear, fill, prune, then read. Button10 instead builds a site-by-commodity union
' query and hands it to filter.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Five commodity names chosen in cnam are refused before any database work; the loop below
    ''' skips the same five when the stock query returns them.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If cnam.Text = "SKIM MILK" Then
            MsgBox("SKIM MILK can not be viewed. Instead use 'Cream Production'.")
            Exit Sub
        End If
        If cnam.Text = "LOOSE KHOA" Then
            MsgBox("It can not be viewed. Instead use 'KHOA Production'.")
            Exit Sub
        End If
        If cnam.Text = "LOOSE GHEE" Then
            MsgBox("It can not be viewed. Instead use 'GHEE Production'.")
            Exit Sub
        End If
        If cnam.Text = "LOOSE PANEER" Then
            MsgBox("It can not be viewed. Instead use 'PANEER Production'.")
            Exit Sub
        End If
        If cnam.Text = "LOOSE CHHANA" Then
            MsgBox("It can not be viewed. Instead use 'CHHANA Production'.")
            Exit Sub
        End If
        Try
            ' The connection is opened only if closed, and the Finally block closes it on every
            ' exit, including the Exit Sub paths inside this Try.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Emptying the scratch table first keeps rows from an earlier run out of this run's
            ' sums.
            st = "delete from  Issue_ItemTemp" : cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()

            Me.Cursor = Cursors.WaitCursor
            st = "select Unit,Commodity from CommoLocation where SiteName<>'FACTORY'"
            st = "select Unit,Commodity,SiteName from CommoLocation where SiteName<>'FACTORY' union select Unit,Commodity,SiteName from ProcessItem where SiteName<>'FACTORY' union select Unit,Commodity,ToSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND ToSite<>'FACTORY' union select Unit,Commodity,FromSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND FromSite<>'FACTORY'  union select Unit,Commodity,SiteName from MilkCollectReturn where SiteName<>'FACTORY' union select Unit,Commodity,SiteName from MilkCollectExpiry where SiteName<>'FACTORY'"


            ' The grouped opening quantities decide which commodities the loop visits: one row per
            ' Commodity and Unit pair, with columns Unit, Commodity, summed OpeningQty.
            st = "select Unit,Commodity,sum(OpeningQty) from CommoLocation where SiteName<>'FACTORY' group by Commodity,Unit"

            ds1 = New DataSet
            ' Binding the grid to a fresh empty DataSet clears the previous report while the new
            ' one is built.
            dg1.DataSource = ds1
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rn, r As Integer
            Dim k, j, s1, bal, valuation, tc, pur, i As Double
            Dim com, site, Sno, unit As String
            r = adp.Fill(ds, "cha")
            ' With no commodities the sub exits here; Finally still closes the connection and
            ' restores the cursor.
            If r = 0 Then ' NO RECORD PRESENT
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If
            For rn = 0 To r - 1
                ' Sno is a string holding "0", so CInt(Sno) later stores 0 for every row.
                Sno = 0
                com = "" : site = "" : unit = ""
                unit = ds.Tables("cha").Rows(rn).Item(0).ToString
                com = ds.Tables("cha").Rows(rn).Item(1).ToString
                If com = "SKIM MILK" Then Continue For
                If com = "LOOSE KHOA" Or com = "LOOSE GHEE" Or com = "LOOSE PANEER" Or com = "LOOSE CHHANA" Then Continue For

                ' A commodity whose OpeningQty values are all null sums to an empty string, which
                ' fails conversion to Double and ends the whole report in the outer Catch.
                s1 = ds.Tables("cha").Rows(rn).Item(2).ToString  ' OPENING QTY
                Dim dsm As New DataSet
                If com = "LOOSE KHOA" Or com = "LOOSE GHEE" Or com = "LOOSE PANEER" Or com = "LOOSE CHHANA" Then
                    If com = "LOOSE KHOA" Then
                        st = "select * from Brand where Commodity='KHOA'"
                    ElseIf com = "LOOSE GHEE" Then
                        st = "select * from Brand where Commodity='GHEE'"
                    ElseIf com = "LOOSE PANEER" Then
                        st = "select * from Brand where Commodity='PANEER'"
                    ElseIf com = "LOOSE CHHANA" Then
                        st = "select * from Brand where Commodity='CHHANA'"
                    End If
                    adp = New OleDbDataAdapter(st, cn)
                    Dim rr As Integer
                    dsm = New DataSet
                    rr = adp.Fill(dsm, "cha")
                    If rr <> 0 Then
                        s1 = dsm.Tables("cha").Rows(0).Item(3).ToString
                    End If
                End If

                ' OleDb binds ? placeholders by position, so the "@Commodity" name is not matched
                ' and only the order of AddWithValue calls counts.
                st = "select Sum(Qty) from PurchaseItem  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim ds2 As New DataSet
                Dim r2 As Integer
                r2 = adp.Fill(ds2, "cha")
                pur = 0.0
                ' A SUM over no matching rows still returns one row holding DBNull, whose ToString
                ' is ""; the check leaves pur at 0 instead of failing the conversion.
                If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    pur = ds2.Tables("cha").Rows(0).Item(0).ToString
                End If
                If com = "LOOSE KHOA" Or com = "LOOSE GHEE" Or com = "LOOSE PANEER" Or com = "LOOSE CHHANA" Then
                    If com = "LOOSE KHOA" Then
                        st = "select sum(JarPcs), sum(JarWt) from KHOARec"
                    ElseIf com = "LOOSE GHEE" Then
                        st = "select sum(JarPcs), sum(JarWt) from GHEERec"
                    ElseIf com = "LOOSE PANEER" Then
                        st = "select sum(BlockPcs), sum(BlockWt) from PanRec"
                    End If
                    adp = New OleDbDataAdapter(st, cn)
                    Dim rr As Integer
                    ds2 = New DataSet
                    rr = adp.Fill(ds2, "cha")
                    If ds2.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                        pur = ds2.Tables("cha").Rows(0).Item(1).ToString
                    End If
                End If

                st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim dsWE As New DataSet
                Dim rWE As Integer
                rWE = adp.Fill(dsWE, "cha")
                ' tc holds purchase returns and is subtracted in the balance.
                tc = 0.0
                If dsWE.Tables("cha").Rows(0).Item(0).ToString <> "" Then tc = dsWE.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from MilkCollectReturn  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim dset As New DataSet
                Dim rReturn As Integer
                rReturn = adp.Fill(dset, "cha")
                ' tc1 gathers milk-collection returns and, below, expiry quantities, and both
                ' count as stock coming in.
                Dim tc1 As Double = 0.0
                If dset.Tables("cha").Rows(0).Item(0).ToString <> "" Then tc1 = dset.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from MilkCollectExpiry  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim dset2 As New DataSet
                Dim rExpiry As Integer
                rExpiry = adp.Fill(dset2, "cha")
                If dset2.Tables("cha").Rows(0).Item(0).ToString <> "" Then tc1 = tc1 + dset2.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from ProcessItem  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim r4 As Integer
                Dim ds4 As New DataSet
                r4 = adp.Fill(ds4, "cha")
                ' j1 is the issue quantity: process issues plus other process issues.
                Dim j1 As Double = 0.0
                If ds4.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ' site is reset to "" on each pass and never set afterwards, so this test
                    ' always passes and the process issue sum is used.
                    If site = "NA" Or site = "FACTORY" Or site = "" Then j1 = ds4.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select Sum(Qty) from ProcessItemOther  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim r5 As Integer
                Dim ds5 As New DataSet
                r5 = adp.Fill(ds5, "cha")
                If ds5.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    If site = "NA" Or site = "FACTORY" Or site = "" Then j1 = j1 + Val(ds5.Tables("cha").Rows(0).Item(0).ToString)
                End If

                If com = "LOOSE KHOA" Or com = "LOOSE GHEE" Or com = "LOOSE PANEER" Then
                    If com = "LOOSE KHOA" Then
                        st = "select sum(IssJarPcs), sum(IssJarWt) from KHOACutMaster"
                    ElseIf com = "LOOSE GHEE" Then
                        st = "select sum(IssJarPcs), sum(IssJarWt) from GHEECutMaster"
                    ElseIf com = "LOOSE PANEER" Then
                        st = "select sum(IssBlockPcs), sum(IssBlockWt) from PanCutMaster"
                    End If
                    adp = New OleDbDataAdapter(st, cn)
                    Dim rr As Integer
                    ds2 = New DataSet
                    rr = adp.Fill(ds2, "cha")
                    If ds2.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                        j1 = j1 + ds2.Tables("cha").Rows(0).Item(1).ToString
                    End If
                End If


                ' Transfers whose destination is not FACTORY feed j, counted as stock coming in.
                st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and ToSite<>'FACTORY' and Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim r1 As Integer
                Dim ds1 As New DataSet
                r1 = adp.Fill(ds1, "cha")
                j = 0.0
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then j = ds1.Tables("cha").Rows(0).Item(0).ToString

                ' Transfers whose source is not FACTORY feed k, counted as stock going out.
                st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and FromSite<>'FACTORY' and Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim r3 As Integer
                Dim ds3 As New DataSet
                r3 = adp.Fill(ds3, "cha")
                k = 0.0
                If ds3.Tables("cha").Rows(0).Item(0).ToString <> "" Then k = ds3.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from ShortageItem  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim r6 As Integer
                Dim ds6 As New DataSet
                r6 = adp.Fill(ds6, "cha")
                ' s2 holds shortage quantities and is subtracted in the balance.
                Dim s2 As Double = 0.0
                If ds6.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    s2 = ds6.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' Each Format returns text rounded to three decimals, which is converted back to
                ' Double on assignment; 12.34567 becomes 12.346.
                pur = Format(pur, "0.000")
                i = 0.0
                j = Format(j, "0.000")
                tc = Format(tc, "0.000")
                j1 = Format(j1, "0.000")
                k = Format(k, "0.000")
                s2 = Format(s2, "0.000")

                ' Balance is opening plus purchases, collection returns or expiry and transfers
                ' in, minus purchase returns, issues, transfers out and shortages. For example 100
                ' + 50 + 5 + 0 + 20 - 10 - 30 - 15 - 2 gives 118.000.
                bal = Format(s1 + pur + tc1 + i + j - tc - j1 - k - s2, "0.000")
                valuation = 0.0

                ' The rate is a plain average of PurchaseItem rates, not weighted by quantity. A
                ' commodity never purchased falls back to the first CommoNot rate, and with
                ' neither it stays 0.
                st = "select avg(Rate) from PurchaseItem  where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                Dim ds9 As New DataSet
                Dim r9 As Integer
                r9 = adp.Fill(ds9, "cha")
                If ds9.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    valuation = ds9.Tables("cha").Rows(0).Item(0).ToString
                Else
                    st = "select Rate from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", com)
                    ' This ds1 is the DataSet declared inside the loop, not the one bound to dg1
                    ' above.
                    ds1 = New DataSet
                    Module1.r = adp.Fill(ds1, "cha")
                    If Module1.r <> 0 Then
                        valuation = ds1.Tables("cha").Rows(0).Item(0).ToString
                    End If
                End If
                ' Valuation is rate times balance rounded to two decimals; a rate of 40 and a
                ' balance of 118 give 4720.00.
                valuation = Format(valuation * bal, "0.00")

                ' stPrint is overwritten on each pass, so after the loop it describes only the
                ' last commodity processed.
                stPrint = com & " => Purchase Qty=" & pur & ", Issue Qty=" & j1 & ", Damage Qty=" & s2 & ", Stock Qty=" & bal
                ' If the insert fails, that commodity is left out of the totals and a message names
                ' it.
                Try
                    ' The fourteen values bind by position, so their order must match the column
                    ' order of Issue_ItemTemp. p7 stores transfers in plus the collection return
                    ' and expiry total.
                    st = "insert into Issue_ItemTemp values(?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@p1", CInt(Sno))
                    cmd.Parameters.AddWithValue("@p2", com)
                    cmd.Parameters.AddWithValue("@p3", unit)
                    cmd.Parameters.AddWithValue("@p4", site)
                    cmd.Parameters.AddWithValue("@p5", pur)
                    cmd.Parameters.AddWithValue("@p6", i)
                    cmd.Parameters.AddWithValue("@p7", j + tc1)
                    cmd.Parameters.AddWithValue("@p8", j1)
                    cmd.Parameters.AddWithValue("@p9", tc)
                    cmd.Parameters.AddWithValue("@p10", k)
                    cmd.Parameters.AddWithValue("@p11", s2)
                    cmd.Parameters.AddWithValue("@p12", bal)
                    cmd.Parameters.AddWithValue("@p13", s1)
                    cmd.Parameters.AddWithValue("@p14", CStr(valuation))
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Could not add " & com & " to the report; totals exclude it." & vbCrLf & ex.Message)
                End Try
            Next
            ' Commodities with no opening, purchase, issue, transfer-in or balance are dropped; a
            ' row with only purchase returns, transfers out or shortages stays.
            st = "delete from  Issue_ItemTemp where NewIssueQty=0 and PurchaseQty=0 and IssueQty=0 and BalanceQty=0 and Transfer_In=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select GRNno,Commodity,Unit,Location,ReceiveQty,IssueQty,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            st = "select Commodity,Unit,Location,NewIssueQty as Opening, PurchaseQty,Transfer_In,IssueQty,PurchaseReturn,Transfer_Out,DamageQty as Shortage,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            ' Rows are grouped per commodity and unit, with Unit selected twice, so the grid gets
            ' twelve columns: 0 Commodity, 1 and 2 Unit, 3 to 9 the quantity sums, 10 Balance and
            ' 11 Valuation. Balance and Valuation come back as formatted text.
            st = "select Commodity, Unit,Unit, sum(NewIssueQty) as Opening, sum(PurchaseQty) as Purchase, sum(Transfer_In) as TransferIn, sum(IssueQty) as Issue, sum(PurchaseReturn) as Purchase_Return, sum(Transfer_Out) as TransferOut, sum(DamageQty) as Shortage, format(sum(BalanceQty),'#0.0##') as Balance,  format(sum(val(Comments)),'#0.00') as Valuation  from Issue_ItemTemp  group by Commodity,Unit,Unit order by 1"

            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            ' When pruning left nothing, the message shows the last commodity's summary from the
            ' loop.
            If r = 0 Then
                MsgBox(stPrint)
                Exit Sub
            End If

            dg1.DataSource = ds
            dg1.DataMember = "cha"

            ' The column indexes assume the twelve-column layout of the grouping query; column 11
            ' keeps its default width.
            dg1.Columns(0).Width = 300
            ' 5, the least width a column takes (1 throws), nearly hides the duplicate Unit column.
            dg1.Columns(1).Width = 5
            dg1.Columns(2).Width = 100

            ' Freezing column 3 keeps it and every column to its left in view during horizontal
            ' scrolling.
            dg1.Columns(3).Frozen = True
            dg1.Columns(3).Width = 80
            dg1.Columns(4).Width = 80
            dg1.Columns(5).Width = 80
            dg1.Columns(6).Width = 80
            dg1.Columns(7).Width = 100
            dg1.Columns(8).Width = 80
            dg1.Columns(9).Width = 80
            dg1.Columns(10).Width = 80

            ' r is the grouped row count, taken before the totals row is added.
            co2.Text = "No.of Record Found:" & r

            Dim n As Integer
            'to show total values

            ds.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' With the grid's trailing new-row line counted, Count - 2 is the blank row just
            ' added.
            n = dg1.Rows.Count() - 2

            Dim dgr As DataGridViewRow
            ' The totals go into a row added for them.
            dgr = dg1.Rows(n)
            ' k and j are reused here as running totals; their per-commodity values are no longer
            ' needed.
            k = 0.0
            j = 0.0
            dgr.Cells(0).Value = "  TOTAL ="
            dgr.DefaultCellStyle.BackColor = Color.LightPink
            dgr.DefaultCellStyle.Font = New Font("Tahoma", 9)
            Dim col As Integer

            ' Totals start at column 2, so the second Unit column also gets a sum; Val yields 0
            ' for text with no leading number.
            For col = 2 To dg1.ColumnCount - 1
                k = 0.0
                ' Val reads the leading number of each cell's text, so the formatted Balance and
                ' Valuation columns add up as numbers. The empty Catch absorbs cells whose Value
                ' is Nothing, such as those in the new-row line.
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(col).Value.ToString <> "" Then
                            k = k + Val(dg1.Rows(p).Cells(col).Value.ToString)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' Each column total is written as two-decimal text into the pink row.
                dgr.Cells(col).Value = Format(k, "0.00")
            Next

        Catch ex As Exception
            ' Any failure in the query chain or grid setup ends the report here, with the full
            ' exception text after the message.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Refuses the same five commodity names as Button9, with the same messages, before building
    ''' its query.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If cnam.Text = "SKIM MILK" Then
            MsgBox("SKIM MILK can not be viewed. Instead use 'Cream Production'.")
            Exit Sub
        End If
        If cnam.Text = "LOOSE KHOA" Then
            MsgBox("It can not be viewed. Instead use 'KHOA Production'.")
            Exit Sub
        End If
        If cnam.Text = "LOOSE GHEE" Then
            MsgBox("It can not be viewed. Instead use 'GHEE Production'.")
            Exit Sub
        End If
        If cnam.Text = "LOOSE PANEER" Then
            MsgBox("It can not be viewed. Instead use 'PANEER Production'.")
            Exit Sub
        End If
        If cnam.Text = "LOOSE CHHANA" Then
            MsgBox("It can not be viewed. Instead use 'CHHANA Production'.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' UNION drops duplicate Unit, Commodity and site triples. Each commodity is listed once
        ' per non-factory site where it has opening stock, process issues, transfers, collection
        ' returns or expiry, with the site taken from ToSite or FromSite for transfers.
        st = "select Unit,Commodity,SiteName from CommoLocation where SiteName<>'FACTORY' union select Unit,Commodity,SiteName from ProcessItem where SiteName<>'FACTORY'  union select Unit,Commodity,ToSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND ToSite<>'FACTORY'  union select Unit,Commodity,FromSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND FromSite<>'FACTORY'  union select Unit,Commodity,SiteName from MilkCollectReturn where SiteName<>'FACTORY' union select Unit,Commodity,SiteName from MilkCollectExpiry where SiteName<>'FACTORY'"

        ' The wait cursor set above is not restored in this sub.
        filter(st, 1)

    End Sub
End Class
End Namespace
