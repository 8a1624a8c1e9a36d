' Keeps the application-wide state that every form reads and writes: the OleDb connection cn, the
' scratch SQL text st and adapter adp, and print settings. It also holds a few helpers that work
' on that state. nct spells a whole number in words using crore and lakh grouping, calling fun for
' each group, and both append to the shared w, so a caller clears w and runs initItem before
' converting. loadTables and LedgerId query the Ledger table through cn and overwrite st, adp and
' r. Callers must not rely on those globals across these calls.
Imports System.Data.OleDb
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports Microsoft.Office.Interop.Excel



Module Module1
    ''' <summary>
    ''' Every form and helper here shares these fields. st and adp are scratch slots that each query
    ''' replaces, and cn must hold a connection before loadTables or LedgerId runs.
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
    ''' wait is created when the module is first used, so all callers share one frmWait instance.
    ''' </summary>
    Public wait As New frmWait, bl As Boolean, gusDB As String, vtyp As String, etyp As String, uid As String, cr1 As Double, cr2 As Double
    Public uname As String, usr As Double, ss As String, res As String, inst As String, MDiv As String, myear As Integer
    Public PoNo As String, suprid As String, D3 As String, mop As String, tamt As Double, item As String, gspid As String, rmark As String
    Public dp As String, dm1 As String, dm2 As String, vPayId As String, userId As Integer, jvno As String, prty As Integer
    Public vout As String, ostr As String, jvIn As String, mtxt As String, vUser As String, cust As String, pho2 As String
    Public cmd As OleDbCommand, cnLeg As OleDbConnection, cmdLeg As OleDbCommand, ds As DataSet, ds1 As DataSet, pds As DataSet, r As Integer
    ''' <summary>
    ''' A caller sets Type and stPrint before RepotPRINT or CashMemo_PRINT opens; PrintFlag tells
    ''' the cash memo a sale (1) from a return (2).
    ''' </summary>
    Public stPrint As String, [Type] As String, PrintFlag As Integer, startDat As String, p As Integer, arr() As String
    Public uuid As String, utype As String, uuname As String, MyPass As String
    ''' <summary>
    ''' Number words for nct/fun (amount in words) and month names, filled by initItem; w collects
    ''' the words. tables holds the voucher table L(IDno) of every ledger, filled by loadTables.
    ''' </summary>
    Public u(10), t(9), teen(9), mon(12) As String, w As String, tables() As String

    ''' <summary>
    ''' Fills the number words that nct and fun write amounts with.
    ''' </summary>
    Sub initItem()
        ' Index 0 of u, t and teen stays unset, and nct never reaches it, because it only passes
        ' fun values from 1 to 99.
        u(1) = " One" : u(2) = " Two" : u(3) = " Three" : u(4) = " Four" : u(5) = " Five"
        u(6) = " Six" : u(7) = " Seven" : u(8) = " Eight" : u(9) = " Nine"
        ' t(1) is Ten because fun sends 10 down the multiple-of-ten branch; its teens branch
        ' starts at 11.
        t(1) = " Ten" : t(2) = " Twenty" : t(3) = " Thirty" : t(4) = " Fourty" : t(5) = " Fifty"
        t(6) = " Sixty" : t(7) = " Seventy" : t(8) = " Eighty" : t(9) = " Ninety"
        teen(1) = " Eleven" : teen(2) = " Twelve" : teen(3) = " Thirteen" : teen(4) = " Fourteen" : teen(5) = " Fifteen"
        teen(6) = " Sixteen" : teen(7) = " Seventeen" : teen(8) = " Eighteen" : teen(9) = " Nineteen"
    End Sub

    ''' <summary>
    ''' Lists the voucher table L(IDno) of every ledger in tables.
    ''' </summary>
    Sub loadTables()
        st = "select * from Ledger"
        adp = New OleDbDataAdapter(st, cn)
        Dim dsT As New DataSet
        ' n is the number of ledger rows. With none, ReDim tables(-1) leaves an empty array and
        ' the loop does not run.
        Dim n As Integer = adp.Fill(dsT, "cha")
        ReDim tables(n - 1)
        For i As Integer = 0 To n - 1
            ' Item(0) is whatever the first Ledger column holds; a value of 7 gives "L7".
            tables(i) = "L" & dsT.Tables("cha").Rows(i).Item(0).ToString
        Next
    End Sub

    ''' <summary>
    ''' Appends the words for one group from 1 to 99 to w. For example, 15 gives " Fifteen", 10
    ''' gives " Ten", 40 gives " Fourty" and 45 gives " Fourty  Five".
    ''' </summary>
    Sub fun(ByVal n As Integer)
        If n > 10 And n < 20 Then


            w = w & teen(n Mod 10)

        ElseIf n > 0 And n < 10 Then
            w = w + u(n)
        ElseIf n Mod 10 = 0 Then


            ' Int floors the floating quotient, so 40 / 10 selects t(4).
            w = w & t(Int(n / 10))
        Else

            ' u entries already start with a space, so the extra " " leaves a double space, as in
            ' 45.
            w = w + t(Int(n / 10)) + " " + u(n Mod 10)
        End If

    End Sub
    ''' <summary>
    ''' Peels off crore, lakh, thousand and hundred groups in turn, each through fun plus its unit
    ''' word. For 1234567 it writes " Twelve Lac  Thirty  Four Thousand  Five Hundred  Sixty  Seven"
    ''' onto w.
    ''' </summary>
    Sub nct(ByVal n As Integer)

        ' The upper bound keeps the crore count at 99 or below, which fun can spell.
        If n > 9999999 And n < 1000000000 Then
            fun(Int(n / 10000000))
            w += " Crore "
            n = n Mod 10000000

        End If
        If n > 99999 And n < 10000000 Then
            fun(Int(n / 100000))
            w += " Lac "
            n = n Mod 100000
        End If
        If n > 999 And n < 100000 Then
            fun(Int(n / 1000))
            w += " Thousand "
            n = n Mod 1000
        End If
        If n > 99 And n < 1000 Then
            fun(Int(n / 100))
            w += " Hundred "
            n = n Mod 100

        End If
        ' A zero remainder adds nothing, so 500 ends with " Five Hundred ".
        If Not n = 0 Then
            fun(n)
        
        End If
    End Sub
    ''' <summary>
    ''' Returns the first column of the Ledger row whose Lname matches ln, or 0 when none matches.
    ''' </summary>
    Function LedgerId(ByVal ln As String) As Integer

        Try


            st = "select * from Ledger  where Lname=?"
            adp = New OleDbDataAdapter(st, cn)
            ' If swaps Nothing for an empty string, so the parameter always has a value.
            adp.SelectCommand.Parameters.AddWithValue("?", If(ln, ""))
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            ' r is the row count, and comparing it with False treats any nonzero count as found;
            ' with duplicate names the first row wins.
            If r <> False Then
                Return Val(ds.Tables("cha").Rows(0).Item(0).ToString)
            Else
                Return 0
            End If
        Catch ex As Exception
            ' After the message the function ends without Return, so it yields 0, the same as not
            ' found.
            MsgBox("Not Created." & ex.ToString)
        End Try


    End Function

    ''' <summary>A number as SQL text, with a point as the decimal separator whatever the regional
    ''' setting.</summary>
    Function SqlNum(ByVal v As Double) As String
        Return v.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
