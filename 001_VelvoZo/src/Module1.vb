Imports System.Data.OleDb
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports Microsoft.Office.Interop.Excel



''' <summary>
''' Module members are shared by every form, so a value set here by one screen is seen by all the
''' others until it is overwritten.
''' </summary>
Module Module1
    ''' <summary>
    ''' SaleOrderToday replaces st, adp and dsDepo on each query. Fill opens cn if it is closed and
    ''' closes it again afterwards.
    ''' </summary>
    Public cn As OleDbConnection, st As String, adp As OleDbDataAdapter, dsDepo As DataSet,rmk As String,tm As String,qt As Double
    Public cr As OleDbCommand,rd As OleDbDataReader, MName As String, dt As OleDbDataAdapter, dst As DataSet,gg As Boolean
    Public ch As Integer, d1 As String, d2 As String, c2 As String, c1 As String, c3 As String, c4 As String
    Public part_id As String, MasterCompany As String, Mpid As String, msamount As Double, MInvcDate As DateTime,openhr As Integer,nhr As Integer
    Public MBillNo As String, MOBillNo As String, PreDbName As String, EntDate As DateTime, a As Integer, AccessLvl As Integer
    Public Mess As String, UserName As String, vQty As Double, part_tid As Integer, vRemark As String, Md As String, vDt As DateTime
    Public Aitem As String, FormLoadStatus As Boolean, ArAdj As Double, ArBal As Double, ArDt As DateTime
    Public Remark As String, ItemName As String, TdDate As String, Fromdt As DateTime, ToDt As DateTime
    Public del As String, SeqFrom As String, SeqTo As String, Mseq As Integer, sq As Integer, Comm As String, PrName As String
    Public SIT As String, STAX As String, TAmnt As Double, Mlogo As String, MRegdBy As String, jj As Integer, fy As String
    ''' <summary>
    ''' wait is created once, on first use of the module, and that single instance is shared.
    ''' </summary>
    Public wait As New frmWait, bl As Boolean, gusDB As String, vtyp As String, etyp As String, uid As String, cr1 As Double, cr2 As Double
    Public uname As String, usr As Double, ss As String, res As String, inst As String, MDiv As String, myear As Integer
    Public PoNo As String, suprid As String, D3 As String, mop As String, tamt As Double, item As String, gspid As String, rmark As String
    Public dp As String, dm1 As String, dm2 As String, vPayId As String, userId As Integer, jvno As String, prty As Integer
    Public vout As String, ostr As String, jvIn As String, mtxt As String, vUser As String, cust As String, pho2 As String
    
End Module
