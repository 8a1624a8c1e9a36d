Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click creates and shows a new, non-modal MilkReturnCollect window; Show returns at
    ''' once, so repeated clicks open separate windows.
    ''' </summary>
    Private Sub Button95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button95.Click
        Dim f As New MilkReturnCollect()
        f.Show()
    End Sub

    Private Sub BuyerSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyerSettingToolStripMenuItem.Click
        Dim f As New SaleOtherSetting
        f.Show()
    End Sub

    Private Sub CreditLimitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditLimitToolStripMenuItem.Click
        Dim f As New CreditLimitUpdate
        f.Show()
    End Sub

    Private Sub Button86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button86.Click
        Dim f As New MilkTransfer
        f.Show()
    End Sub

    Private Sub Button96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button96.Click
        Dim f As New MilkEmptyCAN
        f.Show()
    End Sub

    Private Sub Button97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button97.Click
        Dim f As New SaleOrderTruckList
        f.Show()
    End Sub

    Private Sub Button98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button98.Click
        Dim f As New MilkSampleTest
        f.Show()
    End Sub

    Private Sub Button72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button72.Click
    End Sub

    ''' <summary>
    ''' Opens DashBoardSelect the same way, passing it no data.
    ''' </summary>
    Private Sub Button99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button99.Click
        Dim f As New DashBoardSelect
        f.Show()
    End Sub


    Private Sub Button90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Fills the new BmcPayment's lna list before showing it. Each ledger row whose HeadType is
    ''' 'BMC' adds its second column (index 1) as text, in Lname order.
    ''' </summary>
    Private Sub Button90_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button90.Click
        Dim f As New BmcPayment()

        ' The query reuses the shared st, adp, dsDepo and r, so whatever they held from an earlier
        ' query is replaced.
        st = "Select * from ledger where HeadType='BMC' order by Lname"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        dsDepo = New DataSet
        ' Fill returns the number of rows added to table "cha", and the loop runs from 0 to r-1.
        ' With zero matching rows the list stays empty and the form still opens.
        r = adp.Fill(dsDepo, "cha")
        For i As Integer = 0 To r - 1
            f.lna.Items.Add(dsDepo.Tables("cha").Rows(i).Item(1).ToString)
        Next
        f.Show()
    End Sub

    Private Sub AttendenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AttendenceToolStripMenuItem.Click
        Dim f As New Attendence
        f.Show()
    End Sub

    Private Sub Button100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button100.Click
    End Sub

    ''' <summary>
    ''' MilkPurchaseReport opens only after the modal AdvisedListDele leaves a non-empty MyPass that
    ''' equals the text downloaded over HTTPS. Every other path shows a message and exits.
    ''' </summary>
    Private Sub Button101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button101.Click
        Try
            ' Cleared first, so a value left from an earlier click cannot pass the empty check if
            ' the dialog never sets MyPass.
            MyPass = ""
            Dim f As New AdvisedListDele()
            ' ShowDialog blocks until the dialog closes, so MyPass is read only after the user has
            ' finished with it.
            f.ShowDialog()
            If MyPass = "" Then
                MsgBox("Password is empty.")
                Exit Sub
            End If

            ' "address" is a relative path, so it is resolved against the process's current
            ' directory. Its whole content, including any trailing whitespace, becomes the host
            ' part of the URL.
            If (IO.File.Exists("address")) Then
                Dim srr As New IO.StreamReader("address")
                Dim aaa As String = srr.ReadToEnd()
                srr.Close()
                Dim url As String = "https://" & aaa & "/DairySuper.txt"
                Dim downloadFile As String
                Using wc As New System.Net.WebClient()
                    ' Network or HTTP errors thrown here fall to the Catch below.
                    Using strm As System.IO.Stream = wc.OpenRead(url)
                        Using sr As New System.IO.StreamReader(strm)
                            downloadFile = sr.ReadToEnd()
                        End Using
                    End Using
                End Using

                ' Ordinal, case-sensitive comparison, so the downloaded text must match MyPass
                ' character for character, whitespace included.
                If MyPass <> downloadFile Then
                    MsgBox("Unlock Failure.")
                    Exit Sub
                End If

            Else
                MsgBox("Address File Not Found.")
                Exit Sub
            End If
            MsgBox("Unlock Success.")

        Catch ex As Exception
            ' Every exception raised in the Try block is reported here as a connection failure,
            ' including a failure to read the address file.
            MsgBox("Internet Connection Failure. " + ex.ToString())
            Exit Sub
        End Try


        ' Reached only when the Try block finished without taking an early Exit Sub.
        Dim ff As New MilkPurchaseReport()
        ff.Show()
    End Sub


    Private Sub Button103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button103.Click
        Dim f As New CreditNote
        f.Show()
    End Sub

    Private Sub Button104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button104.Click
        Dim f As New DebitNote
        f.Show()
    End Sub

    Private Sub Button105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button105.Click
        Dim f As New MilkReturnReceive
        f.Show()
    End Sub

    Private Sub Button106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button106.Click
        Dim f As New MilkReturnStore
        f.Show()
    End Sub

    ''' <summary>
    ''' The expiry buttons each open their own new, non-modal form and pass it no data.
    ''' </summary>
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        Dim f As New MilkExpiryReceive
        f.Show()
    End Sub

    Private Sub Button25_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Dim f As New MilkExpiryStore
        f.Show()
    End Sub

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        Dim f As New MilkExpiryCollect
        f.Show()

    End Sub

    ''' <summary>
    ''' Opens MilkPurchaseVehi the same way as the other menu buttons.
    ''' </summary>
    Private Sub Button46_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        Dim f As New MilkPurchaseVehi
        f.Show()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click


    End Sub
End Class
