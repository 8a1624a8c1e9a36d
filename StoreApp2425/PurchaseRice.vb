' Holds the designer-side declarations of the PurchaseRice Windows form: its labels, text boxes,
' combo box, date picker and buttons, a panel created at construction, and public fields other
' code can read or set. The constructor builds the controls through InitializeComponent, and
' Dispose releases the component container before handing off to the base Form.
Imports System
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Namespace Global.StoreApp2425
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handler methods attach to these controls with Handles clauses and
    ''' lets other classes in the assembly reach them.
    ''' </summary>
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents state As System.Windows.Forms.ComboBox
    Friend WithEvents insu As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tblAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cin As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents fss As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents costRate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Lcost As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents tds As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents tcs As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents IGSTamt As TextBox
    Friend WithEvents IGSTrat As TextBox
    Friend WithEvents Button8 As Button
    Friend WithEvents invDat As DateTimePicker
    Friend WithEvents Label48 As Label
    Friend WithEvents inv As TextBox
    Friend WithEvents newPrint As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    ''' <summary>The bank-transfer panel MainMenu hides; this form keeps no bank transfer.</summary>
    Friend PanelBankto As New Panel

    ''' <summary>
    ''' Declared with Dim at class level, so it is private and starts at zero.
    ''' </summary>
    Dim pFlag As Integer
    ''' <summary>
    ''' Public so other classes can read or change them; both start at zero.
    ''' </summary>
    Public totamt As Double = 0
    Public count As Integer = 0
    Public forma, forma2, forma3 As String
    Private TextToPrint As String = ""
    Public oi, oiP, oiR, ff, ffR As String
    Public OthChar, OthAmt As String

    ''' <summary>
    ''' Controls declared without New stay Nothing until InitializeComponent runs, so it must come
    ''' before any code that touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base Form still releases its resources even when disposing the
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
