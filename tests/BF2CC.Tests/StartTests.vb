Imports BF2CC

''' <summary>
''' The start: the EULA gate, then the main window and the login window.
''' </summary>
<Collection("Client")>
Public Class StartTests

    <Fact>
    Public Sub DecliningTheEulaExits()
        Using host As New ClientHost
            host.Run(AddressOf DeclineEula)
            ' Declining must end the client's process; Exited is given 30.
            Assert.True(host.Exited(30))
        End Using
    End Sub

    Private Shared Sub DeclineEula()
        Dim f = WaitForForm(Of frmEULA)()
        ' Ticked and unticked again: Continue is enabled, but the agreement is not given.
        UI(f, Sub()
                  ' Ticked and then unticked within the same block, so the Continue button is
                  ' pressed while the box is unchecked.
                  f.UltraCheckEditor.Checked = True
                  f.UltraCheckEditor.Checked = False
              End Sub)
        ' The click is posted, so the refusal message box does not block this step.
        f.BeginInvoke(New MethodInvoker(Sub() f.btnOK.PerformClick()))
        WaitFor(Function() ShownText("You Must Agree to the End User License Agreement"), 30, "the refusal message")
    End Sub

    <Fact>
    Public Sub AcceptingTheEulaShowsTheLoginWindowAndIsRemembered()
        Using host As New ClientHost
            host.Run(AddressOf AcceptEulaAndCheckLogin)
        End Using
        Dim tips As New Xml.XmlDocument
        tips.Load(Path.Combine(ClientHost.ClientDir, "Tips.xml"))
        ' Accepting the agreement stores ShowEULA as "False" in the client's Tips.xml, which is
        ' what the second start depends on.
        Assert.Equal("False", tips.SelectSingleNode("Tips/ShowEULA").InnerText)
        ' The second start skips the gate and goes straight to the login window.
        Using host As New ClientHost(False)
            host.Run(AddressOf NoEulaShown)
        End Using
    End Sub

    Private Shared Sub NoEulaShown()
        WaitForForm(Of frmLogin)()
        ' The login window is open and no EULA form exists.
        Assert.Empty(OpenForms.OfType(Of frmEULA))
    End Sub

    Private Shared Sub AcceptEulaAndCheckLogin()
        Tests.Login.AcceptEula()
        Dim login = WaitForForm(Of frmLogin)()
        ' The main window is already visible behind the login window.
        Assert.True(cls_Globals.Forms.Form1.Visible)
        ' The login form's defaults fill in after it opens, so the test waits for the address
        ' first.
        WaitFor(Function() login.txtIP.Text = "127.0.0.1", 10, "the server's address")
        UI(login, Sub()
                      Assert.Equal("BF2 Local Demo Server (R-Con)", login.cboServers.Text)
                      Assert.Equal("4711", login.txtPort.Text)
                      Assert.Equal("BF2 R-Con ONLY", CStr(login.optConnectionType.Value))
                  End Sub)
    End Sub

    <Fact>
    Public Sub AddingAServerWithAnEmptyNameAddsNothing()
        Using host As New ClientHost
            host.Run(AddressOf AddServerWithEmptyName)
        End Using
    End Sub

    Private Shared Sub AddServerWithEmptyName()
        Tests.Login.AcceptEula()
        Dim login = WaitForForm(Of frmLogin)()
        ' Posted, because the input box this click opens is modal.
        login.BeginInvoke(New MethodInvoker(Sub() login.btnAddServer.PerformClick()))
        ' An empty name is entered; the count staying at 1 shows nothing was added.
        AnswerInputBox("Add a new Server", "")
        Thread.Sleep(500)
        UI(login, Sub() Assert.Equal(1, login.dsServerLogins.Servers.Count))
        login.BeginInvoke(New MethodInvoker(Sub() login.btnAddServer.PerformClick()))
        ' A named server is added and becomes the selected entry.
        AnswerInputBox("Add a new Server", "Second")
        Thread.Sleep(500)
        UI(login, Sub()
                      Assert.Equal(2, login.dsServerLogins.Servers.Count)
                      Assert.Equal("Second", login.cboServers.Text)
                  End Sub)
    End Sub
End Class
