Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    Sub createStockFile(ByVal lnam As String, ByVal lchh As String)


        Dim ds As DataSet
        Dim rs As Integer
        Dim i As Integer
        Dim mOpeRat As Double = 0.0
        Dim mOpeQty As Double = 0.0
        Dim mOpe As Double = 0.0
        Dim recs As Integer
        Dim tbl As String = StockTable(lnam, lchh)
        ds1 = New DataSet
        st = "select * from CommoLocation  where Commodity=? and Location=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        adp.SelectCommand.Parameters.AddWithValue("@Location", lnam)
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
            mOpeQty = ds1.Tables("cha").Rows(0).Item(2).ToString
        End If


        Me.Cursor = Cursors.WaitCursor
        Try
            st = "CREATE TABLE " & tbl & "(SDate text primary key,OpeBag number,OpeQty number,OpeRat number," & _
              "OpeAmt number,PurBag number,PurQty number,PurRat number,PurAmt number,IssBag number,IssQty number,IssRat number,IssAmt number)"

            cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
        Catch ex As Exception
            st = "delete from " & tbl
            cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
        End Try

        st = "insert into " & tbl & " values('" & startDat & "'," & mOpe & "," & mOpeQty & "," & mOpeRat & "," & mOpeRat * mOpeQty & ",0,0,0,0,0,0,0,0)"
        cmd = New OleDb.OleDbCommand(st, cn)
        rs = cmd.ExecuteNonQuery()


        st = "select Purchase_Date,sum(Qty) from PurchaseItemPost where Commodity=? and Location=? and cdate(Purchase_Date)>=cdate(?) and cdate(Purchase_Date)<=cdate(?) group by Purchase_Date"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        adp.SelectCommand.Parameters.AddWithValue("@Location", lnam)
        adp.SelectCommand.Parameters.AddWithValue("@FromDate", startDat)
        adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        ds = New DataSet : recs = adp.Fill(ds, "cha")
        For i = 0 To recs - 1
            Dim purDate As String = ds.Tables("cha").Rows(i).Item(0).ToString
            Dim purBag As String = 0
            Dim purQty As String = ds.Tables("cha").Rows(i).Item(1).ToString
            Dim purRat As String = 0
            Dim purAmt As String = 0

            st = "Update " & tbl & " set PurQty=PurQty+" & purQty & ",PurAmt=PurAmt+" & purQty & " where  SDate='" & purDate & "'"
            cmd = New OleDb.OleDbCommand(st, cn) : rs = cmd.ExecuteNonQuery()
            If rs = 0 Then
                st = "insert into " & tbl & " values('" & purDate & "',0,0,0,0," & 0 & "," & purQty & "," & 0 & "," & purQty & ",0,0,0,0)"
                cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            End If
        Next



        st = "select TransferDate,sum(Qty) from SiteToSiteMaster m, SiteToSiteItem i  where m.Id=i.Id and Commodity=? and ToSite=? and cdate(TransferDate)>=cdate(?) and cdate(TransferDate)<=cdate(?) group by TransferDate"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        adp.SelectCommand.Parameters.AddWithValue("@ToSite", lnam)
        adp.SelectCommand.Parameters.AddWithValue("@FromDate", startDat)
        adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        ds = New DataSet : recs = adp.Fill(ds, "cha")
        For i = 0 To recs - 1
            Dim purDate As String = ds.Tables("cha").Rows(i).Item(0).ToString
            Dim purBag As String = 0
            Dim purQty As String = ds.Tables("cha").Rows(i).Item(1).ToString
            Dim purRat As String = 0
            Dim purAmt As String = 0

            st = "Update " & tbl & " set PurQty=PurQty+" & purQty & ",PurRat=PurRat+" & purQty & " where  SDate='" & purDate & "'"
            cmd = New OleDb.OleDbCommand(st, cn) : rs = cmd.ExecuteNonQuery()
            If rs = 0 Then
                st = "insert into " & tbl & " values('" & purDate & "',0,0,0,0," & 0 & "," & purQty & "," & purQty & "," & 0 & ",0,0,0,0)"
                cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            End If
        Next


        st = "select Issue_Date,sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and Location=?  and cdate(Issue_Date)>=cdate(?) and cdate(Issue_Date)<=cdate(?) group by Issue_Date"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        adp.SelectCommand.Parameters.AddWithValue("@Location", lnam)
        adp.SelectCommand.Parameters.AddWithValue("@FromDate", startDat)
        adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        Dim ds2 As DataSet : ds2 = New DataSet : Dim recs2 As Integer = adp.Fill(ds2, "cha")
        For i = 0 To recs2 - 1
            Dim purDate As String = ds2.Tables("cha").Rows(i).Item(0).ToString
            Dim purBag As String = 0
            Dim purQty As String = 0
            purQty = ds2.Tables("cha").Rows(i).Item(1).ToString
            st = "Update " & tbl & " set IssQty=IssQty+" & purQty & ",IssAmt=IssAmt+" & purQty & " where  SDate='" & purDate & "'"
            cmd = New OleDb.OleDbCommand(st, cn) : rs = cmd.ExecuteNonQuery()
            If rs = 0 Then
                st = "insert into " & tbl & " values('" & purDate & "',0,0,0,0,0,0,0,0," & 0 & "," & purQty & "," & 0 & "," & purQty & ")"
                cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            End If
        Next

        st = "select TransferDate,sum(Qty) from SiteToSiteMaster m, SiteToSiteItem i  where m.Id=i.Id and Commodity=? and FromSite=? and cdate(TransferDate)>=cdate(?) and cdate(TransferDate)<=cdate(?) group by TransferDate"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        adp.SelectCommand.Parameters.AddWithValue("@FromSite", lnam)
        adp.SelectCommand.Parameters.AddWithValue("@FromDate", startDat)
        adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        ds = New DataSet : recs = adp.Fill(ds, "cha")
        For i = 0 To recs - 1
            Dim purDate As String = ds.Tables("cha").Rows(i).Item(0).ToString
            Dim TrfBag As String = 0
            Dim TrfQty As String = ds.Tables("cha").Rows(i).Item(1).ToString
            Dim purRat As String = 0
            Dim purAmt As String = 0
            st = "Update " & tbl & " set IssQty=IssQty+" & TrfQty & ",IssRat=IssRat+" & TrfQty & " where  SDate='" & purDate & "'"
            cmd = New OleDb.OleDbCommand(st, cn) : rs = cmd.ExecuteNonQuery()
            If rs = 0 Then
                st = "insert into " & tbl & " values('" & purDate & "',0,0,0,0,0,0,0,0," & 0 & "," & TrfQty & "," & TrfQty & "," & 0 & ")"
                cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            End If
        Next


        st = "select tDate,sum(Qty) from ShortageMaster m, ShortageItem i  where m.Id=i.Id and Commodity=? and FromSite=? and cdate(tDate)>=cdate(?) and cdate(tDate)<=cdate(?) group by tDate"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", lchh)
        adp.SelectCommand.Parameters.AddWithValue("@FromSite", lnam)
        adp.SelectCommand.Parameters.AddWithValue("@FromDate", startDat)
        adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp.Text)
        ds = New DataSet : recs = adp.Fill(ds, "cha")
        For i = 0 To recs - 1
            Dim purDate As String = ds.Tables("cha").Rows(i).Item(0).ToString
            Dim purBag As String = 0
            Dim purQty As String = ds.Tables("cha").Rows(i).Item(1).ToString
            Dim purRat As String = 0
            Dim purAmt As String = 0

            st = "Update " & tbl & " set IssBag=IssBag+" & purQty & ",IssQty=IssQty+" & purQty & " where  SDate='" & purDate & "'"
            cmd = New OleDb.OleDbCommand(st, cn) : rs = cmd.ExecuteNonQuery()
            If rs = 0 Then
                st = "insert into " & tbl & " values('" & purDate & "',0,0,0,0,0,0,0,0," & purQty & "," & purQty & "," & 0 & "," & 0 & ")"
                cmd = New OleDb.OleDbCommand(st, cn) : cmd.ExecuteNonQuery()
            End If
        Next
    End Sub

    Private Function StockTable(ByVal lnam As String, ByVal lchh As String) As String
        Dim nam As String = "Stock" & lnam & "_" & lchh
        If nam.IndexOf("]"c) >= 0 Then Throw New ArgumentException("Invalid stock table name")
        Return "[" & nam & "]"
    End Function
End Class
