' Lists milk purchases whose BILL_Dat falls between the dates typed in dp1 and dp2, either bill by
' bill or summed per supplier or per BMC. Each handler builds a new dsDepo, fills its table "cha",
' binds dg1 to it and shows the row count in co. All three share the connection cn and the
' variables st, adp and dsDepo. The bill-by-bill view also replaces the contents of
' MilkPurchasePrint with the selected rows.
Imports System.Data.OleDb
Public Class PurchaseRegist

    Private Sub totPeri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totPeri.Click
        Dim iCnt As Integer

        Try
            ' The connection is opened only if closed, and the Finally block closes it, so each
            ' click leaves it closed.
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' Empties the print table first, so it holds only the current date range and not rows
            ' left from earlier clicks.
            st = "delete from MilkPurchasePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' OleDb ignores the parameter names and binds the ? marks by position, so the start
            ' date must be added before the end date. BETWEEN includes both end dates, and cdate
            ' makes the comparison by date rather than by text.
            st = "insert into MilkPurchasePrint select * from MilkPurchase where cdate(BILL_Dat) between cdate(?) and cdate(?)"

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@d1", dp1.Text)
            cmd.Parameters.AddWithValue("@d2", dp2.Text)
            cmd.ExecuteNonQuery()

            st = "select * from MilkPurchasePrint  order by cdate(BILL_Dat),BILL_NO"
            adp = New OleDbDataAdapter(st, cn)

            dsDepo = New DataSet
            dg1.DataSource = dsDepo

            iCnt = adp.Fill(dsDepo, "cha")
            co.Text = iCnt
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            ' Column positions follow the column order of MilkPurchase, so changing that table's
            ' layout moves these settings.
            dg1.Columns(2).Width = 180
            dg1.Columns(4).Frozen = True

        Catch ex As Exception
            MsgBox(ex.ToString)

        Finally
            cn.Close()
        End Try


    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Format turns each sum into text, so the summary columns come back as strings, not
        ' numbers.
        st = "select Supplier as Farmer, format(sum(QtyLTR),'0.000') as MilkLTR, format(sum(QtyKG),'0.000') as MilkKG, format(sum(KgFat),'0.000') as FatKg, format(sum(KgSnf),'0.000') as SnfKg, format(sum(AmtMilk),'0.00') as Amount  from MilkPurchase where  cdate(BILL_Dat) between cdate(?) and cdate(?) group by Supplier order by 1"

        Try
            ' Fill opens the closed connection by itself and closes it again, so no explicit Open
            ' is needed here.
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@d2", dp2.Text)
            Dim i, j As Integer
            Dim totL, totM, totFK, totSK, totAm As Double
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            i = adp.Fill(dsDepo, "cha")
            co.Text = i
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 200


            totL = 0
            totM = 0
            totFK = 0
            totSK = 0
            totAm = 0

            ' Each string is converted back to Double when added. For example, rows "12.500" and
            ' "3.250" give totL = 15.75, shown as "15.750". Each total adds values already rounded
            ' per group.
            For j = 0 To i - 1
                totL += dsDepo.Tables("cha").Rows(j).Item(1).ToString
                totM += dsDepo.Tables("cha").Rows(j).Item(2).ToString
                totFK += dsDepo.Tables("cha").Rows(j).Item(3).ToString
                totSK += dsDepo.Tables("cha").Rows(j).Item(4).ToString
                totAm += dsDepo.Tables("cha").Rows(j).Item(5).ToString
            Next
            totalL.Text = Format(totL, "0.000")
            totalM.Text = Format(totM, "0.000")
            totalF.Text = Format(totFK, "0.000")
            totalS.Text = Format(totSK, "0.000")
            ' Math.Floor drops the fractional part before formatting, so 1234.56 becomes
            ' "1234.00".
            totalAmt.Text = Format(Math.Floor(totAm), "0.00")


        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same as Button1_Click but grouped by BMC, so column 0 holds the BMC value.
        st = "select BMC, format(sum(QtyLTR),'0.000') as MilkLTR, format(sum(QtyKG),'0.000') as MilkKG, format(sum(KgFat),'0.000') as FatKg, format(sum(KgSnf),'0.000') as SnfKg, format(sum(AmtMilk),'0.00') as Amount  from MilkPurchase where  cdate(BILL_Dat) between cdate(?) and cdate(?) group by BMC order by 1"
        Try
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@d1", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("@d2", dp2.Text)
            Dim i, j As Integer
            Dim totL, totM, totFK, totSK, totAm As Double
            dsDepo = New DataSet
            dg1.DataSource = dsDepo
            i = adp.Fill(dsDepo, "cha")
            co.Text = i
            dg1.DataSource = dsDepo
            dg1.DataMember = "cha"
            dg1.Columns(0).Width = 200

            totL = 0
            totM = 0
            totFK = 0
            totSK = 0
            totAm = 0

            For j = 0 To i - 1
                totL += dsDepo.Tables("cha").Rows(j).Item(1).ToString
                totM += dsDepo.Tables("cha").Rows(j).Item(2).ToString
                totFK += dsDepo.Tables("cha").Rows(j).Item(3).ToString
                totSK += dsDepo.Tables("cha").Rows(j).Item(4).ToString
                totAm += dsDepo.Tables("cha").Rows(j).Item(5).ToString
            Next
            totalL.Text = Format(totL, "0.000")
            totalM.Text = Format(totM, "0.000")
            totalF.Text = Format(totFK, "0.000")
            totalS.Text = Format(totSK, "0.000")
            totalAmt.Text = Format(Math.Floor(totAm), "0.00")

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub
End Class
