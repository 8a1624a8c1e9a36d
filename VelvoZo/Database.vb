Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Opens the shared connections cn and cnLeg on the database file named by the Database setting
''' (beside the program), creating the file from schema.sql when it is missing. Both programs'
''' starts call it before their MainMenu loads.
''' </summary>
Public Module Database
    Public Sub OpenDatabase(Optional ByVal file As String = Nothing)
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        If file Is Nothing Then file = Configuration.ConfigurationManager.AppSettings("Database")
        file = Path.Combine(folder, file)
        Dim isNew As Boolean = Not System.IO.File.Exists(file)
        cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
        cnLeg = New OleDbConnection(cn.ConnectionString)
        If isNew Then
            cn.Open()
            For Each statement As String In System.IO.File.ReadAllText(Path.Combine(folder, "schema.sql")).Split(";"c)
                If statement.Trim <> "" Then
                    cmd = New OleDbCommand(statement, cn)
                    cmd.ExecuteNonQuery()
                End If
            Next
            cn.Close()
        End If
    End Sub
End Module
