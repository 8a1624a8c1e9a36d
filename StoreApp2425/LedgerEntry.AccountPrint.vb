' Builds a printable ledger statement and registers dealers as ledgers. print_Click copies one
' ledger's vouchers for the dp1 to dp2 period from its own table L<id> into the scratch table
' LedgerPrint. It then adds zero-amount detail lines for PADDY/RICE journals, stamps every row
' with period, heading, opening and closing figures, and opens the report form. DealerCreate_Click
' reads dealers over ODBC and, for each one, adds a Ledger row and creates a matching L<id> table
' with the voucher columns that print_Click later sums. sho_Click lists every ledger in the grid
' and list box. All of them share the form-level connection cn and the st, cmd, adp and r fields.
Namespace Global.StoreApp2425
Partial Public Class LedgerEntry
    Inherits System.Windows.Forms.Form

    Private Sub print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles print.Click
        ' Builds a yyyymmdd number from today's date so that dates can be compared as plain
        ' integers. Month and day are zero-padded, so month 3, day 5 becomes "0305" after the
        ' year, and a later date always gives a larger number.
        Dim mm As String = Format(Date.Now.Year, "0000")
        Dim dt As New Date
        dt = Date.Now
        Dim tDate As Long = CLng(mm & Format(dt.Month, "00") & Format(dt.Day, "00"))
        ' Before the lower cutoff the program exits at once. At or after the upper cutoff it shows
        ' the Developer dialog and exits. In the month before that cutoff it only warns and then
        ' continues.
        If tDate < 20200401 Then
            Dim d As New Developer
            MsgBox("Software is out of financial year. Check Date Immediately.")
            Environment.Exit(0)
        End If
        If tDate >= 20260401 Then
            Dim d As New Developer
            d.mes.Text = "Software Has Been Expired. Renew Immediately."
            d.ShowDialog()
            Environment.Exit(0)
        ElseIf tDate >= 20260301 Then
            Dim d As New Developer
            d.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
            d.ShowDialog()
        End If
        Try
            ' Both checks return before any table is touched, so LedgerPrint keeps its previous
            ' contents when no ledger is chosen.
            If leg.Text = "" Then
                MsgBox("Select Ledger  Name.")
                Exit Sub
            End If
            ' A result of 0 is treated as "name not found". Any other value is the number in the
            ' voucher table's name, so ledger 12 reads from table L12.
            Dim lid As Integer = LedgerId(leg.Text)
            If lid = 0 Then
                MsgBox("Select Ledger Correctly.")
                Exit Sub
            End If

            idno.Text = lid
            st = "select * from L" & lid & " order by cdate(VDate),VNo"
            st = "SELECT * from L" & idno.Text & " where cdate(vDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  order by cdate(vDate),VNo"
            ' Shows the period's vouchers on the form before the print table is rebuilt.
            dispVoucher(st)
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' LedgerPrint is a scratch table. It is emptied and refilled on every print, so it
            ' only ever holds one ledger and one period.
            st = "delete from LedgerPrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into LedgerPrint SELECT * from L" & idno.Text & " where cdate(vDate) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')  order by cdate(vDate)"
            cmd = New OleDb.OleDbCommand(st, cn)
            r = cmd.ExecuteNonQuery
            ' When the period has no vouchers, a single placeholder row with vNo 0, dated dp2 and
            ' with zero amounts is added. Every later UPDATE has no WHERE clause and writes its
            ' header values onto all rows, so without at least one row the period, heading and
            ' balances would have nowhere to go.
            If r = 0 Then
                st = "insert into LedgerPrint(vNo,vDate,DrCr,Lname,vType,Debit,Credit,Remark) values(0,'" & dp2.Text & "','','','',0,0,'')"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End If
            Dim ds As New DataSet
            ' Picks purchase and sale journal rows whose account name ends in PADDY or RICE. Only
            ' these rows get item-level detail lines.
            st = "select * from LedgerPrint where (Lname like '%PADDY' OR Lname like '%RICE') and (vType='Purchase Journal' or vType='Sale Journal')"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ro As Integer = adp.Fill(ds, "INV")
            Try
                For i As Integer = 0 To ro - 1
                    ' Columns 0, 1, 3 and 4 are read by position as vNo, vDate, Lname and vType,
                    ' in the order used by the L<id> tables that DealerCreate_Click creates.
                    Dim vn As Integer = Val(ds.Tables("INV").Rows(i).Item(0).ToString)
                    Dim vdate As String = ds.Tables("INV").Rows(i).Item(1).ToString
                    Dim LN As String = ds.Tables("INV").Rows(i).Item(3).ToString
                    Dim vType As String = ds.Tables("INV").Rows(i).Item(4).ToString
                    Dim dsi As New DataSet
                    Dim ri As Integer = 0
                    Try
                        ' The voucher type and account name together choose the item table. Each
                        ' subquery finds the receipt or challan through the master row that has
                        ' this vNo.
                        If vType = "Purchase Journal" And LN.Contains("PADDY") Then
                            st = "select Commodity,Amount from PaddyItem where Receipt_NO=(select Receipt_NO from PaddyMaster where vNo=" & vn & ")"
                        ElseIf vType = "Sale Journal" And (LN.Contains("RICE") Or LN.Contains("HUSK")) Then
                            st = "select Commodity,NetAmt,BrandName from SaleItem where Challan=(select Challan from SaleMaster where vNo=" & vn & ")"
                        ElseIf vType = "Purchase Journal" And LN.Contains("RICE") Then
                            st = "select Commodity,NetAmt,BrandName from PurchaseRiceItem where Challan=(select Challan from PurchaseRiceMaster where vNo=" & vn & ")"
                        End If
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        ' The inner Try swallows a failed item query. ri then stays 0 and this
                        ' voucher keeps its original line.
                        ri = adp.Fill(dsi, "INV")
                    Catch ex As Exception
                    End Try
                    For j As Integer = 0 To ri - 1
                        Dim commodity As String = dsi.Tables("INV").Rows(j).Item(0).ToString
                        Dim amt As String = dsi.Tables("INV").Rows(j).Item(1).ToString
                        Dim brand As String = ""
                        Try
                            ' The PaddyItem query returns only two columns, so Item(2) throws here
                            ' and brand stays empty. For the other tables the text becomes ",
                            ' Brand".
                            brand = ", " & dsi.Tables("INV").Rows(j).Item(2).ToString
                        Catch ex As Exception
                        End Try
                        ' The first item overwrites the account name on the voucher's existing
                        ' row(s), which keeps their amounts. For example, commodity X, brand Y and
                        ' amount "1234.5" become "X, Y - Rs.1234.50".
                        If j = 0 Then
                            st = "update LedgerPrint set Lname=? where vNo=" & vn
                            cmd = New OleDb.OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("@Lname", commodity & brand & " - Rs." & Format(Val(amt), "0.00"))
                            cmd.ExecuteNonQuery()
                        Else
                            ' Each further item is inserted as a separate row with Debit and
                            ' Credit set to 0. This lists the items without changing any total
                            ' summed later.
                            st = "insert into LedgerPrint(vNo,vDate,Lname,vType,Debit,Credit) values(" & vn & ",?,?,?,0,0)"
                            cmd = New OleDb.OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("@vDate", vdate)
                            cmd.Parameters.AddWithValue("@Lname", commodity & brand & " - Rs." & Format(Val(amt), "0.00"))
                            cmd.Parameters.AddWithValue("@vType", vType)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                    Dim dsE As New DataSet
                    Dim r1 As Integer = 0
                    Try
                        If vType = "Purchase Journal" And LN.Contains("RICE") Then
                            ' Only RICE purchases and RICE/HUSK sales have a charges query. For
                            ' other vouchers the Fill either fails or finds nothing, and r1 stays
                            ' 0, so no charge lines are added.
                            st = "select mm.Vehicle,OtherCharge,OtherChargeAmt,OtherCharge2,OtherChargeAmt2,OtherCharge3,OtherChargeAmt3 from PurchaseRiceMaster mm " & " where vNo=" & vn
                        ElseIf vType = "Sale Journal" And (LN.Contains("RICE") Or LN.Contains("HUSK")) Then
                            st = "select mm.Vehicle,OtherCharge,OtherChargeAmt,OtherCharge2,OtherChargeAmt2,OtherCharge3,OtherChargeAmt3 from SaleMaster mm " & " where vNo=" & vn
                        End If
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        r1 = adp.Fill(dsE, "INV")
                    Catch ex As Exception
                    End Try
                    If r1 <> 0 Then
                        Dim amt As String
                        ' The master row holds up to three name/amount pairs, in columns 1–2, 3–4
                        ' and 5–6. A pair is printed only when Val of its amount is non-zero, so a
                        ' blank or "0" amount is skipped.
                        Dim chargeName1 As String = dsE.Tables("INV").Rows(0).Item(1).ToString
                        Dim chargeAmt1 As String = dsE.Tables("INV").Rows(0).Item(2).ToString
                        If Val(chargeAmt1) <> 0 Then
                            LN = chargeName1
                            amt = chargeAmt1
                            Try
                                ' Like the extra item lines, each charge line has zero Debit and
                                ' Credit and serves only as a description under the voucher.
                                st = "insert into LedgerPrint(vNo,vDate,Lname,vType,Debit,Credit) values(" & vn & ",?,?,?,0,0)"
                                cmd = New OleDb.OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@vDate", vdate)
                                cmd.Parameters.AddWithValue("@Lname", LN & " - Rs." & Format(Val(amt), "0.00"))
                                cmd.Parameters.AddWithValue("@vType", vType)
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try
                        End If

                        Dim chargeName2 As String = dsE.Tables("INV").Rows(0).Item(3).ToString
                        Dim chargeAmt2 As String = dsE.Tables("INV").Rows(0).Item(4).ToString
                        If Val(chargeAmt2) <> 0 Then
                            LN = chargeName2
                            amt = chargeAmt2
                            Try
                                st = "insert into LedgerPrint(vNo,vDate,Lname,vType,Debit,Credit) values(" & vn & ",?,?,?,0,0)"
                                cmd = New OleDb.OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@vDate", vdate)
                                cmd.Parameters.AddWithValue("@Lname", LN & " - Rs." & Format(Val(amt), "0.00"))
                                cmd.Parameters.AddWithValue("@vType", vType)
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try
                        End If

                        Dim chargeName3 As String = dsE.Tables("INV").Rows(0).Item(5).ToString
                        Dim chargeAmt3 As String = dsE.Tables("INV").Rows(0).Item(6).ToString
                        If Val(chargeAmt3) <> 0 Then
                            LN = chargeName3
                            amt = chargeAmt3
                            Try
                                st = "insert into LedgerPrint(vNo,vDate,Lname,vType,Debit,Credit) values(" & vn & ",?,?,?,0,0)"
                                cmd = New OleDb.OleDbCommand(st, cn)
                                cmd.Parameters.AddWithValue("@vDate", vdate)
                                cmd.Parameters.AddWithValue("@Lname", LN & " - Rs." & Format(Val(amt), "0.00"))
                                cmd.Parameters.AddWithValue("@vType", vType)
                                cmd.ExecuteNonQuery()
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                Next
            Catch ex As Exception
            End Try

            ' Sets the period text on every row, for example "01-04 To 31-03" when built from the
            ' two picker texts.
            st = "update LedgerPrint set Period='" & dp1.Text & " To " & dp2.Text & "'"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Dim head As String
            ' Ledgers whose names contain C/A, OD or Cash are headed "<name> Book" with a blank
            ' Type. All others keep their name and get the type 'Ledger Account'.
            If leg.Text.Contains("C/A") Or leg.Text.Contains("OD") Or leg.Text.Contains("Cash") Then
                st = "update LedgerPrint set HeadLedger=?,Type=''"
                head = leg.Text & " Book"
            Else
                st = "update LedgerPrint set HeadLedger=?,Type='Ledger Account'"
                head = leg.Text
            End If
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@HeadLedger", head)
            cmd.ExecuteNonQuery()


            Dim ds5 As New DataSet
            Dim opD, opC As Double
            opD = 0 : opC = 0
            ' Reads the ledger's own opening debit and credit from columns 8 and 9 of its Ledger
            ' row. If no row matches, both stay 0.
            st = "select * from Ledger where LName=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@LName", leg.Text)
            Dim ds4 As New DataSet
            r = adp.Fill(ds4, "cha")
            If r <> 0 Then
                Dim ld As String = ds4.Tables("cha").Rows(0).Item(7).ToString
                opD = Val(ds4.Tables("cha").Rows(0).Item(8).ToString)
                opC = Val(ds4.Tables("cha").Rows(0).Item(9).ToString)
            End If
            ds5 = New DataSet
            ' Adds up Debit (column 5) and Credit (column 6) of every voucher dated before dp1,
            ' giving the balance brought into the period.
            st = "SELECT * from L" & lid & " where cdate(vDate)< cdate('" & dp1.Text & "')"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds5, "INV")
            Dim td1, tc1 As Double
            td1 = 0 : tc1 = 0
            For i As Integer = 0 To r - 1
                td1 = td1 + Val(ds5.Tables("INV").Rows(i).Item(5).ToString)
                tc1 = tc1 + Val(ds5.Tables("INV").Rows(i).Item(6).ToString)
            Next
            td1 = td1 + opD
            tc1 = tc1 + opC
            ' Worked case: opening debit 100, earlier debits 500 and earlier credits 200 give td1
            ' 600, tc1 200 and clo 400. For a group containing "Expenses" the sign flips to -400.
            Dim clo As Double = td1 - tc1
            If grp.Text.Contains("Expenses") Then clo = -clo

            ' A positive clo is written to OpenDebit with the label 'Cr'. Zero or a negative value
            ' is written as its absolute value to OpenCredit with the label 'Dr'. So 400 gives
            ' OpenDebit 400, and -400 gives OpenCredit 400.
            If clo > 0 Then
                st = "update LedgerPrint set OpenDate='" & dp1.Text & "',OpenDrCr='Cr',OpenDebit=" & clo & ",OpenCredit=0"
            Else
                st = "update LedgerPrint set OpenDate='" & dp1.Text & "',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & Math.Abs(clo)
            End If
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            opD = 0 : opC = 0
            Try
                ' When the ledger's own OpenDate falls on or after dp1, its stored opening figures
                ' replace the computed balance and its OpenDate (column 7) is used. No earlier
                ' vouchers need to be counted for that start.
                st = "select * from Ledger where LName=? and cdate('" & dp1.Text & "')<=cdate(OpenDate) "
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@LName", leg.Text)
                ds4 = New DataSet
                r = adp.Fill(ds4, "cha")
                If r <> 0 Then
                    Dim ld As String = ds4.Tables("cha").Rows(0).Item(7).ToString
                    opD = Val(ds4.Tables("cha").Rows(0).Item(8).ToString)
                    opC = Val(ds4.Tables("cha").Rows(0).Item(9).ToString)
                    ' With only a credit, the label is 'Dr'. With only a debit, it is 'Cr'. With
                    ' neither, the label is blank. With both, both amounts are kept and the label
                    ' follows the larger side, so debit 50 and credit 20 give 'Cr'.
                    If opD = 0 And opC <> 0 Then
                        st = "update LedgerPrint set OpenDate='" & ld & "',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & opC
                    ElseIf opC = 0 And opD <> 0 Then
                        st = "update LedgerPrint set OpenDate='" & ld & "',OpenDrCr='Cr',OpenDebit=" & opD & ",OpenCredit=0"
                    ElseIf opC = 0 And opD = 0 Then
                        st = "update LedgerPrint set OpenDate='" & ld & "',OpenDrCr='',OpenDebit=0,OpenCredit=0"
                    Else
                        st = "update LedgerPrint set OpenDate='" & ld & "',OpenDrCr='" & IIf(opD > opC, "Cr", "Dr") & "',OpenDebit=" & opD & ",OpenCredit=" & opC
                    End If
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
            ds5 = New DataSet
            ' stPrint is assigned the read query here and is assigned again before the report is
            ' opened.
            st = "select * from LedgerPrint order by cdate(vDate)"
            stPrint = st
            adp = New OleDb.OleDbDataAdapter(st, cn)
            r = adp.Fill(ds5, "INV")
            Dim td2, tc2 As Double
            td2 = 0 : tc2 = 0
            Try
                For i As Integer = 0 To r - 1
                    td2 = td2 + Val(ds5.Tables("INV").Rows(i).Item(5).ToString)
                    tc2 = tc2 + Val(ds5.Tables("INV").Rows(i).Item(6).ToString)
                Next
                ' Columns 13 and 14 of the first row are added as the opening debit and credit.
                ' This works because the opening figures were written identically onto every row.
                ' If LedgerPrint were empty, Rows(0) would throw, the error would be caught, and
                ' the column sums would stand alone.
                td2 = td2 + Val(ds5.Tables("INV").Rows(0).Item(13).ToString)
                tc2 = tc2 + Val(ds5.Tables("INV").Rows(0).Item(14).ToString)
            Catch ex As Exception
            End Try
            Dim clo2 As Double = td2 - tc2
            ' A positive clo2 goes to CloseCredit with the label 'Dr'. Otherwise its absolute
            ' value goes to CloseDebit with 'Cr'. For example, td2 900 and tc2 300 give
            ' CloseCredit 600.
            If clo2 > 0 Then
                st = "update LedgerPrint set CloseDrCr='Dr',CloseDebit=0,CloseCredit=" & Math.Abs(clo2)
            Else
                st = "update LedgerPrint set CloseDrCr='Cr',CloseDebit=" & Math.Abs(clo2) & ",CloseCredit=0"
            End If
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Type and stPrint hold the report kind and the final ordered query. Both are assigned
            ' before the RepotPRINT form is created and shown.
            Type = "Ledger"
            st = "select * from LedgerPrint order by cdate(vDate),vno"
            stPrint = st
            Dim f As New RepotPRINT
            f.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' The connection is closed here whether the print succeeded or failed.
            cn.Close()
        End Try
    End Sub

    Private Sub DealerCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DealerCreate.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim cnstr As String = "Dsn=quavivia"
            ' The ODBC connection is never opened explicitly. The data adapter's Fill opens and
            ' closes it around the read.
            Dim odbcCn As New Odbc.OdbcConnection(cnstr)
            Dim odbcAdp As New Odbc.OdbcDataAdapter
            cnstr = "select * from Dealer order by Dname"
            odbcAdp = New Odbc.OdbcDataAdapter(cnstr, odbcCn)
            Dim ds As New DataSet
            Dim rc As Integer = odbcAdp.Fill(ds, "cha")
            Dim cl As Double = 0
            For i As Integer = 0 To rc - 1
                Try
                    ' The ledger name is column 2 followed by the dealer code from its seventh
                    ' character onward, in brackets. For example, code "ABCDEF123" gives
                    ' "Name(123)". A code shorter than six characters makes Substring throw, and
                    ' the per-dealer Catch skips that dealer.
                    Dim lname As String = ds.Tables("cha").Rows(i).Item(2).ToString & "(" & ds.Tables("cha").Rows(i).Item(0).ToString.Substring(6) & ")"
                    Dim add As String = ds.Tables("cha").Rows(i).Item(2).ToString
                    Dim mob As String = ds.Tables("cha").Rows(i).Item(1).ToString
                    Dim dcode As String = ds.Tables("cha").Rows(i).Item(0).ToString
                    Dim acNo As Integer = 0
                    ' The new account number is MAX(IDno) plus 1. MAX returns null on an empty
                    ' Ledger table, which reads as "", so the first ledger gets 1. Each insert
                    ' runs before the next iteration's MAX, so dealers receive consecutive
                    ' numbers.
                    Dim stMax As String = "select max(IDno) from Ledger"
                    adp = New OleDb.OleDbDataAdapter(stMax, cn)
                    ds1 = New DataSet
                    r = adp.Fill(ds1, "cha")
                    If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                        acNo = 1
                    Else
                        Dim ac As Integer = Val(ds1.Tables("cha").Rows(0).Item(0).ToString) + 1
                        acNo = ac
                    End If
                    Dim grp As String = "M.R.Dealer"
                    Dim cat As String = "M.R.Dealer"
                    ' The columns are named: Ledger holds more than these eleven.
                    st = "insert into Ledger(IDno,LName,gName,Type,HeadType,Address,Phone,OpenDate,OpenDebit,OpenCredit,UnderSalesman) values(" & acNo & ",?,?,?,?,?,?,?,0,0,'')"
                    ' OleDb fills the ? markers by position, not by parameter name. The seven
                    ' parameters therefore map in order to LName, gName, Type, HeadType, Address,
                    ' Phone and OpenDate, which puts the dealer code in HeadType.
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@LName", lname)
                    cmd.Parameters.AddWithValue("@Grp", grp)
                    cmd.Parameters.AddWithValue("@Cat", cat)
                    cmd.Parameters.AddWithValue("@DCode", dcode)
                    cmd.Parameters.AddWithValue("@Address", add)
                    cmd.Parameters.AddWithValue("@Mobile", mob)
                    cmd.Parameters.AddWithValue("@OpenDate", opDat.Text)
                    cmd.ExecuteNonQuery()
                    ' Each ledger gets its own voucher table, L<number>. Its columns are ordered
                    ' so that Debit and Credit sit at indexes 5 and 6, which print_Click sums.
                    ' Because vNo is the primary key, a voucher number can appear only once per
                    ' ledger.
                    st = "Create table L" & acNo & "(vNo number primary key,vDate Text,DrCr Text,Lname Text,vType Text,Debit Number,Credit Number,Remark Text)"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
            MsgBox("Done")
        Catch ex As Exception

            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub sho_Click(ByVal sender As Object, ByVal e As EventArgs) Handles sho.Click
        coL.Visible = True
        ' The adapter opens and closes cn itself when it is closed. Both count labels show the
        ' number of ledgers loaded.
        st = "select * from Ledger order by LName"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        Dim ds As New DataSet
        dg1.DataSource = ds
        r = adp.Fill(ds, "cha")
        co2.Text = r
        legL.Items.Clear()
        For i As Integer = 0 To r - 1
            ' Column 1 holds the ledger name, so the list box matches the grid's LName order.
            legL.Items.Add(ds.Tables("cha").Rows(i).Item(1).ToString)
        Next
        co.Text = r
        dg1.DataSource = ds
        ' Setting DataMember to "cha" makes the grid show the loaded table rather than the
        ' DataSet's list of tables.
        dg1.DataMember = "cha"
    End Sub

End Class
End Namespace
