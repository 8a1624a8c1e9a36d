' Declares the designer half of a Windows Forms window: its text boxes, combo boxes, date pickers,
' check boxes, panel and buttons, plus a few fields of form-level state. The constructor must run
' InitializeComponent before any control field is used, and Dispose tears down the component
' container before the base form. The state fields are instance members, so each open MilkPurchase
' window keeps its own totals, counters and strings. The Imports here apply to this file only.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MilkPurchase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form releases its window and child controls even if
        ' disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched. The Nothing check covers a form that never created a component
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this class attach to these controls.
    ''' Assigning a new object to one of these fields moves those handlers to it. Friend scope
    ''' exposes the controls to the rest of the assembly.
    ''' </summary>
    Friend WithEvents fatP As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents qt As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Mamt As System.Windows.Forms.TextBox
    Friend WithEvents Mrat As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents can As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents eCAN As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents qtLT As System.Windows.Forms.TextBox
    Friend WithEvents tem As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents aci As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents clr As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents bmc As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents invDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents inv As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents shi As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents cMon As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents totalS As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents totalF As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents totalL As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents totalSP As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents totalFP As System.Windows.Forms.TextBox
    Friend WithEvents ch2 As System.Windows.Forms.CheckBox
    Friend WithEvents shi2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents purshi As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents purDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button

    ''' <summary>
    ''' Private to this form and starts at 0.
    ''' </summary>
    Dim pFlag As Int32
    ''' <summary>
    ''' Public, so other code holding this form instance can read or reset it. It starts at 0 for
    ''' each new form.
    ''' </summary>
    Public totamt As Double = 0
    Public count As Int32 = 0

    Public forma As String
    Public forma2 As String
    Public forma3 As String
    ''' <summary>
    ''' VB array bounds are upper indices, so u holds 11 elements (0 to 10), t and teen hold 10
    ''' each, and mon holds 13. Every element starts as Nothing.
    ''' </summary>
    Dim u(10), t(9), teen(9), mon(12) As String
    Dim w As String
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so concatenation or a Length check is valid
    ''' before any text is assigned.
    ''' </summary>
    Dim TextToPrint As String = ""

    ''' <summary>
    ''' Builds the controls through InitializeComponent before any other setup, so handlers never
    ''' see unassigned control fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
