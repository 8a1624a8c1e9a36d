Imports System.Data.OleDb
''' <summary>
''' Opened from the Set Raw Milk OB button. Sets the opening raw milk of a storage site: one
''' CommoMilk row per site, whose SiteName rows are the site lists of the milk forms.
''' </summary>
Public Class SetOpeningMilk
    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The nine CommoMilk values in table column order; StockRegMilk and ProcessMilk read the row
    ''' by position (2 kg, 5 kg fat, 6 kg snf, 8 litres).
    ''' </summary>
    Private Sub addOpeningValues(ByVal command As OleDb.OleDbCommand)
        ' Val turns empty or non-numeric quantity fields into 0 instead of failing. The site,
        ' name, date and unit go in exactly as typed.
        command.Parameters.AddWithValue("?", stack.Text)
        command.Parameters.AddWithValue("?", cnam.Text)
        command.Parameters.AddWithValue("?", Val(qt.Text))
        command.Parameters.AddWithValue("?", cdat.Text)
        command.Parameters.AddWithValue("?", uni.Text)
        command.Parameters.AddWithValue("?", Val(fatQ.Text))
        command.Parameters.AddWithValue("?", Val(snfQ.Text))
        command.Parameters.AddWithValue("?", Val(rat.Text))
        command.Parameters.AddWithValue("?", Val(qtLtr.Text))
    End Sub

    ''' <summary>
    ''' Saving refuses a site that already has a row, which keeps one CommoMilk row per site. The
    ''' check runs on the adapter before cn is opened. After the insert, the grid is refreshed
    ''' through cdisp_Click.
    ''' </summary>
    Private Sub csave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles csave.Click
        Try
            If stack.Text.Trim = "" Or stack.Text = "NA" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            st = "select * from CommoMilk where SiteName=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", stack.Text)
            If adp.Fill(New DataSet, "cha") <> 0 Then
                MsgBox("Already Present Site.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "insert into CommoMilk values(?,?,?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            addOpeningValues(cmd)
            cmd.ExecuteNonQuery()
            cdisp_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdisp.Click
        Try
            st = "select * from CommoMilk order by SiteName"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            ' r is the number of rows filled, and co shows it as the site count.
            r = adp.Fill(ds1, "cha")
            co.Text = r
            dg1.DataSource = ds1
            dg1.DataMember = "cha"
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cupdat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cupdat.Click
        Try
            ' Without a real site name there is no row to replace, so the update stops here.
            If stack.Text.Trim = "" Or stack.Text = "NA" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' An update is a delete followed by a full insert under the same site.
            st = "delete from CommoMilk where SiteName=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", stack.Text)
            ' If the delete removes no rows, the site does not exist yet, so nothing is inserted
            ' and the user is sent to Save instead.
            If cmd.ExecuteNonQuery() = 0 Then
                MsgBox("Site not present. Save New.")
                Exit Sub
            End If
            st = "insert into CommoMilk values(?,?,?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            addOpeningValues(cmd)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully  Updated.")
            cdisp_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cdele_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cdele.Click
        Try
            If stack.Text.Trim = "" Then
                MsgBox("Empty Data.")
                Exit Sub
            End If
            ' The delete goes ahead unless No is chosen; Yes is the default button.
            If MessageBox.Show("Confirm Delete?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
    MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from CommoMilk where SiteName=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", stack.Text)
            cmd.ExecuteNonQuery()
            MsgBox(" Successfully Deleted.")
            cdisp_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' The last grid row is the blank new-row line and holds no record.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            End If
            ' Cells are read by position in the same order addOpeningValues writes them, so a
            ' loaded row can be saved straight back.
            With dg1.Rows(e.RowIndex)
                stack.Text = .Cells(0).Value.ToString
                cnam.Text = .Cells(1).Value.ToString
                qt.Text = .Cells(2).Value.ToString
                cdat.Text = .Cells(3).Value.ToString
                uni.Text = .Cells(4).Value.ToString
                fatQ.Text = .Cells(5).Value.ToString
                snfQ.Text = .Cells(6).Value.ToString
                rat.Text = .Cells(7).Value.ToString
                qtLtr.Text = .Cells(8).Value.ToString
            End With
            ' The percents are not stored; they are worked back from the kg.
            fatP.Text = IIf(Val(qt.Text) = 0, 0, Format(Val(fatQ.Text) * 100 / Val(qt.Text), "0.00"))
            snfP.Text = IIf(Val(qt.Text) = 0, 0, Format(Val(snfQ.Text) * 100 / Val(qt.Text), "0.00"))
        Catch ex As Exception
            MsgBox(" Database error")
        End Try
    End Sub

    ''' <summary>
    ''' Kg fat is kg quantity times fat percent over 100, as in MilkReturnStore: 103.2 × 4 / 100
    ''' shows 4.13.
    ''' </summary>
    Private Sub fatP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatQ.Click, fatP.Leave
        fatQ.Text = Format(Val(qt.Text) * Val(fatP.Text) / 100, "0.00")
    End Sub

    Private Sub snfP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snfQ.Click, snfP.Leave
        ' Works the same way as fat: 103.2 kg at 8.5 percent SNF shows 8.77.
        snfQ.Text = Format(Val(qt.Text) * Val(snfP.Text) / 100, "0.00")
    End Sub

    Private Sub qtLtr_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.Click, qtLtr.Leave
        ' Litres to kilograms at 1.032, so 100 LTR gives 103.2 kg.
        qt.Text = 1.032 * Val(qtLtr.Text)
    End Sub

    Private Sub SetOpeningMilk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens with the site list filled and the entry fields at zero.
        refre_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Fills the site list from CommoMilk and resets the entry fields; the date is left as it was.
    ''' </summary>
    Private Sub refre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refre.Click
        st = "select distinct SiteName from CommoMilk order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        ' r counts the distinct sites and bounds the loop that fills the list.
        r = adp.Fill(ds1, "cha")
        stack.Items.Clear()
        For i = 0 To r - 1
            stack.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next
        stack.Text = ""
        qtLtr.Text = 0
        qt.Text = 0
        fatP.Text = 0
        fatQ.Text = 0
        snfP.Text = 0
        snfQ.Text = 0
        rat.Text = 0
        ' An empty DataSet clears the grid until Display is pressed.
        dg1.DataSource = New DataSet
    End Sub
End Class
