Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports BF2CC
Imports BF2Server

''' <summary>
''' The R-Con login, the live status and player list, and the player actions, each from the
''' started client against the stand-in game server started here.
''' </summary>
<Collection("Client")>
Public Class RconPlayerTests
    ''' <summary>
    ''' Each entry seeds one player on the StandInServer as comma-separated fields: name, team, two
    ''' further numbers, key hash and address. The tests depend on Sgt_Rock being on team 1 and
    ''' Lt_Kim on team 2, and on these hashes and addresses reappearing in the ban checks.
    ''' </summary>
    Private Shared ReadOnly Players As String() = {
        "Sgt_Rock,1,42,35,9f3a1c2b4d5e6f708192a3b4c5d6e7f8,127.0.0.11",
        "Lt_Kim,2,17,80,0a1b2c3d4e5f60718293a4b5c6d7e8f9,127.0.0.12"}

    ' ---------------------------------------------------------------- login over RCON

    <Fact>
    Public Sub LoginOverRconReachesTheMainWindowInItsMode()
        ' Each mode gets its own server and client run, because the trusted flag passed to
        ' StandInServer decides which mode the status bar ends up showing.
        Login.WithStandIn(Players, False, AddressOf LoginPlain)
        Login.WithStandIn(Players, True, AddressOf LoginTrusted)
    End Sub

    Private Shared Sub LoginPlain()
        ' Connect strips "Mode:" from the panel text, so the plain server yields exactly "R-Con".
        Assert.Equal("R-Con", Login.Connect(Port))
        Dim main = cls_Globals.Forms.Form1
        UI(main, Sub()
                     ' The title joins the server name the client read, the mode and the address
                     ' it logged in to.
                     Assert.Equal("2142cc Client Connected to: BF2 Local Demo Server (R-Con) - 127.0.0.1", main.Text)
                     Assert.Equal(ConnectionType.Rcon_Only, cls_Globals.cfg.ConnectionType)
                 End Sub)
    End Sub

    Private Shared Sub LoginTrusted()
        ' The server was started with trusted set, so the same login ends in the trusted mode and
        ' the matching ConnectionType.
        Assert.Equal("Trusted R-Con", Login.Connect(Port))
        Assert.Equal(ConnectionType.Rcon_Trusted, cls_Globals.cfg.ConnectionType)
    End Sub

    <Fact>
    Public Sub AWrongPasswordOrAClosedPortEndsInTheClientsErrorWithNoConnection()
        ' First case: a live server that refuses the password.
        Login.WithStandIn(Players, False, AddressOf WrongPassword)
        ' Port 0 lets the system pick a free loopback port. Stopping the listener at once leaves a
        ' port with nothing behind it, so the second run meets a closed port rather than a refused
        ' password.
        Dim probe As New TcpListener(System.Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim closed As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' A client with no server behind its port runs the same step, because the client reports
        ' both failures with the same message.
        Using host As New ClientHost
            host.SetData("port", closed)
            host.Run(AddressOf WrongPassword)
        End Using
    End Sub

    ''' <summary>Logs in with a wrong password (to a closed port, the same refusal).</summary>
    Private Shared Sub WrongPassword()
        ' Submit posts the click and returns at once, so this thread is free to watch for the
        ' error box instead of blocking behind it.
        Dim f = Login.Submit(Port, "wrong")
        ' The expected text includes the port from the host's data, so each run checks for its own
        ' port in the message.
        WaitFor(Function() ShownText("ERROR Logging in!" & vbCrLf & "Could not connect to 127.0.0.1:" & Port), 30, "the login error")
        ' A short pause so that any state change following the message box would show up in the
        ' checks below.
        Thread.Sleep(500)
        Assert.False(cls_Globals.cfg.IsConnected)
        Assert.True(f.Visible)
        ' The failed login leaves no player object behind.
        Assert.Null(Comm.Player)
        ' The Mode panel is read on the main window's UI thread and must not report any R-Con
        ' mode.
        UI(f, Sub() Assert.DoesNotContain("R-Con", cls_Globals.Forms.Form1.StatusBar.Panels("Mode").Text))
    End Sub

    ''' <summary>
    ''' Reads the port the test stored with host.SetData, so it only works inside a step run in the
    ''' client's domain.
    ''' </summary>
    Private Shared ReadOnly Property Port As Integer
        Get
            Return CInt(AppDomain.CurrentDomain.GetData("port"))
        End Get
    End Property

    ' ---------------------------------------------------------------- status panel

    <Fact>
    Public Sub TheStatusPanelShowsTheServerSnapshotAndFollowsIt()
        Login.WithStandIn(Players, False, AddressOf StatusPanel)
    End Sub

    Private Shared Sub StatusPanel()
        Login.ToStandIn()
        Dim st = cls_Globals.Forms.Form1.CtlServerStatus
        ' The steps run off the UI thread, so each label is read through UI on the status
        ' control's thread.
        Dim label = Function(l As Label)
                        Dim t As String = Nothing
                        UI(st, Sub() t = l.Text)
                        Return t
                    End Function
        ' Waiting on the name ensures the first snapshot has arrived; the other labels come from
        ' that same snapshot, so they are asserted without waiting.
        WaitFor(Function() label(st.lblServerName) = "BF2142 Stand-in Server", 30, "the server name")
        Assert.Equal("Camp Gibraltar", label(st.lblMapName))
        Assert.Equal("BF2142 - GPM_CQ", label(st.lblLastCrash))
        Assert.Equal("2/32 [0r] [0j]", label(st.lblPlayers))
        ' One seeded player on each team.
        Assert.Equal("[1]", label(st.lblNumPlayersTeam1))
        Assert.Equal("[1]", label(st.lblNumPlayersTeam2))
        Assert.Equal("300", label(st.lblScoreTeam1))
        Assert.Equal("Playing", label(st.lblServerStatus))
        ' Only the bracketed limit at the end is checked, because the text before it changes as
        ' the clock runs.
        WaitFor(Function() label(st.lblTime).EndsWith(" [30:00]"), 10, "the time left of the limit")
        ' A change on the server shows at the next snapshot.
        Login.Exec("exec sv.serverName Renamed")
        ' Moves player 1, Lt_Kim, from team 2 to team 1, so the counts below become [2] and [0].
        Login.Exec("bf2cc switchplayer 1")
        ' The new name proves a later snapshot has arrived, so the team counts from that snapshot
        ' can be asserted directly.
        WaitFor(Function() label(st.lblServerName) = "Renamed", 30, "the new server name")
        Assert.Equal("[2]", label(st.lblNumPlayersTeam1))
        Assert.Equal("[0]", label(st.lblNumPlayersTeam2))
    End Sub

    ' ---------------------------------------------------------------- player list, auto-refresh

    <Fact>
    Public Sub ThePlayerListFillsAndAutoRefreshTurnsOffAndOn()
        Login.WithStandIn(Players, False, AddressOf PlayerList)
    End Sub

    ''' <summary>
    ''' Builds name -&gt; team from the grid rows on the UI thread. An empty grid gives an empty
    ''' dictionary, and a repeated name keeps the team of its last row.
    ''' </summary>
    Private Shared Function Teams(ByVal f As frmPlayers) As Dictionary(Of String, Integer)
        Dim d As New Dictionary(Of String, Integer)
        UI(f, Sub()
                  For Each r In f.grdPlayers.Rows
                      d(CStr(r.Cells("Name").Value)) = CInt(r.Cells("Team").Value)
                  Next
              End Sub)
        Return d
    End Function

    Private Shared Sub PlayerList()
        Login.ToStandIn()
        Dim f = WaitForForm(Of frmPlayers)()
        ' The grid fills only after the first player refresh, so the test waits for both seeded
        ' players.
        WaitFor(Function() Teams(f).Count = 2, 30, "the players in the grid")
        Assert.Equal(1, Teams(f)("Sgt_Rock"))
        Assert.Equal(2, Teams(f)("Lt_Kim"))
        ' The client's global player table behind the grid holds the same two rows.
        Assert.Equal(2, cls_Globals._dtPlayers.Rows.Count)
        ' The names can be read: the band's row layout gives the Name column its width.
        UI(f, Sub() Assert.InRange(f.grdPlayers.Controls.OfType(Of DataGridView).First.Columns("Name").Width, 100, 1000))

        ' Closed, it opens again from the Screens toolbar.
        Dim main = cls_Globals.Forms.Form1
        ' The close runs on the UI thread, and the client then clears its Forms.frmPlayers
        ' reference, which the wait below depends on.
        UI(f, Sub() f.Close())
        WaitFor(Function() cls_Globals.Forms.frmPlayers Is Nothing, 10, "the players window closed")
        ' The toolbar builds a new frmPlayers, so f is fetched again and the old instance is not
        ' reused.
        ClickTool(main, "Players")
        f = WaitForForm(Of frmPlayers)()
        WaitFor(Function() Teams(f).Count = 2, 30, "the players in the new grid")

        ' The state button is kept so its caption can be read, since the caption toggles between
        ' ON and OFF.
        Dim button = CType(main.Toolbar_Actions.Tools("Auto-Refresh"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
        ClickTool(main, "Auto-Refresh")
        WaitFor(Function() button.SharedProps.Caption = "Auto-Refresh OFF", 10, "auto-refresh off")
        Assert.False(cls_Globals.cfg.AutoRefreshEnabled)
        ' Moves Sgt_Rock, player 0, from team 1 to team 2 on the server only.
        Login.Exec("bf2cc switchplayer 0")
        ' Longer than the refresh period (10 s): the grid keeps the old team.
        Thread.Sleep(13000)
        ' The grid still shows team 1 because no automatic refresh has run.
        Assert.Equal(1, Teams(f)("Sgt_Rock"))
        ' Refresh Players still refreshes by hand.
        ClickTool(main, "Refresh")
        ' A manual refresh picks up team 2 within 5 s.
        WaitFor(Function() Teams(f)("Sgt_Rock") = 2, 5, "the refreshed team")
        ' Turned on again, it refreshes at once.
        Login.Exec("bf2cc switchplayer 0")
        ClickTool(main, "Auto-Refresh")
        ' Sgt_Rock is back on team 1. The 5 s limit is half the 10 s period, so the check only
        ' passes if turning auto-refresh on triggers a refresh right away.
        WaitFor(Function() Teams(f)("Sgt_Rock") = 1, 5, "the team refreshed by auto-refresh")
        Assert.Equal("Auto-Refresh ON", button.SharedProps.Caption)
        Assert.True(cls_Globals.cfg.AutoRefreshEnabled)
    End Sub

    ' ---------------------------------------------------------------- C player actions (grid menu)

    ''' <summary>
    ''' Waits for the players grid, right-clicks the player's row (the column header when name is
    ''' Nothing) with a right mouse press on the grid, and opens the grid's context menu there.
    ''' </summary>
    Private Shared Function RightClickPlayer(ByVal name As String) As ContextMenuStrip
        Dim f = WaitForForm(Of frmPlayers)()
        ' The header click also needs a filled grid, so Lt_Kim is awaited even when name is
        ' Nothing.
        WaitFor(Function() Teams(f).ContainsKey(If(name, "Lt_Kim")), 30, "the players in the grid")
        Dim menu As ContextMenuStrip = Nothing
        ' A refresh may rebind the grid, which leaves no column displayed until its next layout.
        WaitFor(Function()
                    ' All grid work runs on the UI thread. Exit Sub ends this pass with menu still
                    ' Nothing, and WaitFor then tries again.
                    UI(f, Sub()
                          ' The Infragistics grid hosts a DataGridView child, and the press has to
                          ' reach that child.
                          Dim dgv = f.grdPlayers.Controls.OfType(Of DataGridView).First
                          ' The first displayed column gives cells that are on screen, so their
                          ' display rectangles are not empty.
                          Dim shown = dgv.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) c.Displayed)
                          If shown Is Nothing Then Exit Sub
                          Dim col = shown.Index
                          ' Index -1 is the column header, which is pressed only when no name is
                          ' given; otherwise the rows are tried from 0 upward.
                          For i = If(name Is Nothing, -1, 0) To dgv.RowCount - 1
                              Dim rect = dgv.GetCellDisplayRectangle(col, i, True)
                              ' This aims at the centre of the cell: a rectangle at (0,22) sized
                              ' 100x20 gives the point (50,32).
                              Dim pt As New Point(rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2)
                              Press(dgv, pt)
                              ' The right press selects the row, and the form's Player tool
                              ' caption then shows that player. A row is accepted only when the
                              ' caption matches, so the order of the rows does not matter.
                              If name Is Nothing OrElse f.ToolBar.Tools("Player").SharedProps.Caption = name Then
                                  menu = dgv.ContextMenuStrip
                                  ' The DataGridView's own context menu is opened at the pressed
                                  ' point, as a real right click would open it.
                                  menu.Show(dgv, pt)
                                  Exit For
                              End If
                          Next
                      End Sub)
                    ' A refresh that rebinds the grid between passes only costs one more try.
                    Return menu IsNot Nothing
                End Function, 10, "the player's row in the grid")
        ' The menu is returned still open, and the caller either clicks an item or closes it.
        Return menu
    End Function

    ''' <summary>A right mouse press at the point of the control.</summary>
    Private Shared Sub Press(ByVal c As Control, ByVal pt As Point)
        ' A single right-button click at the point, with no wheel delta.
        Dim args As New MouseEventArgs(MouseButtons.Right, 1, pt.X, pt.Y, 0)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' OnMouseDown and OnMouseUp are protected, so they are called through reflection. This
        ' raises the control's own mouse handlers without moving the pointer.
        c.GetType.GetMethod("OnMouseDown", flags).Invoke(c, {args})
        c.GetType.GetMethod("OnMouseUp", flags).Invoke(c, {args})
    End Sub

    ''' <summary>The item of the tool keys' path in the open menu.</summary>
    Private Shared Function MenuItem(ByVal menu As ContextMenuStrip, ByVal ParamArray keys As String()) As ToolStripItem
        ' The search starts at the top level of the menu, and each key moves one level down.
        Dim items As ToolStripItemCollection = menu.Items
        Dim item As ToolStripItem = Nothing
        For Each key In keys
            ' Items are matched by the key of the Infragistics tool in their Tag, not by their
            ' text, which changes with the player. First throws when no item has the key, and that
            ' failure ends the test.
            item = items.Cast(Of ToolStripItem).First(Function(i) TypeOf i.Tag Is Infragistics.Win.UltraWinToolbars.ToolBase AndAlso CType(i.Tag, Infragistics.Win.UltraWinToolbars.ToolBase).Key = key)
            ' Only drop-down items have children; after a leaf, a further key searches the same
            ' collection again.
            If TypeOf item Is ToolStripDropDownItem Then items = CType(item, ToolStripDropDownItem).DropDownItems
        Next
        ' Returns the item for the last key, or Nothing when no keys are given.
        Return item
    End Function

    Private Shared Function MenuText(ByVal menu As ContextMenuStrip, ByVal ParamArray keys As String()) As String
        Dim t As String = Nothing
        UI(menu, Sub() t = MenuItem(menu, keys).Text)
        Return t
    End Function

    ''' <summary>Clicks the item of the tool keys' path in the open menu; the menu then closes.</summary>
    Private Shared Sub ClickMenu(ByVal menu As ContextMenuStrip, ByVal ParamArray keys As String())
        ' The click is posted, so a message box or a long action it starts does not block the test
        ' thread.
        menu.BeginInvoke(New MethodInvoker(Sub()
                                               Dim item = MenuItem(menu, keys)
                                               ' The assert runs on the UI thread, so its message
                                               ' names the menu path to make a failure readable.
                                               Assert.True(item.Enabled AndAlso item.Available, String.Join(" > ", keys) & " is not offered")
                                               ' The menu is closed before the click so the action
                                               ' runs the way it would after a user's pick.
                                               menu.Close()
                                               item.PerformClick()
                                           End Sub))
    End Sub

    Private Shared Function StatusText() As String
        Dim main = cls_Globals.Forms.Form1
        Dim t As String = Nothing
        ' Joins the Status and Last Action panels with " | ", so a Contains check matches text in
        ' either panel.
        UI(main, Sub() t = main.StatusBar.Panels("Status").Text & " | " & main.StatusBar.Panels("Last Action").Text)
        Return t
    End Function

    <Fact>
    Public Sub WarnFromTheGridSaysTheReasonOnTheServer()
        Login.WithStandIn(Players, False, AddressOf Warn)
    End Sub

    Private Shared Sub Warn()
        Login.ToStandIn()
        Dim menu = RightClickPlayer("Lt_Kim")
        ' Choosing Team Killing sends that reason's configured text to the server chat.
        ClickMenu(menu, "Warn", "Team Killing")
        ' Each poll opens a fresh RCON connection to read the server's chat buffer.
        WaitFor(Function() Login.Exec("bf2cc serverchatbuffer").Contains("Team killing is not allowed on this server."), 10, "the warning in the server chat")
        WaitFor(Function() StatusText.Contains("Warned: Lt_Kim"), 10, "the status")
    End Sub

    ''' <summary>The stand-in's players as name -> team.</summary>
    Private Shared Function ServerPlayers(ByVal port As Integer) As Dictionary(Of String, Integer)
        ' The first line of "bf2cc pl" is skipped as a header. The remaining lines are
        ' tab-separated, with the name in field 1 and the team in field 2.
        Dim lines = Login.Exec("bf2cc pl").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(1)
        ' ToDictionary throws if a name appears twice.
        Return lines.Select(Function(l) l.Split(vbTab(0))).ToDictionary(Function(f) f(1), Function(f) CInt(f(2)))
    End Function

    ''' <summary>The stand-in's bans as key hash -> period.</summary>
    Private Shared Function Bans(ByVal port As Integer) As Dictionary(Of String, String)
        ' After the header, each tab-separated ban line has the key hash in field 5 and the period
        ' in field 3.
        Dim lines = Login.Exec("bf2cc banlist").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(1)
        Return lines.Select(Function(l) l.Split(vbTab(0))).ToDictionary(Function(f) f(5), Function(f) f(3))
    End Function

    <Fact>
    Public Sub KickFromTheGridRemovesThePlayerFromTheServerAndTheGrid()
        Login.WithStandIn(Players, False, AddressOf Kick)
    End Sub

    Private Shared Sub Kick()
        Login.ToStandIn()
        Dim menu = RightClickPlayer("Lt_Kim")
        ClickMenu(menu, "Kick", "Spawn Camping")
        ' The Spawn Camping reason is announced first, and the kick itself comes later.
        WaitFor(Function() Login.Exec("bf2cc serverchatbuffer").Contains("Spawn camping is not allowed on this server."), 10, "the kick notice")
        ' The kick follows the notice after the kick delay (10 s).
        Assert.True(ServerPlayers(Port).ContainsKey("Lt_Kim"))
        ' The 20 s limit covers the 10 s kick delay.
        WaitFor(Function() Not ServerPlayers(Port).ContainsKey("Lt_Kim"), 20, "the kick on the server")
        Dim f = WaitForForm(Of frmPlayers)()
        ' The row leaves the grid only at a later player refresh, hence the separate wait.
        WaitFor(Function() Not Teams(f).ContainsKey("Lt_Kim"), 20, "the kicked player gone from the grid")
        Assert.True(Teams(f).ContainsKey("Sgt_Rock"))

        ' With the option "Kick via PunkBuster" the kick goes through PunkBuster.
        cls_Globals.cfg.UsePBKicks = True
        ' UsePBKicks is set directly on the config object, with no trip through the options
        ' window.
        menu = RightClickPlayer("Sgt_Rock")
        ClickMenu(menu, "Kick", "Team Killing")
        ' A count of 0 means Sgt_Rock is gone as well.
        WaitFor(Function() ServerPlayers(Port).Count = 0, 20, "the PunkBuster kick on the server")
    End Sub

    <Fact>
    Public Sub BanFromTheGridTakesTheBanTimeOrPermWhenItIsNotANumber()
        ' A third player is added for the fraction case. Concat builds a new array, so the shared
        ' Players stays at two.
        Login.WithStandIn(Players.Concat({"Pvt_Lee,1,5,60,1b2c3d4e5f60718293a4b5c6d7e8f90a,127.0.0.13"}).ToArray, False, AddressOf Ban)
    End Sub

    Private Shared Sub Ban()
        Login.ToStandIn()
        Dim menu = RightClickPlayer("Lt_Kim")
        ' Ban Time is a control hosted in the menu, and its text is taken as minutes.
        UI(menu, Sub() CType(MenuItem(menu, "Ban Time"), ToolStripControlHost).Control.Text = "30")
        ClickMenu(menu, "Ban", "Team Killing")
        ' The key is Lt_Kim's seeded hash.
        WaitFor(Function() Bans(Port).ContainsKey("0a1b2c3d4e5f60718293a4b5c6d7e8f9"), 30, "the ban on the server")
        ' Minutes typed, seconds on the server.
        Assert.Equal("1800", Bans(Port)("0a1b2c3d4e5f60718293a4b5c6d7e8f9"))
        ' The ban also removes the player from the server.
        Assert.False(ServerPlayers(Port).ContainsKey("Lt_Kim"))

        menu = RightClickPlayer("Sgt_Rock")
        ' Text that is not a number makes the client show a message and ban permanently.
        UI(menu, Sub() CType(MenuItem(menu, "Ban Time"), ToolStripControlHost).Control.Text = "soon")
        ClickMenu(menu, "Ban", "Team Killing")
        ' The posted click lets the message box show without blocking the test thread.
        WaitFor(Function() ShownText("You Must Enter a Numeric Number!" & vbCrLf & "Ban Time Being set to : Perm"), 10, "the ban time message")
        WaitFor(Function() Bans(Port).ContainsKey("9f3a1c2b4d5e6f708192a3b4c5d6e7f8"), 30, "the second ban")
        Assert.Equal("perm", Bans(Port)("9f3a1c2b4d5e6f708192a3b4c5d6e7f8"))

        ' A time with a fraction is rounded to whole minutes, not taken as perm.
        menu = RightClickPlayer("Pvt_Lee")
        ' 2.4 minutes is rounded to 2, and 2 × 60 gives the 120 seconds expected below.
        UI(menu, Sub() CType(MenuItem(menu, "Ban Time"), ToolStripControlHost).Control.Text = "2.4")
        ClickMenu(menu, "Ban", "Team Killing")
        WaitFor(Function() Bans(Port).ContainsKey("1b2c3d4e5f60718293a4b5c6d7e8f90a"), 30, "the third ban")
        Assert.Equal("120", Bans(Port)("1b2c3d4e5f60718293a4b5c6d7e8f90a"))
    End Sub

    <Fact>
    Public Sub SwitchFromTheGridMovesThePlayerToTheOtherTeam()
        Login.WithStandIn(Players, False, AddressOf Switch)
    End Sub

    Private Shared Sub Switch()
        Login.ToStandIn()
        Dim menu = RightClickPlayer("Sgt_Rock")
        ' Sgt_Rock is on team 1, so the item offers the other team by name.
        Assert.Equal("Switch to eu (On Next Death)", MenuText(menu, "Switch to"))
        ' Timing runs from the click until the grid shows the new team.
        Dim clock = Diagnostics.Stopwatch.StartNew
        ClickMenu(menu, "Switch to")
        ' Team 2 on the server confirms the switch happened.
        WaitFor(Function() ServerPlayers(Port)("Sgt_Rock") = 2, 10, "the switch on the server")
        Dim f = WaitForForm(Of frmPlayers)()
        WaitFor(Function() Teams(f)("Sgt_Rock") = 2, 10, "the new team in the grid")
        ' Well inside the switch's time-out (10 s): the refresh it asks for does not wait on the UI.
        Assert.InRange(clock.Elapsed.TotalSeconds, 0, 6)
        Assert.Contains("Switched ""Sgt_Rock"" to eu", StatusText)
    End Sub

    <Fact>
    Public Sub CopyHashPutsThePlayersKeyHashOnTheClipboard()
        Login.WithStandIn(Players, False, AddressOf CopyHash)
    End Sub

    Private Shared Sub CopyHash()
        Login.ToStandIn()
        Dim menu = RightClickPlayer("Lt_Kim")
        ' The caption carries Lt_Kim's seeded hash.
        Assert.Equal("Copy Hash: 0a1b2c3d4e5f60718293a4b5c6d7e8f9", MenuText(menu, "Copy Hash"))
        ClickMenu(menu, "Copy Hash")
        Dim main = cls_Globals.Forms.Form1
        WaitFor(Function()
                    Dim text As String = Nothing
                    ' The clipboard is read on the UI thread, which is the thread the client uses
                    ' for it.
                    UI(main, Sub() text = Clipboard.GetText)
                    Return text = "0a1b2c3d4e5f60718293a4b5c6d7e8f9"
                End Function, 10, "the hash on the clipboard")
    End Sub

    <Fact>
    Public Sub AddToReservedSlotsAddsThePlayersName()
        Login.WithStandIn(Players, False, AddressOf AddSlot)
    End Sub

    Private Shared Sub AddSlot()
        Login.ToStandIn()
        Dim menu = RightClickPlayer("Lt_Kim")
        Assert.Equal("Add Lt_Kim to the Reserved Slots List", MenuText(menu, "AddSlot"))
        ClickMenu(menu, "AddSlot")
        ' Exec trims trailing line feeds, so a list with one name compares equal to that name.
        WaitFor(Function() Login.Exec("exec reservedSlots.list") = "Lt_Kim", 10, "the name in the reserved slots")
    End Sub

    <Fact>
    Public Sub WithoutAPlayerRowTheActionsAreOffNoneOfTheHiddenToolsShow()
        Login.WithStandIn(Players, False, AddressOf NoRow)
    End Sub

    Private Shared Sub NoRow()
        Login.ToStandIn()
        ' A right click on the column header selects no player.
        Dim menu = RightClickPlayer(Nothing)
        UI(menu, Sub()
                     ' With no row selected, the Player tool keeps its prompt.
                     Assert.Equal("Right Click a Player", MenuItem(menu, "Player").Text)
                     For Each key In {"Warn", "Kick", "Ban", "Ban Time", "Switch to", "AddSlot"}
                         Assert.False(MenuItem(menu, key).Enabled, key)
                     Next
                     ' Copy Hash is hidden entirely rather than shown disabled.
                     Assert.False(MenuItem(menu, "Copy Hash").Available)
                     ' The menu is closed so the next RightClickPlayer opens it fresh.
                     menu.Close()
                 End Sub)
        ' On a player's row the actions are on, and the hidden tools stay hidden.
        menu = RightClickPlayer("Lt_Kim")
        UI(menu, Sub()
                     For Each key In {"Warn", "Kick", "Ban", "Ban Time", "Switch to", "AddSlot", "Copy Hash"}
                         Assert.True(MenuItem(menu, key).Enabled AndAlso MenuItem(menu, key).Available, key)
                     Next
                     ' These tools stay unavailable over R-Con even with a player selected.
                     For Each key In {"Kill", "Fling", "Get PB Screenshot", "Stats", "Punish", "Message", "Register Hash", "Create Admin Account"}
                         Assert.False(MenuItem(menu, key).Available, key)
                     Next
                     menu.Close()
                 End Sub)
    End Sub

    ' ---------------------------------------------------------------- warn/kick/ban from the chat

    <Fact>
    Public Sub WarnKickAndBanFromTheChatWindow()
        Login.WithStandIn(Players, False, AddressOf FromChat)
    End Sub

    ''' <summary>Right-clicks the word at the text's first occurrence in the chat log and opens its menu.</summary>
    Private Shared Function RightClickChat(ByVal chat As frmChat, ByVal word As String) As ContextMenuStrip
        Dim menu As ContextMenuStrip = Nothing
        UI(chat, Sub()
                     Dim box = chat.ctlLog.txtLog
                     ' The offset of 2 puts the point inside the word rather than on its first
                     ' edge.
                     Dim pt = box.GetPositionFromCharIndex(box.Text.IndexOf(word) + 2)
                     Press(box, pt)
                     ' This is the log text box's own context menu.
                     menu = box.ContextMenuStrip
                     menu.Show(box, pt)
                 End Sub)
        Return menu
    End Function

    Private Shared Sub FromChat()
        Login.ToStandIn()
        Dim players = WaitForForm(Of frmPlayers)()
        WaitFor(Function() Teams(players).Count = 2, 30, "the players in the grid")
        ' One server chat line names both players, so each of them can be right-clicked in the
        ' log.
        Login.Exec("exec game.sayAll ""Lt_Kim Sgt_Rock mind your language""")
        ClickTool(cls_Globals.Forms.Form1, "Chat")
        Dim chat = WaitForForm(Of frmChat)()
        WaitFor(Function()
                    Dim t As String = Nothing
                    UI(chat, Sub() t = chat.ctlLog.txtLog.Text)
                    Return t.Contains("Lt_Kim Sgt_Rock mind your language")
                End Function, 10, "the chat line")

        ' A word that is no player's name offers no action.
        Dim menu = RightClickChat(chat, "language")
        UI(menu, Sub()
                     For Each key In {"Warn", "Kick", "Ban"}
                         ' Each action must be hidden or disabled for a word that names no player.
                         Assert.False(MenuItem(menu, key).Available AndAlso MenuItem(menu, key).Enabled, key)
                     Next
                     menu.Close()
                 End Sub)

        menu = RightClickChat(chat, "Lt_Kim")
        ' The item text is built from the word under the press and the Language reason.
        Assert.Equal("Warn Lt_Kim for a Language Violation", MenuText(menu, "Warn"))
        ClickMenu(menu, "Warn")
        WaitFor(Function() Login.Exec("bf2cc serverchatbuffer").Contains("WARNING!!! Lt_Kim for a Language Violation!"), 10, "the warning")
        menu = RightClickChat(chat, "Lt_Kim")
        ' The kick is not checked on its own; the wait below covers the kick and the ban together.
        ClickMenu(menu, "Kick")
        menu = RightClickChat(chat, "Sgt_Rock")
        Assert.Equal("Ban Sgt_Rock for a Language Violation", MenuText(menu, "Ban"))
        ClickMenu(menu, "Ban")
        ' Lt_Kim is kicked and Sgt_Rock banned, so the server ends up with no players.
        WaitFor(Function() ServerPlayers(Port).Count = 0, 30, "the kick and the ban")
        ' A ban from the chat is permanent and uses Sgt_Rock's seeded hash. The kicked Lt_Kim
        ' leaves no ban behind.
        Assert.Equal("perm", Bans(Port)("9f3a1c2b4d5e6f708192a3b4c5d6e7f8"))
        Assert.False(Bans(Port).ContainsKey("0a1b2c3d4e5f60718293a4b5c6d7e8f9"))
    End Sub
End Class
