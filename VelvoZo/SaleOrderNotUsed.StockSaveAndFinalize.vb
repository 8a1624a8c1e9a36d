' Supports a sale-order form. Picking a commodity fills rate, tax and discount fields from the
' database, and the tax fields feed a base, tax and grand-total calculation. stockComm rebuilds a
' day-by-day stock balance for one commodity into a temp table. The save, update and finalise
' buttons write a SaleMaster row and then a credit line into a numbered ledger table. Every method
' shares the form fields st, adp, cmd, ds1, r and the connection cn, so whatever r holds after one
' call is what the next step reads. The update and finalise steps address the SaleMaster row by
' Invoice, so they act only on a row already inserted by the save step.
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Partial Public Class SaleOrderNotUsed
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When a commodity is chosen, its Commo row sets the rate, tax and MRP fields. The buyer's
    ''' CommoSaleSet row, if any, then sets discount and the two pc fields, and these are zeroed
    ''' when there is no such row. Any exception, including a column index beyond the row, ends in
    ''' the single "Opening Balance" message.
    ''' </summary>
    Private Sub comm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comm.SelectedIndexChanged

        Try

            ' Columns are read by position, so these lines depend on Commo's column order: 1 goes
            ' to rat, 4 to hsn, 5 to 7 to the three tax rates, and 10 to mrp.
            st = "select * from Commo where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                rat.Text = ds1.Tables("cha").Rows(0).Item(1).ToString()
                ' The discount set here is always overwritten below, because both branches of the
                ' buyer lookup assign dis.
                dis.Text = "0"

                hsn.Text = ds1.Tables("cha").Rows(0).Item(4).ToString()
                CGSTrat.Text = ds1.Tables("cha").Rows(0).Item(5).ToString()
                SGSTrat.Text = ds1.Tables("cha").Rows(0).Item(6).ToString()
                IGSTrat.Text = ds1.Tables("cha").Rows(0).Item(7).ToString()
                mrp.Text = ds1.Tables("cha").Rows(0).Item(10).ToString()
            Else
                MsgBox("Invalid Product. Create New Commo..")
            End If
            ' A fresh DataSet keeps this Fill from appending to the "cha" table of the first
            ' query, whose Rows(0) would otherwise still be read.
            ds1 = New DataSet
            ' OleDb parameters are positional, so buyer must be added before commodity to match
            ' the order of the ? marks.
            st = "select * from CommoSaleSet where Buyer=? and Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                dis.Text = ds1.Tables("cha").Rows(0).Item(5).ToString()
                pcFre.Text = ds1.Tables("cha").Rows(0).Item(6).ToString()
                pcSam.Text = ds1.Tables("cha").Rows(0).Item(7).ToString()
            Else
                dis.Text = 0
                pcFre.Text = 0
                pcSam.Text = 0
            End If

        Catch ex As Exception
            MsgBox("Opening Balance not set.")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the temp table for commodity chh with one row per calendar day, from the first
    ''' fetched stock date through today. Each day opens with the previous day's closing and takes
    ''' receipts and deliveries from the stock row whose date text matches it. balQty ends as
    ''' today's closing, and Finally closes cn on every path.
    ''' </summary>
    Public Sub stockComm(ByVal chh As String)
        Try
            Dim ds As New DataSet
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                Try


                    ' The temp table is cleared first. If the delete throws, for example because
                    ' the table does not exist, the catch creates it with the eight columns the
                    ' inserts fill.
                    st = "delete from " & StockTable("stock" & chh & "Temp")
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception

                    st = "CREATE TABLE " & StockTable("stock" & chh & "Temp") & " (SDate text,Opening number,Production number,Total number,Delivered number,Closing number,Remark Text,Period Text)"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End Try

                ' A blank startDat reads the whole history. Otherwise only rows on or after
                ' startDat are read, and cdate makes the text dates filter and sort as dates.
                If startDat = "" Then
                    st = "select * from " & StockTable("stock" & chh) & " order by cdate(SDate)"
                Else
                    st = "select * from " & StockTable("stock" & chh) & " where cdate(SDate)>=cdate(?)  order by cdate(SDate)"
                End If

                adp = New OleDb.OleDbDataAdapter(st, cn)
                If startDat <> "" Then
                    adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                End If
                ds = New DataSet
                r = adp.Fill(ds, "cha")

                ' With no stock rows there is no start date to walk from, so the method stops
                ' here.
                If r = 0 Then
                    MsgBox("" & chh & " has not been set with Opening Balance. At first Set Opening Balance.")
                    Exit Sub
                End If

            Catch ex As Exception
                MsgBox("" & chh & "  has not been set with Opening Balance. At first Set Opening Balance.")
                Exit Sub
            End Try

            Dim currD As String

            ' Today's date is built as dd-MM-yyyy text and then turned back into a Date by
            ' implicit conversion.
            currD = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")

            Dim sdat As Date
            sdat = ds.Tables("cha").Rows(0).Item(0).ToString()

            Dim fdat As Date = currD

            Dim ndat As Integer
            ' The day count includes both ends. A first row on 1 April and a today of 3 April give
            ' a DateDiff of 2 and an ndat of 3.
            ndat = DateDiff(DateInterval.Day, sdat, fdat) + 1

            Dim baldat As String

            Dim rp As Integer

            ' A VB array declared with bound ndat has indexes 0 to ndat. The loops only use 0 to
            ' ndat-1, so the last slot stays empty.
            Dim commo(ndat) As comm


            ' Day 0 comes straight from the first fetched row: total is opening plus column 2, and
            ' closing is total minus column 3.
            commo(0).sdat = ds.Tables("cha").Rows(0).Item(0).ToString()
            commo(0).open = ds.Tables("cha").Rows(0).Item(1).ToString()
            commo(0).rece = ds.Tables("cha").Rows(0).Item(2).ToString()
            commo(0).tota = commo(0).open + commo(0).rece
            commo(0).deli = ds.Tables("cha").Rows(0).Item(3).ToString()
            commo(0).clos = commo(0).tota - commo(0).deli

            ' p points at the next stock row not yet used. rp keeps the row count, because r is
            ' shared.
            p = 1
            rp = r
            For i As Integer = 1 To ndat - 1

                Dim chadat As Date
                chadat = sdat.AddDays(i)

                ' The day is compared with SDate as text, using the first 10 characters of the
                ' date's ToString. A row is used, and p advanced, only when the texts are equal.
                ' Otherwise the day carries the previous closing with no movement.
                baldat = chadat.ToString().Substring(0, 10)
                Dim baldatStock As String
                Dim buyQty As String
                Dim sellQty As String

                If p < rp Then

                    baldatStock = ds.Tables("cha").Rows(p).Item(0).ToString()
                    buyQty = ds.Tables("cha").Rows(p).Item(2).ToString()
                    sellQty = ds.Tables("cha").Rows(p).Item(3).ToString()
                Else
                    ' Once the rows run out, the day is matched to itself with zero quantities, so
                    ' the closing simply carries forward.
                    baldatStock = baldat
                    buyQty = 0
                    sellQty = 0

                End If


                commo(i).sdat = baldat

                commo(i).open = commo(i - 1).clos

                If baldat = baldatStock Then

                    commo(i).rece = buyQty
                    commo(i).tota = commo(i).open + commo(i).rece
                    commo(i).deli = sellQty
                    ' Worked case: a previous closing of 50 with buy 20 and sell 30 gives opening
                    ' 50, total 70 and closing 40.
                    commo(i).clos = commo(i).tota - commo(i).deli
                    p += 1


                Else


                    commo(i).rece = 0
                    commo(i).tota = commo(i).open + commo(i).rece
                    commo(i).deli = 0
                    commo(i).clos = commo(i).tota - commo(i).deli
                End If


            Next

            For i As Integer = 0 To ndat - 1
                ' Remark and Period are stored empty. After the loop, balQty holds the closing of
                ' the last day inserted, which is today.
                st = "insert into " & StockTable("stock" & chh & "Temp") & " values(?,?,?,?,?,?,'','')"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", commo(i).sdat)
                cmd.Parameters.AddWithValue("?", commo(i).open)
                cmd.Parameters.AddWithValue("?", commo(i).rece)
                cmd.Parameters.AddWithValue("?", commo(i).tota)
                cmd.Parameters.AddWithValue("?", commo(i).deli)
                cmd.Parameters.AddWithValue("?", commo(i).clos)
                cmd.ExecuteNonQuery()
                balQty = commo(i).clos

            Next

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString())
            Exit Sub
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Brackets a table name for the SQL text, and throws ArgumentException when the name contains
    ''' a bracket, dot, bang or backtick. In stockComm such a throw from the delete reaches its
    ''' catch, which builds the name again, and that second throw shows the opening-balance message.
    ''' </summary>
    Private Function StockTable(ByVal name As String) As String
        If name.IndexOfAny(New Char() {"["c, "]"c, "."c, "!"c, "`"c}) >= 0 Then
            Throw New ArgumentException("Invalid table name: " & name)
        End If
        Return "[" & name & "]"
    End Function

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim f As New SetOpeningProduct
        f.Show()

    End Sub

    ''' <summary>
    ''' Shows how many grid cells are selected. Unless every cell is selected, it also opens a
    ''' Sum_Display window listing each selected value and their total. A cell that is empty or not
    ''' numeric throws in the loop and produces "Invalid Data.".
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click

        Dim numSelCells As Integer
        numSelCells = dg1.GetCellCount(DataGridViewElementStates.Selected)

        If numSelCells > 0 Then

            MessageBox.Show("No of cells selected=" + numSelCells.ToString())

            If (dg1.AreAllCellsSelected(True)) = True Then

                MessageBox.Show("All cells are selected." + numSelCells.ToString(), "Selected Cells")

            Else

                Try

                    Dim sb = New StringBuilder()
                    Dim totSum As Double
                    totSum = 0
                    For i As Integer = 0 To numSelCells - 1
                        sb.Append("Item " & (i + 1) & " : " & dg1.SelectedCells(i).Value.ToString())
                        ' Adding the string to a Double uses VB's implicit numeric conversion. For
                        ' cells 1.5 and 2 the total is 3.5.
                        totSum = totSum + 0 + dg1.SelectedCells(i).Value.ToString()

                        sb.Append(Environment.NewLine)
                    Next

                    ' Format returns the text "3.50000", and assigning it back to the Double gives
                    ' 3.5, which is what the summary line shows.
                    totSum = Format(totSum, "0.00000")

                    sb.Append("Total:(" & numSelCells & ") = " & totSum)
                    Dim sumD As New Sum_Display
                    sumD.t1.Text = sb.ToString
                    sumD.Text = "Selected Cells Values."
                    sumD.Show()
                    sumD.Show()

                Catch ex As Exception
                    MsgBox("Invalid Data.")
                    Exit Sub
                End Try


            End If

        End If


    End Sub
    ''' <summary>
    ''' Returns 1 when Ledger holds a row with this Lname, and 0 otherwise, when it also clears
    ''' bAdd. It overwrites the shared r and ds1 that callers read afterwards.
    ''' </summary>
    Function LedgerPresent(ByVal lna As String) As Integer

        st = "select * from Ledger where Lname=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", lna)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")

        If r = 0 Then
            bAdd.Text = ""
            Return 0
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' Saving needs a buyer name, an invoice and an existing ledger for the buyer. The SaleMaster
    ''' row is inserted only after VoucherSave, and a zero left in the shared r after that call
    ''' stops the save.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click, SAVE.Click

        If bNam.Text = "" Or cNo.Text = "" Then
            MsgBox(" Empty Buyer Name/Invoice.")
            Exit Sub
        End If

        Dim f As Integer


        Try

            f = LedgerPresent(bNam.Text)
            If f = 0 Then
                MsgBox("Party is New One. At first Create its Ledger.")
                Exit Sub
            End If
            VoucherSave()
            If r = 0 Then Exit Sub
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            ' Twenty-one values in table column order. Sixteen of them are parameters: twelve
            ' before the fixed empty text, the two zeros and the two empty texts, and four after
            ' them. CDbl on a non-numeric invoice or voucher throws into the catch.
            st = "INSERT INTO SaleMaster VALUES(?,?,?,?,?,?,?,?,?,?,?,?,'',0,0,'','',?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", bNam.Text.Trim())
            cmd.Parameters.AddWithValue("?", bAdd.Text.Trim())
            cmd.Parameters.AddWithValue("?", state.Text.Trim())
            cmd.Parameters.AddWithValue("?", code.Text)
            cmd.Parameters.AddWithValue("?", gstNo.Text)
            cmd.Parameters.AddWithValue("?", bMob.Text)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.Parameters.AddWithValue("?", dNam.Text)
            cmd.Parameters.AddWithValue("?", dMob.Text)
            cmd.Parameters.AddWithValue("?", shipTo.Text)
            cmd.Parameters.AddWithValue("?", CDbl(vno.Text))
            ' Stores uuid followed by today's date in square brackets.
            cmd.Parameters.AddWithValue("?", uuid & "[" & Now.Date & "]")
            cmd.Parameters.AddWithValue("?", lna.Text)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.ExecuteNonQuery()
            ' After a successful insert, pur_gb1 is shown and saveMaster is hidden.
            pur_gb1.Visible = True
            saveMaster.Visible = False


        Catch ex As Exception
            MsgBox(ex.ToString())
            Exit Sub
        Finally
            cn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Rewrites only the seven listed fields of the SaleMaster row whose Invoice equals cNo as a
    ''' number. The success message appears even when no row matched.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click


        If bNam.Text = "" Or cNo.Text = "" Then
            MsgBox(" Empty Buyer Name/Invoice.")
            Exit Sub
        End If

        Dim fg As Integer


        fg = LedgerPresent(bNam.Text)
        If fg = 0 Then
            MsgBox("Buyer is New One. At first Create its Ledger.")
            Exit Sub
        End If


        Try

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "update SaleMaster set Vehicle=?,DriverName=?,DriverPhone=?,Remark=?,BuyerAddress=?,BuyerGST=?,Phone=? where Invoice=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.Parameters.AddWithValue("?", dNam.Text)
            cmd.Parameters.AddWithValue("?", dMob.Text)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", bAdd.Text)
            cmd.Parameters.AddWithValue("?", gstNo.Text)
            cmd.Parameters.AddWithValue("?", bMob.Text)
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()


            MsgBox(" Successfully  Updated.")


        Catch ex As Exception
            MsgBox("Wrond Data Input.")
            Exit Sub
        Finally
            cn.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Recomputes the totals, stores the remark, net amount and round-off on the invoice's
    ''' SaleMaster row, and then posts a credit entry to ledger table L plus the id from LedgerId.
    ''' The ledger is lna when rd11 or rd22 is checked, and the buyer otherwise. An id of 0 stops
    ''' the posting after SaleMaster has already been updated.
    ''' </summary>
    Private Sub finalS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finalS.Click
        netCalcu()
        finalAmt()
        Try
            Dim f As Integer


            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "update SaleMaster set Remark=?,NetAmt=?,RoundOff=? where Invoice=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", CDbl(fAmt.Text))
            cmd.Parameters.AddWithValue("?", CDbl(rOff.Text))
            cmd.Parameters.AddWithValue("?", CDbl(cNo.Text))
            cmd.ExecuteNonQuery()

            f = 0
            ' Both bank-side choices write to lna's ledger. rd11 labels the entry 'Sale' and rd22
            ' labels it 'Sale Journal'. There are eight values: voucher, date, 'Cr', buyer, label,
            ' amount, 0 and remark.
            If rd11.Checked = True Or rd22.Checked = True Then
                f = LedgerId(lna.Text)
                If f = 0 Then
                    MsgBox("Invalid Bank Ledger. Create New Ledger.")
                    Exit Sub
                Else

                    Try

                        If rd11.Checked = True Then
                            st = "insert into L" & f & " values(?,?,'Cr',?,'Sale',?,0,?)"
                        Else
                            st = "insert into L" & f & " values(?,?,'Cr',?,'Sale Journal',?,0,?)"
                        End If
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", CDbl(vno.Text))
                        cmd.Parameters.AddWithValue("?", cdat.Text)
                        cmd.Parameters.AddWithValue("?", bNam.Text)
                        cmd.Parameters.AddWithValue("?", CDbl(fAmt.Text))
                        cmd.Parameters.AddWithValue("?", crem.Text)
                        r = cmd.ExecuteNonQuery()
                    Catch ex As Exception

                        ' If the insert fails, the row with the same vNo is updated with the
                        ' amount instead, so finalising again does not stop at the failed insert.
                        ' With no such row, the insert's error is raised.
                        st = "Update L" & f & " set Debit=? where vNo=?"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", CDbl(fAmt.Text))
                        cmd.Parameters.AddWithValue("?", CDbl(vno.Text))
                        If cmd.ExecuteNonQuery() = 0 Then Throw

                    End Try

                End If

            Else

                ' The party entry's description joins invoice and vehicle, so invoice 12 with
                ' vehicle AB1 gives "Sale:12,Veh.No.-AB1".
                f = LedgerId(bNam.Text)
                If f = 0 Then
                    MsgBox("Invalid Party Ledger. Create New Ledger.")
                    Exit Sub
                Else


                    Try


                        st = "insert into L" & f & " values(?,?,'Cr',?,'Sale Journal',?,0,?)"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", CDbl(vno.Text))
                        cmd.Parameters.AddWithValue("?", cdat.Text)
                        cmd.Parameters.AddWithValue("?", "Sale:" & cNo.Text & ",Veh.No.-" & tno.Text)
                        cmd.Parameters.AddWithValue("?", CDbl(fAmt.Text))
                        cmd.Parameters.AddWithValue("?", "Sale:" & cNo.Text)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception

                        ' Uses the same fallback as the bank branch: the amount is set on the row
                        ' with this vNo, and the insert's exception is rethrown when no row
                        ' matched.
                        st = "Update L" & f & " set Debit=? where vNo=?"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", CDbl(fAmt.Text))
                        cmd.Parameters.AddWithValue("?", CDbl(vno.Text))
                        If cmd.ExecuteNonQuery() = 0 Then Throw

                    End Try

                End If

            End If

            MsgBox(" Successfully Ledger Saved.")


        Catch ex As Exception
            MsgBox(ex.ToString())
            Exit Sub
        Finally
            cn.Close()
        End Try


    End Sub

    Private Sub toBan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub rd22_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd22.CheckedChanged


    End Sub

    ''' <summary>
    ''' Marks the sale as direct: lna is cleared and disabled, the bank panel is shown, and the
    ''' buyer name becomes "Direct Sale".
    ''' </summary>
    Private Sub rd22_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd22.Click
        lna.Text = ""
        lna.Enabled = False
        PanelBankto.Visible = True
        bNam.Text = "Direct Sale"
    End Sub

    ''' <summary>
    ''' Totals the three tax amounts as they stand, then netCalcu recomputes them from the rates and
    ''' writes ttax again.
    ''' </summary>
    Private Sub ttax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.Click
        ttax.Text = Format(Val(CGSTamt.Text) + CDbl(0) + Val(SGSTamt.Text) + CDbl(0) + Val(IGSTamt.Text), "0.00")

        netCalcu()

    End Sub

    Private Sub ttax_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.ClientSizeChanged

    End Sub

    ''' <summary>
    ''' Every change to ttax refreshes the grand total, including the changes netCalcu makes.
    ''' </summary>
    Private Sub ttax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.TextChanged

        finalAmt()
    End Sub

    Private Sub net_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bas.Click
        netCalcu()
    End Sub

    ''' <summary>
    ''' The base is the amount minus the discount. With amt 1000 and dis 50 the base is 950. Val
    ''' treats a blank discount as 0, but a blank or non-numeric amt throws, and the empty catch
    ''' leaves bas unchanged.
    ''' </summary>
    Private Sub less_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dis.Leave

        Try
            bas.Text = CDbl(amt.Text) - CDbl(0) - Val(dis.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub less_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dis.TextChanged

    End Sub

    Private Sub fAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.Click, fAmt.Leave
        netCalcu()
        finalAmt()

    End Sub
    ''' <summary>
    ''' Each tax is the base times its rate over 100, so a base of 1000 at a CGST rate of 2.5 gives
    ''' 25. Each tax has its own Try, so a blank or invalid rate leaves only that amount's old text
    ''' in place.
    ''' </summary>
    Sub netCalcu()
        Try
            Dim cgst = CDbl(bas.Text) * CDbl(CGSTrat.Text) / 100

            CGSTamt.Text = cgst
        Catch ex As Exception

        End Try

        Try
            Dim sgst = CDbl(bas.Text) * CDbl(SGSTrat.Text) / 100
            SGSTamt.Text = sgst

        Catch ex As Exception

        End Try

        Try
            Dim igst = CDbl(bas.Text) * CDbl(IGSTrat.Text) / 100
            IGSTamt.Text = igst
        Catch ex As Exception

        End Try
        ' The total tax is the sum of the three amounts at 2 decimals, a blank amount counting
        ' as 0. For example, 25 + 25 + 0 gives 50.00.
        ttax.Text = Format(Val(CGSTamt.Text) + CDbl(0) + Val(SGSTamt.Text) + CDbl(0) + Val(IGSTamt.Text), "0.00")
        Try
            Dim gt As Double
            ' The grand total is the base plus the total tax, rounded to 2 decimals as text and
            ' stored as a Double. 1000 plus 50.00 gives 1050.
            gt = Format(CDbl(bas.Text) + CDbl(0) + (CDbl(ttax.Text)), "0.00")

            gtot.Text = gt
        Catch ex As Exception

        End Try


    End Sub

    Private Sub fAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.TextChanged

    End Sub

    ''' <summary>
    ''' Repeats netCalcu's last step without recomputing the taxes. If the base or tax text is not
    ''' numeric, gtot keeps its previous value.
    ''' </summary>
    Sub finalAmt()
        Try

            Dim gt As Double
            gt = Format(CDbl(bas.Text) + CDbl(0) + (CDbl(ttax.Text)), "0.00")
            gtot.Text = gt


        Catch ex As Exception

        End Try
    End Sub

    Private Sub CGSTrat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
