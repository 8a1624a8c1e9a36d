' Runs the purchase entry screen: it saves, updates and deletes a purchase's master row, item rows
' and voucher number, fills pickers from Ledger, CommoLocation and Commo, and keeps the amount
' boxes in step. The print routines share one pattern: empty a staging table (SalePrint,
' PurchasePrint or WheatLedgerPrint), refill it for the chosen purchase or for the dp1 to dp2
' period, set the shared [Type] and stPrint, and then open RepotPRINT. Every handler reuses the
' shared fields cn, adp, cmd, st, r and the datasets. Routines that write open cn only if it is
' closed and close it in Finally. pur_gb1 is shown only after saveMaster has inserted the master
' row.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills the TyNa picker with each distinct SiteName from CommoLocation. If there are no
    ''' rows, r is 0 and the list is left empty.
    ''' </summary>
    Private Sub other_loca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles other_loca.Click
        st = "select distinct SiteName from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        ' The list is cleared first, so clicking again replaces the entries instead of adding
        ' duplicates.
        TyNa.Items.Clear()

        For c = 0 To r - 1
            TyNa.Items.Add(ds1.Tables("cha").Rows(c).Item(0).ToString)
        Next
    End Sub

    Private Sub invDetail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Runs when dis loses focus or tblAmt is clicked, and sets the taxable amount to amount minus
    ''' discount. For example, amt 500 and dis 20 give 480. If either box holds text that is not a
    ''' number, CDbl throws, the exception is swallowed, and tblAmt keeps its old value.
    ''' </summary>
    Private Sub tblAmt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dis.Leave, tblAmt.Click

        Try

            tblAmt.Text = CDbl(amt.Text) + 0 - CDbl(dis.Text)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub tblAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblAmt.TextChanged


    End Sub

    Private Sub CGSTrat_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTrat.TextChanged

    End Sub

    ''' <summary>
    ''' fAmt is set to totA + insu + fri + tcs + tds. For example, 1000 + 50 + 30 + 10 + 0 gives
    ''' 1090. If any box holds text that is not a number, the exception is swallowed and fAmt is not
    ''' changed.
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
    ''' Does the same sum as fAmt_Click, so fAmt follows each edit to the insurance box without a
    ''' click.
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
    ''' Builds a GST summary of purchases into SalePrint, with one row per invoice in the dp1 to dp2
    ''' period. It then copies supplier GST numbers and addresses from Ledger and opens the report
    ''' under the type "BillGstIn".
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            ' Empties the previous run's rows, so the report holds only this period.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            ' Groups the joined item and master rows by InvNo, InvDate, Buyer and VendorGST, and
            ' sums taxable, CGST, SGST, IGST and net amounts. InvNo goes into Route and TaxableAmt
            ' into D_BASIC. Items whose three tax amounts add up to zero are left out before
            ' grouping.
            st = "insert into SalePrint(Route,D_BASIC,CGSTAmt,SGSTAmt,IGSTAmt,AmtAfterTax," & _
                "Invoice_Date,Buyer,BuyerGST) select InvNo,sum(TaxableAmt),sum(CGSTAmt)," & _
                "sum(SGSTAmt),sum(IGSTAmt),sum(NetAmt),InvDate,Buyer,VendorGST from PurchaseItem ii,PurchaseMaster mm where" & _
                " cdate(InvDate) between cdate('" & dp1.Text & "') and " & _
                "cdate('" & dp2.Text & "') AND mm.PurchaseId=ii.PurchaseId and CGSTAmt+SGSTAmt+IGSTAmt<>0 " & _
                "group by InvNo,InvDate,Buyer,VendorGST"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Drops any summary row in which all three tax sums are zero.
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Walks the Sundry Creditors ledgers. Column 1 is the name matched against Buyer,
            ' column 6 is the address and column 15 is the GST number. A match overwrites the
            ' VendorGST copied from the master. Rows with no matching ledger keep that value and
            ' get no address.
            st = "select * from Ledger where gname='Sundry Creditors' order by ucase(Lname)"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r As Integer
            r = adp.Fill(ds, "cha")
            Dim LName As String
            Dim LGst As String
            Dim LAdd As String

            ' Runs one update per ledger, and each update may match zero or several SalePrint
            ' rows.
            For i = 0 To r - 1
                LName = ds.Tables("cha").Rows(i).Item(1).ToString
                LAdd = ds.Tables("cha").Rows(i).Item(6).ToString
                LGst = ds.Tables("cha").Rows(i).Item(15).ToString
                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@BuyerGST", LGst)
                cmd.Parameters.AddWithValue("@BuyerAddress", LAdd)
                cmd.Parameters.AddWithValue("@Buyer", LName)
                Dim ii As Integer = cmd.ExecuteNonQuery

            Next
            ' The report key and query have to be set before RepotPRINT is created.
            [Type] = "BillGstIn"
            st = "Select * from SalePrint order by Invoice"
            stPrint = st

            Dim showRe As New RepotPRINT()


            showRe.Show()
        Catch ex As Exception
            ' Any failure shows the full exception. Rows already deleted or inserted before the
            ' failure stay as they are, because the steps do not run inside a transaction.
            MsgBox("Already Present." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prints a ledger statement for the supplier in cBuy. The supplier's postings live in the
    ''' table "L" plus its ledger id. The opening line combines the Ledger opening values with all
    ''' postings before dp1. Each posting in the period follows, with its bill number taken from
    ''' PurchaseMaster and a running balance. All lines go into WheatLedgerPrint for the
    ''' "WheatPartyLedger" report.
    ''' </summary>
    Private Sub newPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newPrint.Click
        If cBuy.Text = "" Then
            MsgBox("Empty Supplier.")
            Exit Sub
        End If

        Dim led As Integer = LedgerId(cBuy.Text)

        ' An id of 0 from LedgerId is treated as a name with no ledger, so nothing is printed.
        If led = 0 Then
            MsgBox("Select Ledger Correctly.")
            Exit Sub
        End If

        Dim ds As New DataSet
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Clears the last statement before this one is built.
            st = "delete from WheatLedgerPrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            Dim openDate As String
            Dim opD, opC As Double
            opD = 0
            opC = 0
            st = "select * from Ledger where LName=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@LName", cBuy.Text)
            Dim dsLed As DataSet = New DataSet()
            r = adp.Fill(dsLed, "cha")
            ' If there is no Ledger row, opD and opC stay 0, so the opening balance comes from
            ' earlier postings alone.
            If r <> 0 Then

                openDate = dsLed.Tables("cha").Rows(0).Item(7).ToString
                ' These values arrive as strings; Val turns an empty value into 0.
                opD = Val(dsLed.Tables("cha").Rows(0).Item(8).ToString)
                opC = Val(dsLed.Tables("cha").Rows(0).Item(9).ToString)
            End If

            Dim dsTemp As New DataSet
            ' Takes only postings dated strictly before dp1. Their columns 5 and 6 are totalled
            ' into D and C below.
            st = "SELECT * from L" & led & " where cdate(vDate)< cdate('" & dp1.Text & "')"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(dsTemp, "INV")
            Dim D, C As Double
            D = 0
            C = 0
            For i = 0 To r - 1
                D = D + Val(dsTemp.Tables("INV").Rows(i).Item(5).ToString)
                C = C + Val(dsTemp.Tables("INV").Rows(i).Item(6).ToString)
            Next

            ' Example: pre-period column 5 totals 1000 with opD 200, and column 6 totals 700
            ' with opC 0. That gives prev = 500, so the opening line is "Cr" with 500.
            D = D + opD
            C = C + opC
            Dim prev As Double = D - C
            Dim cr, dr As String
            cr = ""
            Dim crAmt, drAmt As Double
            crAmt = 0
            drAmt = 0
            ' A positive difference goes into crAmt, labelled "Cr". Zero or a negative difference
            ' goes into drAmt as its absolute value, labelled "Dr".
            If prev > 0 Then
                cr = "Cr"
                crAmt = prev
            Else
                cr = "Dr"
                drAmt = Math.Abs(prev)
            End If

            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            st = "SELECT * from L" & led & " order by cdate(vDate),vNo"
            ' Only this last query is run: the postings from dp1 to dp2, ordered by date and then
            ' voucher number.
            st = "SELECT * from L" & led & " where cdate(vDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(vDate),vNo"
            adp = New OleDbDataAdapter(st, cn)
            Dim dsVoucher As DataSet = New DataSet()
            Dim rCount As Integer = adp.Fill(dsVoucher, "cha")
            ' The array has rCount + 2 slots. Slot 0 holds the opening line and slots 1 to rCount
            ' hold the postings in query order.
            Dim led_s(rCount + 1) As ledg
            ' The opening line uses voucher 0, date dp1, the Cr/Dr label in fd2 and fd4, and the
            ' supplier name in fd3.
            led_s(0).fd0 = 0
            led_s(0).fd1 = dp1.Text
            led_s(0).fd2 = cr
            led_s(0).fd3 = cBuy.Text
            led_s(0).fd4 = cr
            led_s(0).fd5 = crAmt
            led_s(0).fd6 = drAmt
            led_s(0).fd7 = "Opening Balance"
            led_s(0).fd8 = 0
            led_s(0).fd9 = ""
            led_s(0).fd10 = 0
            led_s(0).fd11 = 0
            Dim dsBill As DataSet


            For i = 0 To rCount - 1
                led_s(i + 1).fd0 = dsVoucher.Tables("cha").Rows(i).Item(0).ToString
                led_s(i + 1).fd1 = dsVoucher.Tables("cha").Rows(i).Item(1).ToString
                led_s(i + 1).fd2 = dsVoucher.Tables("cha").Rows(i).Item(2).ToString
                led_s(i + 1).fd3 = dsVoucher.Tables("cha").Rows(i).Item(3).ToString
                led_s(i + 1).fd4 = dsVoucher.Tables("cha").Rows(i).Item(4).ToString
                ' Val turns non-numeric amounts into 0, and both amounts are kept to three
                ' decimals.
                led_s(i + 1).fd5 = Format(Val(dsVoucher.Tables("cha").Rows(i).Item(5).ToString), "0.000")
                led_s(i + 1).fd6 = Format(Val(dsVoucher.Tables("cha").Rows(i).Item(6).ToString), "0.000")
                led_s(i + 1).fd7 = dsVoucher.Tables("cha").Rows(i).Item(7).ToString
                led_s(i + 1).fd8 = 0
                ' Finds the purchase booked under this posting's voucher number. Its column 4
                ' becomes the bill number and its column 0 goes into both fd10 and fd11. A posting
                ' with no matching purchase gets a blank bill and zeros.
                st = "select  * from PurchaseMaster where VNo=" & led_s(i + 1).fd0
                adp = New OleDbDataAdapter(st, cn)
                dsBill = New DataSet()
                Dim rp As Integer = adp.Fill(dsBill, "cha")
                If rp <> 0 Then
                    led_s(i + 1).fd9 = dsBill.Tables("cha").Rows(0).Item(4).ToString
                    led_s(i + 1).fd10 = dsBill.Tables("cha").Rows(0).Item(0).ToString
                    led_s(i + 1).fd11 = dsBill.Tables("cha").Rows(0).Item(0).ToString
                Else
                    led_s(i + 1).fd9 = ""
                    led_s(i + 1).fd10 = 0
                    led_s(i + 1).fd11 = 0
                End If


            Next


            ' fd8 is the running balance: the previous line's balance plus fd6 minus fd5. For
            ' example, an opening fd5 of 500 with fd6 of 0 gives -500; a next posting with fd5 0
            ' and fd6 200 gives -300.
            For i = 0 To rCount
                If i = 0 Then
                    led_s(i).fd8 = led_s(i).fd6 - led_s(i).fd5
                Else
                    led_s(i).fd8 = led_s(i - 1).fd8 + led_s(i).fd6 - led_s(i).fd5
                End If

            Next

            For i = 0 To rCount

                ' Writes one row per slot, including the opening line. OleDb binds the three ?
                ' markers by position, so Party, Narration and BillNo must be added in that order,
                ' whatever their names.
                st = "INSERT INTO WheatLedgerPrint VALUES('" & led_s(i).fd1 & "',?,'',?," & led_s(i).fd0 & ",?," & led_s(i).fd10 & "," & led_s(i).fd11 & "," & led_s(i).fd5 & "," & led_s(i).fd6 & "," & led_s(i).fd8 & ",'','','','')"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Party", cBuy.Text)
                cmd.Parameters.AddWithValue("@Narration", led_s(i).fd7)
                cmd.Parameters.AddWithValue("@BillNo", led_s(i).fd9)
                cmd.ExecuteNonQuery()

            Next

            ' Removes lines that carry neither a debit nor a credit.
            st = "Delete FROM  WheatLedgerPrint WHERE Debit=0 and Credit=0"
            cmd = New OleDbCommand(st, cn)
            r = cmd.ExecuteNonQuery()

            ' Stamps the period text on every row for the report header.
            st = "Update WheatLedgerPrint set Note1='Period: " & dp1.Text & " to " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            r = cmd.ExecuteNonQuery()

            st = "select * from WheatLedgerPrint"
            stPrint = st
            [Type] = "WheatPartyLedger"

            Dim showRe As New RepotPRINT()


            showRe.Show()

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)

        Finally
            cn.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Lists the purchases dated between dp1 and dp2 that carry a nonzero TCS amount, ordered by
    ''' purchase date. The rows go into dg1 and their count into co.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        st = "select PurchaseId as Challan,Purchase_Date as ChallanDate, InvNo, InvDate, Buyer, NetAmount, TCS " & _
            "  from PurchaseMaster where TCS<>0 and  cdate(Purchase_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')  order by cdate(Purchase_Date)"


        adp = New OleDbDataAdapter(st, cn)
        dsDepo = New DataSet
        dg1.DataSource = dsDepo
        r = adp.Fill(dsDepo, "cha")
        co.Text = r
        dg1.DataSource = dsDepo
        dg1.DataMember = "cha"
    End Sub

    ''' <summary>
    ''' Builds a period purchase register in PurchasePrint with one row per item, drops rows with no
    ''' tax, fills in each supplier's GST number and address from Ledger, and opens the
    ''' "BillGstInComm" report.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            st = "delete from PurchasePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            ' The insert has no column list, so, as in Access, mm.* and these item columns fill
            ' PurchasePrint's columns of the same names.
            st = "insert into PurchasePrint select mm.*, Commodity, Unit, Discount, Qty, Rate, Amount, CGSTRate, ItemCostRate, " & _
                "CGSTAmt, TaxableAmt, NetAmt, SiteName, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, HSN_or_ACS  from PurchaseItem ii, " & _
                "PurchaseMaster mm where cdate(Purchase_Date) between cdate('" & dp1.Text & "') and " & _
                "cdate('" & dp2.Text & "') AND mm.PurchaseId=ii.PurchaseId"

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Overwrites Remark on every row with the period text.
            st = "update PurchasePrint  set Remark='" & dp1.Text & "  To  " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Removes item rows with no tax, so only taxed items are printed.
            st = "delete from PurchasePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Matches against every ledger, not only Sundry Creditors. Columns 1, 6 and 15 are the
            ' name, address and GST number, as in Button8_Click.
            st = "select * from Ledger"

            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r As Integer
            r = adp.Fill(ds, "cha")
            Dim LName As String
            Dim LGst As String
            Dim LAdd As String

            For i = 0 To r - 1
                LName = ds.Tables("cha").Rows(i).Item(1).ToString
                LAdd = ds.Tables("cha").Rows(i).Item(6).ToString
                LGst = ds.Tables("cha").Rows(i).Item(15).ToString
                st = "Update PurchasePrint set VendorGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@VendorGST", LGst)
                cmd.Parameters.AddWithValue("@BuyerAddress", LAdd)
                cmd.Parameters.AddWithValue("@Buyer", LName)
                Dim ii As Integer = cmd.ExecuteNonQuery

            Next
            [Type] = "BillGstInComm"
            ' Sorts by invoice date and then invoice number.
            st = "Select * from PurchasePrint order by cdate(InvDate),InvNo"
            stPrint = st

            Dim showRe As New RepotPRINT()


            showRe.Show()
        Catch ex As Exception
            MsgBox("Already Present." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>PurchaseItem's columns after PurchaseId, in dg1 order (PurchaseItemRetu's too).</summary>
    Friend Const ItemCols As String = "Commodity,Unit,Discount,Qty,Rate,Amount,CGSTRate,ItemCostRate,CGSTAmt,TaxableAmt,NetAmt,SiteName,SGSTRate,SGSTAmt,IGSTRate,IGSTAmt,HSN_or_ACS"

    ''' <summary>Adds the text of each control as the next ? value, in order.</summary>
    Friend Shared Sub AddTexts(ByVal c As OleDbCommand, ByVal ParamArray x() As Control)
        ' OleDb binds ? markers by position, so the controls must be passed in the order of the
        ' placeholders. Each value is bound as the control's text string.
        For Each o As Control In x
            c.Parameters.AddWithValue("?", o.Text)
        Next
    End Sub

    ''' <summary>
    ''' Lists ddd (its ? take v) in dg1. The rows start with the PurchaseItem columns: Qty (4) is
    ''' totalled in totQ and NetAmt (11) in totA, whose change refreshes fAmt.
    ''' </summary>
    Public Sub showItem(ByVal ddd As String, ByVal ParamArray v() As Object)
        Try
            adp = New OleDbDataAdapter(ddd, cn)
            ' Each value in v is bound to the next ? in ddd, in order.
            For Each x In v
                adp.SelectCommand.Parameters.AddWithValue("?", x)
            Next
            dsDepo = New DataSet
            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            Dim q, a As Double
            ' Val treats non-numeric cells as 0. With no rows, both totals are 0.
            For Each row As DataRow In dsDepo.Tables("cha").Rows
                q += Val(row(4).ToString) : a += Val(row(11).ToString)
            Next
            totQ.Text = q
            totA.Text = Format(a, "0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns one more than the largest vNo in Voucher. For example, a maximum of 41 gives 42.
    ''' With no vouchers, MAX returns NULL, Val reads it as 0, and the first number is 1.
    ''' </summary>
    Function VoucherNo() As Long
        adp = New OleDbDataAdapter("select max(vNo) from Voucher", cn)
        Dim d As New DataSet
        adp.Fill(d, "cha")
        Return Val(d.Tables("cha").Rows(0).Item(0).ToString) + 1
    End Function

    ''' <summary>Takes the next voucher number into vno and books it in Voucher.</summary>
    Public Sub VoucherSave()
        ' The number is shown in vno before the insert, so the later save and delete code reads it
        ' from there. The two Voucher columns take vno and cdat.
        vno.Text = VoucherNo()
        If cn.State = ConnectionState.Closed Then cn.Open()
        cmd = New OleDbCommand("insert into Voucher values(?,?)", cn)
        AddTexts(cmd, vno, cdat)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Requires a purchase id, a supplier and an existing ledger. It books a voucher number first
    ''' and then inserts the master row, which stores that number from vno.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        If cNo.Text = "" Or cBuy.Text = "" Then MsgBox(" Empty PurchaseId/Supplier.") : Exit Sub
        If LedgerId(cBuy.Text) = 0 Then MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.") : Exit Sub
        Try
            ' If the master insert fails after this step, the Voucher row already booked stays in
            ' the table.
            VoucherSave()
            ' The 22 PurchaseMaster columns in order; NetAmount (fAmt) is set again on Finalize.
            cmd = New OleDbCommand("insert into PurchaseMaster values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cn)
            ' The 22 controls must follow the PurchaseMaster column order exactly.
            AddTexts(cmd, cNo, cdat, cBuy, cAdd, tno, crem, vno, insu, fAmt, cin, fss, po_no, state, code, gstNo, bMob, fri, tcs, tds, Lcost, inv, invDat)
            cmd.ExecuteNonQuery()
            ' Hiding saveMaster after a successful insert stops the same master row from being
            ' inserted twice.
            pur_gb1.Visible = True
            saveMaster.Visible = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites 19 master fields for the purchase in cNo. Buyer and the voucher number are left
    ''' untouched. cNo is added last because the WHERE placeholder comes after the SET placeholders.
    ''' A count of 0 means no row has that PurchaseId.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            cmd = New OleDbCommand("update PurchaseMaster set Purchase_Date=?,BuyerAddress=?,Vehicle=?,Remark=?,Issurance=?,NetAmount=?,CIN=?,FSSAI=?,ChallanDetails=?,State=?,StateCode=?,VendorGST=?,Mobile=?,Freight=?,TCS=?,TDS=?,LabourCost=?,InvNo=?,InvDate=? where PurchaseId=?", cn)
            AddTexts(cmd, cdat, cAdd, tno, crem, insu, fAmt, cin, fss, po_no, state, code, gstNo, bMob, fri, tcs, tds, Lcost, inv, invDat, cNo)
            If cmd.ExecuteNonQuery() = 0 Then MsgBox(" Invalid PurchaseId Code.") Else MsgBox(" Successfully  Updated.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After a confirmation, deletes the purchase's master and item rows by PurchaseId. It then
    ''' deletes the rows carrying its voucher number from each table named in tables, from the
    ''' supplier's ledger table and from Voucher.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If MessageBox.Show(" Confirm Delete ? Master, Item and Ledger data will be deleted permanently.", "Delete", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            For Each tb As String In {"PurchaseMaster", "PurchaseItem"}
                cmd = New OleDbCommand("delete from " & tb & " where PurchaseId=?", cn)
                AddTexts(cmd, cNo)
                cmd.ExecuteNonQuery()
            Next
            ' Postings carry the purchase's voucher number, in the supplier's ledger and any other.
            If Val(vno.Text) > 0 Then
                For Each tb As String In tables.Concat({"L" & LedgerId(cBuy.Text), "Voucher"})
                    ' Each table has its own Try, so a failed delete in one table does not stop
                    ' the others.
                    Try
                        cmd = New OleDbCommand("delete from " & tb & " where vNo=?", cn)
                        AddTexts(cmd, vno)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If
            MsgBox(" Successfully Delete.")
            new_inv_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Refuses commodities that are missing from CommoLocation. This check runs before the Try,
    ''' through an adapter Fill that opens and closes cn itself.
    ''' </summary>
    Private Sub bsave_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsave_1.Click
        adp = New OleDbDataAdapter("select * from CommoLocation where Commodity=?", cn)
        adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
        If adp.Fill(New DataSet, "cha") = 0 Then MsgBox(comm.Text & " Invalid Item. Create New Item & Location.") : Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Uses 18 placeholders: PurchaseId plus the 17 names in ItemCols. The controls in the
            ' next line must follow that order.
            cmd = New OleDbCommand("insert into PurchaseItem(PurchaseId," & ItemCols & ") values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cn)
            AddTexts(cmd, cNo, comm, uni, dis, qt, rat, amt, CGSTrat, costRate, CGSTamt, tblAmt, net, TyNa, SGSTrat, SGSTamt, IGSTrat, IGSTamt, hsn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' The grid and totals are refreshed after Finally, so they run even when the insert fails.
        showItem("select * from PurchaseItem where PurchaseId=?", cNo.Text)
    End Sub

    Private Sub delete_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete_item.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Deletes every row of that commodity in the purchase, which may be more than one.
            cmd = New OleDbCommand("delete from PurchaseItem where PurchaseId=? and Commodity=?", cn)
            AddTexts(cmd, cNo, comm)
            If cmd.ExecuteNonQuery() = 0 Then MsgBox(comm.Text & " Item not Present.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        showItem("select * from PurchaseItem where PurchaseId=?", cNo.Text)
    End Sub

    ''' <summary>Purchased items of dp1 to dp2: all, of the supplier cBuy, or of the item comm1.</summary>
    Private Sub totPeri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totPeri.Click, totSeller.Click, totType.Click
        ' The start and end dates are the first two placeholders. A supplier or item filter adds a
        ' third ? at the end, and its value is passed last to match.
        st = "select ii.*,mm.Purchase_Date,mm.Buyer,mm.InvNo from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate(?) and cdate(?)"
        If sender Is totPeri Then
            showItem(st & " order by ii.PurchaseId", dp1.Text, dp2.Text)
        Else
            showItem(st & If(sender Is totSeller, " and Buyer=?", " and Commodity=?") & " order by ii.PurchaseId", dp1.Text, dp2.Text, If(sender Is totSeller, cBuy.Text, comm1.Text))
        End If
    End Sub

    ''' <summary>
    ''' Refills the supplier picker with Sundry Creditors ledger names, sorted without regard to
    ''' case.
    ''' </summary>
    Private Sub cBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.Click
        adp = New OleDbDataAdapter("select LName from Ledger where gName='Sundry Creditors' order by ucase(LName)", cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cBuy.Items.Clear()
        For i = 0 To r - 1
            cBuy.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Copies the supplier's address, mobile, GST number, state and state code from Ledger columns
    ''' 6, 12, 15, 16 and 17. If the name matches no ledger, the fields are left as they were.
    ''' </summary>
    Private Sub cBuy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.SelectedIndexChanged
        adp = New OleDbDataAdapter("select * from Ledger where LName=?", cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cBuy.Text)
        ds1 = New DataSet
        If adp.Fill(ds1, "cha") = 0 Then Exit Sub
        With ds1.Tables("cha").Rows(0)
            cAdd.Text = .Item(6).ToString
            bMob.Text = .Item(12).ToString
            gstNo.Text = .Item(15).ToString
            state.Text = .Item(16).ToString
            code.Text = .Item(17).ToString
        End With
    End Sub

    ''' <summary>
    ''' Refills the commodity picker from the distinct names in CommoLocation.
    ''' </summary>
    Private Sub comm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.Click
        adp = New OleDbDataAdapter("select distinct Commodity from CommoLocation order by Commodity", cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm.Items.Clear()
        For i = 0 To r - 1
            comm.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Loads the item's unit, HSN code, three GST rates and cost rate from Commo by column name. An
    ''' unknown item leaves those boxes unchanged.
    ''' </summary>
    Private Sub comm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.SelectedIndexChanged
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

    Private Sub rat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rat.TextChanged
        ' For example, a rate of 12.5 and a quantity of 40 give 500.00. Val reads non-numeric text
        ' as 0.
        amt.Text = Format(Val(rat.Text) * Val(qt.Text), "0.00")
    End Sub

    ''' <summary>Cash makes Finalize post to the Cash ledger; Credit to the supplier in cBuy.</summary>
    Private Sub rd11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd11.Click, rd11.CheckedChanged, rd33.Click, rd33.CheckedChanged
        ' Choosing credit clears "Cash" or "Direct Purchase" from cBuy, so a real supplier has to
        ' be picked.
        If rd11.Checked Then cBuy.Text = "Cash" Else If rd33.Checked And (cBuy.Text = "Cash" Or cBuy.Text = "Direct Purchase") Then cBuy.Text = ""
    End Sub

    ''' <summary>
    ''' Opens LedgerEntry already set up for a new Sundry Creditors ledger with the current supplier
    ''' name, and with its update button hidden.
    ''' </summary>
    Private Sub creaSunCr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles creaSunCr.Click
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
        ' Reports whether cBuy names an existing ledger, using the same LedgerId test as the save
        ' routine.
        If LedgerId(cBuy.Text) = 0 Then MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.") Else MsgBox(cBuy.Text & " Ledger Present.")
    End Sub

    ''' <summary>Prints this purchase: its master and item rows in PurchasePrint.</summary>
    Private Sub print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles print.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Clears previous print rows so that only this purchase is printed.
            cmd = New OleDbCommand("delete from PurchasePrint", cn)
            cmd.ExecuteNonQuery()
            ' Joins the master row with each of its items, giving one row per item. A purchase
            ' with no items produces no rows.
            cmd = New OleDbCommand("insert into PurchasePrint select mm.*," & ItemCols & " from PurchaseItem ii,PurchaseMaster mm where mm.PurchaseId=? AND mm.PurchaseId=ii.PurchaseId", cn)
            AddTexts(cmd, cNo)
            cmd.ExecuteNonQuery()
            ' Uses the same report type as the period register in Button10_Click.
            [Type] = "BillGstInComm"
            stPrint = "select * from PurchasePrint"
            Dim showRe As New RepotPRINT()
            showRe.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
End Namespace
