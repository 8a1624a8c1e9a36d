' Builds stock registers for each site and item pair in an OleDb database, and prepares stock
' reports for a print form. The three builders (all sites, one site, one item at one site) follow
' one pattern. Each reads CommoLocation to set startDat and calls createStockFile for each pair.
' Each collects the pairs as Site_Item keys in the shared arr array from index 1, runs
' stockCommNew on every key, then rewrites the stock table with the keys that did not fail.
' Button3_Click reads that stock table back into arr, so a builder must have run first. cn, st,
' cmd, adp, ds1 and r are class fields shared by every handler.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Namespace Global.StoreApp2425

Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

#Region "     Stock register Date Wise  "
    ''' <summary>
    ''' Shows one item's register between the dates in dp1 and dp2. Once the input checks pass,
    ''' RateAmtTempNew is emptied, so the report holds only this run's rows. The register is the
    ''' table named Stock&lt;site&gt;_&lt;item&gt;Temp; for example, site North and item Rice give
    ''' StockNorth_RiceTemp.
    ''' </summary>
    Private Sub comStoDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim site, item As String
        If God.Text = "" Or cnam.Text = "" Then
            MsgBox("Empty Data, Site Name or Item Name.")
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            '**********************************
            st = "delete from RateAmtTempNew"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            '*********************************
            Dim IssRece As DataSet

            item = God.Text & "_" & cnam.Text
            Dim stockTable As String = "Stock" & item & "Temp"
            ' The schema lookup filters on the table name alone, and no rows back means the
            ' register was never built, so the select below is not attempted.
            Dim tableInfo As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, stockTable, Nothing})
            If tableInfo Is Nothing OrElse tableInfo.Rows.Count = 0 Then
                MsgBox("Stock Register Not Present.")
                Exit Sub
            End If
            ' SDate is passed through cdate on both sides so text dates compare as dates rather
            ' than as strings. The two ? markers are positional and are filled by dp1 and then
            ' dp2.
            st = "select * from [" & stockTable & "] where cdate(SDate) between cdate(?) and cdate(?) order by cdate(SDate)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            Dim i As Integer

            IssRece = New DataSet
            Dim r As Integer
            r = adp.Fill(IssRece, "cha")

            ' The split is on the first underscore: site receives the site and item keeps only the
            ' item, so a site name must hold no underscore.
            site = item.Substring(0, item.IndexOf("_"))
            item = item.Substring(item.IndexOf("_") + 1)
            ' Each source row is copied into RateAmtTempNew on its own. Columns 0 to 16 are read
            ' by position into the date and then sixteen numbers, so the register's column order
            ' must match.
            For i = 0 To r - 1
                Try
                    Dim Sdate As String
                    Dim opeBag, opeQty, opeRat, purAmt, opeAmt, purBag, purQty, purRat, issBag, issQty, issRat, issAmt, cloBag, cloQty, cloRat, cloAmt As Double

                    '*************************************************************************
                    Sdate = IssRece.Tables("cha").Rows(i)(0).ToString
                    ' Assigning cell text to a Double relies on implicit conversion. Text that
                    ' does not convert throws, the inner Catch shows the message, and only that
                    ' row is left out.
                    opeBag = IssRece.Tables("cha").Rows(i)(1).ToString
                    opeQty = IssRece.Tables("cha").Rows(i)(2).ToString
                    opeRat = IssRece.Tables("cha").Rows(i)(3).ToString
                    opeAmt = IssRece.Tables("cha").Rows(i)(4).ToString
                    purBag = IssRece.Tables("cha").Rows(i)(5).ToString
                    purQty = IssRece.Tables("cha").Rows(i)(6).ToString
                    purRat = IssRece.Tables("cha").Rows(i)(7).ToString
                    purAmt = IssRece.Tables("cha").Rows(i)(8).ToString
                    issBag = IssRece.Tables("cha").Rows(i)(9).ToString
                    issQty = IssRece.Tables("cha").Rows(i)(10).ToString
                    issRat = IssRece.Tables("cha").Rows(i)(11).ToString
                    issAmt = IssRece.Tables("cha").Rows(i)(12).ToString
                    cloBag = IssRece.Tables("cha").Rows(i)(13).ToString
                    cloQty = IssRece.Tables("cha").Rows(i)(14).ToString
                    cloRat = IssRece.Tables("cha").Rows(i)(15).ToString
                    cloAmt = IssRece.Tables("cha").Rows(i)(16).ToString

                    ' The numbers are written into the SQL text with the invariant culture so the
                    ' decimal mark is always a point. Under a comma-decimal culture, 12.5 would
                    ' become 12,5 and split into two values.
                    Dim inv As IFormatProvider = System.Globalization.CultureInfo.InvariantCulture
                    st = "Insert into RateAmtTempNew values(?,?," & opeBag.ToString(inv) & "," & opeQty.ToString(inv) & "," & opeRat.ToString(inv) & "," & opeAmt.ToString(inv) & "," & purBag.ToString(inv) & "," & purQty.ToString(inv) & "," & purRat.ToString(inv) & "," & purAmt.ToString(inv) & "," & issBag.ToString(inv) & "," & issQty.ToString(inv) & "," & issRat.ToString(inv) & "," & issAmt.ToString(inv) & "," & cloBag.ToString(inv) & "," & cloQty.ToString(inv) & "," & cloRat.ToString(inv) & "," & cloAmt.ToString(inv) & ",'',?,'','','','','')"
                    cmd = New OleDbCommand(st, cn)
                    ' OleDb binds ? markers by position, so these adds must keep the marker order:
                    ' item first, site second, and Sdate in the slot after the first empty string.
                    cmd.Parameters.AddWithValue("?", item)
                    cmd.Parameters.AddWithValue("?", site)
                    cmd.Parameters.AddWithValue("?", Sdate)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Next

            '************************************************************************************************************************************************************

            st = "update RateAmtTempNew set Commodity=?," & _
            "FromDate=?,Remark=' Stock Report '"
            ' With no where clause this stamps every row, and those are this run's rows only
            ' because the table was emptied at the start.
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text & " in " & God.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

            '*************************************************************************
            Type = "weekALLDate"
            stPrint = "select * from RateAmtTempNew order by cdate(ToDate)"
            Dim p As New RepotPRINT
            p.Show()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Runs on every path, including both early exits inside the Try, so cn is closed after
            ' each attempt.
            cn.Close()
        End Try
    End Sub

