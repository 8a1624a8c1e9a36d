' Builds three printable reports and one on-screen summary from an OleDb database queried with
' Access-style SQL using CDate, all over the dp1 to dp2 date range. Each print handler first
' empties a staging table (SalePrint, LedgerPrint, WheatPrint or WheatLedgerPrint) and refills it
' with SQL. It then sets the form-level stPrint query and Type tag and opens a RepotPRINT form.
' The handlers share the form-level connection cn, command cmd, adapter adp, query text st and
' count r. Ledger vouchers are read from a table named "L" followed by the id from LedgerId, with
' debit in column 5 and credit in column 6.
Imports System.Data.OleDb

Partial Public Class MilkPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a dues-per-supplier report. SalePrint first gets one row per supplier holding summed
    ''' AmtMilk. Each supplier's ledger is then staged in LedgerPrint, given an opening balance and
    ''' totalled, and the results overwrite that supplier's SalePrint row. Any exception jumps to
    ''' the message box, so no report opens.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click, Button4.Click

        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from SalePrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The date pickers' text is embedded as a literal and converted by cdate, so it must
            ' be in a format CDate parses; between includes both end dates.
            st = "insert into SalePrint(Buyer,NetAmt) " _
            & "select Supplier,sum(AmtMilk) from MilkPurchase " _
            & "where  cdate(BILL_Dat) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Supplier"

            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select Buyer,NetAmt from SalePrint order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim chkBP As New DataSet
            Dim COUNT As Integer = adp.Fill(chkBP, "cha")
            Dim ll As String
            Dim L, i As Integer
            ' COUNT is the row count returned by Fill. A supplier with no ledger id is reported
            ' and skipped, and its SalePrint row keeps the summed AmtMilk in NetAmt.
            For i = 0 To COUNT - 1
                ll = chkBP.Tables("cha").Rows(i).Item(0).ToString
                L = LedgerId(ll)
                If L = 0 Then
                    MsgBox(ll & " invalid Ledger.")
                    Continue For
                End If

                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                ' LedgerPrint is cleared for each supplier, so its totals below cover only the
                ' current supplier.
                st = "delete from LedgerPrint"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = "insert into LedgerPrint SELECT * from L" & L & " " _
                       & "where cdate(vDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  order by cdate(vDate)"
                cmd = New OleDb.OleDbCommand(st, cn)
                r = cmd.ExecuteNonQuery()
                ' When no voucher falls in the period, a zero row dated dp2 is inserted. This
                ' gives the opening-balance update a row to write to and gives the total read
                ' below a row 0.
                If r = 0 Then
                    st = "insert into LedgerPrint(vNo,vDate,DrCr,Lname,vType,Debit,Credit,Remark) values(0,'" & dp2.Text & "','','','',0,0,'')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If

                Dim chl As New DataSet

                Dim ot As String, xt As String
                Dim OB, openDR, openCR As Double
                openDR = 0
                openCR = 0
                Dim Tdr, Tcr As Double

                Dim temDt As String
                Dim opDate As String
                st = "select * from Ledger where LName=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", ll)
                Dim chkL As New DataSet
                r = adp.Fill(chkL, "cha")
                If r <> 0 Then

                    ' Columns 7, 8 and 9 of the Ledger row are used as opening date, debit and
                    ' credit. If no Ledger row is found, openDR and openCR stay 0.
                    opDate = chkL.Tables("cha").Rows(0)(7).ToString
                    openDR = chkL.Tables("cha").Rows(0)(8).ToString
                    openCR = chkL.Tables("cha").Rows(0)(9).ToString
                End If

                chl = New DataSet
                st = "SELECT * from L" & L & " " _
                           & "where cdate(vDate)< cdate('" & dp1.Text & "')"

                adp = New OleDb.OleDbDataAdapter(st, cn)
                r = adp.Fill(chl, "INV")

                Tcr = 0
                Tdr = 0

                ' Vouchers dated before dp1 are summed, then the stored opening figures are added
                ' to give the balance brought forward.
                For j = 0 To r - 1
                    Tdr = Tdr + Val(chl.Tables("INV").Rows(j).Item(5).ToString)
                    Tcr = Tcr + Val(chl.Tables("INV").Rows(j).Item(6).ToString)
                Next
                Tdr = Tdr + openDR
                Tcr = Tcr + openCR
                OB = Tdr - Tcr
                ' Example: earlier debits 1500 and credits 400 give OB 1100, stored with 'Cr' in
                ' OpenDebit. A zero or negative OB takes the Else branch with 'Dr' and the
                ' absolute value in OpenCredit. These updates have no WHERE, so every LedgerPrint
                ' row gets the same opening.
                If OB > 0 Then
                    st = "update LedgerPrint set OpenDate='" & dp1.Text & "',OpenDrCr='Cr',OpenDebit=" & SqlNum(OB) & ",OpenCredit=0"
                Else
                    st = "update LedgerPrint set OpenDate='" & dp1.Text & "',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & SqlNum(Math.Abs(OB))
                End If

                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' Cleared so the override block below works only with values it reads itself.
                openDR = 0
                openCR = 0
                ' When the ledger's OpenDate is on or after dp1, its stored opening figures
                ' replace the computed balance. If both are nonzero, both figures are stored as they are.
                Try
                    st = "select * from Ledger where LName=? and cdate('" & dp1.Text & "')<=cdate(OpenDate) "
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", ll)
                    chkL = New DataSet
                    r = adp.Fill(chkL, "cha")
                    If r <> 0 Then
                        temDt = chkL.Tables("cha").Rows(0)(7).ToString
                        openDR = chkL.Tables("cha").Rows(0)(8).ToString
                        openCR = chkL.Tables("cha").Rows(0)(9).ToString
                        If openDR = 0 And openCR <> 0 Then
                            st = "update LedgerPrint set OpenDate='" & temDt & "',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & SqlNum(openCR)
                        ElseIf openCR = 0 And openDR <> 0 Then
                            st = "update LedgerPrint set OpenDate='" & temDt & "',OpenDrCr='Cr',OpenDebit=" & SqlNum(openDR) & ",OpenCredit=0"
                        ElseIf openCR = 0 And openDR = 0 Then
                            st = "update LedgerPrint set OpenDate='" & temDt & "',OpenDrCr='',OpenDebit=0,OpenCredit=0"
                        Else
                            st = "update LedgerPrint set OpenDate='" & temDt & "',OpenDrCr='',OpenDebit=" & SqlNum(openDR) & ",OpenCredit=" & SqlNum(openCR)
                        End If
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                chl = New DataSet
                st = "select * from LedgerPrint order by cdate(vDate)"
                stPrint = st
                adp = New OleDb.OleDbDataAdapter(st, cn)

                r = adp.Fill(chl, "INV")
                Dim drr, crr As Double
                crr = 0
                drr = 0
                Try
                    For j = 0 To r - 1
                        drr = drr + Val(chl.Tables("INV").Rows(j).Item(5).ToString)
                        crr = crr + Val(chl.Tables("INV").Rows(j).Item(6).ToString)
                    Next
                    ' Columns 13 and 14 of row 0 supply the opening debit and credit, which are
                    ' the same on every row. If reading fails, the empty Catch keeps whatever sums
                    ' were reached.
                    drr = drr + Val(chl.Tables("INV").Rows(0).Item(13).ToString)
                    crr = crr + Val(chl.Tables("INV").Rows(0).Item(14).ToString)
                Catch ex As Exception

                End Try
                Dim np As Double
                ' Example: period debits 3000 plus opening debit 1000 give drr 4000; credits 5000
                ' give crr 5000 and np 1000.
                np = crr - drr
                st = "Update SalePrint set NetAmt=" & drr & ",LessAmt=" & crr & ",Amount=" & np & " where Buyer=?"
                ' Credit total goes to NetAmt, debit total to LessAmt and their difference to
                ' Amount, only on the row whose Buyer matches the parameter.
                st = "Update SalePrint set NetAmt=" & SqlNum(crr) & ",LessAmt=" & SqlNum(drr) & ",Amount=" & SqlNum(np) & " where Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", ll)
                cmd.ExecuteNonQuery()
            Next

            ' Stamps every SalePrint row with the remark and the period text.
            st = "update SalePrint set Remark='Dues to Paddy-Party in the Period',BrandName='" & dp1.Text & " To " & dp2.Text & "'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Type and stPrint are set before the report form is created and shown.
            Type = "PurDue"
            st = "Select * from SalePrint order by Buyer"
            stPrint = st
            Dim rp As New RepotPRINT
            rp.Show()

        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            ' Runs on every path, so cn is closed whether the report opened or an error was shown.
            cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Lists the purchase items of one commodity dated in the period in grid dg1, showing the row
    ''' count and the quantity and amount totals.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Dim i As Integer
        If cNam1.Text = "" Then
            MsgBox(" Empty Paddy.")
            Exit Sub
        End If

        ' The commodity is bound as a positional parameter and the dates are literals. The join on
        ' BILL_NO yields one row per matching item line, ordered by receipt date and then bill.
        st = "select m.BILL_NO,Receipt_Dat,Seller,Commodity,Bags,Qty,Rate,Amount,UnderPaddy from MilkPurchase m,PaddyItem i where m.BILL_NO=i.BILL_NO and Commodity=? and cdate(Receipt_Dat) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(Receipt_Dat),m.BILL_NO"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cNam1.Text)
        dsDepo = New DataSet
        dg1.DataSource = dsDepo
        r = adp.Fill(dsDepo, "cha")
        ' Fill returns the number of rows, which is shown in co.
        co.Text = r
        dg1.DataSource = dsDepo
        dg1.DataMember = "cha"
        ' Column 2 is Seller in this select's column order.
        dg1.Columns(2).Width = 170
        Dim m, qt, t As Double

        m = 0 : qt = 0 : t = 0

        ' An empty or non-numeric cell counts as zero. Column 5 is
        ' quantity and column 7 is amount.
        For i = 0 To r - 1
            m = m + Val(dsDepo.Tables("cha").Rows(i).Item(4).ToString)
            qt = qt + Val(dsDepo.Tables("cha").Rows(i).Item(5).ToString)
            t = t + Val(dsDepo.Tables("cha").Rows(i).Item(7).ToString)
        Next
        totalM.Text = qt
        totalAmt.Text = t

    End Sub

    ''' <summary>
    ''' Prints one purchase bill by copying the MilkPurchase row numbered rNo into WheatPrint under
    ''' the "PaddyPurchase" type. The supplier must already have a ledger. Exit Sub inside the Try
    ''' still runs Finally. Because the Catch does not leave the method, the report form opens even
    ''' when the copy failed.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, printPur.Click


        Try
            Dim l As Integer
            l = LedgerPresent(rBuy.Text)
            If l = 0 Then
                MsgBox("Supplier is New One. At first Create its Ledger.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from WheatPrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into WheatPrint SELECT * from MilkPurchase where BILL_NO=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            ' Val turns a blank or non-numeric bill box into 0.
            cmd.Parameters.AddWithValue("?", Val(rNo.Text))
            cmd.ExecuteNonQuery()
            ' With no WHERE, note1 is written on every copied row.
            st = "update WheatPrint set note1='Contact No:-" & dp2.Text & ",  Email Id:-" & dp2.Text & "'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        Dim chk As New DataSet
        st = "select * from WheatPrint"
        stPrint = st
        Type = "PaddyPurchase"
        Dim rp As New RepotPRINT
        rp.Show()
    End Sub

    ''' <summary>
    ''' Builds a running-balance ledger for supplier rBuy in WheatLedgerPrint. It starts with an
    ''' opening-balance row, adds each voucher in the period with details from its purchase bill,
    ''' and then drops rows with no amount.
    ''' </summary>
    Private Sub newPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newPrint.Click

        If rBuy.Text = "" Then
            MsgBox("Empty Supplier.")
            Exit Sub
        End If
        Dim L As Integer
        L = LedgerId(rBuy.Text)
        If L = 0 Then
            MsgBox("Select Ledger Correctly.")
            Exit Sub
        End If
        Dim chklc As New DataSet
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from WheatLedgerPrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Dim chkLd As New DataSet

            Dim ot As String, xt As String
            Dim OB, openDR, openCR As Double
            OB = 0
            Dim Tdr, Tcr As Double

            Dim temDt As Date
            Dim opDate As String
            st = "select * from Ledger where LName=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", rBuy.Text)
            Dim chkL As New DataSet
            r = adp.Fill(chkL, "cha")
            ' With no Ledger row, openDR and openCR keep their default 0.
            If r <> 0 Then
                opDate = chkL.Tables("cha").Rows(0)(7).ToString
                openDR = chkL.Tables("cha").Rows(0)(8).ToString
                openCR = chkL.Tables("cha").Rows(0)(9).ToString
            End If

            chkLd = New DataSet
            st = "SELECT * from L" & L & " " _
                       & "where cdate(vDate)< cdate('" & dp1.Text & "')"

            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(chkLd, "INV")

            Tcr = 0
            Tdr = 0

            For j = 0 To r - 1
                Tdr = Tdr + Val(chkLd.Tables("INV").Rows(j).Item(5).ToString)
                Tcr = Tcr + Val(chkLd.Tables("INV").Rows(j).Item(6).ToString)
            Next
            Tdr = Tdr + openDR
            Tcr = Tcr + openCR

            OB = Tdr - Tcr
            ot = ""
            Dim dro As Double = 0
            Dim CRo As Double = 0
            ' Uses the same sign rule as the dues report: a positive OB is tagged 'Cr' with the
            ' amount in the debit field dro; otherwise it is tagged 'Dr' with the absolute value
            ' in CRo.
            If OB > 0 Then
                ot = "Cr"
                dro = OB
            Else
                ot = "Dr"
                CRo = Math.Abs(OB)
            End If


            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"

            st = "SELECT * from L" & L & " order by cdate(vDate),vNo"
            ' Period vouchers are ordered by date, then voucher number; this order fixes the
            ' sequence of the running balance.
            st = "SELECT * from L" & L & " " _
                   & "where cdate(vDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') order by cdate(vDate),vNo"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim chk As New DataSet
            Dim COUNT As Integer = adp.Fill(chk, "cha")
            Dim IQ As Integer
            ' Indices 0 to COUNT are filled: slot 0 holds the opening row and slot i1+1 holds
            ' voucher i1.
            Dim ar(COUNT + 1) As ledg
            ar(0) = New ledg
            ar(0).fd0 = 0
            ar(0).fd1 = dp1.Text
            ar(0).fd2 = ot
            ar(0).fd3 = rBuy.Text
            ar(0).fd4 = ot
            ar(0).fd5 = dro
            ar(0).fd6 = CRo
            ar(0).fd7 = "Opening Balance"
            ar(0).fd8 = 0
            ar(0).fd9 = ""
            ar(0).fd10 = 0
            ar(0).fd11 = 0

            For i1 = 0 To COUNT - 1
                ar(i1 + 1) = New ledg
                ar(i1 + 1).fd0 = chk.Tables("cha").Rows(i1).Item(0).ToString
                ar(i1 + 1).fd1 = chk.Tables("cha").Rows(i1).Item(1).ToString
                ar(i1 + 1).fd2 = chk.Tables("cha").Rows(i1).Item(2).ToString
                ar(i1 + 1).fd3 = chk.Tables("cha").Rows(i1).Item(3).ToString
                ar(i1 + 1).fd4 = chk.Tables("cha").Rows(i1).Item(4).ToString
                ' Debit and credit are formatted to three decimals; a blank cell becomes 0.000.
                ar(i1 + 1).fd5 = Format(Val(chk.Tables("cha").Rows(i1).Item(5).ToString), "0.000")
                ar(i1 + 1).fd6 = Format(Val(chk.Tables("cha").Rows(i1).Item(6).ToString), "0.000")
                ar(i1 + 1).fd7 = chk.Tables("cha").Rows(i1).Item(7).ToString
                ar(i1 + 1).fd8 = 0
                ' The voucher number is concatenated into the query. The first matching bill
                ' supplies its columns 4, 11 and 17; with no match, blank and zeros are used.
                st = "select  * from MilkPurchase where VNo=" & ar(i1 + 1).fd0
                adp = New OleDb.OleDbDataAdapter(st, cn)
                Dim dsBuy As New DataSet
                IQ = adp.Fill(dsBuy, "cha")
                If IQ <> 0 Then
                    ar(i1 + 1).fd9 = dsBuy.Tables("cha").Rows(0)(4).ToString
                    ar(i1 + 1).fd10 = dsBuy.Tables("cha").Rows(0)(11).ToString
                    ar(i1 + 1).fd11 = dsBuy.Tables("cha").Rows(0)(17).ToString
                Else
                    ar(i1 + 1).fd9 = ""
                    ar(i1 + 1).fd10 = 0
                    ar(i1 + 1).fd11 = 0
                End If
            Next

            ' fd8 is the running balance: each row adds its credit and subtracts its debit.
            ' Example: an opening dro of 200 gives -200; a credit of 500 brings it to 300; a later
            ' debit of 100 leaves 200.
            For i1 = 0 To COUNT
                If i1 = 0 Then
                    ar(i1).fd8 = ar(i1).fd6 - ar(i1).fd5
                Else
                    ar(i1).fd8 = ar(i1 - 1).fd8 + ar(i1).fd6 - ar(i1).fd5
                End If
            Next


            For j2 = 0 To COUNT
                ' OleDb binds ? parameters by position, so the AddWithValue calls below must stay
                ' in the order date, supplier, fd7, fd9.
                st = "INSERT INTO WheatLedgerPrint VALUES(?,?,'',?," & ar(j2).fd0 & ",?," & SqlNum(ar(j2).fd10) & "," & SqlNum(ar(j2).fd11) & "," _
                    & SqlNum(ar(j2).fd5) & "," & SqlNum(ar(j2).fd6) & "," & SqlNum(ar(j2).fd8) & ",'','','','')"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", ar(j2).fd1)
                cmd.Parameters.AddWithValue("?", rBuy.Text)
                cmd.Parameters.AddWithValue("?", ar(j2).fd7)
                cmd.Parameters.AddWithValue("?", ar(j2).fd9)
                cmd.ExecuteNonQuery()
            Next



            ' Removes every row whose debit and credit are both zero, including the opening row
            ' when the balance is zero. Balances in the remaining rows still include the removed
            ' rows.
            st = "Delete FROM  WheatLedgerPrint WHERE Debit=0 and Credit=0"
            cmd = New OleDbCommand(st, cn)
            r = cmd.ExecuteNonQuery
            ' Writes the period text into Note1 on every remaining row.
            st = "Update WheatLedgerPrint set Note1='Period: " & dp1.Text & " to " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            r = cmd.ExecuteNonQuery

            st = "select * from WheatLedgerPrint"
            stPrint = st
            Type = "WheatPartyLedger"
            Dim rp1 As New RepotPRINT
            rp1.Show()

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            ' Closes cn on success, on error and after the early checks have passed.
            cn.Close()
        End Try

    End Sub

End Class
