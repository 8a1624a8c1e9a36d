Imports System.IO
Imports System.Net

''' <summary>The sign-in, the two main menus and the password gate, behind the licence check.</summary>
Public Class StartTests
    <Fact>
    Public Sub SignIn_RefusesWrongPassword_ThenSetsUser()
        Harness.Start()
        Exec("insert into PASSWORD values(?,?,?,?)", "ram", "pw", "admin", "n")
        Dim f = Open(New login)
        f.uNam.Text = "ram" : f.uPass.Text = "bad"
        f.ok.PerformClick()
        Assert.Contains("Wrong User Name or Password.", Messages)
        Assert.Null(utype)
        f.uPass.Text = "pw"
        f.ok.PerformClick()
        Assert.Equal("ram", uuname)
        Assert.Equal("admin", utype)
        Assert.Equal("y", Rows("select useStatus from PASSWORD")(0)(0))
    End Sub

    <Fact>
    Public Sub VelvoZoMenu_Refresh_And_BmcExpenseListsBmcLedgers()
        Harness.Start()
        Exec("insert into PASSWORD values(?,?,?,?)", "ram", "pw", "admin", "y")
        Exec("insert into Ledger (IDno, LName, HeadType) values(?,?,?)", 1, "BMC North", "BMC")
        Exec("insert into Ledger (IDno, LName, HeadType) values(?,?,?)", 2, "Farmer A", "Farmer")
        Dim m As New VelvoZo.MainMenu
        m.RefreshToolStripMenuItem.PerformClick()
        Assert.Contains("Refreshing Done.", Messages)
        Assert.Equal("n", Rows("select useStatus from PASSWORD")(0)(0))
        Click(m.Button92)
        Assert.Equal(New Object() {"BMC North"}, Opened(Of BmcExpense)().lna.Items.Cast(Of Object).ToArray)
    End Sub

    <Fact>
    Public Sub StoreMenu_SaveSetting_ReportToggle_AndProcessButton()
        Harness.Start()
        utype = "admin"
        Exec("insert into PASSWORD1 values(?,?,?)", "ram", "pw", "admin")
        Dim m As New StoreApp2425.MainMenu
        m.SaveSettingToolStripMenuItem.PerformClick()
        Assert.Equal(0, Rows("select * from PASSWORD1").Count)
        Click(m.BtView)
        Assert.Contains("˄", m.BtView.Text)
        Click(m.Button3)
        Assert.NotNull(Opened(Of ProcessMilk)())
    End Sub

    <Fact>
    Public Sub PasswordGate_OpensReportOnRightPassword_RefusesWrong()
        Harness.Start()
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        Dim server As New HttpListener
        server.Prefixes.Add("http://127.0.0.1:" & port & "/")
        server.Start()
        Dim serve As AsyncCallback = Nothing
        serve = Sub(ar)
                    Try
                        Dim ctx = server.EndGetContext(ar)
                        Dim body = Text.Encoding.ASCII.GetBytes("secret")
                        ctx.Response.OutputStream.Write(body, 0, body.Length)
                        ctx.Response.Close()
                        server.BeginGetContext(serve, Nothing)
                    Catch
                    End Try
                End Sub
        server.BeginGetContext(serve, Nothing)
        Try
            Dim m As New VelvoZo.MainMenu
            Dim typed = "wrong"
            OnDialog = Sub(f)
                           Dim gate = TryCast(f, AdvisedListDele)
                           If gate IsNot Nothing Then gate.pass.Text = typed : gate.ok.PerformClick()
                       End Sub
            Click(m.Button101)
            Assert.Contains("Address File Not Found.", Messages)
            File.WriteAllText("address", "127.0.0.1:" & port)
            Click(m.Button101)
            Assert.Contains("Unlock Failure.", Messages)
            typed = "secret"
            Click(m.Button101)
            Assert.Contains("Unlock Success.", Messages)
            Assert.NotNull(Opened(Of MilkPurchaseReport)())
        Finally
            server.Stop()
            File.Delete("address")
        End Try
    End Sub
End Class
