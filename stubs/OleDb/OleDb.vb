' A stand-in for the Access (Jet/ACE) engine over SQLite. Mono's System.Data.OleDb throws
' NotImplementedException and there is no Access engine on Linux, so these source types (which win
' over the framework's types of the same name) hand every call on to Mono.Data.Sqlite. "Data Source"
' in the connection string names the SQLite database file. The Access SQL the code writes is
' rewritten to SQLite before it runs: ? parameters in order, & concatenation, [names], #dates#,
' CDate/Format/Val/UCase, SELECT ... INTO, and Access column types in CREATE/ALTER TABLE.
' Only the members the code calls are here.
Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Public Property ConnectionString As String
        Private _state As ConnectionState = ConnectionState.Closed
        Private _sqlite As Global.Mono.Data.Sqlite.SqliteConnection

        Shared Sub New()
            For Each ft As Global.System.Type In {GetType(FnCDate), GetType(FnFormat), GetType(FnVal), GetType(FnStr)}
                Global.Mono.Data.Sqlite.SqliteFunction.RegisterFunction(ft)
            Next
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        Public Sub Open()
            If _state = ConnectionState.Open Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim b As New Global.System.Data.Common.DbConnectionStringBuilder()
            b.ConnectionString = ConnectionString
            Dim path As Object = Nothing
            If Not b.TryGetValue("Data Source", path) OrElse CStr(path) = "" Then Throw New InvalidOperationException("The connection string names no Data Source.")
            ' Only Data Source is read from the connection string. The framework's OleDbConnection
            ' also needs a Provider keyword and refuses a connection string that lacks one; such a
            ' string is accepted here.
            Dim sb As New Global.Mono.Data.Sqlite.SqliteConnectionStringBuilder() With {.DataSource = CStr(path), .DefaultTimeout = 30}
            _sqlite = New Global.Mono.Data.Sqlite.SqliteConnection(sb.ConnectionString)
            _sqlite.Open()
            _state = ConnectionState.Open
        End Sub

        Public Sub Close()
            If _sqlite IsNot Nothing Then _sqlite.Close() : _sqlite = Nothing
            _state = ConnectionState.Closed
        End Sub

        ' A transaction on the open connection; closing the connection rolls back what was not committed.
        Public Function BeginTransaction() As OleDbTransaction
            If _state <> ConnectionState.Open Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection.")
            Return New OleDbTransaction(Me, _sqlite.BeginTransaction())
        End Function

        ' Runs f on the SQLite connection; a closed connection is opened for the call and closed again.
        Friend Function Use(Of T)(f As Func(Of Global.Mono.Data.Sqlite.SqliteConnection, T)) As T
            If _state = ConnectionState.Open Then Return f(_sqlite)
            Open()
            Try
                Return f(_sqlite)
            Finally
                Close()
            End Try
        End Function

        ' Tables: one row per table (TABLE_CATALOG, TABLE_SCHEMA, TABLE_NAME, TABLE_TYPE), restricted
        ' by name (index 2, case-insensitive as in Access) and type (index 3) when given.
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            ' The framework's connection answers many schema GUIDs and gives nine columns for
            ' Tables (TABLE_GUID, DESCRIPTION, TABLE_PROPID, DATE_CREATED and DATE_MODIFIED
            ' besides these). Here only Tables works, with just the four columns below, and
            ' TABLE_TYPE is only TABLE or VIEW.
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException("Only OleDbSchemaGuid.Tables is supported.")
            Dim dt As New DataTable("Tables")
            For Each c As String In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(c, GetType(String))
            Next
            Dim rs = If(restrictions, New Object() {})
            Dim want = Function(k As Integer, v As String) k >= rs.Length OrElse rs(k) Is Nothing OrElse String.Equals(CStr(rs(k)), v, StringComparison.OrdinalIgnoreCase)
            Use(Function(sc)
                    Using c As New Global.Mono.Data.Sqlite.SqliteCommand("select name, upper(type) from sqlite_master where type in ('table','view') and name not like 'sqlite\_%' escape '\' order by name", sc), r = c.ExecuteReader()
                        While r.Read()
                            If want(2, r.GetString(0)) AndAlso want(3, r.GetString(1)) Then dt.Rows.Add(Nothing, Nothing, r.GetString(0), r.GetString(1))
                        End While
                    End Using
                    Return 0
                End Function)
            dt.AcceptChanges()
            Return dt
        End Function

        ' Text of a value as Access's & gives it: Null is "", 4.0 is "4".
        Friend Shared Function AccStr(v As Object) As String
            Return If(v Is Nothing OrElse TypeOf v Is DBNull, "", CStr(v))
        End Function

        ' A date given as dd-MM-yyyy or dd/MM/yyyy text (optionally with a time), ISO text, a DateTime
        ' or an Access date number, as sortable text yyyy-MM-dd[ HH:mm:ss]; DBNull if it is no date.
        Friend Shared Function AccDate(v As Object, ParamArray formats As String()) As Object
            Dim d As DateTime
            If TypeOf v Is DateTime Then
                d = CDate(v)
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Long Then
                d = DateTime.FromOADate(CDbl(v))
            ElseIf TypeOf v Is String Then
                Dim p = CStr(v).Trim().Split("-"c, "/"c, "."c), y, m, dd As Integer
                If formats.Length = 0 AndAlso p.Length = 3 AndAlso (p(0).Length = 4 OrElse p(2).Length = 4) AndAlso
                   Integer.TryParse(p(0), dd) AndAlso Integer.TryParse(p(1), m) AndAlso Integer.TryParse(p(2), y) Then
                    If p(0).Length = 4 Then
                        Dim x = dd : dd = y : y = x
                    End If
                    If y < 1 OrElse y > 9999 OrElse m < 1 OrElse m > 12 OrElse dd < 1 OrElse dd > DateTime.DaysInMonth(y, m) Then Return DBNull.Value
                    Return y.ToString("0000") & "-" & m.ToString("00") & "-" & dd.ToString("00")
                End If
                If formats.Length = 0 Then formats = {"d-M-yyyy", "d/M/yyyy", "d.M.yyyy", "d-M-yyyy H:m:s", "d/M/yyyy H:m:s", "d-M-yyyy h:m:s tt", "d/M/yyyy h:m:s tt", "yyyy-M-d", "yyyy-M-d H:m:s", "yyyy-M-d H:m:s.FFFFFFF", "d-MMM-yyyy", "d-M-yy", "d/M/yy"}
                If Not DateTime.TryParseExact(CStr(v).Trim(), formats, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AllowWhiteSpaces, d) AndAlso
                   Not DateTime.TryParse(CStr(v), d) Then Return DBNull.Value
            Else
                Return DBNull.Value
            End If
            Return d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"), Globalization.CultureInfo.InvariantCulture)
        End Function

        <Global.Mono.Data.Sqlite.SqliteFunctionAttribute(Name:="acc_cdate", Arguments:=1, FuncType:=Global.Mono.Data.Sqlite.FunctionType.Scalar)>
        Private Class FnCDate
            Inherits Global.Mono.Data.Sqlite.SqliteFunction
            Public Overrides Function Invoke(a As Object()) As Object
                ' Access's CDate returns a Date and raises a type-mismatch error on text that is
                ' no date. Here the result is yyyy-MM-dd text, and text that is no date gives Null
                ' instead of an error.
                Return AccDate(a(0))
            End Function
        End Class

        <Global.Mono.Data.Sqlite.SqliteFunctionAttribute(Name:="acc_format", Arguments:=2, FuncType:=Global.Mono.Data.Sqlite.FunctionType.Scalar)>
        Private Class FnFormat
            Inherits Global.Mono.Data.Sqlite.SqliteFunction
            Public Overrides Function Invoke(a As Object()) As Object
                If TypeOf a(0) Is DBNull Then Return DBNull.Value
                Dim v = a(0)
                If TypeOf v Is String AndAlso IsNumeric(v) Then v = CDbl(v)
                Return Global.Microsoft.VisualBasic.Strings.Format(v, AccStr(a(1)))
            End Function
        End Class

        <Global.Mono.Data.Sqlite.SqliteFunctionAttribute(Name:="acc_val", Arguments:=1, FuncType:=Global.Mono.Data.Sqlite.FunctionType.Scalar)>
        Private Class FnVal
            Inherits Global.Mono.Data.Sqlite.SqliteFunction
            Public Overrides Function Invoke(a As Object()) As Object
                If TypeOf a(0) Is DBNull Then Return DBNull.Value
                Return Global.Microsoft.VisualBasic.Conversion.Val(AccStr(a(0)))
            End Function
        End Class

        <Global.Mono.Data.Sqlite.SqliteFunctionAttribute(Name:="acc_str", Arguments:=1, FuncType:=Global.Mono.Data.Sqlite.FunctionType.Scalar)>
        Private Class FnStr
            Inherits Global.Mono.Data.Sqlite.SqliteFunction
            Public Overrides Function Invoke(a As Object()) As Object
                Return AccStr(a(0))
            End Function
        End Class
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    ' Values bound to the ? marks in the order they were added; the names are not used.
    Public NotInheritable Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ''' <summary>
        ''' The framework's AddWithValue returns the new OleDbParameter; this one returns nothing.
        ''' As there, the name is not used and the values fill the ? marks by position.
        ''' </summary>
        Public Sub AddWithValue(parameterName As String, value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public NotInheritable Class OleDbTransaction
        Friend ReadOnly Inner As Global.Mono.Data.Sqlite.SqliteTransaction
        ' The connection until the transaction is committed or rolled back, then Nothing.
        Public Property Connection As OleDbConnection

        Friend Sub New(connection As OleDbConnection, inner As Global.Mono.Data.Sqlite.SqliteTransaction)
            Me.Connection = connection
            Me.Inner = inner
        End Sub

        Public Sub Commit()
            Inner.Commit()
            Connection = Nothing
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
            Connection = Nothing
        End Sub
    End Class

    Public NotInheritable Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            Me.Transaction = transaction
        End Sub

        Public Function ExecuteNonQuery() As Integer
            ' The framework's OleDbCommand throws InvalidOperationException when its connection is
            ' closed. Here Use opens a closed connection for this one call and closes it
            ' afterwards, so the call goes ahead.
            Return Connection.Use(Function(sc)
                                      Using c = Make(sc)
                                          ' As the framework's OleDb: -1 for CREATE, DROP and ALTER, which change no rows.
                                          Dim n As Integer = c.ExecuteNonQuery()
                                          Return If(Global.System.Text.RegularExpressions.Regex.IsMatch(CommandText, "^\s*(create|drop|alter)\s", Global.System.Text.RegularExpressions.RegexOptions.IgnoreCase), -1, n)
                                      End Using
                                  End Function)
        End Function

        ' The SQLite command for CommandText, rewritten, with the parameters bound by position.
        Friend Function Make(sc As Global.Mono.Data.Sqlite.SqliteConnection) As Global.Mono.Data.Sqlite.SqliteCommand
            Dim n As Integer
            Dim sql As String = CommandText
            ' Access fills INSERT INTO t SELECT ... by column name, so where every name the select
            ' gives is a column of t, the names are listed (otherwise SQLite fills by position).
            Dim m = Global.System.Text.RegularExpressions.Regex.Match(sql, "^\s*insert\s+into\s+(\w+)\s+(select\b.*)$", Global.System.Text.RegularExpressions.RegexOptions.IgnoreCase Or Global.System.Text.RegularExpressions.RegexOptions.Singleline)
            If m.Success Then
                Dim cols As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase), names As New List(Of String)
                Using q As New Global.Mono.Data.Sqlite.SqliteCommand("pragma table_info(""" & m.Groups(1).Value & """)", sc), rd = q.ExecuteReader()
                    While rd.Read()
                        cols.Add(rd.GetString(1))
                    End While
                End Using
                Dim s As New OleDbCommand(m.Groups(2).Value, Connection)
                s.Parameters.Values.AddRange(Parameters.Values)
                Using q = s.Make(sc), rd = q.ExecuteReader(CommandBehavior.SchemaOnly)
                    For k As Integer = 0 To rd.FieldCount - 1
                        names.Add(rd.GetName(k))
                    Next
                End Using
                If names.All(Function(x) cols.Remove(x)) Then sql = "insert into " & m.Groups(1).Value & " ([" & String.Join("],[", names) & "]) " & m.Groups(2).Value
            End If
            Dim c As New Global.Mono.Data.Sqlite.SqliteCommand(Rewrite(sql, n), sc)
            ' The framework's OleDb throws when the connection has a pending transaction and the
            ' command's Transaction is not set. No such check is made here; the statement still
            ' runs on the connection.
            If Transaction IsNot Nothing Then c.Transaction = Transaction.Inner
            ' Access reports a missing parameter value as an OleDbException when the command runs.
            ' Here it is an InvalidOperationException, thrown before the command runs.
            If n > Parameters.Values.Count Then Throw New InvalidOperationException("No value given for one or more required parameters.")
            For k As Integer = 0 To n - 1
                c.Parameters.AddWithValue("@p" & k, Bind(Parameters.Values(k)))
            Next
            Return c
        End Function

        ' Whole doubles go in as integers, so a text column gets "4", not "4.0"; a REAL column still
        ' stores 4.0.
        Private Shared Function Bind(v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is Boolean Then Return If(CBool(v), -1L, 0L)
            ' The framework binds a DateTime as a date value. Here it goes in as dd-MM-yyyy text,
            ' so the column receives text, not a date.
            If TypeOf v Is DateTime Then Return CDate(v).ToString(If(CDate(v).TimeOfDay = TimeSpan.Zero, "dd-MM-yyyy", "dd-MM-yyyy HH:mm:ss"), Globalization.CultureInfo.InvariantCulture)
            If TypeOf v Is String Then Return v
            If TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
                Dim d = CDbl(v)
                Return If(d = Math.Floor(d) AndAlso Math.Abs(d) < 1.0E+15, CObj(CLng(d)), d)
            End If
            If TypeOf v Is IConvertible AndAlso IsNumeric(v) Then Return CLng(v)
            Return Convert.ToString(v)
        End Function

        Private Shared ReadOnly Funcs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"cdate", "acc_cdate"}, {"format", "acc_format"}, {"val", "acc_val"}, {"ucase", "upper"}}

        ''' <summary>
        ''' A datetime column becomes TEXT here, where Access stores a Date. Counter and
        ''' autoincrement make the column the table's primary key, which Access does not do on its
        ''' own.
        ''' </summary>
        Private Shared ReadOnly Types As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"text", "TEXT COLLATE NOCASE"}, {"memo", "TEXT COLLATE NOCASE"}, {"datetime", "TEXT"},
            {"number", "DOUBLE"}, {"double", "DOUBLE"}, {"currency", "DOUBLE"}, {"single", "DOUBLE"}, {"decimal", "DOUBLE"},
            {"integer", "INTEGER"}, {"long", "INTEGER"}, {"yesno", "BOOLEAN"},
            {"counter", "INTEGER PRIMARY KEY AUTOINCREMENT"}, {"autoincrement", "INTEGER PRIMARY KEY AUTOINCREMENT"}}

        ' Access SQL to SQLite; n receives the number of ? marks (renamed @p0, @p1, ...).
        Private Shared Function Rewrite(sql As String, ByRef n As Integer) As String
            Dim t = Tokenize(sql)
            Dim pre(t.Count) As String, post(t.Count) As String
            Dim skip = Function(s As String) s = "" OrElse Char.IsWhiteSpace(s(0))
            Dim isWord = Function(s As String) s <> "" AndAlso (Char.IsLetter(s(0)) OrElse s(0) = "_"c OrElse s(0) = """"c)
            Dim nx = Function(i As Integer, d As Integer) As Integer
                         Do
                             i += d
                         Loop While i >= 0 AndAlso i < t.Count AndAlso skip(t(i))
                         Return i
                     End Function
            Dim tok = Function(i As Integer) If(i >= 0 AndAlso i < t.Count, t(i).ToLowerInvariant(), "")
            Dim match = Function(i As Integer, d As Integer) As Integer
                            Dim depth = 0
                            Do
                                If t(i) = "(" Then depth += d
                                If t(i) = ")" Then depth -= d
                                If depth = 0 Then Return i
                                i += d
                            Loop While i >= 0 AndAlso i < t.Count
                            Return i - d
                        End Function
            Dim spans As New HashSet(Of Tuple(Of Integer, Integer))
            n = 0
            For i As Integer = 0 To t.Count - 1
                If t(i) = "?" Then
                    t(i) = "@p" & n : n += 1
                ElseIf isWord(t(i)) AndAlso tok(nx(i, 1)) = "(" AndAlso Funcs.ContainsKey(t(i)) Then
                    t(i) = Funcs(t(i))
                ElseIf t(i) = "&" Then
                    ' a & b becomes acc_str(a) || acc_str(b); an operand is a name (a.b), a literal, a
                    ' parameter, a call or a parenthesised expression.
                    t(i) = "||"
                    Dim a = nx(i, -1), b = a
                    If t(a) = ")" Then
                        a = match(a, -1)
                        If isWord(tok(nx(a, -1))) Then a = nx(a, -1)
                    Else
                        While tok(nx(a, -1)) = "." : a = nx(nx(a, -1), -1) : End While
                    End If
                    spans.Add(Tuple.Create(a, b))
                    a = nx(i, 1) : b = a
                    If t(b) = "(" Then
                        b = match(b, 1)
                    ElseIf isWord(t(b)) AndAlso tok(nx(b, 1)) = "(" Then
                        b = match(nx(b, 1), 1)
                    Else
                        While tok(nx(b, 1)) = "." : b = nx(nx(b, 1), 1) : End While
                    End If
                    spans.Add(Tuple.Create(a, b))
                End If
            Next
            For Each s As Tuple(Of Integer, Integer) In spans
                pre(s.Item1) &= "acc_str(" : post(s.Item2) = ")" & post(s.Item2)
            Next

            Dim head = String.Empty, first = nx(-1, 1)
            ' Access column types, in CREATE TABLE t (name type, ...) and ALTER TABLE t ADD [COLUMN] name type.
            Dim retype = Sub(i As Integer)
                             If i >= t.Count OrElse Not isWord(t(i)) OrElse Not Types.ContainsKey(t(i)) Then Return
                             Dim counter = Types(t(i)).Contains("AUTOINCREMENT")
                             ' A Number column refuses text that is no number ('abc'), as Access does; ''
                             ' stays, as the forms write it from empty boxes.
                             Dim nm = t(nx(i, -1)), check = If({"DOUBLE", "INTEGER"}.Contains(Types(t(i))), " CHECK(typeof(" & nm & ")<>'text' or " & nm & "='')", "")
                             t(i) = Types(t(i)) & check
                             Dim k = nx(i, 1)
                             If tok(k) = "(" Then
                                 Dim e = match(k, 1)
                                 For j As Integer = k To e : t(j) = "" : Next
                             End If
                             If Not counter Then Return
                             k = nx(i, 1)
                             While k < t.Count AndAlso t(k) <> "," AndAlso t(k) <> ")"
                                 If tok(k) = "primary" AndAlso tok(nx(k, 1)) = "key" Then t(nx(k, 1)) = "" : t(k) = ""
                                 k = If(t(k) = "(", match(k, 1) + 1, nx(k, 1))
                             End While
                         End Sub
            If tok(first) = "create" AndAlso tok(nx(first, 1)) = "table" Then
                Dim i = first
                While i < t.Count AndAlso t(i) <> "(" : i += 1 : End While
                Dim depth = 0
                For j As Integer = i To t.Count - 1
                    If t(j) = "(" Then depth += 1
                    If t(j) = ")" Then depth -= 1
                    If depth = 1 AndAlso (t(j) = "(" OrElse t(j) = ",") Then
                        Dim c = nx(j, 1)
                        If Not {"constraint", "primary", "unique", "foreign", "check"}.Contains(tok(c)) Then retype(nx(c, 1))
                    End If
                Next
            ElseIf tok(first) = "alter" Then
                Dim i = first
                While i < t.Count AndAlso tok(i) <> "add" : i = nx(i, 1) : End While
                If i < t.Count Then
                    i = nx(i, 1)
                    If tok(i) = "column" Then i = nx(i, 1)
                    retype(nx(i, 1))
                End If
            ElseIf tok(first) = "select" Then
                ' SELECT ... INTO t FROM ... becomes CREATE TABLE t AS SELECT ... FROM ...
                Dim depth = 0
                For i As Integer = first To t.Count - 1
                    If t(i) = "(" Then depth += 1
                    If t(i) = ")" Then depth -= 1
                    If depth = 0 AndAlso tok(i) = "into" Then
                        Dim k = nx(i, 1)
                        head = "CREATE TABLE " & t(k) & " AS "
                        t(i) = "" : t(k) = ""
                        Exit For
                    End If
                Next
            End If

            Dim sb As New Global.System.Text.StringBuilder(head)
            For i As Integer = 0 To t.Count - 1
                sb.Append(pre(i)).Append(t(i)).Append(post(i))
            Next
            Return sb.ToString()
        End Function

        ' Whitespace runs, 'strings', [names] and names starting with a digit (as "quoted" names),
        ' #dates# (as 'yyyy-MM-dd'), words, numbers, and single characters.
        Private Shared Function Tokenize(s As String) As List(Of String)
            Dim l As New List(Of String)
            Dim i = 0
            Dim wordChar = Function(k As Integer) k < s.Length AndAlso (Char.IsLetterOrDigit(s(k)) OrElse s(k) = "_"c OrElse Char.GetUnicodeCategory(s(k)) = Globalization.UnicodeCategory.NonSpacingMark OrElse Char.GetUnicodeCategory(s(k)) = Globalization.UnicodeCategory.SpacingCombiningMark)
            While i < s.Length
                Dim c = s(i), j = i + 1
                If Char.IsWhiteSpace(c) Then
                    While j < s.Length AndAlso Char.IsWhiteSpace(s(j)) : j += 1 : End While
                    l.Add(s.Substring(i, j - i))
                ElseIf c = "'"c Then
                    While j < s.Length
                        If s(j) = "'"c AndAlso j + 1 < s.Length AndAlso s(j + 1) = "'"c Then
                            j += 2
                        ElseIf s(j) = "'"c Then
                            j += 1 : Exit While
                        Else
                            j += 1
                        End If
                    End While
                    l.Add(s.Substring(i, j - i))
                ElseIf c = "["c OrElse c = "#"c Then
                    Dim e = s.IndexOf(If(c = "["c, "]"c, "#"c), j)
                    If e < 0 Then e = s.Length - 1
                    Dim inner = s.Substring(j, Math.Max(0, e - j))
                    j = e + 1
                    If c = "["c Then
                        l.Add("""" & inner.Replace("""", """""") & """")
                    Else
                        Dim d = OleDbConnection.AccDate(inner, "M/d/yyyy", "M/d/yyyy H:m:s", "M/d/yyyy h:m:s tt", "yyyy-M-d", "yyyy-M-d H:m:s")
                        l.Add(If(TypeOf d Is String, "'" & CStr(d) & "'", s.Substring(i, j - i)))
                    End If
                ElseIf Char.IsDigit(c) Then
                    While j < s.Length AndAlso (Char.IsDigit(s(j)) OrElse s(j) = "."c) : j += 1 : End While
                    If j + 1 < s.Length AndAlso "eE".Contains(s(j)) AndAlso (Char.IsDigit(s(j + 1)) OrElse
                       ("+-".Contains(s(j + 1)) AndAlso j + 2 < s.Length AndAlso Char.IsDigit(s(j + 2)))) Then
                        j += 2
                        While j < s.Length AndAlso Char.IsDigit(s(j)) : j += 1 : End While
                    End If
                    If wordChar(j) Then
                        While wordChar(j) : j += 1 : End While
                        l.Add("""" & s.Substring(i, j - i) & """")
                    Else
                        l.Add(s.Substring(i, j - i))
                    End If
                ElseIf wordChar(i) Then
                    While wordChar(j) : j += 1 : End While
                    l.Add(s.Substring(i, j - i))
                Else
                    l.Add(CStr(c))
                End If
                i = j
            End While
            Return l
        End Function
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ' Adds the rows to dataSet's table srcTable (created if missing) and returns how many. Column
        ' types follow the declared type (number/double -> Double, integer/counter -> Integer,
        ' text -> String, yesno -> Boolean); a computed column takes the type of its values.
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return SelectCommand.Connection.Use(
                Function(sc)
                    Using c = SelectCommand.Make(sc), r = c.ExecuteReader()
                        Dim n = r.FieldCount
                        If n = 0 Then Return 0
                        Dim names(n - 1) As String, decl(n - 1) As String, rows As New List(Of Object())
                        For i As Integer = 0 To n - 1
                            names(i) = r.GetName(i) : decl(i) = If(r.GetDataTypeName(i), "").ToUpperInvariant()
                        Next
                        While r.Read()
                            Dim v(n - 1) As Object
                            For i As Integer = 0 To n - 1
                                v(i) = Cell(r, i)
                            Next
                            rows.Add(v)
                        End While
                        Dim t = If(dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
                        Dim cols(n - 1) As DataColumn, seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                        For i As Integer = 0 To n - 1
                            ' The framework's adapter names unnamed columns Column1, Column2 and
                            ' so on. Here the first is Column and the next one Column1.
                            Dim nm = If(names(i) = "", "Column", names(i)), u = nm, k = 0
                            While Not seen.Add(u) : k += 1 : u = nm & k : End While
                            cols(i) = If(t.Columns(u), t.Columns.Add(u, ColumnType(decl(i), rows, i)))
                        Next
                        For Each v As Object() In rows
                            Dim row = t.NewRow()
                            For i As Integer = 0 To n - 1
                                row(cols(i)) = ToType(v(i), cols(i).DataType)
                            Next
                            t.Rows.Add(row)
                        Next
                        t.AcceptChanges()
                        Return rows.Count
                    End Using
                End Function)
        End Function

        ' Mono.Data.Sqlite reads a REAL column as Single and a DATETIME one by parsing; take the
        ' stored value instead.
        Private Shared Function Cell(r As Global.Mono.Data.Sqlite.SqliteDataReader, i As Integer) As Object
            Dim v As Object = Nothing
            Try
                v = r.GetValue(i)
            Catch ex As Exception
            End Try
            If v Is Nothing OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
                Try
                    v = r.GetDouble(i)
                Catch ex As Exception
                    v = r.GetString(i)
                End Try
            End If
            Return v
        End Function

        Private Shared Function ColumnType(decl As String, rows As List(Of Object()), i As Integer) As Global.System.Type
            Dim has = Function(w As String()) w.Any(Function(x) decl.Contains(x))
            ' With the framework's OleDb, an Access Date/Time column fills as DateTime. Here any
            ' column whose declared type contains DATE fills as String.
            If has({"CHAR", "TEXT", "MEMO", "DATE"}) Then Return GetType(String)
            If has({"BOOL", "YESNO"}) Then Return GetType(Boolean)
            If has({"INT", "COUNTER", "LONG"}) Then Return GetType(Integer)
            If decl <> "" Then Return GetType(Double)
            Dim vals = rows.Select(Function(v) v(i)).Where(Function(x) Not TypeOf x Is DBNull).ToList()
            Dim kinds = vals.Select(Function(x) x.GetType()).Distinct().ToList()
            If kinds.Count = 0 Then Return GetType(Double)
            If kinds.All(Function(k) k Is GetType(Long)) Then
                Return If(vals.All(Function(x) CLng(x) >= Integer.MinValue AndAlso CLng(x) <= Integer.MaxValue), GetType(Integer), GetType(Long))
            End If
            If kinds.All(Function(k) k Is GetType(Long) OrElse k Is GetType(Double)) Then Return GetType(Double)
            If kinds.Count = 1 Then Return kinds(0)
            Return GetType(String)
        End Function

        Private Shared Function ToType(v As Object, t As Global.System.Type) As Object
            If TypeOf v Is DBNull OrElse v.GetType() Is t Then Return v
            Try
                If t Is GetType(String) Then Return OleDbConnection.AccStr(v)
                ' Text that is no number becomes Null in a numeric or date-free numeric column
                ' here, where Access would not have stored such text in a Number column at all.
                If TypeOf v Is String AndAlso t IsNot GetType(Boolean) AndAlso Not IsNumeric(v) Then Return DBNull.Value
                If t Is GetType(Boolean) AndAlso Not TypeOf v Is String Then Return CDbl(v) <> 0
                Return Convert.ChangeType(If(TypeOf v Is String, CObj(CDbl(v)), v), t)
            Catch ex As Exception
                Return DBNull.Value
            End Try
        End Function
    End Class

    ' Declared by the code (Module1.rd) but never read from.
    Public NotInheritable Class OleDbDataReader
    End Class

    Public NotInheritable Class OleDbCommandBuilder
        Implements IDisposable
        Public Property QuotePrefix As String = ""
        Public Property QuoteSuffix As String = ""

        Public Function QuoteIdentifier(unquotedIdentifier As String) As String
            Return QuotePrefix & If(QuoteSuffix = "", unquotedIdentifier, unquotedIdentifier.Replace(QuoteSuffix, QuoteSuffix & QuoteSuffix)) & QuoteSuffix
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
