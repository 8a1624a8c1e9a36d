' Stand-in for Microsoft Excel, the host program behind Microsoft.Office.Interop.Excel. Excel
' can't be had here (no Office, no COM), so these plain classes take its place. They have only
' the members the forms' "Export to Excel" code calls. The sheet keeps cell values in memory.
' Worksheet.SaveAs writes them to the named file as tab-separated text, one line for each row:
' rows 1 to the highest row used, columns 1 to the highest column used, with an empty field for
' each empty cell. Formatting (AutoFit) is accepted and ignored. Quit and Close do nothing.
'
' Differences from Excel:
' - A relative file name such as "report.xls" resolves against the current directory. Real
'   Excel resolves it against the user's Documents folder.
' - The file is plain text, not an .xls workbook. An existing file is overwritten without
'   asking.
' - As in Excel, a string that starts with an apostrophe is stored without it (Excel keeps the
'   apostrophe as the cell's text prefix, not as part of the value). Other values are kept as
'   given and are not turned into numbers or dates. In the file, a value is written with the
'   current culture. A tab, CR or LF inside a value becomes a space, so each row stays one
'   line.
' - Application and ApplicationClass are classes, not COM interfaces with a CoClass, so
'   New Excel.Application works. A new workbook has one sheet, "Sheet1".
' - CreateObject("Excel.Application") finds Application by its ProgId attribute. Mono's
'   CreateObject looks through the program's assemblies for a class whose ProgId, or whose
'   full name when it has no ProgId, equals the name given (any case). So
'   CreateObject("Microsoft.Office.Interop.Excel.Application") does not find it.
Option Strict On

Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports Microsoft.VisualBasic

