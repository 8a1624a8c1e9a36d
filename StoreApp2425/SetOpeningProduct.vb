' Maintains two kinds of master data through one shared OleDb connection: commodity rows in Commo
' and work-rate rows in MillWorkBng, with a printable copy of the work rates built in
' MillWorkPrint. Combo boxes reload their item lists from the database each time they are clicked.
' Picking an item or clicking a grid row copies that record into the input fields. The save,
' update and delete buttons write those fields back and then refresh the grid through cdisp_Click
' or wShow_Click. Every handler overwrites the shared st, adp, ds1, r and cmd variables, so none
' of them can be relied on across calls. Handlers that execute commands open cn if it is closed
' and close it in Finally, while adapter-only reads let Fill open and close the connection itself.
Imports System.Data.OleDb
Namespace Global.StoreApp2425
Public Class SetOpeningProduct
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The list is rebuilt on every click, so commodities saved since the last click show up. Fill
    ''' opens and closes cn on its own when cn is closed.
    ''' </summary>
    Private Sub cnam_Click(sender As Object, e As EventArgs) Handles cnam.Click
        Try
            st = "select Commodity from commo  order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' Fill returns the number of rows loaded. The loop runs 0 to r-1, so with r = 0 the
            ' combo is simply left empty.
            r = adp.Fill(ds1, "cha")
            cnam.Items.Clear()
            For i = 0 To r - 1
                cnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub cnam_KeyUp(sender As Object, e As KeyEventArgs) Handles cnam.KeyUp
        ' This only warns the user. csave_Click turns spaces into underscores anyway when it
        ' saves.
        If e.KeyCode = Keys.Space Then MsgBox("Don't use Space in Commodity Name. Only use Underscore(_).")
    End Sub

    Private Sub cnam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cnam.SelectedIndexChanged
        Try
            ' Commo is read by column position. Item 0 is the commodity name, and items 1 to 14
            ' map onto the fields in the same order AddCommoParameters writes them and
            ' dg1_CellClick reads them.
            st = "select * from Commo where Commodity=?"
            ' Milling is rejected before any query runs, so the fields keep whatever they held
            ' before.
            If cnam.Text = "Milling" Then
                MsgBox("Milling Process will be in 'Milling and Stock Handle'.")
                Exit Sub
            End If
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Commodity", cnam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                rat.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
                qty11.Text = ds1.Tables("cha").Rows(0).Item(2).ToString
                sdat.Text = ds1.Tables("cha").Rows(0).Item(3).ToString
                hsn.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
                SRate.Text = ds1.Tables("cha").Rows(0).Item(5).ToString
                CRate.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
                IRate.Text = ds1.Tables("cha").Rows(0).Item(7).ToString
                uni.Text = ds1.Tables("cha").Rows(0).Item(8).ToString
                pCode.Text = ds1.Tables("cha").Rows(0).Item(9).ToString
                mrp.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
                perC.Text = ds1.Tables("cha").Rows(0).Item(11).ToString
                Crat.Text = ds1.Tables("cha").Rows(0).Item(12).ToString
                ' Items 13 and 14 each get their own Try. If the table has fewer columns, the
                ' index error only sets that field to 0 instead of reaching the outer Catch.
                Try
                    unitW.Text = ds1.Tables("cha").Rows(0).Item(13).ToString
                Catch ex As Exception
                    unitW.Text = 0
                End Try
                Try
                    creditPerPC.Text = ds1.Tables("cha").Rows(0).Item(14).ToString
                Catch ex As Exception
                    creditPerPC.Text = 0
                End Try
            Else
                MsgBox("Invalid Commodity.")
            End If
        Catch ex As Exception
            ' Any other failure, such as a bad connection, ends here and zeroes the quantity
            ' field.
            MsgBox("Opening Balance not set.")
            qty11.Text = 0
        End Try
    End Sub

    ''' <summary>
    ''' OleDb binds ? placeholders by position and ignores these names. The order of the 15 Add
    ''' calls must therefore match Commo's column order, because the insert statements give no
    ''' column list. Every value is passed as the control's text, and the provider converts it to
    ''' the column type.
    ''' </summary>
    Private Sub AddCommoParameters(c As OleDbCommand)
        c.Parameters.AddWithValue("@Commodity", cnam.Text)
        c.Parameters.AddWithValue("@Rate", rat.Text)
        c.Parameters.AddWithValue("@Qty", qty11.Text)
        c.Parameters.AddWithValue("@SDate", sdat.Text)
        c.Parameters.AddWithValue("@Hsn", hsn.Text)
        c.Parameters.AddWithValue("@SRate", SRate.Text)
        c.Parameters.AddWithValue("@CRate", CRate.Text)
        c.Parameters.AddWithValue("@IRate", IRate.Text)
        c.Parameters.AddWithValue("@Unit", uni.Text)
        c.Parameters.AddWithValue("@PCode", pCode.Text)
        c.Parameters.AddWithValue("@Mrp", mrp.Text)
        c.Parameters.AddWithValue("@PerC", perC.Text)
        c.Parameters.AddWithValue("@CostRate", Crat.Text)
        c.Parameters.AddWithValue("@UnitW", unitW.Text)
        c.Parameters.AddWithValue("@CreditPerPC", creditPerPC.Text)
    End Sub

    Private Sub csave_Click(sender As Object, e As EventArgs) Handles csave.Click
        Try
            Try
                ' A blank cnam is already caught by the first check, so in practice the second
                ' check only tests qty11.
                If cnam.Text = "" Or pCode.Text = "" Then MsgBox("Empty Data.") : Exit Sub
                If cnam.Text = "" Or qty11.Text = "" Then MsgBox("Empty Commodity.") : Exit Sub
                ' The name is normalized and written back to the combo, so the saved key matches
                ' what later deletes and updates send. For example, " Red Chilli-Pow " becomes
                ' "Red_Chilli_Pow".
                cnam.Text = cnam.Text.Trim()
                If cnam.Text.Contains(" ") Or cnam.Text.Contains("-") Then
                    cnam.Text = cnam.Text.Replace(" ", "_")
                    cnam.Text = cnam.Text.Replace("-", "_")
                End If
                ' A blank credit field is stored as 0, so the insert never gets an empty string
                ' for that column.
                If creditPerPC.Text = "" Then creditPerPC.Text = 0
                If cn.State = ConnectionState.Closed Then cn.Open()
                st = "insert into Commo values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                AddCommoParameters(cmd)
                cmd.ExecuteNonQuery()
                ' The grid reloads only after a successful insert. A failed insert, including a
                ' duplicate name, goes to the Catch below with the exception text.
                cdisp_Click(sender, e)
            Catch ex As Exception
                MsgBox("Commodity Empty-Data/already present. " & ex.ToString)
            End Try
        Finally
            ' Finally also runs after the Exit Sub on failed validation, so cn is closed on every
            ' path.
            cn.Close()
        End Try
    End Sub

    Private Sub cdele_Click(sender As Object, e As EventArgs) Handles cdele.Click
        Try
            Try
                If cnam.Text = "" Then MsgBox("Empty Data.") : Exit Sub
                ' Only an explicit No cancels. Closing the box any other way still returns Yes or
                ' No, because the buttons are YesNo.
                If MessageBox.Show("Commodity Stock Register will be deleted, Confirm Delete?", "Delete", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' Only the Commo row whose name exactly matches the combo text is removed.
                st = "delete from Commo where Commodity=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Commodity Deleted.")
                ' The quantity is reset and the grid reloaded so the deleted row no longer shows.
                qty11.Text = "0"
                cdisp_Click(sender, e)
            Catch ex As Exception
                MsgBox("Commodity already present." & ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the first column of the first Ledger row whose Lname equals ln, or 0 when nothing
    ''' matches. If the query throws, the empty Catch falls through and the function returns its
    ''' default value, 0.
    ''' </summary>
    Function LedgerId(ln As String) As Integer
        Try
            st = "select * from Ledger  where Lname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@Lname", ln)
            Dim dst As New DataSet
            r = adp.Fill(dst, "cha")
            If r <> 0 Then
                ' Val reads the leading number from the text, for example "12" gives 12.
                Return Val(dst.Tables("cha").Rows(0).Item(0).ToString)
            Else
                Return 0
            End If
        Catch ex As Exception
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Reads every row of the per-ledger table L&lt;id&gt; (id 7 reads L7), treats each row's first
    ''' column as a voucher number and deletes that voucher, then drops the table. Read errors are
    ''' swallowed so the drop still runs. The drop is outside the Try, so its error reaches the
    ''' caller, and the caller must have cn open for it.
    ''' </summary>
    Sub deleteLedger(id As Integer)
        Try
            st = "SELECT * from L" & id
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            For i = 0 To r - 1 'r is count of records
                Dim vn As Integer = Val(ds.Tables("cha").Rows(i).Item(0).ToString)
                deleteVoucher(vn)
            Next
        Catch ex As Exception
        Finally
        End Try
        st = "Drop Table L" & id
        cmd = New OleDbCommand(st, cn)
        cmd.ExecuteNonQuery()
    End Sub
    Sub deleteVoucher(vn As Integer)
        Try
            ' Each table named in the shared tables array is tried on its own. A table without a
            ' VNo column, or one that fails, is skipped without stopping the rest. vn is an
            ' Integer, so the concatenated text is always a plain number.
            For i = 0 To tables.Length - 1
                Try
                    st = "delete from " & tables(i) & " where VNo=" & vn
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Builds a bracketed Jet/ACE table name, so characters such as underscores or digits need no
    ''' quoting, for example "Rice_1" gives "[StockRice_1]". A [ or ] in the name would end the
    ''' bracket early, so those names are rejected before any SQL is built.
    ''' </summary>
    Private Function StockTableName(commodity As String) As String
        If commodity.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid Commodity Name.")
        End If
        Return "[Stock" & commodity & "]"
    End Function

    Private Sub cset_Click(sender As Object, e As EventArgs) Handles cset.Click
        Try
            ' The name check runs before cn is opened. An invalid name goes straight to the outer
            ' Catch and its message.
            Dim stockTable As String = StockTableName(cnam.Text)
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' CREATE errors are swallowed, so when the stock table already exists the handler goes
            ' on to read it instead of failing.
            Try
                st = "CREATE TABLE " & stockTable & "(SDate text primary key,Opening number,Production number,Delivered number,Closing number)"
                cmd = New OleDbCommand(st, cn)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            st = "select * from " & stockTable
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
            Else
            End If
        Catch ex As Exception
            MsgBox("Commodity already present." & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdisp_Click(sender As Object, e As EventArgs) Handles cdisp.Click
        Try
            ' The grid is unbound first, so if the query below fails it shows nothing rather than
            ' stale rows.
            ds1 = New DataSet
            dg1.DataSource = ds1
            st = "select * from Commo order by commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' co shows the row count returned by Fill.
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"

            ' Widths are set by index for the first nine columns. If Commo had fewer columns, the
            ' index error would end in the Catch message.
            dg1.Columns(0).Width = 200
            dg1.Columns(1).Width = 80
            dg1.Columns(2).Width = 80
            dg1.Columns(3).Width = 80
            dg1.Columns(4).Width = 80
            dg1.Columns(5).Width = 80
            dg1.Columns(6).Width = 80
            dg1.Columns(7).Width = 80
            dg1.Columns(8).Width = 80

        Catch ex As Exception
            MsgBox("Commodity Not Created.")
        End Try
    End Sub

    ''' <summary>
    ''' An update is done as a delete followed by a full 15-value insert inside one transaction. If
    ''' the insert fails, the rollback restores the deleted row instead of losing the commodity. The
    ''' commodity name is the key, so renaming through this button deletes nothing and inserts a new
    ''' row.
    ''' </summary>
    Private Sub cupdat_Click(sender As Object, e As EventArgs) Handles cupdat.Click
        Dim tr As OleDbTransaction = Nothing
        Try
            Try
                If cnam.Text = "" Or pCode.Text = "" Then MsgBox("Empty Data.") : Exit Sub
                If cnam.Text = "" Or qty11.Text = "" Then MsgBox("Empty Commodity.") : Exit Sub
                If creditPerPC.Text = "" Then creditPerPC.Text = 0
                If cn.State = ConnectionState.Closed Then cn.Open()
                tr = cn.BeginTransaction()
                st = "delete from Commo where Commodity=?"
                ' Both commands get tr because an OleDb connection with a pending transaction
                ' refuses commands that are not enlisted in it.
                cmd = New OleDbCommand(st, cn, tr)
                cmd.Parameters.AddWithValue("@Commodity", cnam.Text)
                cmd.ExecuteNonQuery()

                st = "insert into Commo values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn, tr)
                AddCommoParameters(cmd)
                cmd.ExecuteNonQuery()
                tr.Commit()

                MsgBox(" Successfully Commodity Updated.")
                cdisp_Click(sender, e)
            Catch ex As Exception
                ' Rollback is attempted only when a transaction was begun and is still pending.
                ' After Commit or Rollback, its Connection is Nothing.
                If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
                MsgBox("Duplicate Data Input.")
            End Try

        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellClick
        Try
            ' Row -1 is the header. The last grid row is also rejected, which is the blank
            ' new-record row when the grid allows adding rows.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then MsgBox("Selection is wrong. Double click on cell") : Exit Sub
            ' Cells are copied in Commo column order. An error partway through, for example on a
            ' null cell, leaves the earlier fields already overwritten.
            cnam.Text = dg1.Rows(e.RowIndex).Cells(0).Value
            rat.Text = dg1.Rows(e.RowIndex).Cells(1).Value
            qty11.Text = dg1.Rows(e.RowIndex).Cells(2).Value
            sdat.Text = dg1.Rows(e.RowIndex).Cells(3).Value
            hsn.Text = dg1.Rows(e.RowIndex).Cells(4).Value
            SRate.Text = dg1.Rows(e.RowIndex).Cells(5).Value
            CRate.Text = dg1.Rows(e.RowIndex).Cells(6).Value
            IRate.Text = dg1.Rows(e.RowIndex).Cells(7).Value
            uni.Text = dg1.Rows(e.RowIndex).Cells(8).Value
            pCode.Text = dg1.Rows(e.RowIndex).Cells(9).Value
            mrp.Text = dg1.Rows(e.RowIndex).Cells(10).Value
            perC.Text = dg1.Rows(e.RowIndex).Cells(11).Value
            Crat.Text = dg1.Rows(e.RowIndex).Cells(12).Value
            unitW.Text = dg1.Rows(e.RowIndex).Cells(13).Value
            creditPerPC.Text = dg1.Rows(e.RowIndex).Cells(14).Value
        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub dg1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    ''' <summary>
    ''' Resets the main inputs and unbinds both grids by pointing them at an empty DataSet.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        creditPerPC.Text = 0
        cnam.Text = ""
        rat.Text = ""
        qty11.Text = 0
        perC.Text = 0
        mrp.Text = 0
        unitW.Text = 0
        wNam.Text = ""
        wRat.Text = ""
        wUnit.Text = ""
        ds1 = New DataSet
        dg1.DataSource = ds1
        dg2.DataSource = ds1
    End Sub

    Private Sub SetOpening_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub SetOpening_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            Try
                If wNam.Text = "" Or wRat.Text = "" Or wUnit.Text = "" Then MsgBox("Empty Data.") : Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' Parameters are positional, so they are added in the column-list order WorkName,
                ' WorkUnit, Rate, not in the order the fields are checked above.
                st = "insert into MillWorkBng(WorkName,WorkUnit,Rate) values(?,?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@WorkName", wNam.Text)
                cmd.Parameters.AddWithValue("@WorkUnit", wUnit.Text)
                cmd.Parameters.AddWithValue("@Rate", wRat.Text)
                cmd.ExecuteNonQuery()
                ' On success the work grid is reloaded. Failures, including duplicates, show the
                ' exception text instead.
                wShow_Click(sender, e)
            Catch ex As Exception
                MsgBox(" Work  already present." & ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try

    End Sub

    Private Sub wShow_Click(sender As Object, e As EventArgs) Handles wShow.Click
        Try
            ' dg2 is ordered by ID, which is column 0 and is the key that the delete and update
            ' buttons use.
            st = "select * from MillWorkBng order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            dg2.DataSource = ds1
            dg2.DataMember = "cha"
            dg2.Columns(0).Width = 30
            dg2.Columns(1).Width = 80
            dg2.Columns(2).Width = 150
            dg2.Columns(3).Width = 70
        Catch ex As Exception
            MsgBox("Commodity Not Created.")
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' Deletion uses the ID in cNo, which is filled by picking a work name or clicking a
            ' dg2 row. wNam is checked only as a sign that a record was selected.
            If wNam.Text = "" Or cNo.Text = "" Then MsgBox("Empty Data.") : Exit Sub
            If MessageBox.Show(" Work  Stock Register will be deleted, Confirm Delete?", "Delete", MessageBoxButtons.YesNo,
         MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from MillWorkBng where ID=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@ID", cNo.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Work Deleted.")
            ' The grid is unbound before the reload, so the deleted row disappears even if
            ' wShow_Click fails.
            ds1 = New DataSet
            dg2.DataSource = ds1
            wShow_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Try
                If wNam.Text = "" Or wRat.Text = "" Or cNo.Text = "" Then MsgBox("Empty Data.") : Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' Only the unit and rate change. The work name is not part of the SET, so renaming
                ' needs a delete and a new insert.
                st = "update  MillWorkBng  set WorkUnit=?,Rate=? where ID=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("@WorkUnit", wUnit.Text)
                cmd.Parameters.AddWithValue("@Rate", wRat.Text)
                cmd.Parameters.AddWithValue("@ID", cNo.Text)
                r = cmd.ExecuteNonQuery()
                ' ExecuteNonQuery returns the number of affected rows, so 0 means no row had the
                ' ID in cNo.
                If r = 0 Then MsgBox("Fail Work Updated.") Else MsgBox("Successfully Work Updated.")
                wShow_Click(sender, e)
            Catch ex As Exception
                MsgBox("Wrong Data Input." & ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub wNam_Click(sender As Object, e As EventArgs) Handles wNam.Click
        Try
            st = "select * from MillWorkBng order by ID"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            wNam.Items.Clear()
            For i = 0 To r - 1
                ' Item 2 is the work name. The same column layout (0 ID, 2 name, 3 unit, 4 rate)
                ' is used by wNam_SelectedIndexChanged and dg2_CellClick.
                wNam.Items.Add(ds1.Tables("cha").Rows(i).Item(2).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub wNam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles wNam.SelectedIndexChanged
        Try
            st = "select * from MillWorkBng where WorkName=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@WorkName", wNam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' When several rows share a name, the first row returned supplies the ID, unit and
            ' rate.
            If r <> 0 Then
                cNo.Text = ds1.Tables("cha").Rows(0).Item(0).ToString
                wUnit.Text = ds1.Tables("cha").Rows(0).Item(3).ToString
                wRat.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
            Else
                MsgBox("Invalid Work.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub wUnit_Click(sender As Object, e As EventArgs) Handles wUnit.Click
        Try
            ' DISTINCT gives each unit once, so the combo offers existing units without repeats.
            st = "select distinct WorkUnit from MillWorkBng"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            wUnit.Items.Clear()
            For i = 0 To r - 1
                wUnit.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub wUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles wUnit.SelectedIndexChanged

    End Sub

    Private Sub dg2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.CellClick
        Try
            ' Same row guard as dg1_CellClick: the header and the last grid row are rejected.
            If e.RowIndex < 0 Or e.RowIndex = dg2.RowCount - 1 Then MsgBox("Selection is wrong. Double click on cell") : Exit Sub
            cNo.Text = dg2.Rows(e.RowIndex).Cells(0).Value
            wNam.Text = dg2.Rows(e.RowIndex).Cells(2).Value
            wUnit.Text = dg2.Rows(e.RowIndex).Cells(3).Value
            wRat.Text = dg2.Rows(e.RowIndex).Cells(4).Value

        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub dg2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg2.CellContentClick

    End Sub

    ''' <summary>
    ''' Rebuilds MillWorkPrint from scratch on every press: the old rows are deleted, then
    ''' MillWorkBng is copied with Type going to Ledger and WorkUnit going to BrandName.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim dss As DataSet
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from MillWorkPrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into MillWorkPrint(WorkName,Ledger,Rate,BrandName) SELECT WorkName,Type,Rate,WorkUnit from MillWorkBng"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' This part runs after cn was closed in Finally. Fill reopens the connection for itself,
        ' and a failure here is not caught by the Try above.
        dss = New DataSet
        st = "select * from MillWorkPrint  order by Ledger,WorkName"
        ' The query text and the shared Type value are set before RepotPRINT is created, so they
        ' are already in place when that form is shown.
        stPrint = st
        adp = New OleDb.OleDbDataAdapter(st, cn)
        r = adp.Fill(dss, "INV")
        co.Text = r
        dg1.DataSource = dss
        dg1.DataMember = "INV"
        Type = "MillWorkOpen"
        Dim r1 As New RepotPRINT
        r1.Show()
    End Sub

    Private Sub uni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles uni.SelectedIndexChanged

    End Sub

    Private Sub hsn_Click(sender As Object, e As EventArgs) Handles hsn.Click
        ' Offers the distinct HSN values already stored in Commo. There is no Try, so a failed
        ' query raises out of the handler.
        st = "select distinct HSN_or_ACS from commo  order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        hsn.Items.Clear()
        For i = 0 To r - 1
            hsn.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub hsn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles hsn.SelectedIndexChanged

    End Sub
End Class
End Namespace
