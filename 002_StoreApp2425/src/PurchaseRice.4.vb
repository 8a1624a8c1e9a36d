Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    Private Sub other_loca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles other_loca.Click
        st = "select distinct SiteName from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        TyNa.Items.Clear()

        ' r is the row count returned by Fill, and the list is rebuilt from scratch on each click.
        For c = 0 To r - 1
            TyNa.Items.Add(ds1.Tables("cha").Rows(c).Item(0).ToString)
        Next
    End Sub

    Private Sub invDetail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tblAmt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dis.Leave, tblAmt.Click

        Try

            ' Example: amt 1000 and dis 50 give 950. A blank or non-numeric field makes CDbl
            ' throw, and tblAmt then keeps its old text.
            tblAmt.Text = CDbl(amt.Text) + 0 - CDbl(dis.Text)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub tblAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblAmt.TextChanged


    End Sub

    Private Sub CGSTrat_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTrat.TextChanged

    End Sub

    Private Sub fAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.Click

        Try

            ' Example: 1000 + 20 + 30 + 5 + 0 = 1055. All five fields must parse, or fAmt is left
            ' unchanged.
            fAmt.Text = CDbl(totA.Text) + 0 + CDbl(insu.Text) + 0 + CDbl(fri.Text) + 0 + CDbl(tcs.Text) + 0 + CDbl(tds.Text)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub fAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.TextChanged

    End Sub

    Private Sub insu_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles insu.TextChanged
        Try

            ' fAmt is recalculated each time the insurance amount is edited, using the same sum as
            ' the click handler.
            fAmt.Text = CDbl(totA.Text) + 0 + CDbl(insu.Text) + 0 + CDbl(fri.Text) + 0 + CDbl(tcs.Text) + 0 + CDbl(tds.Text)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub net_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles net.TextChanged


    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            ' The Finally block always closes cn, so each handler opens the connection itself.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            ' SalePrint is a scratch table, emptied on each run so rows from an earlier range do
            ' not carry over.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            ' The WHERE filters individual item rows; the grouping then gives one line per
            ' invoice. Grouped totals can still come out all zero, and those lines are removed
            ' next.
            st = "insert into SalePrint(Route,D_BASIC,CGSTAmt,SGSTAmt,IGSTAmt,AmtAfterTax," & _
                "Invoice_Date,Buyer,BuyerGST) select InvNo,sum(TaxableAmt),sum(CGSTAmt)," & _
                "sum(SGSTAmt),sum(IGSTAmt),sum(NetAmt),InvDate,Buyer,VendorGST from PurchaseItem ii,PurchaseMaster mm where" & _
                " cdate(InvDate) between cdate('" & dp1.Text & "') and " & _
                "cdate('" & dp2.Text & "') AND mm.PurchaseId=ii.PurchaseId and CGSTAmt+SGSTAmt+IGSTAmt<>0 " & _
                "group by InvNo,InvDate,Buyer,VendorGST"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from Ledger where gname='Sundry Creditors' order by ucase(Lname)"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r As Integer
            r = adp.Fill(ds, "cha")
            Dim co As String
            Dim pan As String
            Dim add As String

            For i = 0 To r - 1
                co = ds.Tables("cha").Rows(i).Item(1).ToString
                add = ds.Tables("cha").Rows(i).Item(6).ToString
                pan = ds.Tables("cha").Rows(i).Item(15).ToString
                ' Every invoice whose Buyer equals the ledger name gets that ledger's column 15
                ' value as BuyerGST and its column 6 value as the address. Parameter order must
                ' match the "?" order.
                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@BuyerGST", pan)
                cmd.Parameters.AddWithValue("@BuyerAddress", add)
                cmd.Parameters.AddWithValue("@Buyer", co)
                Dim ii As Integer = cmd.ExecuteNonQuery

            Next
            [Type] = "BillGstIn"
            st = "Select * from SalePrint order by Invoice"
            stPrint = st

            Dim showRe As New RepotPRINT()


            showRe.Show()
        Catch ex As Exception
            MsgBox("Already Present." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub newPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newPrint.Click
        If cBuy.Text = "" Then
            MsgBox("Empty Supplier.")
            Exit Sub
        End If

        Dim led As Integer = LedgerId(cBuy.Text)

        ' A result of 0 is rejected here. Otherwise the value names the per-ledger table "L" &
        ' led.
        If led = 0 Then
            MsgBox("Select Ledger Correctly.")
            Exit Sub
        End If

        Dim ds As New DataSet
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from WheatLedgerPrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            Dim address As String
            Dim OpeningCr, OpeningDr As Double
            OpeningCr = 0
            OpeningDr = 0
            st = "select * from Ledger where LName=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@LName", cBuy.Text)
            Dim co As DataSet = New DataSet()
            r = adp.Fill(co, "cha")
            ' With no matching Ledger row, both opening amounts stay 0.
            If r <> 0 Then

                address = co.Tables("cha").Rows(0).Item(7).ToString
                ' These values arrive as strings and are converted to Double. An empty value
                ' throws and ends in the Selection Error message.
                OpeningCr = co.Tables("cha").Rows(0).Item(8).ToString
                OpeningDr = co.Tables("cha").Rows(0).Item(9).ToString
            End If

            Dim dsTemp As New DataSet
            ' Rows dated before dp1 are not listed; their totals only feed the opening balance.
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

            ' Example: pre-period column 5 totals 1000 with OpeningCr 200, and column 6 totals 700
            ' with OpeningDr 0. That gives prev = 500, so the opening line is "Cr" with 500.
            D = D + OpeningCr
            C = C + OpeningDr
            Dim prev As Double = D - C
            Dim cr, dr As String
            cr = ""
            Dim crAmt, drAmt As Double
            crAmt = 0
            drAmt = 0
            ' A carried balance of exactly zero falls to the "Dr" branch with an amount of 0.
            If prev > 0 Then
                cr = "Cr"
                crAmt = prev
            Else
                cr = "Dr"
                drAmt = Math.Abs(prev)
            End If

            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            st = "SELECT * from L" & led & " order by cdate(vDate),vNo"
            st = "SELECT * from L" & led & " where cdate(vDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(vDate),vNo"
            adp = New OleDbDataAdapter(st, cn)
            Dim cNo As DataSet = New DataSet()
            Dim rCount As Integer = adp.Fill(cNo, "cha")
            ' Slot 0 holds the opening line and slots 1 to rCount hold the period rows. The loops
            ' stop at rCount, so the top slot is never filled or inserted.
            Dim led_s(rCount + 1) As ledg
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
            Dim BillNo As DataSet


            For i = 0 To rCount - 1
                led_s(i + 1).fd0 = cNo.Tables("cha").Rows(i).Item(0).ToString
                led_s(i + 1).fd1 = cNo.Tables("cha").Rows(i).Item(1).ToString
                led_s(i + 1).fd2 = cNo.Tables("cha").Rows(i).Item(2).ToString
                led_s(i + 1).fd3 = cNo.Tables("cha").Rows(i).Item(3).ToString
                led_s(i + 1).fd4 = cNo.Tables("cha").Rows(i).Item(4).ToString
                led_s(i + 1).fd5 = Format(Val(cNo.Tables("cha").Rows(i).Item(5).ToString), "0.000")
                led_s(i + 1).fd6 = Format(Val(cNo.Tables("cha").Rows(i).Item(6).ToString), "0.000")
                led_s(i + 1).fd7 = cNo.Tables("cha").Rows(i).Item(7).ToString
                led_s(i + 1).fd8 = 0
                st = "select  * from PurchaseMaster where VNo=" & led_s(i + 1).fd0
                adp = New OleDbDataAdapter(st, cn)
                BillNo = New DataSet()
                Dim rp As Integer = adp.Fill(BillNo, "cha")
                ' A voucher without a PurchaseMaster row gets an empty bill number and 0 in fd10
                ' and fd11.
                If rp <> 0 Then
                    led_s(i + 1).fd9 = BillNo.Tables("cha").Rows(0).Item(4).ToString
                    led_s(i + 1).fd10 = BillNo.Tables("cha").Rows(0).Item(0).ToString
                    led_s(i + 1).fd11 = BillNo.Tables("cha").Rows(0).Item(0).ToString
                Else
                    led_s(i + 1).fd9 = ""
                    led_s(i + 1).fd10 = 0
                    led_s(i + 1).fd11 = 0
                End If


            Next


            ' Running balance: each row adds column 6 and subtracts column 5 from the balance
            ' above it. For example, an opening row with 0 in column 6 and 500 in column 5 gives
            ' -500, and a later row with 300 in column 6 gives -200.
            For i = 0 To rCount
                If i = 0 Then
                    led_s(i).fd8 = led_s(i).fd6 - led_s(i).fd5
                Else
                    led_s(i).fd8 = led_s(i - 1).fd8 + led_s(i).fd6 - led_s(i).fd5
                End If

            Next

            For i = 0 To rCount

                ' OLE DB matches "?" by position, not name, so the three AddWithValue calls must
                ' follow the order of the "?" marks.
                st = "INSERT INTO WheatLedgerPrint VALUES('" & led_s(i).fd1 & "',?,'',?," & led_s(i).fd0 & ",?," & led_s(i).fd10 & "," & led_s(i).fd11 & "," & led_s(i).fd5 & "," & led_s(i).fd6 & "," & led_s(i).fd8 & ",'','','','')"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Party", cBuy.Text)
                cmd.Parameters.AddWithValue("@Narration", led_s(i).fd7)
                cmd.Parameters.AddWithValue("@BillNo", led_s(i).fd9)
                cmd.ExecuteNonQuery()

            Next

            ' Balances were already worked out in memory, so removing rows with nothing posted
            ' does not change the running balances on the rows that remain.
            st = "Delete FROM  WheatLedgerPrint WHERE Debit=0 and Credit=0"
            cmd = New OleDbCommand(st, cn)
            r = cmd.ExecuteNonQuery()

            ' Every row carries the period text so the report can show it in any section.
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

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Only purchases with a nonzero TCS are listed, filtered and sorted by Purchase_Date
        ' rather than InvDate.
        st = "select PurchaseId as Challan,Purchase_Date as ChallanDate, InvNo, InvDate, Buyer, NetAmount, TCS " & _
            "  from PurchaseMaster where TCS<>0 and  cdate(Purchase_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')  order by cdate(Purchase_Date)"


        adp = New OleDbDataAdapter(st, cn)
        dsDepo = New DataSet
        dg1.DataSource = dsDepo
        r = adp.Fill(dsDepo, "cha")
        co.Text = r
        dg1.DataSource = dsDepo
        ' DataMember picks the "cha" table out of the DataSet, and co shows the number of rows
        ' returned by Fill.
        dg1.DataMember = "cha"
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If


            st = "delete from PurchasePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            ' The insert has no column list, so mm.* followed by these item columns must line up
            ' with PurchasePrint's columns by position.
            st = "insert into PurchasePrint select mm.*, Commodity, Unit, Discount, Qty, Rate, Amount, CGSTRate, ItemCostRate, " & _
                "CGSTAmt, TaxableAmt, NetAmt, SiteName, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, HSN_or_ACS  from PurchaseItem ii, " & _
                "PurchaseMaster mm where cdate(Purchase_Date) between cdate('" & dp1.Text & "') and " & _
                "cdate('" & dp2.Text & "') AND mm.PurchaseId=ii.PurchaseId"

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "update PurchasePrint  set Remark='" & dp1.Text & "  To  " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Only item rows carrying some GST stay in the register.
            st = "delete from PurchasePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Every ledger is read here, not only Sundry Creditors, so any party name can be
            ' matched.
            st = "select * from Ledger"

            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim r As Integer
            r = adp.Fill(ds, "cha")
            Dim co As String
            Dim pan As String
            Dim add As String

            For i = 0 To r - 1
                co = ds.Tables("cha").Rows(i).Item(1).ToString
                add = ds.Tables("cha").Rows(i).Item(6).ToString
                pan = ds.Tables("cha").Rows(i).Item(15).ToString
                st = "Update PurchasePrint set VendorGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@VendorGST", pan)
                cmd.Parameters.AddWithValue("@BuyerAddress", add)
                cmd.Parameters.AddWithValue("@Buyer", co)
                Dim ii As Integer = cmd.ExecuteNonQuery

            Next
            [Type] = "BillGstInComm"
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
End Class
End Namespace
