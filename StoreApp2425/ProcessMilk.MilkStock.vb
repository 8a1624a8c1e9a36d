' Works out the current raw-milk stock of a chosen site and shows it in litres, and converts
' figures typed into the quantity fields. Picking a site in stack while comm reads RAW_MILK runs
' MilkStock, which runs seven parameterised queries one after another and nets their totals into a
' single balance. The Leave handlers on Bqt and qt turn kilograms into litres at 1.032.
' BtsPer_Leave turns a percentage of Bqt into an amount. Bad input in these handlers is dropped
' without a message, while any failure inside MilkStock ends in one message box.
Imports System.Data.OleDb
Namespace Global.StoreApp2425

Partial Public Class ProcessMilk
    Inherits System.Windows.Forms.Form

    Private Sub qtLtr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qtLtr.TextChanged

    End Sub

    Private Sub stack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stack.Click


    End Sub

    ''' <summary>
    ''' Recomputes stock each time the site changes. Any other commodity, or a site of "NA" or
    ''' empty, clears the label and shows 0 instead of querying.
    ''' </summary>
    Private Sub stack_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stack.SelectedIndexChanged

        If comm.Text = "RAW_MILK" And Not (stack.Text = "NA" Or stack.Text = "") Then

            MilkStock()

        Else

            stockLa.Text = ""
            stockQt.Text = 0

        End If


    End Sub

    ''' <summary>
    ''' The balance for each measure is opening stock + receipts + flushes + returns + transfers in
    ''' − processing − transfers out, each summed for the site in stack.Text. Every total starts at
    ''' 0, so a table with no matching rows adds nothing.
    ''' </summary>
    Sub MilkStock()

        Try

            Dim stockKgFat, stockQty, stockQtyLtr, stockKgSnf As Double

            Dim dset1, dset2, dset3, dset4, dset5, dset6, dset7 As DataSet

            Dim flushQty, flushKgF, flushQtyLtr, flushKgS As Double

            Dim milkRecQty, milkRecKgF, milkRecKgS, milkRecQtyLtr As Double

            Dim comQty, comKgF, comKgS, comQtyLtr As Double

            Dim processQty, processKgF, processKgS, processQtyLtr As Double


            Dim milkTrInQty, milkTrInKgF, milkTrInKgS, milkTrInQtyLtr As Double

            Dim milkTrOutQty, milkTrOutKgF, milkTrOutKgS, milkTrOutQtyLtr As Double

            Dim milkRetOutQty, milkRetOutKgF, milkRetOutKgS, milkRetOutQtyLtr As Double


            Dim n, m, o, p, q, r, s As Integer

            Dim siteName As String

            '///////////////////  Site stock (CommoMilk)

            siteName = stack.Text

            comQty = 0 : comKgF = 0 : comKgS = 0 : comQtyLtr = 0

            ' Opening figures come only from the first matching CommoMilk row, read by column
            ' position: 2 quantity, 5 KgFat, 6 KgSnf, 8 litres. If n is 0, all four stay at zero.
            st = "select * from CommoMilk where  SiteName=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", siteName)
            dset1 = New DataSet
            n = adp.Fill(dset1, "cha")

            If n <> 0 Then
                ' Each cell goes through ToString and is converted back to Double on assignment.
                ' An empty or non-numeric cell therefore throws and lands in the catch at the end.
                comQty = dset1.Tables("cha").Rows(0)(2).ToString
                comKgF = dset1.Tables("cha").Rows(0)(5).ToString
                comKgS = dset1.Tables("cha").Rows(0)(6).ToString
                comQtyLtr = dset1.Tables("cha").Rows(0)(8).ToString
            End If

            '///////////////////  milk Receive (MilkReceiveItem)

            st = "select Sum(StoreQty), Sum(StoreKgFat), Sum(StoreKgSnf), Sum(StoreQtyLtr) from MilkReceiveItem  where SiteName=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", siteName)
            dset2 = New DataSet
            m = adp.Fill(dset2, "cha")

            milkRecQty = 0 : milkRecKgF = 0 : milkRecKgS = 0 : milkRecQtyLtr = 0

            ' An aggregate over no matching rows still returns one row whose sums are NULL, and
            ' ToString gives that as "". Only that case is skipped, leaving the zeros set just
            ' above; only the first column is tested.
            If dset2.Tables("cha").Rows(0)(0).ToString <> "" Then
                milkRecQty = dset2.Tables("cha").Rows(0)(0).ToString
                milkRecKgF = dset2.Tables("cha").Rows(0)(1).ToString
                milkRecKgS = dset2.Tables("cha").Rows(0)(2).ToString
                milkRecQtyLtr = dset2.Tables("cha").Rows(0)(3).ToString
            End If

            '///////////////////  Flush (MilkStoreFlush)

            st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreFlush  where SiteName=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", siteName)
            dset3 = New DataSet
            o = adp.Fill(dset3, "cha")

            flushQty = 0 : flushKgF = 0 : flushKgS = 0 : flushQtyLtr = 0

            If dset3.Tables("cha").Rows(0)(0).ToString <> "" Then
                flushQty = dset3.Tables("cha").Rows(0)(0).ToString
                flushKgF = dset3.Tables("cha").Rows(0)(1).ToString
                flushKgS = dset3.Tables("cha").Rows(0)(2).ToString
                flushQtyLtr = dset3.Tables("cha").Rows(0)(3).ToString
            End If

            '///////////////////  Return (MilkStoreReturn)

            st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr)  from MilkStoreReturn  where SiteName=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", siteName)
            dset4 = New DataSet
            p = adp.Fill(dset4, "cha")

            milkRetOutQty = 0 : milkRetOutKgF = 0 : milkRetOutKgS = 0 : milkRetOutQtyLtr = 0

            If dset4.Tables("cha").Rows(0)(0).ToString <> "" Then
                milkRetOutQty = dset4.Tables("cha").Rows(0)(0).ToString
                milkRetOutKgF = dset4.Tables("cha").Rows(0)(1).ToString
                milkRetOutKgS = dset4.Tables("cha").Rows(0)(2).ToString
                milkRetOutQtyLtr = dset4.Tables("cha").Rows(0)(3).ToString
            End If

            '///////////////////  MilkTR IN (MilkTransfer)

            st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer  where ToSiteName=?"

            ' Transfers are counted by direction. Rows whose ToSiteName is the site add to stock
            ' here, and rows whose FromSiteName is the site are subtracted in the block further
            ' down.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", siteName)
            dset5 = New DataSet

            milkTrInQty = 0 : milkTrInKgF = 0 : milkTrInKgS = 0 : milkTrInQtyLtr = 0

            s = adp.Fill(dset5, "cha")

            If dset5.Tables("cha").Rows(0)(0).ToString <> "" Then
                milkTrInQty = dset5.Tables("cha").Rows(0)(0).ToString
                milkTrInKgF = dset5.Tables("cha").Rows(0)(1).ToString
                milkTrInKgS = dset5.Tables("cha").Rows(0)(2).ToString
                milkTrInQtyLtr = dset5.Tables("cha").Rows(0)(3).ToString
            End If

            '///////////////////  Processing (ProcessItem)

            st = "select Sum(Qty*1.032), Sum(KgFat), Sum(KgSnf), Sum(Qty) from ProcessItem  where Commodity='RAW_MILK' and RMST=?"

            ' Processing is matched on RMST, not SiteName, and only for RAW_MILK lines. Qty is
            ' taken as litres: the first sum turns it into weight with the same 1.032 factor used
            ' in Bqt_Leave. So a Qty of 100 subtracts 103.2 from the quantity and 100 from the
            ' litres.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", siteName)
            dset6 = New DataSet
            processQty = 0 : processKgF = 0 : processKgS = 0 : processQtyLtr = 0

            q = adp.Fill(dset6, "cha")

            If dset6.Tables("cha").Rows(0)(0).ToString <> "" Then
                processQty = dset6.Tables("cha").Rows(0)(0).ToString
                processKgF = dset6.Tables("cha").Rows(0)(1).ToString
                processKgS = dset6.Tables("cha").Rows(0)(2).ToString
                processQtyLtr = dset6.Tables("cha").Rows(0)(3).ToString
            End If

            '///////////////////  MilkTR OUT (MilkTransfer)

            st = "select Sum(Qty), Sum(KgFat), Sum(KgSnf), Sum(QtyLtr) from MilkTransfer  where FromSiteName=?"

            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", siteName)
            dset7 = New DataSet
            milkTrOutQty = 0 : milkTrOutKgF = 0 : milkTrOutKgS = 0 : milkTrOutQtyLtr = 0

            r = adp.Fill(dset7, "cha")

            If dset7.Tables("cha").Rows(0)(0).ToString <> "" Then
                milkTrOutQty = dset7.Tables("cha").Rows(0)(0).ToString
                milkTrOutKgF = dset7.Tables("cha").Rows(0)(1).ToString
                milkTrOutKgS = dset7.Tables("cha").Rows(0)(2).ToString
                milkTrOutQtyLtr = dset7.Tables("cha").Rows(0)(3).ToString
            End If

            ' Example: opening 100, received 50, flush 0, returned 10, transferred in 20,
            ' processed 30 and transferred out 40 gives 100+50+0+10+20−30−40 = 110.
            stockQty = comQty + milkRecQty + flushQty + milkRetOutQty + milkTrInQty - processQty - milkTrOutQty
            ' Format returns text that is converted straight back to Double, so this step only
            ' rounds: 110.12345 becomes 110.123. The other three measures round to two places.
            stockQty = Format(stockQty, "0.000")

            stockKgFat = comKgF + milkRecKgF + flushKgF + milkRetOutKgF + milkTrInKgF - processKgF - milkTrOutKgF
            stockKgFat = Format(stockKgFat, "0.00")

            stockKgSnf = comKgS + milkRecKgS + flushKgS + milkRetOutKgS + milkTrInKgS - processKgS - milkTrOutKgS
            stockKgSnf = Format(stockKgSnf, "0.00")

            stockQtyLtr = comQtyLtr + milkRecQtyLtr + flushQtyLtr + milkRetOutQtyLtr + milkTrInQtyLtr - processQtyLtr - milkTrOutQtyLtr
            stockQtyLtr = Format(stockQtyLtr, "0.00")

            ' Only the litre balance reaches the screen. The label names the site, so the figure
            ' can be read without looking at the combo box.
            stockQt.Text = stockQtyLtr
            stockLa.Text = "LTR Stock in " + stack.Text + ":"


        Catch ex As Exception
            ' Errors from the queries and from the numeric conversions all end here with the same
            ' message. stockQt and stockLa keep whatever they showed before.
            MsgBox(" Database error")

        End Try


    End Sub
    Private Sub costRate3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles costRate3.TextChanged
    End Sub

    Private Sub costRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles costRate.TextChanged

    End Sub

    Private Sub Bqt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bqt.Leave

        ' Kilograms to litres at 1.032 kg per litre, so 103.2 kg gives 100 L. If Bqt is empty
        ' or non-numeric, BqtLtr keeps its old value with no message.
        Try
            BqtLtr.Text = CDbl(Bqt.Text) / 1.032
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Bqt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bqt.TextChanged

    End Sub

    Private Sub qt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.Leave

        ' Same 1.032 conversion as Bqt_Leave; empty or non-numeric text leaves qtLtr as it was.
        Try
            qtLtr.Text = CDbl(qt.Text) / 1.032
        Catch ex As Exception
        End Try

    End Sub

    Private Sub qt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.TextChanged


    End Sub

    Private Sub BtsPer_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtsPer.Leave

        Try

            ' This is a percentage of the kilogram entry in Bqt, not of the litres: Bqt 200 and
            ' BtsPer 4.5 give 9.00. Empty or non-numeric text in either field leaves Bts
            ' unchanged.
            Bts.Text = Format(CDbl(Bqt.Text) * CDbl(BtsPer.Text) / 100, "0.00")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtsPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtsPer.TextChanged


    End Sub
End Class
End Namespace
