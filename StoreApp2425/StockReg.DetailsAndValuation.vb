' Builds a stock register for one commodity, one site, both or neither, and can turn it into a
' valued purchase report. details_Click picks one of four list queries from the commodity and site
' boxes and passes it to filter with a mode number. For each listed commodity and site, filter
' adds up the movements from the stock tables, writes one row to Issue_ItemTemp, drops rows where
' every value is zero, and binds what is left to dg1. Button1_Click first reruns that register. It
' then fills PurchasePrint from the purchase tables, rescales each kept line to the register's
' quantity, and opens RepotPRINT. Both handlers share st, cmd, adp and cn.
Namespace Global.StoreApp2425
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    Private Sub details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles details.Click

        ' These five commodities show only a message, and no query runs for them.
        If cnam.Text = "SKIM MILK" Then
            MsgBox("SKIM MILK can not be viewed. Instead use 'Cream Production'.")
        ElseIf cnam.Text = "LOOSE KHOA" Then
            MsgBox("It can not be viewed. Instead use 'KHOA Production'.")
        ElseIf cnam.Text = "LOOSE GHEE" Then
            MsgBox("It can not be viewed. Instead use 'GHEE Production'.")
        ElseIf cnam.Text = "LOOSE PANEER" Then
            MsgBox("It can not be viewed. Instead use 'PANEER Production'.")
        ElseIf cnam.Text = "LOOSE CHHANA" Then
            MsgBox("It can not be viewed. Instead use 'CHHANA Production'.")
        Else
            ' The wait cursor is set back to the default in filter's Finally block.
            Me.Cursor = Cursors.WaitCursor
            Dim p_po As Integer = 0
            ' Single quotes are doubled, so a name with an apostrophe still gives valid SQL when
            ' it is joined into the query strings below.
            Dim commodity As String = Replace(cnam.Text, "'", "''")
            Dim site As String = Replace(God.Text, "'", "''")
            ' An empty box or "NA" means nothing was chosen there. For example, God "NA" with cnam
            ' "" lists every unit, commodity and site pair, using mode 1.
            If (God.Text = "" Or God.Text = "NA") And (cnam.Text = "" Or cnam.Text = "NA") Then
                p_po = 1
                st = "select Unit,Commodity,SiteName from CommoLocation union select Unit,Commodity,SiteName from ProcessItem union select Unit,Commodity,ToSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID  union select Unit,Commodity,FromSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID"
            ElseIf Not (God.Text = "" Or God.Text = "NA") And (cnam.Text <> "" And cnam.Text <> "NA") Then
                p_po = 4
                st = "select  Unit,Commodity,SiteName from CommoLocation where Commodity='" & commodity & "' and SiteName='" & site & "' union select  Unit,Commodity,SiteName from ProcessItem where Commodity='" & commodity & "' and SiteName='" & site & "'"
            ElseIf (cnam.Text = "" Or cnam.Text = "NA") Then
                p_po = 2
                st = "select Unit,Commodity from CommoLocation where SiteName='" + site + "'"
                st = "select Unit,Commodity,SiteName from CommoLocation where SiteName='" & site & "' union select Unit,Commodity,SiteName from ProcessItem where SiteName='" & site & "'  union select Unit,Commodity,ToSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND ToSite='" & site & "'  union select Unit,Commodity,FromSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND FromSite='" & site & "'"
            Else
                p_po = 3
                st = "select  Unit,SiteName from CommoLocation where Commodity='" & commodity & "' union select  Unit,SiteName from ProcessItem where Commodity='" & commodity & "' union select Unit,FromSite from SiteToSiteItem where Commodity='" & commodity & "'  union select Unit,ToSite from SiteToSiteMaster m, SiteToSiteItem i where m.ID=i.ID AND Commodity='" & commodity & "'"
            End If
            Call filter(st, p_po)
        End If
    End Sub
    ''' <summary>
    ''' flagin tells the loop which query columns hold the commodity and site. It must match the
    ''' mode that details_Click passed. The connection is always closed in Finally, even after the
    ''' early Exit Sub exits.
    ''' </summary>
    Sub filter(ByVal ss As String, ByVal flagin As Integer)
        ' The grid is bound to an empty DataSet before the rebuild. If the run fails, the grid
        ' stays blank instead of showing stale rows.
        ds1 = New DataSet
        dg1.DataSource = ds1
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The temp table is emptied so each run holds only the current selection.
            ' Button1_Click later reads these rows.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = ss
            Dim obj, obj11, obj111, obj11222, obj11PUR, obj11PurRetu, obj44, obj222, obj333, objMilkReturn, ObjMilkExpi As DataSet
            Dim cnt As Integer
            Dim opst, stock, transferIn, Purchase, Issue, Receive, damage, Purchase_Return, Transferstock As Double
            Dim item, sitnm, grno, unit As String
            adp = New OleDb.OleDbDataAdapter(st, cn)
            obj = New DataSet
            ' VB evaluates the For bound cnt - 1 once. Later reuse of cnt for each Fill does not
            ' change how many rows are visited.
            cnt = adp.Fill(obj, "cha")
            If cnt = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If

            Dim l As Integer
            For l = 0 To cnt - 1
                ' grno is a String, so this stores "0". It is written as the first value of every
                ' inserted row.
                grno = 0
                item = "" : sitnm = ""
                unit = ""
                unit = obj.Tables("cha").Rows(l).Item(0).ToString
                ' Mode 1 reads the commodity and site from columns 1 and 2, mode 2 reads the
                ' commodity from column 1, mode 3 reads the site from column 1, and mode 4 reads
                ' both from the boxes.
                If flagin = 1 Then
                    item = obj.Tables("cha").Rows(l).Item(1).ToString
                    sitnm = obj.Tables("cha").Rows(l).Item(2).ToString
                End If
                If flagin = 2 Then
                    item = obj.Tables("cha").Rows(l).Item(1).ToString
                    sitnm = God.Text
                End If
                If flagin = 3 Then
                    item = cnam.Text
                    sitnm = obj.Tables("cha").Rows(l).Item(1).ToString
                End If
                If flagin = 4 Then
                    item = cnam.Text
                    sitnm = God.Text
                End If
                ' SKIM MILK rows are skipped without writing any temp row.
                If item = "SKIM MILK" Then GoTo ne

                opst = 0

                ' The opening stock is the third column of the first matching CommoLocation row.
                ' It stays 0 when there is no match.
                st = "select * from CommoLocation where Commodity=? and SiteName=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                adp.SelectCommand.Parameters.AddWithValue("@SiteName", sitnm)
                obj333 = New DataSet
                Dim cnto As Integer
                cnto = adp.Fill(obj333, "cha")
                If cnto <> 0 Then
                    opst = obj333.Tables("cha").Rows(0).Item(2).ToString
                End If

                ' Sum returns one row even when nothing matches, and its value converts to "". The
                ' <> "" test leaves the total at 0 in that case, and the same pattern repeats for
                ' each total below.
                st = "select Sum(Qty) from PurchaseItem  where Commodity=? and SiteName=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                adp.SelectCommand.Parameters.AddWithValue("@SiteName", sitnm)
                obj11PUR = New DataSet
                cnt = adp.Fill(obj11PUR, "cha")
                Purchase = 0
                If obj11PUR.Tables("cha").Rows(0).Item(0).ToString <> "" Then Purchase = obj11PUR.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from PurchaseItemRetu  where Commodity=? and SiteName=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                adp.SelectCommand.Parameters.AddWithValue("@SiteName", sitnm)
                obj11PurRetu = New DataSet
                cnt = adp.Fill(obj11PurRetu, "cha")

                Purchase_Return = 0
                If obj11PurRetu.Tables("cha").Rows(0).Item(0).ToString <> "" Then Purchase_Return = obj11PurRetu.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from MilkCollectReturn  where Commodity=? and SiteName=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                adp.SelectCommand.Parameters.AddWithValue("@SiteName", sitnm)
                objMilkReturn = New DataSet
                cnt = adp.Fill(objMilkReturn, "cha")
                ' Milk collection returns and expiries are added together. The total raises the
                ' stock and goes into the same report column as transfers in.
                Dim MilkReturn As Double = 0
                If objMilkReturn.Tables("cha").Rows(0).Item(0).ToString <> "" Then MilkReturn = objMilkReturn.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from MilkCollectExpiry  where Commodity=? and SiteName=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                adp.SelectCommand.Parameters.AddWithValue("@SiteName", sitnm)
                ObjMilkExpi = New DataSet
                cnt = adp.Fill(ObjMilkExpi, "cha")
                If ObjMilkExpi.Tables("cha").Rows(0).Item(0).ToString <> "" Then MilkReturn = MilkReturn + CDbl(ObjMilkExpi.Tables("cha").Rows(0).Item(0).ToString)

                ' ProcessItem is summed by commodity only. It counts as issue only when the site
                ' is "NA", "FACTORY" or empty, so every other site shows zero issue.
                st = "select Sum(Qty) from ProcessItem  where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                obj44 = New DataSet
                cnt = adp.Fill(obj44, "cha")
                Issue = 0
                If obj44.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    If sitnm = "NA" Or sitnm = "FACTORY" Or sitnm = "" Then Issue = obj44.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select Sum(Qty) from ProcessItemOther  where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                obj222 = New DataSet
                cnt = adp.Fill(obj222, "cha")
                If obj222.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    If sitnm = "NA" Or sitnm = "FACTORY" Or sitnm = "" Then Issue = Issue + Val(obj222.Tables("cha").Rows(0).Item(0).ToString)
                End If

                ' Transfers in match ToSite through the master table. Transfers out (below) match
                ' FromSite on the item rows.
                st = "select Sum(Qty) from SiteToSiteItem i,SiteToSiteMaster m  where m.ID=i.ID and Commodity=? and ToSite=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                adp.SelectCommand.Parameters.AddWithValue("@ToSite", sitnm)
                obj11 = New DataSet
                cnt = adp.Fill(obj11, "cha")
                transferIn = 0
                If obj11.Tables("cha").Rows(0).Item(0).ToString <> "" Then transferIn = obj11.Tables("cha").Rows(0).Item(0).ToString

                st = "select Sum(Qty) from SiteToSiteItem  where Commodity=? and FromSite=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                adp.SelectCommand.Parameters.AddWithValue("@FromSite", sitnm)
                obj111 = New DataSet
                cnt = adp.Fill(obj111, "cha")
                Transferstock = 0
                If obj111.Tables("cha").Rows(0).Item(0).ToString <> "" Then Transferstock = obj111.Tables("cha").Rows(0).Item(0).ToString

                ' Shortages reduce the stock and are shown in the Shortage column.
                st = "select Sum(Qty) from ShortageItem  where Commodity=? and FromSite=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", item)
                adp.SelectCommand.Parameters.AddWithValue("@FromSite", sitnm)
                obj11222 = New DataSet
                cnt = adp.Fill(obj11222, "cha")
                damage = 0
                If obj11222.Tables("cha").Rows(0).Item(0).ToString <> "" Then damage = obj11222.Tables("cha").Rows(0).Item(0).ToString
                ' Format followed by the implicit conversion back to Double rounds each total to
                ' three decimals.
                Purchase = Format(Purchase, "0.000")
                Receive = 0
                transferIn = Format(transferIn, "0.000")
                Purchase_Return = Format(Purchase_Return, "0.000")
                Issue = Format(Issue, "0.000")
                Transferstock = Format(Transferstock, "0.000")
                damage = Format(damage, "0.000")
                ' For example, opening 10 + purchase 5 + returns 1 + transfer in 2 − purchase
                ' return 1 − issue 3 − transfer out 4 − damage 0.5 = 9.5.
                stock = Format(opst + Purchase + MilkReturn + Receive + transferIn - Purchase_Return - Issue - Transferstock - damage, "0.000")
                ' stPrint keeps only the last item's summary. It is shown if every temp row is
                ' later removed as all zero.
                stPrint = item & " => Purchase Qty=" & Purchase & ", Issue Qty=" & Issue & ", Damage Qty=" & damage & ", Stock Qty=" & stock
                Try
                    ' Commodity, unit and site are bound in order to the three ? markers. If an
                    ' insert fails, only that row is left out, and the loop goes on.
                    st = "insert into Issue_ItemTemp values(" & grno & ",?,?,?," & SqlNum(Purchase) & "," & SqlNum(Receive) & "," & SqlNum(transferIn + MilkReturn) & "," & SqlNum(Issue) & "," & SqlNum(Purchase_Return) & "," & SqlNum(Transferstock) & "," & SqlNum(damage) & "," & SqlNum(stock) & "," & SqlNum(opst) & ",'')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Commodity", item)
                    cmd.Parameters.AddWithValue("@Unit", unit)
                    cmd.Parameters.AddWithValue("@Location", sitnm)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Could not add " & item & " (" & sitnm & ") to the report; totals exclude it." & vbCrLf & ex.Message)
                End Try
ne:
            Next
            ' A row is dropped only if opening, purchase, issue and balance are all zero. A row
            ' with only transfers or shortage is dropped too when those four are zero.
            st = "delete from  Issue_ItemTemp where NewIssueQty=0 and PurchaseQty=0 and IssueQty=0 and BalanceQty=0"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select GRNno,Commodity,Unit,Location,ReceiveQty,IssueQty,DamageQty,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            ' This select replaces the one above. It renames NewIssueQty to Opening and DamageQty
            ' to Shortage for the grid.
            st = "select Commodity,Unit,Location,NewIssueQty as Opening, PurchaseQty,Transfer_In,IssueQty,PurchaseReturn,Transfer_Out,DamageQty as Shortage,BalanceQty from Issue_ItemTemp  order by Commodity,Location"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            obj = New DataSet
            cnt = adp.Fill(obj, "cha")
            If cnt = 0 Then
                MsgBox(stPrint)
                Exit Sub
            End If
            ' The widths below are set by index and follow this select's column order. Freezing
            ' index 3 keeps Opening and the columns to its left in view during horizontal
            ' scrolling.
            dg1.DataSource = obj
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 300
            dg1.Columns(1).Width = 50
            dg1.Columns(2).Width = 200
            dg1.Columns(3).Frozen = True
            dg1.Columns(3).Width = 80
            dg1.Columns(4).Width = 80
            dg1.Columns(5).Width = 80
            dg1.Columns(6).Width = 80
            dg1.Columns(7).Width = 100
            dg1.Columns(8).Width = 80
            dg1.Columns(9).Width = 80
            dg1.Columns(10).Width = 80
            co2.Text = "No.of Record Found:" & cnt

        Catch ex As Exception
            ' Every failure in the method shows this same message, with the exception text added.
            MsgBox("Opening Balance not set." & ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' details_Click closes cn through filter, so the connection is reopened here. For the five
    ''' blocked commodities, filter does not run and the temp table keeps its previous rows.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        details_Click(sender, e)
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        ' The clearing, copy and label steps run outside the Try block, so their errors leave this
        ' handler unhandled.
        st = "delete from PurchasePrint"
        cmd = New OleDb.OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        ' The insert fills PurchasePrint's columns by name, as Access does. The positional reads
        ' below (21, 23, 24, 25, 27, 30, 33) follow PurchasePrint's own column order.
        st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments  from PurchaseMaster m,PurchaseItem i where (m.PurchaseId=i.PurchaseId) order by Commodity,m.PurchaseId"
        cmd = New OleDb.OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        ' Every copied line gets the same period label.
        st = "update PurchasePrint set Note1='Period Upto Date'"
        cmd = New OleDb.OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        Try
            ' Only purchase lines whose GRNno appears in the register just built are kept.
            st = "delete from PurchasePrint where GRNno not in(select GRNno from Issue_ItemTemp)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from PurchasePrint order by GRNno"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim l As Integer
            Dim purQty, commodity, grnNo As String
            Dim rate, lessAmt, amount, sgstAmt As Double
            Dim gstRate As Single
            Dim netAmt As Double
            Dim totqty, newLessAmt As Double
            Dim a As Integer = 0
            Dim sgstRate As Single
            Dim gst As Double
            ' a is 0, so every kept PurchasePrint row is visited.
            For l = a To r - 1
                Try
                    commodity = ds1.Tables("cha").Rows(l).Item(21).ToString
                    grnNo = ds1.Tables("cha").Rows(l).Item(23).ToString
                    purQty = ds1.Tables("cha").Rows(l).Item(24).ToString
                    rate = ds1.Tables("cha").Rows(l).Item(25).ToString
                    lessAmt = ds1.Tables("cha").Rows(l).Item(30).ToString
                    gstRate = ds1.Tables("cha").Rows(l).Item(27).ToString
                    sgstRate = ds1.Tables("cha").Rows(l).Item(33).ToString

                    ' grnNo is joined into the SQL without quotes, which works only for a numeric
                    ' GRNno.
                    st = "select *  from Issue_ItemTemp  where GRNno=" & grnNo
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    dsDepo = New DataSet
                    Dim srno As Integer
                    srno = adp.Fill(dsDepo, "cha")
                    ' A GRN with no temp row keeps its original purchase figures.
                    If srno = 0 Then GoTo next1
                    ' The eighth column of the first matching temp row becomes the new quantity.
                    totqty = dsDepo.Tables("cha").Rows(0).Item(7).ToString
                    ' LessAmt is scaled to the new quantity: lessAmt / purQty × totqty. For example,
                    ' 100 / 10 × 4 = 40. With rate 25: amount = 100, gst at gstRate = 5 is 5,
                    ' sgstAmt at sgstRate = 2.5 is 2.5, and net = 100 + 5 + 2.5 − 40 = 67.5.
                    newLessAmt = Format(lessAmt / CDbl(purQty) * totqty, "0.00")
                    amount = Format(CDbl(rate) * totqty, "0.00")
                    ' GST and SGST are percentages of the rescaled amount and are not rounded
                    ' here.
                    gst = gstRate * amount / 100
                    sgstAmt = sgstRate * amount / 100
                    netAmt = Format(amount + gst + sgstAmt - newLessAmt, "0.00")

                    ' Every PurchasePrint line with this GRNno gets the same rescaled figures.
                    st = "update PurchasePrint set Qty=" & totqty & ",Amount=" & Format(amount, "0.00") & ",GSTAmt=" & gst & ",SGSTAmt=" & sgstAmt & ",LessAmt=" & newLessAmt & ",NetAmt=" & Format(netAmt, "0.00") & " where GRNno=" & grnNo
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
next1:
            Next
            ' stPrint holds the report's query, and [Type] is set to "StockValue". Both are
            ' assigned before RepotPRINT is created.
            st = "select * from PurchasePrint order by Commodity"
            stPrint = st
            dsDepo = New DataSet
            ' The grid is rebound to an empty DataSet, which clears the register view.
            dg1.DataSource = dsDepo
            [Type] = "StockValue"

            Dim st11 As New RepotPRINT

            st11.Show()

        Catch ex As Exception
            ' Errors from the PurchasePrint steps inside the Try, or from opening the report, land
            ' here, and the connection is then closed.
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
End Namespace
