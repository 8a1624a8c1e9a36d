Imports System.Data.OleDb
Namespace Global.StoreApp2425
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one register table for location lnam and commodity lchh. It writes an opening row at
    ''' startDat, then one row per date holding that date's totals from five sources. The caller
    ''' must have cn open, because the commands here run directly on it. Any exception after the
    ''' table setup goes to the caller.
    ''' </summary>
    Public Sub createStockFile(ByVal lnam As String, ByVal lchh As String)
        Dim ds, dsIss As DataSet

        Dim oBal As Double = 0
        Dim oRat As Double = 0
        Dim oBag As Double = 0
        Dim tbl As String = StockTableName(lnam, lchh)
        ds1 = New DataSet
        st = "select * from CommoLocation  where Commodity=? and Location=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        adp.SelectCommand.Parameters.AddWithValue("@Location", lnam)
        ' r, ds1 and startDat are shared form fields. When the pair has no CommoLocation row,
        ' startDat keeps whatever the caller set and oBal stays 0.
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            ' Column 2 is the opening quantity. oBag and oRat are never read from data, so the
            ' opening row holds 0 bags, 0 rate and 0 amount.
            oBal = CDbl(ds1.Tables("cha").Rows(0).Item(2).ToString)
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim b, c As String
        Dim aBag, aQty, aRat, aAmt As String
        Dim PB, PQ As Integer

        Dim IQ As Integer

        Dim ii, jj, sr As Integer

        Dim ss, sd, sss, ll As Integer
        Dim sDate, sBag, sQty, sRat As String
        Dim cnt, cntIss As Integer

        ' CREATE TABLE fails when the register already exists, and the Catch then empties it
        ' instead, so each run rebuilds the table from scratch. If the delete also fails, that
        ' exception goes to the caller.
        Try
            ' SDate is the primary key, so the table holds at most one row per date text, and
            ' later sources merge into that row.
            st = "CREATE TABLE " & tbl & "(SDate text primary key,OpeBag number,OpeQty number,OpeRat number,OpeAmt number,PurBag number,PurQty number,PurRat number,PurAmt number,IssBag number,IssQty number,IssRat number,IssAmt number)"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            st = "delete from " & tbl
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        End Try
        ' The opening row is keyed by startDat's text, so movements whose date text equals it add
        ' onto this row.
        st = "insert into " & tbl & " values(?," & oBag & "," & oBal & "," & oRat & "," & oRat * oBal & ",0,0,0,0,0,0,0,0)"
        cmd = New OleDbCommand(st, cn)
        cmd.Parameters.AddWithValue("@SDate", startDat)
        PB = cmd.ExecuteNonQuery()
        ' Both bounds are inclusive, from startDat through dp.Text. Grouping is on the stored date
        ' text, so each distinct text gives one summed row.
        st = "select Purchase_Date,sum(Qty) from PurchaseItemPost where Commodity=? and Location=? and cdate(Purchase_Date)>=cdate(?) and cdate(Purchase_Date)<=cdate(?) group by Purchase_Date"

        adp = New OleDbDataAdapter(st, cn)
        ' AddRangeParameters fills the four ? marks in order: commodity, location, start date, end
        ' date.
        AddRangeParameters(adp, lchh, lnam, dp.Text)
        ds = New DataSet
        cnt = adp.Fill(ds, "cha")

        For ii = 0 To cnt - 1
            b = ds.Tables("cha").Rows(ii).Item(0).ToString ' Purchase_Date
            aBag = 0
            aQty = ds.Tables("cha").Rows(ii).Item(1).ToString ' Qty
            aRat = 0
            aAmt = 0
            ' The code updates first and inserts only when no row matched, since ExecuteNonQuery
            ' returns 0 rows affected when the date has no row yet. For example, 5 bought on a
            ' date that already has a row adds 5 to PurQty and PurAmt; on a new date it inserts a
            ' row with 5 in both.
            st = "Update " & tbl & " set PurQty=PurQty+" & aQty & ",PurAmt=PurAmt+" & aQty & " where  SDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@SDate", b)
            PQ = cmd.ExecuteNonQuery
            If PQ = 0 Then
                ' The values follow the column order of the CREATE TABLE above, so the sixth to
                ' ninth values fill PurBag, PurQty, PurRat and PurAmt.
                st = "insert into " & tbl & " values(?,0,0,0,0," & aBag & "," & aQty & "," & aRat & "," & aQty & ",0,0,0,0)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@SDate", b)
                cmd.ExecuteNonQuery()
            End If

        Next
        ' Transfers into this site count as receipts. They add to PurQty and use PurRat rather
        ' than PurAmt as their second column, which keeps the two receipt sources apart.
        st = "select TransferDate,sum(Qty) from SiteToSiteMaster m, SiteToSiteItem i  where m.Id=i.Id and Commodity=? and ToSite=? and cdate(TransferDate)>=cdate(?) and cdate(TransferDate)<=cdate(?) group by TransferDate"

        adp = New OleDbDataAdapter(st, cn)
        AddRangeParameters(adp, lchh, lnam, dp.Text)
        ds = New DataSet
        cnt = adp.Fill(ds, "cha")

        For jj = 0 To cnt - 1
            c = ds.Tables("cha").Rows(jj).Item(0).ToString
            aBag = 0
            aQty = ds.Tables("cha").Rows(jj).Item(1).ToString ' Qty
            aRat = 0
            aAmt = 0
            st = "Update " & tbl & " set PurQty=PurQty+" & aQty & ",PurRat=PurRat+" & aQty & " where  SDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@SDate", c)
            PQ = cmd.ExecuteNonQuery
            If PQ = 0 Then
                st = "insert into " & tbl & " values(?,0,0,0,0," & aBag & "," & aQty & "," & aQty & "," & aBag & ",0,0,0,0)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@SDate", c)
                cmd.ExecuteNonQuery()
            End If

        Next
        ' Issues at this site add to IssQty and IssAmt.
        st = "select Issue_Date,sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and Location=?  and cdate(Issue_Date)>=cdate(?) and cdate(Issue_Date)<=cdate(?) group by Issue_Date"
        adp = New OleDbDataAdapter(st, cn)
        AddRangeParameters(adp, lchh, lnam, dp.Text)
        dsIss = New DataSet
        cntIss = adp.Fill(dsIss, "cha")

        For sr = 0 To cntIss - 1
            c = dsIss.Tables("cha").Rows(sr).Item(0).ToString ' Issue_Date
            aBag = 0
            aQty = 0
            aQty = dsIss.Tables("cha").Rows(sr).Item(1).ToString ' Qty
            st = "Update " & tbl & " set IssQty=IssQty+" & aQty & ",IssAmt=IssAmt+" & aQty & " where  SDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@SDate", c)
            IQ = cmd.ExecuteNonQuery
            If IQ = 0 Then
                st = "insert into " & tbl & " values(?,0,0,0,0,0,0,0,0," & aBag & "," & aQty & ",0," & aQty & ")"

                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@SDate", c)
                cmd.ExecuteNonQuery()
            End If

        Next
        ' Transfers out of this site (FromSite) add to IssQty and IssRat.
        st = "select TransferDate,sum(Qty) from SiteToSiteMaster m, SiteToSiteItem i  where m.Id=i.Id and Commodity=? and FromSite=? and cdate(TransferDate)>=cdate(?) and cdate(TransferDate)<=cdate(?) group by TransferDate"
        adp = New OleDbDataAdapter(st, cn)
        AddRangeParameters(adp, lchh, lnam, dp.Text)
        ds = New DataSet
        cnt = adp.Fill(ds, "cha")

        For ss = 0 To cnt - 1
            sDate = ds.Tables("cha").Rows(ss).Item(0).ToString
            sBag = 0
            sQty = ds.Tables("cha").Rows(ss).Item(1).ToString ' Qty
            sRat = 0
            aAmt = 0
            st = "Update " & tbl & " set IssQty=IssQty+" & sQty & ",IssRat=IssRat+" & sQty & " where  SDate=?"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@SDate", sDate)
            sss = cmd.ExecuteNonQuery
            If sss = 0 Then
                st = "insert into " & tbl & " values(?,0,0,0,0,0,0,0,0," & sBag & "," & sQty & "," & sQty & ",0)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@SDate", sDate)
                cmd.ExecuteNonQuery()
            End If

        Next
        ' Shortages at this site add to IssQty and IssBag. IssQty therefore sums all three
        ' outgoing sources, while IssBag, IssRat and IssAmt each hold only one source.
        st = "select tDate,sum(Qty) from ShortageMaster m, ShortageItem i  where m.Id=i.Id and Commodity=? and FromSite=? and cdate(tDate)>=cdate(?) and cdate(tDate)<=cdate(?) group by tDate"
        adp = New OleDbDataAdapter(st, cn)
        AddRangeParameters(adp, lchh, lnam, dp.Text)
        ds = New DataSet
        cnt = adp.Fill(ds, "cha")

        For sd = 0 To cnt - 1
            sDate = ds.Tables("cha").Rows(sd).Item(0).ToString
            sBag = 0
            sQty = ds.Tables("cha").Rows(sd).Item(1).ToString ' Qty
            sRat = 0
            aAmt = 0
            st = "Update " & tbl & " set IssBag=IssBag+" & sQty & ",IssQty=IssQty+" & sQty & " where  SDate=?"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@SDate", sDate)
            ll = cmd.ExecuteNonQuery
            If ll = 0 Then
                st = "insert into " & tbl & " values(?,0,0,0,0,0,0,0,0," & sQty & "," & sQty & ",0,0)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@SDate", sDate)
                cmd.ExecuteNonQuery()
            End If

        Next

    End Sub

    ''' <summary>
    ''' The name is "Stock" &amp; location &amp; "_" &amp; commodity wrapped in brackets, so spaces
    ''' are allowed; "North" and "Rice" give "[StockNorth_Rice]". A bracket in either name would end
    ''' or break the identifier, so such names are rejected with ArgumentException before any SQL
    ''' runs.
    ''' </summary>
    Private Function StockTableName(ByVal lnam As String, ByVal lchh As String) As String
        Dim name As String = "Stock" & lnam & "_" & lchh
        If name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid stock table name: " & name)
        End If
        Return "[" & name & "]"
    End Function

    ''' <summary>
    ''' OleDb binds by position, so these names are ignored and the adding order must match the ?
    ''' order in every range query. The lower bound reads the startDat field, so this must be called
    ''' after startDat is set.
    ''' </summary>
    Private Sub AddRangeParameters(ByVal da As OleDbDataAdapter, ByVal lchh As String, ByVal lnam As String, ByVal toDate As String)
        da.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        da.SelectCommand.Parameters.AddWithValue("@Location", lnam)
        da.SelectCommand.Parameters.AddWithValue("@FromDate", startDat)
        da.SelectCommand.Parameters.AddWithValue("@ToDate", toDate)
    End Sub
    ''' <summary>
    ''' Builds the register for the chosen commodity at every location listed for it in
    ''' CommoLocation, rebuilds each one, then replaces the stock list with their
    ''' "Location_Commodity" names.
    ''' </summary>
    Private Sub StockItemBased_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ii, xu As Integer
        Dim ds As DataSet
        Dim cnt As Integer
        If cnam.Text = "" Then
            MsgBox("Empty Item Name.")
            Exit Sub
        End If
        ReDim arr(0)
        Dim xx = 0
        ' cn is opened here, and Fill leaves an open connection open, which createStockFile needs
        ' for its direct commands.
        If cn.State = ConnectionState.Closed Then cn.Open()
        ds1 = New DataSet
        st = "select * from CommoLocation  where Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
        Else
            cn.Close()
            MsgBox("Opening Data Not Present.")
            Exit Sub
        End If
        Dim a, b As String
        Try
            st = "select distinct Location from CommoLocation where Commodity=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            ds = New DataSet
            cnt = adp.Fill(ds, "cha")
            ' Slot 0 of arr stays unused and each location adds one slot, so two locations give
            ' arr a length of 3.
            For ii = 0 To cnt - 1

                b = ds.Tables("cha").Rows(ii).Item(0).ToString
                a = cnam.Text
                createStockFile(b, a)
                xx = xx + 1
                ReDim Preserve arr(xx)
                arr(xx) = b & "_" & a

            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            ' Finally closes cn after the build loop, including on the Exit Sub above. The wait
            ' cursor is set again only afterwards, for the rebuild loop.
            cn.Close()
            Me.Cursor = Cursors.Default


        End Try

        Me.Cursor = Cursors.WaitCursor
        For xu = 1 To arr.Length - 1
            Try
                Dim comm As String = arr(xu)
                stockCommNew(comm)

            Catch ex As Exception
                ' A failure in any register stops the whole run here, before the stock list is
                ' touched, so the list keeps its previous names.
                MsgBox(ex.ToString)
                cn.Close()
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try


        Next
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The stock list is replaced, not merged, so afterwards it holds only this commodity's
            ' registers.
            st = "delete from stock"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For xu = 1 To arr.Length - 1

                Dim comm As String = arr(xu)
                ' Only the name is bound. The other four columns get a blank and three zeros.
                st = "insert into stock values(?,'',0,0,0)"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Name", comm)
                cmd.ExecuteNonQuery()
            Next
            MsgBox("Successfully Stock Register Created.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
End Namespace
