' Partial declaration of a Windows Forms window that holds the designer-declared controls (labels,
' combo boxes, buttons), form-level fields for amounts, counters and text, a constructor that
' builds the controls, and a Dispose override that releases them.
Imports System.Data.SqlClient
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Windows
Imports CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SaleOtherReturn
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so handlers elsewhere in the partial class can attach to these controls
    ''' with Handles clauses.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents stat As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents action As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents loc1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label

    Dim balQty As Double = 0
    Dim printAmt As String
    Dim pFlag As Integer
    ''' <summary>
    ''' Public, so any code holding a reference to this form can read or overwrite these values.
    ''' </summary>
    Public totamt As Double = 0
    Public count As Integer = 0
    Public forma As String
    Public forma2 As String
    Public forma3 As String
    Private TextToPrint As String = ""
    Public oi, oiP, oiR, ff, ffR, OthChar1, OthAmt1, OthChar2, OthAmt2, OthChar3, OthAmt3 As String

    ''' <summary>
    ''' InitializeComponent must run first, otherwise the WithEvents control fields remain Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' Skipped when disposing is False or when no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
