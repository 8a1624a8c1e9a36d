' Builds day-by-day milk stock registers and rolls them up into one report table, and also holds
' the form's load and button handlers. stockCommNew reads a stock<name> table from an opening row
' onward and carries each day's closing into the next day's opening up to today. It rewrites
' Stock<name>Temp with one row per day. stockCopyLocatNew then reads each Stock<name>Temp table
' named in arr over the dp1 to dp2 range and writes one summary row per entry into RateAmtTempNew,
' so the daily tables must be built first. Both methods share the form's connection cn and the
' reused st, cmd and adp variables, and close cn when they finish.
Imports System.Data.OleDb
Partial Public Class StockRegMilk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds RateAmtTempNew with one row per entry of arr, starting at index 1, so arr(0) is
    ''' never read. A failing entry, such as a missing temp table, no rows in the range or a name
    ''' without an underscore, is shown in a message box and the loop goes on to the next entry.
    ''' </summary>
    Public Sub stockCopyLocatNew()
        Try
            ' The connection is opened only if it is closed; the Finally block closes it in every
            ' case, so cn is always closed when this returns.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' The table is emptied first so the report holds only entries from this run.
            st = "delete from RateAmtTempNew"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For mySiteInd = 1 To arr.Length - 1
                Try
                    Dim mySiteName As String = arr(mySiteInd)
                    ' The entry name becomes part of the table name, while the range dates go in
                    ' as parameters. cdate makes the comparison by date rather than by text, and
                    ' the order by puts the period's first day in row 0.
                    st = "select * from Stock" & mySiteName & "Temp where cdate(SDate) between cdate(?) and cdate(?) order by cdate(SDate)"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                    Dim ds As New DataSet
                    Dim r As Integer = adp.Fill(ds, "cha")
                    Dim opeQ, opeR, opeB, opeA, purB, purQ, purR, purA, issB, issQ, issR, issA, cloB, cloQ, cloR, cloA As Double
                    ' Opening figures come only from the first row in the range. In tables written
                    ' by stockCommNew, that row's opening already equals the previous day's
                    ' closing.
                    opeB = ds.Tables("cha").Rows(0)(1).ToString
                    opeQ = ds.Tables("cha").Rows(0)(2).ToString
                    opeR = ds.Tables("cha").Rows(0)(3).ToString
                    opeA = ds.Tables("cha").Rows(0)(4).ToString
                    purB = 0 : purQ = 0 : purR = 0 : purA = 0 : issB = 0 : issQ = 0 : issR = 0 : issA = 0

                    For k = 0 To r - 1
                        purB = purB + ds.Tables("cha").Rows(k)(5).ToString
                        purQ = purQ + ds.Tables("cha").Rows(k)(6).ToString
                        purR = purR + ds.Tables("cha").Rows(k)(7).ToString
                        purA = purA + ds.Tables("cha").Rows(k)(8).ToString
                        issB = issB + ds.Tables("cha").Rows(k)(9).ToString
                        issQ = issQ + ds.Tables("cha").Rows(k)(10).ToString
                        issR = issR + ds.Tables("cha").Rows(k)(11).ToString
                        issA = issA + ds.Tables("cha").Rows(k)(12).ToString
                    Next
                    ' Example: opening 10 bags, purchases of 5 and 3, and one issue of 4 give a
                    ' closing of 10 + 8 - 4 = 14. The rate columns are combined the same way as
                    ' the others.
                    cloB = opeB + purB - issB
                    cloQ = opeQ + purQ - issQ
                    cloR = opeR + purR - issR
                    cloA = opeA + purA - issA
                    ' For an entry such as A_B, siteName becomes A and mySiteName becomes B. With
                    ' no underscore, IndexOf returns -1 and Substring throws, so the entry goes to
                    ' the Catch below.
                    Dim siteName As String = mySiteName.Substring(0, mySiteName.IndexOf("_"))
                    mySiteName = mySiteName.Substring(mySiteName.IndexOf("_") + 1)
                    ' Figures follow the column order of the temp tables, followed by seven empty
                    ' text columns. Only the two names go in as parameters, with mySiteName first.
                    st = "Insert into RateAmtTempNew values(?,?," & opeB & "," & opeQ & "," & opeR & "," & opeA & "," & purB & "," & purQ & "," & purR & "," & purA & "," & issB & "," & issQ & "," & issR & "," & issA & "," & cloB & "," & cloQ & "," & cloR & "," & cloA & ",'','','','','','','')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", mySiteName)
                    cmd.Parameters.AddWithValue("?", siteName)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Next

            ' There is no where clause, so every row written above gets the same period text and
            ' remark.
            st = "update RateAmtTempNew set FromDate=?,Remark=' Stock Report '"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds Stock&lt;chh&gt;Temp as a continuous daily register from the first fetched row's
    ''' date through today, one row per day, including days with no movement. When startDat is
    ''' empty, every row of stock&lt;chh&gt; is read; otherwise only rows from startDat to dp.Text
    ''' are read. If nothing is fetched or the read fails, the user is told to set an opening
    ''' balance and the method returns, and the outer Finally still closes cn.
    ''' </summary>
    Public Sub stockCommNew(ByVal chh As String)
        Try
            Dim ds As New DataSet
            Try
                If cn.State = ConnectionState.Closed Then
                    cn.Open()
                End If
                Try
                    ' Creating the table fails when it already exists, so the Catch empties it
                    ' instead; either way the table starts with no rows.
                    st = "CREATE TABLE Stock" & chh & "Temp (SDate text ,OpeBag number,OpeQty number,OpeRat number,OpeAmt number,PurBag number,PurQty number,PurRat number,PurAmt number,IssBag number,IssQty number,IssRat number,IssAmt number,CloBag number,CloQty number,CloRat number,CloAmt number)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    st = "delete from Stock" & chh & "Temp"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End Try
                If startDat = "" Then
                    st = "select * from stock" & chh & " order by cdate(SDate)"
                Else
                    st = "select * from stock" & chh & " where cdate(SDate)>=cdate(?) and cdate(SDate)<=cdate(?)   order by cdate(SDate)"
                End If
                adp = New OleDbDataAdapter(st, cn)
                If startDat <> "" Then
                    adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp.Text)
                End If
                ds = New DataSet
                r = adp.Fill(ds, "cha")
                If r = 0 Then
                    MsgBox("" & chh & " has not been set with Opening Balance. At first Set Opening Balance.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("" & chh & "  has not been set with Opening Balance. At first Set Opening Balance.")
                Exit Sub
            End Try
            ' Today is formatted dd-MM-yyyy and then turned back into a Date by implicit
            ' conversion, as is row 0's date, so both depend on that text being read as
            ' day-month-year.
            Dim toda As String = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
            Dim d1, d2 As Date
            d1 = ds.Tables("cha").Rows(0)(0).ToString
            d2 = toda
            ' This counts the days from the first row's date to today, inclusive. For example, a
            ' first row of 01-03 and today 05-03 give a DateDiff of 4 and u of 5, so C(0) to C(4)
            ' are built. If the first date is after today, u is 0 or less and no day rows are
            ' written.
            Dim u As Integer = DateDiff(DateInterval.Day, d1, d2) + 1
            ' Elements are used without New, which works only while commNew is a value type. C(u)
            ' has one spare element that is never filled.
            Dim C(u) As commNew
            ' Day 0 takes every figure from row 0, its opening included, so that row carries the
            ' opening balance.
            C(0).sdat = ds.Tables("cha").Rows(0)(0).ToString
            C(0).opeBag = ds.Tables("cha").Rows(0)(1).ToString
            C(0).opeQty = ds.Tables("cha").Rows(0)(2).ToString
            C(0).opeRat = ds.Tables("cha").Rows(0)(3).ToString
            C(0).opeAmt = ds.Tables("cha").Rows(0)(4).ToString
            C(0).purBag = ds.Tables("cha").Rows(0)(5).ToString
            C(0).purQty = ds.Tables("cha").Rows(0)(6).ToString
            C(0).purRat = ds.Tables("cha").Rows(0)(7).ToString
            C(0).purAmt = ds.Tables("cha").Rows(0)(8).ToString
            C(0).issBag = ds.Tables("cha").Rows(0)(9).ToString
            C(0).issQty = ds.Tables("cha").Rows(0)(10).ToString
            C(0).issRat = ds.Tables("cha").Rows(0)(11).ToString
            C(0).issAmt = ds.Tables("cha").Rows(0)(12).ToString
            C(0).cloBag = C(0).opeBag + C(0).purBag - C(0).issBag
            C(0).cloQty = C(0).opeQty + C(0).purQty - C(0).issQty
            C(0).cloRat = C(0).opeRat + C(0).purRat - C(0).issRat
            C(0).cloAmt = C(0).opeAmt + C(0).purAmt - C(0).issAmt
            ' p is the next unused fetched row. It advances when that row's date matches the day
            ' being built, or past rows dated up to that day that match no built day, so rows must
            ' be in date order.
            p = 1
            Dim cc As Integer = r
            For i = 1 To u - 1
                Dim b1, b2 As String
                Dim d3 As Date = d1.AddDays(i)
                ' Matching is by text, so SDate must be stored in the same dd-MM-yyyy form as
                ' this day.
                b1 = d3.ToString("dd-MM-yyyy")
                Dim purBag, purQty, purRat, purAmt, issBag, issQty, issRat, issAmt, sdat1 As String
                ' Example with rows dated 01-03, 01-03 and 02-03: day 0 uses the first row, and
                ' when 02-03 is built the second 01-03 row is passed over here, so its movements
                ' are never counted.
                While p < cc AndAlso ds.Tables("cha").Rows(p)(0).ToString <> b1 AndAlso CDate(ds.Tables("cha").Rows(p)(0).ToString) <= d3
                    p += 1
                End While
                ' When the rows are used up, sdat1 is set to b1, so the matching branch below runs
                ' with all-zero movements and gives the same result as a day with no row.
                If p < cc Then
                    sdat1 = ds.Tables("cha").Rows(p)(0).ToString
                    purBag = ds.Tables("cha").Rows(p)(5).ToString
                    purQty = ds.Tables("cha").Rows(p)(6).ToString
                    purRat = ds.Tables("cha").Rows(p)(7).ToString
                    purAmt = ds.Tables("cha").Rows(p)(8).ToString
                    issBag = ds.Tables("cha").Rows(p)(9).ToString
                    issQty = ds.Tables("cha").Rows(p)(10).ToString
                    issRat = ds.Tables("cha").Rows(p)(11).ToString
                    issAmt = ds.Tables("cha").Rows(p)(12).ToString
                Else
                    sdat1 = b1
                    purBag = 0
                    purQty = 0
                    purRat = 0
                    purAmt = 0
                    issBag = 0
                    issQty = 0
                    issRat = 0
                    issAmt = 0
                End If
                C(i).sdat = b1
                C(i).opeBag = C(i - 1).cloBag
                C(i).opeQty = C(i - 1).cloQty
                C(i).opeRat = C(i - 1).cloRat
                C(i).opeAmt = C(i - 1).cloAmt
                ' A row dated later than this day leaves sdat1 different, so the day gets zero
                ' movements and p stays where it is, to be matched on that row's own day.
                If b1 = sdat1 Then
                    C(i).purBag = purBag
                    C(i).purQty = purQty
                    C(i).purRat = purRat
                    C(i).purAmt = purAmt
                    C(i).issBag = issBag
                    C(i).issQty = issQty
                    C(i).issRat = issRat
                    C(i).issAmt = issAmt
                    ' Further rows with the same date text are folded into this day before the
                    ' closing is worked out.
                    p += 1
                    While p < cc AndAlso ds.Tables("cha").Rows(p)(0).ToString = b1
                        C(i).purBag = C(i).purBag + ds.Tables("cha").Rows(p)(5).ToString
                        C(i).purQty = C(i).purQty + ds.Tables("cha").Rows(p)(6).ToString
                        C(i).purRat = C(i).purRat + ds.Tables("cha").Rows(p)(7).ToString
                        C(i).purAmt = C(i).purAmt + ds.Tables("cha").Rows(p)(8).ToString
                        C(i).issBag = C(i).issBag + ds.Tables("cha").Rows(p)(9).ToString
                        C(i).issQty = C(i).issQty + ds.Tables("cha").Rows(p)(10).ToString
                        C(i).issRat = C(i).issRat + ds.Tables("cha").Rows(p)(11).ToString
                        C(i).issAmt = C(i).issAmt + ds.Tables("cha").Rows(p)(12).ToString
                        p += 1
                    End While
                    C(i).cloBag = C(i).opeBag + C(i).purBag - C(i).issBag
                    C(i).cloQty = C(i).opeQty + C(i).purQty - C(i).issQty
                    C(i).cloRat = C(i).opeRat + C(i).purRat - C(i).issRat
                    C(i).cloAmt = C(i).opeAmt + C(i).purAmt - C(i).issAmt
                Else
                    C(i).purBag = 0
                    C(i).purQty = 0
                    C(i).purRat = 0
                    C(i).purAmt = 0
                    C(i).issBag = 0
                    C(i).issQty = 0
                    C(i).issRat = 0
                    C(i).issAmt = 0
                    C(i).cloBag = C(i).opeBag + C(i).purBag - C(i).issBag
                    C(i).cloQty = C(i).opeQty + C(i).purQty - C(i).issQty
                    C(i).cloRat = C(i).opeRat + C(i).purRat - C(i).issRat
                    C(i).cloAmt = C(i).opeAmt + C(i).purAmt - C(i).issAmt
                End If
            Next
            ' Days 0 to u-1 are written. A failed insert is shown with its date and table name,
            ' and the remaining days are still inserted.
            For i = 0 To u - 1
                Try

                    ' Only the date goes in as a parameter; every figure passes through SqlNum
                    ' into the SQL text, in the Stock<chh>Temp column order.
                    st = "insert into Stock" & chh & "Temp values(?," & SqlNum(C(i).opeBag) & "," & SqlNum(C(i).opeQty) & "," & SqlNum(C(i).opeRat) & "," & SqlNum(C(i).opeAmt) & "," & SqlNum(C(i).purBag) & "," & SqlNum(C(i).purQty) & "," & SqlNum(C(i).purRat) & "," & SqlNum(C(i).purAmt) & "," & SqlNum(C(i).issBag) & "," & SqlNum(C(i).issQty) & "," & SqlNum(C(i).issRat) & "," & SqlNum(C(i).issAmt) & "," & SqlNum(C(i).cloBag) & "," & SqlNum(C(i).cloQty) & "," & SqlNum(C(i).cloRat) & "," & SqlNum(C(i).cloAmt) & ")"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", C(i).sdat)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(C(i).sdat & " * " & chh & "*" & ex.ToString)
                End Try
            Next
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fill opens and closes cn itself when it is closed, so no explicit open is needed here. NA is
    ''' always the first choice, ahead of the distinct site names from CommoMilk.
    ''' </summary>
    Private Sub StockReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        st = "select distinct SiteName from CommoMilk order by 1"

        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        God.Items.Clear()
        God.Items.Add("NA")
        For i = 0 To r - 1
            God.Items.Add(ds1.Tables("cha").Rows(i)(0).ToString)
        Next
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Clears the site choice and binds dg1 to a new empty DataSet, which empties the grid. ds1 is
    ''' the same shared set that the load handler fills.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        God.Text = ""
        ds1 = New DataSet
        dg1.DataSource = ds1
    End Sub

End Class
