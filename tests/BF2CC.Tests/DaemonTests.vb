Imports BF2CC
Imports LorlaLio.BF2.Server

''' <summary>
''' The client's daemon jobs: the login, the game server's state with start, restart and stop,
''' the polled daemon log, old log files, the connected admins and the profiles on the
''' dashboard, each from the started client against the stand-in daemon (DaemonHost).
''' </summary>
<Collection("Client")>
Public Class DaemonTests

    ''' <summary>Starts the stand-ins and a client, passes the daemon's port in and runs the step.</summary>
    Private Shared Sub WithClient(ByVal [step] As CrossAppDomainDelegate, ParamArray daemonArgs As String())
        ' Both resources are disposed in reverse order when the block ends, so the client closes
        ' before the daemon and its game server stop.
        Using d As New DaemonHost(daemonArgs), host As New ClientHost
            ' This must run before Run, because the step reads "daemonPort" from the client's
            ' domain data when it logs in.
            d.Pass(host)
            ' The step's GetData reads see what Pass set through host.SetData, so the step runs in
            ' the client's domain and sees that domain's cls_Globals and forms.
            host.Run([step])
        End Using
    End Sub

    ''' <summary>
    ''' This is read again on each use, so it returns whatever Form1 the client's globals hold at
    ''' that moment.
    ''' </summary>
    Private Shared ReadOnly Property Main As Form1
        Get
            Return cls_Globals.Forms.Form1
        End Get
    End Property

    ''' <summary>
    ''' The panel text is read through UI on the form's thread and copied out through the closure,
    ''' so polling loops can call this from the test thread.
    ''' </summary>
    Private Shared Function Panel(ByVal key As String) As String
        Dim text As String = Nothing
        UI(Main, Sub() text = Main.StatusBar.Panels(key).Text)
        Return text
    End Function

    ' ---------------------------------------------------------------- log in to the daemon

    <Fact>
    Public Sub DaemonLoginReachesTheMainWindow()
        ' No extra daemon arguments are passed, so the daemon accepts the client's version.
        WithClient(AddressOf LogInAndLook)
    End Sub

    ''' <summary>
    ''' This needs the game server already running when the daemon starts, since it expects the
    ''' Restart caption and IsRunning right after login.
    ''' </summary>
    Private Shared Sub LogInAndLook()
        Login.ToDaemon()
        UI(Main, Sub()
                     Assert.Equal("2142cc Client Connected to: BF2 Local Demo Server (R-Con)", Main.Text)
                     Assert.Equal(ConnectionType.Daemon, cls_Globals.cfg.ConnectionType)
                     Assert.Equal("Profile: default", Main.StatusBar.Panels("Profile").Text)
                     Assert.True(cls_Globals.svr.IsRunning)
                     Assert.Equal("Restart BF2 Server", cls_Globals._ctlDashboard.btnStart.Text)
                 End Sub)
        ' The connected admins, ourselves.
        WaitFor(Function() Panel("Admins") = "Admins: 1", 10, "Admins: 1")
        ' The action buttons, Pause and Auto Balance among them, are all set.
        Assert.DoesNotContain("SetActionButton", LogText)
    End Sub

    ''' <summary>
    ''' The daemon runs with the normal arguments; only the password differs from a good login.
    ''' </summary>
    <Fact>
    Public Sub AWrongPasswordIsRefused()
        WithClient(AddressOf WrongPassword)
    End Sub

    ''' <summary>
    ''' The client shows the daemon's refusal reason after its own prefix.
    ''' </summary>
    Private Shared Sub WrongPassword()
        Refused("wrong", "Unable to make a 2142cc Daemon Connection - Username or password invalid.")
    End Sub

    ''' <summary>Logs in with the password and sees the message; the login window stays, unconnected.</summary>
    Private Shared Sub Refused(ByVal pw As String, ByVal message As String)
        ' The port is the one Pass put into this domain, and the user is the daemon's configured
        ' admin; f is the login form that should stay open.
        Dim f = Login.Submit(CInt(AppDomain.CurrentDomain.GetData("daemonPort")), pw, "BF2CCDaemon", DaemonHost.User)
        WaitFor(Function() ShownText(message), 30, "the refusal")
        ' Waiting after the message gives the client time to finish any state change, so the three
        ' checks below cannot pass simply because they ran too early.
        Thread.Sleep(500)
        Assert.False(cls_Globals.cfg.IsConnected)
        Assert.True(f.Visible)
        ' An empty token shows that no session was kept after the refusal.
        Assert.Equal("", Comm.Token)
    End Sub

    <Fact>
    Public Sub AnOldClientIsRefused()
        ' "-version" "201" go after the usual daemon arguments; DaemonHost.LogIn sends "200", so a
        ' client reporting that version is turned away.
        WithClient(AddressOf OldClient, "-version", "201")
    End Sub

    Private Shared Sub OldClient()
        ' The right password is used, so the old version is the only reason for the refusal.
        Refused(DaemonHost.Password, "ERROR! Login Refused!" & vbCrLf & "You are using an Old version of the 2142cc Client.")
    End Sub

    ''' <summary>
    ''' Restoring the default profile has no role check in the client; the daemon refuses an
    ''' account without r_CreateProfiles and the client logs its message.
    ''' </summary>
    <Fact>
    Public Sub ACallWithoutItsRoleIsRefused()
        ' The account is added before the client starts; AddAccount gets no rights here, so the
        ' "viewers" group has no r_* entries.
        Using d As New DaemonHost, host As New ClientHost
            d.AddAccount("viewer", "viewer")
            d.Pass(host)
            host.Run(AddressOf RestoreProfilesWithoutTheRole)
            ' After the failed restore, the profiles directory still holds only default.profile.
            Assert.Equal({"default.profile"}, Directory.GetFiles(d.ProfilesDir, "*.profile").Select(AddressOf Path.GetFileName))
        End Using
    End Sub

    Private Shared Sub RestoreProfilesWithoutTheRole()
        ' This logs in as the rightless account instead of the configured admin.
        Login.ConnectDaemon(CInt(AppDomain.CurrentDomain.GetData("daemonPort")), "viewer", "viewer")
        UI(Main, Sub()
                     ' The client disables start and add-profile for this account, but the restore
                     ' tool is still clicked below.
                     Assert.False(cls_Globals._ctlDashboard.btnStart.Enabled)
                     Assert.False(cls_Globals._ctlDashboard.btnProfileGameSettingsAdd.Enabled)
                 End Sub)
        ' Shown is the lock the answer table is read under, so a prompt on the UI thread never
        ' sees a half-written entry.
        SyncLock Shown
            Answers("restore the default profile") = DialogResult.Yes
        End SyncLock
        ClickTool(Main, "RestoreProfile")
        ' The refusal comes back from the daemon and appears only in the client's log, with the
        ' account name and the missing right.
        WaitFor(Function() LogText.Contains("ERROR in 2142CC.Form1.RestoreDaemonProfiles - viewer does not have the permission (r_CreateProfiles) for this action."), 30, "the refusal in the log")
    End Sub

    ' ------------------------------------- stop, start and restart; waiting for the start

    <Fact>
    Public Sub TheServerIsStoppedStartedAndRestarted()
        WithClient(AddressOf StopStartRestart)
    End Sub

    ''' <summary>
    ''' Both the dashboard's look and the client's server state must agree; either one alone could
    ''' change before the other.
    ''' </summary>
    Private Shared Function Running() As Boolean
        Dim dash = cls_Globals._ctlDashboard
        Dim shown As Boolean
        UI(Main, Sub() shown = dash.btnStart.Text = "Restart BF2 Server" AndAlso dash.btnStop.Enabled)
        Return shown AndAlso cls_Globals.svr.IsRunning
    End Function

    ''' <summary>The number of entries of a type in the client's daemon log grid.</summary>
    Private Shared Function Logged(ByVal type As Integer) As Integer
        ' Under the lock that the client's log poller merges in.
        SyncLock cls_Globals._ctlLog.grdLog
            ' The count covers every row of that type received so far, so later checks expect 2
            ' after a second stop or start.
            Return clsProfiles.dsLogs.Logs.Select("LogTypeID = " & type).Length
        End SyncLock
    End Function

    Private Shared Sub StopStartRestart()
        Login.ToDaemon()
        Dim dash = cls_Globals._ctlDashboard
        SyncLock Shown
            Answers("Are you sure you want to STOP the BF2 Server?") = DialogResult.Yes
            Answers("Are you sure you want to RESTART the BF2 Server?") = DialogResult.Yes
        End SyncLock
        ' The server must be running at the start so the first action stops it.
        Assert.True(Running())

        ' Stop: the daemon logs type 1, on which the client shows the server stopped.
        ClickTool(Main, "Stop BF2 Server")
        WaitFor(Function() Panel("Status") = "Status: BF2 Server is Stopped", 30, "the stopped status")
        ' The daemon is asked directly with the client's token, separately from what the UI shows.
        Assert.False(Comm.Process.IsRunning(Comm.Token))
        ' Exactly one type-1 entry confirms this one stop was logged once.
        WaitFor(Function() Logged(1) = 1, 10, "the stop in the log")
        UI(Main, Sub()
                     Assert.False(cls_Globals.svr.IsRunning)
                     Assert.Equal("Stopped", Main.CtlServerStatus.lblServerStatus.Text)
                     Assert.Equal("Start BF2 Server", dash.btnStart.Text)
                     Assert.False(dash.btnStop.Enabled)
                     ' While the server is stopped, the Players tool is disabled and no players
                     ' form exists.
                     Assert.False(Main.Toolbar_Screens.Tools("Players").SharedProps.Enabled)
                     Assert.Null(cls_Globals.Forms.frmPlayers)
                 End Sub)

        ' Start: type 0 makes the client wait for the start, then show the server running again
        ' with its players.
        ClickTool(Main, "Launch BF2 Server")
        ' The start waits for both the caption and IsRunning through Running, with a longer limit
        ' than the other waits.
        WaitFor(AddressOf Running, 60, "the server running again")
        WaitFor(Function() Logged(0) = 1, 10, "the start in the log")
        Assert.True(Comm.Process.IsRunning(Comm.Token))
        ' The daemon reports the status as an integer, so the client's enum value is cast before
        ' comparing.
        Assert.Equal(CInt(cls_Globals.GameStatus.Playing), Comm.Server.GetLastGameStatus(Comm.Token))
        WaitFor(Function() cls_Globals.Forms.frmPlayers IsNot Nothing, 10, "the players form")
        ' Players and status arrived, so the client did not fall back to the warning that it could
        ' not tell whether the server started.
        Assert.False(ShownText("Unable to Determine if the BF2 Dedicated server has started"))

        ' Restart, confirmed: stopped and started once more.
        ClickTool(Main, "Launch BF2 Server")
        ' The same tool now restarts because the server is running; a second type-0 entry marks
        ' the new start.
        WaitFor(Function() Logged(0) = 2, 30, "the second start")
        WaitFor(AddressOf Running, 60, "the server running after the restart")
        ' The restart passed through its confirmation, which the test answered Yes earlier.
        Assert.True(ShownText("Are you sure you want to RESTART the BF2 Server?"))
        ' A restart also logs a stop, so there are two type-1 entries.
        WaitFor(Function() Logged(1) = 2, 10, "the second stop in the log")
    End Sub

    ' ---------------------------------------------- the connected admins and log type 104

    <Fact>
    Public Sub OtherAdminsLoggingInAndOutAreCounted()
        ' Each expected count is set in the client's domain before AdminsShown runs, because
        ' AdminsShown reads it from there.
        Using d As New DaemonHost, host As New ClientHost
            d.Pass(host)
            host.Run(AddressOf Login.ToDaemon)
            host.SetData("admins", 1)
            host.Run(AddressOf AdminsShown)
            ' This is a second session on the same account, made from the test domain, so the
            ' client's Admins panel should count 2.
            Dim token = d.LogIn()
            host.SetData("admins", 2)
            host.Run(AddressOf AdminsShown)
            ' Logging that session out should bring the panel back to 1.
            d.Service(Of ISession)("Session").Logout(token)
            host.SetData("admins", 1)
            host.Run(AddressOf AdminsShown)
        End Using
    End Sub

    Private Shared Sub AdminsShown()
        ' With "admins" set to 2, the expected text is "Admins: 2".
        Dim text As String = "Admins: " & CInt(AppDomain.CurrentDomain.GetData("admins"))
        WaitFor(Function() Panel("Admins") = text, 15, text)
    End Sub

    ' ------------------------------------------------ log type 107: forcibly disconnected

    <Fact>
    Public Sub BeingDisconnectedByAnAdministratorEndsOurSession()
        Using d As New DaemonHost, host As New ClientHost
            d.Pass(host)
            host.Run(AddressOf Login.ToDaemon)
            ' A fresh admin token disconnects the account name the client logged in with, which
            ' ends the client's session.
            d.Service(Of ISession)("Session").DisconnectAdmin(d.LogIn(), DaemonHost.User)
            host.Run(AddressOf ForciblyDisconnected)
        End Using
    End Sub

    Private Shared Sub ForciblyDisconnected()
        ' The client reacts by showing the message, returning to the login form and dropping its
        ' token.
        WaitFor(Function() ShownText("You have been forcibly disconnected from the BF2CC Daemon by an Administrator!"), 30, "the disconnect message")
        WaitForForm(Of frmLogin)()
        Assert.False(cls_Globals.cfg.IsConnected)
        Assert.Equal("", Comm.Token)
    End Sub

    ' -------------------------------------------------------- old daemon and chat log files

    <Fact>
    Public Sub OldDaemonAndChatLogsAreRetrieved()
        ' The first step must find no chat logs; the chat line sent afterwards makes the daemon
        ' write a chat log for the second step.
        Using d As New DaemonHost, host As New ClientHost
            d.Pass(host)
            host.Run(AddressOf DaemonLogAndNoChatLog)
            Dim token = d.LogIn()
            ' The chat goes through the daemon's Chat service with a test-domain token, not
            ' through the client.
            d.Service(Of IChat)("Chat").SendServerChat(token, "Hello from the test")
            host.Run(AddressOf ChatLog)
        End Using
    End Sub

    ''' <summary>Selects the first file of the list, views it and returns the local copy's path.</summary>
    Private Shared Function ViewFirst(ByVal f As frmGetLogs, ByVal prefix As String) As String
        ' The list fills in later, so it is polled until an item with the prefix appears; the
        ' first match is used.
        Dim name As String = Nothing
        WaitFor(Function()
                    UI(f, Sub() name = f.ListBox.Items.Cast(Of String).FirstOrDefault(Function(i) i.StartsWith(prefix)))
                    Return name IsNot Nothing
                End Function, 10, "a " & prefix & " file in the list")
        ' Selecting the item and clicking View both happen on the form's thread.
        UI(f, Sub()
                  f.ListBox.SelectedItem = name
                  f.btnViewLog.PerformClick()
              End Sub)
        ' Viewing saves a copy with the item's name in the client's startup folder.
        Dim local As String = Path.Combine(Application.StartupPath, name)
        WaitFor(Function() File.Exists(local), 10, "the local copy " & local)
        Return local
    End Function

    Private Shared Sub DaemonLogAndNoChatLog()
        Login.ToDaemon()
        ClickTool(Main, "Retrieve Logs")
        Dim f = WaitForForm(Of frmGetLogs)()
        Dim local = ViewFirst(f, "daemon_")
        ' The daemon log records the login done just before.
        Assert.Contains("Logged in", File.ReadAllText(local))
        ' This is posted without waiting, because switching to Chat shows a message when there are
        ' no chat logs.
        f.BeginInvoke(New MethodInvoker(Sub() f.optLog.Value = "Chat"))
        WaitFor(Function() ShownText("No Old Chat Logs are available."), 10, "the empty chat list")
        ' Closing deletes the local copy.
        UI(f, AddressOf f.Close)
        ' The local copy is gone once the form has closed.
        Assert.False(File.Exists(local))
    End Sub

    ''' <summary>
    ''' No new login is needed; this runs in the same client, still connected from the first step.
    ''' </summary>
    Private Shared Sub ChatLog()
        ClickTool(Main, "Retrieve Logs")
        Dim f = WaitForForm(Of frmGetLogs)()
        ' UI is used here, since a chat log now exists and no message blocks the change.
        UI(f, Sub() f.optLog.Value = "Chat")
        Dim local = ViewFirst(f, "chat_")
        Assert.Contains("Hello from the test", File.ReadAllText(local))
        UI(f, AddressOf f.Close)
    End Sub

    ' ------------------------------------------------------------- profiles on the dashboard

    ''' <summary>Opens the Dashboard pane (Screens toolbar) and returns it once shown.</summary>
    Private Shared Function ShowDashboard() As ctlDashboard
        ' Showing a pane is not immediate, so Visible is polled on the dashboard's thread.
        Dim dash = cls_Globals._ctlDashboard
        ClickTool(Main, "Dashboard")
        WaitFor(Function()
                    Dim shown As Boolean
                    UI(dash, Sub() shown = dash.Visible)
                    Return shown
                End Function, 10, "the dashboard")
        Return dash
    End Function

    Private Shared Function Profiles() As String()
        Dim names As String() = Nothing
        ' The names come from the client's profile drop-down table, read on the UI thread.
        UI(Main, Sub() names = clsProfiles.dsAvailProfiles.ProfileDropDown.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ProfileName"))).ToArray)
        Return names
    End Function

    <Fact>
    Public Sub ProfilesAreCreatedSelectedAndDeleted()
        WithClient(AddressOf CreateSelectDelete)
    End Sub

    ''' <summary>
    ''' Each button click is posted with BeginInvoke, because it opens a message or an input box
    ''' that the helpers then answer.
    ''' </summary>
    Private Shared Sub CreateSelectDelete()
        Login.ToDaemon()
        Dim dash = ShowDashboard()
        ' The last profile stays.
        dash.BeginInvoke(New MethodInvoker(AddressOf dash.btnProfileGameSettingsDelete.PerformClick))
        ' The daemon starts with only the default profile, so deleting it is refused.
        WaitFor(Function() ShownText("You must always have at least 1 profile."), 10, "the refusal")

        ' The name is cleaned; the daemon keeps it and loads it on start.
        dash.BeginInvoke(New MethodInvoker(AddressOf dash.btnProfileGameSettingsAdd.PerformClick))
        ' "My Map!" is cleaned to "My_Map": the space becomes an underscore and the "!" is
        ' dropped.
        AnswerInputBox("Add a new Profile", "My Map!")
        WaitFor(Function() Panel("Profile") = "Profile: My_Map", 10, "Profile: My_Map")
        ' The list is sorted first, so the check does not depend on the daemon's order.
        Assert.Equal({"default", "My_Map"}, Comm.Profile.GetList(Comm.Token).OrderBy(Function(n) n))
        ' The new profile becomes the daemon's startup profile.
        Assert.Equal("My_Map", Comm.Profile.GetStartupProfileName(Comm.Token))

        ' A taken name is asked for again; an empty answer gives up.
        dash.BeginInvoke(New MethodInvoker(AddressOf dash.btnProfileGameSettingsAdd.PerformClick))
        ' "My Map" cleans to the existing "My_Map", so the client reports the duplicate and asks
        ' again.
        AnswerInputBox("Add a new Profile", "My Map")
        WaitFor(Function() ShownText("A Profile exists with that name already."), 10, "the duplicate message")
        ' An empty answer ends the add without creating a profile.
        AnswerInputBox("Add a new Profile", "")

        ' Selecting a profile loads it.
        UI(dash, Sub() dash.cboProfiles.Value = "default")
        ' The panel shows which profile the client has loaded.
        WaitFor(Function() Panel("Profile") = "Profile: default", 10, "Profile: default")

        ' Confirmed, the selected profile goes from the daemon and the list.
        SyncLock Shown
            Answers("Are you sure you want to delete the profile") = DialogResult.Yes
        End SyncLock
        ' Delete acts on the selected profile, so My_Map is selected and loaded first.
        UI(dash, Sub() dash.cboProfiles.Value = "My_Map")
        WaitFor(Function() Panel("Profile") = "Profile: My_Map", 10, "Profile: My_Map")
        dash.BeginInvoke(New MethodInvoker(AddressOf dash.btnProfileGameSettingsDelete.PerformClick))
        WaitFor(Function() Not Profiles.Contains("My_Map"), 10, "My_Map gone from the list")
        Assert.Equal({"default"}, Comm.Profile.GetList(Comm.Token))
        ' The confirmation text quotes the profile name.
        Assert.True(ShownText("Are you sure you want to delete the profile ""My_Map""?"))
    End Sub

    Private Shared Function SavedGamespyPort() As String
        ' The port is read from the daemon's saved default profile, first row of ServerInfo, not
        ' from the client.
        Return CStr(Comm.Profile.GetProfile(Comm.Token, "default").Tables("ServerInfo").Rows(0)("GamespyPort"))
    End Function

    <Fact>
    Public Sub ProfileChangesAreSavedOrCancelled()
        WithClient(AddressOf SaveAndCancel)
    End Sub

    Private Shared Sub SaveAndCancel()
        Login.ToDaemon()
        Dim dash = ShowDashboard()
        UI(dash, Sub()
                     ' Save stays disabled until a field is edited.
                     Assert.False(dash.btnSaveChanges.Enabled)
                     dash.txtGamespyPort.Text = "29999"
                     Assert.True(dash.btnSaveChanges.Enabled)
                 End Sub)
        ' This is posted, since saving shows a message that must be read while it is open.
        dash.BeginInvoke(New MethodInvoker(AddressOf dash.btnSaveChanges.PerformClick))
        WaitFor(Function() ShownText("Profile: 'default' Successfully Saved."), 10, "the saved message")
        Assert.Equal("29999", SavedGamespyPort())
        ' A cancelled edit gives way to the saved profile.
        UI(dash, Sub()
                     ' Cancel reloads the saved profile, so the field goes back to 29999 and Save
                     ' is disabled again.
                     dash.txtGamespyPort.Text = "30000"
                     dash.btnCancelChanges.PerformClick()
                     Assert.Equal("29999", dash.txtGamespyPort.Text)
                     Assert.False(dash.btnSaveChanges.Enabled)
                 End Sub)
        ' The cancelled 30000 never reached the daemon.
        Assert.Equal("29999", SavedGamespyPort())
    End Sub

    <Fact>
    Public Sub TheProfileIsAppliedToTheServer()
        WithClient(AddressOf Apply)
    End Sub

    Private Shared Sub Apply()
        Login.ToDaemon()
        Dim dash = ShowDashboard()
        SyncLock Shown
            ' The edit below is left unsaved, so Apply first asks whether to save it.
            Answers("Do you want to Save Changes to the Current Profile and then Apply") = DialogResult.Yes
        End SyncLock
        UI(dash, Sub() dash.txtGamespyPort.Text = "29901")
        dash.BeginInvoke(New MethodInvoker(AddressOf dash.btnApply.PerformClick))
        WaitFor(Function() ShownText("Profile 'default' Successfully Applied!"), 20, "the applied message")
        ' Saved first, then applied; the daemon lists what needs a restart.
        Assert.True(ShownText("Profile: 'default' Successfully Saved."))
        ' The daemon reports the port change from 29900, the earlier value, to 29901.
        Assert.True(ShownText("Gamespy port from 29900 to 29901"))
        Assert.Equal("29901", SavedGamespyPort())
        ' The running server's info shows the applied port, not just the saved profile.
        Assert.Equal(29901, Comm.Server.GetServerInfo(Comm.Token).ServerInfo(0).GamespyPort)
    End Sub

    <Fact>
    Public Sub TheProfileListIsRetrievedFromTheDaemon()
        ' The profile is added after the client's login, so the client's list stays out of date
        ' until it asks again.
        Using d As New DaemonHost, host As New ClientHost
            d.Pass(host)
            host.Run(AddressOf Login.ToDaemon)
            AddProfile(d, "other")
            host.Run(AddressOf RequestProfiles)
        End Using
    End Sub

    ''' <summary>Saves a copy of the default profile under the name, as another admin would.</summary>
    Private Shared Sub AddProfile(ByVal d As DaemonHost, ByVal name As String)
        ' The copy is made with a separate token from the test domain, as a second admin's client
        ' would.
        Dim token = d.LogIn()
        Dim p = d.Service(Of IProfile)("Profile")
        p.SaveProfile(token, name, p.GetProfile(token, "default"), False)
    End Sub

    Private Shared Sub RequestProfiles()
        ' Before the request, the client still lists only the profile it loaded at login.
        Assert.Equal({"default"}, Profiles)
        ClickTool(Main, "RequestProfiles")
        WaitFor(Function() Profiles.Contains("other"), 10, "the new profile in the list")
    End Sub

    <Fact>
    Public Sub TheDefaultProfileIsRestoredOnTheDaemon()
        Using d As New DaemonHost, host As New ClientHost
            ' This time the profile exists before login, so the client lists both from the start.
            AddProfile(d, "other")
            d.Pass(host)
            host.Run(AddressOf RestoreDefault)
            ' The restore removed other.profile from the daemon's directory.
            Assert.Equal({"default.profile"}, Directory.GetFiles(d.ProfilesDir, "*.profile").Select(AddressOf Path.GetFileName))
        End Using
    End Sub

    Private Shared Sub RestoreDefault()
        Login.ToDaemon()
        ' The list is sorted, so the check does not depend on the client's order.
        Assert.Equal({"default", "other"}, Profiles.OrderBy(Function(n) n))
        SyncLock Shown
            Answers("restore the default profile") = DialogResult.Yes
        End SyncLock
        ClickTool(Main, "RestoreProfile")
        ' Log type 103 reloads the list.
        WaitFor(Function() Profiles.SequenceEqual({"default"}), 15, "only the default profile")
        ' After the restore, the client has default loaded.
        Assert.Equal("Profile: default", Panel("Profile"))
    End Sub
End Class
