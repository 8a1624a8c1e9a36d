Partial Public Class MilkReceive
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds PurchaseTemp as the ledger for the chosen BMC, then opens the print form on it. An
    ''' empty BMC stops before any table is touched.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If bmc.Text = "" Then
            MsgBox("Empty BMC.")
            Exit Sub
        End If
        Dim dss As New DataSet
        Try

            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Clears the previous run's rows, so only this BMC's ledger is printed.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            Dim i5 As Integer = cmd.ExecuteNonQuery()

            st = "select * from Ledger where Lname=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", bmc.Text)

            Dim dss2 As New DataSet
            Dim i As Integer = adp.Fill(dss2, "cha")
            Dim hg As String = ""
            Dim j As Double = 0
            If i <> 0 Then
                ' Takes the opening quantity from column 19 and the start date from column 7. With
                ' no Ledger row, the quantity stays 0 and startDat keeps its earlier value.
                j = Val(dss2.Tables("cha").Rows(0).Item(19).ToString)
                startDat = dss2.Tables("cha").Rows(0).Item(7).ToString
            End If
            st = "INSERT INTO PurchaseTemp(SDate, Rece_Desc, Rece_RefNo, Unit, Rece_Qty) " & _
             " values(?,'" & "Opening Balance" & "','',?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat)
            cmd.Parameters.AddWithValue("?", hg)
            cmd.Parameters.AddWithValue("?", j)
            i5 = cmd.ExecuteNonQuery()
            '===================================================================================
            st = "INSERT INTO PurchaseTemp(SDate, Rece_No, Rece_RefNo, Unit, Rece_Qty) " & _
            " select BILL_Dat, Shift, format(sum(KgFat),'0'), " & _
            " format(sum(KgSnf),'0'), sum(QtyKG) " & _
            " from MilkPurchase where BMC=? group by BILL_Dat, Shift " & _
            " order by cdate(BILL_Dat),5"
            ' One row per date and shift from MilkPurchase, with fat and SNF sums rounded to whole
            ' numbers and the quantity summed. Column 5 in the ORDER BY is the summed quantity.
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bmc.Text)
            i5 = cmd.ExecuteNonQuery()
            '===================================================================================
            st = "INSERT INTO PurchaseTemp(SDate, Iss_No, Issue_RefNo, Issue_Desc, Issue_Qty) " & _
         " select ReceiveDate, Shift, format(sum(KgFat),'0'), " & _
         " format(sum(KgSnf),'0'), sum(Qty) " & _
         " from MilkReceive where BMC=? group by ReceiveDate, Shift " & _
         " order by cdate(ReceiveDate),5"
            ' Same grouping for milk sent out, placed in the issue columns, so the same row never
            ' holds both a receipt and an issue.
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bmc.Text)
            i5 = cmd.ExecuteNonQuery()



            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            adp = New OleDb.OleDbDataAdapter(st, cn)

            Dim dss3 As New DataSet
            Dim i45 As Integer = adp.Fill(dss3, "cha")
            ' This array has i45+1 slots. The last one stays Nothing and the loops never reach it.
            Dim ag1(i45) As ledg2
            For i = 0 To i45 - 1
                ag1(i) = New ledg2
                ag1(i).fd0 = dss3.Tables("cha").Rows(i).Item(0).ToString
                ag1(i).fd1 = dss3.Tables("cha").Rows(i).Item(1).ToString
                ag1(i).fd2 = dss3.Tables("cha").Rows(i).Item(2).ToString
                ag1(i).fd3 = dss3.Tables("cha").Rows(i).Item(3).ToString
                ag1(i).fd4 = dss3.Tables("cha").Rows(i).Item(4).ToString
                ag1(i).fd5 = Format(Val(dss3.Tables("cha").Rows(i).Item(5).ToString), "0")
                ag1(i).fd6 = dss3.Tables("cha").Rows(i).Item(6).ToString
                ag1(i).fd7 = dss3.Tables("cha").Rows(i).Item(7).ToString
                ag1(i).fd8 = dss3.Tables("cha").Rows(i).Item(8).ToString
                ag1(i).fd9 = dss3.Tables("cha").Rows(i).Item(9).ToString
                ag1(i).fd10 = Format(Val(dss3.Tables("cha").Rows(i).Item(10).ToString), "0")
                ag1(i).fd11 = dss3.Tables("cha").Rows(i).Item(11).ToString
                ag1(i).fd12 = dss3.Tables("cha").Rows(i).Item(12).ToString
                ag1(i).fd13 = dss3.Tables("cha").Rows(i).Item(13).ToString
            Next

            ' fd6 and fd11 become running totals of fd5 and fd10, and fd12 is their difference.
            ' For example, fd5 of 50, 30, 0 and fd10 of 0, 0, 20 give fd12 of 50, 80, 60. This
            ' relies on the date-then-SLNO order above.
            For i = 0 To i45 - 1
                If i = 0 Then
                    ag1(i).fd6 = ag1(i).fd6 + ag1(i).fd5
                Else
                    ag1(i).fd6 = ag1(i - 1).fd6 + ag1(i).fd5
                End If
                If i = 0 Then
                    ag1(i).fd11 = ag1(i).fd11 + ag1(i).fd10
                Else
                    ag1(i).fd11 = ag1(i - 1).fd11 + ag1(i).fd10
                End If
                ag1(i).fd12 = ag1(i).fd6 - ag1(i).fd11
            Next

            ' The computed balances exist only in ag1, so the table is emptied and rewritten from
            ' it.
            st = "delete from PurchaseTemp"
            cmd = New OleDb.OleDbCommand(st, cn)
            i5 = cmd.ExecuteNonQuery()

            For i = 0 To i45 - 1
                ' Positional parameters must follow the table's column order. The fifteenth column
                ' is always an empty string.
                st = "INSERT INTO PurchaseTemp VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,'')"
                cmd = New OleDb.OleDbCommand(st, cn)
                For Each v As Object In New Object() {ag1(i).fd0, ag1(i).fd1, ag1(i).fd2, ag1(i).fd3, ag1(i).fd4, _
                    ag1(i).fd5, ag1(i).fd6, ag1(i).fd7, ag1(i).fd8, ag1(i).fd9, ag1(i).fd10, ag1(i).fd11, _
                    ag1(i).fd12, ag1(i).fd13}
                    cmd.Parameters.AddWithValue("?", v)
                Next
                i5 = cmd.ExecuteNonQuery()
            Next
            st = "Update PurchaseTemp set Note1=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", bmc.Text)
            r = cmd.ExecuteNonQuery()
            st = "select * from PurchaseTemp order by cdate(SDate),SLNO"
            stPrint = st : Type = "itemLedgerBMC"
            Dim frs As New RepotPRINT : frs.Show()
        Catch ex As Exception
            MsgBox(" Selection Error" & ex.ToString)
        Finally
            ' Runs on success or error.
            cn.Close()
        End Try
    End Sub

    Private Sub shi2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' d2.Text is matched as text against BILL_Dat, so its format must match the stored dates.
        st = "select distinct Shift from MilkPurchase where BILL_Dat=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", d2.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        shi2.Items.Clear()
        For i As Integer = 0 To r - 1
            shi2.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub shi2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub qt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.Leave
        ' Dividing by 1.032 turns kilograms into litres, so 103.2 becomes 100. The amount uses the
        ' kilogram figure. Non-numeric or empty text raises a conversion error.
        qtLT.Text = qt.Text / 1.032
        Mamt.Text = Format(rat.Text * qt.Text, "0.00")
    End Sub

    Private Sub qt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.TextChanged

    End Sub

    Private Sub qt1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt1.Leave
        qtLT1.Text = qt1.Text / 1.032
        Mamt1.Text = Format(rat1.Text * qt1.Text, "0.00")
    End Sub

    Private Sub qt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt1.TextChanged

    End Sub
End Class
