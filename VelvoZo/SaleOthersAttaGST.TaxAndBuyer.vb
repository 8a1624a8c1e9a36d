Partial Public Class SaleOthersAttaGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each GST amount is bas times its rate divided by 100, and each is worked out in its own Try.
    ''' A blank or non-numeric rate therefore zeroes only that one amount. Example: bas 1000 with
    ''' CGST 9, SGST 9 and IGST 0 gives 90, 90 and 0. Unlike the Leave handlers, these amounts are
    ''' stored unformatted.
    ''' </summary>
    Public Sub netCalcu()
        Try
            Dim taxAmt As Double
            taxAmt = CDbl(bas.Text) * CDbl(CGSTrat.Text) / 100
            CGSTamt.Text = taxAmt
        Catch ex As Exception
            ' CDbl throws on empty text, so a blank bas or rate ends up here. Setting the box to 0
            ' also fires CGSTamt_TextChanged, which re-totals ttax.
            CGSTamt.Text = 0

        End Try
        Try
            Dim taxAmt As Double
            taxAmt = CDbl(bas.Text) * CDbl(SGSTrat.Text) / 100
            SGSTamt.Text = taxAmt
        Catch ex As Exception
            SGSTamt.Text = 0

        End Try
        Try
            Dim taxAmt As Double
            taxAmt = CDbl(bas.Text) * CDbl(IGSTrat.Text) / 100
            IGSTamt.Text = taxAmt
        Catch ex As Exception
            IGSTamt.Text = 0

        End Try
        Try
            ' The earlier amount writes have already refreshed ttax through CGSTamt_TextChanged,
            ' and this line rewrites it with two decimals. Example: 90 + 90 + 0 gives 180.00. If
            ' any amount cannot be parsed, the rest of this block is skipped and ttax and gtot
            ' keep their old values.
            ttax.Text = Format(Val(CDbl(CGSTamt.Text) + 0 + CDbl(SGSTamt.Text) + 0 + CDbl(IGSTamt.Text)), "0.00")
            Dim f As Double
            ' f is a Double, so the two-decimal text is parsed back to a number and gtot loses its
            ' trailing zeros. Example: 1000 + 180.00 gives "1180.00", which shows as 1180.
            f = Format(CDbl(bas.Text) + 0 + CDbl(ttax.Text), "0.00")
            gtot.Text = f
        Catch ex As Exception
        End Try
    End Sub
    Private Sub fAmt_TextChanged(sender As Object, e As System.EventArgs) Handles fAmt.TextChanged

    End Sub
    ''' <summary>
    ''' Recomputes gtot as bas plus ttax. ttax_TextChanged calls this, so every write to ttax also
    ''' refreshes gtot. A non-numeric box leaves gtot unchanged.
    ''' </summary>
    Public Sub finalAmt()
        Try
            Dim f As Double
            f = Format(CDbl(bas.Text) + 0 + CDbl(ttax.Text), "0.00")
            gtot.Text = f
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CGSTrat_TextChanged(sender As Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' This runs when focus leaves the rate box or when the amount box is clicked, and it formats
    ''' the result to two decimals. Any failure, including an empty bas, sets the amount to 0.
    ''' </summary>
    Private Sub CGSTrat_Leave(sender As Object, e As System.EventArgs) Handles CGSTamt.Click, CGSTrat.Leave

        Try
            Dim taxAmt As Double
            taxAmt = CDbl(bas.Text) * CDbl(CGSTrat.Text) / 100
            CGSTamt.Text = Format(taxAmt, "0.00")
        Catch ex As Exception
            CGSTamt.Text = 0

        End Try

    End Sub
    ''' <summary>
    ''' Same rule as the CGST handler, applied to the SGST rate and amount boxes.
    ''' </summary>
    Private Sub SGSTrat_Leave(sender As Object, e As System.EventArgs) Handles SGSTamt.Click, SGSTrat.Leave

        Try
            Dim taxAmt As Double
            taxAmt = CDbl(bas.Text) * CDbl(SGSTrat.Text) / 100
            SGSTamt.Text = Format(taxAmt, "0.00")
        Catch ex As Exception
            SGSTamt.Text = 0

        End Try

    End Sub
    ''' <summary>
    ''' Same rule as the CGST handler, applied to the IGST rate and amount boxes.
    ''' </summary>
    Private Sub IGSTrat_Leave(sender As Object, e As System.EventArgs) Handles IGSTamt.Click, IGSTrat.Leave

        Try
            Dim taxAmt As Double
            taxAmt = CDbl(bas.Text) * CDbl(IGSTrat.Text) / 100
            IGSTamt.Text = Format(taxAmt, "0.00")
        Catch ex As Exception
            IGSTamt.Text = 0

        End Try

    End Sub
    ''' <summary>
    ''' One handler covers all three amount boxes, so ttax follows every change to any of them. If
    ''' one box holds text that is not a number, ttax keeps its previous total.
    ''' </summary>
    Private Sub CGSTamt_TextChanged(sender As Object, e As System.EventArgs) Handles CGSTamt.TextChanged, SGSTamt.TextChanged, IGSTamt.TextChanged
        Try
            ttax.Text = CDbl(CGSTamt.Text) + 0 + CDbl(SGSTamt.Text) + 0 + CDbl(IGSTamt.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub amt_TextChanged(sender As Object, e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Copies columns 1 to 24 of the double-clicked row into the edit boxes, in grid order. A
    ''' header click (RowIndex -1) and the grid's last row are both rejected.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            comm.Text = dg1.Rows(e.RowIndex).Cells(1).Value.ToString()
            hsn.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString()
            crt.Text = dg1.Rows(e.RowIndex).Cells(3).Value.ToString()
            box.Text = dg1.Rows(e.RowIndex).Cells(4).Value.ToString()
            pc.Text = dg1.Rows(e.RowIndex).Cells(5).Value.ToString()
            mrp.Text = dg1.Rows(e.RowIndex).Cells(6).Value.ToString()
            rat.Text = dg1.Rows(e.RowIndex).Cells(7).Value.ToString()
            amt.Text = dg1.Rows(e.RowIndex).Cells(8).Value.ToString()
            leaAmt.Text = dg1.Rows(e.RowIndex).Cells(9).Value.ToString()
            bas.Text = dg1.Rows(e.RowIndex).Cells(10).Value.ToString()
            CGSTrat.Text = dg1.Rows(e.RowIndex).Cells(11).Value.ToString()
            CGSTamt.Text = dg1.Rows(e.RowIndex).Cells(12).Value.ToString()
            SGSTrat.Text = dg1.Rows(e.RowIndex).Cells(13).Value.ToString()
            SGSTamt.Text = dg1.Rows(e.RowIndex).Cells(14).Value.ToString()
            IGSTrat.Text = dg1.Rows(e.RowIndex).Cells(15).Value.ToString()
            IGSTamt.Text = dg1.Rows(e.RowIndex).Cells(16).Value.ToString()
            ' Writing CGSTamt, SGSTamt and IGSTamt above has already recomputed ttax. Setting ttax
            ' here, and gtot on the next line, overwrites that result with the stored row values.
            ' A null cell anywhere in the row throws on Value.ToString and leaves the boxes before
            ' it filled.
            ttax.Text = dg1.Rows(e.RowIndex).Cells(17).Value.ToString()
            gtot.Text = dg1.Rows(e.RowIndex).Cells(18).Value.ToString()
            pcFre.Text = dg1.Rows(e.RowIndex).Cells(19).Value.ToString()
            pcSam.Text = dg1.Rows(e.RowIndex).Cells(20).Value.ToString()
            pcLea.Text = dg1.Rows(e.RowIndex).Cells(21).Value.ToString()
            proAmt.Text = dg1.Rows(e.RowIndex).Cells(22).Value.ToString()
            pcFrei.Text = dg1.Rows(e.RowIndex).Cells(23).Value.ToString()
            pcFreiAmt.Text = dg1.Rows(e.RowIndex).Cells(24).Value.ToString()

        Catch ex As Exception
            MsgBox("Check Selection." + ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Balance of the ledger up to the cdat date is opening debit minus opening credit, plus the
    ''' debit and credit columns 5 and 6 of each entry on or before that date. Example: opening 500
    ''' and 0, with entries of 200 debit and 300 credit, gives toBal 400. bal then adds the current
    ''' bill fAmt.
    ''' </summary>
    Public Sub calBalance(le As String)
        Try
            Dim l As Integer = LedgerId(le)
            ' A zero id stops here, because no per-ledger table L can be named from it.
            If l = 0 Then
                MsgBox("Invalid Ledger.")
                Exit Sub
            End If
            Dim ob, cb As Double
            ob = LedgerOpenDebit(le)
            cb = LedgerOpenCredit(le)
            ' Only the integer id is joined into the SQL text, and the date goes in as a
            ' parameter. cdate on both sides makes the comparison and the order by date rather
            ' than by text.
            st = "select * from L" & l & " where cdate(VDate) <= cdate(?)  order by cdate(VDate)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
            Dim ds3 As New DataSet
            r = adp.Fill(ds3, "cha")
            Dim i As Integer
            For i = 0 To r - 1
                ' Val turns empty or non-numeric cells into 0, so such entries add nothing.
                ob = ob + Val(ds3.Tables("cha").Rows(i).Item(5).ToString)
                cb = cb + Val(ds3.Tables("cha").Rows(i).Item(6).ToString)
            Next
            toBal.Text = ob - cb
            bal.Text = Val(toBal.Text) + Val(fAmt.Text)
        Catch ex As Exception
            MsgBox("Error." + ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Returns column 8 of the first Ledger row whose name matches, read through Val, or 0 when no
    ''' row matches. If(ln, "") sends an empty string instead of Nothing. On an exception the
    ''' message is shown and the function returns the Double default, 0.
    ''' </summary>
    Public Function LedgerOpenDebit(ByVal ln As String) As Double
        Try
            st = "select * from Ledger  where Lname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", If(ln, ""))
            Dim daDepo As New DataSet
            r = adp.Fill(daDepo, "cha")
            If r <> 0 Then
                LedgerOpenDebit = Val(daDepo.Tables("cha").Rows(0).Item(8).ToString())

            Else
                LedgerOpenDebit = 0
            End If
        Catch ex As Exception
            MsgBox("Not Created." + ex.ToString)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as LedgerOpenDebit, but it reads column 9.
    ''' </summary>
    Public Function LedgerOpenCredit(ByVal ln As String) As Double
        Try
            st = "select * from Ledger  where Lname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", If(ln, ""))
            Dim daDepo As New DataSet
            r = adp.Fill(daDepo, "cha")
            If r <> 0 Then
                LedgerOpenCredit = Val(daDepo.Tables("cha").Rows(0).Item(9).ToString())

            Else
                LedgerOpenCredit = 0
            End If
        Catch ex As Exception
            MsgBox("Not Created." + ex.ToString)
            Exit Function
        End Try
    End Function
    Private Sub bal_Click(sender As Object, e As System.EventArgs) Handles bal.Click
        ' Same sum as the last step of calBalance, repeated on click so that a changed fAmt is
        ' picked up.
        bal.Text = Val(toBal.Text) + Val(fAmt.Text)
    End Sub

    Private Sub bal_TextChanged(sender As Object, e As System.EventArgs) Handles bal.TextChanged

    End Sub

    Private Sub idno_SelectedIndexChanged(sender As Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Despite its name, this handles state.TextChanged. Because bNam_SelectedIndexChanged fills
    ''' state from Ledger column 16, choosing a buyer also fills lna, except when the value is
    ''' "Direct Sale".
    ''' </summary>
    Private Sub cBuy_TextChanged(sender As Object, e As System.EventArgs) Handles state.TextChanged
        If state.Text <> "Direct Sale" Then
            lna.Text = state.Text
        End If
    End Sub
    Private Sub lessRat_Leave(sender As Object, e As System.EventArgs) Handles lessRat.Leave

        Try
            Dim lessAmt As Double
            ' Example: bas 1000 at 2 gives proAmt 20. A failure leaves proAmt as it was. lessCalcu
            ' later overwrites proAmt from amt and proP whenever net_Click runs.
            lessAmt = CDbl(bas.Text) * CDbl(lessRat.Text) / 100
            proAmt.Text = lessAmt
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lessRat_TextChanged(sender As Object, e As System.EventArgs) Handles lessRat.TextChanged

    End Sub

    Private Sub OtherAmt1_Leave(sender As Object, e As System.EventArgs)
        finalAmt()
    End Sub

    Private Sub OtherAmt_TextChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub TyNa_Click(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub TyNa_SelectedIndexChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub bNam_Click(sender As Object, e As System.EventArgs) Handles bNam.Click

    End Sub
    ''' <summary>
    ''' Picking a buyer fills the party boxes from its Ledger row, then the vehicle and driver from
    ''' SaleDeliveryVList for cdat and the buyer's route. It then resets the GST rates, enables one
    ''' tax set, picks the payment option and rebuilds the return table.
    ''' </summary>
    Private Sub bNam_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles bNam.SelectedIndexChanged
        Try
            st = "select * from Ledger where Lname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Only the address box is cleared here. The other boxes keep the previous buyer's
            ' values.
            If r = 0 Then
                MsgBox(" Invalid Party Data.")
                bAdd.Text = ""
                Exit Sub
            Else
                Dim ob, cb As Double
                ' Empty or non-numeric values in columns 8, 9 or 18 throw in the implicit
                ' conversions here, before any box is filled. The handler then ends at its
                ' message.
                ob = ds1.Tables("cha").Rows(0).Item(8).ToString()
                cb = ds1.Tables("cha").Rows(0).Item(9).ToString()
                Dim openCrate As Integer = ds1.Tables("cha").Rows(0).Item(18).ToString()
                bAdd.Text = ds1.Tables("cha").Rows(0).Item(6).ToString()
                bMob.Text = ds1.Tables("cha").Rows(0).Item(12).ToString()
                gstNo.Text = ds1.Tables("cha").Rows(0).Item(15).ToString()
                state.Text = ds1.Tables("cha").Rows(0).Item(16).ToString()
                code.Text = ds1.Tables("cha").Rows(0).Item(17).ToString()
                climit.Text = ds1.Tables("cha").Rows(0).Item(20).ToString()
                rou.Text = ds1.Tables("cha").Rows(0).Item(21).ToString()

                ' rou must already hold the buyer's route, since it is the second parameter. Only
                ' the first matching delivery row is used.
                st = "select * from SaleDeliveryVList where DeliveryDate=?  and Route=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", cdat.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", rou.Text)
                Dim ds11 As New DataSet
                Dim cnt As Integer
                cnt = adp.Fill(ds11, "cha")
                If cnt <> 0 Then
                    tno.Text = ds11.Tables("cha").Rows(0).Item(1).ToString()
                    dNam.Text = ds11.Tables("cha").Rows(0).Item(2).ToString()
                    dMob.Text = ds11.Tables("cha").Rows(0).Item(3).ToString()
                Else
                    tno.Text = ""
                    dNam.Text = ""
                    dMob.Text = ""
                End If
                ' Resetting the rates stops the previous buyer's rates from carrying over. The
                ' CGSTrat TextChanged handlers do nothing, so the amounts are not recomputed here.
                SGSTrat.Text = 0
                CGSTrat.Text = 0
                IGSTrat.Text = 0
                ' Code "19" enables the CGST and SGST boxes and disables IGST. Any other code,
                ' including an empty one, does the reverse, so only one tax set is ever editable.
                If code.Text = "19" Then

                    SGSTrat.Enabled = True
                    SGSTamt.Enabled = True
                    CGSTrat.Enabled = True
                    CGSTamt.Enabled = True
                    IGSTrat.Enabled = False
                    IGSTamt.Enabled = False
                Else
                    SGSTrat.Enabled = False
                    SGSTamt.Enabled = False
                    CGSTrat.Enabled = False
                    CGSTamt.Enabled = False
                    IGSTrat.Enabled = True
                    IGSTamt.Enabled = True
                End If
                ' rd11 makes finalS_Click also post the sale to the Cash ledger. rd33 enables the
                ' promotion, per-crate and per-piece journals there.
                If bNam.Text <> "BDL CASH SALE" Then
                    rd33.Checked = True
                Else
                    rd11.Checked = True
                End If
                ' CalcuReturnPC reads bNam.Text, so it must run after the buyer is known. It also
                ' opens cn and closes it again.
                CalcuReturnPC()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 1 on a match and 0 otherwise. MyPass is cleared before the dialog, so closing the
    ''' dialog without setting it counts as empty. Any exception, such as a network failure, also
    ''' returns 0.
    ''' </summary>
    Public Function verifyPass() As Integer
        Try
            MyPass = ""
            Dim f1 As New AdvisedListDele
            f1.ShowDialog()
            If MyPass = "" Then
                MsgBox("Password is empty.")
                Return 0
            End If
            If System.IO.File.Exists("address") = True Then

                Dim reader As New System.IO.StreamReader("address")
                Dim data As String = reader.ReadToEnd()
                reader.Close()
                ' The whole content of the local file named address becomes the host part of the
                ' HTTPS address.
                Dim address As String = "https://" + data + "/Dairysh.txt"

                Using myWebClient As New System.Net.WebClient
                    Using myStream As System.IO.Stream = myWebClient.OpenRead(address)
                        reader = New System.IO.StreamReader(myStream)
                        data = reader.ReadToEnd()
                        reader.Close()
                    End Using
                End Using

                ' The entire downloaded text, including any trailing line break, must equal
                ' MyPass.
                If MyPass <> data Then
                    MsgBox("Unlock Failure.")
                    Return 0
                End If
            Else
                MsgBox("Address File Not Found.")

                Return 0
            End If
            MsgBox("Unlock Success.")
            Return 1

        Catch ex As Exception
            MsgBox("Internet Connection Failure. " + ex.ToString())
            Return 0

        End Try

    End Function

    ''' <summary>
    ''' Rebuilds SalePrint as a scratch table with one row per commodity this buyer returned under
    ''' an allowed action. Crate holds the returned pieces, Box the disputed pieces across the
    ''' buyer's invoices, and PC their difference. BillSumm_Click also empties SalePrint, so
    ''' whichever runs last owns its contents.
    ''' </summary>
    Public Sub CalcuReturnPC()
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SalePrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into SalePrint(Commodity) select distinct Commodity from SaleItemRetu where Buyer=? and (Action='Allowed' or Action='Allowed & Return To Process')"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.ExecuteNonQuery()


            ' Zeroing first means a commodity missing from one of the later sums keeps 0. The
            ' final subtraction then never meets an empty value.
            st = "update SalePrint  set PC=0,Crate=0,Box=0"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select Commodity, sum(PC) from SaleItemRetu where Buyer=? and (Action='Allowed' or Action='Allowed & Return To Process') group by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            Dim ds As New DataSet
            Dim cnt As Integer
            cnt = adp.Fill(ds, "cha")
            For i As Integer = 0 To cnt - 1
                Dim commName As String
                Dim pc As Integer
                commName = ds.Tables("cha").Rows(i).Item(0).ToString()
                ' The sum is converted to Integer before being joined into the SQL. An empty sum
                ' throws and aborts the rebuild.
                pc = ds.Tables("cha").Rows(i).Item(1).ToString()

                st = "update SalePrint  set Crate=" & pc & " where Commodity=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", commName)
                cmd.ExecuteNonQuery()
            Next

            ' A commodity with disputes but no allowed return has no SalePrint row, so its update
            ' changes nothing and it is not shown.
            st = "select Commodity, sum(DisputePC) from SaleItem where Invoice in(select Invoice from SaleMaster  where Buyer=?) group by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            Dim ds1 As New DataSet
            cnt = adp.Fill(ds1, "cha")
            For i As Integer = 0 To cnt - 1
                Dim commName As String
                Dim pc As Integer
                commName = ds1.Tables("cha").Rows(i).Item(0).ToString()
                pc = ds1.Tables("cha").Rows(i).Item(1).ToString()

                st = "update SalePrint  set Box=" & pc & " where Commodity=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", commName)
                cmd.ExecuteNonQuery()
            Next
            ' Example: 12 returned and 5 sent gives a due of 7.
            st = "update SalePrint  set PC=Crate-Box"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select Commodity, Crate as ReturnPC, Box as SentPC, PC as DuePC  from SalePrint"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg2.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co2.Text = r
            dg2.DataSource = dsDepo
            dg2.DataMember = "cha"
            dg2.Columns(0).Width = 200
        Catch ex As Exception
            MsgBox(" Database error:" + ex.ToString)
        Finally
            ' cn is closed here even after an error, so callers cannot rely on an open connection
            ' afterwards.
            cn.Close()

        End Try
    End Sub

    Private Sub CGSTrat_TextChanged_1(sender As Object, e As System.EventArgs) Handles CGSTrat.TextChanged

    End Sub


    ''' <summary>
    ''' Copies SaleMaster rows dated from dp1 to dp2, inclusive, into SalePrint. The insert has no
    ''' column list, so SalePrint must have SaleMaster's columns in order, followed by the eight
    ''' aliased ones. Any error shows the "Already Present" message.
    ''' </summary>
    Private Sub BillSumm_Click(sender As Object, e As System.EventArgs) Handles BillSumm.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from SalePrint"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into SalePrint select *,Note1 as Commodity, Note1 as HSN, Note1 as KgBag, Discount as Bags, Discount as Qty, Discount as Rate, Discount as Amount, Note1 as BatchNo from SaleMaster where  cdate(Invoice_Date) between cdate(?) and cdate(?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            ' Note2 becomes LA1 followed by the invoice padded to four digits. Example: "INV/" and
            ' invoice 7 give "INV/0007".
            st = "update SalePrint  set Note1=?,Note2=?&Format(Invoice,'0000')"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text + "  To  " + dp2.Text)
            cmd.Parameters.AddWithValue("?", LA1.Text)
            cmd.ExecuteNonQuery()
            ' Type and stPrint are shared fields that stay set after this handler returns. The
            ' stored query orders the summary by invoice.
            Type = "BillSumm"
            st = "Select * from SalePrint order by Invoice"
            stPrint = st
            Dim f As New RepotPRINT
            f.Show()

        Catch ex As Exception
            MsgBox("Already Present." + ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub


    ''' <summary>
    ''' Opens LedgerEntry prefilled to create a Sundry Debtors ledger for the current buyer, with
    ''' its update button hidden. finalS_Click applies its bill limit check to that group.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click, creaSunCr.Click
        Dim f1 As New LedgerEntry
        f1.rIn.Checked = True
        f1.leg.Text = bNam.Text
        f1.grp.Text = "Sundry Debtors"
        f1.updat.Visible = False
        f1.Show()

    End Sub
End Class
