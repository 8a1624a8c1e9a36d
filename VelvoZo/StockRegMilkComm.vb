' Builds a stock-value print table from purchase records and opens a report form, and starts a
' site summary from milk commodity data. Button1 rebuilds PurchasePrint from a master–item join,
' keeps only rows whose GRN appears in Issue_ItemTemp, then recalculates each row's amounts for
' the issued quantity. Both handlers share the class's connection, query string and data set
' fields.
Imports System.Data.OleDb

Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The table is emptied and refilled before the GRN filter and the per-row recalculation, so
    ''' each click starts from the full purchase data.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        details_Click(sender, e)
        Dim f As RepotPRINT
        Dim lessAmt As Double
        Dim amtL, totTaxAmt, netAmt, qty As Double
        Dim found, i As Integer
        Dim iName, grnNo, purQty As String
        Dim amtN As Double
        Dim rateN As Double
        Dim GSTrate As Single
        Dim netcgst As Double
        Dim CGSTrate As Single

        ' Opened only when closed; the Finally block closes it again.
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If

        st = "delete from PurchasePrint"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        ' With no column list, values go into PurchasePrint by position: the master columns first,
        ' then the listed item columns.
        st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments  from PurchaseMaster m,PurchaseItem i where (m.PurchaseId=i.PurchaseId) order by Commodity,m.PurchaseId"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()

        ' Every row gets the same Note1 label.
        st = "update PurchasePrint set Note1='Period Upto Date'"

        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()

        Try
            ' Rows whose GRNno is absent from Issue_ItemTemp are dropped, so the loop below
            ' normally finds a match for each remaining row.
            st = "delete from PurchasePrint where GRNno not in(select GRNno from Issue_ItemTemp)"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from PurchasePrint order by GRNno"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            i = 0
            For c As Integer = 0 To r - 1
                ' A conversion or query error on one row is swallowed, and the loop moves on to
                ' the next row.
                Try

                    ' These positions are PurchasePrint's own columns, which the insert fills
                    ' by name.
                    iName = ds1.Tables("cha").Rows(c).Item(21).ToString
                    grnNo = ds1.Tables("cha").Rows(c).Item(23).ToString
                    purQty = ds1.Tables("cha").Rows(c).Item(24).ToString
                    ' An empty cell makes CDbl or CSng throw, which skips this row.
                    rateN = CDbl(ds1.Tables("cha").Rows(c).Item(25).ToString)
                    lessAmt = CDbl(ds1.Tables("cha").Rows(c).Item(30).ToString)
                    GSTrate = CSng(ds1.Tables("cha").Rows(c).Item(27).ToString)
                    CGSTrate = CSng(ds1.Tables("cha").Rows(c).Item(33).ToString)


                    ' The value read into grnNo is the key matched against GRNno, both here and in
                    ' the update.
                    st = "select *  from Issue_ItemTemp  where GRNno=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", grnNo)
                    dsDepo = New DataSet
                    ' Only the first matching Issue_ItemTemp row is used; with no match, control
                    ' jumps to abc and the row keeps its purchase values.
                    found = adp.Fill(dsDepo, "cha")
                    If (found = 0) Then GoTo abc
                    qty = dsDepo.Tables("cha").Rows(0).Item(7).ToString
                    ' The less amount is prorated to the issued quantity and rounded to two
                    ' places: lessAmt 50, purQty 10 and qty 4 give 20.00.
                    amtL = Format(lessAmt / purQty * qty, "0.00")
                    amtN = Format(rateN * qty, "0.00")
                    ' Rates are percentages of amtN: rate 12.5 and qty 4 give 50.00; GSTrate 2.5
                    ' and CGSTrate 2.5 each give 1.25, so netAmt is 50 + 1.25 + 1.25 - 20 = 32.50.
                    totTaxAmt = GSTrate * amtN / 100
                    netcgst = CGSTrate * amtN / 100
                    netAmt = Format(amtN + totTaxAmt + netcgst - amtL, "0.00")


                    ' OleDb binds parameters by position, so the AddWithValue order must match the
                    ' ? order. Every row sharing this GRNno gets the same values, and SGSTAmt
                    ' receives netcgst.
                    st = "update PurchasePrint set Qty=?,Amount=?,GSTAmt=?,SGSTAmt=?,LessAmt=?,NetAmt=? where GRNno=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", qty)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(amtN, "0.00")))
                    cmd.Parameters.AddWithValue("?", totTaxAmt)
                    cmd.Parameters.AddWithValue("?", netcgst)
                    cmd.Parameters.AddWithValue("?", amtL)
                    cmd.Parameters.AddWithValue("?", CDbl(Format(netAmt, "0.00")))
                    cmd.Parameters.AddWithValue("?", grnNo)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                End Try
abc:
            Next


            st = "select * from PurchasePrint order by Commodity"
            ' The query text and report kind are stored in shared fields before RepotPRINT is
            ' created and shown.
            stPrint = st
            dsDepo = New DataSet
            dg1.DataSource = dsDepo

            Type = "StockValue"
            f = New RepotPRINT
            f.Show()

        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the wait cursor, then hands filterSumm2 a query over CommoMilk site names with a
    ''' counter starting at zero.
    ''' </summary>
    Private Sub summery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summery.Click
        Cursor = Cursors.WaitCursor
        Dim cnt1 As Integer

        cnt1 = 0
        st = "select  SiteName from CommoMilk"
        filterSumm2(st, cnt1)

    End Sub

End Class
