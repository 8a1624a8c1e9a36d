' Three button handlers on the StockReg form rebuild the RateAmtTemp table as a stock valuation
' and then open a RepotPRINT window over it. Each handler reads a start date from the first Commo
' row and loops over grouping keys taken from Commo. For each key it sums opening quantity,
' purchases and issues from that date on, works out a rate and an amount, and inserts one row. All
' of them share the form-level fields cn, st, cmd, adp, ds1, r, startDat, Type and stPrint. balALL
' groups by commodity and unit. Button6 groups by commodity and location and also copies closing
' quantities into CommoTemp. Button7 groups like balALL but skips commodities with no purchase or
' issue movement.
Imports System.Data.OleDb
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

#Region " detain with cost "


    ''' <summary>
    ''' Builds one valuation row per distinct commodity and unit pair in Commo, counting purchases
    ''' and issues dated on or after the Commo start date.
    ''' </summary>
    Private Sub balALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balALL.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The connection is opened only when closed, and the Finally block closes it on every
            ' exit path, including the early Exit Sub below.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Clears rows from any earlier run, so the report holds only what this click inserts.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds1 = New DataSet
            st = "select * from Commo"
            adp = New OleDbDataAdapter(st, cn)
            ' The start date is column 3 of whichever row Commo returns first. An empty Commo
            ' shows a message and leaves before any report rows are written.
            r = adp.Fill(ds1, "cha")
            If Not (r = 0) Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If

            Dim openQty As Double
            Dim PurQty As Double
            Dim IssueQty As Double
            Dim CosPRS As Double
            Dim CosRS As Double
            Dim RATE As Single
            Dim AMOUNT As Double

            Dim Qty As Double
            Dim Commodity As String
            Dim Location As String
            Dim Title As String
            Dim ds, ds11, ds12, ds13, ds1C As DataSet
            Dim r1, r11, r12, r13, r1C As Integer
            Dim n As Integer


            st = "select distinct Commodity from Commo"
            ' This replaces the query on the line above. Commodity and unit are joined with '*' so
            ' that distinct applies to the pair; for example "Rice*Kg" splits below into Commodity
            ' "Rice" and Title "Kg".
            st = "select distinct Commodity&'*'&Unit from Commo"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            n = adp.Fill(ds, "cha")

            Dim i As Integer
            Dim ch As String
            For i = 0 To n - 1
                ' Totals are reset on each pass, so a commodity whose queries return nothing gets
                ' zeros rather than the previous commodity's figures.
                openQty = 0
                PurQty = 0
                IssueQty = 0
                CosRS = 0
                CosPRS = 0

                ch = ds.Tables("cha").Rows(i).Item(0).ToString
                Commodity = ch.Substring(0, ch.IndexOf("*"))
                Title = ch.Substring(ch.IndexOf("*") + 1)


                st = "select sum(OpeningQty) from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                ds11 = New DataSet
                r11 = adp.Fill(ds11, "cha")
                ' An aggregate with no matching rows still returns one row holding DBNull, whose
                ' ToString is "". That empty string is the test for "no data", and the non-empty
                ' text is converted to Double implicitly.
                If Not (ds11.Tables("cha").Rows(0).Item(0).ToString = "") Then
                    openQty = ds11.Tables("cha").Rows(0).Item(0).ToString
                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                    ds1C = New DataSet
                    r1C = adp.Fill(ds1C, "cha")
                    ' The CommoNot cost is taken from column 1 of its first matching row, and it
                    ' is looked up only when an opening quantity exists.
                    If Not (r1C = 0) Then
                        CosRS = ds1C.Tables("cha").Rows(0).Item(1).ToString
                    End If

                End If


                ' Both dates are text passed through cdate, so the comparison is by date rather
                ' than by string. avg(Rate) is a plain mean of line rates, not weighted by Qty.
                ' The OleDb parameters are positional, so the AddWithValue calls must follow the
                ' order of the '?' marks.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId " & _
                    " and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds12 = New DataSet
                r12 = adp.Fill(ds12, "cha")
                If Not (ds12.Tables("cha").Rows(0).Item(0).ToString = "") Then
                    PurQty = ds12.Tables("cha").Rows(0).Item(0).ToString
                    CosPRS = ds12.Tables("cha").Rows(0).Item(1).ToString
                End If


                ' Issues use the same start-date cut-off as purchases, so both movements cover the
                ' same period.
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii " & _
                    "where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds13 = New DataSet
                r13 = adp.Fill(ds13, "cha")
                If Not (ds13.Tables("cha").Rows(0).Item(0).ToString = "") Then
                    IssueQty = ds13.Tables("cha").Rows(0).Item(0).ToString
                End If


                ' Closing quantity is opening plus purchased minus issued; for example 100 + 50 -
                ' 30 = 120.
                Qty = openQty + PurQty - IssueQty
                ' The rate is the mean of the opening cost and the average purchase rate, rounded
                ' to two places. For example, 10 and 12.5 give 11.25, so 120 units come to 1350.
                ' With no purchases CosPRS stays 0, so an opening cost of 10 yields a rate of 5.
                RATE = Format(((CosRS + CosPRS) / 2), "0.00")
                AMOUNT = Qty * RATE

                ' Name and title go in as parameters, while the numbers are written into the SQL
                ' text through their default string form.
                st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?," & Qty & "," & RATE & "," & AMOUNT & ",?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", Commodity)
                cmd.Parameters.AddWithValue("?", Title)
                cmd.ExecuteNonQuery()
            Next

            ' Every row gets the same header values; FromDate becomes the start date, " To ", and
            ' the text of dp2.
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            ' The title is appended to the name only after all inserts, so ordering by iName sorts
            ' by commodity and then by unit.
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Type and stPrint are set just before the report window is created.
            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"
            Dim s As New RepotPRINT
            s.Show()


        Catch ex As Exception
            ' On an error the full exception text is shown, and rows already inserted remain in
            ' RateAmtTemp.
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Values stock per commodity and location, and also writes each closing quantity into
    ''' CommoTemp as an opening quantity, leaving Commo unchanged.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Refreshes CommoTemp as a copy of Commo. If the delete or the insert throws, SELECT
            ' INTO builds CommoTemp from Commo instead.
            Try
                st = "delete from CommoTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

                st = "Insert into CommoTemp select * from Commo"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                st = "select * into CommoTemp from Commo"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            End Try


            ds1 = New DataSet
            st = "select * from Commo"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            If Not (r = 0) Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If

            Dim openQty As Double
            Dim PurQty As Double
            Dim IssueQty As Double
            Dim CosPRS As Double
            Dim CosRS As Double
            Dim RATE As Single
            Dim AMOUNT As Double

            Dim Qty As Double
            Dim Commodity As String
            Dim Location As String
            Dim Title As String
            Dim ds, ds11, ds12, ds13, ds1C As DataSet
            Dim r1, r11, r12, r13, r1C As Integer
            Dim n As Integer


            st = "select Commodity&' * '&Location from Commo"
            ' This replaces the query above. The key is "Commodity * Location^Unit", split at '^',
            ' so Commodity below holds the combined "Commodity * Location" text and Title holds
            ' the unit. There is no distinct here, so one report row is inserted per Commo row.
            st = "select Commodity&' * '&Location&'^'&Unit from Commo"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            n = adp.Fill(ds, "cha")

            Dim i As Integer
            Dim ch As String
            For i = 0 To n - 1
                openQty = 0
                PurQty = 0
                IssueQty = 0
                CosRS = 0
                CosPRS = 0

                ch = ds.Tables("cha").Rows(i).Item(0).ToString
                Commodity = ch.Substring(0, ch.IndexOf("^"))
                Title = ch.Substring(ch.IndexOf("^") + 1)


                ' The same concatenation is rebuilt in SQL, so it must match the select above
                ' exactly, spaces included, for the combined key to match.
                st = "select sum(OpeningQty) from Commo where Commodity&' * '&Location=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                ds11 = New DataSet
                r11 = adp.Fill(ds11, "cha")
                If Not (ds11.Tables("cha").Rows(0).Item(0).ToString = "") Then
                    openQty = ds11.Tables("cha").Rows(0).Item(0).ToString
                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                    ds1C = New DataSet
                    r1C = adp.Fill(ds1C, "cha")
                    If Not (r1C = 0) Then
                        CosRS = ds1C.Tables("cha").Rows(0).Item(1).ToString
                    End If

                End If


                ' Purchases are filtered on the same combined commodity-and-location expression,
                ' from the start date onward.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId " & _
                    " and Commodity&' * '&Location=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds12 = New DataSet
                r12 = adp.Fill(ds12, "cha")
                If Not (ds12.Tables("cha").Rows(0).Item(0).ToString = "") Then
                    PurQty = ds12.Tables("cha").Rows(0).Item(0).ToString
                    CosPRS = ds12.Tables("cha").Rows(0).Item(1).ToString
                End If


                ' Issues are filtered on the same combined key and the same start date.
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii " & _
                    "where mm.Issue_Id=ii.Issue_Id and Commodity&' * '&Location=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds13 = New DataSet
                r13 = adp.Fill(ds13, "cha")
                If Not (ds13.Tables("cha").Rows(0).Item(0).ToString = "") Then
                    IssueQty = ds13.Tables("cha").Rows(0).Item(0).ToString
                End If


                ' Unlike balALL, the quantity is rounded to three decimals before it is used for
                ' the amount and for CommoTemp.
                Qty = Format((openQty + PurQty - IssueQty), "0.000")
                RATE = Format(((CosRS + CosPRS) / 2), "0.00")
                AMOUNT = Qty * RATE

                st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?," & Qty & "," & RATE & "," & AMOUNT & ",?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", Commodity)
                cmd.Parameters.AddWithValue("?", Title)
                cmd.ExecuteNonQuery()

                ' Overwrites the opening quantity of the matching CommoTemp rows with the computed
                ' closing balance.
                st = "update CommoTemp set OpeningQty=" & Qty & " where Commodity&' * '&Location=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", Commodity)
                cmd.ExecuteNonQuery()
            Next

            ' The header stamp and the name-plus-title merge run once, after the loop, over all
            ' inserted rows.
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"
            Dim s As New RepotPRINT
            s.Show()


        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Same valuation as balALL, except that a commodity is reported only if it had purchase or
    ''' issue quantity since the start date.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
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
            If Not (r = 0) Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If

            Dim openQty As Double
            Dim PurQty As Double
            Dim IssueQty As Double
            Dim CosPRS As Double
            Dim CosRS As Double
            Dim RATE As Single
            Dim AMOUNT As Double

            Dim Qty As Double
            Dim Commodity As String
            Dim Location As String
            Dim Title As String
            Dim ds, ds11, ds12, ds13, ds1C As DataSet
            Dim r11, r12, r13, r1C As Integer
            Dim n As Integer


            st = "select distinct Commodity from Commo"
            st = "select distinct Commodity&'*'&Unit from Commo"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            n = adp.Fill(ds, "cha")


            Dim PUR As Integer
            Dim ISS As Integer
            Dim i As Integer
            Dim ch As String
            For i = 0 To n - 1
                openQty = 0
                PurQty = 0
                IssueQty = 0
                CosRS = 0
                CosPRS = 0

                ch = ds.Tables("cha").Rows(i).Item(0).ToString
                Commodity = ch.Substring(0, ch.IndexOf("*"))
                Title = ch.Substring(ch.IndexOf("*") + 1)


                ' Opening stock is summed over every Commo row for the commodity, whatever its
                ' unit.
                st = "select sum(OpeningQty) from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                ds11 = New DataSet
                r11 = adp.Fill(ds11, "cha")
                If Not (ds11.Tables("cha").Rows(0).Item(0).ToString = "") Then
                    openQty = ds11.Tables("cha").Rows(0).Item(0).ToString
                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                    ds1C = New DataSet
                    r1C = adp.Fill(ds1C, "cha")
                    If Not (r1C = 0) Then
                        CosRS = ds1C.Tables("cha").Rows(0).Item(1).ToString
                    End If

                End If

                PUR = 0
                ' This is the same purchase query as in balALL, with the commodity and start date
                ' bound in that order.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId " & _
                    " and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds12 = New DataSet
                r12 = adp.Fill(ds12, "cha")
                If Not (ds12.Tables("cha").Rows(0).Item(0).ToString = "") Then
                    PurQty = ds12.Tables("cha").Rows(0).Item(0).ToString
                    CosPRS = ds12.Tables("cha").Rows(0).Item(1).ToString
                    PUR = 1
                End If

                ISS = 0
                ' Issues are counted only from the start date onward, like purchases.
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii " & _
                    "where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", Commodity)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds13 = New DataSet
                r13 = adp.Fill(ds13, "cha")
                If Not (ds13.Tables("cha").Rows(0).Item(0).ToString = "") Then
                    IssueQty = ds13.Tables("cha").Rows(0).Item(0).ToString
                    ISS = 1
                End If


                ' The quantity, rate and amount are derived exactly as in balALL.
                Qty = openQty + PurQty - IssueQty
                RATE = Format(((CosRS + CosPRS) / 2), "0.00")
                AMOUNT = Qty * RATE


                ' The row is skipped only when both sums are zero. An item carrying only opening
                ' stock is left out, while 10 purchased and 10 issued still produces a row with no
                ' net movement.
                If Not (PurQty = 0 And IssueQty = 0) Then
                    st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?," & Qty & "," & RATE & "," & AMOUNT & ",?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", Commodity)
                    cmd.Parameters.AddWithValue("?", Title)
                    cmd.ExecuteNonQuery()
                End If

            Next

            ' The header values and the report query match the other two handlers, so the same
            ' report layout is used.
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"
            Dim s As New RepotPRINT
            s.Show()


        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region


End Class