Namespace Global.Microsoft.Office.Interop.Excel

    ''' <summary>The Excel program: its open workbooks.</summary>
    <ProgId("Excel.Application")>
    Public Class Application
        Private ReadOnly _workbooks As New Workbooks()

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return _workbooks
            End Get
        End Property

        ''' <summary>Whether Excel asks before overwriting a file. Nothing asks here; kept and ignored.</summary>
        Public Property DisplayAlerts As Boolean = True

        ''' <summary>Ends the program. There is nothing to end here.</summary>
        Public Sub Quit()
        End Sub
    End Class

    ''' <summary>The class behind Application in real Excel. Here it is the same class.</summary>
    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        ''' <summary>Creates a new workbook with one empty sheet, "Sheet1". The template argument
        ''' (the code passes Missing.Value) is ignored.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Return New Workbook()
        End Function
    End Class

    Public Interface _Workbook
        ReadOnly Property Sheets As Sheets
        Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing,
                  Optional RouteWorkbook As Object = Nothing)
    End Interface

    Public Class Workbook
        Implements _Workbook

        Private ReadOnly _sheets As New Sheets()

        Public Sub New()
            _sheets.Append(New Worksheet("Sheet1"))
        End Sub

        Public ReadOnly Property Sheets As Sheets Implements _Workbook.Sheets
            Get
                Return _sheets
            End Get
        End Property

        ''' <summary>Closes the workbook. Nothing is saved; the arguments are ignored.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing,
                         Optional RouteWorkbook As Object = Nothing) Implements _Workbook.Close
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly _list As New List(Of Worksheet)()

        Friend Sub Append(sheet As Worksheet)
            _list.Add(sheet)
        End Sub

        ''' <summary>A sheet by its name (any case, as in Excel) or by its 1-based number. An
        ''' unknown sheet throws COMException, as Excel does.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Dim name As String = TryCast(Index, String)
                If name IsNot Nothing Then
                    For Each sheet As Worksheet In _list
                        If String.Equals(sheet.SheetName, name, StringComparison.OrdinalIgnoreCase) Then Return sheet
                    Next
                ElseIf Index IsNot Nothing AndAlso TypeOf Index Is IConvertible Then
                    Dim n As Integer = Convert.ToInt32(Index, CultureInfo.InvariantCulture)
                    If n >= 1 AndAlso n <= _list.Count Then Return _list(n - 1)
                End If
                ' DISP_E_BADINDEX, what Excel answers for a sheet that is not there.
                Throw New COMException("Invalid index.", &H8002000B)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly _values As New Dictionary(Of Long, Object)()
        Private ReadOnly _cells As Range

        Friend Sub New(name As String)
            SheetName = name
            _cells = New Range(Me, 0, 0)
        End Sub

        Friend ReadOnly Property SheetName As String

        ''' <summary>All cells of the sheet. Cells(row, column) is one cell, 1-based.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return _cells
            End Get
        End Property

        ''' <summary>Writes the cell values to Filename as tab-separated text, one line for each
        ''' row (see the top of this file). The other arguments are ignored.</summary>
        Public Sub SaveAs(Filename As String, Optional FileFormat As Object = Nothing,
                          Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                          Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing,
                          Optional AddToMru As Object = Nothing, Optional TextCodepage As Object = Nothing,
                          Optional TextVisualLayout As Object = Nothing, Optional Local As Object = Nothing)
            If String.IsNullOrEmpty(Filename) Then
                Throw New ArgumentException("SaveAs needs a file name.", NameOf(Filename))
            End If
            Dim lastRow As Integer = 0
            Dim lastColumn As Integer = 0
            For Each key As Long In _values.Keys
                lastRow = Math.Max(lastRow, CInt(key \ KeyFactor))
                lastColumn = Math.Max(lastColumn, CInt(key Mod KeyFactor))
            Next
            Dim text As New StringBuilder()
            For r As Integer = 1 To lastRow
                For c As Integer = 1 To lastColumn
                    If c > 1 Then text.Append(ControlChars.Tab)
                    Dim field As String = Convert.ToString(GetValue(r, c), CultureInfo.CurrentCulture)
                    If field IsNot Nothing Then
                        field = field.Replace(ControlChars.Tab, " "c).Replace(ControlChars.Cr, " "c)
                        text.Append(field.Replace(ControlChars.Lf, " "c))
                    End If
                Next
                text.Append(Environment.NewLine)
            Next
            File.WriteAllText(Path.GetFullPath(Filename), text.ToString())
        End Sub

        ' A cell's key is row * KeyFactor + column. Excel has 16384 columns.
        Private Const KeyFactor As Long = 100000

        Friend Function GetValue(row As Integer, column As Integer) As Object
            Dim value As Object = Nothing
            _values.TryGetValue(row * KeyFactor + column, value)
            Return value
        End Function

        Friend Sub SetValue(row As Integer, column As Integer, value As Object)
            ' Assigning a cell (a Range) copies its value, as Excel does.
            Dim source As Range = TryCast(value, Range)
            If source IsNot Nothing Then value = source.Value
            ' A leading apostrophe is Excel's "keep as text" prefix, not part of the value.
            Dim s As String = TryCast(value, String)
            If s IsNot Nothing AndAlso s.StartsWith("'", StringComparison.Ordinal) Then value = s.Substring(1)
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                _values.Remove(row * KeyFactor + column)
            Else
                _values(row * KeyFactor + column) = value
            End If
        End Sub
    End Class

    ''' <summary>A cell, or (Cells, EntireColumn) the whole sheet.</summary>
    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Private ReadOnly _row As Integer    ' 0 when the range is the whole sheet
        Private ReadOnly _column As Integer

        Friend Sub New(sheet As Worksheet, row As Integer, column As Integer)
            _sheet = sheet
            _row = row
            _column = column
        End Sub

        ''' <summary>Cells(row, column): the cell, counted from this range's top left corner
        ''' (1, 1). Setting it sets the cell's value, so Cells(r, c) = v and
        ''' Cells(r, c).Value = v do the same.</summary>
        Default Public Property Item(RowIndex As Object, ColumnIndex As Object) As Object
            Get
                Dim r As Integer, c As Integer
                Locate(RowIndex, ColumnIndex, r, c)
                Return New Range(_sheet, r, c)
            End Get
            Set(value As Object)
                Dim r As Integer, c As Integer
                Locate(RowIndex, ColumnIndex, r, c)
                _sheet.SetValue(r, c, value)
            End Set
        End Property

        ''' <summary>The cell's value; Nothing when it is empty.</summary>
        Public Property Value As Object
            Get
                RequireCell()
                Return _sheet.GetValue(_row, _column)
            End Get
            Set(value As Object)
                RequireCell()
                _sheet.SetValue(_row, _column, value)
            End Set
        End Property

        ''' <summary>The same as Value here.</summary>
        Public Property Value2 As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                Me.Value = value
            End Set
        End Property

        ''' <summary>The whole columns of the range. Only AutoFit is called on it.</summary>
        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(_sheet, 0, 0)
            End Get
        End Property

        ''' <summary>Column widths do not exist here; accepted and ignored.</summary>
        Public Function AutoFit() As Object
            Return True
        End Function

        Private Sub Locate(rowIndex As Object, columnIndex As Object, ByRef r As Integer, ByRef c As Integer)
            r = Convert.ToInt32(rowIndex, CultureInfo.InvariantCulture) + Math.Max(_row, 1) - 1
            c = Convert.ToInt32(columnIndex, CultureInfo.InvariantCulture) + Math.Max(_column, 1) - 1
            If r < 1 OrElse r > 1048576 OrElse c < 1 OrElse c > 16384 Then
                Dim where As String = Convert.ToString(rowIndex, CultureInfo.InvariantCulture) & ", " &
                                      Convert.ToString(columnIndex, CultureInfo.InvariantCulture)
                ' &H800A03EC is the error Excel gives for a cell outside the sheet.
                Throw New COMException("Cell (" & where & ") is outside the sheet.", &H800A03EC)
            End If
        End Sub

        Private Sub RequireCell()
            If _row = 0 Then
                Throw New NotSupportedException("This stand-in for Excel reads and writes the value of one cell only.")
            End If
        End Sub
    End Class

    ''' <summary>Border line weights. The code only imports the type.</summary>
    Public Enum XlBorderWeight
        xlHairline = 1
        xlMedium = -4138
        xlThick = 4
        xlThin = 2
    End Enum

End Namespace
