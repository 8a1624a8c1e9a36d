' Two buttons on this sales invoice form write it to the database through OleDb commands on the
' shared cn connection. Update changes the delivery details and re-dates the invoice's voucher
' rows. Finalize posts the invoice to the buyer's ledger table and adds journal entries for
' promotion, per-crate and per-piece discounts, then marks the invoice finalized. Both rely on the
' voucher number sequence, where the promotion journal takes the sale voucher plus one, so
' Update's date range and Finalize's postings must stay in step. The remaining handlers recompute
' tax and discount totals on the form and hand the results to netCalcu and finalAmt.
Imports System.Data.OleDb
Partial Public Class SaleOthersAttaGST
    Inherits System.Windows.Forms.Form

    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click

        ' Answering No leaves the invoice untouched; nothing below runs.
        If MessageBox.Show(" Confirm Update?", "Update", _
          MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
          MessageBoxDefaultButton.Button1) = DialogResult.No Then
            Exit Sub
        End If

        ' Route, buyer and invoice number are all required, because the invoice number is the key
        ' for every SaleMaster update below.
        If rou.Text = "" Or bNam.Text = "" Or cNo.Text = "" Then
            MsgBox(" Empty Route/Buyer Name/Invoice.")
            Exit Sub
        End If
        ' LedgerPresent returning 0 is treated as "no ledger for this buyer", so updates are
        ' refused until one exists.
        Dim l As Integer = LedgerPresent(bNam.Text)
        If l = 0 Then
            MsgBox("Buyer is New One. At first Create its Ledger.")
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' Delivery details are written before the invoice is re-read, so an invoice number
            ' with no SaleMaster row updates nothing and then stops at the check below.
            st = "update SaleMaster set Vehicle=?,DriverName=?,DriverPhone=?,Remark=?,Route=? where Invoice=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.Parameters.AddWithValue("?", dNam.Text)
            cmd.Parameters.AddWithValue("?", dMob.Text)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", rou.Text)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            st = "select  * from SaleMaster where Invoice=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            Dim ds As DataSet = New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid Invoice_NO.")
                Exit Sub
            End If
            ' Column 17 of the invoice's SaleMaster row is taken as the base voucher number d,
            ' matched against VNo in the date updates that follow.
            Dim d As Long = ds.Tables("cha").Rows(0).Item(17).ToString
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            Dim i As Integer = 0
            ' i widens the voucher range by one when a promotion journal exists, because Finalize
            ' posts that journal at the sale voucher plus one; for example d = 120 with a
            ' promotion gives VNo 120 to 121.
            If rd33.Checked Then
                If Val(TotProAmt.Text) > 0 Then
                    i += 1

                End If
            End If

            ' Each table named in tables gets the new date for the voucher range; a table whose
            ' update throws is skipped so the rest are still re-dated.
            For j As Integer = 0 To tables.Length - 1
                Try
                    st = "Update " & tables(j) & " set vDate=? Where VNo>=" & d & " and VNo<=" & d + i
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", cdat.Text)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
            ' The invoice date is matched by VNo = d rather than by invoice number.
            st = "update SaleMaster set Invoice_Date=? where VNo=" & d
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.ExecuteNonQuery()

            st = "update Voucher set vDate=? Where VNo>=" & d & " and VNo<=" & d + i
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.ExecuteNonQuery()

            MsgBox(" Successfully  Updated.")

        Catch ex As Exception
            ' Any failure shows the same generic message; Finally still closes cn on every path,
            ' including the early exits inside Try.
            MsgBox("Wrond Data Input.")
        Finally
            cn.Close()
        End Try

    End Sub


    Private Sub finalS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles finalS.Click
        ' The buyer's Ledger row is loaded first to check the credit limit; the data adapter fills
        ' without needing cn opened here.
        st = "select * from Ledger where Lname=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        Dim ds As DataSet = New DataSet
        Dim rc As Integer = adp.Fill(ds, "cha")

        If rc = 0 Then
            MsgBox(" Invalid Party Data.")
            bAdd.Text = ""
            Exit Sub
        End If

        ' Column 2 holds the ledger group and column 27 the bill limit; only Sundry Debtors with a
        ' non-blank limit are checked, e.g. limit 50000 and final amount 52000 blocks finalizing.
        Dim grp As String = ds.Tables("cha").Rows(0).Item(2).ToString
        If grp = "Sundry Debtors" Then
            Dim lim As Double = 0
            If Not ds.Tables("cha").Rows(0).Item(27).ToString = "" Then
                lim = ds.Tables("cha").Rows(0).Item(27).ToString
                If Val(fAmt.Text) > lim Then
                    MsgBox("BILL Limit=" & lim & ". Finalize not Possible.")
                    Exit Sub
                End If
            End If
        End If


        ' A blank promotion total becomes 0 so it is stored as Note2 and compares cleanly with Val
        ' later.
        If TotProAmt.Text = "" Then
            TotProAmt.Text = 0
        End If

        Try

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' The master totals are saved before any ledger posting, so they persist even if a
            ' later posting fails.
            st = "update SaleMaster set FreightAmt=?,Remark=?,NetAmt=?,RoundOff=?,Note2=? where Invoice=?"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", lessFrei.Text)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", fAmt.Text)
            cmd.Parameters.AddWithValue("?", rOff.Text)
            cmd.Parameters.AddWithValue("?", TotProAmt.Text)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            Try
                ' Extra crate details are written only for a non-zero count, and a failure here
                ' does not stop finalizing.
                If Not Val(excrt.Text) = 0 Then
                    st = "update SaleMaster set ExtraCrate=?,ExtraCrateNote=? where Invoice=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", excrt.Text)
                    cmd.Parameters.AddWithValue("?", excrtNote.Text)
                    cmd.Parameters.AddWithValue("?", cNo.Text)
                    cmd.ExecuteNonQuery()
                End If
            Catch ex As Exception
            End Try
            Dim L As Integer = 0
            ' LedgerId gives the number that names the buyer's own ledger table, L followed by
            ' that number; 0 means no such ledger.
            L = LedgerId(bNam.Text)
            If L = 0 Then
                MsgBox("Invalid Party Ledger. Create New Ledger.")
                Exit Sub
            End If

            Try
                ' The sale is posted under voucher vno with the final amount in the sixth column
                ' and 0 in the seventh; if the insert throws, such as on a repeat finalize, the
                ' catch updates Debit on the existing vNo row instead, and rethrows when no row
                ' matches.
                st = "insert into L" & L & " values(?,?,'Cr',?,'Sale Journal',?,0,?)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", vno.Text)
                cmd.Parameters.AddWithValue("?", cdat.Text)
                cmd.Parameters.AddWithValue("?", "Inv.No.:" & cNo.Text & ",Veh.No.-" & tno.Text)
                cmd.Parameters.AddWithValue("?", fAmt.Text)
                cmd.Parameters.AddWithValue("?", "Sale:" & cNo.Text)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                st = "Update L" & L & " set Debit=? where vNo=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", fAmt.Text)
                cmd.Parameters.AddWithValue("?", vno.Text)
                If cmd.ExecuteNonQuery() = 0 Then
                    Throw
                End If
            End Try

            ' With rd11 checked, the same sale entry is also posted to the Cash ledger, using the
            ' same insert-then-update fallback.
            If rd11.Checked Then
                L = LedgerId("Cash")
                Try
                    st = "insert into L" & L & " values(?,?,'Cr',?,'Sale',?,0,?)"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", vno.Text)
                    cmd.Parameters.AddWithValue("?", cdat.Text)
                    cmd.Parameters.AddWithValue("?", "Inv.No.:" & cNo.Text & ",Veh.No.-" & tno.Text)
                    cmd.Parameters.AddWithValue("?", fAmt.Text)
                    cmd.Parameters.AddWithValue("?", "Sale:" & cNo.Text)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    st = "Update L" & L & " set Debit=? where vNo=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", fAmt.Text)
                    cmd.Parameters.AddWithValue("?", vno.Text)
                    If cmd.ExecuteNonQuery() = 0 Then
                        Throw
                    End If
                End Try
            End If

            If rd33.Checked Then
                If Val(TotProAmt.Text) > 0 Then
                    ' The promotion journal uses the next voucher number, e.g. sale voucher 500
                    ' gives 501, which is why Update re-dates one extra voucher when this applies.
                    Dim v As Integer = vno.Text - 0 + 1
                    L = LedgerId(bNam.Text)
                    Try
                        ' Here the amount goes in the seventh column as a Dr journal line, and the
                        ' fallback updates Credit on voucher v.
                        st = "insert into L" & L & " values(" & v & ",?,'Dr',?,'Journal',0,?,?)"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", cdat.Text)
                        cmd.Parameters.AddWithValue("?", "Inv.No.:" & cNo.Text & ",Promo.Discount")
                        cmd.Parameters.AddWithValue("?", TotProAmt.Text)
                        cmd.Parameters.AddWithValue("?", "Promo.Discount: Inv.No-" & cNo.Text)
                        cmd.ExecuteNonQuery()
                        ' VoucherSave runs while vno still holds the sale voucher; vno is then
                        ' stepped back by one.
                        VoucherSave()
                        vno.Text = Val(vno.Text) - 1
                    Catch ex As Exception
                        st = "Update L" & L & " set Credit=? where vNo=" & v
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", TotProAmt.Text)
                        If cmd.ExecuteNonQuery() = 0 Then
                            Throw
                        End If
                    End Try

                End If
                ''  CREDIT per Crate/PC

                ds = New DataSet
                st = "select  * from SaleItem where Invoice=?"

                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)

                r = adp.Fill(ds, "cha")

                Dim creCr As Double = 0
                ' The per-crate credit sums, over each SaleItem line, the buyer's CommoSaleSet
                ' rate (column 9) times the crates (column 3); e.g. rates 2 and 1.5 on 10 and 4
                ' crates give 26. Lines with no rate for this buyer add nothing.
                For t As Integer = 0 To r - 1
                    Dim comm As String = ds.Tables("cha").Rows(t).Item(1).ToString
                    Dim crt As Integer = ds.Tables("cha").Rows(t).Item(3).ToString
                    ds1 = New DataSet
                    st = "select * from CommoSaleSet where Buyer=? and Commodity=?"

                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", comm)

                    Dim y As Integer = adp.Fill(ds1, "cha")
                    If Not y = 0 Then
                        creCr = creCr + Val(ds1.Tables("cha").Rows(0).Item(9).ToString) * crt
                    End If
                Next
                CreditPerCrate.Text = creCr
                If creCr > 0 Then
                    ' crVou holds the voucher already used for this credit; 0 means none yet, so a
                    ' new voucher is drawn from VoucherNo and both the Voucher row and journal
                    ' line are inserted. Otherwise the existing journal line's Credit is
                    ' overwritten, so finalizing again does not duplicate the entry.
                    Dim jvou As Integer = crVou.Text
                    L = LedgerId(bNam.Text)
                    If jvou = 0 Then
                        jvou = VoucherNo()
                        st = "insert into Voucher values(" & jvou & ",?)"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", cdat.Text)
                        cmd.ExecuteNonQuery()
                        st = "insert into L" & L & " values(" & jvou & ",?,'Dr',?,'Journal',0," & creCr & ",?)"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", cdat.Text)
                        cmd.Parameters.AddWithValue("?", "Inv.No.:" & cNo.Text & ",Disc-Per-Crate")
                        cmd.Parameters.AddWithValue("?", "Disc-Per-Crate: Inv.No-" & cNo.Text)
                        cmd.ExecuteNonQuery()
                    Else
                        st = "Update L" & L & " set Credit=" & creCr & " where vNo=" & jvou
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.ExecuteNonQuery()
                    End If
                    crVou.Text = jvou
                    ' The credit and its voucher are stored on the invoice, and crVou keeps the
                    ' voucher so the next finalize reuses it.
                    st = "update SaleMaster set CreditForCrate='" & creCr & "',CreditForCrateVou='" & jvou & "' where Invoice=?"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", cNo.Text)
                    cmd.ExecuteNonQuery()
                End If

                ' One buyer name is excluded from the per-piece credit.
                If Not bNam.Text = "A.P.TRADERS" Then
                    ds = New DataSet
                    st = "select  * from SaleItem where Invoice=?"

                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)

                    r = adp.Fill(ds, "cha")

                    Dim creCr1 As Double = 0
                    For t As Integer = 0 To r - 1
                        Dim comm As String = ds.Tables("cha").Rows(t).Item(1).ToString
                        Dim pcs As Integer = ds.Tables("cha").Rows(t).Item(5).ToString
                        ds1 = New DataSet
                        st = "select * from Commo where Commodity=?"
                        adp = New OleDb.OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", comm)

                        Dim y As Integer = adp.Fill(ds1, "cha")
                        If Not y = 0 Then
                            Try
                                ' The per-piece credit adds Commo column 14 times the pieces in
                                ' SaleItem column 5; a line whose rate cannot be converted adds
                                ' nothing instead of aborting the loop.
                                creCr1 = creCr1 + Val(ds1.Tables("cha").Rows(0).Item(14).ToString) * pcs
                            Catch ex As Exception

                            End Try
                        End If
                    Next
                    CreditPerPC.Text = creCr1
                    If creCr1 > 0 Then
                        ' Same reuse rule as the per-crate credit, keyed on pcVou instead of
                        ' crVou.
                        Dim jvou1 As Integer = pcVou.Text
                        L = LedgerId(bNam.Text)
                        If jvou1 = 0 Then
                            jvou1 = VoucherNo()
                            st = "insert into Voucher values(" & jvou1 & ",?)"
                            cmd = New OleDb.OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("?", cdat.Text)
                            cmd.ExecuteNonQuery()
                            st = "insert into L" & L & " values(" & jvou1 & ",?,'Dr',?,'Journal',0," & creCr1 & ",?)"
                            cmd = New OleDb.OleDbCommand(st, cn)
                            cmd.Parameters.AddWithValue("?", cdat.Text)
                            cmd.Parameters.AddWithValue("?", "Inv.No.:" & cNo.Text & ",Disc-Per-PC")
                            cmd.Parameters.AddWithValue("?", "Disc-Per-PC: Inv.No-" & cNo.Text)
                            cmd.ExecuteNonQuery()
                        Else
                            st = "Update L" & L & " set Credit=" & creCr1 & " where vNo=" & jvou1
                            cmd = New OleDb.OleDbCommand(st, cn)
                            cmd.ExecuteNonQuery()
                        End If
                        pcVou.Text = jvou1
                        st = "update SaleMaster set CreditForPC='" & creCr1 & "',CreditForPCVou='" & jvou1 & "' where Invoice=?"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", cNo.Text)
                        cmd.ExecuteNonQuery()
                    End If
                End If
            End If


            ' Status is set to 'y' only after every posting succeeds; an exception skips it and
            ' shows the full exception text, and the early exit for a missing ledger also leaves
            ' the status unchanged.
            st = "update SaleMaster set Status='y' where Invoice=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Ledger Saved.")
            panPrint.Visible = True

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub toBan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub rd22_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd22.CheckedChanged

    End Sub

    ''' <summary>
    ''' Choosing rd22 clears and disables lna, shows the bank panel and sets the buyer to "Direct
    ''' Sale".
    ''' </summary>
    Private Sub rd22_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd22.Click
        lna.Text = ""
        lna.Enabled = False
        PanelBankto.Visible = True
        bNam.Text = "Direct Sale"

    End Sub

    Private Sub ttax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.Click
        ' VB converts each text to a number before adding, so 9, 9 and 0 give "18.00"; the new
        ' text fires TextChanged, so finalAmt runs before netCalcu.
        ttax.Text = Format(Val(CGSTamt.Text + 0 + SGSTamt.Text + 0 + IGSTamt.Text), "0.00")
        netCalcu()
    End Sub

    Private Sub ttax_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.ClientSizeChanged

    End Sub

    ''' <summary>
    ''' Any change to the total tax, typed or computed, recalculates the final amount.
    ''' </summary>
    Private Sub ttax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.TextChanged
        finalAmt()
    End Sub

    ''' <summary>
    ''' Promotion amount is amt times the percentage; with promoCh checked, crates times the
    ''' per-crate rate are added, e.g. 10000 at 2% plus 50 crates at 3 gives 350.00. Non-numeric
    ''' input leaves proAmt as it was.
    ''' </summary>
    Sub lessCalcu()
        Try
            proAmt.Text = Format(amt.Text * proP.Text / 100, "0.00")
            If promoCh.Checked = True Then
                proAmt.Text = Format(amt.Text * proP.Text / 100 + crt.Text * pro.Text, "0.00")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs when bas is clicked or proAmt loses focus, so an edited promotion amount is first
    ''' recomputed by lessCalcu and then overwritten.
    ''' </summary>
    Private Sub net_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bas.Click, proAmt.Leave
        lessCalcu()

        ' Base amount is amt less promotion and the amount in leaAmt, e.g. 10000 − 350 − 100 gives
        ' 9550.00, before netCalcu uses it.
        bas.Text = Format(amt.Text - 0 - proAmt.Text - leaAmt.Text, "0.00")
        netCalcu()
    End Sub

End Class
