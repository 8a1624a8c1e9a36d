' Lists the sale lines of one commodity on one invoice date, joining SaleItem to SaleMaster, and
' shows the crate and piece totals. The form runs the list on load and again on each button press,
' and each run rebuilds an "Update" button column at the left of the grid. A second button sums
' the numeric values of whatever cells are selected and shows them in a Sum_Display window.
Imports System.Data.OleDb
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms


Public Class SaleOrderToday

    Private Sub test_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load reuses the button's handler, so the grid opens already filled.
        todayOrder_Click(sender, e)
    End Sub
    Public Sub todayOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles todayOrder.Click
        Try
            ' Remove throws when no btn column exists, as on the first run, and the empty catch
            ' ignores that; removing first keeps a single button column.
            dg1.Columns.Remove("btn")
        Catch ex As Exception
        End Try
        dsDepo = New DataSet()
        dg1.DataSource = dsDepo
        st = "select mm.Invoice,Buyer,Vehicle,Crate,PC  from SaleItem ii,SaleMaster mm where mm.Invoice=ii.Invoice and  Commodity=? and  Invoice_Date=?"
        adp = New OleDbDataAdapter(st, cn)
        ' OleDb binds ? placeholders by position, so Commodity must be added before Invoice_Date;
        ' the names are not used for matching.
        adp.SelectCommand.Parameters.AddWithValue("@Commodity", comm.Text)
        adp.SelectCommand.Parameters.AddWithValue("@Invoice_Date", cdat.Text)
        Dim r As Integer
        r = adp.Fill(dsDepo, "cha")
        dg1.DataSource = dsDepo
        dg1.DataMember = "cha"
        Dim i As Integer, crty As Double, pcty As Double
        crty = 0
        pcty = 0
        ' Items 3 and 4 are Crate and PC in select order. Each text converts to Double, so crates
        ' of 5 and 3.5 total 8.5, null cells are skipped, and non-numeric text throws.
        For i = 0 To r - 1
            If Not IsDBNull(dsDepo.Tables("cha").Rows(i).Item(3)) Then
                crty += dsDepo.Tables("cha").Rows(i).Item(3).ToString()
            End If
            If Not IsDBNull(dsDepo.Tables("cha").Rows(i).Item(4)) Then
                pcty += dsDepo.Tables("cha").Rows(i).Item(4).ToString()
            End If
        Next
        crt.Text = crty
        pc.Text = pcty
        Dim btn As DataGridViewButtonColumn
        btn = New DataGridViewButtonColumn()
        btn.HeaderText = "Action"
        btn.DefaultCellStyle.BackColor = Color.GreenYellow
        btn.Text = "Update"
        btn.Name = "btn"
        btn.UseColumnTextForButtonValue = True
        dg1.Columns.Insert(0, btn)
        ' Inserting the button at index 0 shifts the query columns right, so index 2 is Buyer.
        dg1.Columns(2).Width = 100
    End Sub
    ''' <summary>
    ''' Reports the selected cell count, then, unless every cell is selected, lists each value and
    ''' their total.
    ''' </summary>
    Private Sub dgSum_Click(sender As Object, e As EventArgs) Handles dgSum.Click

        Dim selectedCellCount As Integer = dg1.GetCellCount(DataGridViewElementStates.Selected)

        If selectedCellCount > 0 Then
            MessageBox.Show("No of cells selected=" & selectedCellCount)
            If (dg1.AreAllCellsSelected(True)) Then
                MessageBox.Show("All cells are selected." & selectedCellCount, "Selected Cells")
            Else
                Try
                    Dim selectedCellsTXT As New System.Text.StringBuilder
                    Dim keepTotal As Double = 0
                    For i As Integer = 0 To selectedCellCount - 1
                        selectedCellsTXT.Append("Item " & (i + 1).ToString & " : " & dg1.SelectedCells(i).Value.ToString())
                        ' Each cell's text converts to Double. An empty cell's Value is Nothing,
                        ' so ToString throws and the catch shows "Invalid Data."
                        keepTotal = keepTotal + 0 + dg1.SelectedCells(i).Value.ToString()
                        selectedCellsTXT.Append(Environment.NewLine)
                    Next
                    ' Format returns text that converts back to Double, which rounds to five
                    ' decimals but drops trailing zeros: 1.5 and 2.25 print "Total:(2) = 3.75".
                    keepTotal = Format(keepTotal, "0.00000")
                    selectedCellsTXT.Append("Total:" & "(" & selectedCellCount & ") = " & keepTotal)

                    Dim rptd As New Sum_Display
                    rptd.t1.Text = selectedCellsTXT.ToString
                    rptd.Text = "Selected Cells Values."
                    rptd.Show()
                    rptd.Show()
                Catch
                    MsgBox("Invalid Data.")
                End Try
            End If
        End If
    End Sub

    Private Sub dg1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellClick


        ' The message appears on every click, header rows included; the row check below only
        ' returns early and nothing else follows.
        MsgBox("No Action Taken.")
        Try
            If (e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1) Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString())
        End Try

    End Sub

    Private Sub dg1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub
End Class
