' Builds three stock valuation reports and fills a unit box for a chosen commodity, all through
' the form's shared connection cn and its shared st, cmd, adp, ds1, r and startDat fields. Each
' report handler empties RateAmtTemp and takes the opening date from the first CommoLocation row.
' For each commodity key it then adds the opening quantity to purchases and subtracts issues made
' since that date, values the result at a blended rate, and inserts one row. Button6 keys on
' commodity and location, while Button7 and Button8 key on commodity and unit and keep commodities
' with and without movement respectively. After the loop each handler labels the rows, sets Type
' and stPrint, and shows RepotPRINT.
Imports System.Data.OleDb
Imports System.Math
Namespace Global.StoreApp2425

Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing-stock report per commodity and location pair; it also writes each closing quantity
    ''' into CommoLocationTemp.OpeningQty, so that table ends up holding the computed closing
    ''' figures.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Refreshes CommoLocationTemp as a full copy of CommoLocation before the loop updates
            ' it. If the delete or insert throws, the Catch tries to build the table from
            ' CommoLocation instead.
            Try
                st = "delete from CommoLocationTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = "Insert into CommoLocationTemp select * from CommoLocation"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                st = "Create Table CommoLocationTemp select * from CommoLocation"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End Try

            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            ' Fill returns the row count, so zero means CommoLocation is empty and no opening date
            ' exists.
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                ' The fourth column of the first row is used as the opening date that bounds every
                ' purchase and issue query below.
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString()
            Else
                MsgBox("Opening Data Not Present.")
                ' Exit Sub inside Try still runs the Finally block, so the connection is closed
                ' and the cursor restored.
                Exit Sub
            End If

            st = "select Commodity&' * '&Location from CommoLocation"
            ' Only this second assignment takes effect. Each value reads "Commodity *
            ' Location^Unit", so the part before '^' matches the concatenated key used in the
            ' queries and the part after becomes the Title.
            st = "select Commodity&' * '&Location&'^'&Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            Dim r1 As Integer = adp.Fill(ds2, "cha")
            Dim valreq As String

            For j As Integer = 0 To r1 - 1

                Dim openReq, recvReq, issReq, rateReq, ansReq As Double
                valreq = ds2.Tables("cha").Rows(j).Item(0).ToString
                Dim ind11 As Integer = valreq.IndexOf("^")

                ' Splits at the first '^'. For example, "Rice * Store1^Kg" gives reqCom "Rice *
                ' Store1" and reqTitle "Kg".
                Dim reqCom As String = valreq.Substring(0, ind11)
                Dim reqTitle As String = valreq.Substring(ind11 + 1)

                openReq = 0
                recvReq = 0
                issReq = 0
                rateReq = 0
                ansReq = 0


                ' The key is compared against the same Commodity&' * '&Location expression, so the
                ' pair's rows match reqCom exactly.
                st = "select sum(OpeningQty) from CommoLocation where Commodity&' * '&Location=?"
                adp = New OleDbDataAdapter(st, cn)
                ' OleDb binds '?' placeholders by position, not by name, so the AddWithValue calls
                ' must stay in the same order as the '?' marks.
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                Dim dsr As New DataSet
                Dim ro As Integer
                ro = adp.Fill(dsr, "cha")
                ' An aggregate with no matching rows still returns one row, holding DBNull, and
                ' DBNull.ToString is empty. So this test means "some opening stock exists". The
                ' string is converted implicitly to Double.
                If dsr.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    openReq = dsr.Tables("cha").Rows(0).Item(0).ToString

                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                    Dim ds As New DataSet
                    Dim r2 As Integer = adp.Fill(ds, "cha")
                    ' The row count is used as a Boolean, so any nonzero count reads the second
                    ' column of the first CommoNot row as the stored rate.
                    If r2 Then
                        rateReq = ds.Tables("cha").Rows(0).Item(1).ToString
                    End If

                End If


                ' Sums purchased quantity and averages the purchase rate for this pair from the
                ' opening date on, with both sides of the comparison converted by Access's CDate.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity&' * '&Location=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
                ' This local ds1 hides the form-level ds1 inside the loop; the form field still
                ' holds the CommoLocation rows.
                Dim ds1 As New DataSet
                Dim r4 As Integer = adp.Fill(ds1, "cha")
                ' When there are no purchases, sum and avg are DBNull, so recvReq and ansReq stay
                ' 0.
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    recvReq = ds1.Tables("cha").Rows(0).Item(0).ToString
                    ansReq = ds1.Tables("cha").Rows(0).Item(1).ToString

                End If


                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity&' * '&Location=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
                Dim dsq As New DataSet
                Dim rq1 As Integer
                rq1 = adp.Fill(dsq, "cha")
                If dsq.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issReq = dsq.Tables("cha").Rows(0).Item(0).ToString

                End If

                Dim totreq As Double
                ' Closing quantity. For example, opening 50 plus received 20 minus issued 15 gives
                ' 55.
                totreq = openReq + recvReq - issReq
                ' Format returns text with three decimals, which is converted back to Double. For
                ' example, 12.34567 becomes 12.346.
                totreq = Format(totreq, "0.000")

                Dim rate As Single
                ' The rate is the plain mean of the CommoNot rate and the average purchase rate,
                ' rounded to two places. For example, 12 and 14 give 13.00. With no purchases
                ' ansReq is 0, so 12 gives 6.00.
                rate = Format((rateReq + ansReq) / 2, "0.00")

                Dim ans As Double
                ' Amount is quantity times rate. For example, 55 times 13 gives 715.
                ans = totreq * rate

                st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@iName", reqCom)
                cmd.Parameters.AddWithValue("@Qty", totreq)
                cmd.Parameters.AddWithValue("@Rate", rate)
                cmd.Parameters.AddWithValue("@Amount", ans)
                cmd.Parameters.AddWithValue("@Title", reqTitle)
                cmd.ExecuteNonQuery()

                ' Writes the closing quantity into the copied table's OpeningQty. The value comes
                ' first and the key second to match the '?' order.
                st = "update CommoLocationTemp set OpeningQty=? where Commodity&' * '&Location=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@OpeningQty", totreq)
                cmd.Parameters.AddWithValue("@Commodity", reqCom)
                cmd.ExecuteNonQuery()

            Next


            ' Labels every inserted row with the report title. It also stores a period text made
            ' from the opening date and dp2's displayed text; dp2 is used only for this label.
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            ' Appends the Title (the unit) to each name, so a row reads like "Rice * Store1
            ' in   Kg". This is done after the loop because the loop uses iName as the bare key.
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Type and stPrint are set before RepotPRINT is created and shown. The report rows
            ' come back ordered by the combined name.
            Type = "PurchDetail-3"

            stPrint = "select * from RateAmtTemp order by iName"

            Dim oo As New RepotPRINT
            oo.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Runs on success, on error and on the early Exit Sub alike.
            cn.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closing-stock report per commodity across all locations, listing only commodities that had a
    ''' purchase or an issue since the opening date.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString()
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If

            st = "select distinct Commodity from CommoLocation"
            ' Only this assignment takes effect. Distinct "Commodity*Unit" values give one loop
            ' pass per commodity and unit combination, with no spaces around the separator.
            st = "select distinct Commodity&'*'&Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            Dim r1 As Integer = adp.Fill(ds2, "cha")
            Dim valreq As String

            For j As Integer = 0 To r1 - 1

                Dim openReq, recvReq, issReq, rateReq, ansReq As Double
                valreq = ds2.Tables("cha").Rows(j).Item(0).ToString
                ' Splits at the first '*'. For example, "Rice*Kg" gives reqCom "Rice" and reqTitle
                ' "Kg".
                Dim ind11 As Integer = valreq.IndexOf("*")

                Dim reqCom As String = valreq.Substring(0, ind11)
                Dim reqTitle As String = valreq.Substring(ind11 + 1)

                openReq = 0
                recvReq = 0
                issReq = 0
                rateReq = 0
                ansReq = 0


                ' With no location in the key, OpeningQty is summed over every location row of the
                ' commodity.
                st = "select sum(OpeningQty) from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                Dim dsr As New DataSet
                Dim ro As Integer
                ro = adp.Fill(dsr, "cha")
                If dsr.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    openReq = dsr.Tables("cha").Rows(0).Item(0).ToString

                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                    Dim ds As New DataSet
                    Dim r2 As Integer = adp.Fill(ds, "cha")
                    If r2 Then
                        rateReq = ds.Tables("cha").Rows(0).Item(1).ToString
                    End If

                End If

                Dim recvReqFg As Integer = 0
                ' Purchases and issues are matched on Commodity alone here, so the quantities span
                ' all locations.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
                Dim ds1 As New DataSet
                Dim r4 As Integer = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    recvReq = ds1.Tables("cha").Rows(0).Item(0).ToString
                    ansReq = ds1.Tables("cha").Rows(0).Item(1).ToString
                    recvReqFg = 1
                End If

                Dim issReqFg As Integer = 0
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
                Dim dsq As New DataSet
                Dim rq1 As Integer
                rq1 = adp.Fill(dsq, "cha")
                If dsq.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issReq = dsq.Tables("cha").Rows(0).Item(0).ToString
                    issReqFg = 1
                End If


                Dim totreq As Double
                ' Unlike Button6, the quantity is not rounded, and nothing is written back to
                ' CommoLocationTemp.
                totreq = openReq + recvReq - issReq

                Dim rate As Single
                rate = Format((rateReq + ansReq) / 2, "0.00")

                Dim ans As Double
                ans = totreq * rate

                ' Keeps only commodities with movement: a row is inserted when either received or
                ' issued is nonzero. For example, 0 received and 5 issued is kept.
                If recvReq <> 0 Or issReq <> 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@iName", reqCom)
                    cmd.Parameters.AddWithValue("@Qty", totreq)
                    cmd.Parameters.AddWithValue("@Rate", rate)
                    cmd.Parameters.AddWithValue("@Amount", ans)
                    cmd.Parameters.AddWithValue("@Title", reqTitle)
                    cmd.ExecuteNonQuery()
                End If

            Next


            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            ' Same labelling as Button6, turning "Rice" into "Rice      in   Kg".
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Type = "PurchDetail-3"

            stPrint = "select * from RateAmtTemp order by iName"

            Dim oo As New RepotPRINT
            oo.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same computation as Button7 but with the opposite filter, listing only commodities with no
    ''' purchase and no issue since the opening date.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString()
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If

            st = "select distinct Commodity from CommoLocation"
            st = "select distinct Commodity&'*'&Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds2 As New DataSet
            Dim r1 As Integer = adp.Fill(ds2, "cha")
            Dim valreq As String

            For j As Integer = 0 To r1 - 1

                Dim openReq, recvReq, issReq, rateReq, ansReq As Double
                valreq = ds2.Tables("cha").Rows(j).Item(0).ToString
                Dim ind11 As Integer = valreq.IndexOf("*")

                Dim reqCom As String = valreq.Substring(0, ind11)
                Dim reqTitle As String = valreq.Substring(ind11 + 1)

                openReq = 0
                recvReq = 0
                issReq = 0
                rateReq = 0
                ansReq = 0


                st = "select sum(OpeningQty) from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                Dim dsr As New DataSet
                Dim ro As Integer
                ro = adp.Fill(dsr, "cha")
                If dsr.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    openReq = dsr.Tables("cha").Rows(0).Item(0).ToString

                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                    Dim ds As New DataSet
                    Dim r2 As Integer = adp.Fill(ds, "cha")
                    If r2 Then
                        rateReq = ds.Tables("cha").Rows(0).Item(1).ToString
                    End If

                End If

                Dim recvReqFg As Integer = 0
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
                Dim ds1 As New DataSet
                Dim r4 As Integer = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    recvReq = ds1.Tables("cha").Rows(0).Item(0).ToString
                    ansReq = ds1.Tables("cha").Rows(0).Item(1).ToString
                    recvReqFg = 1
                End If

                Dim issReqFg As Integer = 0
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("@Commodity", reqCom)
                adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
                Dim dsq As New DataSet
                Dim rq1 As Integer
                rq1 = adp.Fill(dsq, "cha")
                If dsq.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issReq = dsq.Tables("cha").Rows(0).Item(0).ToString
                    issReqFg = 1
                End If


                Dim totreq As Double
                totreq = openReq + recvReq - issReq

                Dim rate As Single
                rate = Format((rateReq + ansReq) / 2, "0.00")

                Dim ans As Double
                ans = totreq * rate

                ' Exactly the complement of Button7's test, so each commodity appears in exactly
                ' one of the two reports. With no movement the quantity equals the opening stock.
                If recvReq = 0 And issReq = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?,?,?,?,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@iName", reqCom)
                    cmd.Parameters.AddWithValue("@Qty", totreq)
                    cmd.Parameters.AddWithValue("@Rate", rate)
                    cmd.Parameters.AddWithValue("@Amount", ans)
                    cmd.Parameters.AddWithValue("@Title", reqTitle)
                    cmd.ExecuteNonQuery()
                End If

            Next


            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Type = "PurchDetail-3"

            stPrint = "select * from RateAmtTemp order by iName"

            Dim oo As New RepotPRINT
            oo.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows the unit of the chosen commodity by reading the fifth column of its first
    ''' CommoLocation row into uni1.
    ''' </summary>
    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnam.SelectedIndexChanged
        st = "select * from CommoLocation where Commodity=?"
        ' The connection is not opened here; OleDbDataAdapter.Fill opens a closed connection for
        ' the call and closes it again.
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
        ds1 = New DataSet
        ' This reuses the form-level ds1 and r, replacing whatever a report handler last left in
        ' them.
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            uni1.Text = ds1.Tables("cha").Rows(0).Item(4).ToString

        Else
            MsgBox("Invalid Commodity.")
        End If
    End Sub

End Class
End Namespace
