Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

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
        ' The secret is served over TLS only, with a self-signed certificate that this test alone trusts.
        ' Mono lacks CertificateRequest, so Mono.Security makes the certificate and its PFX.
        Dim ms = Reflection.Assembly.Load("Mono.Security, Version=4.0.0.0, Culture=neutral, PublicKeyToken=0738eb9f132ed756")
        Dim key = RSA.Create(2048), b As Object = Activator.CreateInstance(ms.GetType("Mono.Security.X509.X509CertificateBuilder"))
        ' Issuer and subject are the same name, which makes the certificate self-signed.
        b.SerialNumber = New Byte() {1} : b.IssuerName = "CN=127.0.0.1" : b.SubjectName = "CN=127.0.0.1"
        b.NotBefore = Now.AddDays(-1) : b.NotAfter = Now.AddDays(1) : b.SubjectPublicKey = key
        Dim pfx As Object = Activator.CreateInstance(ms.GetType("Mono.Security.X509.PKCS12"))
        pfx.Password = "p"
        pfx.AddCertificate(Activator.CreateInstance(ms.GetType("Mono.Security.X509.X509Certificate"), b.Sign(key)))
        pfx.AddPkcs8ShroudedKeyBag(key)
        ' The PKCS12 bundle holds the certificate together with its private key under password
        ' "p", and AuthenticateAsServer needs that private key.
        Dim cert As New X509Certificate2(CType(pfx.GetBytes(), Byte()), "p")
        ' The callback accepts only a certificate whose hash equals this certificate's thumbprint,
        ' so the client connects to the local server and to nothing else; Finally resets the
        ' callback.
        ServicePointManager.ServerCertificateValidationCallback = Function(o, c, ch, er) c IsNot Nothing AndAlso c.GetCertHashString() = cert.Thumbprint
        ' Port 0 lets the operating system pick a free port, which is read back from
        ' LocalEndpoint.
        Dim server As New Sockets.TcpListener(IPAddress.Loopback, 0)
        server.Start()
        Dim port = CType(server.LocalEndpoint, IPEndPoint).Port
        Dim serve As AsyncCallback = Nothing
        ' Each accepted connection first re-arms the accept so the next click can connect. It then
        ' completes the TLS handshake, reads one request of up to 4096 bytes without parsing it,
        ' and answers with a fixed response whose Content-Length of 6 matches "secret". The empty
        ' Catch swallows any failure, such as the one raised when Stop ends a pending accept.
        serve = Sub(ar)
                    Try
                        Using c = server.EndAcceptTcpClient(ar), s As New Security.SslStream(c.GetStream())
                            server.BeginAcceptTcpClient(serve, Nothing)
                            s.AuthenticateAsServer(cert)
                            s.Read(New Byte(4095) {}, 0, 4096)
                            Dim body = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: 6" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "secret")
                            s.Write(body, 0, body.Length)
                        End Using
                    Catch
                    End Try
                End Sub
        server.BeginAcceptTcpClient(serve, Nothing)
        Try
            Dim m As New VelvoZo.MainMenu
            Dim typed = "wrong"
            ' OnDialog sees each dialog that is shown, and only the AdvisedListDele gate is filled
            ' and confirmed. The lambda captures typed by reference, so reassigning typed changes
            ' what later clicks enter.
            OnDialog = Sub(f)
                           Dim gate = TryCast(f, AdvisedListDele)
                           If gate IsNot Nothing Then gate.pass.Text = typed : gate.ok.PerformClick()
                       End Sub
            ' With no "address" file present, the gate is expected to report the missing file
            ' before any connection is made.
            Click(m.Button101)
            Assert.Contains("Address File Not Found.", Messages)
            File.WriteAllText("address", "127.0.0.1:" & port)
            Click(m.Button101)
            ' Here the gate fetched "secret" but "wrong" was typed, so the unlock fails.
            Assert.Contains("Unlock Failure.", Messages)
            typed = "secret"
            Click(m.Button101)
            Assert.Contains("Unlock Success.", Messages)
            Assert.NotNull(Opened(Of MilkPurchaseReport)())
            ' After the unlock succeeds, Button15 on a fresh store menu is expected to open
            ' Production_ExcSho.
            Click(New StoreApp2425.MainMenu().Button15)
            Assert.NotNull(Opened(Of Production_ExcSho)())
        Finally
            ' These steps run even when an assertion fails, so the validation override, the
            ' listener and the file do not leak into other tests.
            ServicePointManager.ServerCertificateValidationCallback = Nothing
            server.Stop()
            File.Delete("address")
        End Try
    End Sub
End Class