#End Region
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the three inputs and binds dg1 to a new empty DataSet so the grid shows nothing.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        cnam.Text = ""
        God.Text = ""
        uni1.Text = ""
        ds1 = New DataSet
        dg1.DataSource = ds1
    End Sub
    ''' <summary>
    ''' Builds a register for every commodity at every location in CommoLocation. arr is reset to
    ''' one unused slot at index 0, and s counts the keys, so entry s holds the s-th Site_Item key.
    ''' </summary>
    Private Sub StockAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReDim arr(0)
        Dim s As Integer = 0
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            ' This fill uses the shared ds1 and r. r must be nonzero before startDat is taken from
            ' the first row's fourth column.
            r = adp.Fill(ds1, "cha")
        Catch ex As Exception
            MsgBox(ex.ToString)
            cn.Close()
            Exit Sub
        End Try
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0)(3).ToString
        Else
            MsgBox("Opening Data Not Present.")
            cn.Close()
            Exit Sub
        End If
        Dim Loc, item As String
        Try
            st = "select distinct Commodity from CommoLocation order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ' These local ds1 and r shadow the shared fields inside this Try, so the CommoLocation
            ' rows loaded above stay as they are.
            Dim ds1 As New DataSet
            Dim dsLoc As DataSet
            Dim r As Integer
            Dim a, b, j As Integer
            Dim comm As String
            r = adp.Fill(ds1, "cha")
            ' The nested loops give one key per distinct commodity and location pair. For example,
            ' Rice at North and South plus Wheat at North give arr = {unused, North_Rice,
            ' South_Rice, North_Wheat} with s = 3.
            For a = 0 To r - 1
                comm = ds1.Tables("cha").Rows(a)(0).ToString
                st = "select distinct Location from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", comm)
                dsLoc = New DataSet
                b = adp.Fill(dsLoc, "cha")
                For j = 0 To b - 1
                    Loc = dsLoc.Tables("cha").Rows(j)(0).ToString
                    item = comm
                    createStockFile(Loc, item)
                    s = s + 1
                    ReDim Preserve arr(s)
                    arr(s) = Loc + "_" + item
                Next
            Next
        Catch ex As Exception
            ' Exiting here still runs Finally, which closes cn. Neither stockCommNew nor the stock
            ' rewrite runs.
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try
        ' The wait cursor is set after the Finally above reset it, and it stays until the last
        ' Finally.
        Cursor = Cursors.WaitCursor
        ' A failure in one register is shown, that register is left out of the stock list and
        ' the loop goes on with the rest.
        For s = 1 To arr.Length - 1
            ' A failure in one register is shown and its key is blanked, which is the marker the
            ' rewrite and the success check below rely on.
            Try
                '*****************************************************************
                stockCommNew(arr(s))

            Catch ex As Exception
                MsgBox(ex.ToString)
                arr(s) = ""
            End Try
        Next
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The stock table is emptied and rebuilt from arr without the blanked keys, so it
            ' lists only the registers that finished in this run.
            st = "delete from stock"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For s = 1 To arr.Length - 1
                If arr(s) = "" Then Continue For
                '*****************************************************************
                st = "insert into stock values(?,'',0,0,0)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", arr(s))
                cmd.ExecuteNonQuery()
            Next
            ' IndexOf starts at 1 to skip the unused slot, so any blanked key stops the message.
            ' For example, {unused, North_Rice, "", North_Wheat} returns 2: stock gets two rows
            ' and no message appears.
            If Array.IndexOf(arr, "", 1) < 0 Then MsgBox("Successfully Stock Register Created.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try
    End Sub
    '***********************************************************************************
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reloads arr from the first column of the stock table in Item_Name order, keeping index 0
        ' unused. Fill opens and closes cn itself when it is closed. An empty table means no
        ' builder has run yet.
        Try
            st = "select * from stock order by Item_Name"
            adp = New OleDbDataAdapter(st, cn)
            Dim IssRece As New DataSet
            Dim r As Integer
            r = adp.Fill(IssRece, "cha")
            If r = 0 Then
                MsgBox("Create Stock Register First.")
                Exit Sub
            End If
            ReDim arr(0)
            Dim r1 As Integer = 0
            For i As Integer = 0 To r - 1
                r1 = r1 + 1
                ReDim Preserve arr(r1)
                arr(r1) = IssRece.Tables("cha").Rows(i)(0).ToString
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
        ' Reached only when the read succeeded, because both failure paths exit first. arr then
        ' holds the keys from the last build.
        stockCopyLocatNew()
        '*************************************************************************
        Type = "weekALLSite"
        stPrint = "select * from RateAmtTempNew order by Commodity"
        Dim p As New RepotPRINT
        p.Show()

    End Sub
    '***********************************************************************************
    Private Sub StockSiteBased_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same flow as StockAll_Click, limited to the site in God. startDat comes from the first
        ' CommoLocation row for that site, and one key is made per distinct commodity there.
        If God.Text = "" Then
            MsgBox("Empty Site.")
            Exit Sub
        End If
        ReDim arr(0)
        Dim s As Integer = 0
        If cn.State = ConnectionState.Closed Then cn.Open()
        ds1 = New DataSet
        st = "select * from CommoLocation  where Location=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", God.Text)
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0)(3).ToString
        Else
            MsgBox("Opening Balance Data Not Present.")
            cn.Close()
            Exit Sub
        End If
        Dim Loc, item As String
        Try
            st = "select distinct Commodity from CommoLocation where Location=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", God.Text)
            ' The local ds1 and r shadow the shared fields, as in StockAll_Click.
            Dim ds1 As New DataSet
            Dim r As Integer
            Dim a As Integer
            r = adp.Fill(ds1, "cha")
            For a = 0 To r - 1
                ' Every key in this loop uses the same site, so only the commodity varies; for
                ' example, North gives North_Rice, North_Wheat.
                Loc = God.Text
                item = ds1.Tables("cha").Rows(a)(0).ToString
                createStockFile(Loc, item)
                s = s + 1
                ReDim Preserve arr(s)
                arr(s) = Loc + "_" + item
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try
        Cursor = Cursors.WaitCursor
        For s = 1 To arr.Length - 1
            Try
                '*****************************************************************
                stockCommNew(arr(s))
            Catch ex As Exception
                MsgBox(ex.ToString)
                arr(s) = ""
            End Try
        Next
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from stock"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Entries blanked by a failed stockCommNew are skipped, so the stock table lists only
            ' this site's finished registers.
            For s = 1 To arr.Length - 1
                If arr(s) = "" Then Continue For
                '*****************************************************************
                st = "insert into stock values(?,'',0,0,0)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", arr(s))
                cmd.ExecuteNonQuery()
            Next
            If Array.IndexOf(arr, "", 1) < 0 Then MsgBox("Successfully Stock Register Created.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Builds the single register for the item in cnam at the site in God, so arr holds exactly one
    ''' key, at index 1. startDat comes from the first CommoLocation row matching both names.
    ''' </summary>
    Private Sub StockDateWise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cnam.Text = "" Or God.Text = "" Then
            MsgBox("Empty Item-Name or Site-Name.")
            Exit Sub
        End If
        ReDim arr(0)
        Dim s As Integer = 0
        If cn.State = ConnectionState.Closed Then cn.Open()
        ds1 = New DataSet
        st = "select * from CommoLocation  where Commodity=? and Location=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
        adp.SelectCommand.Parameters.AddWithValue("?", God.Text)
        r = adp.Fill(ds1, "cha")
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0)(3).ToString
        Else
            MsgBox("Opening Data Not Present.")
            cn.Close()
            Exit Sub
        End If
        Try
            Dim Loc, item As String
            Loc = God.Text
            item = cnam.Text
            createStockFile(Loc, item)
            s = s + 1
            ReDim Preserve arr(s)
            arr(s) = Loc + "_" + item
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try
        Cursor = Cursors.WaitCursor
        ' If this single register fails, its only key is blanked. The stock table is then emptied
        ' with nothing inserted, and no success message appears.
        For s = 1 To arr.Length - 1
            Try
                stockCommNew(arr(s))
            Catch ex As Exception
                MsgBox(ex.ToString)
                arr(s) = ""
            End Try
        Next
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from stock"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For s = 1 To arr.Length - 1
                If arr(s) = "" Then Continue For
                st = "insert into stock values(?,'',0,0,0)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", arr(s))
                cmd.ExecuteNonQuery()
            Next
            ' Because arr has just one key here, the success message depends only on whether that
            ' key stayed non-blank.
            If Array.IndexOf(arr, "", 1) < 0 Then MsgBox("Successfully Stock Register Created.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
End Namespace
