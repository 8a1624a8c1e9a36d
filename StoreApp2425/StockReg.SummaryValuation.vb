' Builds a stock-and-valuation summary: for each commodity and site returned by a caller-supplied
' query, it works out the stock figures from the movement tables and writes one row per pair into
' Issue_ItemTemp. It then groups that table by commodity and unit, binds the result to dg1 and
' adds a pink totals row. Issue_ItemTemp is emptied at the start of every run, so the grid only
' ever shows the latest run. Every query shares the form's connection cn, which is opened on entry
' and closed in the Finally block, and the form's st, adp and cmd fields are reused for each
' query.
Imports System.Data.OleDb
Imports System.Drawing.Color
Namespace Global.StoreApp2425

Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' OleDb binds "?" placeholders by position and ignores parameter names, so values must be
    ''' passed in the same order as the placeholders appear in the SQL. Each value is added as a
    ''' string parameter.
    ''' </summary>
    Private Sub AddTextParams(ByVal command As OleDbCommand, ByVal ParamArray values() As String)
        For Each value As String In values
            command.Parameters.AddWithValue("?", value)
        Next
    End Sub

    Sub filterSumm2(ByVal ss As String, ByVal flagin As Integer)
        ' Binding an empty DataSet first clears the grid, so a failed or empty run does not leave
        ' the previous report on screen.
        ds1 = New DataSet
        dg1.DataSource = ds1
        Try
            ' The connection is opened only when it is closed. The Finally block closes it again
            ' on every exit, including the early Exit Sub paths.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Issue_ItemTemp is scratch space for this report. All of its rows are removed before
            ' the new rows are written.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = ss
            adp = New OleDbDataAdapter(st, cn)
            ' The columns of ss must match flagin. For 1 they are unit, commodity and site. For 2
            ' they are unit and commodity, and the site comes from God. For 3 they are unit and
            ' site, and the commodity comes from cnam. For 4 only the unit is read, and both names
            ' come from the text boxes. Any other flagin leaves both names empty.
            Dim ds As New DataSet : Dim r As Integer = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("No Stock Present for the Item.") : Exit Sub
            End If
            For t = 0 To r - 1
                ' grn holds "0" and is written into the insert as a literal first value.
                Dim grn As String = 0
                Dim Commo = ""
                Dim unit As String = "" : Dim SiteName = ""
                unit = ds.Tables("cha").Rows(t).Item(0).ToString()
                If flagin = 1 Then
                    Commo = ds.Tables("cha").Rows(t).Item(1).ToString()
                    SiteName = ds.Tables("cha").Rows(t).Item(2).ToString()
                End If
                If flagin = 2 Then
                    Commo = ds.Tables("cha").Rows(t).Item(1).ToString()
                    SiteName = God.Text
                End If
                If flagin = 3 Then
                    Commo = cnam.Text
                    SiteName = ds.Tables("cha").Rows(t).Item(1).ToString()
                End If
                If flagin = 4 Then
                    Commo = cnam.Text
                    SiteName = God.Text
                End If

                ' SKIM MILK rows are skipped entirely, so they never reach the temp table or the
                ' report.
                If Commo = "SKIM MILK" Then

                Else

                    ' The four loose products are also skipped, with no row inserted for them.
                    If Commo = "LOOSE KHOA" Or Commo = "LOOSE GHEE" Or Commo = "LOOSE PANEER" Or Commo = "LOOSE CHHANA" Then

                    Else
                        Dim newIssueQty As Double = 0
                        Dim ds6 As New DataSet
                        st = "select * from CommoLocation where Commodity=? and SiteName=?"
                        ' The opening quantity is the third column of the first CommoLocation row
                        ' matching commodity and site. It stays 0 when no row matches. Val turns
                        ' non-numeric text into 0 instead of throwing.
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo, SiteName) : Dim ds7 As New DataSet : Dim r7 = adp.Fill(ds7, "cha")
                        Dim p7 = 0
                        If r7 <> 0 Then
                            newIssueQty = newIssueQty + Val(ds7.Tables("cha").Rows(p7).Item(2).ToString())
                        End If
                        If Commo = "LOOSE KHOA" Or Commo = "LOOSE GHEE" Or Commo = "LOOSE PANEER" Or Commo = "LOOSE CHHANA" Then
                            If Commo = "LOOSE KHOA" Then
                                st = "select * from Brand where Commodity='KHOA'"
                            ElseIf Commo = "LOOSE GHEE" Then
                                st = "select * from Brand where Commodity='GHEE'"
                            ElseIf Commo = "LOOSE PANEER" Then
                                st = "select * from Brand where Commodity='PANEER'"
                            ElseIf Commo = "LOOSE CHHANA" Then
                                st = "select * from Brand where Commodity='CHHANA'"
                            End If
                            adp = New OleDbDataAdapter(st, cn) : ds6 = New DataSet : Dim r6 = adp.Fill(ds6, "cha")
                            If r6 <> 0 Then
                                newIssueQty = CDbl(ds6.Tables("cha").Rows(0).Item(3).ToString())
                            End If
                        End If
                        ' An aggregate with no matching rows still returns one row holding NULL.
                        ' That is why Rows(0) is read without a count check and an empty ToString
                        ' is treated as zero.
                        st = "select Sum(Qty) from PurchaseItem  where Commodity=? and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo, SiteName)
                        Dim ds1 As New DataSet : Dim r1 As Integer = adp.Fill(ds1, "cha")
                        Dim prQty = 0.0
                        If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            ' The string result is converted to Double implicitly. A non-numeric
                            ' value would throw and end the whole report in the outer Catch.
                            prQty = ds1.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        If Commo = "LOOSE KHOA" Or Commo = "LOOSE GHEE" Or Commo = "LOOSE PANEER" Or Commo = "LOOSE CHHANA" Then
                            If Commo = "LOOSE KHOA" Then
                                st = "select sum(JarPcs), sum(JarWt) from KHOARec"
                            ElseIf Commo = "LOOSE GHEE" Then
                                st = "select sum(JarPcs), sum(JarWt) from GHEERec"
                            ElseIf Commo = "LOOSE PANEER" Then
                                st = "select sum(BlockPcs), sum(BlockWt) from PanRec"
                            End If
                            adp = New OleDbDataAdapter(st, cn) : ds1 = New DataSet : Dim r6 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                                prQty = ds1.Tables("cha").Rows(0).Item(1).ToString()
                            End If
                        End If

                        st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo, SiteName)
                        Dim ds5 As New DataSet : Dim r5 As Integer = adp.Fill(ds5, "cha")
                        Dim retQty = 0.0
                        If ds5.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            retQty = ds5.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        ' Milk collection returns and expiries are both added into Expiry, which
                        ' is later counted as inward stock.
                        st = "select Sum(Qty) from MilkCollectReturn  where Commodity=? and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo, SiteName)
                        Dim ds11 As New DataSet : Dim r11 As Integer = adp.Fill(ds11, "cha")
                        Dim Expiry = 0.0
                        If ds11.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            Expiry = ds11.Tables("cha").Rows(0).Item(0).ToString()
                        End If

                        st = "select Sum(Qty) from MilkCollectExpiry  where Commodity=? and SiteName=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo, SiteName)
                        Dim ds12 As New DataSet : Dim r12 As Integer = adp.Fill(ds12, "cha")
                        If ds12.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            Expiry = Expiry + ds12.Tables("cha").Rows(0).Item(0).ToString()
                        End If

                        ' Processing issues are not filtered by site. They are counted only when
                        ' the site is "NA", "FACTORY" or empty, so every other site gets no issue
                        ' from processing.
                        st = "select Sum(Qty) from ProcessItem  where Commodity=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo)
                        Dim ds2 As New DataSet : Dim p2 As Integer = adp.Fill(ds2, "cha")
                        Dim isQty = 0.0
                        If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            If SiteName = "NA" Or SiteName = "FACTORY" Or SiteName = "" Then
                                isQty = ds2.Tables("cha").Rows(0).Item(0).ToString()
                            End If

                        End If

                        ' ProcessItemOther adds to the same issue total under the same site rule.
                        st = "select Sum(Qty) from ProcessItemOther  where Commodity=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo)
                        Dim ds8 As New DataSet : Dim r8 As Integer = adp.Fill(ds8, "cha")
                        If ds8.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            If SiteName = "NA" Or SiteName = "FACTORY" Or SiteName = "" Then
                                isQty = isQty + Val(ds8.Tables("cha").Rows(0).Item(0).ToString())
                            End If
                        End If

                        If Commo = "LOOSE KHOA" Or Commo = "LOOSE GHEE" Or Commo = "LOOSE PANEER" Then
                            If Commo = "LOOSE KHOA" Then
                                st = "select sum(IssJarPcs), sum(IssJarWt) from KHOACutMaster"
                            ElseIf Commo = "LOOSE GHEE" Then
                                st = "select sum(IssJarPcs), sum(IssJarWt) from GHEECutMaster"
                            ElseIf Commo = "LOOSE PANEER" Then
                                st = "select sum(IssBlockPcs), sum(IssBlockWt) from PanCutMaster"
                            End If
                            adp = New OleDbDataAdapter(st, cn) : ds1 = New DataSet : Dim r6 = adp.Fill(ds1, "cha")
                            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                                isQty = isQty + ds1.Tables("cha").Rows(0).Item(1).ToString()
                            End If
                        End If


                        ' Transfers join item lines to their master on ID. Quantities sent to this
                        ' site count as inward.
                        st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and Commodity=? and ToSite=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo, SiteName)
                        Dim ds0 As New DataSet : Dim p0 As Integer = adp.Fill(ds0, "cha")
                        Dim StQty1 = 0.0
                        If ds0.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            StQty1 = ds0.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        ' The same join with FromSite gives quantities sent away from this site,
                        ' which reduce stock.
                        st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and Commodity=? and FromSite=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo, SiteName)
                        Dim ds10 As New DataSet : Dim r10 As Integer = adp.Fill(ds10, "cha")
                        Dim StQty2 = 0.0
                        If ds10.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            StQty2 = ds10.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        ' Shortages are matched on the site they were taken from.
                        st = "select Sum(Qty) from ShortageItem  where Commodity=? and FromSite=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo, SiteName) : Dim ds3 As New DataSet : Dim r3 As Integer = adp.Fill(ds3, "cha")
                        Dim dgQty = 0.0
                        If ds3.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            dgQty = ds3.Tables("cha").Rows(0).Item(0).ToString()
                        End If
                        ' Each figure is rounded through a "0.000" string and converted back to
                        ' Double. For example, 2.34567 becomes 2.346.
                        prQty = Format(prQty, "0.000")
                        Dim rptQty As Double = 0.0
                        StQty1 = Format(StQty1, "0.000")
                        retQty = Format(retQty, "0.000")
                        isQty = Format(isQty, "0.000")
                        StQty2 = Format(StQty2, "0.000")
                        dgQty = Format(dgQty, "0.000")
                        ' Balance is opening + purchase + expiry + rptQty + transfer in − return −
                        ' issue − transfer out − shortage. For example, 10 + 50 + 2 + 0 + 5 − 3 −
                        ' 40 − 4 − 1 gives 19.000.
                        Dim stQty As Double = Format(newIssueQty + prQty + Expiry + rptQty + StQty1 - retQty - isQty - StQty2 - dgQty, "0.000")
                        Dim costRate = 0.0

                        ' The rate is the average purchase rate for the commodity across all
                        ' sites. CommoNot is consulted only when there are no purchases, and the
                        ' rate stays 0 if neither source has one.
                        st = "select avg(Rate) from PurchaseItem  where Commodity=?"
                        adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo)
                        ds3 = New DataSet : r3 = adp.Fill(ds3, "cha")
                        If ds3.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                            costRate = ds3.Tables("cha").Rows(0).Item(0).ToString()
                        Else
                            st = "select Rate from CommoNot where Commodity=?"
                            adp = New OleDbDataAdapter(st, cn) : AddTextParams(adp.SelectCommand, Commo) : ds1 = New DataSet : Module1.r = adp.Fill(ds1, "cha")
                            If Module1.r <> 0 Then
                                costRate = ds1.Tables("cha").Rows(0).Item(0).ToString()
                            End If
                        End If
                        ' costRate now holds the valuation, not the rate. For example, an average
                        ' rate of 25.5 on a stock of 19 gives 484.50.
                        costRate = Format(costRate * stQty, "0.00")
                        ' stPrint is overwritten on each pass. It is displayed only when the
                        ' grouped query returns nothing, and then it shows the last item
                        ' processed.
                        stPrint = Commo & " => Purchase Qty=" & prQty & ", Issue Qty=" & isQty & ", Damage Qty=" & dgQty & ", Stock Qty=" & stQty
                        ' If the insert fails, that commodity and site is left out of the report,
                        ' a message names it, and the loop carries on.
                        Try
                            ' The insert has no column list, so the values must follow the table's
                            ' column order. Transfer_In receives transfers in plus milk returns
                            ' and expiries. The valuation is written as a quoted text value,
                            ' unlike the other figures.
                            st = "insert into Issue_ItemTemp values(" & grn & ",?,?,?," & SqlNum(prQty) & "," & SqlNum(rptQty) & "," & SqlNum(StQty1 + Expiry) & "," & SqlNum(isQty) & _
                                "," & SqlNum(retQty) & "," & SqlNum(StQty2) & "," & SqlNum(dgQty) & "," & SqlNum(stQty) & "," & SqlNum(newIssueQty) & ",'" & SqlNum(costRate) & "')"
                            ' The three text parameters fill the three "?" placeholders in order:
                            ' commodity, unit and site.
                            cmd = New OleDbCommand(st, cn) : AddTextParams(cmd, Commo, unit, SiteName) : cmd.ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox("Could not add " & Commo & " (" & SiteName & ") to the report; totals exclude it." & vbCrLf & ex.Message)
                        End Try
                    End If

                End If

            Next
            ' Pairs with zero opening, purchase, issue and balance are dropped, so items with no
            ' activity do not appear in the report.
            st = "delete from  Issue_ItemTemp where NewIssueQty=0 and PurchaseQty=0 and IssueQty=0 and BalanceQty=0"
            cmd = New OleDbCommand(st, cn) : cmd.ExecuteNonQuery()

            st = "select GRNno,Commodity,Unit,Location,ReceiveQty,IssueQty,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            st = "select Commodity,Unit,Location,NewIssueQty as Opening, PurchaseQty,Transfer_In,IssueQty,PurchaseReturn,Transfer_Out,DamageQty as Shortage,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            ' Grouping by commodity and unit sums each item over all sites, so the site does not
            ' appear in the grid. Unit is selected twice, which makes twelve columns: Commodity,
            ' Unit, Unit, Opening, Purchase, TransferIn, Issue, Purchase_Return, TransferOut,
            ' Shortage, Balance and Valuation. Balance and Valuation come back as formatted text.
            st = "select Commodity, Unit,Unit, sum(NewIssueQty) as Opening, sum(PurchaseQty) as Purchase, sum(Transfer_In) as TransferIn, sum(IssueQty) as Issue, sum(PurchaseReturn) as Purchase_Return, sum(Transfer_Out) as TransferOut, sum(DamageQty) as Shortage, format(sum(BalanceQty),'#0.0##') as Balance,  format(sum(val(Comments)),'#0.00') as Valuation  from Issue_ItemTemp  group by Commodity,Unit,Unit order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet : r = adp.Fill(ds, "cha")
            If r = 0 Then
                ' No grouped rows means nothing survived the cleanup, so only the last item's
                ' summary text is shown.
                MsgBox(stPrint) : Exit Sub
            End If

            dg1.DataSource = ds : dg1.DataMember = "cha"
            dg1.Columns(0).Width = 300
            ' A width of 5 all but hides the first Unit column. The second Unit column, index 2,
            ' stays visible.
            dg1.Columns(1).Width = 5
            dg1.Columns(2).Width = 100
            ' Freezing column 3 also freezes every column to its left, so the names and the
            ' opening figure stay in view while scrolling sideways.
            dg1.Columns(3).Frozen = True
            dg1.Columns(3).Width = 80
            dg1.Columns(4).Width = 80
            dg1.Columns(5).Width = 80
            dg1.Columns(6).Width = 80
            dg1.Columns(7).Width = 100
            dg1.Columns(8).Width = 80
            dg1.Columns(9).Width = 80
            dg1.Columns(10).Width = 80
            ' The record count is taken before the totals row is added, so it counts data rows
            ' only.
            co2.Text = "No.of Record Found:" & r

            ' Uses an empty row added above the new-row line as the totals row.
            ds.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' The totals row is the second-last grid row. This holds only while the grid shows its
            ' new-row line as the last row.
            Dim maxR As Integer = dg1.Rows.Count - 2
            Dim dr As DataGridViewRow = dg1.Rows(maxR)
            Dim totQty As Double = 0
            Dim totAmt As Double = 0
            dr.Cells(0).Value() = "  TOTAL ="
            dr.DefaultCellStyle.BackColor = LightPink
            dr.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Columns from index 2 onward are totalled. For the Unit column in index 2, Val of
            ' text such as "KG" is 0, so that column's total shows 0.00.
            For col As Integer = 2 To dg1.ColumnCount - 1
                totQty = 0
                ' Every grid row is summed, including the still-empty totals row and the new-row
                ' line. An empty totals cell gives "" and is skipped. A missing value makes
                ' ToString throw, and that row is ignored by the empty Catch.
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(col).Value.ToString <> "" Then
                            ' Val reads the leading number of the formatted text. For example,
                            ' Balance cells "19.0" and "4.25" total 23.25, which is written as
                            ' "23.25".
                            totQty = totQty + Val(dg1.Rows(p).Cells(col).Value.ToString())
                        End If
                    Catch ex As Exception

                    End Try
                Next
                dr.Cells(col).Value = Format(totQty, "0.00")
            Next

        Catch ex As Exception
            ' Any failure in the run ends up here. The same message is shown whatever the cause,
            ' with the exception details appended, and the report stops where it failed.
            MsgBox("Opening Balance not set." + ex.ToString()) : Exit Sub
        Finally
            ' This runs after every exit, including the early Exit Sub paths, so cn is closed and
            ' the cursor is restored even when the report is incomplete.
            cn.Close() : Cursor = Cursors.Default
        End Try

    End Sub

End Class
End Namespace
