' Lists ledger parties in the "Sundry Debtors" group, shows a stored limit for the chosen party,
' and writes the amount typed in climit back to that party's ledger row. Loading fills bNam,
' picking a name fills climit, and either update button then saves climit under that name. Both
' update buttons read the same text box, one writing CreditLimit and the other BillLimit.
Imports Excel = Microsoft.Office.Interop.Excel

Public Class CreditLimitUpdate

    Private Sub CreditLimitUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sorting on ucase(Lname) orders the names without regard to case.
        st = "select * from Ledger  where  gname='Sundry Debtors' order by ucase(Lname)"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        bNam.Items.Clear()
        ' r is the row count returned by Fill, so an empty group leaves the list blank.
        For i = 0 To r - 1
            bNam.Items.Add(ds1.Tables("cha").Rows(i).Item(1).ToString)
        Next
    End Sub

    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click

        If bNam.Text = "" Then
            MsgBox("Empty Party Name.")
        Else
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' OLE DB parameters are positional, so values must be added in the order of the
                ' question marks: limit first, then name.
                st = "update Ledger set CreditLimit=? where Lname=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", climit.Text)
                cmd.Parameters.AddWithValue("?", bNam.Text)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully  Updated.")
            Catch ex As Exception
                ' Any failure, such as a limit the database cannot convert, ends here with the
                ' same message.
                MsgBox("Wrond Data Input.")
            Finally
                ' Closing in Finally releases the connection whether or not the update ran.
                cn.Close()
            End Try
        End If

    End Sub

    Private Sub bNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNam.SelectedIndexChanged
        st = "select * from Ledger where LName=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", bNam.Text)
        Dim ds As DataSet = New DataSet
        r = adp.Fill(ds, "cha")
        If r <> 0 Then
            ' Column index 20 is read by position, so it depends on Ledger's column order.
            climit.Text = ds.Tables("cha").Rows(0).Item(20).ToString
        Else
            ' With no matching row the box shows 0 rather than the previous party's value.
            climit.Text = 0

        End If


    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        Me.Close()


    End Sub

    Private Sub updatBILL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updatBILL.Click

        If bNam.Text = "" Then
            MsgBox("Empty Party Name.")
        Else
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' Same positional order as the credit update, but the value lands in BillLimit.
                st = "update Ledger set BillLimit=? where Lname=?"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", climit.Text)
                cmd.Parameters.AddWithValue("?", bNam.Text)
                cmd.ExecuteNonQuery()
                MsgBox(" Successfully  Updated.")
            Catch ex As Exception
                MsgBox("Wrond Data Input.")
            Finally
                cn.Close()
            End Try
        End If


    End Sub
End Class
