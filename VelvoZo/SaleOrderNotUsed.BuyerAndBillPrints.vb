' Handles the sale-order form's line arithmetic, buyer balance lookup and bill printing. The rate
' and discount boxes turn the amount in bas into rupee amounts, and any change to a tax amount
' recomputes ttax. Double-clicking a saved line in dg1 copies it back into the entry boxes.
' Choosing a buyer in bNam loads ledger and sale history and leaves outstanding crates and money
' in dCrt and dAmt, which the single-invoice print later writes into SalePrint. Every query shares
' st, adp, cmd, r and cn, which each query overwrites, and each print button empties and refills
' SalePrint before setting Type and stPrint and opening a report form.
Imports System.Data.OleDb
Imports VelvoZo.Module1
Partial Public Class SaleOrderNotUsed
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the CGST rate box loses focus or its amount box is clicked, and sets the amount to
    ''' bas times rate over 100 with two decimals, so bas 1000 and rate 2.5 give "25.00". A blank or
    ''' non-numeric bas or rate makes CDbl throw, and the empty Catch leaves the old amount in
    ''' place.
    ''' </summary>
    Private Sub CGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTrat.Leave, CGSTamt.Click
        Try
            Dim cc As Double
            cc = CDbl(bas.Text) * CDbl(CGSTrat.Text) / 100
            ' Writing the amount raises CGSTamt.TextChanged, which recomputes ttax straight away.
            CGSTamt.Text = Format(cc, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same calculation as the CGST handler, applied to the SGST boxes, so bas 1000 at 2.5 gives
    ''' "25.00". Invalid input is ignored silently.
    ''' </summary>
    Private Sub SGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SGSTrat.Leave, SGSTamt.Click
        Try
            Dim cc As Double
            cc = CDbl(bas.Text) * CDbl(SGSTrat.Text) / 100
            SGSTamt.Text = Format(cc, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same calculation for IGST. Because the result lands in IGSTamt, ttax is also recomputed
    ''' through the shared TextChanged handler.
    ''' </summary>
    Private Sub IGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IGSTrat.Leave, IGSTamt.Click
        Try
            Dim cc As Double
            cc = CDbl(bas.Text) * CDbl(IGSTrat.Text) / 100
            IGSTamt.Text = Format(cc, "0.00")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by all three amount boxes, so changing any one of them recomputes the total. An
    ''' amount that is blank or not a number counts as 0.
    ''' </summary>
    Private Sub CGSTamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTamt.TextChanged, SGSTamt.TextChanged, IGSTamt.TextChanged
        Try
            ' Worked case: amounts "25.00", "25.00" and "" give 25 + 25 + 0 = 50, and the Double
            ' sum is turned into text when it is assigned.
            ttax.Text = Val(CGSTamt.Text) + 0 + Val(SGSTamt.Text) + 0 + Val(IGSTamt.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub amt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' Index -1 is the header row, and the grid's last row is rejected as well, so only
            ' filled rows above it can be loaded.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
            Else
                ' Cells 1 to 22 are copied in a fixed column order, so moving a grid column shifts
                ' every value that follows. Cell 0 is not copied. A cell whose Value is Nothing
                ' makes ToString throw, which the Catch reports.
                comm.Text = dg1.Rows(e.RowIndex).Cells(1).Value.ToString()
                hsn.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString()
                crt.Text = dg1.Rows(e.RowIndex).Cells(3).Value.ToString()
                box.Text = dg1.Rows(e.RowIndex).Cells(4).Value.ToString()
                pc.Text = dg1.Rows(e.RowIndex).Cells(5).Value.ToString()
                mrp.Text = dg1.Rows(e.RowIndex).Cells(6).Value.ToString()

                rat.Text = dg1.Rows(e.RowIndex).Cells(7).Value.ToString()
                amt.Text = dg1.Rows(e.RowIndex).Cells(8).Value.ToString()

                dis.Text = dg1.Rows(e.RowIndex).Cells(9).Value.ToString()

                bas.Text = dg1.Rows(e.RowIndex).Cells(10).Value.ToString()
                CGSTrat.Text = dg1.Rows(e.RowIndex).Cells(11).Value.ToString()
                ' Each tax amount assigned here fires the total handler and briefly recomputes
                ' ttax; ttax is set from cell 17 afterwards, so the stored total is the one that
                ' remains.
                CGSTamt.Text = dg1.Rows(e.RowIndex).Cells(12).Value.ToString()

                SGSTrat.Text = dg1.Rows(e.RowIndex).Cells(13).Value.ToString()
                SGSTamt.Text = dg1.Rows(e.RowIndex).Cells(14).Value.ToString()

                IGSTrat.Text = dg1.Rows(e.RowIndex).Cells(15).Value.ToString()
                IGSTamt.Text = dg1.Rows(e.RowIndex).Cells(16).Value.ToString()
                ttax.Text = dg1.Rows(e.RowIndex).Cells(17).Value.ToString()
                gtot.Text = dg1.Rows(e.RowIndex).Cells(18).Value.ToString()

                pcFre.Text = dg1.Rows(e.RowIndex).Cells(19).Value.ToString()
                pcSam.Text = dg1.Rows(e.RowIndex).Cells(20).Value.ToString()
                pcLea.Text = dg1.Rows(e.RowIndex).Cells(21).Value.ToString()


                Dim ss As String = dg1.Rows(e.RowIndex).Cells(22).Value.ToString()
                ' The stored rate type chooses one of three radio buttons. Any other text clears
                ' all three.
                If ss = "CrateRate" Then
                    RdCrate.Checked = True
                ElseIf ss = "BoxRate" Then
                    RdBox.Checked = True
                ElseIf ss = "PCRate" Then
                    RdPC.Checked = True
                Else
                    RdCrate.Checked = False
                    RdBox.Checked = False
                    RdPC.Checked = False
                End If

            End If
        Catch ex As Exception
            MsgBox("Check Selection." + ex.ToString)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Works out a ledger's running balance up to the date in cdat. The total is the opening debit
    ''' minus the opening credit, plus the debit column minus the credit column of every entry dated
    ''' on or before cdat. It then adds fAmt to give bal.
    ''' </summary>
    Sub calBalance(ByVal le As String)
        Dim lid As Integer
        Dim tdeb, tcre As Double
        Dim i As Integer
        Try
            lid = LedgerId(le)
            ' LedgerId returning 0 is treated as an unknown ledger, and nothing is updated.
            If lid = 0 Then
                MsgBox("Invalid Ledger.")
                Exit Sub
            End If


            tdeb = LedgerOpenDebit(le)
            tcre = LedgerOpenCredit(le)
            ' The table name is built from the integer ledger id, so ledger 12 reads table L12.
            ' The date itself goes in as a positional ? parameter.
            st = "select * from L" + CStr(lid) + " where cdate(VDate) <= cdate(?)  order by cdate(VDate)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            For i = 0 To r - 1
                ' Columns 5 and 6 are summed as debit and credit; Val turns blanks into 0.
                tdeb = tdeb + Val(ds.Tables("cha").Rows(i).Item(5).ToString)
                tcre = tcre + Val(ds.Tables("cha").Rows(i).Item(6).ToString)

            Next
            ' Worked case: opening debit 500, entries with debit 200 and credit 300 give 400, and
            ' an fAmt of 150 then makes bal 550.
            toBal.Text = (tdeb - tcre)
            bal.Text = Val(toBal.Text) + Val(fAmt.Text)
        Catch ex As Exception
            MsgBox("Error." + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns column 8 of the first Ledger row matching the name, or 0 if none matches. On a
    ''' database error it shows a message and the Function falls through with the default Double 0.
    ''' </summary>
    Function LedgerOpenDebit(ByVal ln As String) As Double
        Try
            st = "select * from Ledger  where Lname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", ln)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                Return 0
            Else
                Return Val(ds.Tables("cha").Rows(0).Item(8).ToString)
            End If

        Catch ex As Exception
            MsgBox("Not Created." + ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Same as LedgerOpenDebit but reads column 9.
    ''' </summary>
    Function LedgerOpenCredit(ByVal ln As String) As Double
        Try
            st = "select * from Ledger  where Lname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", ln)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                Return 0
            Else
                Return Val(ds.Tables("cha").Rows(0).Item(9).ToString)
            End If

        Catch ex As Exception
            MsgBox("Not Created." + ex.ToString)
        End Try
    End Function



    Private Sub bal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bal.Click
        ' Clicking the balance box rebuilds bal from toBal and fAmt, so a later change to fAmt can
        ' be applied without recomputing the ledger.
        bal.Text = Val(toBal.Text) + Val(fAmt.Text)
    End Sub

    Private Sub bal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bal.TextChanged

    End Sub

    Private Sub idno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Despite its name, this handles state.TextChanged, and it mirrors every state value except
    ''' "Direct Sale" into lna, including the blanks written while a buyer is loaded.
    ''' </summary>
    Private Sub cBuy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles state.TextChanged
        If state.Text <> "Direct Sale" Then
            lna.Text = state.Text
        End If
    End Sub

    Private Sub lessRat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lessRat.Leave
        Try
            Dim cc As Double
            ' Discount is bas times lessRat over 100, so 1000 at 5 gives 50. Unlike the tax
            ' amounts, it is stored without two-decimal formatting.
            cc = CDbl(bas.Text) * CDbl(lessRat.Text) / 100
            dis.Text = cc
        Catch ex As Exception

        End Try
    End Sub



    Private Sub lessRat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lessRat.TextChanged

    End Sub

    Private Sub OtherAmt1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Leaving this box triggers finalAmt.
        finalAmt()
    End Sub

    Private Sub OtherAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TyNa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TyNa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub bNam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNam.Click
        Dim i As Integer

        st = "select * from Ledger order by ucase(Lname)"
        ' The list is refilled on every click, so ledgers created since the last click, for
        ' example through the ledger-entry button, appear at once. Column 1 is the ledger name,
        ' sorted case-insensitively.
        st = "select * from Ledger  where  gname='Sundry Debtors' order by ucase(Lname)"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        bNam.Items.Clear()
        For i = 0 To r - 1
            bNam.Items.Add(ds1.Tables("cha").Rows(i).Item(1).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Loads the chosen buyer and derives outstanding crates and amount from the opening values,
    ''' all sales and all returns. The results go into dCrt and dAmt, and the buyer's returns are
    ''' shown in dg2.
    ''' </summary>
    Private Sub bNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNam.SelectedIndexChanged
        Try
            Dim lId, opnCrt As Integer
            Dim oBal, cAmt, paidAmt, recAmt, dueAmt As Double
            Dim cCrt, rCrt, dueCrt As Long
            st = "select * from Ledger where Lname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(" Invalid Party Data.")
                bAdd.Text = ""
                Exit Sub
            Else
                ' The opening balance comes from column 8 and the opening crates from column 18. A
                ' blank column 18 cannot convert to Integer, so it ends in the Catch.
                oBal = ds1.Tables("cha").Rows(0).Item(8).ToString
                opnCrt = ds1.Tables("cha").Rows(0).Item(18).ToString
                bAdd.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
                ' The buyer fields are blanked first, and clearing state also runs the state
                ' handler, which does not copy a blank state into lna.
                gstNo.Text = ""
                state.Text = ""
                code.Text = ""
                bMob.Text = ""
            End If

            ' gstNo has just been blanked, so this lookup runs on every successful selection. When
            ' the buyer has sales, the first SaleMaster row returned supplies the address, state,
            ' code, GST number and mobile.
            If bAdd.Text = "" Or gstNo.Text = "" Then
                st = "select * from SaleMaster where Buyer=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If r <> 0 Then
                    bAdd.Text = ds1.Tables("cha").Rows(0).Item(3).ToString
                    state.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
                    code.Text = ds1.Tables("cha").Rows(0).Item(5).ToString
                    gstNo.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
                    bMob.Text = ds1.Tables("cha").Rows(0).Item(7).ToString
                End If
            End If


            ' This aggregate always returns one row; with no sales its sums are null, ToString
            ' gives "", and both totals stay 0.
            st = "select sum(Crate), sum(AmtAfterTax) from SaleMaster mm, SaleItem ii where mm.Invoice=ii.Invoice and Buyer=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            cCrt = 0
            cAmt = 0
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                ' Format "0" rounds to a whole number before the text is converted back, so 1234.6
                ' becomes 1235.
                cCrt = Format(Val(ds1.Tables("cha").Rows(0).Item(0).ToString), "0")
            End If
            If ds1.Tables("cha").Rows(0).Item(1).ToString <> "" Then
                cAmt = Format(Val(ds1.Tables("cha").Rows(0).Item(1).ToString), "0")
            End If

            st = "select sum(RecCrate) from SaleItemRetu where Buyer=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            rCrt = 0
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                rCrt = Format(Val(ds1.Tables("cha").Rows(0).Item(0).ToString), "0")
            End If
            Dim Le As String
            Dim i As Integer
            Dim ds As New DataSet
            Le = bNam.Text

            lId = LedgerId(Le)

            ' Only column 6 of entries dated on or before dp2 counts as money received here.
            ' calBalance uses cdat instead and also nets debits.
            st = "SELECT * from L" + CStr(lId) + " where cdate(vDate)<= cdate(?)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            r = adp.Fill(ds, "INV")

            paidAmt = 0
            For i = 0 To r - 1

                paidAmt = paidAmt + Val(ds.Tables("INV").Rows(i).Item(6).ToString)

            Next
            recAmt = paidAmt
            ' Worked case: 10 opening crates plus 50 sold minus 45 returned leaves 15 due. An
            ' opening balance of 2000 plus 10000 billed minus 9000 received leaves 3000 due.
            dueCrt = opnCrt + cCrt - rCrt
            dueAmt = oBal + cAmt - recAmt

            dCrt.Text = dueCrt
            dAmt.Text = dueAmt
            st = "select * from SaleItemRetu where Buyer=? order by ReturnID desc"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            dsDepo = New DataSet

            ' The grid is bound again after Fill with DataMember "cha", which selects the returns
            ' table, and co2 shows how many returns rows were loaded.
            dg2.DataSource = dsDepo

            r = adp.Fill(dsDepo, "cha")
            co2.Text = r
            dg2.DataSource = dsDepo
            dg2.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub CGSTrat_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTrat.TextChanged

    End Sub

    ''' <summary>
    ''' Rebuilds SalePrint as one row per invoice in the dp1 to dp2 range. Each row holds the summed
    ''' taxable and tax amounts of that invoice's items with a non-zero TotalTax. The Finally closes
    ''' cn whether or not a step fails, and every error is reported with the same message.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "insert into SalePrint(Invoice,D_BASIC,CGSTAmt,SGSTAmt,IGSTAmt,AmtAfterTax,Invoice_Date,Buyer,BuyerAddress) select ii.Invoice,sum(D_BASIC),sum(CGSTAmt),sum(SGSTAmt),sum(IGSTAmt),sum(AmtAfterTax),Invoice_Date,Buyer,BuyerAddress from SaleItem ii,SaleMaster mm where cdate(Invoice_Date) between cdate(?) and cdate(?) AND mm.Invoice=ii.Invoice and ii.TotalTax<>0 group by ii.Invoice,Invoice_Date,Buyer,BuyerAddress"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            ' Note1 holds the date range text, and Note2 holds the invoice number padded to four
            ' digits, so invoice 7 becomes "0007".
            st = "update SalePrint  set Note1=?,Note2=Format(Invoice,'0000')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & "  To  " & dp2.Text)
            cmd.ExecuteNonQuery()

            ' Invoices whose three tax sums net to zero are removed after grouping.
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Type and stPrint are set before RepotPRINT is created and shown.
            Type = "BillGst"
            st = "Select * from SalePrint order by Invoice"
            stPrint = st
            Dim d As New RepotPRINT
            d.Show()

        Catch ex As Exception
            MsgBox("Already Present." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub BillSumm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillSumm.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Insert has no column list, so, as in Access, the select fills SalePrint's columns of
            ' the same names. The item columns are filled from Note1 and Discount only as
            ' placeholders, one row per invoice.
            st = "insert into SalePrint select *,Note1 as Commodity, Note1 as HSN, Note1 as KgBag, Discount as Bags, Discount as Qty, Discount as Rate, Discount as Amount, Note1 as BatchNo from SaleMaster where  cdate(Invoice_Date) between cdate(?) and cdate(?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            ' Note2 puts the LA1 text in front of the padded invoice number, so LA1 "S/" and
            ' invoice 12 give "S/0012".
            st = "update SalePrint  set Note1=?,Note2=?&Format(Invoice,'0000')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & "  To  " & dp2.Text)
            cmd.Parameters.AddWithValue("?", LA1.Text)
            cmd.ExecuteNonQuery()
            Type = "BillSumm"
            st = "Select * from SalePrint order by Invoice"
            stPrint = st
            Dim d As New RepotPRINT
            d.Show()




        Catch ex As Exception
            MsgBox("Already Present." + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click, creaSunCr.Click
        ' Opens a new ledger form under Sundry Debtors, with the selected buyer's name filled in
        ' and its update button hidden. The form is shown modelessly, so bNam only picks up the
        ' new ledger when it is clicked again.
        Dim lef As New LedgerEntry
        lef.rIn.Checked = True
        lef.leg.Text = bNam.Text
        lef.grp.Text = "Sundry Debtors"
        lef.updat.Visible = False
        lef.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Unlike the summary print, this writes one SalePrint row per item line, with each
            ' line's master fields repeated.
            st = "insert into SalePrint select mm.*, Commodity, HSN, KgBag, BagS, Qty, Rate, Amount, BatchNo from SaleItem ii,SaleMaster mm where  cdate(Invoice_Date) between cdate(?) and cdate(?) AND mm.Invoice=ii.Invoice"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            st = "update SalePrint  set Note1=?,Note2=?&Format(Invoice,'0000')"
            cmd = New OleDbCommand(st, cn)
            ' The range text uses single spaces around "To", while the other prints use two.
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.Parameters.AddWithValue("?", LA1.Text)
            cmd.ExecuteNonQuery()

            Type = "BillDet"
            st = "select * from SalePrint"
            stPrint = st
            Dim d As New RepotPRINT
            d.Show()

        Catch ex As Exception
            MsgBox(" Database error:" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prints the cash memo for the invoice number in cNo. Buyer selection should come first,
    ''' because PreDueCrt and PreDueAmt are taken from dCrt and dAmt as they stand.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Loads the single invoice in cNo. The PreDue and Rece columns are aliased from Less
            ' only to fill those columns and are overwritten below.
            st = "insert into SalePrint select mm.*, Commodity, HSN, CRATE, Box, PC, MRP, Rate, Amount, Less, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, RateType, Less as PreDueCrt, Less as ReceCrt, Less as PreDueAmt, Less as ReceAmt   from SaleItem ii,SaleMaster mm where mm.Invoice=? AND mm.Invoice=ii.Invoice"
            cmd = New OleDbCommand(st, cn)
            ' Val makes the invoice number numeric, so "15A" queries invoice 15 and blank queries
            ' invoice 0.
            cmd.Parameters.AddWithValue("?", Val(cNo.Text))
            cmd.ExecuteNonQuery()


            w = ""
            ' Only the exact text "0" stops here, after SalePrint has been refilled but before any
            ' print form opens; "0.00" carries on. The Finally still closes cn.
            If fAmt.Text = "0" Then
                Exit Sub
            End If
            ' w is cleared above and read after NCT runs on the whole-rupee part of fAmt, so
            ' 1250.75 is passed as 1250.
            NCT(Int(Val(fAmt.Text)))
            Dim fw As String = "INR " + w + " Only."

            ' These values go into every SalePrint row, and the three ? parameters are bound in
            ' the order they appear.
            st = "update SalePrint  set Note1=?,Brief=' ', PreDueCrt=?, PreDueAmt=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", fw)
            cmd.Parameters.AddWithValue("?", Val(dCrt.Text))
            cmd.Parameters.AddWithValue("?", Val(dAmt.Text))
            cmd.ExecuteNonQuery()
            Type = "salebill"
            st = "select * from SalePrint"
            stPrint = st
            ' PrintFlag, Type and stPrint are all set before CashMemo_PRINT is created.
            PrintFlag = 1
            Dim d As New CashMemo_PRINT
            d.Show()

        Catch ex As Exception
            MsgBox(" Database error:" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub skgBag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sTy.SelectedIndexChanged
        ' Only this exact product text gets 2.5 for each rate; anything else sets both to 0. The
        ' amounts themselves are recomputed only when a rate box loses focus or its amount box is
        ' clicked.
        If sTy.Text = "ATTA - 1 Kg Pkt" Then
            CGSTrat.Text = 2.5
            SGSTrat.Text = 2.5
        Else
            CGSTrat.Text = 0
            SGSTrat.Text = 0

        End If
    End Sub
End Class
