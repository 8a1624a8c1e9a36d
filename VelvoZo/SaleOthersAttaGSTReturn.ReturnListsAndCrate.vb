Imports System.Data.OleDb
Partial Public Class SaleOthersAttaGSTReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a print set for one return. It empties SalePrintRetu, then copies in each item row of
    ''' the return numbered in cNo, joined with its master row. If cNo is empty or not a number,
    ''' CLng throws inside the Try. The message box then shows the error, and the table is left
    ''' empty because the delete has already run.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            ' Emptying the table first keeps rows from an earlier print out of this one, so
            ' SalePrintRetu holds only the return being printed.
            st = "delete from SalePrintRetu"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' The insert names no target columns, so the select must follow SalePrintRetu's column
            ' order: all master columns first, then the listed item columns in this order.
            st = "insert into SalePrintRetu select mm.*, Buyer, BuyerAddress, Phone, RecCRATE, Commodity, PC, Rate, Amount, ReturnStatus, Action, ReturnNote " + _
                "from SaleItemRetu ii,SaleMasterRetu mm where mm.ReturnID=? AND mm.ReturnID=ii.ReturnID"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CLng(cNo.Text))
            cmd.ExecuteNonQuery()

            ' Type, stPrint and PrintFlag are assigned before CashMemo_PRINT is created and shown.
            ' stPrint carries a query over the just-filled SalePrintRetu.
            Type = "salebillRetu"
            st = "select * from SalePrintRetu"
            stPrint = st
            PrintFlag = 2
            Dim Report As New CashMemo_PRINT
            Report.Show()
        Catch ex As Exception
            MsgBox(" Database error:" + ex.ToString)
        Finally
            ' Runs on success and on failure, so the connection is closed again after every click.
            cn.Close()
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Lists the return items for all dates, each joined to its master's date, vehicle and
        ' driver. Ordering by ReturnID keeps the items of one return together. The text is passed
        ' to showItem.
        st = "select  ii.*, mm.Return_Date, mm.Vehicle, mm.DriverName  from SaleMasterRetu mm, SaleItemRetu ii where mm.ReturnID=ii.ReturnID " + _
            " order by ii.ReturnID"
        showItem(st)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Uses the same join as the full list, narrowed to returns whose Return_Date lies between
        ' the two picker texts. Both sides go through cdate, so the comparison is by date rather
        ' than by text, and BETWEEN includes both end days.
        st = "select  ii.*, mm.Return_Date, mm.Vehicle, mm.DriverName  from SaleMasterRetu mm, SaleItemRetu ii where mm.ReturnID=ii.ReturnID" + _
            " and cdate(Return_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')" + _
            "  order by ii.ReturnID"
        showItem(st)
    End Sub

    Private Sub totSeller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totSeller.Click
        ' An empty vehicle stops the click before any query is built.
        If tno.Text = "" Then
            MsgBox("Vehicle not Selected.")
            Exit Sub
        End If
        ' Single quotes in the vehicle text are doubled so they cannot end the SQL literal early.
        ' The date range is the same as in Button8.
        st = "select  ii.*, mm.Return_Date, mm.Vehicle, mm.DriverName  from SaleMasterRetu mm, SaleItemRetu ii where mm.ReturnID=ii.ReturnID" + _
            " and Vehicle='" + tno.Text.Replace("'", "''") + "' and cdate(Return_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')" + _
            "  order by ii.ReturnID"
        showItem(st)
    End Sub

    Private Sub totType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totType.Click
        ' The handler returns at once, so a click on totType does nothing.
        Exit Sub

    End Sub

    ''' <summary>
    ''' Builds a crate balance per party. For each distinct name from the buyer union, it sums the
    ''' crates sent out (invoice item crates plus extra crates) and the crates received back
    ''' (returns plus product sale returns). It adds the Ledger opening, writes one Issue_ItemTemp
    ''' row per name, then shows the grouped rows in the grid.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim ds2 As DataSet
        Dim i, j, k, retuCrate As Integer
        Dim nam As String
        ' The grid is bound to an empty set first, so it shows nothing while the totals are built
        ' or if a step fails.
        ds1 = New DataSet
        dg1.DataSource = ds1


        Try

            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            ' Clears the scratch table so that only this run's rows are grouped at the end.
            st = "delete from  Issue_ItemTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "select  ii.*, mm.Return_Date, mm.Vehicle, mm.DriverName  from SaleMasterRetu mm, SaleItemRetu ii where mm.ReturnID=ii.ReturnID" + _
            " and Buyer='" + bNam.Text + "' and cdate(Return_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')" + _
            "  order by ii.ReturnID"
            ' UNION drops duplicates, so a name found both in returns and in sales appears once,
            ' and the loop runs once per distinct buyer. If no names come back, the click ends
            ' with a message.
            st = "select Buyer from SaleItemRetu union select Buyer from SaleMaster order by 1"

            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            i = adp.Fill(ds2, "cha")
            If i = 0 Then
                MsgBox("No Stock Present for the Item.")
                Exit Sub
            End If
            Dim Opening, despatch, sales, Closing As Integer


            For j = 0 To i - 1
                nam = ds2.Tables("cha").Rows(j).Item(0).ToString

                ' The totals are reset on every pass, so a name with no matching rows gets zeros
                ' rather than the previous name's figures.
                Opening = 0
                sales = 0
                retuCrate = 0
                despatch = 0
                st = "select * from Ledger where Lname=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", nam)
                ds1 = New DataSet
                k = adp.Fill(ds1, "cha")
                ' The opening comes from column 18 of the name's first Ledger row and is converted
                ' from its text by assignment to the Integer. A name with no Ledger row keeps 0.
                If k <> 0 Then
                    Opening = ds1.Tables("cha").Rows(0).Item(18).ToString
                End If

                st = "select sum(Crate) from SaleItem where Invoice in(select Invoice from SaleMaster where Buyer=?)"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", nam)
                ds1 = New DataSet
                k = adp.Fill(ds1, "cha")
                ' SUM over no rows returns one row holding Null, whose text is empty. This check
                ' therefore leaves sales at 0 for a buyer with no invoices.
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    sales = ds1.Tables("cha").Rows(0).Item(0).ToString
                End If

                st = "select sum(ExtraCrate) from SaleMaster where Buyer=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", nam)
                ds1 = New DataSet
                adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ' Adds the extra crates recorded on the buyer's invoice masters to the item
                    ' crates. Val turns the summed text into a number.
                    sales = sales + Val(ds1.Tables("cha").Rows(0).Item(0).ToString)
                End If

                st = "select sum(RecCrate) from SaleItemRetu where Buyer=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", nam)
                ds1 = New DataSet
                k = adp.Fill(ds1, "cha")
                ' The same Null rule applies here: a buyer with no return items keeps retuCrate at
                ' 0.
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    retuCrate = ds1.Tables("cha").Rows(0).Item(0).ToString
                End If
                st = "select sum(Crate) from SaleItemProRetu where SaleReturnNo in(select SaleReturnNo from SaleMasterProRetu where Buyer=?)"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", nam)
                ds1 = New DataSet
                adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ' Crates from product sale returns are added to the ordinary returns, so both
                    ' reduce the closing figure.
                    retuCrate = retuCrate + ds1.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' Worked example: opening 10, sales 40 (35 item crates plus 5 extra) and returns
                ' 12 give a closing of 38. despatch stays 0 throughout this loop.
                Closing = Opening + sales + despatch - retuCrate

                Try
                    ' The name is passed as a parameter, while the Integer totals are appended as
                    ' text through CStr, so they need no quoting. Values follow the table's column
                    ' order because no columns are named.
                    st = "insert into Issue_ItemTemp values(0,?,'','',"
                    st = st + CStr(sales) + "," + CStr(despatch) + ",0,"
                    st = st + CStr(retuCrate) + ",0,0,0,"
                    st = st + CStr(Closing) + "," + CStr(Opening) + ",'')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", nam)
                    ' A failed insert for one name is caught and ignored here, so the remaining
                    ' names are still written.
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next

            ' Sums the scratch rows per Commodity and sorts by it. The grid shows this grouped
            ' set, and co shows the number of groups.
            st = "select Commodity, sum(NewIssueQty) as Opening, sum(PurchaseQty) as Despatch, sum(IssueQty) as Return, sum(BalanceQty) as Balance from Issue_ItemTemp " + _
                " group by Commodity order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            i = adp.Fill(ds2, "cha")


            If i = 0 Then
                MsgBox("No Data Present for the Product.")
                Exit Sub
            End If
            dg1.DataSource = ds2
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 300
            co.Text = CStr(i)
        Catch ex As Exception
            ' Any failure in the run shows this message with the exception text. The Finally block
            ' then closes the connection and restores the default cursor.
            MsgBox("Opening Balance not set." + ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub rat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles amt.Click, rat.Leave
        Try
            ' The amount is pc times rat; for example 12 and 35 give 420. If either text is not a
            ' number, the multiply throws and the amount keeps its old value. This runs when rat
            ' loses focus or amt is clicked.
            amt.Text = pc.Text * rat.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub rat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rat.TextChanged

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If bNam.Text = "" Then
            MsgBox("Party not Selected.")
            Exit Sub
        End If
        ' Lists the chosen party's returns in the date range together with the crates received.
        ' The party goes in as a parameter and the dates are appended to the text.
        st = "select ii.ReturnID, Return_Date, Buyer, BuyerAddress, RecCrate as ReceiveCrate  from SaleMasterRetu mm, SaleItemRetu ii where mm.ReturnID=ii.ReturnID" + _
            " and Buyer=? and cdate(Return_Date) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')" + _
            "  order by ii.ReturnID"
        Try
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            Dim ds2 = New DataSet
            ' The grid is bound to the new, still-empty set before the fill, then rebound with
            ' DataMember "cha" once rows exist. Columns 2 and 3 are Buyer and BuyerAddress from
            ' the select list.
            dg1.DataSource = ds2
            Dim i = adp.Fill(ds2, "cha")
            co.Text = CStr(i)
            dg1.DataSource = ds2
            dg1.DataMember = "cha"
            dg1.Columns(2).Width = 200
            dg1.Columns(3).Width = 300
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Builds a crate ledger for one party in PurchaseTemp in two passes. The first pass inserts
    ''' raw receipt and issue rows, and the second rewrites them with running totals. The print
    ''' query then keeps only the picked dates.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If bNam.Text = "" Or bNam.Text = "NA" Then
            MsgBox("Empty Party Name.")
            Exit Sub
        End If
        Dim ds2 As New DataSet
        Dim ds1 As DataSet
        Dim i, j, k, opBal As Integer
        Dim Vno, VDate As String
        Try
            If (cn.State = ConnectionState.Closed) Then
                cn.Open()
            End If
            ' Clears the table so the ledger holds only this party's rows.
            st = "delete from PurchaseTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()


            st = "select * from Ledger where Lname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            ds1 = New DataSet

            j = adp.Fill(ds1, "cha")
            Dim Commodity As String = ""
            Dim UNIT As String = ""
            Dim opening, desp, reciept, closeBal As Integer
            opening = 0
            ' The opening and start date come from columns 18 and 7 of the Ledger row. Without a
            ' Ledger row the opening is 0 and startDat keeps whatever value it already held.
            If j <> 0 Then
                opening = Val(ds1.Tables("cha").Rows(0).Item(18).ToString)
                startDat = ds1.Tables("cha").Rows(0).Item(7).ToString
            End If

            ' The opening is written as a receipt row dated at startDat, so the running totals
            ' below begin from it.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " + _
                " values('" + startDat + "','Due Opening Balance','','" + UNIT + "'," + CStr(opening) + ")"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Adds one receipt row per invoice and HSN code, with HSN stored in Unit. An invoice
            ' whose items carry two HSN codes gives two rows.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " + _
            " select Invoice_Date, 'Inv.No-'&m.Invoice, Buyer, VNo, HSN, sum(Crate) " + _
            " from SaleMaster m, SaleItem i where m.Invoice=i.Invoice and Buyer=? group by Invoice_Date, Buyer, VNo, HSN, m.Invoice " + _
            " order by cdate(Invoice_Date),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.ExecuteNonQuery()
            ' Extra crates are a separate receipt row per invoice, taken from the invoice master
            ' rather than its items.
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " + _
            " select Invoice_Date, 'Inv.No-'&m.Invoice, Buyer, VNo, Buyer, sum(ExtraCrate) " + _
            " from SaleMaster m where Buyer=? group by Invoice_Date, Buyer, VNo, m.Invoice " + _
            " order by cdate(Invoice_Date),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.ExecuteNonQuery()

            ' Crate returns go on the issue side (Issue_Qty), so they lower the balance.
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " + _
            " select Return_Date, 'Ret.No-'&m.ReturnID, Buyer, VNo, Buyer, sum(RecCrate) " + _
            " from SaleMasterRetu m, SaleItemRetu i where m.ReturnID=i.ReturnID and Buyer=? group by Return_Date, Buyer, VNo, m.ReturnID " + _
            " order by cdate(Return_Date),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.ExecuteNonQuery()

            ' Product sale returns are also issues, labelled with their own prefix so they can be
            ' told apart from crate returns.
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_Desc, Issue_RefNo, Unit, Issue_Qty) " + _
            " select Return_Date, 'Sale Ret.No-'&m.SaleReturnNo, Buyer, VNo, Buyer, sum(Crate) " + _
            " from SaleMasterProRetu m, SaleItemProRetu i where m.SaleReturnNo=i.SaleReturnNo and Buyer=? group by Return_Date, Buyer, VNo, m.SaleReturnNo " + _
            " order by cdate(Return_Date),6"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            cmd.ExecuteNonQuery()

            ' Reads every row back in date order, with SLNO ordering rows that share a date. The
            ' running totals depend on this order.
            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds = New DataSet
            k = adp.Fill(ds, "cha")

            ' The array has k + 1 slots and only 0 to k - 1 are filled. Setting each element to
            ' Nothing clears any earlier values before the copy.
            Dim ledg(k) As ledg2
            For i = 0 To k - 1
                ledg(i) = Nothing
                ledg(i).fd0 = ds.Tables("cha").Rows(i).Item(0).ToString
                ledg(i).fd1 = ds.Tables("cha").Rows(i).Item(1).ToString
                ledg(i).fd2 = ds.Tables("cha").Rows(i).Item(2).ToString
                ledg(i).fd3 = ds.Tables("cha").Rows(i).Item(3).ToString
                ledg(i).fd4 = ds.Tables("cha").Rows(i).Item(4).ToString
                ' Receipt and issue quantities become whole-number text through Val and Format
                ' "0", so an empty quantity becomes "0".
                ledg(i).fd5 = Format(Val(ds.Tables("cha").Rows(i).Item(5).ToString), "0")
                ledg(i).fd6 = ds.Tables("cha").Rows(i).Item(6).ToString
                ledg(i).fd7 = ds.Tables("cha").Rows(i).Item(7).ToString
                ledg(i).fd8 = ds.Tables("cha").Rows(i).Item(8).ToString
                ledg(i).fd9 = ds.Tables("cha").Rows(i).Item(9).ToString
                ledg(i).fd10 = Format(Val(ds.Tables("cha").Rows(i).Item(10).ToString), "0")
                ledg(i).fd11 = ds.Tables("cha").Rows(i).Item(11).ToString
                ledg(i).fd12 = ds.Tables("cha").Rows(i).Item(12).ToString
                ledg(i).fd13 = ds.Tables("cha").Rows(i).Item(13).ToString

            Next
            ' Each row's fd6 is built from the previous row's fd6 plus this row's fd5, and fd11
            ' likewise from fd10. fd12 is fd6 minus fd11. Row 0 starts from its own stored
            ' column-6 and column-11 values.
            For i = 0 To k - 1
                If i = 0 Then
                    ledg(i).fd6 = ledg(i).fd6 + ledg(i).fd5
                Else
                    ledg(i).fd6 = ledg(i - 1).fd6 + ledg(i).fd5
                End If

                If i = 0 Then
                    ledg(i).fd11 = ledg(i).fd11 + ledg(i).fd10
                Else
                    ledg(i).fd11 = ledg(i - 1).fd11 + ledg(i).fd10
                End If

                ledg(i).fd12 = ledg(i).fd6 - ledg(i).fd11
            Next

            ' The raw rows are deleted and replaced by the computed ones.
            st = "delete from PurchaseTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For i = 0 To k - 1
                ' The insert names no columns, so values follow the table's column order. Text
                ' fields are bound as parameters in the order added below, and the numeric totals
                ' are appended as text.
                st = "INSERT INTO PurchaseTemp VALUES(?,?,?,?,?," & ledg(i).fd5 & "," & ledg(i).fd6 & ",?,?,?," & ledg(i).fd10 & "," & ledg(i).fd11 & "," & ledg(i).fd12 & "," & ledg(i).fd13 & ",'')"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", ledg(i).fd0)
                cmd.Parameters.AddWithValue("?", ledg(i).fd1)
                cmd.Parameters.AddWithValue("?", ledg(i).fd2)
                cmd.Parameters.AddWithValue("?", ledg(i).fd3)
                cmd.Parameters.AddWithValue("?", ledg(i).fd4)
                cmd.Parameters.AddWithValue("?", ledg(i).fd7)
                cmd.Parameters.AddWithValue("?", ledg(i).fd8)
                cmd.Parameters.AddWithValue("?", ledg(i).fd9)
                cmd.ExecuteNonQuery()
            Next

            ' Stamps every row with the party name in Note1.
            st = "Update PurchaseTemp set Note1=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bNam.Text)
            r = cmd.ExecuteNonQuery()

            ' The running totals cover all dates and the date filter is applied only here. The
            ' first row printed therefore carries the balance built up from earlier movements.
            st = "select * from PurchaseTemp where cdate(SDate) between cdate('" + dp1.Text + "') and cdate('" + dp2.Text + "')" + _
                " order by cdate(SDate),SLNO"
            stPrint = st
            ' stPrint and Type are set before RepotPRINT is created and shown.
            Type = "crateLedger"

            Dim Report As New RepotPRINT
            Report.Show()

        Catch ex As Exception
            MsgBox(" Selection Error" + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

End Class
