Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What every test starts from: a fresh database made from the schema in a temporary folder, with
''' cn and cnLeg opened on it as the program's start does (behind the licence check), the number
''' words and voucher tables loaded as MainMenu_Load loads them, and message boxes and dialogs
''' answered while a form's job runs. Messages holds the text of each message box shown.
''' </summary>
Public Module Harness
    Public Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Public OnDialog As Action(Of Form)
    Private WithEvents ticker As Timer

    Public Sub Start()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Messages.Clear()
        Answer = DialogResult.Yes
        OnDialog = Nothing
        Database.OpenDatabase(Path.Combine(Path.GetTempPath(), "velvozo-" & Guid.NewGuid.ToString("N") & ".db"))
        initItem()
        loadTables()
        Environment.CurrentDirectory = Path.GetTempPath()
        If ticker Is Nothing Then
            ticker = New Timer With {.Interval = 30}
            ticker.Start()
        End If
    End Sub

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name = "MessageBoxForm" Then
                Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(CStr(text.GetValue(f)))
                f.DialogResult = Answer
                f.Close()
            ElseIf f.Modal AndAlso OnDialog IsNot Nothing Then
                OnDialog(f)
            End If
        Next
    End Sub

    ''' <summary>Runs SQL with ? parameters on cn, for setting up rows a job needs.</summary>
    Public Sub Exec(ByVal sql As String, ParamArray values() As Object)
        Dim c As Object = Make("OleDbCommand", sql)
        For Each v In values
            c.Parameters.AddWithValue("?", v)
        Next
        c.ExecuteNonQuery()
    End Sub

    Public Function Rows(ByVal sql As String, ParamArray values() As Object) As DataRowCollection
        Dim a As Object = Make("OleDbDataAdapter", sql)
        For Each v In values
            a.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim d As New DataSet
        a.Fill(d, "t")
        Return d.Tables("t").Rows
    End Function

    ''' <summary>Raises a control's event (On + ev) as a user's action does, also where the control is hidden.</summary>
    Public Sub Raise(ByVal c As Object, ByVal ev As String, Optional ByVal a As EventArgs = Nothing)
        c.GetType.GetMethod("On" & ev, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {If(a Is Nothing, GetType(EventArgs), a.GetType)}, Nothing).Invoke(c, {If(a, EventArgs.Empty)})
        Application.DoEvents()
    End Sub

    Public Sub Click(ByVal c As Object)
        Raise(c, "Click")
    End Sub

    ''' <summary>The report's totals row, just above the grid's new-row line: its label in column lc,
    ''' v in column c, and no error box shown.</summary>
    Public Sub Totals(ByVal g As DataGridView, ByVal c As Integer, ByVal v As Double, Optional ByVal lc As Integer = 0)
        Dim t = g.Rows(g.Rows.Count - 2)
        Assert.Equal("  TOTAL =", t.Cells(lc).Value)
        Assert.Equal(v, CDbl(t.Cells(c).Value), 3)
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Exception"))
    End Sub

    ''' <summary>Picks a list's item by its text, as a user's choice does.</summary>
    Public Sub Pick(ByVal c As ComboBox, ByVal s As String)
        c.SelectedIndex = c.Items.IndexOf(s)
    End Sub

    ''' <summary>The last open form of a type, as a job opened it.</summary>
    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Last
    End Function

    ' The program's own OleDb types (the stand-in compiled into VelvoZo) share their names with the
    ' framework's, so they are reached through cn's assembly.
    Private Function Make(ByVal kind As String, ByVal sql As String) As Object
        Return Activator.CreateInstance(cn.GetType.Assembly.GetType("System.Data.OleDb." & kind), sql, cn)
    End Function

    ''' <summary>Shows a form as a user opens it (its Load runs) and lets it settle.</summary>
    Public Function Open(Of T As Form)(ByVal f As T) As T
        f.Show()
        Application.DoEvents()
        Return f
    End Function
End Module
