' Compares the milk purchased for the BMC in bmc with the milk received for it over one or two
' chosen date and shift slots. The handler runs three queries with matching filters: all
' MilkPurchase rows, only purchase rows whose BILL_NO appears in MilkSampleTest, and MilkReceive
' rows. It sums quantity, fat and SNF for each set into the text box rows 2, 3 and 5, and puts
' purchase minus receive in row 4. It then lists the receive rows for the purchase date in dg2.
' The shared fields st, adp and dsDepo are reused, so each query replaces the previous one's
' command and data.
Imports System.Data.OleDb

Partial Public Class MilkReceive
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Second date picker, used when ch2 is checked. Its Text goes straight into the queries as a
    ''' string, so rows match only when the stored date text is written the same way.
    ''' </summary>
    Public WithEvents d2 As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Runs the queries in a fixed order: purchase totals, sampled totals, receive totals, then the
    ''' difference, which needs both the purchase and receive sums. The last step fills the grid.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' Nothing is queried without a BMC and at least one date check box.
            If (bmc.Text = "") Then
                MsgBox("Empty BMC.")
                Return
            ElseIf (ch1.Checked = False And ch2.Checked = False) Then
                MsgBox("Select Date Check-Box:")
                Return
            End If


            ' Every output box is reset first, so an early return such as "No Purchase Present."
            ' leaves zeros instead of figures from an earlier search.
            qtLT2.Text = 0
            qt2.Text = 0
            fatP2.Text = 0
            snfP2.Text = 0
            fatQ2.Text = 0
            snfQ2.Text = 0
            qtLT3.Text = 0
            qt3.Text = 0
            fatP3.Text = 0
            snfP3.Text = 0
            fatQ3.Text = 0
            snfQ3.Text = 0
            qtLT4.Text = 0
            qt4.Text = 0
            fatP4.Text = 0
            snfP4.Text = 0
            fatQ4.Text = 0
            snfQ4.Text = 0
            qtLT5.Text = 0
            qt5.Text = 0
            fatP5.Text = 0
            snfP5.Text = 0
            fatQ5.Text = 0
            snfQ5.Text = 0

            ' The text values are put inside quoted SQL literals, so each single quote is doubled;
            ' for example A'B becomes A''B.
            Dim bmcSql As String = Replace(bmc.Text, "'", "''")
            Dim purshiSql As String = Replace(purshi.Text, "'", "''")
            Dim shi2Sql As String = Replace(shi2.Text, "'", "''")

            ' The first matching branch sets the filter. With ch1 and ch2 checked, purshi "M" and
            ' shi2 empty, the first two tests fail and the third matches, so only purDat and shift
            ' M are searched and d2 is ignored. With both boxes checked, purshi empty and shi2
            ' "E", the first four tests fail and only the d2/E slot is searched. With only ch2
            ' checked and shi2 empty, the handler shows the message and stops.
            If ch1.Checked = True And ch2.Checked = True And shi2.Text <> "" And purshi.Text <> "" Then
                st = "select * from MilkPurchase where BMC='" + bmcSql + "' and ((BILL_Dat='" + purDat.Text + "' and Shift='" + purshiSql + "') or (BILL_Dat='" + d2.Text + "' and Shift='" + shi2Sql + "'))"


            ElseIf ch1.Checked = True And ch2.Checked = True And shi2.Text = "" And purshi.Text = "" Then
                st = "select * from MilkPurchase where BMC='" + bmcSql + "' and ((BILL_Dat='" + purDat.Text + "') or (BILL_Dat='" + d2.Text + "'))"

            ElseIf ch1.Checked = True And purshi.Text <> "" Then
                st = "select * from MilkPurchase where BILL_Dat='" + purDat.Text + "' and Shift='" + purshiSql + "' and BMC='" + bmcSql + "'"

            ElseIf ch1.Checked = True And ch2.Checked = False And purshi.Text = "" Then
                st = "select * from MilkPurchase where BILL_Dat='" + purDat.Text + "' and BMC='" + bmcSql + "'"

            ElseIf ch2.Checked = True And shi2.Text <> "" Then
                st = "select * from MilkPurchase where BILL_Dat='" + d2.Text + "' and Shift='" + shi2Sql + "' and BMC='" + bmcSql + "'"
            Else
                MsgBox("Option Not Selected Properly.")
                Return
            End If

            ' Fill returns the number of rows it added to the "cha" table, and that count drives
            ' the loop. When it is zero, rows 2 to 5 keep the zeros set above.
            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            Dim h1 As Integer
            h1 = adp.Fill(dsDepo, "cha")

            If h1 = 0 Then
                MsgBox("No Purchase Present.")
                Return
            End If


            Dim qtLT1, qt1, fatP1, fatQ1, snfP1, snfQ1 As Double

            qtLT1 = 0
            qt1 = 0
            fatP1 = 0
            snfP1 = 0
            fatQ1 = 0
            snfQ1 = 0


            Dim i As Integer
            ' Reads columns 11 to 16 by position in MilkPurchase. Val turns text that is not a
            ' number, including the empty string from a null, into 0, so such rows add nothing.
            For i = 0 To h1 - 1 Step 1
                qtLT1 = qtLT1 + Val(dsDepo.Tables("cha").Rows(i)(11).ToString)
                qt1 = qt1 + Val(dsDepo.Tables("cha").Rows(i)(12).ToString)
                fatP1 = fatP1 + Val(dsDepo.Tables("cha").Rows(i)(13).ToString)
                snfP1 = snfP1 + Val(dsDepo.Tables("cha").Rows(i)(14).ToString)
                fatQ1 = fatQ1 + Val(dsDepo.Tables("cha").Rows(i)(15).ToString)
                snfQ1 = snfQ1 + Val(dsDepo.Tables("cha").Rows(i)(16).ToString)
            Next

            qtLT2.Text = Format(qtLT1, "0.000")
            qt2.Text = Format(qt1, "0.000")
            ' The fat percentage is weighted by quantity: total fat divided by total quantity, not
            ' the summed per-row percentages in fatP1. For example, rows of 100 qty with 4 kg fat
            ' and 50 qty with 3 kg fat give 7 * 100 / 150 = 4.67.
            fatP2.Text = Format(fatQ1 * 100 / qt1, "0.00")
            snfP2.Text = Format(snfQ1 * 100 / qt1, "0.00")
            fatQ2.Text = Format(fatQ1, "0.00000")
            snfQ2.Text = Format(snfQ1, "0.00000")

            'Only Samples
            If ch1.Checked = True And ch2.Checked = True And shi2.Text <> "" And purshi.Text <> "" Then
                ' Uses the same branch table as the first query, but keeps only bills present in
                ' MilkSampleTest, so row 3 is the sampled part of row 2.
                st = "select * from MilkPurchase where BMC='" + bmcSql + "' and ((BILL_Dat='" + purDat.Text + "' and Shift='" + purshiSql + "') or (BILL_Dat='" + d2.Text + "' and Shift='" + shi2Sql + "')) and  BILL_NO in(select BILL_NO from MilkSampleTest)"


            ElseIf ch1.Checked = True And ch2.Checked = True And shi2.Text = "" And purshi.Text = "" Then
                st = "select * from MilkPurchase where BMC='" + bmcSql + "' and ((BILL_Dat='" + purDat.Text + "') or (BILL_Dat='" + d2.Text + "')) and  BILL_NO  in(select BILL_NO from MilkSampleTest)"

            ElseIf ch1.Checked = True And purshi.Text <> "" Then
                st = "select * from MilkPurchase where BILL_Dat='" + purDat.Text + "' and Shift='" + purshiSql + "' and BMC='" + bmcSql + "' and BILL_NO  in(select BILL_NO from MilkSampleTest)"

            ElseIf ch1.Checked = True And ch2.Checked = False And purshi.Text = "" Then
                st = "select * from MilkPurchase where BILL_Dat='" + purDat.Text + "' and BMC='" + bmcSql + "' and BILL_NO  in(select BILL_NO from MilkSampleTest)"

            ElseIf ch2.Checked = True And shi2.Text <> "" Then
                st = "select * from MilkPurchase where BILL_Dat='" + d2.Text + "' and Shift='" + shi2Sql + "' and BMC='" + bmcSql + "' and BILL_NO  in(select BILL_NO from MilkSampleTest)"
            Else
                MsgBox("Option Not Selected Properly.")
                Return
            End If

            adp = New OleDb.OleDbDataAdapter(st, cn)
            dsDepo = New DataSet
            Dim h As Integer
            h = adp.Fill(dsDepo, "cha")

            Dim qtLT, qt, fatP, fatQ, snfP, snfQ As Double
            qtLT = 0
            qt = 0
            fatP = 0
            snfP = 0
            fatQ = 0
            snfQ = 0

            ' With no sampled rows the sums stay 0, so the percentages below are shown as 0.
            If h = 0 Then
            Else

                Dim j As Integer
                For j = 0 To h - 1 Step 1
                    qtLT = qtLT + Val(dsDepo.Tables("cha").Rows(j)(11).ToString)
                    qt = qt + Val(dsDepo.Tables("cha").Rows(j)(12).ToString)
                    fatP = fatP + Val(dsDepo.Tables("cha").Rows(j)(13).ToString)
                    snfP = snfP + Val(dsDepo.Tables("cha").Rows(j)(14).ToString)
                    fatQ = fatQ + Val(dsDepo.Tables("cha").Rows(j)(15).ToString)
                    snfQ = snfQ + Val(dsDepo.Tables("cha").Rows(j)(16).ToString)
                Next
            End If

            qtLT3.Text = Format(qtLT, "0.000")
            qt3.Text = Format(qt, "0.000")
            fatP3.Text = Format(If(qt = 0, 0.0, fatQ * 100 / qt), "0.00")
            snfP3.Text = Format(If(qt = 0, 0.0, snfQ * 100 / qt), "0.00")
            fatQ3.Text = Format(fatQ, "0.00000")
            snfQ3.Text = Format(snfQ, "0.00000")

            'Only Receive
            If ch1.Checked = True And ch2.Checked = True And shi2.Text <> "" And purshi.Text <> "" Then
                ' A receive row is matched on the purchase slot it is booked against: PurchaseDate
                ' and PurchaseShift for the first slot, OtherDate and OtherShift for the second.
                ' Its own ReceiveDate is not used here.
                st = "select * from MilkReceive where BMC='" + bmcSql + "' and ((PurchaseDate='" + purDat.Text + "' and PurchaseShift='" + purshiSql + "') or (OtherDate='" + d2.Text + "' and OtherShift='" + shi2Sql + "'))"


            ElseIf ch1.Checked = True And ch2.Checked = True And shi2.Text = "" And purshi.Text = "" Then
                st = "select * from MilkReceive where BMC='" + bmcSql + "' and ((PurchaseDate='" + purDat.Text + "') or (OtherDate='" + d2.Text + "'))"

            ElseIf ch1.Checked = True And purshi.Text <> "" Then
                st = "select * from MilkReceive where PurchaseDate='" + purDat.Text + "' and PurchaseShift='" + purshiSql + "' and BMC='" + bmcSql + "'"

            ElseIf ch1.Checked = True And ch2.Checked = False And purshi.Text = "" Then
                st = "select * from MilkReceive where PurchaseDate='" + purDat.Text + "' and BMC='" + bmcSql + "'"

            ElseIf ch2.Checked = True And shi2.Text <> "" Then
                st = "select * from MilkReceive where OtherDate='" + d2.Text + "' and OtherShift='" + shi2Sql + "' and BMC='" + bmcSql + "'"
            Else
                MsgBox("Option Not Selected Properly.")
                Return
            End If

            adp = New OleDb.OleDbDataAdapter(st, cn)
            ' A new local DataSet holds the receive rows, so dsDepo still holds the sampled
            ' purchase rows.
            Dim dsDepo1 As New DataSet
            Dim h2 As Integer
            h2 = adp.Fill(dsDepo1, "cha")

            Dim qtLT1Rec, qt1Rec, fatP1Rec, fatQ1Rec, snfP1Rec, snfQ1Rec As Double

            qtLT1Rec = 0
            qt1Rec = 0
            fatP1Rec = 0
            snfP1Rec = 0
            fatQ1Rec = 0
            snfQ1Rec = 0

            If h2 = 0 Then

            Else

                Dim k As Integer
                For k = 0 To h2 - 1 Step 1
                    ' The receive table keeps quantity, fat and SNF in columns 5 to 10, not the
                    ' purchase table's 11 to 16.
                    qtLT1Rec = qtLT1Rec + Val(dsDepo1.Tables("cha").Rows(k)(5).ToString)
                    qt1Rec = qt1Rec + Val(dsDepo1.Tables("cha").Rows(k)(6).ToString)
                    fatP1Rec = fatP1Rec + Val(dsDepo1.Tables("cha").Rows(k)(7).ToString)
                    snfP1Rec = snfP1Rec + Val(dsDepo1.Tables("cha").Rows(k)(8).ToString)
                    fatQ1Rec = fatQ1Rec + Val(dsDepo1.Tables("cha").Rows(k)(9).ToString)
                    snfQ1Rec = snfQ1Rec + Val(dsDepo1.Tables("cha").Rows(k)(10).ToString)
                Next

            End If

            qtLT5.Text = Format(qtLT1Rec, "0.000")
            qt5.Text = Format(qt1Rec, "0.000")
            fatP5.Text = Format(If(qt1Rec = 0, 0.0, fatQ1Rec * 100 / qt1Rec), "0.00")
            snfP5.Text = Format(If(qt1Rec = 0, 0.0, snfQ1Rec * 100 / qt1Rec), "0.00")
            fatQ5.Text = Format(fatQ1Rec, "0.00000")
            snfQ5.Text = Format(snfQ1Rec, "0.00000")

            ' Row 4 is purchase minus receive. The receive variables are overwritten with these
            ' differences so the percentage uses the differences too. For example, 150 qty and 7
            ' kg fat purchased, against 100 qty and 4.5 kg fat received, gives 50 and 2.5, so
            ' 5.00%.
            qtLT4.Text = Format(qtLT1 - qtLT1Rec, "0.000")
            qt4.Text = Format(qt1 - qt1Rec, "0.000")
            qt1Rec = qt1 - qt1Rec
            fatQ1Rec = fatQ1 - fatQ1Rec
            snfQ1Rec = snfQ1 - snfQ1Rec

            fatP4.Text = Format(fatQ1Rec * 100 / qt1Rec, "0.00")
            snfP4.Text = Format(snfQ1Rec * 100 / qt1Rec, "0.00")
            fatQ4.Text = Format(fatQ1Rec, "0.00000")
            snfQ4.Text = Format(snfQ1Rec, "0.00000")

            ' The grid is first bound to an empty DataSet and then bound again below to the filled
            ' one.
            ds1 = New DataSet
            dg2.DataSource = ds1

            ' The grid list filters only on purDat and purshi, whatever the check boxes are. So it
            ' can show a different set of rows from the receive totals in row 5.
            If purshi.Text = "" Then
                st = "select ReceiveNo, ReceiveDate, Shift, QtyLtr, Qty, KgFat, KgSnf  from MilkReceive where BMC='" + bmcSql + "' and PurchaseDate='" + purDat.Text + "'"
            Else
                st = "select ReceiveNo, ReceiveDate, Shift, QtyLtr, Qty, KgFat, KgSnf from MilkReceive  where BMC='" + bmcSql + "' and PurchaseDate='" + purDat.Text + "'  and PurchaseShift='" + purshiSql + "'"
            End If

            adp = New OleDb.OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            adp.Fill(ds1, "cha")
            dg2.DataSource = ds1
            dg2.DataMember = "cha"
            ' The widths apply to ReceiveNo, ReceiveDate and Shift, by the order of the columns in
            ' the select list.
            dg2.Columns(0).Width = 80
            dg2.Columns(1).Width = 80
            dg2.Columns(2).Width = 50
        Catch ex As Exception
            ' Any failure, including a database error, is shown in full in a message box. Boxes
            ' already filled before the failure keep their new values.
            MsgBox(ex.ToString)
        End Try




    End Sub

End Class
