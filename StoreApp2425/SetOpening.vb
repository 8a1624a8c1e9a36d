Imports System.Data.OleDb
Namespace Global.StoreApp2425
''' <summary>
''' Opened from the Material OB button (ProcessMilk's New Item button opens it too). Sets the
''' opening stock of a material at a site: one CommoLocation row per site and product.
''' </summary>
Public Class SetOpening
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub stack_Click(sender As Object, e As EventArgs) Handles stack.Click
        ' The site list is refilled from CommoLocation on each click. It shows only sites that
        ' already hold at least one opening, so a new site name must be typed in.
        st = "select distinct SiteName from CommoLocation order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        stack.Items.Clear()
        For i = 0 To r - 1
            stack.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub cnam_Click(sender As Object, e As EventArgs) Handles cnam.Click
        ' Products come from the Commo master list, not from CommoLocation. The list is refreshed
        ' on each click, so newly added products appear.
        st = "select Commodity from Commo order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cnam.Items.Clear()
        For i = 0 To r - 1
            cnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub cnam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cnam.SelectedIndexChanged
        ' A product picked from Commo brings its unit and HSN; a typed one keeps what is entered.
        st = "select Unit,HSN_or_ACS from Commo where Commodity=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
        ds1 = New DataSet
        ' Fill returns the number of rows read. For a name not in Commo it returns 0, and the
        ' method leaves before reading Rows(0), which does not exist then.
        If adp.Fill(ds1, "cha") = 0 Then Exit Sub
        uni.Text = ds1.Tables("cha").Rows(0).Item(0).ToString
        hsn.Text = ds1.Tables("cha").Rows(0).Item(1).ToString
    End Sub

    ''' <summary>
    ''' The seven CommoLocation values in table column order, as the readers take them by position.
    ''' </summary>
    Private Sub AddLocationParameters(c As OleDbCommand)
        c.Parameters.AddWithValue("?", stack.Text)
        c.Parameters.AddWithValue("?", cnam.Text)
        ' Val reads the leading number of the text, so "12.5 kg" gives 12.5. Empty or non-numeric
        ' text gives 0 instead of raising an error.
        c.Parameters.AddWithValue("?", Val(qty11.Text))
        c.Parameters.AddWithValue("?", sdat.Text)
        c.Parameters.AddWithValue("?", uni.Text)
        c.Parameters.AddWithValue("?", hsn.Text)
        c.Parameters.AddWithValue("?", loca.Text)
    End Sub

    Private Sub csave_Click(sender As Object, e As EventArgs) Handles csave.Click
        Try
            Try
                ' A blank or whitespace-only site or product stops the save. The values stored and
                ' matched below are the untrimmed text.
                If stack.Text.Trim = "" Or cnam.Text.Trim = "" Then MsgBox("Empty Data.") : Exit Sub
                st = "select * from CommoLocation where SiteName=? and Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", stack.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
                ' The adapter opens and closes the connection itself for this check, so cn is
                ' opened only afterwards for the insert.
                If adp.Fill(New DataSet, "cha") <> 0 Then MsgBox("Commodity already present at the Site.") : Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' The insert names no columns, and OLE DB binds ? markers by position. The seven
                ' parameters must therefore follow the table's column order.
                st = "insert into CommoLocation values(?,?,?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                AddLocationParameters(cmd)
                cmd.ExecuteNonQuery()
                ' Reloads the whole table so the new row shows in the grid. Save shows no success
                ' message, unlike Update and Delete.
                cdisp_Click(sender, e)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            ' An Exit Sub inside the inner Try still runs this Finally, so the connection is
            ' closed on every path, including the early validation exits.
            cn.Close()
        End Try
    End Sub

    Private Sub cupdat_Click(sender As Object, e As EventArgs) Handles cupdat.Click
        Try
            Try
                If stack.Text.Trim = "" Or cnam.Text.Trim = "" Then MsgBox("Empty Data.") : Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' The row of this site and product is replaced by a delete and then an insert.
                st = "delete from CommoLocation where SiteName=? and Commodity=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", stack.Text)
                cmd.Parameters.AddWithValue("?", cnam.Text)
                ' ExecuteNonQuery returns the number of rows deleted. Zero means this site has no
                ' opening for the product, so nothing is inserted and the user is pointed to Save.
                If cmd.ExecuteNonQuery() = 0 Then MsgBox("Opening not present. Save New.") : Exit Sub
                st = "insert into CommoLocation values(?,?,?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                AddLocationParameters(cmd)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Opening Updated.")
                cdisp_Click(sender, e)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdele_Click(sender As Object, e As EventArgs) Handles cdele.Click
        Try
            Try
                If stack.Text.Trim = "" Or cnam.Text.Trim = "" Then MsgBox("Empty Data.") : Exit Sub
                If MessageBox.Show("Opening of the Commodity at the Site will be deleted, Confirm Delete?", "Delete", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                st = "delete from CommoLocation where SiteName=? and Commodity=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", stack.Text)
                cmd.Parameters.AddWithValue("?", cnam.Text)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Opening Deleted.")
                cdisp_Click(sender, e)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdisp_Click(sender As Object, e As EventArgs) Handles cdisp.Click
        Try
            st = "select * from CommoLocation order by SiteName,Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' r is the row count from Fill, shown as the number of openings listed.
            co.Text = r
            dg1.DataSource = ds1
            ' A DataSet bound as the source shows no rows until DataMember names the table filled
            ' above.
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dg1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellClick
        Try
            ' The last grid row is the blank new-row line, skipped along with header clicks.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then MsgBox("Selection is wrong. Click on a row.") : Exit Sub
            With dg1.Rows(e.RowIndex)
                ' Cells are read by position 0 to 6, in the same order AddLocationParameters
                ' writes them. Clicking a row loads its site and product, ready for Update or
                ' Delete.
                stack.Text = .Cells(0).Value.ToString
                cnam.Text = .Cells(1).Value.ToString
                qty11.Text = .Cells(2).Value.ToString
                sdat.Text = .Cells(3).Value.ToString
                uni.Text = .Cells(4).Value.ToString
                hsn.Text = .Cells(5).Value.ToString
                loca.Text = .Cells(6).Value.ToString
            End With
        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the entry fields and empties the grid by binding an empty DataSet. The quantity
    ''' resets to 0, and the date is left as it is.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        stack.Text = ""
        cnam.Text = ""
        qty11.Text = 0
        uni.Text = ""
        hsn.Text = ""
        loca.Text = ""
        dg1.DataSource = New DataSet
    End Sub
End Class
End Namespace
