' Event handlers of a sale-return form that look up an invoice, build a party-by-commodity report
' of returned pieces, fill the SalePrint table for two GST return reports, and post a sale-return
' journal line to a ledger. All of them share the form's connection cn and its scratch fields st,
' adp, cmd and r, so each handler rebuilds its command before use. The handlers that open cn close
' it again in Finally, which also runs on every Exit Sub inside Try. The date range in dp1 and dp2
' is passed as positional OleDb parameters and converted by cdate in the SQL, so the AddWithValue
' calls must follow the order of the ? marks. The two GST report handlers set stPrint and Type
' before showing RepotPRINT.
Imports System.Data.OleDb
Imports System.Math
Partial Public Class SaleOtherReturn

    ''' <summary>
    ''' Loads an invoice's header fields and item rows from SaleMaster and SaleItem. cn is not
    ''' opened here, because Fill opens a closed connection itself and closes it afterwards.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Try
            If cNo.Text = "" Then
                MsgBox(" Empty Invoice.") : Exit Sub
            End If

            ' Val takes the leading number of cNo1, so '12A' queries invoice 12, and text with no
            ' leading digits queries invoice 0.
            st = "select  * from SaleMaster where Invoice=" & Val(cNo1.Text) & ""
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox(" Invalid Invoice Code.") : Exit Sub
            End If

            ' Header fields are read by column position, so they depend on the column order of
            ' SaleMaster, and only the first matching row is used.
            cdat1.Text = ds.Tables("cha").Rows(0).Item(1).ToString
            bNam.Text = ds.Tables("cha").Rows(0).Item(2).ToString
            bAdd.Text = ds.Tables("cha").Rows(0).Item(3).ToString
            tno.Text = ds.Tables("cha").Rows(0).Item(8).ToString
            dNam.Text = ds.Tables("cha").Rows(0).Item(9).ToString
            dMob.Text = ds.Tables("cha").Rows(0).Item(10).ToString
            rOff.Text = 0
            fAmt.Text = 0
            lna.Text = ds.Tables("cha").Rows(0).Item(19).ToString
            crem.Text = ds.Tables("cha").Rows(0).Item(20).ToString

            st = "select  * from SaleItem where Invoice=" & Val(cNo1.Text) & ""
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            ' co shows the number of item rows that Fill returned.
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            dg1.Columns.Item(1).Width = 200
            TotProAmt.Text = 0

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Builds a cross-tab in SalePartyReport with one row per buyer who has returns between dp1 and
    ''' dp2, one numeric column per returned commodity and a TotalPC column, then shows it in dg1
    ''' with a totals row.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Tamt.Text = 0
        ds1 = New DataSet
        ' Binding an empty DataSet clears dg1 before the table it showed is dropped.
        dg1.DataSource = ds1
        If cn.State = ConnectionState.Closed Then cn.Open()
        Try
            ' The report table is rebuilt on every run, and the drop error when the table does not
            ' yet exist is swallowed.
            st = "drop table SalePartyReport"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            Dim s As String = ""
            Dim r As Integer
            s = "CREATE TABLE SalePartyReport(Buyer text"
            st = "select Commodity,ProductCode from commo where Commodity in(select Commodity from SaleItemProRetu  where SaleReturnNo in( select SaleReturnNo from SaleMasterProRetu where cdate(Return_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "'))) order by 2"
            ' Only commodities with at least one return line in the range get a column, and blank
            ' commodity names are left out.
            st = "select distinct Commodity from SaleItemProRetu  where Commodity<>'' and  SaleReturnNo in( select SaleReturnNo from SaleMasterProRetu where cdate(Return_Date) between cdate(?) and cdate(?)) order by 1"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' Exit Sub here still runs Finally, so cn is closed.
            If r = 0 Then
                MsgBox("No Return-Sale Present.") : Exit Sub
            End If
            For i = 0 To r - 1
                Dim CommoId As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                Dim comCode As String = ""
                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", CommoId)
                Dim dsc As New DataSet
                Dim rc As Integer = adp.Fill(dsc, "cha")
                If rc <> 0 Then
                    ' The column name is the value at index 9 of the matching Commo row, not the
                    ' commodity name. If Commo has no row or an empty code, the commodity name is used.
                    comCode = dsc.Tables("cha").Rows(0).Item(9).ToString
                End If
                If comCode = "" Then comCode = CommoId
                ' Each column defaults to 0 so that the later col = col + pc updates start from
                ' zero. With commodities A and B the statement becomes CREATE TABLE
                ' SalePartyReport(Buyer text, A NUMBER Default 0, B NUMBER Default 0,TotalPC
                ' Number).
                s = s & ", " & comCode & " NUMBER Default 0"
            Next
            s = s & ",TotalPC Number)"
            cmd = New OleDb.OleDbCommand(s, cn)
            r = cmd.ExecuteNonQuery()

            ' Buyers are taken with the same date filter, so every buyer row has at least one
            ' return in the range.
            st = "INSERT INTO SalePartyReport(Buyer) select distinct Buyer from SaleMasterProRetu  where cdate(Return_Date) between cdate(?) and cdate(?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            st = "select Buyer from SalePartyReport"
            adp = New OleDbDataAdapter(st, cn)
            Dim dsp As New DataSet
            Dim rp As Integer = adp.Fill(dsp, "cha")
            For k = 0 To rp - 1
                Dim partyName As String = dsp.Tables("cha").Rows(k).Item(0).ToString
                ' Buyer comes first and then all SaleItemProRetu columns, so index 2 below is the
                ' item table's second column and index 6 is its sixth.
                st = "select Buyer,ii.* from SaleItemProRetu ii,SaleMasterProRetu mm where Buyer=? and cdate(Return_Date) between cdate(?) and cdate(?) AND mm.SaleReturnNo=ii.SaleReturnNo"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", partyName)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                Dim partyTotalPc As Double = 0
                For i = 0 To r - 1
                    Try
                        Dim pName As String = ds1.Tables("cha").Rows(i).Item(0).ToString
                        Dim CommoId As String = ds1.Tables("cha").Rows(i).Item(2).ToString
                        ' The PC text is converted to Long, so a fractional count is rounded to a
                        ' whole number and blank text throws. The catch below reports it, and that
                        ' line adds nothing to the buyer's total.
                        Dim Tpc As Long = ds1.Tables("cha").Rows(i).Item(6).ToString
                        Dim pc As Double = Tpc
                        partyTotalPc = partyTotalPc + pc

                        Dim comCode As String = CommoId
                        st = "select * from Commo where Commodity=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", CommoId)
                        Dim dsc As New DataSet
                        Dim rc As Integer = adp.Fill(dsc, "cha")
                        If rc <> 0 Then
                            comCode = dsc.Tables("cha").Rows(0).Item(9).ToString
                        End If
                        ' This repeats the column-naming rule used when the table was created, so
                        ' the update hits the column made for this commodity.
                        If comCode = "" Then comCode = CommoId
                        st = "update  SalePartyReport  set " & comCode & "=" & pc & " where Buyer='" & pName & "'"
                        ' Adding to the column sums several lines of the same commodity for one
                        ' buyer, so lines of 3 and 2 pieces leave 5.
                        st = "update  SalePartyReport  set " & comCode & "=" & comCode & "+" & pc & " where Buyer=?"
                        cmd = New OleDb.OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", pName)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ' A failing line is reported with its SQL, and the loop goes on with the
                        ' next line.
                        MsgBox(st & ex.ToString)
                    End Try
                Next
                ' TotalPC is written once per buyer after all its lines, from the running sum of
                ' the converted pieces.
                st = "update  SalePartyReport  set TotalPC=" & partyTotalPc & " where Buyer=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", partyName)
                cmd.ExecuteNonQuery()
            Next

            st = "select * from SalePartyReport order by Buyer"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            Dim row As Integer
            row = adp.Fill(dsDepo, "cha")
            co.Text = row
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            dg1.Columns.Item(0).Width = 200
            ' Columns from index 5 on are widened, while columns 1 to 4 keep their default width.
            For i = 5 To dg1.ColumnCount - 1
                dg1.Columns.Item(i).Width = 170
            Next

            dsDepo.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' The grid's own new-row line is last, so the appended totals row is second from last.
            Dim cnt As Integer = dg1.Rows.Count - 2
            Dim row1 As DataGridViewRow = dg1.Rows(cnt)

            Dim stot As Double = 0
            Dim pamt As Double = 0

            row1.Cells(0).Value = "  TOTAL ="

            row1.DefaultCellStyle.BackColor = Color.Yellow
            row1.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Each column after Buyer is summed over every grid row. Cells that are blank, or
            ' whose value is Nothing and throws on ToString, add nothing, so the still-empty
            ' totals row does not count itself.
            For i = 1 To dg1.ColumnCount - 1
                stot = 0
                For j = 0 To dg1.RowCount - 1
                    Try

                        If dg1.Rows(j).Cells(i).Value.ToString <> "" Then stot = stot + Val(dg1.Rows(j).Cells(i).Value.ToString)

                    Catch ex As Exception

                    End Try


                Next
                ' Format with '0' rounds the column total to a whole number, so 12.6 shows as 13.
                row1.Cells(i).Value = Format(stot, "0")
            Next

        Catch ex As Exception
            MsgBox("" & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills SalePrint with one row per taxed sale-return line in the date range, adds each buyer's
    ''' GST number and address, shows the lines in dg2 and opens RepotPRINT.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' SalePrint is a scratch table emptied on every run, so it holds only this report's
            ' rows.
            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Return_Date is stored in the Invoice_Date column, so the date shown in the report is
            ' the return date.
            st = "insert into SalePrint(Invoice, Invoice_Date, Buyer, Commodity, HSN, PC, Amount, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax) select Invoice, Return_Date, Buyer, Commodity, HSN, PC, Amount, D_BASIC, CGSTRate, CGSTAmt, SGSTRate, SGSTAmt, IGSTRate, IGSTAmt, TotalTax  from SaleItemProRetu ii,SaleMasterProRetu mm where cdate(Return_Date) between cdate(?) and cdate(?) AND  mm.SaleReturnNo=ii.SaleReturnNo"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            st = "update SalePrint  set Remark=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & "  To  " & dp2.Text)
            cmd.ExecuteNonQuery()
            ' Untaxed lines are removed after insertion, and a line with any non-zero GST amount
            ' stays.
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select * from Ledger"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim lds As New DataSet
            Dim leg As Integer = adp.Fill(lds, "cha")
            Dim upd As Integer
            ' Every Ledger row is matched by the name in column 1, copying the address from column
            ' 6 and the GST number from column 15. Buyers with no ledger row are left unset, and
            ' if two ledger rows share a name, the one read last wins.
            For z = 0 To leg - 1
                Dim Buyer As String = lds.Tables("cha").Rows(z).Item(1).ToString
                Dim Address As String = lds.Tables("cha").Rows(z).Item(6).ToString
                Dim Bgst As String = lds.Tables("cha").Rows(z).Item(15).ToString
                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", Bgst)
                cmd.Parameters.AddWithValue("?", Address)
                cmd.Parameters.AddWithValue("?", Buyer)
                upd = cmd.ExecuteNonQuery()
            Next

            Type = "BillGstOutCommRetu"
            st = "Select * from SalePrint order by cdate(Invoice_Date),Invoice"
            ' stPrint keeps the full SalePrint query. st is then replaced by the query for the
            ' on-screen grid, which formats the GST amounts to two decimals and adds their sum as
            ' TotalGST.
            stPrint = st
            st = "Select Buyer, BuyerGST, Invoice_Date as ReturnDate, Invoice, HSN, PC, Amount, D_BASIC, SGSTRate, format(SGSTAmt,'0.00') as SGST, CGSTRate, format(CGSTAmt,'0.00') as CGST, IGSTRate, format(IGSTAmt,'0.00') as IGST, format(SGSTAmt+CGSTAmt+IGSTAmt,'0.00') AS TotalGST   from SalePrint order by cdate(Invoice_Date),Invoice"

            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg2.DataSource = dsDepo
            r = adp.Fill(dsDepo, "cha")
            co2.Text = r
            dg2.DataSource = dsDepo
            dg2.DataMember = "cha"
            Dim rp As New RepotPRINT
            rp.Show()

        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills SalePrint with one summary row per invoice, return date and buyer, summing the taxable
    ''' value, each GST part and the amount after tax over taxed lines only, then opens RepotPRINT
    ''' without a grid preview.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            st = "delete from SalePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "insert into SalePrint(Invoice,D_BASIC,CGSTAmt,SGSTAmt,IGSTAmt,AmtAfterTax,Invoice_Date,Buyer) select Invoice,sum(D_BASIC),sum(CGSTAmt),sum(SGSTAmt),sum(IGSTAmt),sum(AmtAfterTax),Return_Date,Buyer from SaleItemProRetu ii,SaleMasterProRetu mm where cdate(Return_Date) between cdate(?) and cdate(?) AND mm.SaleReturnNo=ii.SaleReturnNo and ii.TotalTax<>0 group by Invoice,Return_Date,Buyer"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()

            ' Note2 pads the invoice number to five digits, so invoice 42 prints as 00042, and
            ' Note1 holds the date range text.
            st = "update SalePrint  set Note1=?,Note2=Format(Invoice,'00000')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & "  To  " & dp2.Text)
            cmd.ExecuteNonQuery()
            ' Lines with a TotalTax of 0 were already left out, so this removes groups whose
            ' summed GST parts are all zero.
            st = "delete from SalePrint where CGSTAmt=0 and SGSTAmt=0 and IGSTAmt=0"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Unlike the detailed report, only 'Sundry Debtors' ledgers supply GST numbers and
            ' addresses here.
            st = "select * from Ledger where gname='Sundry Debtors' order by ucase(Lname)"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim lds As New DataSet
            Dim leg As Integer = adp.Fill(lds, "cha")
            Dim upd As Integer
            For z = 0 To leg - 1
                Dim Buyer As String = lds.Tables("cha").Rows(z).Item(1).ToString
                Dim Address As String = lds.Tables("cha").Rows(z).Item(6).ToString
                Dim Bgst As String = lds.Tables("cha").Rows(z).Item(15).ToString
                st = "Update SalePrint set BuyerGST=?,BuyerAddress=? where  Buyer=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", Bgst)
                cmd.Parameters.AddWithValue("?", Address)
                cmd.Parameters.AddWithValue("?", Buyer)
                upd = cmd.ExecuteNonQuery()
            Next


            Type = "BillGstRetu"
            st = "Select * from SalePrint order by Invoice"
            stPrint = st

            Dim rp As New RepotPRINT
            rp.Show()

        Catch ex As Exception
            MsgBox("Already Present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Posts the sale-return total as a journal line in the per-ledger table L&lt;id&gt; of the
    ''' head named in toHead, which defaults to 'Owner A/c'.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' An empty or non-numeric amount is reported and nothing is posted.
        If Not IsNumeric(ToAmt.Text) Then
            MsgBox("Invalid Amount :" & ToAmt.Text) : Exit Sub
        End If
        Dim TotAmt As Double = ToAmt.Text
        Dim lid As Integer
        lid = 0
        If toHead.Text = "" Then
            toHead.Text = "Owner A/c"
        End If
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()

            ' A zero or negative amount posts nothing, yet the success message below still
            ' appears.
            If TotAmt > 0 Then
                ' A LedgerId result of 0 is treated as an unknown ledger, and Exit Sub still
                ' closes cn through Finally.
                lid = LedgerId(toHead.Text)
                If lid = 0 Then
                    MsgBox("Invalid Ledger :" & toHead.Text) : Exit Sub
                End If
                Try
                    ' The insert lists no column names, so its eight values must follow the column
                    ' order of the L table: voucher number, date, 'Cr', the return number text,
                    ' the journal label, the amount, 0 and the invoice text. The ? marks are
                    ' filled in that same order.
                    st = "insert into L" & lid & " values(" & Val(vno.Text) & ",?,'Cr',?,'Sale Return Journal'," & TotAmt & ",0,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", cdat.Text)
                    cmd.Parameters.AddWithValue("?", "Sale Return No.:" & cNo.Text)
                    cmd.Parameters.AddWithValue("?", "Invoice No.:" & cNo1.Text)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                    ' If the insert fails, the row already stored under this voucher number gets
                    ' its Debit set to the amount instead; with no such row the insert error is raised.
                    st = "Update L" & lid & " set Debit=" & TotAmt & " where vNo=" & Val(vno.Text) & ""
                    cmd = New OleDbCommand(st, cn)
                    If cmd.ExecuteNonQuery() = 0 Then Throw
                End Try
            End If

            MsgBox(" Successfully Ledger Saved.")

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class
