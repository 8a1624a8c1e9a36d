Imports System.Data.OleDb
Partial Public Class SaleOtherReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the first column of the Ledger row whose Lname matches, read with Val, so
    ''' non-numeric text gives 0. A null name is sent as an empty string. If no row matches, or an
    ''' exception is shown in the message box, the result is 0, the Integer default. finalS_Click
    ''' treats 0 as an invalid ledger.
    ''' </summary>
    Function LedgerId(ByVal ln As String) As Integer
        Try
            st = "select * from Ledger  where Lname=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", If(ln, ""))
            Dim ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Any nonzero row count converts to True, so with duplicate names the first returned
            ' row wins.
            If r Then
                Return Val(ds1.Tables("cha").Rows(0).Item(0).ToString)
            Else
                Return 0
            End If
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Next voucher number is the highest stored vNo plus one; stored numbers 1 to 40 give 41.
    ''' After an exception the Long default 0 is returned.
    ''' </summary>
    Function VoucherNo() As Long
        Try
            Dim st = "select max(vNo) from Voucher"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' MAX over an empty Voucher table gives one row holding a null, whose text is empty,
            ' so numbering starts at 1.
            If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
                Return 1
            Else
                Dim n As Long = ds1.Tables("cha").Rows(0).Item(0) + 1
                Return n
            End If
        Catch ex As Exception
            MsgBox("Not Created." & ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Claims the next voucher number, shows it in vno, and stores it with the return date. The
    ''' connection is opened if closed but not closed here, so callers close it. The row count is
    ''' left in the shared r, and 0 means failure; saveMaster_Click checks r right after this call.
    ''' </summary>
    Public Sub VoucherSave()
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            vno.Text = VoucherNo()
            ' The number is put into the SQL text directly, and only the date goes in as a
            ' positional parameter.
            st = "insert into Voucher values(" & vno.Text & ",?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            r = cmd.ExecuteNonQuery
        Catch ex As Exception
            MsgBox(ex.ToString)
            r = 0
        End Try
    End Sub
    ''' <summary>
    ''' Refills the product list with column 1 of each item row on the selected invoice in cNo1, so
    ''' only products from that invoice are offered.
    ''' </summary>
    Private Sub comm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.Click
        st = "select  * from SaleItem where Invoice=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cNo1.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm.Items.Clear()
        For j = 0 To r - 1
            comm.Items.Add(ds1.Tables("cha").Rows(j).Item(1).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Loads the chosen product's rates from Commo by fixed column position, so this depends on
    ''' that table's column order. It then takes the promo value for this buyer and product from
    ''' CommoSaleSet. If the product is unknown, the method stops before the buyer lookup.
    ''' </summary>
    Private Sub comm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.SelectedIndexChanged
        Try
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r Then
                rat.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
                hsn.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
                CGSTrat.Text = ds1.Tables("cha").Rows(0).Item(5).ToString
                SGSTrat.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
                IGSTrat.Text = ds1.Tables("cha").Rows(0).Item(7).ToString
                mrp.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
                perC.Text = ds1.Tables("cha").Rows(0).Item(11).ToString
                ' Both computed amounts are zeroed, so a new product never carries the previous
                ' product's promo or lea amount.
                proAmt.Text = 0
                leaAmt.Text = 0
            Else
                MsgBox("Invalid Product. Create New Commo..")
                Exit Sub
            End If
            ds1 = New DataSet
            st = "select * from CommoSaleSet where Buyer=? and Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
            r = adp.Fill(ds1, "cha")
            If r Then
                ' A matching buyer setting supplies only pro, from column 8. pcLea is reset only
                ' in the no-match branch.
                lea.Text = 0
                pcFre.Text = 0
                pcSam.Text = 0
                pro.Text = ds1.Tables("cha").Rows(0).Item(8).ToString


            Else
                lea.Text = 0
                pcFre.Text = 0
                pcSam.Text = 0
                pcLea.Text = 0
                pro.Text = 0
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the stock&lt;name&gt;Temp table as one row per calendar day, from the first stock
    ''' row's date through today. Each day's opening is the previous day's closing. balQty ends as
    ''' the last day's closing. Reads the shared startDat and closes the connection in Finally,
    ''' including after an early Exit Sub.
    ''' </summary>
    Public Sub stockComm(ByVal chh As String) ' Parameter is comm Name Text
        Try
            Dim dsk = New DataSet
            Dim j, k, f As Integer
            Dim tempStart As String
            Dim tempPayDat As Date
            Dim tempDat As String
            Dim tempRece, tempPaid As String
            Dim bStock() As comm
            Try

                If cn.State = ConnectionState.Closed Then cn.Open()
                Try
                    ' The delete empties the temp table if it exists. A failure is taken to mean
                    ' the table is missing, so the catch creates it with the eight columns the
                    ' insert below fills.
                    st = "delete from stock" & chh & "Temp"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    st = "CREATE TABLE stock" & chh & "Temp (SDate text,Opening number,Production number,Total number,Delivered number,Closing number,Remark Text,Period Text)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End Try
                ' An empty startDat reads the whole stock history. Otherwise rows before startDat
                ' are skipped, and the first remaining row becomes day 0.
                If startDat = "" Then
                    st = "select * from stock" & chh & " order by cdate(SDate)"
                Else
                    st = "select * from stock" & chh & " where cdate(SDate)>=cdate('" & startDat & "')  order by cdate(SDate)"
                End If
                adp = New OleDbDataAdapter(st, cn)
                dsk = New DataSet
                r = adp.Fill(dsk, "cha")
                If r = 0 Then
                    MsgBox("" & chh & " has not been set with Opening Balance. At first Set Opening Balance.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("" & chh & "  has not been set with Opening Balance. At first Set Opening Balance.")
                Exit Sub
            End Try
            Dim eDate As String = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
            Dim stDate As Date = CDate(dsk.Tables("cha").Rows(0).Item(0).ToString)
            Dim enDate As Date = CDate(eDate)
            ' Both ends are counted: a first row three days before today gives totDay 4, days 0 to
            ' 3.
            Dim totDay As Integer = DateDiff(DateInterval.Day, stDate, enDate) + 1
            ' ReDim gives totDay + 1 elements, and only indexes 0 to totDay - 1 are filled and
            ' inserted.
            ReDim bStock(totDay)
            bStock(0).sdat = dsk.Tables("cha").Rows(0).Item(0).ToString
            bStock(0).open = dsk.Tables("cha").Rows(0).Item(1).ToString
            bStock(0).rece = dsk.Tables("cha").Rows(0).Item(2).ToString
            ' Day 0 takes its opening, receipts and deliveries from the first row. Total is
            ' opening plus receipts and closing is total minus deliveries, so 10 open, 5 in and 3
            ' out give 12.
            bStock(0).tota = bStock(0).open + bStock(0).rece
            bStock(0).deli = dsk.Tables("cha").Rows(0).Item(3).ToString
            bStock(0).clos = bStock(0).tota - bStock(0).deli

            ' p points at the next unread stock row and k holds the row count. A row is used only
            ' when its SDate text equals the day's text, and only then does p advance.
            p = 1
            k = r
            For j = 1 To totDay - 1
                tempPayDat = stDate.AddDays(j)
                ' The day's text is the first ten characters of the date in the current culture's
                ' format, so a match needs SDate stored in that same form.
                tempDat = tempPayDat.ToString.Substring(0, 10)
                If p < k Then
                    tempStart = dsk.Tables("cha").Rows(p).Item(0).ToString
                    tempRece = dsk.Tables("cha").Rows(p).Item(2).ToString
                    tempPaid = dsk.Tables("cha").Rows(p).Item(3).ToString
                Else
                    ' Once the stock rows run out, tempStart equals the day, so the matching
                    ' branch runs with zero movement.
                    tempStart = tempDat
                    tempRece = 0
                    tempPaid = 0
                End If
                bStock(j).sdat = tempDat
                bStock(j).open = bStock(j - 1).clos
                If tempDat = tempStart Then
                    bStock(j).rece = tempRece
                    bStock(j).tota = bStock(j).open + bStock(j).rece
                    bStock(j).deli = tempPaid
                    bStock(j).clos = bStock(j).tota - bStock(j).deli
                    p = p + 1
                Else
                    bStock(j).rece = 0
                    bStock(j).tota = bStock(j).open + bStock(j).rece
                    bStock(j).deli = 0
                    bStock(j).clos = bStock(j).tota - bStock(j).deli
                End If
            Next
            ' Rows are inserted in date order. After the loop, balQty holds the last inserted
            ' closing.
            For f = 0 To totDay - 1
                st = "insert into stock" & chh & "Temp values('" & bStock(f).sdat & "'," & bStock(f).open & "," & bStock(f).rece & "," & bStock(f).tota & "," & bStock(f).deli & "," & bStock(f).clos & ",'','')"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                balQty = bStock(f).clos
            Next
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the opening-balance form as a modeless window.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sp As New SetOpeningProduct
        sp.Show()
    End Sub


    ''' <summary>
    ''' Adds up the selected cells of the item grid and shows the lines and the total in a
    ''' Sum_Display window. If every cell is selected, it stops after the count message.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim numberOfSelectedCells As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If numberOfSelectedCells > 0 Then
            MessageBox.Show("No of cells selected=" & numberOfSelectedCells)
            Dim areAllCellsSelected As Boolean = dg1.AreAllCellsSelected(True)
            If areAllCellsSelected Then
                MessageBox.Show("All cells are selected." & numberOfSelectedCells, "Selected Cells")
                Exit Sub
            End If
            Try
                Dim total As Double
                Dim sb As New System.Text.StringBuilder
                total = 0.0
                For i As Integer = 0 To numberOfSelectedCells - 1
                    sb.Append("Item " & (i + 1) & " : " & dg1.SelectedCells(i).Value.ToString)
                    ' Each value is converted from its text to Double. A null or non-numeric cell
                    ' throws, and the catch shows "Invalid Data.".
                    total += 0.0 + dg1.SelectedCells(i).Value.ToString
                    sb.Append(Environment.NewLine)
                Next
                ' Rounds to five decimals through the format string, then stores the result back
                ' as a Double.
                total = Format((total), "0.00000")
                sb.Append("Total:" & "(" & numberOfSelectedCells & ")" & " = " & total)
                Dim sd As New Sum_Display
                sd.t1.Text = sb.ToString
                sd.Text = "Selected Cells Values."
                sd.Show()
                sd.Show()
            Catch
                MsgBox("Invalid Data.")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns 1 when a Ledger row has this Lname and 0 otherwise. On 0 it also clears the buyer
    ''' address field.
    ''' </summary>
    Function LedgerPresent(ByVal lna As String) As Integer
        st = "select * from Ledger where Lname=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", If(lna, ""))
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
    ''' Saves the return header once. After success the item panel is shown and the save button
    ''' hidden, so a second header can't be inserted from the same screen.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        If rou.Text = "" Or bNam.Text = "" Or dNam.Text = "" Or cNo1.Text = "" Or cNo.Text = "" Or loc1.Text = "" Then
            MsgBox(" Empty Location/Buyer-Name/Driver Name/Return.")
            Exit Sub
        End If
        Try
            Dim temp As Integer
            temp = LedgerPresent(bNam.Text)
            If temp = 0 Then
                MsgBox("Party is New One. At first Create its Ledger.")
                Exit Sub
            End If
            ' A new voucher number is taken first, because the header stores it. If VoucherSave
            ' left r at 0, nothing is inserted.
            VoucherSave()
            If r = 0 Then Exit Sub
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Fourteen columns in table order: eleven positional parameters, two literal zeros
            ' after the driver phone, and a literal 'no' at the end.
            st = "INSERT INTO SaleMasterProRetu VALUES(?,?,?,?" & _
                            ",?,?,?,0,0,?" & _
                            ",?,?,?,'no')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", bNam.Text.Trim)
            cmd.Parameters.AddWithValue("?", cNo1.Text.Trim)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.Parameters.AddWithValue("?", dNam.Text)
            cmd.Parameters.AddWithValue("?", dMob.Text)
            cmd.Parameters.AddWithValue("?", vno.Text)
            ' Records the user id with today's date in brackets.
            cmd.Parameters.AddWithValue("?", uuid & "[" & Now.Date & "]")
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", loc1.Text)
            cmd.ExecuteNonQuery()
            pur_gb1.Visible = True
            saveMaster.Visible = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites the editable header fields of the return in cNo. Any failure shows only a generic
    ''' message, and the connection is closed in Finally.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        If rou.Text = "" Or bNam.Text = "" Or cNo.Text = "" Then
            MsgBox(" Empty Route/Buyer Name/Return.")
            Exit Sub
        End If
        Dim temp As Integer
        temp = LedgerPresent(bNam.Text)
        If temp = 0 Then
            MsgBox("Buyer is New One. At first Create its Ledger.")
            Exit Sub
        End If
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "update SaleMasterProRetu set Vehicle=?,DriverName=?,DriverPhone=?,Remark=?,SiteName=?,Return_Date=? where SaleReturnNo=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", tno.Text)
            cmd.Parameters.AddWithValue("?", dNam.Text)
            cmd.Parameters.AddWithValue("?", dMob.Text)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", loc1.Text)
            cmd.Parameters.AddWithValue("?", cdat.Text)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully  Updated.")
            Exit Try
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Finalizes the return: it stores the net and round-off amounts on the header, then posts to
    ''' the buyer's own ledger table L&lt;id&gt;. Each posting is inserted, and if the insert
    ''' throws, the existing row for the same voucher is updated instead, so running it again
    ''' changes rows rather than failing. An update that touches no row rethrows to the outer
    ''' handler.
    ''' </summary>
    Private Sub finalS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finalS.Click
        Dim dor As String = bNam.Text
        Dim [to] As Integer = 0
        [to] = LedgerId(dor)
        If [to] = 0 Then
            MsgBox("Invalid Ledger :" & dor)
            Exit Sub
        End If
        If toHead.Text = "" Then toHead.Text = "Owner A/c"
        Call netCalcu()
        Call finalAmt()
        Dim fnamt As Double
        ' fAmt is read after netCalcu and finalAmt. Text that won't parse leaves fnamt at 0, so no
        ' debit entry is posted.
        Double.TryParse(fAmt.Text, fnamt)
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "update SaleMasterProRetu set Remark=?,NetAmt=?,RoundOff=? where SaleReturnNo=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", fAmt.Text)
            cmd.Parameters.AddWithValue("?", rOff.Text)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            If fnamt > 0 Then
                Try
                    ' The amount goes into the SQL text, and the four parameters fill voucher,
                    ' date, narration and remark in that order.
                    st = "insert into L" & [to] & " values(?,?,'Dr',?,'Sale Return Journal',0," & fnamt & ",?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", vno.Text)
                    cmd.Parameters.AddWithValue("?", cdat.Text)
                    cmd.Parameters.AddWithValue("?", "Sale Return No.:" & cNo.Text)
                    cmd.Parameters.AddWithValue("?", "Invoice No.:" & cNo1.Text)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                    st = "Update L" & [to] & " set Credit=" & fnamt & " where vNo=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", vno.Text)
                    ' Throw with no operand rethrows the exception caught by this handler.
                    If cmd.ExecuteNonQuery() = 0 Then Throw

                End Try
            End If
            If Val(TotProAmt.Text) > 0 Then

                ' Subtracting 0 turns the text into a number, so voucher "40" gives 41 for the
                ' promo entry.
                Dim vn As Integer = vno.Text - 0 + 1
                Try
                    [to] = LedgerId(bNam.Text)
                    st = "insert into L" & [to] & " values(" & vn & ",?,'Cr',?,'Journal',?,0,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", cdat.Text)
                    cmd.Parameters.AddWithValue("?", "Sale Return No.:" & cNo.Text & ",Return Promo.Discount")
                    cmd.Parameters.AddWithValue("?", TotProAmt.Text)
                    cmd.Parameters.AddWithValue("?", "Return Promo.Discount: Invoice No-" & cNo1.Text)
                    cmd.ExecuteNonQuery()
                    ' VoucherSave claims the next voucher number and writes it to vno. The line
                    ' after takes one off, so when 40 was the highest, 41 is stored and vno shows
                    ' 40 again.
                    Call VoucherSave()
                    vno.Text = Val(vno.Text) - 1
                Catch ex As Exception
                    ' A repeat run finds the promo row by vn and overwrites its Debit with the
                    ' current promo total.
                    st = "Update L" & [to] & " set Debit=? where vNo=" & vn
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", TotProAmt.Text)
                    If cmd.ExecuteNonQuery() = 0 Then Throw
                End Try
            End If
            MsgBox(" Successfully Ledger Saved.")


            Exit Try
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub toBan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Val reads blank or non-numeric text as 0, so missing tax amounts add nothing. Tax 9.5 and
    ''' 9.5 give "19.00".
    ''' </summary>
    Private Sub ttax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.Click
        ttax.Text = Format(Val(CGSTamt.Text) + 0 + Val(SGSTamt.Text) + 0 + Val(IGSTamt.Text), "0.00")
        Call netCalcu()
    End Sub




    Private Sub ttax_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.ClientSizeChanged

    End Sub

End Class
