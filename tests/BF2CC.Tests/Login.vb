Imports BF2CC

''' <summary>
''' The login the client tests share. Every member runs inside the client's domain (from a step
''' given to host.Run): the EULA is accepted, frmLogin is filled for 127.0.0.1:port with the
''' "BF2 R-Con ONLY" connection type and Login is clicked, as a user would.
''' </summary>
Public Class Login
    ''' <summary>The RCON password the tests give the stand-in game server.</summary>
    Public Const Password As String = "admin"

    ''' <summary>
    ''' A step: logs in to the stand-in whose port the test passed with host.SetData("port", port).
    ''' </summary>
    Public Shared Sub ToStandIn()
        Connect(CInt(AppDomain.CurrentDomain.GetData("port")))
    End Sub

    ''' <summary>
    ''' Logs in and waits for the main window's connected state: the login window closed, the
    ''' status bar's Mode "R-Con" or "Trusted R-Con". Returns that mode.
    ''' </summary>
    Public Shared Function Connect(ByVal port As Integer, Optional ByVal pw As String = Password) As String
        Dim f = Submit(port, pw)
        WaitFor(Function() cls_Globals.cfg.IsConnected AndAlso Not f.Visible, 30, "the login to the stand-in server")
        Dim main = cls_Globals.Forms.Form1
        Dim mode As String = Nothing
        WaitFor(Function()
                    UI(main, Sub() mode = main.StatusBar.Panels("Mode").Text)
                    Return mode.EndsWith("R-Con")
                End Function, 10, "the R-Con mode in the status bar")
        Return mode.Replace("Mode:", "").Trim
    End Function

    ''' <summary>
    ''' A step: logs in as admin/admin to the stand-in daemon the test passed with DaemonHost.Pass.
    ''' </summary>
    Public Shared Sub ToDaemon()
        ConnectDaemon(CInt(AppDomain.CurrentDomain.GetData("daemonPort")), DaemonHost.User, DaemonHost.Password)
    End Sub

    ''' <summary>
    ''' Logs in with the "BF2CCDaemon" connection type and waits for the main window's connected
    ''' state: the login window closed, the status bar's Mode "Daemon".
    ''' </summary>
    Public Shared Sub ConnectDaemon(ByVal port As Integer, ByVal user As String, ByVal pw As String)
        Dim f = Submit(port, pw, "BF2CCDaemon", user)
        WaitFor(Function() cls_Globals.cfg.IsConnected AndAlso Not f.Visible, 60, "the login to the stand-in daemon")
        Dim main = cls_Globals.Forms.Form1
        WaitFor(Function()
                    Dim mode As String = Nothing
                    UI(main, Sub() mode = main.StatusBar.Panels("Mode").Text)
                    Return mode = "Mode: Daemon"
                End Function, 10, "the Daemon mode in the status bar")
    End Sub

    ''' <summary>Ticks the agreement in the EULA window and clicks Continue.</summary>
    Public Shared Sub AcceptEula()
        Dim eula = WaitForForm(Of frmEULA)()
        UI(eula, Sub()
                     eula.UltraCheckEditor.Checked = True
                     eula.btnOK.PerformClick()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Accepts the EULA, fills the login window and clicks Login without waiting for the outcome
    ''' (a refused login shows a message box, so the click is posted).
    ''' </summary>
    Public Shared Function Submit(ByVal port As Integer, ByVal pw As String, Optional ByVal connectionType As String = "BF2 R-Con ONLY", Optional ByVal user As String = Nothing) As frmLogin
        AcceptEula()
        Dim f = WaitForForm(Of frmLogin)()
        WaitFor(Function() f.txtIP.Text <> "", 10, "the seeded server entry")
        ' The window may still be loading its last server into the bound fields: as a user who
        ' looks before clicking, the entries are typed again until they stay.
        WaitFor(Function()
                    Dim typed As Boolean
                    UI(f, Sub()
                              typed = CStr(f.optConnectionType.Value) = connectionType AndAlso f.txtPort.Text = CStr(port) AndAlso f.txtPassword.Text = pw
                              f.optConnectionType.Value = connectionType
                              If user IsNot Nothing Then f.txtUsername.Text = user
                              f.txtIP.Text = "127.0.0.1"
                              f.txtPort.Text = CStr(port)
                              f.txtPassword.Text = pw
                              ' As leaving each field would: the values go into the bound server row, so a
                              ' later refresh of the bindings cannot put the row's old values back.
                              f.ValidateChildren()
                          End Sub)
                    Thread.Sleep(200)
                    Return typed
                End Function, 10, "the login entries")
        f.BeginInvoke(New MethodInvoker(Sub() f.btnLogin.PerformClick()))
        Return f
    End Function

    ''' <summary>
    ''' Starts the stand-in game server with the players and a client, passes the server's port in
    ''' (host.SetData("port")) and runs the steps.
    ''' </summary>
    Public Shared Sub WithStandIn(ByVal players As String(), ByVal trusted As Boolean, ByVal ParamArray steps As CrossAppDomainDelegate())
        Using server As New BF2Server.StandInServer(0, Password, trusted, players)
            server.Start()
            Using host As New ClientHost
                host.SetData("port", server.Port)
                For Each s In steps
                    host.Run(s)
                Next
            End Using
        End Using
    End Sub

    ''' <summary>A connection of its own to the stand-in, to set up and read its state.</summary>
    Public Shared Function StandIn() As LorlaLio.BF2.Server.RCON.Command
        Dim cmd As New LorlaLio.BF2.Server.RCON.Command
        Assert.True(cmd.Connect("127.0.0.1", CInt(AppDomain.CurrentDomain.GetData("port")), Password, 10000))
        Return cmd
    End Function

    ''' <summary>A console line sent to the stand-in; its reply.</summary>
    Public Shared Function Exec(ByVal line As String) As String
        Dim cmd = StandIn()
        Try
            Return cmd.ExecCommand(line).TrimEnd(ControlChars.Lf)
        Finally
            cmd.Disconnect()
        End Try
    End Function
End Class
