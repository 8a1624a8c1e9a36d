' Builds two printable stock reports and handles two controls on the form. One report values each
' commodity that has had no purchases or issues since the opening date, and writes the rows to
' RateAmtTemp. The other rebuilds PurchasePrint from purchase lines, keeps only the GRNs found in
' Issue_ItemTemp, and rescales their amounts to the issued quantity. Both report handlers share
' the connection cn and the fields st, adp, cmd, ds1 and r, and they set Type and stPrint before
' showing RepotPRINT. The remaining handlers fill the unit box for a chosen commodity and build a
' query for filterSumm2.
Imports System.Data.OleDb
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each distinct commodity and unit pair gets stock = opening + purchased − issued since
    ''' startDat, and rate = the mean of the CommoNot closing rate and the average purchase rate.
    ''' Only pairs with no purchases and no issues are inserted.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds1 = New DataSet
            st = "select * from Commo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                ' Column 3 of the first Commo row becomes the lower date bound for both the
                ' purchase query and the issue query.
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                ' Exit Sub inside Try still runs Finally, so cn is closed and the cursor is
                ' restored.
                Exit Sub
            End If

            st = "select distinct Commodity from Commo"
            ' Joining the name and unit with '*' makes each distinct pair one row, which is split
            ' again below.
            st = "select distinct Commodity&'*'&Unit from Commo"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            Dim j As Integer = adp.Fill(ds2, "cha")
            For i As Integer = 0 To j - 1
                Dim ope As Double = 0
                Dim purchQ As Double = 0
                Dim issue As Double = 0
                Dim clRate As Double = 0
                Dim avRate As Double = 0
                Dim stock, amt As Double
                Dim rate As Single
                Dim ele As String = ds2.Tables("cha").Rows(i).Item(0).ToString
                ' The split uses the first '*', so the name ends at its first asterisk and the
                ' unit is everything after it.
                Dim iName As String = ele.Substring(0, ele.IndexOf("*"))
                Dim unit As String = ele.Substring(ele.IndexOf("*") + 1)
                st = "select sum(OpeningQty) from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iName)
                Dim ds4 As New DataSet
                Dim p As Integer = adp.Fill(ds4, "cha")
                ' Sum over no matching rows returns one row holding DBNull, and its ToString is
                ' empty. In that case ope stays 0 and no closing rate is read.
                If ds4.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    ope = CDbl(ds4.Tables("cha").Rows(0).Item(0).ToString)
                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", iName)
                    Dim ds6 As New DataSet
                    Dim q As Integer = adp.Fill(ds6, "cha")
                    If q <> 0 Then
                        ' The closing rate is column 1 of the first CommoNot row for this
                        ' commodity; further rows are ignored.
                        clRate = (CDbl(ds6.Tables("cha").Rows(0).Item(1).ToString))
                    End If
                End If
                Dim tName As Integer = 0
                ' cdate converts the stored text dates in Access so the comparison is by date, not
                ' by string.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iName)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                Dim ds3 As New DataSet
                Dim k As Integer = adp.Fill(ds3, "cha")
                If ds3.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    purchQ = CDbl(ds3.Tables("cha").Rows(0).Item(0).ToString)
                    avRate = CDbl(ds3.Tables("cha").Rows(0).Item(1).ToString)
                    tName = 1
                End If
                Dim t As Integer = 0
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iName)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                Dim ds5 As New DataSet
                Dim m As Integer = adp.Fill(ds5, "cha")
                If ds5.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issue = CDbl(ds5.Tables("cha").Rows(0).Item(0).ToString)
                    t = 1
                End If
                stock = ope + purchQ - issue
                ' Format returns text, which is converted to Single on assignment. For example,
                ' ope 12, clRate 40 and no purchases give stock 12, rate (40+0)/2 = 20.00 and amt
                ' 240.
                rate = Format((clRate + avRate) / 2, "0.00")
                amt = stock * rate

                If purchQ = 0 And issue = 0 Then
                    ' The numbers are concatenated into the SQL text, while the name and the unit
                    ' (stored in Title) are bound as parameters.
                    st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?," & stock & "," & rate & "," & amt & ",?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", iName)
                    cmd.Parameters.AddWithValue("?", unit)
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' Every row gets a fixed heading in ToDate and the period text "startDat To dp2" in
            ' FromDate.
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            ' The unit is appended to the name for display; Title keeps the bare unit.
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Type and stPrint are assigned before the report form is created and shown.
            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"
            Dim rpt As New RepotPRINT
            rpt.Show()
            ' Return still passes through Finally, which closes cn.
            Return
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Fill opens and closes cn itself when it is closed. Column 4 of the first matching Commo row
    ''' goes into uni1.
    ''' </summary>
    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged
        st = "select * from Commo where Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            uni1.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
        Else
            MsgBox("Invalid Commodity.")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Fill order: copy all purchase lines, stamp the note, drop GRNs absent from Issue_ItemTemp,
    ''' then rewrite each remaining row's amounts for the issued quantity.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cn.State = ConnectionState.Closed Then
            cn.Open()
        End If
        st = "delete from PurchasePrint"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        ' The insert fills PurchasePrint's columns by name, as Access does. The column indices read
        ' below follow PurchasePrint's own column order.
        st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments  from PurchaseMaster m,PurchaseItem i where (m.PurchaseId=i.PurchaseId) order by Commodity,m.PurchaseId"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        st = "update PurchasePrint set Note1='Period Upto Date'"
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
        Try
            ' From here on, only purchase lines whose GRN appears in the issue temp table remain.
            st = "delete from PurchasePrint where GRNno not in(select GRNno from Issue_ItemTemp)"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "select * from PurchasePrint order by GRNno"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            Dim s As Integer = 0
            For i As Integer = 0 To r - 1
                Dim issueQty, PurchaseRate, PurchaseAmt, sgst, GSTRate, GSTAmt, LessAmt, NetAmt As Double
                Dim iName, grnNo, purQty As String
                ' Any exception in a row, such as CDbl on a blank field, is swallowed and the loop
                ' moves to the next row.
                Try
                    iName = ds1.Tables("cha").Rows(i).Item(21).ToString
                    grnNo = ds1.Tables("cha").Rows(i).Item(23).ToString
                    purQty = ds1.Tables("cha").Rows(i).Item(24).ToString
                    PurchaseRate = CDbl(ds1.Tables("cha").Rows(i).Item(25).ToString)
                    PurchaseAmt = CDbl(ds1.Tables("cha").Rows(i).Item(30).ToString)
                    GSTRate = CSng(ds1.Tables("cha").Rows(i).Item(27).ToString)
                    sgst = CSng(ds1.Tables("cha").Rows(i).Item(33).ToString)
                    ' grnNo is not quoted, so GRNno is compared as a number.
                    st = "select *  from Issue_ItemTemp  where GRNno=" & grnNo
                    adp = New OleDbDataAdapter(st, cn)
                    dsDepo = New DataSet
                    Dim x As Integer = adp.Fill(dsDepo, "cha")
                    ' Comparing an Integer with Nothing tests for zero, so GRNs with no issue row
                    ' are skipped.
                    If x = Nothing Then
                        Continue For
                    End If
                    ' Only the first matching issue row's column 7 is used as the issued quantity.
                    issueQty = CDbl(dsDepo.Tables("cha").Rows(0).Item(7).ToString)
                    ' For example, amount 1000, purchased 10 and issued 4 give LessAmt = 1000/10*4
                    ' = 400.00.
                    LessAmt = CDbl(Format(PurchaseAmt / CDbl(purQty) * issueQty, "0.00"))
                    ' With rate 100 this gives 400.00. At GST 5 and SGST 2.5, GSTAmt is 20, sgst
                    ' becomes 10, and NetAmt = 400+20+10−400 = 30.00.
                    PurchaseAmt = CDbl(Format(PurchaseRate * issueQty, "0.00"))
                    GSTAmt = GSTRate * PurchaseAmt / 100
                    ' sgst is reused to hold an amount, which is written to SGSTAmt.
                    sgst = sgst * PurchaseAmt / 100
                    NetAmt = CDbl(Format(PurchaseAmt + GSTAmt + sgst - LessAmt, "0.00"))
                    ' The WHERE clause matches every PurchasePrint row with this GRNno, not only
                    ' the current row.
                    st = "update PurchasePrint set Qty=" & issueQty & ",Amount=" & Format(PurchaseAmt, "0.00") & ",GSTAmt=" & GSTAmt & ",SGSTAmt=" & sgst & ",LessAmt=" & LessAmt & ",NetAmt=" & Format(NetAmt, "0.00") & " where GRNno=" & grnNo
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            Next
            st = "select * from PurchasePrint order by Commodity"
            stPrint = st
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            ' The report is pointed at the rewritten PurchasePrint, ordered by commodity.
            Type = "StockValue"
            Dim rpt As New RepotPRINT
            rpt.Show()
            Return


        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A blank or "NA" commodity selects every Commo row; otherwise the name is quoted with
    ''' embedded quotes doubled. p is always passed as 0.
    ''' </summary>
    Private Sub summery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles summery.Click
        Me.Cursor = Cursors.WaitCursor
        Dim p As Integer = 0
        If cnam.Text = "" Or cnam.Text = "NA" Then
            st = "select Unit,Commodity from Commo "
        ElseIf cnam.Text <> "" Then
            st = "select  Unit,Commodity from Commo where Commodity='" & cnam.Text.Replace("'", "''") & "'"
        End If
        filterSumm2(st, p)
    End Sub
End Class
