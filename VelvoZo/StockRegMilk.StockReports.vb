' Builds stock valuation reports for the milk stock register from an OleDb database, plus a
' site-name lookup. Each report handler clears RateAmtTemp and takes the opening date from the
' first CommoLocation row. For each item it sums opening quantity, purchases and issues since that
' date, then writes the closing quantity, an averaged rate and the amount into RateAmtTemp. The
' handlers then stamp a title and date range on every row, append the unit to the item name, and
' set the shared Type and stPrint before showing RepotPRINT. All handlers share the form fields
' cn, st, cmd, adp, ds1, r and startDat, opening cn when closed and closing it in Finally.
Imports System.Data.OleDb

Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reports one row per commodity-and-location pair, and also writes each pair's closing
    ''' quantity into CommoLocationTemp as its new OpeningQty.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The connection is opened only when closed, so a connection already open is reused;
            ' the Finally block closes it whichever way the handler ends.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Rows from any earlier report run are removed so the report shows only this run's
            ' items.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Refreshes CommoLocationTemp as a full copy of CommoLocation; if either statement
            ' throws, for instance when the table does not exist, the Catch builds it with SELECT
            ' INTO instead.
            Try
                st = "delete from CommoLocationTemp"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                st = "Insert into CommoLocationTemp select * from CommoLocation"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

            Catch ex As Exception
                st = "select * into CommoLocationTemp from CommoLocation"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()

            End Try


            ' The fourth column (index 3) of the first row returned becomes startDat, the lower
            ' bound for every purchase and issue query below; with no rows the handler stops after
            ' the message, and Finally still closes the connection and resets the cursor.
            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If
            ' The first query string is overwritten at once; the second yields keys shaped as
            ' Commodity * Location^Unit, e.g. commodity A, location B, unit kg give "A * B^kg".
            st = "select Commodity&' * '&Location from CommoLocation"
            st = "select Commodity&' * '&Location&'^'&Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            Dim d1 As New DataSet
            Dim howMy As Integer = adp.Fill(d1, "cha")
            Dim i As Integer
            For i = 0 To howMy - 1
                Dim open, purch, issu, total, rate, prate As Double
                open = 0 : purch = 0 : issu = 0 : rate = 0 : prate = 0
                Dim itemfirst As String = d1.Tables("cha").Rows(i).Item(0).ToString
                ' Splits at the first caret, so "A * B^kg" gives iItem "A * B" and iunit "kg";
                ' single quotes are doubled so the values can sit inside SQL string literals.
                Dim iItem As String = itemfirst.Substring(0, itemfirst.IndexOf("^")).Replace("'", "''")
                Dim iunit As String = itemfirst.Substring(itemfirst.IndexOf("^") + 1).Replace("'", "''")
                ' SUM over no matching rows returns NULL, whose ToString is empty, so open stays 0
                ' and the CommoNot rate lookup is skipped for that item.
                st = "select sum(OpeningQty) from CommoLocation where Commodity&' * '&Location='" & iItem & "'"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds7 As New DataSet
                Dim tme1 As Integer = adp.Fill(ds7, "cha")
                If ds7.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    open = ds7.Tables("cha").Rows(0).Item(0).ToString
                    ' The opening rate is read from the second column (index 1) of the first
                    ' CommoNot row whose Commodity belongs to the pair.
                    st = "select * from CommoNot where Commodity in (select Commodity from CommoLocation where Commodity&' * '&Location='" & iItem & "')"
                    adp = New OleDbDataAdapter(st, cn)
                    Dim ds8 As New DataSet
                    Dim tme2 As Integer = adp.Fill(ds8, "cha")
                    If tme2 <> 0 Then
                        rate = ds8.Tables("cha").Rows(0).Item(1).ToString
                    End If
                End If

                ' Purchases are matched on the same concatenated key and limited to dates on or
                ' after startDat; cdate turns both sides into dates so the comparison is by date,
                ' not by text.
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId " & _
                        " and Commodity&' * '&Location='" & iItem & "' and cdate(Purchase_Date)>=cdate('" & startDat & "')"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds2 As New DataSet
                Dim tme As Integer = adp.Fill(ds2, "cha")
                If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    purch = ds2.Tables("cha").Rows(0).Item(0).ToString
                    prate = ds2.Tables("cha").Rows(0).Item(1).ToString
                End If

                ' Issues use the same key and date bound, so closing stock is opening plus
                ' purchases minus issues over one common period.
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id" & _
                    " and Commodity&' * '&Location='" & iItem & "' and cdate(Issue_Date)>=cdate('" & startDat & "')"
                adp = New OleDbDataAdapter(st, cn)
                ' This local ds1 hides the form-level ds1 inside the loop, leaving the field
                ' filled by the CommoLocation query untouched.
                Dim ds1 As New DataSet
                Dim tem As Integer = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issu = ds1.Tables("cha").Rows(0).Item(0).ToString
                End If

                ' The closing quantity is rounded to three decimals by formatting it as text and
                ' converting it back to Double.
                total = Format(open + purch - issu, "0.000")
                ' The rate is the mean of the opening rate and the average purchase rate, rounded
                ' to two decimals: rate 40 and prate 44 give 42.00, and a total of 10.5 then gives
                ' an amount of 441.
                Dim rat As Single = Format((rate + prate) / 2, "0.00")
                Dim amoun As Double = total * rat

                ' Numbers are concatenated into the SQL unquoted and the unit goes into Title,
                ' which the later update appends to iName.
                st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(" & _
                        "'" & iItem & "'," & total & "," & rat & "," & amoun & ",'" & iunit & "')"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
                ' The copy's OpeningQty is replaced by the closing quantity, so after the loop
                ' CommoLocationTemp holds closing balances per pair.
                st = "update CommoLocationTemp set OpeningQty=" & total & " where Commodity&' * '&Location='" & iItem & "'"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Next
            ' Every row gets the same title and range text, e.g. startDat followed by " To " and
            ' dp2.Text; the queries above filter only by startDat.
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate='" & startDat & " To " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Appends the unit to each name, so "A * B" with Title kg becomes "A * B      in
            ' kg".
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Type and stPrint are shared values assigned before the report form is created and
            ' shown.
            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"
            Dim rpt As New RepotPRINT
            rpt.Show()

        Catch ex As Exception
            ' Any failure, including a bad date or number in the built SQL, is shown as the full
            ' exception text.
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Reports one row per commodity and unit, summed over all locations, and keeps only items that
    ''' had purchases or issues since the opening date.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If
            st = "select distinct Commodity from CommoLocation"
            ' Keys are Commodity*Unit; since DISTINCT works on the joined text, a commodity stored
            ' with two units yields two rows, and each row's sums, filtered by Commodity only,
            ' cover both units.
            st = "select distinct Commodity&'*'&Unit from CommoLocation"

            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim howMy As Integer = adp.Fill(ds, "cha")
            Dim i As Integer
            For i = 0 To howMy - 1
                Dim open, purch, issu, total, rate, prate As Double
                open = 0 : purch = 0 : issu = 0 : rate = 0 : prate = 0
                Dim itemfirst As String = ds.Tables("cha").Rows(i).Item(0).ToString
                ' Splits at the first asterisk, e.g. "A*kg" gives iItem "A" and iunit "kg".
                Dim iItem As String = itemfirst.Substring(0, itemfirst.IndexOf("*")).Replace("'", "''")
                Dim iunit As String = itemfirst.Substring(itemfirst.IndexOf("*") + 1).Replace("'", "''")
                ' Sums opening quantity over every location holding this commodity.
                st = "select sum(OpeningQty) from CommoLocation where Commodity='" & iItem & "'"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds7 As New DataSet
                Dim tme1 As Integer = adp.Fill(ds7, "cha")
                If ds7.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    open = ds7.Tables("cha").Rows(0).Item(0).ToString
                    st = "select * from CommoNot where Commodity='" & iItem & "'"
                    adp = New OleDbDataAdapter(st, cn)
                    Dim ds8 As New DataSet
                    Dim tme2 As Integer = adp.Fill(ds8, "cha")
                    If tme2 <> 0 Then
                        rate = ds8.Tables("cha").Rows(0).Item(1).ToString
                    End If
                End If

                Dim iCha As Integer = 0
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId " & _
                        " and Commodity='" & iItem & "' and cdate(Purchase_Date)>=cdate('" & startDat & "')"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds2 As New DataSet
                Dim tme As Integer = adp.Fill(ds2, "cha")
                If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    purch = ds2.Tables("cha").Rows(0).Item(0).ToString
                    prate = ds2.Tables("cha").Rows(0).Item(1).ToString
                    iCha = 1
                End If

                Dim iCha2 As Integer = 0
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id" & _
                    " and Commodity='" & iItem & "' and cdate(Issue_Date)>=cdate('" & startDat & "')"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds1 As New DataSet
                Dim tem As Integer = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issu = ds1.Tables("cha").Rows(0).Item(0).ToString
                    iCha2 = 1
                End If

                ' Unlike the per-location report, the total is not rounded before being stored.
                total = open + purch - issu
                Dim rat As Single = Format((rate + prate) / 2, "0.00")
                Dim amoun As Double = total * rat
                ' A row is written only when purchases or issues are nonzero; an item with opening
                ' stock but no movement is left out here and appears in the Button8 report
                ' instead.
                If Not (purch = 0 And issu = 0) Then
                    st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(" & _
                            "'" & iItem & "'," & total & "," & rat & "," & amoun & ",'" & iunit & "')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If
            Next
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate='" & startDat & " To " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"
            Dim rpt As New RepotPRINT
            rpt.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Builds the same per-commodity figures as Button7 but keeps only items with no purchases and
    ''' no issues since the opening date.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If
            st = "select distinct Commodity from CommoLocation"
            st = "select distinct Commodity&'*'&Unit from CommoLocation"

            adp = New OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            Dim howMy As Integer = adp.Fill(ds, "cha")
            Dim i As Integer
            For i = 0 To howMy - 1
                Dim open, purch, issu, total, rate, prate As Double
                open = 0 : purch = 0 : issu = 0 : rate = 0 : prate = 0
                Dim itemfirst As String = ds.Tables("cha").Rows(i).Item(0).ToString
                Dim iItem As String = itemfirst.Substring(0, itemfirst.IndexOf("*")).Replace("'", "''")
                Dim iunit As String = itemfirst.Substring(itemfirst.IndexOf("*") + 1).Replace("'", "''")
                st = "select sum(OpeningQty) from CommoLocation where Commodity='" & iItem & "'"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds7 As New DataSet
                Dim tme1 As Integer = adp.Fill(ds7, "cha")
                If ds7.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    open = ds7.Tables("cha").Rows(0).Item(0).ToString
                    st = "select * from CommoNot where Commodity='" & iItem & "'"
                    adp = New OleDbDataAdapter(st, cn)
                    Dim ds8 As New DataSet
                    Dim tme2 As Integer = adp.Fill(ds8, "cha")
                    If tme2 <> 0 Then
                        rate = ds8.Tables("cha").Rows(0).Item(1).ToString
                    End If
                End If
                Dim iCha As Integer = 0

                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId " & _
                        " and Commodity='" & iItem & "' and cdate(Purchase_Date)>=cdate('" & startDat & "')"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds2 As New DataSet
                Dim tme As Integer = adp.Fill(ds2, "cha")
                If ds2.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    purch = ds2.Tables("cha").Rows(0).Item(0).ToString
                    prate = ds2.Tables("cha").Rows(0).Item(1).ToString
                    iCha = 1
                End If

                Dim iCha2 As Integer = 0

                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id" & _
                    " and Commodity='" & iItem & "' and cdate(Issue_Date)>=cdate('" & startDat & "')"
                adp = New OleDbDataAdapter(st, cn)
                Dim ds1 As New DataSet
                Dim tem As Integer = adp.Fill(ds1, "cha")
                If ds1.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                    issu = ds1.Tables("cha").Rows(0).Item(0).ToString
                    iCha2 = 1
                End If
                total = open + purch - issu
                Dim rat As Single = Format((rate + prate) / 2, "0.00")
                Dim amoun As Double = total * rat
                ' With purch and issu both 0, total equals the opening quantity, e.g. opening 12
                ' gives Qty 12 and an amount of 12 times half the opening rate.
                If (purch = 0 And issu = 0) Then
                    st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(" & _
                            "'" & iItem & "'," & total & "," & rat & "," & amoun & ",'" & iunit & "')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End If
            Next
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate='" & startDat & " To " & dp2.Text & "'"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"
            Dim rpt As New RepotPRINT
            rpt.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub cnam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds a SiteName query over CommoMilk and passes it to filter together with a flag for
    ''' whether a single site was chosen.
    ''' </summary>
    Private Sub details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles details.Click
        Me.Cursor = Cursors.WaitCursor
        Dim cha As Integer = 0
        ' An empty site box or "NA" selects every site with flag 0; any other text selects that
        ' one site, with quotes doubled, and sets the flag to 1.
        If God.Text = "" Or God.Text = "NA" Then
            st = "select  SiteName from CommoMilk"
        Else
            st = "select  SiteName from CommoMilk where SiteName='" & God.Text.Replace("'", "''") & "'"
            cha = 1
        End If
        filter(st, cha)

    End Sub



End Class
