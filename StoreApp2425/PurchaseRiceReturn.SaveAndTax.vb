' Handles entry, saving, ledger posting, deletion and reporting of purchase returns in an
' Access-style database reached through OleDb. A return is built in order: saveMaster books a
' voucher number and inserts the PurchaseMasterRetu row, bsave_1 adds PurchaseItemRetu rows, and
' finalS writes the totals and posts the amount into the supplier's L-numbered ledger table. Item
' fields recalculate in a chain: rate and quantity give amount, amount less discount gives taxable
' value, and the tax rates give tax amounts, which give ttax and then net. Refreshing the grid
' through showItem resets totA, and that change recomputes fAmt. The handlers share the form-level
' st, adp, cmd, ds1, r, cn, Type and stPrint, overwriting them on every use. Reports empty a
' scratch table, refill it, and then open RepotPRINT.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class PurchaseRiceReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name, this runs on every keystroke in dis, keeping the taxable value current
    ''' while the discount is typed.
    ''' </summary>
    Private Sub less_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dis.TextChanged
        Try
            ' The "+ 0" turns the string sum into numeric addition, so amt "1000" and dis "50"
            ' give 950 and not a concatenation. Empty or non-numeric text throws, the error is
            ' swallowed, and tblAmt keeps its old value.
            tblAmt.Text = amt.Text + 0 - dis.Text
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads a double-clicked item row back into the entry fields. The cells are read in the same
    ''' control order that bsave_1 inserts (ReturnId, commodity, unit, discount, quantity, rate,
    ''' amount, CGST rate, cost rate, CGST amount, taxable, net, site, SGST rate and amount, IGST
    ''' rate and amount, HSN), so the grid's columns must keep that order.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' Rejects header clicks (row -1) and the grid's last row, which is the blank new-row
            ' line when adding rows is allowed.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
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
            tblAmt.Text = dg1.Rows(e.RowIndex).Cells(10).Value.ToString
            net.Text = dg1.Rows(e.RowIndex).Cells(11).Value.ToString
            TyNa.Text = dg1.Rows(e.RowIndex).Cells(12).Value.ToString
            SGSTrat.Text = dg1.Rows(e.RowIndex).Cells(13).Value.ToString
            SGSTamt.Text = dg1.Rows(e.RowIndex).Cells(14).Value.ToString
            IGSTrat.Text = dg1.Rows(e.RowIndex).Cells(15).Value.ToString
            IGSTamt.Text = dg1.Rows(e.RowIndex).Cells(16).Value.ToString
            hsn.Text = dg1.Rows(e.RowIndex).Cells(17).Value.ToString
        Catch ex As Exception
            ' A cell whose Value is Nothing makes ToString throw. Fields filled before that cell
            ' keep their new values.
            MsgBox("Check Selection." & ex.ToString)
        Finally
        End Try
    End Sub
    
    Private Sub oilP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    
    Private Sub cBuy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.TextChanged
    End Sub
    Private Sub TyNa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TyNa.Click
        ' Reloads the distinct site names on every click, so newly added locations appear. r is
        ' the row count returned by Fill, and zero rows leaves the list empty.
        st = "select distinct SiteName from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        TyNa.Items.Clear()
        For ii As Integer = 0 To r - 1
            TyNa.Items.Add(ds1.Tables("cha").Rows(ii).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Tax amount is the taxable value times the rate over 100, e.g. 950 × 2.5 / 100 = 23.75. It
    ''' recomputes only when the rate box is left or the amount box is clicked, because tblAmt's own
    ''' TextChanged handler does nothing.
    ''' </summary>
    Private Sub CGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTamt.Click, CGSTrat.Leave
        Try
            Dim amo As Double
            amo = CDbl(tblAmt.Text) * CDbl(CGSTrat.Text) / 100
            CGSTamt.Text = Format(amo, "0.00")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as CGST, applied to the SGST rate.
    ''' </summary>
    Private Sub SGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SGSTamt.Click, SGSTrat.Leave
        Try
            Dim amo As Double
            amo = CDbl(tblAmt.Text) * CDbl(SGSTrat.Text) / 100
            SGSTamt.Text = Format(amo, "0.00")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as CGST, applied to the IGST rate. On a blank or non-numeric rate the amount keeps
    ''' its previous value.
    ''' </summary>
    Private Sub IGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IGSTamt.Click, IGSTrat.Leave
        Try
            Dim amo As Double
            amo = CDbl(tblAmt.Text) * CDbl(IGSTrat.Text) / 100
            IGSTamt.Text = Format(amo, "0.00")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Any change to one of the three tax amounts re-totals ttax, e.g. 23.75 + 23.75 + 0 = 47.5. A
    ''' blank amount makes CDbl throw, and ttax keeps its stale value. A change to ttax in turn
    ''' drives netCalcu.
    ''' </summary>
    Private Sub CGSTamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTamt.TextChanged, SGSTamt.TextChanged, IGSTamt.TextChanged
        Try
            ttax.Text = CDbl(CGSTamt.Text) + 0 + CDbl(SGSTamt.Text) + 0 + CDbl(IGSTamt.Text)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs when totA changes, which showItem sets after each grid refresh. Final amount = totA +
    ''' insurance + freight + TCS + TDS, so 1000, 10, 20, 1 and 0 give 1031. Any blank field leaves
    ''' fAmt unchanged.
    ''' </summary>
    Private Sub totB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totA.TextChanged
        Try
            fAmt.Text = CDbl(totA.Text) + 0 + CDbl(insu.Text) + 0 + CDbl(fri.Text) + 0 + CDbl(tcs.Text) + 0 + CDbl(tds.Text)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds a per-commodity summary of returns dated dp1 to dp2 into RateAmtTemp and opens it as
    ''' report PurchDetail-3.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        st = "select Commodity,sum(Qty) as Quantity,Avg(Rate) as AvgRate,sum(Amount) as TotalAmount  from PurchaseItemRetu ii,PurchaseMasterRetu mm where mm.ReturnId=ii.ReturnId and  cdate(Return_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') group by Commodity  order by 1"
        If cn.State = ConnectionState.Closed Then cn.Open()
        ' RateAmtTemp is emptied first so the report holds only this run's rows.
        st = "delete from RateAmtTemp"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()

        st = "insert into RateAmtTemp(iName,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,mm.Return_Date,Unit,ii.ReturnId,Buyer,format(GSTAmt+SGSTAmt,'0.00') as GstAmount,format(Qty,'0') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMasterRetu mm,PurchaseItemRetu ii where mm.ReturnId=ii.ReturnId and cdate(Return_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')"
        ' This is the statement that executes. It groups by a label of commodity plus HSN, so
        ' "Rice" with HSN "X" becomes "Rice(HSN-X)" with summed quantity and amount and the
        ' average rate. Dates are compared with cdate, and between includes both end dates.
        st = "insert into RateAmtTemp(iName,Qty,Rate,Amount) select Commodity&'(HSN-'&HSN_or_ACS&')',sum(Qty) as Quantity,Avg(Rate) as AvgRate,sum(Amount) as TotalAmount  from PurchaseItemRetu ii,PurchaseMasterRetu mm where mm.ReturnId=ii.ReturnId and  cdate(Return_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') group by Commodity&'(HSN-'&HSN_or_ACS&')'  order by 1"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()

        ' Stamps every row with the report title and the period text "dp1 To dp2".
        st = "update RateAmtTemp set ToDate='Purchase Report',FromDate='" + dp1.Text + " To " + dp2.Text + "'"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()

        ' Type names the report layout and stPrint its query. Both are assigned before RepotPRINT
        ' is created.
        Type = "PurchDetail-3"
        stPrint = "select * from RateAmtTemp order by iName"
        Dim g As New RepotPRINT
        g.Show()
    End Sub
    ''' <summary>
    ''' Detailed return report covering all suppliers.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        purReport("")
        Type = "PurchDetail-2"
        stPrint = "select * from RateAmtTemp order by cdate(Title)"
        Dim g As New RepotPRINT
        g.Show()
    End Sub

    ''' <summary>
    ''' Detailed return report limited to the supplier named in cBuy.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        purReport(cBuy.Text)
        Type = "PurchDetail-2"
        stPrint = "select * from RateAmtTemp order by cdate(Title)"
        Dim g As New RepotPRINT
        g.Show()
    End Sub
    ''' <summary>
    ''' Fills RateAmtTemp with one row per returned item in the dp1–dp2 period, restricted to one
    ''' supplier when party is not empty. The row holds commodity, HSN (in ToDate), return date (in
    ''' Title), unit, ReturnId, supplier and GST total, with the rest formatted as text.
    ''' </summary>
    Sub purReport(ByVal party As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' An empty party means every supplier. Otherwise a Buyer=? placeholder is appended.
            If party = "" Then
                st = "insert into RateAmtTemp(iName,ToDate,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,HSN_or_ACS,mm.Return_Date,Unit,ii.ReturnId,Buyer,format(CGSTAmt+SGSTAmt+IGSTAmt,'0.00') as GstAmount,format(Qty,'0') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMasterRetu mm,PurchaseItemRetu ii where mm.ReturnId=ii.ReturnId and cdate(Return_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')"
            Else
                st = "insert into RateAmtTemp(iName,ToDate,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,HSN_or_ACS,mm.Return_Date,Unit,ii.ReturnId,Buyer,format(CGSTAmt+SGSTAmt+IGSTAmt,'0.00') as GstAmount,format(Qty,'0') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMasterRetu mm,PurchaseItemRetu ii where mm.ReturnId=ii.ReturnId and cdate(Return_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') and Buyer=?"
            End If
            cmd = New OleDbCommand(st, cn)
            ' The parameter is added only when the placeholder exists, because OleDb matches "?"
            ' by position.
            If party <> "" Then cmd.Parameters.AddWithValue("?", party)
            cmd.ExecuteNonQuery()
            st = "update RateAmtTemp set ToDate='Purchase Report',FromDate='" + dp1.Text + " To " + dp2.Text + "'"
            ' Only this statement runs. It sets FromDate alone, so ToDate keeps the HSN written by
            ' the insert.
            st = "update RateAmtTemp set FromDate='" + dp1.Text + " To " + dp2.Text + "'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' On failure the message is shown, and the report is still opened afterwards by the
            ' calling button.
            MsgBox(ex.ToString)
        Finally
            ' The connection is closed and the cursor restored whether or not the inserts
            ' succeeded.
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Loads the commodities of the return in cNo into comm2.
    ''' </summary>
    Private Sub sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm2.Click
        If cNo.Text = "" Then
            MsgBox(" Empty ReturnId.")
            Exit Sub
        End If

        st = "select  * from PurchaseItemRetu where ReturnId=?"
        adp = New OleDbDataAdapter(st, cn)
        ' ReturnId is bound as a Double, so cNo must parse as a number.
        adp.SelectCommand.Parameters.AddWithValue("?", CDbl(cNo.Text))
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")

        ' With no items, binding both grids to an empty DataSet clears what they showed.
        If r = 0 Then
            MsgBox(" No Item Present.")
            ds1 = New DataSet
            dg1.DataSource = ds1
            dg2.DataSource = ds1
        Else
            comm2.Items.Clear()
            For ii As Integer = 0 To r - 1
                ' Column 1 is the commodity, matching the cell order dg1_CellDoubleClick reads.
                comm2.Items.Add(ds.Tables("cha").Rows(ii).Item(1))
            Next
        End If
    End Sub
    Private Sub dg2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellContentClick, dg1.CellContentClick

    End Sub
    ''' <summary>
    ''' Copies commodity, site and quantity from a dg2 row into comm2, sit and posQ, with the same
    ''' row checks as dg1.
    ''' </summary>
    Private Sub dg2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellDoubleClick
        Try
            If e.RowIndex < 0 Or e.RowIndex = dg2.RowCount - 1 Then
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
        ' Only a partial selection is summed. Selecting the whole grid just reports the count.
        ' Sum of Selected Trans. adds up cells of dg2, Sum of Selected Item those of dg1.
        Dim g As DataGridView = If(sender Is dgSum, dg1, dg2)
        Dim c As Integer = (g.GetCellCount(DataGridViewElementStates.Selected))
        If c > 0 Then
            MessageBox.Show("No of cells selected=" & c)
            If g.AreAllCellsSelected(True) = True Then
                MessageBox.Show("All cells are selected." & c, "Selected Cells")
            Else
                Try
                    Dim addvalue As Double

                    Dim s As New System.Text.StringBuilder
                    addvalue = 0.0

                    ' Example: selected cells 1.5 and 2.25 produce "Item 1 : 1.5", "Item 2 : 2.25"
                    ' and "Total:(2) = 3.75". A non-numeric or empty cell makes CDbl throw and
                    ' shows "Invalid Data.".
                    For i As Integer = 0 To c - 1
                        s.Append("Item " & (i + 1) & " : " & g.SelectedCells.Item(i).Value.ToString)
                        addvalue = addvalue + 0 + CDbl(g.SelectedCells.Item(i).Value.ToString)
                        s.Append(Environment.NewLine)
                    Next
                    ' Format returns text that is converted back to Double, which rounds the total
                    ' to five decimals.
                    addvalue = Format(addvalue, "0.00000")
                    s.Append("Total:(" & c & ") = " & addvalue)

                    Dim dd As New Sum_Display
                    dd.t1.Text = s.ToString
                    dd.Text = "Selected Cells Values."
                    dd.Show()
                    dd.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the document form for this ReturnId once both ReturnId and supplier are filled.
    ''' </summary>
    Private Sub saveDocu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveDocu.Click
        If cNo.Text.Trim = "" Or cBuy.Text = "" Then
            MsgBox(" Empty Field Data.")
            Exit Sub
        End If
        If cNo.Text <> "" Then
            Dim FOLDERPATH1 As String
            ' The Photo folder under the startup path is created first, so it exists before
            ' SetDocumentChall opens.
            FOLDERPATH1 = Application.StartupPath & "\Photo"
            If Not Directory.Exists(FOLDERPATH1) Then
                Directory.CreateDirectory(FOLDERPATH1)
            End If
            Dim file As New SetDocumentChall
            file.bno = cNo.Text
            file.Show()
        Else
            MsgBox("ReturnId Not Given.")
        End If
    End Sub

    Private Sub sit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.Click
        st = "select distinct SiteName from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        sit.Items.Clear()
        For ii As Integer = 0 To r - 1
            sit.Items.Add(ds1.Tables("cha").Rows(ii).Item(0).ToString)
        Next
    End Sub

    Private Sub sit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sit.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Opens the purchase order view with the PO number copied in.
    ''' </summary>
    Private Sub viewPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewPO.Click
        If po_no.Text.Trim = "" Then
            MsgBox(" Empty PO NO.")
            Exit Sub
        End If
        Dim ch As New Material_PO()
        ch.po_no.Text = po_no.Text
        ch.Show()
    End Sub

    ''' <summary>
    ''' Fills the TyNa site list exactly as TyNa_Click does.
    ''' </summary>
    Private Sub other_loca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles other_loca.Click
        st = "select distinct SiteName from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        TyNa.Items.Clear()
        For ii As Integer = 0 To r - 1
            TyNa.Items.Add(ds1.Tables("cha").Rows(ii).Item(0).ToString)
        Next
    End Sub

    Private Sub invDetail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Recomputes the taxable value when tblAmt is clicked or dis is left, catching values the
    ''' TextChanged path skipped.
    ''' </summary>
    Private Sub tblAmt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblAmt.Click, dis.Leave
        Try
            tblAmt.Text = amt.Text + 0 - dis.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tblAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblAmt.TextChanged

    End Sub

    Private Sub CGSTrat_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTrat.TextChanged

    End Sub

    ''' <summary>
    ''' Clicking the final amount recomputes it with the same sum as totB_TextChanged.
    ''' </summary>
    Private Sub fAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.Click
        Try
            fAmt.Text = CDbl(totA.Text) + 0 + CDbl(insu.Text) + 0 + CDbl(fri.Text) + 0 + CDbl(tcs.Text) + 0 + CDbl(tds.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.TextChanged

    End Sub

    ''' <summary>
    ''' Each change to insurance re-totals fAmt. Freight, TCS and TDS have no such handler here.
    ''' </summary>
    Private Sub insu_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insu.TextChanged
        Try
            fAmt.Text = CDbl(totA.Text) + 0 + CDbl(insu.Text) + 0 + CDbl(fri.Text) + 0 + CDbl(tcs.Text) + 0 + CDbl(tds.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub net_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles net.TextChanged

    End Sub

    ''' <summary>
    ''' Builds a GST summary per purchase invoice for invoices dated dp1 to dp2 in SalePrint, adds
    ''' supplier GST numbers and addresses, and opens report BillGstIn.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Groups taxed item rows by invoice number, date, supplier and GST number, storing the
            ' sums of taxable value, each tax and net amount.
            st = "insert into SalePrint(Route,D_BASIC,CGSTAmt,SGSTAmt,IGSTAmt,AmtAfterTax,Invoice_Date,Buyer,BuyerGST) select InvNo,sum(TaxableAmt),sum(CGSTAmt),sum(SGSTAmt),sum(IGSTAmt),sum(NetAmt),InvDate,Buyer,VendorGST from PurchaseItemRetu ii,PurchaseMasterRetu mm where cdate(InvDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "') AND mm.ReturnId=ii.ReturnId and CGSTAmt+SGSTAmt+IGSTAmt<>0 group by InvNo,InvDate,Buyer,VendorGST"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Removes invoices whose three tax totals each sum to zero.
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from Ledger where gname='Sundry Creditors' order by ucase(Lname)"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim rColl As Integer
            rColl = adp.Fill(ds, "cha")
            Dim adr As String
            Dim gst As String
            Dim cname As String
            Dim Count As Integer
            For ii As Integer = 0 To rColl - 1
                ' Ledger columns 1, 6 and 15 are name, address and GST number, the same positions
                ' cBuy_SelectedIndexChanged reads.
                cname = ds.Tables("cha").Rows(ii).Item(1).ToString
                adr = ds.Tables("cha").Rows(ii).Item(6).ToString
                gst = ds.Tables("cha").Rows(ii).Item(15).ToString

                ' Parameters bind in order: GST number, address, then the supplier name for the
                ' WHERE clause. A ledger with no invoices in the period updates no rows.
                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", gst)
                cmd.Parameters.AddWithValue("?", adr)
                cmd.Parameters.AddWithValue("?", cname)
                Count = cmd.ExecuteNonQuery()
            Next
            Type = "BillGstIn"
            st = "Select * from SalePrint order by Invoice"
            stPrint = st
            Dim ch As New RepotPRINT()
            ch.Show()

        Catch ex As Exception
            ' Any failure, including one in the report query, lands here, and the connection still
            ' closes in Finally.
            MsgBox("Already Present." & ex.ToString)
        Finally

            cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Lists ddd (its ? take v) in dg1. The rows start with the PurchaseItemRetu columns: Qty (4)
    ''' is totalled in totQ and NetAmt (11) in totA, whose change refreshes fAmt.
    ''' </summary>
    Public Sub showItem(ByVal ddd As String, ByVal ParamArray v() As Object)
        Try
            adp = New OleDbDataAdapter(ddd, cn)
            ' Each value in v fills the next "?" in ddd, so callers must pass them in placeholder
            ' order.
            For Each x In v
                adp.SelectCommand.Parameters.AddWithValue("?", x)
            Next
            dsDepo = New DataSet
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim q, a As Double
            For Each row As DataRow In dsDepo.Tables("cha").Rows
                ' Val reads a leading number and gives 0 for text, so a blank cell adds 0 instead
                ' of throwing.
                q += Val(row(4).ToString) : a += Val(row(11).ToString)
            Next
            ' Setting totA fires totB_TextChanged, which recomputes fAmt.
            totQ.Text = q
            totA.Text = Format(a, "0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the highest vNo in Voucher plus one. An empty table yields a null maximum, which Val
    ''' reads as 0, so the first number is 1.
    ''' </summary>
    Function VoucherNo() As Long
        adp = New OleDbDataAdapter("select max(vNo) from Voucher", cn)
        Dim d As New DataSet
        adp.Fill(d, "cha")
        Return Val(d.Tables("cha").Rows(0).Item(0).ToString) + 1
    End Function

    ''' <summary>Takes the next voucher number into vno and books it in Voucher.</summary>
    Public Sub VoucherSave()
        ' The number is shown before it is inserted. The connection is left open for the caller's
        ' next command.
        vno.Text = VoucherNo()
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand("insert into Voucher values(?,?)", cn)
        PurchaseRice.AddTexts(cmd, vno, cdat)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Amount = rate × quantity to two decimals. Bad input shows a message.
    ''' </summary>
    Private Sub amt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.Click, rat.Leave
        Try
            amt.Text = Format((CDbl(rat.Text) * CDbl(qt.Text)), "0.00")
        Catch ex As Exception
            MsgBox("Wrong Data Input.")
        End Try
    End Sub

    Private Sub rat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rat.TextChanged
        ' Val never throws, so typing a rate of "12.5" with quantity "4" shows "50.00", and a
        ' blank quantity shows "0.00".
        amt.Text = Format(Val(rat.Text) * Val(qt.Text), "0.00")
    End Sub

    ''' <summary>Net = taxable + total tax, rounded to a whole number as in PurchaseRice.</summary>
    Sub netCalcu()
        Try
            ' CLng rounds to the nearest whole number, with halves going to the even one: 1000 +
            ' 50.5 gives "1050.00", while 1001.5 + 50 gives "1052.00". A blank field leaves net
            ' unchanged.
            net.Text = Format(CLng(CDbl(tblAmt.Text) + 0 + CDbl(ttax.Text)), "0.00")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Net is refreshed whenever total tax changes and whenever net is clicked or left.
    ''' </summary>
    Private Sub ttax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.TextChanged, ttax.Click, net.Leave, net.Click
        netCalcu()
    End Sub

    ''' <summary>Cash or NEFT/RTGS (Direct Purchase) names the ledger Finalize posts to; Credit the supplier.</summary>
    Private Sub rd11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd11.Click, rd11.CheckedChanged, rd22.Click, rd22.CheckedChanged, rd33.Click, rd33.CheckedChanged
        ' Cash and NEFT/RTGS put their fixed ledger names in cBuy. Credit clears cBuy only if it
        ' still holds one of those names, so a chosen supplier is kept. Both Click and
        ' CheckedChanged fire this, and repeated runs give the same result.
        If rd11.Checked Then cBuy.Text = "Cash" Else If rd22.Checked Then cBuy.Text = "Direct Purchase" Else If rd33.Checked And (cBuy.Text = "Cash" Or cBuy.Text = "Direct Purchase") Then cBuy.Text = ""
    End Sub

    ''' <summary>
    ''' Saves the return's totals and posts it back to the supplier: the purchase's journal in
    ''' reverse, the amount in the Debit column (Credit for Cash).
    ''' </summary>
    Private Sub finalS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finalS.Click, SAVE.Click
        ' fAmt is recomputed before saving so that the stored NetAmount matches the current
        ' fields.
        fAmt.Text = CDbl(totA.Text) + 0 + CDbl(insu.Text) + 0 + CDbl(fri.Text) + 0 + CDbl(tcs.Text) + 0 + CDbl(tds.Text)
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Values bind by position, so the control order must match the SET list, with ReturnId
            ' last.
            cmd = New OleDbCommand("update PurchaseMasterRetu set Freight=?,Issurance=?,NetAmount=?,LabourCost=?,TCS=?,TDS=? where ReturnId=?", cn)
            PurchaseRice.AddTexts(cmd, fri, insu, fAmt, Lcost, tcs, tds, cNo)
            cmd.ExecuteNonQuery()
            ' The master update has already run when this ledger check fails, so the totals stay
            ' saved even if no posting is made.
            Dim lid As Integer = LedgerId(cBuy.Text)
            If lid = 0 Then MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.") : Exit Sub
            ' For Cash, the row is marked "Dr", with Debit 0 and Credit fAmt. For any other ledger
            ' it is "Cr", with Debit fAmt and Credit 0; e.g. 1031 goes to Debit.
            Dim c As Boolean = cBuy.Text = "Cash"
            If cnLeg.State = ConnectionState.Closed Then cnLeg.Open()
            Try
                ' The row holds the voucher number, date, side, a narration with the ReturnId, the
                ' fixed type text, Debit, Credit, and the invoice reference.
                cmdLeg = New OleDbCommand("insert into L" & lid & " values(?,?,?,?,'Purchase Return',?,?,?)", cnLeg)
                For Each x In New Object() {CDbl(vno.Text), cdat.Text, If(c, "Dr", "Cr"), "Store-Purchase Return(No.-" & cNo.Text & ")", If(c, 0, CDbl(fAmt.Text)), If(c, CDbl(fAmt.Text), 0), "P.InvNo-" & inv.Text & "(" & invDat.Text & ")"}
                    cmdLeg.Parameters.AddWithValue("?", x)
                Next
                cmdLeg.ExecuteNonQuery()
            Catch ex As Exception
                ' If the insert fails, such as when this voucher is already posted, only the Debit
                ' and Credit of the row with this vNo are rewritten.
                cmdLeg = New OleDbCommand("Update L" & lid & " set Debit=?,Credit=? where vNo=?", cnLeg)
                For Each x In New Object() {If(c, 0, CDbl(fAmt.Text)), If(c, CDbl(fAmt.Text), 0), CDbl(vno.Text)}
                    cmdLeg.Parameters.AddWithValue("?", x)
                Next
                cmdLeg.ExecuteNonQuery()
            End Try
            MsgBox(" Successfully Ledger Saved.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cnLeg.Close()
        End Try
    End Sub

    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        ' Both ReturnId and supplier are required, and the supplier must have a ledger before
        ' anything is written.
        If cNo.Text = "" Or cBuy.Text = "" Then MsgBox(" Empty ReturnId/Supplier.") : Exit Sub
        If LedgerId(cBuy.Text) = 0 Then MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.") : Exit Sub
        Try
            ' The voucher row is booked first so that vno holds its number. It is then stored as
            ' the seventh master value.
            VoucherSave()
            ' The 22 placeholders are filled in the order of the 22 controls below, so the table's
            ' column order must match.
            cmd = New OleDbCommand("insert into PurchaseMasterRetu values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cn)
            PurchaseRice.AddTexts(cmd, cNo, cdat, cBuy, cAdd, tno, crem, vno, insu, fAmt, cin, fss, po_no, state, code, gstNo, bMob, fri, tcs, tds, Lcost, inv, invDat)
            cmd.ExecuteNonQuery()
            ' After a successful insert the item section is shown and this button is hidden, so
            ' the master cannot be inserted twice from the form.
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
            ' po_no is written to ChallanDetails, in the same position it takes in the master
            ' insert.
            cmd = New OleDbCommand("update PurchaseMasterRetu set Return_Date=?,BuyerAddress=?,Vehicle=?,Remark=?,Issurance=?,NetAmount=?,CIN=?,FSSAI=?,ChallanDetails=?,State=?,StateCode=?,VendorGST=?,Mobile=?,Freight=?,TCS=?,TDS=?,LabourCost=?,InvNo=?,InvDate=? where ReturnId=?", cn)
            PurchaseRice.AddTexts(cmd, cdat, cAdd, tno, crem, insu, fAmt, cin, fss, po_no, state, code, gstNo, bMob, fri, tcs, tds, Lcost, inv, invDat, cNo)
            ' Zero affected rows means no master row has this ReturnId.
            If cmd.ExecuteNonQuery() = 0 Then MsgBox(" Invalid ReturnId Code.") Else MsgBox(" Successfully  Updated.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        ' Only an explicit Yes continues.
        If MessageBox.Show(" Confirm Delete ? Master, Item and Ledger data will be deleted permanently.", "Delete", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The master and all its item rows are removed by ReturnId.
            For Each tb As String In {"PurchaseMasterRetu", "PurchaseItemRetu"}
                cmd = New OleDbCommand("delete from " & tb & " where ReturnId=?", cn)
                PurchaseRice.AddTexts(cmd, cNo)
                cmd.ExecuteNonQuery()
            Next
            ' Postings carry the return's voucher number, in the supplier's ledger and any other.
            If Val(vno.Text) > 0 Then
                ' Every ledger table listed in tables, plus the supplier's ledger and Voucher,
                ' loses rows carrying this voucher number.
                For Each tb As String In tables.Concat({"L" & LedgerId(cBuy.Text), "Voucher"})
                    ' Each table is attempted on its own, and failures (such as a missing table
                    ' like "L0" for an unknown supplier) are ignored so the rest still run.
                    Try
                        cmd = New OleDbCommand("delete from " & tb & " where vNo=?", cn)
                        PurchaseRice.AddTexts(cmd, vno)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If
            MsgBox(" Successfully Delete.")
            ' Afterwards the form is handed to new_inv_Click with the same arguments.
            new_inv_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub bsave_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsave_1.Click
        adp = New OleDbDataAdapter("select * from CommoLocation where Commodity=?", cn)
        adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
        ' The commodity must have a location row before an item can be saved.
        If adp.Fill(New DataSet, "cha") = 0 Then MsgBox(comm.Text & " Invalid Item. Create New Item & Location.") : Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' ReturnId plus the PurchaseRice.ItemCols columns take 18 values, supplied by the 18
            ' controls below in that order.
            cmd = New OleDbCommand("insert into PurchaseItemRetu(ReturnId," & PurchaseRice.ItemCols & ") values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cn)
            PurchaseRice.AddTexts(cmd, cNo, comm, uni, dis, qt, rat, amt, CGSTrat, costRate, CGSTamt, tblAmt, net, TyNa, SGSTrat, SGSTamt, IGSTrat, IGSTamt, hsn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' The grid and totals are refreshed even when the insert failed.
        showItem("select * from PurchaseItemRetu where ReturnId=?", cNo.Text)
    End Sub

    Private Sub delete_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete_item.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Every row of this return with this commodity is deleted together, duplicates
            ' included.
            cmd = New OleDbCommand("delete from PurchaseItemRetu where ReturnId=? and Commodity=?", cn)
            PurchaseRice.AddTexts(cmd, cNo, comm)
            If cmd.ExecuteNonQuery() = 0 Then MsgBox(comm.Text & " Item not Present.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' Refreshes the grid and totals, so totA and fAmt follow the deletion.
        showItem("select * from PurchaseItemRetu where ReturnId=?", cNo.Text)
    End Sub

    ''' <summary>Returned items of dp1 to dp2: all, of the supplier cBuy, or of the item comm1.</summary>
    Private Sub totPeri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totPeri.Click, totSeller.Click, totType.Click
        st = "select ii.*,mm.Return_Date,mm.Buyer,mm.InvNo from PurchaseMasterRetu mm,PurchaseItemRetu ii where mm.ReturnId=ii.ReturnId and cdate(Return_Date) between cdate(?) and cdate(?)"
        If sender Is totPeri Then
            showItem(st & " order by ii.ReturnId", dp1.Text, dp2.Text)
        Else
            ' The dates fill the first two placeholders and the supplier or item the third. The
            ' rows start with ii.*, so showItem still finds Qty and NetAmt at positions 4 and 11.
            showItem(st & If(sender Is totSeller, " and Buyer=?", " and Commodity=?") & " order by ii.ReturnId", dp1.Text, dp2.Text, If(sender Is totSeller, cBuy.Text, comm1.Text))
        End If
    End Sub

    Private Sub cBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.Click
        ' Lists supplier ledgers by name, ignoring case in the sort.
        adp = New OleDbDataAdapter("select LName from Ledger where gName='Sundry Creditors' order by ucase(LName)", cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cBuy.Items.Clear()
        For i = 0 To r - 1
            cBuy.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub cBuy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.SelectedIndexChanged
        adp = New OleDbDataAdapter("select * from Ledger where LName=?", cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cBuy.Text)
        ds1 = New DataSet
        ' A name with no ledger row leaves the address, mobile, GST number, state and code fields
        ' as they were.
        If adp.Fill(ds1, "cha") = 0 Then Exit Sub
        With ds1.Tables("cha").Rows(0)
            ' Ledger columns 6, 12, 15, 16 and 17 hold address, mobile, GST number, state and
            ' state code.
            cAdd.Text = .Item(6).ToString
            bMob.Text = .Item(12).ToString
            gstNo.Text = .Item(15).ToString
            state.Text = .Item(16).ToString
            code.Text = .Item(17).ToString
        End With
    End Sub

    Private Sub comm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.Click
        adp = New OleDbDataAdapter("select distinct Commodity from CommoLocation order by Commodity", cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm.Items.Clear()
        For i = 0 To r - 1
            comm.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub comm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.SelectedIndexChanged
        ' Item details are read by column name from Commo, not from CommoLocation, which bsave_1
        ' checks.
        adp = New OleDbDataAdapter("select * from Commo where Commodity=?", cn)
        adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
        ds1 = New DataSet
        If adp.Fill(ds1, "cha") = 0 Then MsgBox("Invalid Product. Create New Item.") : Exit Sub
        With ds1.Tables("cha").Rows(0)
            uni.Text = .Item("Unit").ToString
            hsn.Text = .Item("HSN_or_ACS").ToString
            CGSTrat.Text = .Item("CGSTRate").ToString
            SGSTrat.Text = .Item("SGSTRate").ToString
            IGSTrat.Text = .Item("IGSTRate").ToString
            costRate.Text = .Item("CostRate").ToString
        End With
    End Sub

    Private Sub creaSunCr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles creaSunCr.Click
        ' Opens ledger entry preset to a new Sundry Creditors ledger named after cBuy, with its
        ' update button hidden.
        Dim f As New LedgerEntry
        f.rLi.Checked = True
        f.leg.Text = cBuy.Text
        f.grp.Text = "Sundry Creditors"
        f.updat.Visible = False
        f.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim f As New SetOpeningProduct
        f.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' LedgerId returning 0 is treated as no ledger for that name.
        If LedgerId(cBuy.Text) = 0 Then MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.") Else MsgBox(cBuy.Text & " Ledger Present.")
    End Sub

    ''' <summary>Prints this return: its master and item rows in PurchasePrint.</summary>
    Private Sub print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles print.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' PurchasePrint is emptied so the print holds only this return.
            cmd = New OleDbCommand("delete from PurchasePrint", cn)
            cmd.ExecuteNonQuery()
            ' Each item row is joined to the master columns, followed by the item columns, so
            ' PurchasePrint's column order must be the master's columns followed by ItemCols.
            cmd = New OleDbCommand("insert into PurchasePrint select mm.*," & PurchaseRice.ItemCols & " from PurchaseItemRetu ii,PurchaseMasterRetu mm where mm.ReturnId=? AND mm.ReturnId=ii.ReturnId", cn)
            PurchaseRice.AddTexts(cmd, cNo)
            cmd.ExecuteNonQuery()
            Type = "BillGstInComm"
            stPrint = "select * from PurchasePrint"
            Dim ch As New RepotPRINT()
            ch.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
End Namespace
