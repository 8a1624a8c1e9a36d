' Builds sale reports for the date range typed in dp1 and dp2 and shows them in the dg1 grid. One
' report pivots sales into a scratch table, SalePartyReport, with a row per buyer and a numeric
' column per commodity. The others list invoices or item lines filtered by buyer, commodity or
' vehicle, and a double click on a row opens that invoice's form. All handlers share the
' connection cn and the reused variables st, adp and cmd. OleDb binds each ? by the order its
' parameter is added, and several reports append a yellow TOTAL row whose cells are column sums
' worked out with Val.
Imports System.Data.OleDb

Partial Public Class DashBoardSelect
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds SalePartyReport from scratch and then displays it. It creates one column per
    ''' commodity sold in the range, inserts one row per buyer, adds each sale line's piece counts
    ''' into the buyer's commodity column and into TotalPC, and ends with a totals row.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Tamt.Text = 0
        ds1 = New DataSet
        dg1.DataSource = ds1
        ' State 0 is Closed. This handler runs commands directly, so it opens the connection
        ' itself. The Finally closes it on every path, including the Exit Sub when there are no
        ' sales.
        If cn.State = 0 Then cn.Open()
        ' Removes the previous run's table so CREATE TABLE can succeed. On the first run the table
        ' is absent and the error is ignored.
        Try
            st = "drop table SalePartyReport"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            Dim sa, t, t1, m, Fi, Fi1, mP As String, i, ii, k, cFound, fFound As Integer, TOTALpc As Double
            Dim spPC, FreePC, samplePC, DisputePC, FreightPC As Long, SumPC As Double
            Dim ds, dsCh, dsF As DataSet, j, JJ As Integer
            sa = ""
            sa = "CREATE TABLE SalePartyReport(Buyer text"
            st = "select Commodity,ProductCode from commo where Commodity in(select Commodity from SaleItem  where Invoice in( select Invoice from SaleMaster where cdate(Invoice_Date) between cdate(?) and cdate(?))) order by 2"
            ' Each distinct, non-empty commodity with a sale in the range becomes exactly one
            ' column of the new table.
            st = "select distinct Commodity from SaleItem  where Commodity<>'' and   Invoice in( select Invoice from SaleMaster where cdate(Invoice_Date) between cdate(?) and cdate(?)) order by 1"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds1 = New DataSet
            k = adp.Fill(ds1, "cha")
            If k = 0 Then
                MsgBox("No Sale Present.")
                Exit Sub
            End If
            For ii = 0 To k - 1
                mP = ds1.Tables("cha").Rows(ii).Item(0).ToString
                m = ""
                st = "select * from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", mP)
                ds = New DataSet
                cFound = adp.Fill(ds, "cha")
                ' Column 9 of the first matching Commo row supplies the column name.
                If cFound <> 0 Then m = ds.Tables("cha").Rows(0).Item(9).ToString
                ' Without a code, the column is named after the commodity, as the updates below do.
                If m = "" Then m = mP
                ' Default 0 lets the later updates add to a column without first setting it. Two
                ' commodities that give the same name make CREATE TABLE fail, and the outer
                ' handler reports it.
                sa = sa & ", " & m & " NUMBER Default 0"
            Next ii
            sa = sa & ",TotalPC Number)"

            cmd = New OleDbCommand(sa, cn)
            k = cmd.ExecuteNonQuery
            ' One row per distinct buyer with an invoice in the range. All commodity columns start
            ' at 0 and TotalPC starts empty.
            st = "INSERT INTO SalePartyReport(Buyer) select distinct Buyer from SaleMaster  where cdate(Invoice_Date) between cdate(?) and cdate(?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text)
            cmd.Parameters.AddWithValue("?", dp2.Text)
            cmd.ExecuteNonQuery()
            st = "select Buyer from SalePartyReport"
            adp = New OleDbDataAdapter(st, cn)
            dsCh = New DataSet
            JJ = adp.Fill(dsCh, "cha")
            For j = 0 To JJ - 1
                t1 = dsCh.Tables("cha").Rows(j).Item(0).ToString
                ' Buyer at index 0 shifts SaleItem's columns by one. Item(2) is therefore
                ' SaleItem's second column, which is looked up as a commodity, and 6, 20, 21, 22
                ' and 24 are SaleItem's own indexes plus one.
                st = "select Buyer,ii.* from SaleItem ii,SaleMaster mm where Buyer=? and cdate(Invoice_Date) between cdate(?) and cdate(?) AND mm.Invoice=ii.Invoice"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", t1)
                adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                ds1 = New DataSet
                k = adp.Fill(ds1, "cha")
                TOTALpc = 0
                For i = 0 To k - 1
                    Try
                        t = ds1.Tables("cha").Rows(i).Item(0).ToString
                        Fi = ds1.Tables("cha").Rows(i).Item(2).ToString
                        ' Each text value is converted to Long implicitly. A value that won't
                        ' convert raises before the sum, so that line adds nothing to the column
                        ' or to TOTALpc. The catch then shows st, which still holds the previous
                        ' statement, and the loop moves on.
                        spPC = ds1.Tables("cha").Rows(i).Item(6).ToString
                        FreePC = ds1.Tables("cha").Rows(i).Item(20).ToString
                        samplePC = ds1.Tables("cha").Rows(i).Item(21).ToString
                        DisputePC = ds1.Tables("cha").Rows(i).Item(22).ToString
                        FreightPC = ds1.Tables("cha").Rows(i).Item(24).ToString
                        ' For example, 10 sold, 2 free, 1 sample and no dispute or freight pieces
                        ' make 13, added both to the commodity column and to the buyer's TOTALpc.
                        SumPC = spPC + FreePC + samplePC + DisputePC + FreightPC
                        TOTALpc = TOTALpc + SumPC


                        Fi1 = Fi
                        st = "select * from Commo where Commodity=?"
                        adp = New OleDbDataAdapter(st, cn)
                        adp.SelectCommand.Parameters.AddWithValue("?", Fi)
                        dsF = New DataSet
                        fFound = adp.Fill(dsF, "cha")
                        ' A commodity with no Commo row or an empty code uses its own name as the column name.
                        If fFound <> 0 Then Fi1 = dsF.Tables("cha").Rows(0).Item(9).ToString
                        If Fi1 = "" Then Fi1 = Fi
                        st = "update  SalePartyReport  set " & Fi1 & "=" & SumPC & " where Buyer=?"
                        ' Adds to the current value instead of overwriting it, because one buyer
                        ' can have several lines of the same commodity. Lines of 13 and 5 leave
                        ' 18.
                        st = "update  SalePartyReport  set " & Fi1 & "=" & Fi1 & "+" & SumPC & " where Buyer=?"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("?", t)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(st & ex.ToString)
                    End Try
                Next i
                ' Written once per buyer after all lines, even when the total stays 0.
                st = "update  SalePartyReport  set TotalPC=" & TOTALpc & " where Buyer=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", t1)
                cmd.ExecuteNonQuery()


            Next j
            st = "select * from SalePartyReport order by Buyer"
            adp = New OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            Dim rc, r, ci As Integer

            r = adp.Fill(dsDepo, "cha")
            co.Text = r
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            ' Column 0 holds the buyer name. Columns 1 to 4 keep their default width, and every
            ' column from index 5 on is widened.
            dg1.Columns(0).Width = 200
            For ci = 5 To dg1.ColumnCount - 1
                dg1.Columns(ci).Width = 170
            Next
            ' An added row becomes the totals row. When it is summed, its own empty cells
            ' are skipped, so it is not counted into itself.
            dsDepo.Tables("cha").Rows.Add() ' the totals' own row: Mono's grid takes no values in its new-row line
            ' The grid's last row is the new-row line, so Count - 2 is the row just added to the
            ' table.
            rc = dg1.Rows.Count - 2

            Dim rg1 As DataGridViewRow, pTAmt As Double, rnT As Integer, pp As Double
            rg1 = dg1.Rows.Item(rc)
            pp = 0
            pTAmt = 0
            rg1.Cells(0).Value = "  TOTAL ="
            rg1.DefaultCellStyle.BackColor = Color.Yellow
            rg1.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Starts at 1, so every commodity column and TotalPC is summed. Format "0" rounds to a
            ' whole number.
            For rnT = 1 To dg1.ColumnCount - 1
                pp = 0
                For j = 0 To dg1.RowCount - 1
                    Try
                        ' An empty cell, including the totals row's own, is skipped. A cell whose
                        ' Value is Nothing raises, and the empty catch skips it too. Cells of 3
                        ' and 4 give 7.
                        If dg1.Rows(j).Cells(rnT).Value.ToString <> "" Then
                            pp = pp + Val(dg1.Rows(j).Cells(rnT).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next j
                rg1.Cells(rnT).Value = Format(pp, "0")
            Next rnT


        Catch ex As Exception
            MsgBox("" & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs Sal_Click first and then opens RepotPRINT on the product-type report query.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Tamt.Text = 0
        Sal_Click(sender, e)
        ' Type, st and stPrint are assigned after Sal_Click returns, so anything Sal_Click left in
        ' st is replaced before RepotPRINT is created.
        Type = "SaleProductType"
        st = "select * from SaleProductReport order by ProductType,Commodity"
        stPrint = st
        Dim rp As New RepotPRINT
        rp.Show()
    End Sub

    ''' <summary>
    ''' Selecting a buyer does nothing by itself. Button4 reads rBuy.Text when it is clicked.
    ''' </summary>
    Private Sub rBuy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rBuy.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lists every invoice in the range, grouped by buyer, shows the grand total in Tamt, and
    ''' appends a TOTAL row.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        st = "select Invoice, Invoice_Date, Buyer, BuyerAddress, format(NetAmt,'0.00') as Amount  from SaleMaster where  cdate(Invoice_Date) between cdate(?) and cdate(?) order by Buyer,cdate(Invoice_Date),Invoice"
        Try
            Dim r As Integer, TotalAmt As Double, ds As DataSet, i, rc As Integer
            Dim rg As DataGridViewRow
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds = New DataSet : ds.Tables.Add("cha").Columns.Add("Invoice") ' as text, so it takes the TOTAL label
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            dg1.Columns(2).Width = 200
            dg1.Columns(3).Width = 300
            TotalAmt = 0
            ' Amount is text produced by format(). Adding it to a Double converts it implicitly,
            ' so a null amount raises and the outer catch reports it.
            For i = 0 To r - 1
                TotalAmt = TotalAmt + ds.Tables("cha").Rows(i).Item(4).ToString
            Next
            Tamt.Text = Format(TotalAmt, "0.00")

            ds.Tables("cha").Rows.Add()
            rc = dg1.Rows.Count - 2
            rg = dg1.Rows.Item(rc)
            Dim rTAmt As Double, rnT As Integer
            rTAmt = 0
            TotalAmt = 0
            rg.Cells(0).Value = "  TOTAL ="
            rg.DefaultCellStyle.BackColor = Color.Yellow
            rg.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Amount at index 4 is the last column, so it is the only one summed. For example,
            ' 120.50 and 79.50 give "200.00", the same figure as Tamt.
            For rnT = 4 To dg1.ColumnCount - 1
                rTAmt = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(rnT).Value.ToString <> "" Then
                            rTAmt = rTAmt + Val(dg1.Rows(p).Cells(rnT).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try

                Next p
                rg.Cells(rnT).Value = Format(rTAmt, "0.00")
            Next rnT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub dg1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the sale form for the invoice number in column 0 of the double-clicked row.
    ''' </summary>
    Private Sub dg1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            Dim invoice As String, ds1 As DataSet, G As Integer
            Dim SaleOthersFrm As SaleOthersAttaGST


            Try
                ' A header click gives -1. The last grid row is the new-row line, and both are
                ' rejected.
                If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                    MsgBox("Selection is wrong. Double click on cell")
                    Exit Sub
                End If
                ' A Nothing cell raises here and is swallowed. On a TOTAL row, "  TOTAL =" matches
                ' no invoice, so G is 0 and nothing opens.
                invoice = dg1.Rows(e.RowIndex).Cells(0).Value.ToString


                If invoice = "" Then Exit Sub
                st = "select  * from SaleMaster where Invoice=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", invoice)
                ds1 = New DataSet
                G = adp.Fill(ds1, "cha")
                If G <> 0 Then
                    SaleOthersFrm = New SaleOthersAttaGST
                    ' The invoice text is set before the handler is called and before the form is
                    ' shown.
                    SaleOthersFrm.cNo.Text = invoice
                    SaleOthersFrm.cNo_SelectedIndexChanged(sender, e)
                    SaleOthersFrm.Show()
                End If
            Catch ex As Exception

            End Try
        Finally

        End Try


    End Sub

    Private Sub frightRepo_Click(sender As Object, e As EventArgs) Handles frightRepo.Click

    End Sub

    ''' <summary>
    ''' Lists one buyer's invoices in the range. Only Tamt carries the total, and no TOTAL row is
    ''' added.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If rBuy.Text = "" Then
            MsgBox("Buyer not Selected.")
            Exit Sub
        End If
        st = "select Invoice, Invoice_Date, Buyer, BuyerAddress, format(NetAmt,'0.00') as Amount  from SaleMaster where Buyer=? and cdate(Invoice_Date) between cdate(?) and cdate(?) order by cdate(Invoice_Date),Invoice"
        Try
            Dim r As Integer, TotalAmt As Double, ds As DataSet, i As Integer
            adp = New OleDbDataAdapter(st, cn)
            ' The buyer is bound first and the two dates after it, in the order the placeholders
            ' appear in the query.
            adp.SelectCommand.Parameters.AddWithValue("?", rBuy.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds = New DataSet
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            dg1.Columns(2).Width = 200
            dg1.Columns(3).Width = 300
            TotalAmt = 0
            For i = 0 To r - 1
                TotalAmt = TotalAmt + ds.Tables("cha").Rows(i).Item(4).ToString
            Next
            Tamt.Text = Format(TotalAmt, "0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a commodity does nothing by itself. Button5 reads comm.Text when it is clicked.
    ''' </summary>
    Private Sub comm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comm.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lists the sale lines of one commodity in the range, with a TOTAL row.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If Me.comm.Text = "" Then
            MsgBox("Commodity not Selected.")
            Exit Sub
        End If
        st = "select i.Invoice, Invoice_Date, Buyer, Commodity, Crate, Box, PC, RATE, FreePC, SamplePC, DisputePC, FreightPC, AmtAfterTax  from SaleMaster m,SaleItem i where m.Invoice=i.Invoice and Commodity=? and cdate(Invoice_Date) between cdate(?) and cdate(?) order by cdate(Invoice_Date),i.Invoice"
        Try
            Dim r As Integer, TotalAmt As Double, ds As DataSet, rc As Integer
            Dim rg1 As DataGridViewRow, rgrecAMT As Double, rnT As Integer
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds = New DataSet : ds.Tables.Add("cha").Columns.Add("Invoice")
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            dg1.Columns(2).Width = 150
            dg1.Columns(3).Width = 200
            TotalAmt = 0
            ' Tamt is left at 0.00 here. The per-column totals live in the grid's TOTAL row.
            Tamt.Text = Format(TotalAmt, "0.00")

            ds.Tables("cha").Rows.Add()
            rc = dg1.Rows.Count - 2
            rg1 = dg1.Rows.Item(rc)
            rgrecAMT = 0
            rg1.Cells(0).Value = "  TOTAL ="
            rg1.DefaultCellStyle.BackColor = Color.Yellow
            rg1.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' Sums every column from Crate onward, RATE included, formatted to two decimals.
            For rnT = 4 To dg1.ColumnCount - 1
                rgrecAMT = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(rnT).Value.ToString <> "" Then
                            rgrecAMT = rgrecAMT + Val(dg1.Rows(p).Cells(rnT).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next p
                rg1.Cells(rnT).Value = Format(rgrecAMT, "0.00")
            Next rnT

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the sale lines carried by one vehicle in the range, with their total in Tamt and a
    ''' TOTAL row.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If Me.tno.Text = "" Then
            MsgBox("Vehicle not Selected.")
            Exit Sub
        End If
        st = "select Invoice, Invoice_Date, Buyer, BuyerAddress, format(NetAmt,'0.00') as Amount  from SaleMaster where Vehicle=? and cdate(Invoice_Date) between cdate(?) and cdate(?) order by cdate(Invoice_Date),Invoice"
        st = "select i.Invoice, Invoice_Date, Buyer, Commodity, Crate, Box, PC, RATE, FreePC, SamplePC, DisputePC, FreightPC, AmtAfterTax  from SaleMaster m,SaleItem i where m.Invoice=i.Invoice and Vehicle=? and cdate(Invoice_Date) between cdate(?) and cdate(?) order by cdate(Invoice_Date),i.Invoice"
        Try
            Dim r As Integer, TotalAmt As Double, ds As DataSet, i, rc As Integer
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", tno.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ds = New DataSet : ds.Tables.Add("cha").Columns.Add("Invoice")
            dg1.DataSource = ds
            r = adp.Fill(ds, "cha")
            co.Text = r
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            dg1.Columns(2).Width = 150
            dg1.Columns(3).Width = 200
            TotalAmt = 0
            For i = 0 To r - 1
                ' Index 12 is AmtAfterTax, so Tamt shows the after-tax total of the listed lines.
                TotalAmt = TotalAmt + ds.Tables("cha").Rows(i).Item(12).ToString
            Next
            Tamt.Text = Format(TotalAmt, "0.00")

            ds.Tables("cha").Rows.Add()
            rc = dg1.Rows.Count - 2
            Dim rg1 As DataGridViewRow, rgrecAMT As Double, rnT As Integer
            rg1 = dg1.Rows.Item(rc)
            rgrecAMT = 0
            rg1.Cells(0).Value = "  TOTAL ="
            rg1.DefaultCellStyle.BackColor = Color.Yellow
            rg1.DefaultCellStyle.Font = New Font("Tahoma", 9)
            ' As in Button5, every column from Crate onward is summed, RATE included.
            For rnT = 4 To dg1.ColumnCount - 1
                rgrecAMT = 0
                For p = 0 To dg1.RowCount - 1
                    Try
                        If dg1.Rows(p).Cells(rnT).Value.ToString <> "" Then
                            rgrecAMT = rgrecAMT + Val(dg1.Rows(p).Cells(rnT).Value.ToString)
                        End If
                    Catch ex As Exception
                    End Try
                Next p
                rg1.Cells(rnT).Value = Format(rgrecAMT, "0.00")
            Next rnT
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
End Class
