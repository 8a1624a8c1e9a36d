' Rebuilds per-location stock ledgers for one commodity. The click handler checks that the
' commodity has opening data in Commo, then calls createStockFile once for each distinct location.
' That method recreates or empties a table named by StockTable, seeds it with the opening quantity
' on the start date, and adds daily totals of purchases, incoming transfers, issues, outgoing
' transfers and shortages up to dp.Text. Each built ledger is recorded in arr, passed to
' stockCommNew and finally listed in the stock table. The methods share form-level fields for the
' connection, command, adapter, SQL text and start date, and createStockFile expects cn to be open
' already.
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the ledger for one location (lnam) and commodity (lchh), with one row per date keyed
    ''' by SDate. Each movement query groups by date, and each date's total is first added to an
    ''' existing row by UPDATE. A new row is inserted only when that UPDATE touches no row, so a
    ''' date found in several sources ends up in a single row. The method never opens or closes the
    ''' connection.
    ''' </summary>
    Sub createStockFile(ByVal lnam As String, ByVal lchh As String)
        Dim openQty As Double
        Dim openRate As Double
        Dim ds As DataSet
        Dim rty As Integer
        Dim rcnt As Integer
        Dim dat As String
        Dim dat1 As String
        Dim dat2 As String
        Dim fkp As Integer

        Dim updnoo As Integer
        Dim qtyx As String
        Dim stocInx As String
        Dim openBag As Double

        Dim dayQty As String
        Dim updnrr As Integer

        Dim ds2 As DataSet
        Dim rty2 As Integer
        Dim rcnt2 As Integer

        Dim dati As String
        Dim updnd As Integer

        openQty = 0
        openRate = 0
        openBag = 0
        ds1 = New DataSet
        ' Parameters are positional, so the commodity is added before the location to match the
        ' placeholder order. If no row matches, openQty stays 0 and startDat keeps whatever value
        ' it held before.
        st = "select * from Commo  where Commodity=? and Location=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", lchh)
        adp.SelectCommand.Parameters.AddWithValue("?", lnam)
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            ' Column 3 is read as the start date and column 2 as the opening quantity, by position
            ' in Commo's column order.
            startDat = ds1.Tables("cha").Rows(0)(3).ToString
            openQty = CDbl(ds1.Tables("cha").Rows(0)(2).ToString)
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim tbl As String = StockTable(lnam, lchh)

        Try
            ' SDate is a text primary key, so dates are matched as strings, exactly as the source
            ' queries return them.
            st = "CREATE TABLE " & tbl & "(SDate text primary key,OpeBag number,OpeQty number,OpeRat number,OpeAmt number," & _
      "PurBag number,PurQty number,PurRat number,PurAmt number,IssBag number,IssQty number,IssRat number,IssAmt number)"

            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            st = "delete from " & tbl
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        End Try

        ' The opening quantity goes into OpeQty. OpeBag, OpeRat and OpeAmt stay zero here because
        ' openBag and openRate are zero.
        st = "insert into " & tbl & " values(?," & openBag & "," & openQty & "," & openRate & "," & openRate * openQty & ",0,0,0,0,0,0,0,0)"
        cmd = New OleDb.OleDbCommand(st, cn)
        cmd.Parameters.AddWithValue("?", startDat)
        fkp = cmd.ExecuteNonQuery

        ' The window runs from startDat to dp.Text inclusive, and both the bounds and the stored
        ' dates pass through cdate, so they are compared as dates rather than as text.
        st = "select Purchase_Date,sum(Qty) from PurchaseItemPost where Commodity=? and Location=? and cdate(Purchase_Date)>=cdate(?) and cdate(Purchase_Date)<=cdate(?) group by Purchase_Date"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", lchh)
        adp.SelectCommand.Parameters.AddWithValue("?", lnam)
        adp.SelectCommand.Parameters.AddWithValue("?", startDat)
        adp.SelectCommand.Parameters.AddWithValue("?", dp.Text)
        ds = New DataSet
        rcnt = adp.Fill(ds, "cha")
        For rty = 0 To rcnt - 1
            dat1 = ds.Tables("cha").Rows(rty)(0).ToString
            dat = 0
            dayQty = ds.Tables("cha").Rows(rty)(1).ToString
            qtyx = 0
            stocInx = 0
            ' dayQty is the summed quantity as text and is concatenated into the SQL, and PurAmt
            ' receives the same figure as PurQty. Example: 40 units purchased on a date that has
            ' no row yet give an inserted row with PurQty 40 and PurAmt 40.
            st = "Update " & tbl & " set PurQty=PurQty+" & dayQty & ",PurAmt=PurAmt+" & dayQty & " where  SDate=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dat1)
            updnoo = cmd.ExecuteNonQuery
            If updnoo = 0 Then
                st = "insert into " & tbl & " values(?,0,0,0,0," & 0 & "," & dayQty & "," & 0 & "," & dayQty & ",0,0,0,0)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", dat1)
                cmd.ExecuteNonQuery()
            End If
        Next

        ' Incoming transfers match ToSite against the location and add to PurQty and PurRat.
        ' Example: 15 units arriving on the same date as those 40 turn that row into PurQty 55,
        ' PurRat 15, PurAmt 40.
        st = "select TransferDate,sum(Qty) from SiteToSiteMaster m, SiteToSiteItem i  where m.Id=i.Id and Commodity=? and ToSite=? and cdate(TransferDate)>=cdate(?) and cdate(TransferDate)<=cdate(?) group by TransferDate"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", lchh)
        adp.SelectCommand.Parameters.AddWithValue("?", lnam)
        adp.SelectCommand.Parameters.AddWithValue("?", startDat)
        adp.SelectCommand.Parameters.AddWithValue("?", dp.Text)
        ds = New DataSet
        rcnt = adp.Fill(ds, "cha")
        For rty = 0 To rcnt - 1
            dat1 = ds.Tables("cha").Rows(rty)(0).ToString
            dat = 0
            dayQty = ds.Tables("cha").Rows(rty)(1).ToString
            qtyx = 0
            stocInx = 0
            st = "Update " & tbl & " set PurQty=PurQty+" & dayQty & ",PurRat=PurRat+" & dayQty & " where  SDate=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dat1)
            updnoo = cmd.ExecuteNonQuery
            If updnoo = 0 Then
                st = "insert into " & tbl & " values(?,0,0,0,0," & 0 & "," & dayQty & "," & dayQty & "," & 0 & ",0,0,0,0)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", dat1)
                cmd.ExecuteNonQuery()
            End If
        Next

        ' Issues add to IssQty and IssAmt, mirroring the purchase columns on the outgoing side.
        st = "select Issue_Date,sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and Location=?  and cdate(Issue_Date)>=cdate(?) and cdate(Issue_Date)<=cdate(?) group by Issue_Date"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", lchh)
        adp.SelectCommand.Parameters.AddWithValue("?", lnam)
        adp.SelectCommand.Parameters.AddWithValue("?", startDat)
        adp.SelectCommand.Parameters.AddWithValue("?", dp.Text)
        ds2 = New DataSet
        rcnt2 = adp.Fill(ds2, "cha")
        For rty2 = 0 To rcnt2 - 1
            dat1 = ds2.Tables("cha").Rows(rty2)(0).ToString
            dat = 0
            dayQty = 0
            dayQty = ds2.Tables("cha").Rows(rty2)(1).ToString
            st = "Update " & tbl & " set IssQty=IssQty+" & dayQty & ",IssAmt=IssAmt+" & dayQty & " where  SDate=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dat1)
            updnoo = cmd.ExecuteNonQuery
            If updnoo = 0 Then
                st = "insert into " & tbl & " values(?,0,0,0,0,0,0,0,0," & 0 & "," & dayQty & "," & 0 & "," & dayQty & ")"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", dat1)
                cmd.ExecuteNonQuery()
            End If
        Next

        ' Outgoing transfers match FromSite and add to IssQty and IssRat, so IssQty holds issues
        ' and transfers out together.
        st = "select TransferDate,sum(Qty) from SiteToSiteMaster m, SiteToSiteItem i  where m.Id=i.Id and Commodity=? and FromSite=? and cdate(TransferDate)>=cdate(?) and cdate(TransferDate)<=cdate(?) group by TransferDate"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", lchh)
        adp.SelectCommand.Parameters.AddWithValue("?", lnam)
        adp.SelectCommand.Parameters.AddWithValue("?", startDat)
        adp.SelectCommand.Parameters.AddWithValue("?", dp.Text)
        ds = New DataSet
        rcnt = adp.Fill(ds, "cha")
        For rty = 0 To rcnt - 1
            dat2 = ds.Tables("cha").Rows(rty)(0).ToString
            dat = 0
            dayQty = ds.Tables("cha").Rows(rty)(1).ToString
            qtyx = 0
            stocInx = 0
            st = "Update " & tbl & " set IssQty=IssQty+" & dayQty & ",IssRat=IssRat+" & dayQty & " where  SDate=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dat2)
            updnrr = cmd.ExecuteNonQuery
            If updnrr = 0 Then
                st = "insert into " & tbl & " values(?,0,0,0,0,0,0,0,0," & 0 & "," & dayQty & "," & dayQty & "," & 0 & ")"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", dat2)
                cmd.ExecuteNonQuery()
            End If
        Next

        ' Shortages also match FromSite and add the quantity to both IssBag and IssQty. An
        ' inserted row puts it in those two columns and leaves IssRat and IssAmt at 0.
        st = "select tDate,sum(Qty) from ShortageMaster m, ShortageItem i  where m.Id=i.Id and Commodity=? and FromSite=? and cdate(tDate)>=cdate(?) and cdate(tDate)<=cdate(?) group by tDate"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", lchh)
        adp.SelectCommand.Parameters.AddWithValue("?", lnam)
        adp.SelectCommand.Parameters.AddWithValue("?", startDat)
        adp.SelectCommand.Parameters.AddWithValue("?", dp.Text)
        ds = New DataSet
        rcnt = adp.Fill(ds, "cha")
        For rty = 0 To rcnt - 1
            dati = ds.Tables("cha").Rows(rty)(0).ToString
            dat = 0
            dayQty = ds.Tables("cha").Rows(rty)(1).ToString
            qtyx = 0
            stocInx = 0
            st = "Update " & tbl & " set IssBag=IssBag+" & dayQty & ",IssQty=IssQty+" & dayQty & " where  SDate=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dati)
            updnd = cmd.ExecuteNonQuery
            If updnd = 0 Then
                st = "insert into " & tbl & " values(?,0,0,0,0,0,0,0,0," & dayQty & "," & dayQty & "," & 0 & "," & 0 & ")"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", dati)
                cmd.ExecuteNonQuery()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Names the ledger Stock&lt;location&gt;_&lt;commodity&gt; and wraps it in brackets so names
    ''' with spaces still form one identifier. A bracket inside either name would end the quoting
    ''' early, so such names are rejected. Example: location North and commodity Rice give
    ''' [StockNorth_Rice].
    ''' </summary>
    Private Function StockTable(ByVal lnam As String, ByVal lchh As String) As String
        Dim tnam As String = "Stock" & lnam & "_" & lchh
        If tnam.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid stock table name: " & tnam)
        End If
        Return "[" & tnam & "]"
    End Function


    Private Sub StockItemBased_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ix As Integer
        Dim shin As Integer
        Dim ds As DataSet
        Dim rty As Integer
        Dim rcnt As Integer

        Dim commodity, locName, stockName As String

        Dim stockItem As String
        Dim commFailed As Boolean = False


        If cnam.Text = "" Then
            MsgBox("Empty Item Name.")
            Exit Sub
        End If
        ' arr is reset to one element whose slot 0 stays unused. Entries start at index 1, so
        ' later loops run from 1 to arr.Length - 1; with two locations, arr ends with length 3.
        ReDim arr(0)
        ix = 0

        If cn.State = ConnectionState.Closed Then cn.Open()
        ds1 = New DataSet
        ' Any Commo row for the commodity is enough to continue. Inside createStockFile, startDat
        ' is replaced by the location's own row when one exists.
        st = "select * from Commo  where Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0)(3).ToString
        Else
            MsgBox("Opening Data Not Present.")
            cn.Close()
            Exit Sub
        End If

        Try
            st = "select distinct Location from Commo where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            ds = New DataSet
            rcnt = adp.Fill(ds, "cha")
            For rty = 0 To rcnt - 1
                locName = ds.Tables("cha").Rows(rty)(0).ToString
                commodity = cnam.Text
                ' The entry goes into arr only after createStockFile returns, so a location that
                ' throws is not listed. The exception also ends the loop, so the remaining
                ' locations are skipped.
                createStockFile(locName, commodity)
                ix = ix + 1
                ReDim Preserve arr(ix)
                arr(ix) = locName & "_" & commodity
            Next
        Catch ex2 As Exception
            MsgBox(ex2.ToString)
        Finally
            cn.Close()
            ' The cursor is restored here, and the stockCommNew phase below sets it to waiting
            ' again.
            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.WaitCursor
        For shin = 1 To arr.Length - 1
            ' A failure for one entry is reported, and the other locations are still processed.
            Try
                stockName = arr(shin)
                stockCommNew(stockName)
            Catch ex22 As Exception
                commFailed = True
                MsgBox(ex22.ToString)
            End Try
        Next


        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The stock table is emptied, then refilled with one row per built ledger: its
            ' location_commodity key, an empty string and three zeros.
            st = "delete from stock"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For shin = 1 To arr.Length - 1
                stockItem = arr(shin)
                st = "insert into stock values(?,'',0,0,0)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", stockItem)
                cmd.ExecuteNonQuery()
            Next
            ' The success message appears only when no stockCommNew call failed.
            If Not commFailed Then MsgBox("Successfully Stock Register Created.")
        Catch ex3 As Exception
            MsgBox(ex3.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
