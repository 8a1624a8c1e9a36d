Imports System.Data.OleDb
Partial Public Class MainMenu
    Inherits Form

    Private Sub SaleJournalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleJournalToolStripMenuItem.Click

    End Sub

    Private Sub RiceOthersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiceOthersToolStripMenuItem.Click
        ' PurchaseRice is opened with rd22, rd11 and PanelBankto hidden before Show, so the form
        ' first appears without those three controls.
        Dim f As New PurchaseRice
        f.rd22.Visible = False
        f.rd11.Visible = False
        f.PanelBankto.Visible = False

        f.Show()
    End Sub

    Private Sub PaddyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaddyToolStripMenuItem.Click
        Dim f As New MilkPurchase
        f.Show()
    End Sub

    Private Sub BankToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankToolStripMenuItem.Click
        Dim f As New DailySheetBank
        f.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim f As New StockReg
        f.Show()

    End Sub

    Private Sub StockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockToolStripMenuItem.Click
        Dim f As New stock
        f.Show()
    End Sub


    Private Sub Button65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button65.Click
        Dim f As New DrawExp
        ' CommonExp_Load is called directly on the new DrawExp, passing this click's sender and
        ' arguments, so that setup runs before the form is shown.
        f.CommonExp_Load(sender, e)
        f.Show()
    End Sub

    Private Sub Button67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button67.Click
        Dim f As New CashReceive
        ' The cash receipt screen opens with its receiving party already filled in, so the user
        ' does not type it for this entry.
        f.recFrom.Text = "MILL OWNER A/c"
        f.Show()
    End Sub

    Private Sub Button66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button66.Click
        Dim f As New BankDeposit
        ' rd11 is hidden and rd22 is checked before Show, so the deposit form opens with only the
        ' rd22 choice available and already selected; recFrom gets the same prefilled party as the
        ' cash receipt.
        f.rd11.Visible = False
        f.rd22.Checked = True
        f.recFrom.Text = "MILL OWNER A/c"
        f.Show()
    End Sub

    Private Sub Button68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button68.Click

    End Sub


    ''' <summary>
    ''' Builds the debit and credit statement in two passes over SalePrint: first credit-sale buyers
    ''' tagged 'rec', then PaddyMaster sellers tagged 'pay'. For each party with a Ledger entry,
    ''' LedgerPrint is emptied and refilled from that party's own table, opening columns are
    ''' stamped, and the totals read back are written onto the party's SalePrint row. Every row then
    ''' gets the statement remark and the report form is opened.
    ''' </summary>
    Private Sub Button69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' State 0 is ConnectionState.Closed, so the connection is opened only when it is not
            ' already open; the Finally block closes it either way.
            If cn.State = 0 Then cn.Open()
            ' SalePrint is rebuilt from scratch on every run, so rows from an earlier statement
            ' never mix into this one.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Gives one row per buyer, with NetAmt holding the buyer's summed sale amounts joined
            ' through Challan, and skips sales whose Ledger is 'Cash'. The 'rec' tag separates
            ' these rows from the supplier rows added later.
            st = "insert into SalePrint(Buyer,NetAmt,BrandName) select Buyer,sum(NetAmt),'rec' from SaleItem ii,SaleMaster mm where  mm.Challan=ii.Challan and Ledger<>'Cash' group by Buyer"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select Buyer,NetAmt from SalePrint order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim cnt As Integer
            cnt = adp.Fill(ds, "cha")

            Dim an As String
            Dim i As Integer
            For i = 0 To cnt - 1
                an = ds.Tables("cha").Rows(i).Item(0).ToString
                Dim lid As Integer
                ' LedgerId returns 0 when no Ledger row carries this name. Such a buyer is skipped
                ' to abc, so its SalePrint row keeps the summed sale NetAmt and gets no LessAmt or
                ' Amount.
                lid = LedgerId(an)
                If lid = 0 Then
                    GoTo abc
                End If
                ' LedgerPrint holds one party at a time. It is emptied here and then filled with
                ' every row of the table named L plus the ledger id, so id 12 reads L12. SELECT *
                ' needs that table's columns to line up with LedgerPrint's leading columns.
                st = "delete from LedgerPrint"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "insert into LedgerPrint SELECT * from L" & lid
                cmd = New OleDbCommand(st, cn)
                r = cmd.ExecuteNonQuery
                ' When the party's table is empty, one zeroed row is inserted, so the
                ' opening-balance updates have a row to stamp and the later read of Rows(0) has
                ' something to read.
                If r = 0 Then
                    st = "insert into LedgerPrint(vNo,vDate,DrCr,Lname,vType,Debit,Credit,Remark) values(0,'','','','',0,0,'')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If

                Dim ds_C As New DataSet
                Dim c_op_val, c_op_cr, total_cr, total_dr, val_one, val_two As Double
                c_op_val = 0 : c_op_cr = 0
                ' The Ledger row's columns are read by position: 7 is the opening date, 8 is added
                ' to the Item(5) total and 9 to the Item(6) total. Columns 8 and 9 go through
                ' implicit Double conversion, so an empty or non-numeric cell throws and ends the
                ' whole statement in the outer Catch.
                st = "select * from Ledger where LName='" & Replace(an, "'", "''") & "'"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds_open As New DataSet
                r = adp.Fill(ds_open, "cha")
                If r <> 0 Then
                    Dim opdate As String = ds_open.Tables("cha").Rows(0).Item(7).ToString
                    c_op_val = ds_open.Tables("cha").Rows(0).Item(8).ToString
                    c_op_cr = ds_open.Tables("cha").Rows(0).Item(9).ToString
                End If

                ds_C = New DataSet
                st = "SELECT * from L" & lid
                adp = New OleDbDataAdapter(st, cn)
                r = adp.Fill(ds_C, "INV")
                total_cr = 0 : total_dr = 0
                Dim ii As Integer
                ' Val turns blank or non-numeric cells into 0. Example: Item(5) values 500 and
                ' 300, Item(6) value 200, Ledger column 8 = 100 and column 9 = 0 give total_cr
                ' 900, total_dr 200 and val_one 700, which takes the 'Cr' branch with OpenDebit
                ' 700. A val_one of exactly 0 takes the Else branch with 'Dr' and 0.
                For ii = 0 To r - 1

                    total_cr = total_cr + Val(ds_C.Tables("INV").Rows(ii).Item(5).ToString)
                    total_dr = total_dr + Val(ds_C.Tables("INV").Rows(ii).Item(6).ToString)
                Next
                total_cr = total_cr + c_op_val
                total_dr = total_dr + c_op_cr
                val_one = total_cr - total_dr
                If val_one > 0 Then
                    ' Neither update has a WHERE clause, so every LedgerPrint row for this party
                    ' carries the same opening columns. The read-back later relies on this and
                    ' takes them from the first row only.
                    st = "update LedgerPrint set OpenDate='',OpenDrCr='Cr',OpenDebit=" & val_one & ",OpenCredit=0"
                Else
                    st = "update LedgerPrint set OpenDate='',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & Math.Abs(val_one)
                End If

                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' The Ledger row is read again, and the computed opening is replaced by the Ledger's
                ' own date and figures; when both are nonzero both are stored, labelled by the
                ' larger side. Errors here are only shown, and the loop goes on to the next buyer.
                c_op_val = 0 : c_op_cr = 0
                Try
                    st = "select * from Ledger where LName='" & Replace(an, "'", "''") & "'"
                    adp = New OleDbDataAdapter(st, cn)
                    ds_open = New DataSet

                    r = adp.Fill(ds_open, "cha")
                    If r <> 0 Then
                        Dim opdate As String = ds_open.Tables("cha").Rows(0).Item(7).ToString
                        c_op_val = ds_open.Tables("cha").Rows(0).Item(8).ToString
                        c_op_cr = ds_open.Tables("cha").Rows(0).Item(9).ToString
                        If c_op_val = 0 And c_op_cr <> 0 Then
                            st = "update LedgerPrint set OpenDate='" & Replace(opdate, "'", "''") & "',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & c_op_cr
                        ElseIf c_op_cr = 0 And c_op_val <> 0 Then
                            st = "update LedgerPrint set OpenDate='" & Replace(opdate, "'", "''") & "',OpenDrCr='Cr',OpenDebit=" & c_op_val & ",OpenCredit=0"
                        ElseIf c_op_cr = 0 And c_op_val = 0 Then
                            st = "update LedgerPrint set OpenDate='" & Replace(opdate, "'", "''") & "',OpenDrCr='',OpenDebit=0,OpenCredit=0"
                        Else
                            st = "update LedgerPrint set OpenDate='" & Replace(opdate, "'", "''") & "',OpenDrCr='" & IIf(c_op_val > c_op_cr, "Cr", "Dr") & "',OpenDebit=" & c_op_val & ",OpenCredit=" & c_op_cr
                        End If

                        cmd = New OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                ds_C = New DataSet
                ' Rows are ordered by converting vDate with cdate, so the printed ledger runs in
                ' date order rather than text order. The placeholder's blank date is not converted.
                st = "select * from LedgerPrint order by iif(vDate='',null,cdate(vDate))"
                stPrint = st
                adp = New OleDbDataAdapter(st, cn)
                r = adp.Fill(ds_C, "INV")
                total_dr = 0 : total_cr = 0
                Try
                    ' The placeholder row guarantees at least one row. Item(5) is summed as debit
                    ' and Item(6) as credit, then opening columns 13 and 14 are added once from
                    ' row 0. Any failure is swallowed, leaving whatever partial totals were
                    ' reached.
                    For ii = 0 To r - 1
                        total_dr = total_dr + Val(ds_C.Tables("INV").Rows(ii).Item(5).ToString)
                        total_cr = total_cr + Val(ds_C.Tables("INV").Rows(ii).Item(6).ToString)
                    Next
                    total_dr = total_dr + Val(ds_C.Tables("INV").Rows(0).Item(13).ToString)
                    total_cr = total_cr + Val(ds_C.Tables("INV").Rows(0).Item(14).ToString)

                Catch ex As Exception

                End Try
                ' The buyer's balance is debit minus credit; for example debit 1000 and credit 400
                ' give Amount 600. NetAmt is overwritten with the debit total, and the row is
                ' matched by Buyer name.
                val_two = total_dr - total_cr
                st = "Update SalePrint set NetAmt=" & total_dr & ",LessAmt=" & total_cr & ",Amount=" & val_two & " where Buyer='" & Replace(an, "'", "''") & "'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

abc:        Next i

            ' Suppliers are appended, not replaced: one row per PaddyMaster Seller, with the
            ' summed NetAmount in OtherChargeAmt and tagged 'pay'. The buyer rows above stay in
            ' the table.
            st = "insert into SalePrint(Buyer,OtherChargeAmt,BrandName) select Seller,sum(NetAmount),'pay' from PaddyMaster  group by Seller"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Only 'pay' rows are read, so buyers are not processed a second time.
            st = "select Buyer,OtherChargeAmt from SalePrint where BrandName='pay' order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds_purchase As New DataSet
            Dim numrows As Integer
            numrows = adp.Fill(ds_purchase, "cha")

            Dim supplier As String
            Dim j As Integer
            For j = 0 To numrows - 1

                supplier = ds_purchase.Tables("cha").Rows(j).Item(0).ToString
                Dim ledgerid_A As Integer
                ' A supplier without a Ledger row is skipped to HH, so its row keeps only the
                ' summed purchase amount.
                ledgerid_A = LedgerId(supplier)
                If ledgerid_A = 0 Then
                    GoTo HH
                End If

                ' The supplier pass repeats the buyer steps: refill LedgerPrint from the party's L
                ' table, compute the opening from the table plus Ledger columns 8 and 9, and stamp
                ' it on every row.
                st = "delete from LedgerPrint"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "insert into LedgerPrint SELECT * from L" & ledgerid_A
                cmd = New OleDbCommand(st, cn)
                r = cmd.ExecuteNonQuery
                If r = 0 Then
                    st = "insert into LedgerPrint(vNo,vDate,DrCr,Lname,vType,Debit,Credit,Remark) values(0,'','','','',0,0,'')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If

                Dim ds_openSl As New DataSet
                Dim c_op_val_sl, c_op_cr_sl, total_cr_sl, total_dr_sl, val_one_sl, val_two_sl As Double
                c_op_val_sl = 0 : c_op_cr_sl = 0
                st = "select * from Ledger where LName='" & Replace(supplier, "'", "''") & "'"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds_las As New DataSet
                r = adp.Fill(ds_las, "cha")
                If r <> 0 Then
                    Dim opdate As String = ds_las.Tables("cha").Rows(0).Item(7).ToString
                    c_op_val_sl = ds_las.Tables("cha").Rows(0).Item(8).ToString
                    c_op_cr_sl = ds_las.Tables("cha").Rows(0).Item(9).ToString
                End If

                ds_openSl = New DataSet
                st = "SELECT * from L" & ledgerid_A
                adp = New OleDbDataAdapter(st, cn)
                r = adp.Fill(ds_openSl, "INV")
                total_cr_sl = 0 : total_dr_sl = 0
                Dim ps As Integer
                For ps = 0 To r - 1

                    total_cr_sl = total_cr_sl + Val(ds_openSl.Tables("INV").Rows(ps).Item(5).ToString)
                    total_dr_sl = total_dr_sl + Val(ds_openSl.Tables("INV").Rows(ps).Item(6).ToString)
                Next
                total_cr_sl = total_cr_sl + c_op_val_sl
                total_dr_sl = total_dr_sl + c_op_cr_sl
                val_one_sl = total_cr_sl - total_dr_sl
                If val_one_sl > 0 Then
                    st = "update LedgerPrint set OpenDate='',OpenDrCr='Cr',OpenDebit=" & val_one_sl & ",OpenCredit=0"
                Else
                    st = "update LedgerPrint set OpenDate='',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & Math.Abs(val_one_sl)
                End If

                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                ' As in the buyer pass, the Ledger's own opening figures and date replace the
                ' computed opening; errors are shown and the loop continues.
                c_op_val_sl = 0 : c_op_cr_sl = 0
                Try
                    st = "select * from Ledger where LName='" & Replace(supplier, "'", "''") & "'"
                    adp = New OleDbDataAdapter(st, cn)
                    ds_las = New DataSet

                    r = adp.Fill(ds_las, "cha")
                    If r <> 0 Then
                        Dim opdate As String = ds_las.Tables("cha").Rows(0).Item(7).ToString
                        c_op_val_sl = ds_las.Tables("cha").Rows(0).Item(8).ToString
                        c_op_cr_sl = ds_las.Tables("cha").Rows(0).Item(9).ToString
                        If c_op_val_sl = 0 And c_op_cr_sl <> 0 Then
                            st = "update LedgerPrint set OpenDate='" & Replace(opdate, "'", "''") & "',OpenDrCr='Dr',OpenDebit=0,OpenCredit=" & c_op_cr_sl

                        ElseIf c_op_cr_sl = 0 And c_op_val_sl <> 0 Then
                            st = "update LedgerPrint set OpenDate='" & Replace(opdate, "'", "''") & "',OpenDrCr='Cr',OpenDebit=" & c_op_val_sl & ",OpenCredit=0"

                        ElseIf c_op_cr_sl = 0 And c_op_val_sl = 0 Then
                            st = "update LedgerPrint set OpenDate='" & Replace(opdate, "'", "''") & "',OpenDrCr='',OpenDebit=0,OpenCredit=0"
                        Else
                            st = "update LedgerPrint set OpenDate='" & Replace(opdate, "'", "''") & "',OpenDrCr='" & IIf(c_op_val_sl > c_op_cr_sl, "Cr", "Dr") & "',OpenDebit=" & c_op_val_sl & ",OpenCredit=" & c_op_cr_sl
                        End If

                        cmd = New OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    End If


                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                ds_openSl = New DataSet
                st = "select * from LedgerPrint order by iif(vDate='',null,cdate(vDate))"
                stPrint = st
                adp = New OleDbDataAdapter(st, cn)

                r = adp.Fill(ds_openSl, "INV")

                total_dr_sl = 0 : total_cr_sl = 0

                Try
                    ' The totals are read back the same way as for buyers: per-row Item(5) and
                    ' Item(6) plus row 0's columns 13 and 14, with failures swallowed.
                    For ii = 0 To r - 1
                        total_dr_sl = total_dr_sl + Val(ds_openSl.Tables("INV").Rows(ii).Item(5).ToString)
                        total_cr_sl = total_cr_sl + Val(ds_openSl.Tables("INV").Rows(ii).Item(6).ToString)
                    Next

                    total_dr_sl = total_dr_sl + Val(ds_openSl.Tables("INV").Rows(0).Item(13).ToString)
                    total_cr_sl = total_cr_sl + Val(ds_openSl.Tables("INV").Rows(0).Item(14).ToString)

                Catch ex As Exception

                End Try

                ' The sign is the reverse of the buyer pass: credit minus debit. For example
                ' credit 900 and debit 200 give 700.
                val_two_sl = total_cr_sl - total_dr_sl

                st = "Update SalePrint set NetAmt=" & total_dr_sl & ",LessAmt=" & total_cr_sl & ",Amount=" & val_two_sl & " where Buyer='" & Replace(supplier, "'", "''") & "'"
                ' Credit goes to OtherChargeAmt, debit to OtherChargeAmt2 and the balance to
                ' NetAmount. The BrandName filter leaves a buyer row with the same name untouched.
                st = "Update SalePrint set OtherChargeAmt=" & total_cr_sl & ",OtherChargeAmt2=" & total_dr_sl & ",NetAmount=" & val_two_sl & " where Buyer='" & Replace(supplier, "'", "''") & "' and BrandName='pay'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

HH:         Next j


            ' The remark is written on every row, buyer and supplier alike, since the update has
            ' no filter.
            st = "update SalePrint set Remark='Statement of Debit and Credit.'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Type and stPrint are set before RepotPRINT is created and shown.
            Type = "DrCr"

            st = "Select * from SalePrint order by Buyer"
            stPrint = st
            Dim f As New RepotPRINT
            f.Show()
        Catch ex As Exception
            ' Any error in the passes stops the remaining parties and leaves SalePrint partly
            ' updated. The message starts with "Already Present." and adds the exception details.
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the Ledger by name, with single quotes doubled, and returns the first column of the
    ''' first matching row through Val. It returns 0 when nothing matches. If r treats any nonzero
    ''' row count as True. On an exception it shows "Not Created." and returns the default 0, so
    ''' callers skip the party. It overwrites st, adp and r, so callers must build their next
    ''' command only after calling it.
    ''' </summary>
    Function LedgerId(ByVal ln As String) As Integer
        Try
            st = "select * from Ledger  where Lname='" & Replace(ln, "'", "''") & "'"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds_New As New DataSet
            r = adp.Fill(ds_New, "cha")
            If r Then
                LedgerId = Val(ds_New.Tables("cha").Rows(0).Item(0).ToString)
            Else
                LedgerId = 0
            End If
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
        End Try
    End Function
    Private Sub Button70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button71.Click
        Dim f As New PurchasePaddysRetu
        f.Show()
    End Sub
End Class
