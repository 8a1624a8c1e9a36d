Imports System.Data.OleDb
''' <summary>
''' The sign-in dialog MainMenu_Load shows. OK looks the user name and password up in PASSWORD
''' (UserName, UserPass, UserType, useStatus). A miss is refused with a message and the dialog
''' stays open; a match sets uuid and uuname to the user name and utype to its UserType, marks
''' the user's useStatus 'y' (the Refresh menu item sets every row back to 'n') and closes.
''' </summary>
Public Class login
    Inherits System.Windows.Forms.Form

    Friend WithEvents uNam As New TextBox
    Friend WithEvents uPass As New TextBox
    Friend WithEvents ok As New Button

    Public Sub New()
        Text = "Login"
        uPass.PasswordChar = "*"c
        uNam.SetBounds(12, 12, 200, 20)
        uPass.SetBounds(12, 38, 200, 20)
        ok.Text = "OK"
        ok.SetBounds(137, 64, 75, 23)
        Controls.AddRange(New Control() {uNam, uPass, ok})
        AcceptButton = ok
        ClientSize = New Size(224, 99)
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "select UserName, UserType from PASSWORD where UserName=? and UserPass=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", uNam.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", uPass.Text)
            Dim dsu As New DataSet
            If adp.Fill(dsu, "cha") = 0 Then
                MsgBox("Wrong User Name or Password.")
                uPass.Text = ""
                uPass.Focus()
                Exit Sub
            End If
            uuname = dsu.Tables("cha").Rows(0).Item(0).ToString
            uuid = uuname
            utype = dsu.Tables("cha").Rows(0).Item(1).ToString

            st = "update PASSWORD set useStatus='y' where UserName=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", uNam.Text)
            cmd.ExecuteNonQuery()
            Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
