' Declares the designer-managed half of a Windows Forms sale entry form: controls bound with
' WithEvents, plus working fields for rates, quantities, totals, print text and three extra charge
' name/amount pairs. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before the base form cleans up.
Imports System
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SaleOthersAttaGST
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds designer-created components that need disposal; Dispose touches it only when it is not
    ''' Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Epc As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents cb1 As System.Windows.Forms.CheckBox
    Friend WithEvents excrt As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents proP As System.Windows.Forms.TextBox
    Friend WithEvents promoCh As System.Windows.Forms.CheckBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents excrtNote As System.Windows.Forms.TextBox
    Friend WithEvents dueCalc As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents CreditPerCrate As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents crVou As System.Windows.Forms.TextBox
    Friend WithEvents pcVou As System.Windows.Forms.TextBox
    Friend WithEvents CreditPerPC As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents panPrint As System.Windows.Forms.Panel

    Private comRat As Single = 0
    Private crateRat As Single = 0
    Private balQty As Double = 0
    Private printAmt As String
    Private pFlag As Integer
    Public totamt As Double = 0
    Public count As Integer = 0
    Public forma As String
    Public forma2 As String
    Public forma3 As String
    Private TextToPrint As String = ""
    Public oi As String
    Public oiP As String
    Public oiR As String
    Public ff As String
    Public ffR As String
    ''' <summary>
    ''' The three extra charge names and amounts are kept as strings, so any arithmetic on an amount
    ''' must convert it first.
    ''' </summary>
    Public OthChar1 As String
    Public OthAmt1 As String
    Public OthChar2 As String
    Public OthAmt2 As String
    Public OthChar3 As String
    Public OthAmt3 As String
    Private v As Integer

    ''' <summary>
    ''' The WithEvents control fields stay Nothing until InitializeComponent runs, so nothing may
    ''' use them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, managed components are left alone and only the base class
            ' cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
