' Builds a daily stock register and a period summary for a stock form. stockCommNew rewrites one
' ledger table as one row per calendar day in a matching Temp table, carrying each day's closing
' into the next day's opening. Button2_Click collects ledger keys into arr, and stockCopyLocatNew
' reads the Temp table for each key over the dp1–dp2 range, writing totals into RateAmtTempNew
' before a report form is shown. The methods share form-level fields such as cn, st, cmd, adp,
' arr, r and p. The methods that open cn close it again in Finally.
Namespace Global.StoreApp2425
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' chh is the suffix that names both the source table stock{chh} and the target table
    ''' Stock{chh}Temp. Both tables have the same column order: SDate, then opening, purchase, issue
    ''' and closing groups of bag, quantity, rate and amount.
    ''' </summary>
    Sub stockCommNew(ByVal chh As String)
        Dim gh As String
        Dim dat2 As DateTime
        Dim stDat As Date

        Dim ds As DataSet
        Dim n2, r2 As Integer

        Dim drt22, dra22, drq22 As String
        Dim dri22 As String
        Dim drt2, dra2, drq2, drr2, dr_2 As String
        Dim dri2 As String

        Try
            ds = New DataSet
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
                ' CREATE TABLE fails when the table already exists, and the Catch then empties it,
                ' so the Temp table starts empty either way. If the delete also fails, the outer
                ' Catch shows the opening-balance message.
                Try
                    st = "CREATE TABLE Stock" & chh & "Temp (SDate text ,OpeBag number,OpeQty number,OpeRat number,OpeAmt number,PurBag number,PurQty number,PurRat number,PurAmt number,IssBag number,IssQty number,IssRat number,IssAmt number,CloBag number,CloQty number,CloRat number,CloAmt number)"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    st = "delete from Stock" & chh & "Temp"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.ExecuteNonQuery()
                End Try
                ' With no startDat, every row is read; otherwise only rows from startDat to
                ' dp.Text, both inclusive. cdate turns the text dates into real dates so the
                ' ordering is chronological.
                If startDat = "" Then
                    st = "select * from stock" & chh & " order by cdate(SDate)"
                Else
                    st = "select * from stock" & chh & " where cdate(SDate)>=cdate(?) and cdate(SDate)<=cdate(?)   order by cdate(SDate)"
                End If
                adp = New OleDb.OleDbDataAdapter(st, cn)
                ' OleDb binds ? placeholders by position, so the start date must be added before
                ' the end date.
                If startDat <> "" Then
                    adp.SelectCommand.Parameters.AddWithValue("@StartDate", startDat)
                    adp.SelectCommand.Parameters.AddWithValue("@EndDate", dp.Text)
                End If
                ds = New DataSet
                r = adp.Fill(ds, "cha")
                ' The first row in date order serves as the opening balance, so an empty result
                ' leaves nothing to build from.
                If r = 0 Then
                    MsgBox("" & chh & " has not been set with Opening Balance. At first Set Opening Balance.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("" & chh & "  has not been set with Opening Balance. At first Set Opening Balance.")
                Exit Sub
            End Try
            ' Today is formatted as day-month-year text and then implicitly converted to a
            ' DateTime at the assignment below.
            gh = Format(System.DateTime.Now.Day, "00") + "-" + Format(System.DateTime.Now.Month, "00") + "-" + Format(System.DateTime.Now.Year, "0000")
            stDat = ds.Tables("cha").Rows(0).Item(0).ToString
            dat2 = gh
            ' The day count is inclusive. For example, a first row on 01-04 with today 03-04 gives
            ' 2 + 1 = 3 days, indices 0 to 2; Dim dr2(n2) therefore holds one more element than is
            ' filled.
            n2 = DateDiff(DateInterval.Day, stDat, dat2) + 1

            Dim dr2(n2) As commNew
            ' Day 0 copies the first source row as it stands. Its closing is opening + purchases −
            ' issues, and the same formula is applied to bags, quantity, rate and amount.
            dr2(0).sdat = ds.Tables("cha").Rows(0).Item(0).ToString
            dr2(0).opeBag = ds.Tables("cha").Rows(0).Item(1).ToString
            dr2(0).opeQty = ds.Tables("cha").Rows(0).Item(2).ToString
            dr2(0).opeRat = ds.Tables("cha").Rows(0).Item(3).ToString
            dr2(0).opeAmt = ds.Tables("cha").Rows(0).Item(4).ToString
            dr2(0).purBag = ds.Tables("cha").Rows(0).Item(5).ToString
            dr2(0).purQty = ds.Tables("cha").Rows(0).Item(6).ToString
            dr2(0).purRat = ds.Tables("cha").Rows(0).Item(7).ToString
            dr2(0).purAmt = ds.Tables("cha").Rows(0).Item(8).ToString
            dr2(0).issBag = ds.Tables("cha").Rows(0).Item(9).ToString
            dr2(0).issQty = ds.Tables("cha").Rows(0).Item(10).ToString
            dr2(0).issRat = ds.Tables("cha").Rows(0).Item(11).ToString
            dr2(0).issAmt = ds.Tables("cha").Rows(0).Item(12).ToString
            dr2(0).cloBag = dr2(0).opeBag + dr2(0).purBag - dr2(0).issBag
            dr2(0).cloQty = dr2(0).opeQty + dr2(0).purQty - dr2(0).issQty
            dr2(0).cloRat = dr2(0).opeRat + dr2(0).purRat - dr2(0).issRat
            dr2(0).cloAmt = dr2(0).opeAmt + dr2(0).purAmt - dr2(0).issAmt

            ' p is the index of the next unconsumed source row. It starts at 1 because row 0 was
            ' used for day 0, and r2 is the number of rows fetched.
            p = 1
            r2 = r
            For i As Integer = 1 To n2 - 1
                ' The day's date text is the first ten characters of the DateTime's default
                ' string, so its shape follows the current culture's date format.
                dat2 = stDat.AddDays(i)
                gh = dat2.ToString.Substring(0, 10)
                If p < r2 Then
                    dri2 = ds.Tables("cha").Rows(p).Item(0).ToString
                    drt2 = ds.Tables("cha").Rows(p).Item(5).ToString
                    dra2 = ds.Tables("cha").Rows(p).Item(6).ToString
                    drq2 = ds.Tables("cha").Rows(p).Item(7).ToString
                    drr2 = ds.Tables("cha").Rows(p).Item(8).ToString
                    dr_2 = ds.Tables("cha").Rows(p).Item(9).ToString
                    drt22 = ds.Tables("cha").Rows(p).Item(10).ToString
                    dra22 = ds.Tables("cha").Rows(p).Item(11).ToString
                    drq22 = ds.Tables("cha").Rows(p).Item(12).ToString
                Else
                    ' After the source rows run out, the placeholder takes today's text as its
                    ' date so the match below succeeds, and it copies zeros, giving the same
                    ' result as the no-movement branch.
                    dri2 = gh
                    drt2 = 0
                    dra2 = 0
                    drq2 = 0
                    drr2 = 0
                    dr_2 = 0
                    drt22 = 0
                    dra22 = 0
                    drq22 = 0
                End If
                dr2(i).sdat = gh
                ' Opening values always come from the previous day's closing, which keeps the
                ' running balance unbroken across days.
                dr2(i).opeBag = dr2(i - 1).cloBag
                dr2(i).opeQty = dr2(i - 1).cloQty
                dr2(i).opeRat = dr2(i - 1).cloRat
                dr2(i).opeAmt = dr2(i - 1).cloAmt
                ' A day matches only when the stored SDate text equals gh exactly. On a match its
                ' movements are used and p advances; otherwise p stays put. For example, with rows
                ' for day 0 and day 2, day 1 gets zeros and day 2 consumes row 1.
                If gh = dri2 Then
                    dr2(i).purBag = drt2
                    dr2(i).purQty = dra2
                    dr2(i).purRat = drq2
                    dr2(i).purAmt = drr2
                    dr2(i).issBag = dr_2
                    dr2(i).issQty = drt22
                    dr2(i).issRat = dra22
                    dr2(i).issAmt = drq22
                    dr2(i).cloBag = dr2(i).opeBag + dr2(i).purBag - dr2(i).issBag
                    dr2(i).cloQty = dr2(i).opeQty + dr2(i).purQty - dr2(i).issQty
                    dr2(i).cloRat = dr2(i).opeRat + dr2(i).purRat - dr2(i).issRat
                    dr2(i).cloAmt = dr2(i).opeAmt + dr2(i).purAmt - dr2(i).issAmt
                    p = p + 1
                Else
                    dr2(i).purBag = 0
                    dr2(i).purQty = 0
                    dr2(i).purRat = 0
                    dr2(i).purAmt = 0
                    dr2(i).issBag = 0
                    dr2(i).issQty = 0
                    dr2(i).issRat = 0
                    dr2(i).issAmt = 0
                    dr2(i).cloBag = dr2(i).opeBag + dr2(i).purBag - dr2(i).issBag
                    dr2(i).cloQty = dr2(i).opeQty + dr2(i).purQty - dr2(i).issQty
                    dr2(i).cloRat = dr2(i).opeRat + dr2(i).purRat - dr2(i).issRat
                    dr2(i).cloAmt = dr2(i).opeAmt + dr2(i).purAmt - dr2(i).issAmt
                End If

            Next
            For i2 As Integer = 0 To n2 - 1
                Try
                    ' The date is bound as a parameter while the numbers are concatenated into the
                    ' SQL text. A failing insert shows that day's date and the loop moves on to
                    ' the next day.
                    st = "insert into Stock" & chh & "Temp values(?," & dr2(i2).opeBag & "," & dr2(i2).opeQty & "," & dr2(i2).opeRat & "," & dr2(i2).opeAmt & "," & dr2(i2).purBag & "," & dr2(i2).purQty & "," & dr2(i2).purRat & "," & dr2(i2).purAmt & "," & dr2(i2).issBag & "," & dr2(i2).issQty & "," & dr2(i2).issRat & "," & dr2(i2).issAmt & "," & dr2(i2).cloBag & "," & dr2(i2).cloQty & "," & dr2(i2).cloRat & "," & dr2(i2).cloAmt & ")"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@SDate", dr2(i2).sdat)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(dr2(i2).sdat & " * " & chh & "*" & ex.ToString)
                End Try
            Next

        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            ' This also runs after the Exit Sub calls above, because they sit inside the outer
            ' Try.
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads each Temp table named by arr and writes one summary row per entry for the dp1–dp2
    ''' period.
    ''' </summary>
    Sub stockCopyLocatNew()
        Dim ty As Integer
        Dim dri As String
        Dim ds1 As DataSet
        Dim r1 As Integer
        Dim CloBag, CloQty, CloRat, CloAmt As Double
        Dim Item As String
        Dim Op_Bag, Op_Qty, Op_Dep, Op_Amt As Double
        Dim Pur_Bag, Pur_Qty, Pur_Dep, Pur_Amt As Double
        Dim Iss_Bag, Iss_Qty, Iss_Dep, Iss_Amt As Double
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Clearing the table first means it holds only this run's rows.
            st = "delete from RateAmtTempNew"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Starts at 1 because Button2_Click leaves arr(0) empty.
            For ty = 1 To Me.arr.Length - 1
                Try
                    dri = arr(ty)

                    ' BETWEEN includes both end dates.
                    st = "select * from Stock" & dri & "Temp where cdate(SDate) between cdate(?) and cdate(?) order by cdate(SDate)"
                    adp = New OleDb.OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("@FromDate", dp1.Text)
                    adp.SelectCommand.Parameters.AddWithValue("@ToDate", dp2.Text)
                    ds1 = New DataSet
                    r1 = adp.Fill(ds1, "cha")
                    ' The opening comes from the first day in the range. With no rows, Rows(0)
                    ' throws, the inner Catch shows the error, and that entry is skipped.
                    Op_Bag = ds1.Tables("cha").Rows(0).Item(1).ToString
                    Op_Qty = ds1.Tables("cha").Rows(0).Item(2).ToString
                    Op_Dep = ds1.Tables("cha").Rows(0).Item(3).ToString
                    Op_Amt = ds1.Tables("cha").Rows(0).Item(4).ToString
                    Pur_Bag = 0.0
                    Pur_Qty = 0.0
                    Pur_Dep = 0.0
                    Pur_Amt = 0.0
                    Iss_Bag = 0.0
                    Iss_Qty = 0.0
                    Iss_Dep = 0.0
                    Iss_Amt = 0.0
                    ' For example, opening 10, purchases of 5 and 3 and issues of 4 give a closing
                    ' of 14.
                    For ss As Integer = 0 To r1 - 1
                        Pur_Bag = Pur_Bag + ds1.Tables("cha").Rows(ss).Item(5).ToString
                        Pur_Qty = Pur_Qty + ds1.Tables("cha").Rows(ss).Item(6).ToString
                        Pur_Dep = Pur_Dep + ds1.Tables("cha").Rows(ss).Item(7).ToString
                        Pur_Amt = Pur_Amt + ds1.Tables("cha").Rows(ss).Item(8).ToString
                        Iss_Bag = Iss_Bag + ds1.Tables("cha").Rows(ss).Item(9).ToString
                        Iss_Qty = Iss_Qty + ds1.Tables("cha").Rows(ss).Item(10).ToString
                        Iss_Dep = Iss_Dep + ds1.Tables("cha").Rows(ss).Item(11).ToString
                        Iss_Amt = Iss_Amt + ds1.Tables("cha").Rows(ss).Item(12).ToString
                    Next
                    CloBag = Op_Bag + Pur_Bag - Iss_Bag
                    CloQty = Op_Qty + Pur_Qty - Iss_Qty
                    CloRat = Op_Dep + Pur_Dep - Iss_Dep
                    CloAmt = Op_Amt + Pur_Amt - Iss_Amt
                    ' Text before the first underscore becomes Item and the rest becomes the
                    ' location. An entry with no underscore makes IndexOf return −1, which throws
                    ' and is caught below.
                    Item = dri.Substring(0, dri.IndexOf("_"))
                    dri = dri.Substring(dri.IndexOf("_") + 1)

                    ' The two leading ? are bound in order as location then item, and the seven
                    ' trailing '' fill the remaining text columns.
                    st = "Insert into RateAmtTempNew values(?,?," & Op_Bag & "," & Op_Qty & "," & Op_Dep & "," & Op_Amt & "," & Pur_Bag & "," & Pur_Qty & "," & Pur_Dep & "," & Pur_Amt & "," & Iss_Bag & "," & Iss_Qty & "," & Iss_Dep & "," & Iss_Amt & "," & CloBag & "," & CloQty & "," & CloRat & "," & CloAmt & ",'','','','','','','')"
                    cmd = New OleDb.OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Location", dri)
                    cmd.Parameters.AddWithValue("@Item", Item)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                Finally

                End Try
            Next
            ' There is no WHERE clause, so every row gets the same period text and remark.
            st = "update RateAmtTempNew set FromDate=?,Remark=' Stock Report '"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@FromDate", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' DataAdapter.Fill opens and closes cn itself when it is closed. Both lists begin with "NA";
    ''' the site list also gets "Non-Factory", and two commodity names are left out of the commodity
    ''' list.
    ''' </summary>
    Private Sub StockReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        st = "select distinct SiteName from CommoLocation order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        God.Items.Clear()
        God.Items.Add("NA")
        God.Items.Add("Non-Factory")
        For n As Integer = 0 To r - 1
            God.Items.Add(ds1.Tables("cha").Rows(n).Item(0).ToString)
        Next
        st = "select distinct Commodity from CommoLocation where Commodity not in('CREAM','SKIM MILK') order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cnam.Items.Clear()
        cnam.Items.Add("NA")
        For n As Integer = 0 To r - 1
            cnam.Items.Add(ds1.Tables("cha").Rows(n).Item(0).ToString)
        Next
    End Sub


    ''' <summary>
    ''' Collects the first column of every stock row into arr, then builds the summary and opens the
    ''' report form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim jk As Integer
        Try
            st = "select * from stock order by Item_Name"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            Dim ds As DataSet
            Dim rr As Integer
            ds = New DataSet
            rr = adp.Fill(ds, "cha")
            If rr = 0 Then
                MsgBox("Create Stock Register First.")
                Exit Sub
            End If
            ' Resetting to arr(0) leaves index 0 empty, and each row grows the array by one, so rr
            ' rows fill indices 1 to rr.
            ReDim Me.arr(0)
            jk = 0
            For ii As Integer = 0 To rr - 1
                jk = jk + 1
                ReDim Preserve Me.arr(jk)
                arr(jk) = ds.Tables("cha").Rows(ii).Item(0).ToString

            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' This runs even after a caught exception, using whatever arr holds at that point.
        stockCopyLocatNew()
        ' [Type] and stPrint are set before RepotPRINT is created and shown.
        [Type] = "weekALL"
        stPrint = "select * from RateAmtTempNew order by Commodity"

        Dim fr As New RepotPRINT()

        fr.Show()

    End Sub

    ''' <summary>
    ''' Has an empty body, so calling it does nothing.
    ''' </summary>
    Private Sub comSto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
End Namespace
