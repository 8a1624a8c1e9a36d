' Backs a sale return form. Typed quantities, rates and tax rates flow through chained Leave,
' Click and TextChanged handlers: crates to pieces, then amount, basic value, the three tax
' amounts, total tax and line total. The list totals flow from Tamt through the round-off into
' fAmt and ToAmt. Double-clicking a grid row loads it back into the fields, and cNo loads a saved
' return. bsave_1, delete_item and cDELETE write SaleItemProRetu, SaleMasterProRetu and the
' buyer's ledger table, and the print buttons refill SalePrint before opening a report form. All
' handlers share cn and the fields st, adp, cmd, r and ds1, overwriting them on each query.
Imports System.Data.OleDb

Partial Public Class SaleOtherReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any change to total tax, whether typed or set by the tax handlers, recomputes the line total
    ''' gtot as bas plus ttax.
    ''' </summary>
    Private Sub ttax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.Leave, ttax.TextChanged
        finalAmt()
    End Sub

    Private Sub fAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.Leave, fAmt.Click
        ' Recomputes the tax amounts from the rates first, so finalAmt then adds the fresh total
        ' tax to bas.
        netCalcu()
        finalAmt()
    End Sub
    ''' <summary>
    ''' Each tax amount is bas × rate / 100, left unformatted, e.g. bas 930 at 9% gives 83.7. A
    ''' blank or non-numeric bas or rate raises inside its own Try and leaves only that amount
    ''' unchanged.
    ''' </summary>
    Sub netCalcu()
        Dim t1, t2, t3, tb, ta, tt As Double

        Try
            t1 = (bas.Text) * CGSTrat.Text / 100
            ' Setting each amount also fires CGSTamt_TextChanged, which rewrites ttax; the Format
            ' line below then replaces ttax with the two-decimal sum.
            CGSTamt.Text = t1
        Catch ex As Exception
        End Try
        Try
            t2 = (bas.Text) * SGSTrat.Text / 100
            SGSTamt.Text = t2
        Catch ex As Exception
        End Try
        Try
            t3 = (bas.Text) * IGSTrat.Text / 100
            IGSTamt.Text = t3
        Catch ex As Exception
        End Try

        ' Each amount is read through Val, so an empty or non-numeric amount counts as 0.
        ttax.Text = Format(Val(CGSTamt.Text) + 0 + Val(SGSTamt.Text) + 0 + Val(IGSTamt.Text), "0.00")
        ' Format returns text that is converted back into the Double tt, so gtot shows 105.5
        ' rather than 105.50. A blank or non-numeric bas leaves gtot as it was.
        Try
            tt = Format((bas.Text) + 0 + ttax.Text, "0.00")
            gtot.Text = tt
        Catch ex As Exception
        End Try

    End Sub


    Private Sub fAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.TextChanged
        ' ToAmt mirrors fAmt on every change, including the values written by Tamt_TextChanged and
        ' cNo_SelectedIndexChanged.
        ToAmt.Text = fAmt.Text
    End Sub
    ''' <summary>
    ''' The + between the text of bas and a number converts the text, so this adds rather than
    ''' joins: bas 930 and ttax 167.4 give gtot 1097.4. A blank or non-numeric bas or ttax leaves
    ''' gtot unchanged.
    ''' </summary>
    Sub finalAmt()
        Dim tt As Double
        Try
            tt = Format((bas.Text) + 0 + ttax.Text, "0.00")
            gtot.Text = tt
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike netCalcu, this rounds the amount to two decimals, so bas 930 at 9% gives 83.70. It
    ''' also runs on a click in the amount box, which refreshes the amount from the rate.
    ''' </summary>
    Private Sub CGSTrat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGSTrat.Leave, CGSTamt.Click

        Try
            Dim tot As Double
            tot = bas.Text * CGSTrat.Text / 100
            CGSTamt.Text = Format(tot, "0.00")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same rule as CGSTrat_Leave, applied to the SGST rate and amount.
    ''' </summary>
    Private Sub SGSTrat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SGSTrat.Leave, SGSTamt.Click

        Try
            Dim tot As Double
            tot = bas.Text * SGSTrat.Text / 100
            SGSTamt.Text = Format(tot, "0.00")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same rule as CGSTrat_Leave, applied to the IGST rate and amount.
    ''' </summary>
    Private Sub IGSTrat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles IGSTrat.Leave, IGSTamt.Click
        Try

            Dim tot As Double
            tot = bas.Text * IGSTrat.Text / 100
            IGSTamt.Text = Format(tot, "0.00")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CGSTamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTamt.TextChanged, SGSTamt.TextChanged, IGSTamt.TextChanged
        Try
            ' Val reads blanks as 0, so a single filled tax still gives a total. The Double is
            ' shown unformatted, e.g. 83.70 + 83.70 + 0 shows 167.4.
            ttax.Text = Val(CGSTamt.Text) + 0 + Val(SGSTamt.Text) + 0 + Val(IGSTamt.Text)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' Rejects the header (index -1) and the grid's last row, which on a grid that lets
            ' users add rows is the empty new row.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            comm.Text = dg1.Rows(e.RowIndex).Cells(1).Value.ToString
            hsn.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString
            crt.Text = dg1.Rows(e.RowIndex).Cells(3).Value.ToString
            box.Text = dg1.Rows(e.RowIndex).Cells(4).Value.ToString
            pc.Text = dg1.Rows(e.RowIndex).Cells(5).Value.ToString
            mrp.Text = dg1.Rows(e.RowIndex).Cells(6).Value.ToString
            rat.Text = dg1.Rows(e.RowIndex).Cells(7).Value.ToString
            ' Setting amt fires amt_TextChanged_1, which recomputes leaAmt, proAmt and bas from
            ' the form's lea and pro. The following lines then overwrite leaAmt with 0 and bas
            ' with the stored basic, so the stored row wins.
            amt.Text = dg1.Rows(e.RowIndex).Cells(8).Value.ToString
            leaAmt.Text = 0
            bas.Text = dg1.Rows(e.RowIndex).Cells(10).Value.ToString
            CGSTrat.Text = dg1.Rows(e.RowIndex).Cells(11).Value.ToString
            CGSTamt.Text = dg1.Rows(e.RowIndex).Cells(12).Value.ToString
            SGSTrat.Text = dg1.Rows(e.RowIndex).Cells(13).Value.ToString
            SGSTamt.Text = dg1.Rows(e.RowIndex).Cells(14).Value.ToString
            IGSTrat.Text = dg1.Rows(e.RowIndex).Cells(15).Value.ToString
            IGSTamt.Text = dg1.Rows(e.RowIndex).Cells(16).Value.ToString
            ' Each tax amount set above fires CGSTamt_TextChanged, and each ttax change fires
            ' finalAmt. ttax and gtot are therefore set last from cells 17 and 18 to keep the
            ' stored figures.
            ttax.Text = dg1.Rows(e.RowIndex).Cells(17).Value.ToString
            gtot.Text = dg1.Rows(e.RowIndex).Cells(18).Value.ToString
            pcFre.Text = dg1.Rows(e.RowIndex).Cells(19).Value.ToString
            pcSam.Text = dg1.Rows(e.RowIndex).Cells(20).Value.ToString
            pcLea.Text = dg1.Rows(e.RowIndex).Cells(21).Value.ToString
            proAmt.Text = dg1.Rows(e.RowIndex).Cells(22).Value.ToString
            ' Status, action and head are not read from dg1 but cleared, whereas
            ' dg2_CellDoubleClick fills them from cells 23 to 25.
            stat.Text = ""
            action.Text = ""
            toHead.Text = ""
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub TyNa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub bNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNam.SelectedIndexChanged
        Try
            ' Looks up the buyer in Ledger by name; no match clears the address and stops.
            st = "select * from Ledger where Lname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Lname", bNam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox(" Invalid Party Data.")
                bAdd.Text = ""
                Exit Sub
            End If
            Dim openDebit As Double
            ' Columns 8 and 18 are converted before the address is read, so an empty or
            ' non-numeric value there raises and leaves bAdd and rou unchanged.
            openDebit = ds1.Tables("cha").Rows(0)(8).ToString
            Dim openCrate As Integer
            openCrate = ds1.Tables("cha").Rows(0)(18).ToString
            bAdd.Text = ds1.Tables("cha").Rows(0)(6).ToString
            rou.Text = ds1.Tables("cha").Rows(0)(21).ToString
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub CGSTrat_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTrat.TextChanged

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Builds the GST summary: SalePrint is emptied, then gets one row per return dated
            ' between dp1 and dp2 that has nonzero item tax, with each amount summed over its
            ' items.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The picker texts are written into the SQL and read by the database's CDate, so
            ' Return_Date is compared as a date rather than as text.
            st = "insert into SalePrint(SaleReturnNo,D_BASIC,CGSTAmt,SGSTAmt,IGSTAmt,AmtAfterTax,Invoice_Date,Buyer,BuyerAddress)" & _
       " select ii.SaleReturnNo,sum(D_BASIC),sum(CGSTAmt),sum(SGSTAmt),sum(IGSTAmt),sum(AmtAfterTax),Return_Date,Buyer,BuyerAddress" & _
          " from SaleItemProRetu ii,SaleMasterProRetu mm where cdate(Return_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')" & _
          " AND mm.SaleReturnNo=ii.SaleReturnNo and ii.TotalTax<>0 group by ii.SaleReturnNo,Return_Date,Buyer,BuyerAddress"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Note1 holds the printed range, the two dates joined by "  To  ". Note2 is Invoice
            ' formatted to four digits, so 7 becomes 0007.
            st = "update SalePrint  set Note1='" & dp1.Text & "  To  " & dp2.Text & "',Note2=Format(Invoice,'0000')"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Drops any return whose three summed tax amounts are all zero.
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            [Type] = "BillGst"
            st = "Select * from SalePrint order by SaleReturnNo"
            stPrint = st
            Dim fr3 As New RepotPRINT
            fr3.Show()
        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            ' cn is closed here on success and on failure, which is why each database handler
            ' opens it on entry when it is closed.
            cn.Close()
        End Try
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim amtstr As String
        Try

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Fills SalePrint with one row per item of the return in cNo, each row also carrying
            ' the whole master row.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' No column list is given, so, as in Access, mm.* and these item columns fill
            ' SalePrint's columns of the same names. MRP is repeated only to fill the four due and
            ' received columns.
            st = "insert into SalePrint select mm.*, Commodity, HSN, CRATE, Box, PC, MRP, Rate, Amount, LeakageLess, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax, AmtAfterTax, FreePC, SamplePC, DisputePC, PromoDisc, MRP as PreDueCrt, MRP as ReceCrt, MRP as PreDueAmt, MRP as ReceAmt  " & _
                " from SaleItemProRetu ii,SaleMasterProRetu mm where mm.SaleReturnNo=? AND mm.SaleReturnNo=ii.SaleReturnNo"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@SaleReturnNo", cNo.Text)
            cmd.ExecuteNonQuery()
            w = ""
            ' Only the exact text 0 stops here; an empty fAmt or 0.00 goes on. SalePrint is
            ' already filled when it stops, and Finally still closes cn.
            If fAmt.Text = "0" Then Exit Sub
            ' Int drops any fraction before nct receives the amount, e.g. 1097.4 gives 1097.
            nct(Int(Val(fAmt.Text)))
            amtstr = "INR " & w & " Only."
            [Type] = "salebill"
            st = "select * from SalePrint"
            stPrint = st
            PrintFlag = 1
            Dim fr3 As New CashMemo_PRINT
            fr3.Show()
        Catch ex As Exception
            MsgBox(" Database error:" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub bNam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNam.TextChanged
        ' Direct Sale is not copied, so lna keeps its previous text.
        If bNam.Text <> "Direct Sale" Then
            lna.Text = bNam.Text
        End If
    End Sub


    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pur_gb1.Visible = False
        ' ii.* comes first, so showItem's column indexes 3, 5, 17, 18 and 22 still fall on item
        ' columns, with the master columns after them; this lists every return's items.
        st = "select ii.*,Return_Date,Buyer,Vehicle,DriverName " & _
            " from SaleItemProRetu ii,SaleMasterProRetu mm where mm.SaleReturnNo=ii.SaleReturnNo " & _
            " order by ii.SaleReturnNo"
        showItem(st)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        pur_gb1.Visible = False
        ' Same listing, limited to returns dated between dp1 and dp2.
        st = "select ii.*,Return_Date,Buyer,Vehicle,DriverName " & _
            " from SaleItemProRetu ii,SaleMasterProRetu mm where mm.SaleReturnNo=ii.SaleReturnNo " & _
            "and cdate(Return_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') " & _
            " order by ii.SaleReturnNo"
        showItem(st)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        pur_gb1.Visible = False
        ' Same date range, keeping only item lines with nonzero total tax.
        st = "select ii.*,Return_Date,Buyer,Vehicle,DriverName " & _
            " from SaleItemProRetu ii,SaleMasterProRetu mm where mm.SaleReturnNo=ii.SaleReturnNo " & _
            "and TotalTax<>0 and  cdate(Return_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') " & _
            " order by ii.SaleReturnNo"
        showItem(st)
    End Sub

    Private Sub bas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bas.TextChanged

    End Sub
    Private Sub amt_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.TextChanged, bas.Click
        Dim la, ra, va As Double
        Try
            ' Chains amount to basic value. Leakage is a percentage of amount and promo is crates
            ' × pro: amt 1000, lea 2, crt 5, pro 10 give leaAmt 20.00, proAmt 50 and bas 930. A
            ' blank or non-numeric input stops at that step and leaves the later fields as they
            ' were.
            leaAmt.Text = Format((amt.Text * lea.Text / 100), "0.00")
            proAmt.Text = (crt.Text * pro.Text)
            ' Setting bas does not recompute the taxes; that waits for a rate box's Leave or a
            ' click on fAmt.
            bas.Text = (amt.Text - leaAmt.Text - proAmt.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Tamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tamt.TextChanged
        Dim Tamt1 As Double
        Dim Tamt2 As Integer
        Tamt1 = Val(Tamt.Text)
        ' Assigning the amount to an Integer rounds half to even. 105.6 gives 106 and rOff -0.40,
        ' and 105.4 gives 105 and rOff 0.40. 105.5 gives 106, but 104.5 gives 104. With at most
        ' two decimals in Tamt, fAmt equals the whole amount. Val reads an empty Tamt as 0.
        Tamt2 = Tamt1
        rOff.Text = Format((Tamt1 - Tamt2), "0.00")
        fAmt.Text = (Tamt1 - rOff.Text)
    End Sub

    Private Sub SGSTrat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SGSTrat.TextChanged


    End Sub

    Private Sub dNam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNam.Click
    End Sub
    Private Sub dNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dNam.SelectedIndexChanged

        ' Fills the driver's mobile from Ledger column 12, or clears it when the name has no
        ' ledger row.
        st = "select * from Ledger where Lname=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Lname", dNam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r = 0 Then dMob.Text = "" : Exit Sub
        dMob.Text = ds1.Tables("cha").Rows(0)(12).ToString
    End Sub


    Private Sub gtot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gtot.Click
        finalAmt()
    End Sub

    Private Sub gtot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gtot.TextChanged

    End Sub

    Private Sub rat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rat.Leave, amt.Click
        Try
            Dim am As Double = 0
            ' Amount = rate × pieces, e.g. 8.5 × 120 gives 1020.00; setting amt then runs
            ' amt_TextChanged_1 down to bas.
            am = rat.Text * pc.Text
            amt.Text = Format(am, "0.00")
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try
    End Sub

    Private Sub rat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rat.TextChanged

    End Sub

    ''' <summary>
    ''' Pieces = crates × pieces per crate, e.g. 5 × 24 = 120. A blank field leaves pc as it
    ''' was.
    ''' </summary>
    Private Sub crt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles crt.Leave, pc.Click
        Try
            ' Setting pc does not recompute amt; that waits for rat's Leave or a click on amt.
            pc.Text = (crt.Text * perC.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub crt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crt.TextChanged

    End Sub

    Private Sub pc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pc.TextChanged

    End Sub

    Private Sub toHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toHead.Click

    End Sub

    Private Sub toHead_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toHead.SelectedIndexChanged

    End Sub

    Private Sub dg2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellContentClick

    End Sub
    Private Sub dg2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.CellDoubleClick
        Try
            ' Same guard as dg1_CellDoubleClick; this copy also restores status, action and head
            ' from cells 23 to 25.
            If e.RowIndex < 0 Or e.RowIndex = dg2.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            comm.Text = dg2.Rows(e.RowIndex).Cells(1).Value.ToString
            hsn.Text = dg2.Rows(e.RowIndex).Cells(2).Value.ToString
            crt.Text = dg2.Rows(e.RowIndex).Cells(3).Value.ToString
            box.Text = dg2.Rows(e.RowIndex).Cells(4).Value.ToString
            pc.Text = dg2.Rows(e.RowIndex).Cells(5).Value.ToString
            mrp.Text = dg2.Rows(e.RowIndex).Cells(6).Value.ToString
            rat.Text = dg2.Rows(e.RowIndex).Cells(7).Value.ToString
            amt.Text = dg2.Rows(e.RowIndex).Cells(8).Value.ToString
            leaAmt.Text = 0
            bas.Text = dg2.Rows(e.RowIndex).Cells(10).Value.ToString
            CGSTrat.Text = dg2.Rows(e.RowIndex).Cells(11).Value.ToString
            CGSTamt.Text = dg2.Rows(e.RowIndex).Cells(12).Value.ToString
            SGSTrat.Text = dg2.Rows(e.RowIndex).Cells(13).Value.ToString
            SGSTamt.Text = dg2.Rows(e.RowIndex).Cells(14).Value.ToString
            IGSTrat.Text = dg2.Rows(e.RowIndex).Cells(15).Value.ToString
            IGSTamt.Text = dg2.Rows(e.RowIndex).Cells(16).Value.ToString
            ttax.Text = dg2.Rows(e.RowIndex).Cells(17).Value.ToString
            gtot.Text = dg2.Rows(e.RowIndex).Cells(18).Value.ToString
            pcFre.Text = dg2.Rows(e.RowIndex).Cells(19).Value.ToString
            pcSam.Text = dg2.Rows(e.RowIndex).Cells(20).Value.ToString
            pcLea.Text = dg2.Rows(e.RowIndex).Cells(21).Value.ToString
            proAmt.Text = dg2.Rows(e.RowIndex).Cells(22).Value.ToString
            stat.Text = dg2.Rows(e.RowIndex).Cells(23).Value.ToString
            action.Text = dg2.Rows(e.RowIndex).Cells(24).Value.ToString
            toHead.Text = dg2.Rows(e.RowIndex).Cells(25).Value.ToString
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally


        End Try
    End Sub
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        init()
        Try
            st = "select  * from SaleMasterProRetu where SaleReturnNo=?"
            adp = New OleDbDataAdapter(st, cn)
            ' A return number with no row in SaleMasterProRetu shows a message and stops, after
            ' init has already run.
            adp.SelectCommand.Parameters.AddWithValue("@SaleReturnNo", cNo.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then MsgBox(" Invalid Return Code.") : Exit Sub

            cNo1.Text = ds.Tables("cha").Rows(0)(3).ToString
            cdat.Text = ds.Tables("cha").Rows(0)(1).ToString
            bNam.Text = ds.Tables("cha").Rows(0)(2).ToString
            tno.Text = ds.Tables("cha").Rows(0)(4).ToString
            dNam.Text = ds.Tables("cha").Rows(0)(5).ToString
            dMob.Text = ds.Tables("cha").Rows(0)(6).ToString
            ' The stored round-off and final amount are shown first. showItem below sets Tamt,
            ' whose handler recomputes rOff and fAmt from the item totals and replaces these
            ' values.
            rOff.Text = ds.Tables("cha").Rows(0)(7).ToString
            fAmt.Text = ds.Tables("cha").Rows(0)(8).ToString
            vno.Text = ds.Tables("cha").Rows(0)(9).ToString
            crem.Text = ds.Tables("cha").Rows(0)(11).ToString
            ' Column 12 is read in its own Try, so a master row without it still loads.
            Try
                loc1.Text = ds.Tables("cha").Rows(0)(12).ToString
            Catch ex As Exception

            End Try
            ' The number is taken from the loaded row rather than from cNo and is written into the
            ' SQL unquoted.
            st = "select  * from SaleItemProRetu where SaleReturnNo=" & ds.Tables("cha").Rows(0)("SaleReturnNo").ToString

            showItem(st)
            pur_gb1.Visible = True
            cNo1_SelectedIndexChanged(sender, e)

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Binds dg2 to the rows of ddd (? values from v) and totals its SaleItemProRetu columns:
    ''' crates (3), PC (5), tax (17), amount after tax (18, into Tamt and so fAmt) and promo (22).
    ''' </summary>
    Sub showItem(ByVal ddd As String, ByVal ParamArray v() As Object)
        Try
            st = ddd
            adp = New OleDbDataAdapter(st, cn)
            ' OleDb matches ? markers by position, so v must follow the order of the markers; with
            ' no v the query runs as written.
            For Each x In v
                adp.SelectCommand.Parameters.AddWithValue("?", x)
            Next
            dsDepo = New DataSet
            dg2.DataSource = dsDepo
            ' r, the row count, is also shown in co2. Val turns blank or null cells into 0 in the
            ' totals below.
            r = adp.Fill(dsDepo, "cha")
            co2.Text = r
            dg2.DataSource = dsDepo
            dg2.DataMember = "cha"
            Dim tc, tp, tg, ta, tpr As Double
            For Each dr As DataRow In dsDepo.Tables("cha").Rows
                tc += Val(dr(3).ToString) : tp += Val(dr(5).ToString) : tg += Val(dr(17).ToString)
                ta += Val(dr(18).ToString) : tpr += Val(dr(22).ToString)
            Next
            Tcrt.Text = tc : Tpc.Text = tp : Tgst.Text = Format(tg, "0.00") : TotProAmt.Text = tpr
            ' Tamt is set last, so its handler fills rOff, fAmt and ToAmt after the other totals,
            ' e.g. 1097.40 gives rOff 0.40 and fAmt 1097.
            Tamt.Text = Format(ta, "0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub bsave_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsave_1.Click
        ' Both the return number and the commodity must be filled; every other field goes in as
        ' typed, even blank.
        If cNo.Text = "" Or comm.Text = "" Then MsgBox(" Empty Return/Product.") : Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The 26 values go in dg2_CellDoubleClick's cell order.
            cmd = New OleDbCommand("INSERT INTO SaleItemProRetu VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", cn)
            For Each c As Control In New Control() {cNo, comm, hsn, crt, box, pc, mrp, rat, amt, leaAmt, bas, CGSTrat, CGSTamt, SGSTrat, SGSTamt, IGSTrat, IGSTamt, ttax, gtot, pcFre, pcSam, pcLea, proAmt, stat, action, toHead}
                ' Values are passed as text and the database converts them to each column's type;
                ' a value it cannot convert fails the insert and shows the error.
                cmd.Parameters.AddWithValue("?", c.Text)
            Next
            cmd.ExecuteNonQuery()
            ' Reloads only this return's items, so the totals, rOff and fAmt refresh.
            showItem("select * from SaleItemProRetu where SaleReturnNo=?", cNo.Text)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub delete_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete_item.Click
        If MsgBox("Confirm Deletion of " & comm.Text & " ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Removes every line of this commodity in the return, so duplicate lines of one
            ' product are deleted together.
            cmd = New OleDbCommand("delete from SaleItemProRetu where SaleReturnNo=? and Commodity=?", cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", comm.Text)
            cmd.ExecuteNonQuery()
            showItem("select * from SaleItemProRetu where SaleReturnNo=?", cNo.Text)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the return's items and header and the buyer's postings of Finalize: the return at
    ''' vno and its promo journal at vno+1.
    ''' </summary>
    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If cNo.Text = "" Then MsgBox(" Empty Return.") : Exit Sub
        If MsgBox(" Confirm Delete ? Return, Items and Ledger entries will be deleted.", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            Dim lid As Integer = LedgerId(bNam.Text)
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Items are deleted before the header, each by the same return number.
            For Each s In {"delete from SaleItemProRetu where SaleReturnNo=?", "delete from SaleMasterProRetu where SaleReturnNo=?"}
                cmd = New OleDbCommand(s, cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.ExecuteNonQuery()
            Next
            ' The buyer's ledger id names its table, e.g. id 7 gives L7. An id of 0 skips the
            ' ledger step, while the items and header are still deleted.
            If lid <> 0 Then
                ' Example: vno 120 and return 45 delete every row at vNo 120, and only those rows
                ' at vNo 121 whose Lname reads "Sale Return No.:45,Return Promo.Discount".
                cmd = New OleDbCommand("delete from L" & lid & " where vNo=? or (vNo=? and Lname=?)", cn)
                cmd.Parameters.AddWithValue("?", Val(vno.Text))
                cmd.Parameters.AddWithValue("?", Val(vno.Text) + 1)
                cmd.Parameters.AddWithValue("?", "Sale Return No.:" & cNo.Text & ",Return Promo.Discount")
                cmd.ExecuteNonQuery()
            End If
            MsgBox(" Successfully Deleted.")
            new_inv_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub action_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles action.SelectedIndexChanged
        ' Only the exact choice Allowed sets a head; any other choice clears it.
        If action.Text = "Allowed" Then
            toHead.Text = "Owner A/c"
        Else
            toHead.Text = ""
        End If
    End Sub
End Class
