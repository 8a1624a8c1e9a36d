Imports System.Data.OleDb
Imports VelvoZo.Module1
Imports CrystalDecisions.CrystalReports.Engine
Imports VelvoZo.ExcelTransfer

Partial Public Class SaleOthersAttaGST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes the product's current stock across all dates and writes pieces to Spc and crates to
    ''' Scrt. Any exception shows its full text, and the two boxes keep their previous values.
    ''' </summary>
    Sub ProductStock(ByVal com As String)
        Try
            Dim bs As Integer
            Dim bt As Integer
            Dim rc As Integer
            Dim tc As Integer
            Dim sp As Integer = 0
            Dim ba As Integer = 0
            Dim bz As Integer = 0
            Dim ps As Integer = 0
            Dim pr As Integer = 0
            Dim retuCrate As Integer = 0
            Dim ss As Integer = 0
            Dim sr As Integer = 0
            Dim sc As Integer = 0

            ' Commo column 2 is the starting piece count (sp) and column 11 is pieces per crate
            ' (ba). When no Commo row matches, ba stays 0, so every crate figure below falls into
            ' its Catch and becomes 0.
            st = "select * from Commo where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", com)
            ds1 = New DataSet
            rc = adp.Fill(ds1, "cha")
            If rc <> 0 Then
                sp = ds1.Tables("cha").Rows(0).Item(2).ToString
                Try
                    ba = ds1.Tables("cha").Rows(0).Item(11).ToString
                    ' Integer "/" returns a Double, so ba = 0 gives Infinity or NaN rather than a
                    ' divide error. Storing that in an Integer overflows and the Catch sets 0.
                    ' Other results round to even: 100/12 = 8.33 gives 8, and 30/12 = 2.5 gives 2.
                    bz = sp / ba
                Catch ex As Exception
                    bz = 0
                End Try
            End If

            'stock Production Item-kg (material in)
            st = "select sum(Pcs), sum(Qty) from Production where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", com)
            ds1 = New DataSet
            tc = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                ps = ds1.Tables("cha").Rows(0).Item(0).ToString
                Try
                    ' Production crates come from dividing pieces, not from any stored crate
                    ' count: 500/12 = 41.67 gives 42.
                    pr = ps / ba
                Catch ex As Exception
                    pr = 0
                End Try
            End If

            'stock Product Item Sold return-kg (material in)
            st = "select sum(PC) from SaleItemProRetu where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", com)
            ds1 = New DataSet
            bs = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                sr = ds1.Tables("cha").Rows(0).Item(0).ToString
                Try
                    retuCrate = sr / ba
                Catch ex As Exception
                    retuCrate = 0
                End Try
            End If

            'stock Sold Product Item-kg (material out)
            st = "select sum(PC), sum(Crate), sum(Box) from SaleItem where Commodity=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", com)
            ds1 = New DataSet
            bt = adp.Fill(ds1, "cha")
            If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                ss = ds1.Tables("cha").Rows(0).Item(0).ToString
                sc = ds1.Tables("cha").Rows(0).Item(1).ToString
            End If
            ' For a name containing PANEER, the PanCutItem piece total replaces the sale pieces ss
            ' that are subtracted, and sc is re-derived by division instead of taken from the
            ' Crate column. This happens only when that sum is not NULL.
            If com.Contains("PANEER") = True Then
                st = "select sum(Pcs), sum(Qty) from PanCutItem where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", com)
                ds1 = New DataSet
                Dim pcnt As Integer = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ss = ds1.Tables("cha").Rows(0).Item(0).ToString
                    Try
                        sc = ss / ba
                    Catch ex As Exception
                        sc = 0
                    End Try
                End If
            End If


            ' Example with ba = 12: pieces 100 + 500 + 20 − 410 = 210. Crates 8 + 42 + 2 − 34 =
            ' 18, because each part was rounded separately.
            Dim balpc As Integer = sp + ps + sr - ss
            Dim balcrt As Integer = bz + pr + retuCrate - sc
            Spc.Text = balpc
            Scrt.Text = balcrt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the day-by-day ledger of table stock&lt;chh&gt; into stock&lt;chh&gt;Temp, from the
    ''' first stored date up to today, and leaves the last closing in balQty. The table name is
    ''' built from chh, so chh must form a valid table name.
    ''' </summary>
    Sub stockComm(ByVal chh As String)
        Try
            Dim bn As String
            Dim bo As String
            Dim ri As Integer
            Dim ds As New DataSet
            Dim dsp As String
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If

                ' The delete clears earlier output. If it throws, the Temp table is assumed absent
                ' and is created with eight columns matching the insert below.
                Try
                    st = "delete from stock" & chh & "Temp"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    st = "CREATE TABLE stock" & chh & "Temp (SDate text,Opening number,Production number,Total number,Delivered number,Closing number,Remark Text,Period Text)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End Try

                ' A blank startDat reads the whole history; otherwise only rows dated on or after
                ' startDat are read. The first row returned becomes day 0.
                If startDat = "" Then
                    st = "select * from stock" & chh & " order by cdate(SDate)"
                Else
                    st = "select * from stock" & chh & " where cdate(SDate)>=cdate('" & startDat & "')  order by cdate(SDate)"
                End If
                adp = New OleDbDataAdapter(st, cn)
                ds = New DataSet
                r = adp.Fill(ds, "cha")
                ' With no rows there is no starting balance, so the method stops. The outer
                ' Finally still closes the connection after either Exit Sub.
                If r = 0 Then
                    MsgBox("" & chh & " has not been set with Opening Balance. At first Set Opening Balance.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("" & chh & "  has not been set with Opening Balance. At first Set Opening Balance.")
                Exit Sub
            End Try

            Dim current_Date As String = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")


            Dim st_Date As Date = ds.Tables("cha").Rows(0).Item(0).ToString
            Dim present_Date As Date = current_Date
            ' The count includes both ends: a first row dated three days ago gives DateDiff 3,
            ' plus 1, which is 4 days.
            Dim total_days As Integer = DateDiff(DateInterval.Day, st_Date, present_Date) + 1

            ' VB array bounds are inclusive, so this holds total_days + 1 entries. Only indices 0
            ' to total_days − 1 are filled and inserted.
            Dim stock_s(total_days) As comm
            stock_s(0).sdat = ds.Tables("cha").Rows(0).Item(0).ToString
            ' Only the first row's opening (column 1) is used. Every later day's opening is the
            ' previous day's closing, so openings stored on later rows are ignored.
            stock_s(0).open = ds.Tables("cha").Rows(0).Item(1).ToString
            stock_s(0).rece = ds.Tables("cha").Rows(0).Item(2).ToString
            stock_s(0).tota = stock_s(0).open + stock_s(0).rece
            stock_s(0).deli = ds.Tables("cha").Rows(0).Item(3).ToString
            stock_s(0).clos = stock_s(0).tota - stock_s(0).deli

            p = 1
            ri = r
            ' When the first row is dated today, total_days is 1 and this loop does not run. Only
            ' day 0 is written.
            For i As Integer = 1 To total_days - 1

                Dim new_date As String = st_Date.AddDays(i).ToString("dd-MM-yyyy")

                ' p points at the next unconsumed stored row. Once the rows run out, dsp is set to
                ' the generated date with zero figures, so that day matches with nothing received
                ' or delivered.
                If (p < ri) Then
                    dsp = ds.Tables("cha").Rows(p).Item(0).ToString
                    bo = ds.Tables("cha").Rows(p).Item(2).ToString
                    bn = ds.Tables("cha").Rows(p).Item(3).ToString  'deli
                Else
                    dsp = new_date
                    bo = 0
                    bn = 0
                End If

                stock_s(i).sdat = new_date
                stock_s(i).open = stock_s(i - 1).clos

                ' A stored row applies only when its SDate text exactly equals the generated
                ' "dd-MM-yyyy" string, so stored dates must use that format. p moves on only on a
                ' match, which makes rows apply in order, one day each.
                If new_date = dsp Then
                    stock_s(i).rece = bo
                    stock_s(i).tota = stock_s(i).open + stock_s(i).rece
                    stock_s(i).deli = bn

                    stock_s(i).clos = stock_s(i).tota - stock_s(i).deli
                    p = p + 1

                Else

                    stock_s(i).rece = 0
                    stock_s(i).tota = stock_s(i).open + stock_s(i).rece
                    stock_s(i).deli = 0
                    stock_s(i).clos = stock_s(i).tota - stock_s(i).deli
                End If
            Next

            For k As Integer = 0 To total_days - 1
                ' Each day becomes one Temp row with blank Remark and Period. Because balQty is
                ' overwritten on every pass, it ends holding the last day's closing.
                st = "insert into stock" & chh & "Temp values('" & stock_s(k).sdat & "'," & stock_s(k).open & "," & stock_s(k).rece & "," & stock_s(k).tota & "," & stock_s(k).deli & "," & stock_s(k).clos & ",'','')"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                balQty = stock_s(k).clos
            Next

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ob As New SetOpeningProduct
        ob.Show()
    End Sub

    ''' <summary>
    ''' Shows how many grid cells are selected. When not every cell is selected, it also lists each
    ''' selected value with their sum in a Sum_Display window.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim cnt As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If cnt > 0 Then
            Dim detail As String = "No of cells selected=" & cnt
            MessageBox.Show(detail)
            If dg1.AreAllCellsSelected(True) = True Then
                MessageBox.Show("All cells are selected." & cnt, "Selected Cells")
            Else
                Try
                    Dim sbDetails As System.Text.StringBuilder = New System.Text.StringBuilder()
                    Dim totalSelectedAmount As Double = 0
                    For i As Integer = 0 To cnt - 1
                        sbDetails.Append("Item " & i + 1 & " : " & dg1.SelectedCells(i).Value.ToString)
                        ' Adding the cell's text to a Double makes VB convert it to a number. A
                        ' blank, null or non-numeric cell throws, and the Catch shows "Invalid
                        ' Data.".
                        totalSelectedAmount = totalSelectedAmount + 0 + dg1.SelectedCells(i).Value.ToString
                        sbDetails.Append(Environment.NewLine)
                    Next
                    ' Format rounds to five decimals, and assigning the string back to a Double
                    ' keeps that rounding: 1.234567 becomes 1.23457.
                    totalSelectedAmount = Format(totalSelectedAmount, "0.00000")
                    sbDetails.Append("Total:(" & cnt & ") = " & totalSelectedAmount)
                    Dim ssm As New Sum_Display
                    ssm.t1.Text = sbDetails.ToString
                    ssm.Text = "Selected Cells Values."
                    ssm.Show()
                    ssm.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns 1 when any Ledger row has this exact Lname, otherwise 0. On 0 it also clears bAdd.
    ''' It reuses the form's shared adp and ds1.
    ''' </summary>
    Function LedgerPresent(ByVal lna As String) As Integer
        st = "select * from Ledger where Lname=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", lna)
        ds1 = New DataSet
        Dim cnt As Integer = adp.Fill(ds1, "cha")
        If cnt = 0 Then
            bAdd.Text = ""
            Return 0
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Saves the invoice header. The steps run in this order: required fields, ledger exists, date
    ''' check, party group, unpaid-sale check for Sundry Debtors, dueCalc, credit limit,
    ''' VoucherSave, then the SaleMaster insert. Failing any step exits before anything is inserted.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click, SAVE.Click
        If bNam.Text = "" Or cNo.Text = "" Then
            MsgBox(" Empty Buyer Name/Invoice.")
            Exit Sub
        End If
        Dim lp As Integer = LedgerPresent(bNam.Text)
        If lp = 0 Then
            MsgBox("Party is New One. At first Create its Ledger.")
            Exit Sub
        End If

        ' The invoice date is packed as yyyymmdd digits, so plain numeric comparison orders dates.
        ' A date at or past the higher threshold shows a message and ends the whole process; at or
        ' past the lower one it only warns.
        Dim vch As Long = Format(CDate(cdat.Text).Year, "0000") & Format(CDate(cdat.Text).Month, "00") & Format(CDate(cdat.Text).Day, "00")

        If vch >= 20260401 Then
            Dim oj As New Developer
            oj.mes.Text = "Software Has Been Expired. Renew Immediately."
            oj.ShowDialog()
            Environment.Exit(0)
        ElseIf vch >= 20260301 Then
            Dim ojj As New Developer
            ojj.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
            ojj.ShowDialog()
        End If

        'validate party
        st = "select * from Ledger where Lname=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        Dim dsl As New DataSet
        Dim lr As Integer = adp.Fill(dsl, "cha")
        If lr = 0 Then
            MsgBox(" Invalid Party Data.")
            bAdd.Text = ""
            Exit Sub
        End If
        ' Ledger column 2 holds the party's group. Only "Sundry Debtors" parties get the
        ' unpaid-sale check and the credit-limit check below; the empty Then branches skip them
        ' for every other group.
        Dim lc As String = dsl.Tables("cha").Rows(0).Item(2).ToString

        If lc <> "Sundry Debtors" Then
        Else

            Dim current_Date As String = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
            Dim new_Date As Date = current_Date
            ' This is one day before today. Only invoices dated on or before it are considered, so
            ' today's invoices never trigger the check.
            Dim befor4day As Date = new_Date.AddDays(-1)
            'restrict saving while an earlier day's sale is unpaid
            st = "select * from SaleMaster where cdate(Invoice_Date)<=cdate('" & befor4day & "')  and Buyer=? order by cdate(Invoice_Date)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            Dim ds1 As New DataSet
            Dim rcount As Integer = adp.Fill(ds1, "cha")
            If rcount <> 0 Then
                ' Rows are ordered by date, so the last row gives the buyer's most recent earlier
                ' invoice date (dat). Every sale on that date is then summed into amths.
                Dim dat As String = ds1.Tables("cha").Rows(rcount - 1).Item(1).ToString
                Dim amths As Double = 0
                st = "select sum(NetAmt) from SaleMaster where cdate(Invoice_Date)=cdate('" & dat & "')  and Buyer=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
                Dim ds3 As New DataSet
                Dim da As Integer = adp.Fill(ds3, "cha")
                If ds3.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    amths = ds3.Tables("cha").Rows(0).Item(0).ToString
                    Dim ob As Integer = LedgerId(bNam.Text)
                    Dim ds2 As New DataSet
                    ' The party's own ledger table is named L plus its ledger id. Column 6 is
                    ' summed over entries dated after dat, giving what was received since that
                    ' sale day.
                    st = "SELECT * from L" & ob & " where cdate(vDate)> cdate('" & dat & "')"
                    adp = New OleDbDataAdapter(st, cn)
                    r = adp.Fill(ds2, "INV")
                    Dim saleamt As Double = 0
                    Dim recvamt As Double = 0
                    For q As Integer = 0 To r - 1
                        saleamt = saleamt + Val(ds2.Tables("INV").Rows(q).Item(5).ToString)
                        recvamt = recvamt + Val(ds2.Tables("INV").Rows(q).Item(6).ToString)
                    Next
                    Dim ibcRecva As Double = recvamt
                    st = "SELECT * from L" & ob
                    adp = New OleDbDataAdapter(st, cn)
                    ds2 = New DataSet
                    r = adp.Fill(ds2, "INV")
                    saleamt = 0
                    recvamt = 0
                    For q As Integer = 0 To r - 1
                        saleamt = saleamt + Val(ds2.Tables("INV").Rows(q).Item(5).ToString)
                        recvamt = recvamt + Val(ds2.Tables("INV").Rows(q).Item(6).ToString)
                    Next

                    ' Example: that day's sales were 5000, 3000 has been received since, and the
                    ' whole ledger (column 5 minus column 6) is 8000. The balance is positive and
                    ' 3000 < 5000, so a password is asked. A result of 0 clears the party fields
                    ' and aborts.
                    If saleamt - recvamt > 0 Then
                        If ibcRecva < amths Then
                            MsgBox("1-Days Before, Sale-Amount=" & amths & "," & Environment.NewLine & " Received-Amount=" & ibcRecva & " for the Sale-Amount.")
                            Dim verifi As Integer = verifyPass()
                            If verifi = 0 Then
                                bNam.Text = ""
                                bAdd.Text = ""
                                rou.Text = ""
                                MsgBox("Immediately Pay the Sale-Amount=" & amths)
                                MsgBox("Failure Save.")
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Invoked as if clicked, before the credit-limit test reads climit and dAmt. Val turns
        ' blank text into 0, so a blank limit fails against any positive due amount unless the
        ' buyer is "BDL CASH SALE".
        dueCalc_Click(sender, e)
        If lc <> "Sundry Debtors" Then
        Else
            If Val(climit.Text) < Val(dAmt.Text) And bNam.Text <> "BDL CASH SALE" Then
                MsgBox("Credit-Limit Exceeded for the Party.")
                Exit Sub
            End If
        End If

        Try
            Call VoucherSave()
            ' The shared r, as left after VoucherSave, must be non-zero for the master row to be
            ' written.
            If r = 0 Then Exit Sub
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If

            st = "INSERT INTO SaleMaster VALUES(" & cNo.Text & ",'" & cdat.Text & "','" & bNam.Text.Trim() & "','" & bAdd.Text.Trim() & "','" & state.Text.Trim() & "','" & code.Text & "','" & gstNo.Text & "','" & bMob.Text & "','" & tno.Text & "','" & dNam.Text & "','" & dMob.Text & "','no','" & rou.Text & "',0,0,'',''," & vno.Text & ",'" & excrt.Text & "','" & lna.Text & "','" & crem.Text & "',0)"

            ' OleDb binds "?" by position, not name, so the 20 AddWithValue calls below must stay
            ' in placeholder order. The fixed literals ('no', zeros, blanks, 'n') fill the other
            ' columns, and the column order must match SaleMaster's layout exactly.
            st = "INSERT INTO SaleMaster VALUES(?,?,?,?,?,?,?,?,?,?,?,'no',?,0,0,'','',?,?,?,?,0,?,?,'',?,?,'0','0','0','0','n')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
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
            cmd.Parameters.AddWithValue("?", rou.Text)
            cmd.Parameters.AddWithValue("?", vno.Text)
            cmd.Parameters.AddWithValue("?", "" & uuid)
            cmd.Parameters.AddWithValue("?", lna.Text)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", excrt.Text)
            cmd.Parameters.AddWithValue("?", "" & Now.Date)
            cmd.Parameters.AddWithValue("?", dCrt.Text)
            cmd.Parameters.AddWithValue("?", dAmt.Text)
            cmd.ExecuteNonQuery()
            ' After a successful insert, the save and due buttons are hidden and pur_gb1 is shown,
            ' so this header cannot be saved a second time from the same screen.
            pur_gb1.Visible = True
            saveMaster.Visible = False
            dueCalc.Visible = False
            MsgBox(" Successfully Save Master.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class
