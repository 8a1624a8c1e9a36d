' Builds per-day stock ledgers and a period summary for each location and commodity pair, and
' handles the form's buttons. StockAll_Click lists every pair from Commo and calls createStockFile
' for each. It collects the pairs as location_commodity in arr from index 1 and runs stockCommNew
' per pair to fill its Stock…Temp table with one row per day up to today, then records the pairs
' in the stock table. Button2_Click reads those names back into arr, and stockCopyLocatNew totals
' each pair's daily rows between dp1 and dp2 into RateAmtTempNew. The methods share the form-level
' connection cn and fields such as st, cmd, adp, r, arr and startDat; stockCommNew,
' stockCopyLocatNew and StockAll_Click close cn in their Finally blocks, so a caller cannot rely
' on it staying open.
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Wraps a name in square brackets for use as a table name in SQL text. A name containing [ or
    ''' ] is rejected with ArgumentException, because a bracket inside would end the quoted name
    ''' early.
    ''' </summary>
    Private Shared Function StockTable(ByVal name As String) As String
        If name.IndexOfAny(New Char() {"["c, "]"c}) >= 0 Then
            Throw New ArgumentException("Invalid table name: " & name)
        End If
        Return "[" & name & "]"
    End Function

    ''' <summary>
    ''' Rebuilds the Stock{chh}Temp table as a daily ledger for one pair, from the date of the first
    ''' stored row in stock{chh} through today. Each day's opening equals the previous day's
    ''' closing, and closing is opening plus purchases minus issues, applied to bags, quantity, rate
    ''' and amount alike. Days without a stored row carry the balance forward with zero movement.
    ''' </summary>
    Sub stockCommNew(ByVal chh As String)
        Try
            Dim comm() As commNew
            Dim SDate As Date
            Dim k As Integer
            Dim k1 As Integer
            Dim dat, dat1 As String
            Dim purBag, purQty, purRat, purAmt As String
            Dim issBag, issQty, issRat, issAmt As String
            Dim dss As New DataSet
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' Creating the table fails when it already exists, and the catch then empties it
                ' instead, so after this block the table exists with no rows. If the delete also
                ' fails, the outer catch reports a missing opening balance and leaves.
                Try
                    st = "CREATE TABLE " & StockTable("Stock" & chh & "Temp") & " (SDate text ,OpeBag number,OpeQty number,OpeRat number,OpeAmt number,PurBag number,PurQty number,PurRat number,PurAmt number,IssBag number,IssQty number,IssRat number,IssAmt number,CloBag number,CloQty number,CloRat number,CloAmt number)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    st = "delete from " & StockTable("Stock" & chh & "Temp")
                    cmd = New OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End Try
                ' An empty startDat reads every row; otherwise only rows from startDat to dp.Text
                ' inclusive are read. cdate turns the text SDate into a date so sorting and range
                ' tests are chronological rather than alphabetical. The ? parameters are
                ' positional, so their Add order must match the SQL.
                If startDat = "" Then
                    st = "select * from " & StockTable("stock" & chh) & " order by cdate(SDate)"
                    adp = New OleDbDataAdapter(st, cn)
                Else
                    st = "select * from " & StockTable("stock" & chh) & " where cdate(SDate)>=cdate(?) and cdate(SDate)<=cdate(?)   order by cdate(SDate)"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp.Text)
                End If

                dss = New DataSet
                r = adp.Fill(dss, "cha")
                ' No rows, or any failure above such as a missing table, is treated as a pair
                ' without an opening balance. Exit Sub still runs the outer Finally, which closes
                ' cn.
                If r = 0 Then
                    MsgBox("" & chh & " has not been set with Opening Balance. At first Set Opening Balance.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("" & chh & "  has not been set with Opening Balance. At first Set Opening Balance.")
                Exit Sub
            End Try
            Dim dt As String = Format(Date.Now.Day, "00") & "-" & Format(Date.Now.Month, "00") & "-" & Format(Date.Now.Year, "0000")
            ' Row 0 supplies the opening balance and also fixes the first day of the ledger.
            SDate = CDate(dss.Tables("cha").Rows(0).Item(0).ToString)
            Dim SDate1 As Date = CDate(dt)
            ' k counts the days from the first date to today inclusive: a first row two days
            ' before today gives k = 3, and days 0, 1 and 2 are written by the insert loop below.
            ' ReDim comm(k) makes k + 1 slots, of which only 0 to k - 1 are used.
            k = DateDiff(DateInterval.Day, SDate, SDate1) + 1
            ReDim comm(k)
            comm(0).sdat = dss.Tables("cha").Rows(0).Item(0).ToString
            comm(0).opeBag = CDbl(dss.Tables("cha").Rows(0).Item(1).ToString)
            comm(0).opeQty = CDbl(dss.Tables("cha").Rows(0).Item(2).ToString)
            comm(0).opeRat = CDbl(dss.Tables("cha").Rows(0).Item(3).ToString)
            comm(0).opeAmt = CDbl(dss.Tables("cha").Rows(0).Item(4).ToString)
            comm(0).purBag = CDbl(dss.Tables("cha").Rows(0).Item(5).ToString)
            comm(0).purQty = CDbl(dss.Tables("cha").Rows(0).Item(6).ToString)
            comm(0).purRat = CDbl(dss.Tables("cha").Rows(0).Item(7).ToString)
            comm(0).purAmt = CDbl(dss.Tables("cha").Rows(0).Item(8).ToString)
            comm(0).issBag = CDbl(dss.Tables("cha").Rows(0).Item(9).ToString)
            comm(0).issQty = CDbl(dss.Tables("cha").Rows(0).Item(10).ToString)
            comm(0).issRat = CDbl(dss.Tables("cha").Rows(0).Item(11).ToString)
            comm(0).issAmt = CDbl(dss.Tables("cha").Rows(0).Item(12).ToString)
            ' Closing for the first day adds row 0's own purchases and subtracts its issues on top
            ' of its opening figures.
            comm(0).cloBag = comm(0).opeBag + comm(0).purBag - comm(0).issBag
            comm(0).cloQty = comm(0).opeQty + comm(0).purQty - comm(0).issQty
            comm(0).cloRat = comm(0).opeRat + comm(0).purRat - comm(0).issRat
            comm(0).cloAmt = comm(0).opeAmt + comm(0).purAmt - comm(0).issAmt


            ' p points at the next unused stored row and k1 holds the row count. p only moves
            ' forward as the day counter i does, which relies on the ORDER BY returning rows in
            ' date order.
            p = 1
            k1 = r
            For i = 1 To k - 1
                ' Writes the day as dd-MM-yyyy text. A day only matches
                ' a stored row when its SDate text has exactly this form.
                dat = SDate.AddDays(i).ToString("dd-MM-yyyy")

                ' Once all stored rows are used, dat1 is set equal to dat with zero movement. This
                ' takes the matching branch below and produces the same zeros as a day without a
                ' row.
                If p < k1 Then
                    dat1 = dss.Tables("cha").Rows(p).Item(0).ToString
                    purBag = dss.Tables("cha").Rows(p).Item(5).ToString
                    purQty = dss.Tables("cha").Rows(p).Item(6).ToString
                    purRat = dss.Tables("cha").Rows(p).Item(7).ToString
                    purAmt = dss.Tables("cha").Rows(p).Item(8).ToString
                    issBag = dss.Tables("cha").Rows(p).Item(9).ToString
                    issQty = dss.Tables("cha").Rows(p).Item(10).ToString
                    issRat = dss.Tables("cha").Rows(p).Item(11).ToString
                    issAmt = dss.Tables("cha").Rows(p).Item(12).ToString
                Else
                    dat1 = dat
                    purBag = 0
                    purQty = 0
                    purRat = 0
                    purAmt = 0
                    issBag = 0
                    issQty = 0
                    issRat = 0
                    issAmt = 0
                End If
                comm(i).sdat = dat
                comm(i).opeBag = comm(i - 1).cloBag
                comm(i).opeQty = comm(i - 1).cloQty
                comm(i).opeRat = comm(i - 1).cloRat
                comm(i).opeAmt = comm(i - 1).cloAmt

                ' A stored row is consumed only when its SDate text equals the generated day text.
                ' If a row's text never matches any day, for example because of another date
                ' format or a second row on one date, p stays on it and no later row is matched,
                ' so those days get zero movement.
                If dat = dat1 Then
                    comm(i).purBag = CDbl(purBag)
                    comm(i).purQty = CDbl(purQty)
                    comm(i).purRat = CDbl(purRat)
                    comm(i).purAmt = CDbl(purAmt)
                    comm(i).issBag = CDbl(issBag)
                    comm(i).issQty = CDbl(issQty)
                    comm(i).issRat = CDbl(issRat)
                    comm(i).issAmt = CDbl(issAmt)
                    comm(i).cloBag = comm(i).opeBag + comm(i).purBag - comm(i).issBag
                    comm(i).cloQty = comm(i).opeQty + comm(i).purQty - comm(i).issQty
                    comm(i).cloRat = comm(i).opeRat + comm(i).purRat - comm(i).issRat
                    comm(i).cloAmt = comm(i).opeAmt + comm(i).purAmt - comm(i).issAmt
                    p = p + 1
                Else
                    comm(i).purBag = 0
                    comm(i).purQty = 0
                    comm(i).purRat = 0
                    comm(i).purAmt = 0
                    comm(i).issBag = 0
                    comm(i).issQty = 0
                    comm(i).issRat = 0
                    comm(i).issAmt = 0
                    comm(i).cloBag = comm(i).opeBag + comm(i).purBag - comm(i).issBag
                    comm(i).cloQty = comm(i).opeQty + comm(i).purQty - comm(i).issQty
                    comm(i).cloRat = comm(i).opeRat + comm(i).purRat - comm(i).issRat
                    comm(i).cloAmt = comm(i).opeAmt + comm(i).purAmt - comm(i).issAmt

                End If

            Next
            ' Writes days 0 to k - 1. Only the date goes in as a parameter; the numbers are joined
            ' into the SQL text. A failing insert shows the day and pair, and the loop continues
            ' with the next day.
            For i = 0 To k - 1
                Try
                    st = "insert into " & StockTable("Stock" & chh & "Temp") & " values(?," & comm(i).opeBag & "," & comm(i).opeQty & "," & comm(i).opeRat & "," & comm(i).opeAmt & "," & comm(i).purBag & "," & comm(i).purQty & "," & comm(i).purRat & "," & comm(i).purAmt & "," & comm(i).issBag & "," & comm(i).issQty & "," & comm(i).issRat & "," & comm(i).issAmt & "," & comm(i).cloBag & "," & comm(i).cloQty & "," & comm(i).cloRat & "," & comm(i).cloAmt & ")"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", comm(i).sdat)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(comm(i).sdat & " * " & chh & "*" & ex.ToString())
                End Try
            Next

        Catch ex As Exception
            ' Any other failure, such as a non-numeric column in CDbl, stops the whole ledger for
            ' this pair here.
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Fills RateAmtTempNew with one summary row per pair in arr from index 1, covering dp1 to dp2
    ''' inclusive. Opening figures come from the first daily row in the range, purchases and issues
    ''' are summed over every row in it, and closing = opening + purchases - issues. For example,
    ''' opening bags 10, purchases 5 and 3, and issues 4 give closing bags 14. It reads the
    ''' Stock…Temp tables, so stockCommNew must have filled them first.
    ''' </summary>
    Sub stockCopyLocatNew()
        Dim b As String
        Dim locName As String
        Dim ds1 As DataSet
        Dim k As Integer
        Dim opeBag As Double
        Dim opeQty As Double
        Dim opeRat As Double
        Dim opeAmt As Double

        Dim purBag As Double
        Dim purQty As Double
        Dim purRat As Double
        Dim purAmt As Double

        Dim issBag As Double
        Dim issQty As Double
        Dim issRat As Double
        Dim issAmt As Double

        Dim cloBag As Double
        Dim cloQty As Double
        Dim cloRat As Double
        Dim cloAmt As Double
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Clears earlier results so only this run's rows remain.
            st = "delete from RateAmtTempNew"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For j = 1 To arr.Length - 1
                Try
                    b = arr(j)
                    st = "select * from " & StockTable("Stock" & b & "Temp") & " where cdate(SDate) between cdate(?) and cdate(?) order by cdate(SDate)"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
                    ds1 = New DataSet
                    ' With no rows in the range, Rows(0) throws; the catch below shows the error
                    ' and that pair gets no summary row.
                    k = adp.Fill(ds1, "cha")
                    opeBag = CDbl(ds1.Tables("cha").Rows(0).Item(1).ToString)
                    opeQty = CDbl(ds1.Tables("cha").Rows(0).Item(2).ToString)
                    opeRat = CDbl(ds1.Tables("cha").Rows(0).Item(3).ToString)
                    opeAmt = CDbl(ds1.Tables("cha").Rows(0).Item(4).ToString)

                    purBag = 0
                    purQty = 0
                    purRat = 0
                    purAmt = 0
                    issBag = 0
                    issQty = 0
                    issRat = 0
                    issAmt = 0

                    For i = 0 To k - 1

                        purBag = purBag + CDbl(ds1.Tables("cha").Rows(i).Item(5).ToString)
                        purQty = purQty + CDbl(ds1.Tables("cha").Rows(i).Item(6).ToString)
                        purRat = purRat + CDbl(ds1.Tables("cha").Rows(i).Item(7).ToString)
                        purAmt = purAmt + CDbl(ds1.Tables("cha").Rows(i).Item(8).ToString)
                        issBag = issBag + CDbl(ds1.Tables("cha").Rows(i).Item(9).ToString)
                        issQty = issQty + CDbl(ds1.Tables("cha").Rows(i).Item(10).ToString)
                        issRat = issRat + CDbl(ds1.Tables("cha").Rows(i).Item(11).ToString)
                        issAmt = issAmt + CDbl(ds1.Tables("cha").Rows(i).Item(12).ToString)
                    Next
                    cloBag = opeBag + purBag - issBag
                    cloQty = opeQty + purQty - issQty
                    cloRat = opeRat + purRat - issRat
                    cloAmt = opeAmt + purAmt - issAmt
                    ' Splits the entry at its first underscore: the part before it is the location
                    ' and the rest is the commodity, matching how StockAll_Click joins them. A
                    ' location name containing an underscore would be split inside itself, and an
                    ' entry without one makes Substring throw, skipping that pair.
                    locName = b.Substring(0, b.IndexOf("_"))
                    b = b.Substring(b.IndexOf("_") + 1)
                    ' The two parameters fill the first two columns in order, commodity then
                    ' location, and the trailing empty strings fill the remaining columns.
                    st = "Insert into RateAmtTempNew values(?,?," & opeBag & "," & opeQty & "," & opeRat & "," & opeAmt & "," & purBag & "," & purQty & "," & purRat & "," & purAmt & "," & issBag & "," & issQty & "," & issRat & "," & issAmt & "," & cloBag & "," & cloQty & "," & cloRat & "," & cloAmt & ",'','','','','','','')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", b)
                    cmd.Parameters.AddWithValue("?", locName)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)

                Finally

                End Try

            Next
            ' Has no WHERE clause, so every row gets the same period text built from dp1 and dp2
            ' and the same remark.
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
    ''' Lists each distinct commodity in cnam after a leading NA entry. Fill opens a closed cn
    ''' itself and closes it again afterwards.
    ''' </summary>
    Private Sub StockReg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        st = "select distinct Commodity from Commo order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cnam.Items.Clear()
        cnam.Items.Add("NA")
        For i = 0 To r - 1
            cnam.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Reloads arr from the first column of the stock table, ordered by Item_Name, with entries
    ''' from index 1 and arr(0) left empty, which is the layout stockCopyLocatNew expects. It then
    ''' builds the summaries and sets Type and stPrint before showing RepotPRINT. If the select
    ''' throws, the error is shown and the summary still runs with whatever arr held before; an
    ''' empty table stops before any summary.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)


        Dim view As RepotPRINT
        Dim k As Integer
        Dim ds As DataSet
        Dim r As Integer
        Try
            st = "select * from stock order by Item_Name"
            adp = New OleDbDataAdapter(st, cn)
            ds = New DataSet
            r = adp.Fill(ds, "cha")
            If r = 0 Then
                MsgBox("Create Stock Register First.")
                Exit Sub
            End If
            ReDim arr(0)
            k = 0
            For i = 0 To r - 1
                k = k + 1
                ReDim Preserve arr(k)
                arr(k) = ds.Tables("cha").Rows(i).Item(0).ToString
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        stockCopyLocatNew()
        Type = "weekALL"
        stPrint = "select * from RateAmtTempNew order by Commodity"
        view = New RepotPRINT
        view.Show()

    End Sub

    Private Sub comSto_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears cnam and uni1, and binds dg1 to an empty DataSet, which blanks the grid.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        cnam.Text = ""
        uni1.Text = ""
        ds1 = New DataSet
        dg1.DataSource = ds1
    End Sub

    ''' <summary>
    ''' Builds the full stock register. It reads startDat from the fourth column of the first Commo
    ''' row and creates a stock file for every distinct commodity and location pair. It then fills
    ''' each pair's daily ledger with stockCommNew and replaces the contents of the stock table with
    ''' one row per pair.
    ''' </summary>
    Private Sub StockAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim lotn, lot1 As String
        ReDim arr(0)
        Dim k As Integer = 0
        If cn.State = ConnectionState.Closed Then cn.Open()

        ds1 = New DataSet
        st = "select * from Commo"
        adp = New OleDbDataAdapter(st, cn)
        r = adp.Fill(ds1, "cha")
        ' startDat limits the rows stockCommNew reads; without any Commo row nothing else runs.
        If r <> 0 Then
            startDat = ds1.Tables("cha").Rows(0).Item(3).ToString
        Else
            MsgBox("Opening Data Not Present.")
            cn.Close()
            Exit Sub
        End If

        Try

            st = "select distinct Commodity from Commo order by 1"
            adp = New OleDbDataAdapter(st, cn)
            Dim ds, ds4 As DataSet
            ds = New DataSet
            Dim k4 As Integer = adp.Fill(ds, "cha")
            For i = 0 To k4 - 1
                lot1 = ds.Tables("cha").Rows(i).Item(0).ToString
                st = "select distinct Location from Commo where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", lot1)
                ds4 = New DataSet
                Dim k41 As Integer = adp.Fill(ds4, "cha")
                For j = 0 To k41 - 1
                    lotn = ds4.Tables("cha").Rows(j).Item(0).ToString
                    Dim item1 As String = lot1
                    Me.createStockFile(lotn, item1)

                    k = k + 1
                    ReDim Preserve arr(k)
                    arr(k) = lotn + "_" + item1
                Next
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
        ' The wait cursor is set after the Finally above has reset it, and it stays until the last
        ' Finally.
        Me.Cursor = Cursors.WaitCursor

        For i = 1 To arr.Length - 1

            ' Failures inside stockCommNew are reported there; anything that escapes is ignored so
            ' the remaining pairs are still processed.
            Try
                Dim lot As String = arr(i)

                ' stockCommNew opens and closes cn itself, so cn is closed again after each pair.
                stockCommNew(lot)
            Catch ex As Exception

            End Try
        Next
        Dim cha As String
        Try

            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The stock table is emptied and refilled with one row per pair name, which
            ' Button2_Click later reads back into arr. The other four columns get an empty string
            ' and three zeros.
            st = "delete from stock"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            For i = 1 To arr.Length - 1
                cha = arr(i)
                st = "insert into stock values(?,'',0,0,0)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cha)
                cmd.ExecuteNonQuery()
            Next
            MsgBox("Successfully Stock Register Created.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
