' Finishes a rice purchase entry. It totals the net amount, saves the totals to the purchase
' master row and posts a matching row in the buyer's own ledger table. Handlers on the item fields
' keep the values chained: rate times quantity gives amount, minus discount gives the taxable
' amount, the three GST rates give tax amounts, and their sum plus the taxable amount gives the
' net. Other handlers fill fields from grid double-clicks, load site lists, total selected grid
' cells and open related forms. Report buttons refill the RateAmtTemp table and set stPrint and
' [Type] before opening RepotPRINT. The connections cn and cnLeg, the command cmd, the adapter adp
' and the string st are class-level and reused by every handler.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both the finalS and SAVE buttons run this. fAmt is recomputed first because totA's change
    ''' handler is the only other place that sums it, so edits to insu, fri, tcs or tds would
    ''' otherwise not be counted.
    ''' </summary>
    Private Sub finalS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finalS.Click, SAVE.Click
        ' This runs before the Try, so any non-numeric field throws without the message box. For
        ' example, totA 1000, insu 20, fri 50, tcs 1 and tds 0 give 1071.
        fAmt.Text = CDbl(totA.Text) + 0 + CDbl(insu.Text) + 0 + CDbl(fri.Text) + 0 + CDbl(tcs.Text) + 0 + CDbl(tds.Text)

        Try

            '  Update Purchase Master Db.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            ' OleDb binds ? parameters by position, so the AddWithValue calls below must follow
            ' this exact order, with PurchaseId last.
            st = "update PurchaseMaster  set Freight=?,Issurance=?,NetAmount=?, LabourCost=?,TCS=?, TDS=? where PurchaseId=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(fri.Text))
            cmd.Parameters.AddWithValue("?", CDbl(insu.Text))
            cmd.Parameters.AddWithValue("?", CDbl(fAmt.Text))
            cmd.Parameters.AddWithValue("?", CDbl(Lcost.Text))
            cmd.Parameters.AddWithValue("?", CDbl(tcs.Text))
            cmd.Parameters.AddWithValue("?", CDbl(tds.Text))
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()
            ' insert into Ledger

            If cnLeg.State = ConnectionState.Closed Then
                cnLeg.Open()
            End If
            ' The master update above has already been executed by this point, so an unknown
            ' ledger skips only the ledger posting.
            Dim lid As Integer = 0
            'Credit Ledger
            lid = LedgerId(cBuy.Text)
            ' A LedgerId result of 0 is treated as no ledger. Exit Sub still runs the Finally
            ' block, so cnLeg is closed.
            If lid = 0 Then
                MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.")
                Exit Sub
            Else
            End If

            ' A Cash buyer gets a 'Cr' row with the amount in the sixth value. Any other buyer
            ' gets a 'Dr' row with the amount in the seventh value.
            If cBuy.Text = "Cash" Then
                Try

                    ' Each ledger has its own table named from its id, so lid 17 gives L17. The
                    ' insert lists no columns, so its values must match that table's column order.
                    st = "insert into L" & lid & " values(?,?,'Cr',?,'Purchase',?,0,?)"
                    cmdLeg = New OleDbCommand(st, cnLeg)
                    cmdLeg.Parameters.AddWithValue("?", CDbl(vno.Text))
                    cmdLeg.Parameters.AddWithValue("?", cdat.Text)
                    cmdLeg.Parameters.AddWithValue("?", "Store-Purchase(No.-" & cNo.Text & ")")
                    cmdLeg.Parameters.AddWithValue("?", CDbl(fAmt.Text))
                    cmdLeg.Parameters.AddWithValue("?", crem.Text)
                    cmdLeg.ExecuteNonQuery()
                Catch ex As Exception
                    ' If the insert throws, the row for this voucher number is updated instead, so
                    ' saving twice rewrites the amount.
                    st = "Update L" & lid & " set Debit=? where vNo=?"
                    cmdLeg = New OleDbCommand(st, cnLeg)
                    cmdLeg.Parameters.AddWithValue("?", CDbl(fAmt.Text))
                    cmdLeg.Parameters.AddWithValue("?", CDbl(vno.Text))
                    If cmdLeg.ExecuteNonQuery() = 0 Then
                        ' A bare Throw inside the Catch rethrows the insert's exception. The outer
                        ' Catch then shows it.
                        Throw
                    End If

                End Try

            Else

                Try

                    ' The remark holds the invoice number and date, so inv 45 gives "P.InvNo-45("
                    ' plus the invoice date and ")".
                    st = "insert into L" & lid & " values(?,?,'Dr',?,'Purchase Journal',0,?,?)"
                    cmdLeg = New OleDbCommand(st, cnLeg)
                    cmdLeg.Parameters.AddWithValue("?", CDbl(vno.Text))
                    cmdLeg.Parameters.AddWithValue("?", cdat.Text)
                    cmdLeg.Parameters.AddWithValue("?", "Store-Purchase(No.-" & cNo.Text & ")")
                    cmdLeg.Parameters.AddWithValue("?", CDbl(fAmt.Text))
                    cmdLeg.Parameters.AddWithValue("?", "P.InvNo-" & inv.Text & "(" & invDat.Text & ")")
                    cmdLeg.ExecuteNonQuery()
                Catch ex As Exception
                    ' Remark is refreshed along with Credit, so a resave after correcting the
                    ' invoice details updates both.
                    st = "Update L" & lid & " set Credit=?,Remark=? where vNo=?"
                    cmdLeg = New OleDbCommand(st, cnLeg)
                    cmdLeg.Parameters.AddWithValue("?", CDbl(fAmt.Text))
                    cmdLeg.Parameters.AddWithValue("?", "P.InvNo-" & inv.Text & "(" & invDat.Text & ")")
                    cmdLeg.Parameters.AddWithValue("?", CDbl(vno.Text))
                    If cmdLeg.ExecuteNonQuery() = 0 Then
                        Throw
                    End If

                End Try
            End If
            MsgBox(" Successfully Ledger Saved.")


        Catch ex As Exception
            ' Failures on either connection end here. The purchase master update is not undone if
            ' the ledger step fails.
            MsgBox(ex.ToString)
        Finally
            ' Only cnLeg is closed here. cn stays open for later handlers.
            cnLeg.Close()
        End Try
    End Sub

    Private Sub toBan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub rd22_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd22.CheckedChanged

    End Sub

    Private Sub rd22_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd22.Click
        ' "Direct Purchase" is not "Cash", so finalS_Click takes the 'Dr' branch, and LedgerId
        ' must find a ledger under this name.
        cBuy.Text = "Direct Purchase"
    End Sub

    Private Sub amt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.Click, rat.Leave
        Try
            ' This also runs when rat loses focus. For example, rat 32.5 and qt 40 give "1300.00".
            amt.Text = Format((CDbl(rat.Text) * CDbl(qt.Text)), "0.00")
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try
    End Sub


    Private Sub CGSTamt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        netCalcu()

    End Sub

    Private Sub ttax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.Click

    End Sub
    ''' <summary>
    ''' CLng rounds the sum to a whole number, using round-half-to-even, before it is formatted. For
    ''' example, 1250 + 78.40 = 1328.4, which becomes 1328 and then "1328.00". Bad input leaves net
    ''' unchanged.
    ''' </summary>
    Sub netCalcu()
        Try

            Dim x As Long = CLng(CDbl(tblAmt.Text) + 0 + CDbl(ttax.Text))
            net.Text = Format(x, "0.00")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ttax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.TextChanged
        ' ttax changes whenever any GST amount changes, so net follows every tax edit.
        netCalcu()

    End Sub

    Private Sub net_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles net.Leave, net.Click
        netCalcu()
    End Sub

    Private Sub less_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dis.TextChanged
        Try
            ' This fires on each keystroke in dis. For example, amt 1300 and dis 50 give 1250. The
            ' GST amounts are not recomputed here; they are recalculated only when a rate field
            ' loses focus or an amount field is clicked.
            tblAmt.Text = CDbl(amt.Text) + 0 - CDbl(dis.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dg1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' The header (RowIndex -1) and the grid's last row are both rejected.
            If (e.RowIndex < 0 Or (e.RowIndex = dg1.RowCount() - 1)) Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If

            ' Cells are read by position, so the grid's column order must match these assignments.
            ' A null cell makes ToString throw, which is reported by the Catch.
            cNo.Text = dg1.Rows(e.RowIndex).Cells(0).Value.ToString
            comm.Text = dg1.Rows(e.RowIndex).Cells(1).Value.ToString
            uni.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString
            dis.Text = dg1.Rows(e.RowIndex).Cells(3).Value.ToString
            qt.Text = dg1.Rows(e.RowIndex).Cells(4).Value.ToString
            rat.Text = dg1.Rows(e.RowIndex).Cells(5).Value.ToString
            amt.Text = dg1.Rows(e.RowIndex).Cells(6).Value.ToString
            CGSTrat.Text = dg1.Rows(e.RowIndex).Cells(7).Value.ToString
            costRate.Text = dg1.Rows(e.RowIndex).Cells(8).Value.ToString
            CGSTamt.Text = dg1.Rows(e.RowIndex).Cells(9).Value.ToString
            ' tblAmt is set after dis and amt, so the stored taxable amount replaces what dis's
            ' change handler computed from the previous amt.
            tblAmt.Text = dg1.Rows(e.RowIndex).Cells(10).Value.ToString
            net.Text = dg1.Rows(e.RowIndex).Cells(11).Value.ToString
            TyNa.Text = dg1.Rows(e.RowIndex).Cells(12).Value.ToString
            SGSTrat.Text = dg1.Rows(e.RowIndex).Cells(13).Value.ToString
            ' When SGSTamt or IGSTamt changes after net has been set, the tax handlers rewrite
            ' ttax and then net through netCalcu.
            SGSTamt.Text = dg1.Rows(e.RowIndex).Cells(14).Value.ToString
            IGSTrat.Text = dg1.Rows(e.RowIndex).Cells(15).Value.ToString
            IGSTamt.Text = dg1.Rows(e.RowIndex).Cells(16).Value.ToString
            hsn.Text = dg1.Rows(e.RowIndex).Cells(17).Value.ToString
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub oilP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cBuy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.TextChanged

    End Sub

    Private Sub TyNa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TyNa.Click
        ' The site list is reloaded from CommoLocation on every click. r is the row count returned
        ' by Fill.
        st = "select distinct SiteName from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        TyNa.Items.Clear()
        Dim co As Integer = 0
        For co = 0 To r - 1
            TyNa.Items.Add(ds1.Tables("cha").Rows(co).Item(0).ToString)
        Next
    End Sub

    Private Sub CGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTrat.Leave, CGSTamt.Click
        Try
            ' The tax is the taxable amount times the rate over 100. For example, 1250 × 2.5 / 100
            ' gives "31.25".
            Dim x As Double = (CDbl(tblAmt.Text) * (CDbl(CGSTrat.Text))) / 100.0
            CGSTamt.Text = Format(x, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SGSTrat.Leave, SGSTamt.Click
        Try
            Dim x As Double = (CDbl(tblAmt.Text) * (CDbl(SGSTrat.Text))) / 100.0
            SGSTamt.Text = Format(x, "0.00")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub IGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IGSTrat.Leave, IGSTamt.Click
        Try
            Dim x As Double = (CDbl(tblAmt.Text) * (CDbl(IGSTrat.Text))) / 100.0
            IGSTamt.Text = Format(x, "0.00")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CGSTamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTamt.TextChanged, SGSTamt.TextChanged, IGSTamt.TextChanged
        Try
            ' Any blank or non-numeric tax amount makes CDbl throw, so ttax changes only when all
            ' three amounts are numeric.
            ttax.Text = CDbl(CGSTamt.Text) + 0 + CDbl(SGSTamt.Text) + 0 + CDbl(IGSTamt.Text)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub totB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totA.TextChanged
        Try
            ' This runs only when totA changes. finalS_Click repeats the sum before saving.
            fAmt.Text = CDbl(totA.Text) + 0 + CDbl(insu.Text) + 0 + CDbl(fri.Text) + 0 + CDbl(tcs.Text) + 0 + CDbl(tds.Text)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        'Purchase Quantity/Rate/Amt
        st = "select Commodity,sum(Qty) as Quantity,Avg(Rate) as AvgRate,sum(Amount) as TotalAmount  from PurchaseItem ii,PurchaseMaster mm where mm.PurchaseId=ii.PurchaseId and  cdate(Purchase_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Commodity  order by 1"
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If

        Dim rep As RepotPRINT
        ' RateAmtTemp is shared by every report button, so it is emptied first and the report
        ' shows only this run's rows.
        st = "delete from RateAmtTemp"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        st = "insert into RateAmtTemp(iName,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,mm.Purchase_Date,Unit,ii.PurchaseId,Buyer,format(GSTAmt+SGSTAmt,'0.00') as GstAmount,format(Qty,'0') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')"
        ' Rows are grouped by commodity plus HSN, for example "Rice(HSN-" plus the code and ")".
        ' Avg(Rate) is a plain mean, so rates 30 and 40 give 35 whatever the quantities are.
        st = "insert into RateAmtTemp(iName,Qty,Rate,Amount) select Commodity&'(HSN-'&HSN_or_ACS&')',sum(Qty) as Quantity,Avg(Rate) as AvgRate,sum(Amount) as TotalAmount  from PurchaseItem ii,PurchaseMaster mm where mm.PurchaseId=ii.PurchaseId and  cdate(Purchase_Date) between cdate(?) and cdate(?) group by Commodity&'(HSN-'&HSN_or_ACS&')'  order by 1"
        cmd = New OleDbCommand(st, cn)
        cmd.Parameters.AddWithValue("?", dp1.Text)
        cmd.Parameters.AddWithValue("?", dp2.Text)
        cmd.ExecuteNonQuery()
        ' Every row gets the report title in ToDate and the date range text in FromDate.
        st = "update RateAmtTemp set ToDate='Purchase Report',FromDate=?"
        cmd = New OleDbCommand(st, cn)
        cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
        cmd.ExecuteNonQuery()
        ' [Type] and stPrint are set before RepotPRINT is created. Any read of them while the form
        ' loads therefore sees this report's values.
        [Type] = "PurchDetail-3"
        stPrint = "select * from RateAmtTemp order by iName"
        rep = New RepotPRINT()
        rep.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' An empty party means no buyer filter, so all buyers are included.
        purReport("")
        [Type] = "PurchDetail-2"
        ' Title holds Purchase_Date, so this orders the rows by purchase date.
        stPrint = "select * from RateAmtTemp order by cdate(Title)"
        Dim rep As RepotPRINT
        rep = New RepotPRINT()
        rep.Show()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' The current buyer text is used as the Buyer filter.
        purReport(cBuy.Text)

        [Type] = "PurchDetail-2"
        stPrint = "select * from RateAmtTemp order by cdate(Title)"
        Dim rep As RepotPRINT
        rep = New RepotPRINT()
        rep.Show()

    End Sub

    ''' <summary>
    ''' This writes one RateAmtTemp row per purchase item in the dp1–dp2 range. The dates are passed
    ''' as text and converted by cdate, so they follow the regional date format.
    ''' </summary>
    Public Sub purReport(ByVal party As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The filtered query has a third ? for Buyer. The parameter is added only when party
            ' is not empty, which keeps the counts equal.
            If party = "" Then
                ' In this mapping ToDate holds the HSN, Title the date, Charge the purchase id,
                ' Remark the buyer and LoadingRate the formatted GST total.
                st = "insert into RateAmtTemp(iName,ToDate,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,HSN_or_ACS,mm.Purchase_Date,Unit,ii.PurchaseId,Buyer,format(CGSTAmt+SGSTAmt+IGSTAmt,'0.00') as GstAmount,format(Qty,'0') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate(?) and cdate(?)"

            Else

                st = "insert into RateAmtTemp(iName,ToDate,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,HSN_or_ACS,mm.Purchase_Date,Unit,ii.PurchaseId,Buyer,format(CGSTAmt+SGSTAmt+IGSTAmt,'0.00') as GstAmount,format(Qty,'0') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate(?) and cdate(?) and Buyer=?"

            End If
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            If party <> "" Then
                cmd.Parameters.AddWithValue("?", party)
            End If
            cmd.ExecuteNonQuery()
            st = "update RateAmtTemp set ToDate='Purchase Report',FromDate='" & dp1.Text & " To " & dp2.Text & "'"
            ' Only FromDate is overwritten, so ToDate keeps each row's HSN.
            st = "update RateAmtTemp set FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' cn is closed here, unlike in Button7_Click.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm2.Click
        ' cNo must also be numeric, because CDbl below runs outside any Try.
        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Exit Sub
        End If
        st = "select  * from PurchaseItem where PurchaseId=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
        Dim dsP As New DataSet
        r = adp.Fill(dsP, "cha")
        ' When there are no items, both grids are bound to a new empty DataSet, which clears them.
        If r = 0 Then
            MsgBox(" No Item Present.")
            ds1 = New DataSet
            dg1.DataSource() = ds1
            dg2.DataSource() = ds1
            Exit Sub
        End If
        comm2.Items.Clear()
        Dim co As Integer = 0
        For co = 0 To r - 1
            ' The second column of PurchaseItem is taken by position.
            comm2.Items.Add(dsP.Tables("cha").Rows(co)(1))
        Next
    End Sub

    Private Sub dg2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellContentClick, dg1.CellContentClick

    End Sub

    Private Sub dg2_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellDoubleClick
        Try
            ' The same row rule applies as in dg1: the header and the last row are refused.
            If (e.RowIndex < 0 Or (e.RowIndex = dg2.RowCount() - 1)) Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If

            comm2.Text = dg2.Rows(e.RowIndex).Cells(0).Value.ToString
            sit.Text = dg2.Rows(e.RowIndex).Cells(1).Value.ToString
            posQ.Text = dg2.Rows(e.RowIndex).Cells(2).Value.ToString

        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click, dgSum.Click
        ' Sum of Selected Trans. adds up cells of dg2, Sum of Selected Item those of dg1.
        Dim g As DataGridView = If(sender Is dgSum, dg1, dg2)
        Dim selectedCellCount As Integer = g.GetCellCount(DataGridViewElementStates.Selected)
        If selectedCellCount > 0 Then
            MessageBox.Show("No of cells selected=" & selectedCellCount)
            Dim i As Integer
            ' When every cell is selected, only a message is shown and nothing is summed.
            If g.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & selectedCellCount, "Selected Cells")
            Else
                'using stringbuilder class
                Try
                    Dim builder As New System.Text.StringBuilder()
                    Dim t As Double = 0
                    For i = 0 To (selectedCellCount - 1) Step 1
                        builder.Append("Item " & i + 1 & " : " & g.SelectedCells(i).Value.ToString())
                        ' A single non-numeric or empty cell abandons the whole sum and shows
                        ' "Invalid Data.".
                        t = t + CDbl(g.SelectedCells(i).Value.ToString())
                        builder.Append(Environment.NewLine)
                    Next i
                    ' Rounding to five decimals hides floating-point noise: 0.1 + 0.2 =
                    ' 0.30000000000000004, which becomes 0.3.
                    t = CDbl(Format(t, "0.00000"))
                    builder.Append("Total:(" & selectedCellCount & ") = " & t)
                    Dim f As New Sum_Display
                    f.t1.Text = builder.ToString
                    f.Text = "Selected Cells Values."
                    f.Show()
                    f.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try

            End If
        End If

    End Sub

    Private Sub saveDocu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveDocu.Click
        ' Or evaluates both sides. Either field being empty stops the handler.
        If cNo.Text.Trim = "" Or cBuy.Text = "" Then
            MsgBox(" Empty Field Data.")
            Exit Sub
        End If
        If Not cNo.Text = "" Then
            ' The Photo folder under the startup path is created before the document form opens.
            ' That form receives the purchase id through bno.
            If Not IO.Directory.Exists(Application.StartupPath & "\Photo") Then
                IO.Directory.CreateDirectory(Application.StartupPath & "\Photo")
            End If

            Dim f As New SetDocumentChall
            f.bno = cNo.Text
            f.Show()
        Else
            MsgBox("PurchaseId Not Given.")
        End If
    End Sub

    Private Sub sit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.Click
        st = "select distinct SiteName from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        sit.Items.Clear()
        Dim co As Integer = 0
        For co = 0 To r - 1
            sit.Items.Add(ds1.Tables("cha").Rows(co).Item(0).ToString)
        Next
    End Sub

    Private Sub sit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.SelectedIndexChanged

    End Sub

    Private Sub viewPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewPO.Click

        If po_no.Text.Trim = "" Then
            MsgBox(" Empty PO NO.")
            Exit Sub
        End If
        Dim f As New Material_PO
        ' The PO number is copied into the new form's po_no box before the form is shown.
        f.po_no.Text = po_no.Text
        f.Show()

    End Sub
End Class
End Namespace
