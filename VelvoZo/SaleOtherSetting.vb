Imports System.Data.OleDb
''' <summary>
''' Buyer Setting. The sale form's buyer button opens it with the buyer's name and address in
''' bNam and bAdd; the menu item opens it empty. Sets a buyer's terms for a product: one
''' CommoSaleSet row per buyer and product, which the sale forms read by position.
''' </summary>
Public Class SaleOtherSetting
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub SaleOtherSetting_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The list is filled without clearing, so a buyer handed over by the sale form stays.
            st = "select * from Ledger  where  gname='Sundry Debtors' order by ucase(Lname)"
            ' Column 1 of each Sundry Debtors ledger row is added as a buyer name, sorted without
            ' regard to case.
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            For i = 0 To r - 1
                bNam.Items.Add(ds1.Tables("cha").Rows(i).Item(1).ToString)
            Next
            st = "select Commodity from Commo order by 1"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            For i = 0 To r - 1
                cnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
            ' A buyer handed over by the sale form shows its saved settings straight away. An
            ' empty box skips the lookup.
            If bNam.Text <> "" Then cdisp_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub bNam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles bNam.SelectedIndexChanged
        st = "select Address from Ledger where LName=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        ds1 = New DataSet
        ' An unknown name leaves the previous address in place, yet the grid below is still
        ' refreshed for the typed name.
        If adp.Fill(ds1, "cha") <> 0 Then bAdd.Text = ds1.Tables("cha").Rows(0).Item(0).ToString
        cdisp_Click(sender, e)
    End Sub

    ''' <summary>The eight term boxes, in CommoSaleSet's column order after Buyer and Commodity.</summary>
    Private Function Terms() As TextBox()
        ' The order of this array is the only link between the boxes and the table.
        ' AddSetParameters binds element k to the k-th ? mark, and dg1_CellClick fills element k
        ' from grid cell k+2, so reordering it changes both what is saved and what is read back.
        Return New TextBox() {crRat, bxRat, pcRat, leaP, freP, samP, proC, creC}
    End Function

    ''' <summary>
    ''' The eight terms as typed, then Buyer and Commodity, as the insert and the update take them.
    ''' </summary>
    Private Sub AddSetParameters(c As OleDbCommand)
        For Each t As TextBox In Terms()
            ' OleDb placeholders are matched by position, not by name, so every "?" here is bound
            ' in the order it is added.
            c.Parameters.AddWithValue("?", t.Text)
        Next
        c.Parameters.AddWithValue("?", bNam.Text)
        c.Parameters.AddWithValue("?", cnam.Text)
    End Sub

    Private Sub csave_Click(sender As Object, e As EventArgs) Handles csave.Click
        Try
            Try
                ' A name of only spaces counts as empty, but the untrimmed text is what gets
                ' saved.
                If bNam.Text.Trim = "" Or cnam.Text.Trim = "" Then MsgBox("Empty Data.") : Exit Sub
                st = "select * from CommoSaleSet where Buyer=? and Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
                ' This check is what keeps one row per buyer and product. It runs before the
                ' connection is opened because Fill opens and closes a closed connection by
                ' itself.
                If adp.Fill(New DataSet, "cha") <> 0 Then MsgBox("Setting already present for the Buyer and Product.") : Exit Sub
                ' ExecuteNonQuery needs an open connection. The outer Finally closes it again on
                ' every exit, including the Exit Sub paths above.
                If cn.State = ConnectionState.Closed Then cn.Open()
                st = "insert into CommoSaleSet (CrateRate, BoxRate, PCRate, LeakPer, FreePC, SamplePC, PromoPerCrate, CreditPerCrate, Buyer, Commodity) values(?,?,?,?,?,?,?,?,?,?)"
                cmd = New OleDbCommand(st, cn)
                AddSetParameters(cmd)
                cmd.ExecuteNonQuery()
                ' The grid is refreshed so the new row appears in the buyer's list at once.
                cdisp_Click(sender, e)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cupdat_Click(sender As Object, e As EventArgs) Handles cupdat.Click
        Try
            Try
                If bNam.Text.Trim = "" Or cnam.Text.Trim = "" Then MsgBox("Empty Data.") : Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                st = "update CommoSaleSet set CrateRate=?, BoxRate=?, PCRate=?, LeakPer=?, FreePC=?, SamplePC=?, PromoPerCrate=?, CreditPerCrate=? where Buyer=? and Commodity=?"
                cmd = New OleDbCommand(st, cn)
                AddSetParameters(cmd)
                ' Zero affected rows means the buyer and product have no row yet. The update never
                ' creates one.
                If cmd.ExecuteNonQuery() = 0 Then MsgBox("Setting not present. Save New.") : Exit Sub
                MsgBox(" Successfully Setting Updated.")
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
                If bNam.Text.Trim = "" Or cnam.Text.Trim = "" Then MsgBox("Empty Data.") : Exit Sub
                ' The default button is Yes, so pressing Enter confirms the delete.
                If MessageBox.Show("Setting of the Buyer for the Product will be deleted, Confirm Delete?", "Delete", MessageBoxButtons.YesNo,
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then Exit Sub
                If cn.State = ConnectionState.Closed Then cn.Open()
                st = "delete from CommoSaleSet where Buyer=? and Commodity=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", bNam.Text)
                cmd.Parameters.AddWithValue("?", cnam.Text)
                ' A pair with no row deletes nothing, and the success message below still shows.
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully Setting Deleted.")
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
            ' Every product setting of the buyer in bNam is listed. An empty or unknown buyer
            ' gives zero rows, and co then shows 0.
            st = "select * from CommoSaleSet where Buyer=? order by Commodity"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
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
                ' Cell 0 is Buyer and cell 1 is Commodity, so the terms start at cell 2. For
                ' example, cell 2 goes to crRat and cell 9 to creC. The buyer box is left as it
                ' is, because the grid holds only that buyer's rows.
                cnam.Text = .Cells(1).Value.ToString
                Dim k As Integer = 2
                For Each t As TextBox In Terms()
                    t.Text = .Cells(k).Value.ToString
                    k = k + 1
                Next
            End With
        Catch ex As Exception
            MsgBox(" Database error." & ex.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        bNam.Text = ""
        bAdd.Text = ""
        cnam.Text = ""
        For Each t As TextBox In Terms()
            ' The Integer 0 is converted to the text "0", so a later save with untouched boxes
            ' stores zeros rather than empty text.
            t.Text = 0
        Next
        ' The grid is given a new empty DataSet in place of the previous buyer's rows.
        dg1.DataSource = New DataSet
    End Sub
End Class
