' Declares the designer half of a Windows Forms form: the constructor builds the controls through
' InitializeComponent, Dispose releases the designer's component container, and the remaining
' lines declare the control fields and some form-level state. Values in the Public fields can be
' read or set by other code that holds this form instance, while the Dim fields stay private to
' the class.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Collections.Generic
Imports CrystalDecisions.CrystalReports
Imports Microsoft.Office.Interop.Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SaleOrderNotUsed
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents control fields start as Nothing and can only be used after
    ''' InitializeComponent has run, so any setup that touches them belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form Dispose still runs even if disposing the container
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose (disposing True), and only
            ' when it was actually created.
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
    ''' WithEvents lets Handles clauses in the partial class bind to these controls, and assigning a
    ''' new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents box As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents crt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dMob As System.Windows.Forms.TextBox
    Friend WithEvents dNam As System.Windows.Forms.ComboBox
    Friend WithEvents co2 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents dg2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents idno As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents LA1 As System.Windows.Forms.Label
    Friend WithEvents Tpc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Tgst As System.Windows.Forms.TextBox
    Friend WithEvents amt As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dCrt As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents dAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents pcLea As System.Windows.Forms.TextBox
    Friend WithEvents pcSam As System.Windows.Forms.TextBox
    Friend WithEvents pcFre As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents IGSTamt As System.Windows.Forms.TextBox
    Friend WithEvents IGSTrat As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These fields start at zero and keep their values for the life of this form instance.
    ''' </summary>
    Public totamt As Double = 0
    Public count As Integer = 0
    Dim balQty As Double = 0
    Dim printAmt As String
    Dim pFlag As Integer
    Public forma As String
    Public forma2 As String
    Public forma3 As String
    ''' <summary>
    ''' TextToPrint is set explicitly at declaration, while printAmt stays Nothing until assigned.
    ''' </summary>
    Dim TextToPrint As String = ""

    ''' <summary>
    ''' In a single Dim list ending in As String, every listed name is typed String and starts as
    ''' Nothing.
    ''' </summary>
    Public oi, oiP, oiR, ff, ffR As String
    Public OthChar1, OthAmt1, OthChar2, OthAmt2, OthChar3, OthAmt3 As String
    Dim q As Integer
End Class
