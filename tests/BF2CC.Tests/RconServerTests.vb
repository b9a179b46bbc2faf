Imports BF2CC
Imports BF2Server
Imports System.Net.NetworkInformation
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports LorlaLio.BF2.Server.RCON

''' <summary>
''' Server control, maps and settings, each from the started client against the stand-in game
''' server started here ("BF2 R-Con ONLY", not trusted).
''' </summary>
<Collection("Client")>
Public Class RconServerTests
    ''' <summary>
    ''' Two comma-separated player records. They are handed unchanged to every server this class
    ''' starts, through Login.WithStandIn and through the StandInServer built in the stop test.
    ''' </summary>
    Private Shared ReadOnly Players As String() = {
        "Sgt_Rock,1,42,35,9f3a1c2b4d5e6f708192a3b4c5d6e7f8,127.0.0.11",
        "Lt_Kim,2,17,80,0a1b2c3d4e5f60718293a4b5c6d7e8f9,127.0.0.12"}

    ' ---------------------------------------------------------------- helpers (client's domain)

    ''' <summary>A column of the stand-in's status snapshot.</summary>
    Private Shared Function Snapshot(ByVal column As String) As Object
        ' Login.StandIn opens a connection of its own, apart from the client's, so reading status
        ' does not go through the UI. The Finally disconnects even when row 0 or the column is
        ' missing, so repeated polls from WaitFor do not pile up connections.
        Dim cmd = Login.StandIn()
        Try
            Return cmd.GetServerSnapshot().Tables(0).Rows(0)(column)
        Finally
            cmd.Disconnect()
        End Try
    End Function

    ''' <summary>
    ''' Main is read from cls_Globals each time, so it follows whichever Form1 instance the globals
    ''' hold at that moment.
    ''' </summary>
    Private Shared ReadOnly Property Main As Form1
        Get
            Return cls_Globals.Forms.Form1
        End Get
    End Property

    Private Shared Sub TypeInConsole(ByVal text As String)
        ' The console is a TextBoxTool on the first toolbar of Toolbar_Actions. All control access
        ' in this class goes through UI with the owning form, never directly from the test's own
        ' code.
        UI(Main, Sub() CType(Main.Toolbar_Actions.Toolbars(0).Tools("Console"), TextBoxTool).Text = text)
    End Sub

    Private Shared Function ConsoleText() As String
        Dim s As String = Nothing
        ' The lambda assigns the captured local, and the Return reads it once UI has run the
        ' lambda.
        UI(Main, Sub() s = CType(Main.Toolbar_Actions.Toolbars(0).Tools("Console"), TextBoxTool).Text)
        Return s
    End Function

    ' ---------------------------------------------------------------- send a message to the server

    <Fact>
    Public Sub AMessageIsSaidToAllPlayersAndBlankTextIsNotSent()
        ' Each fact passes Login.WithStandIn the player records, the login step Login.ToStandIn
        ' and its own body, in that order.
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf SendMessage)
    End Sub

    Private Shared Sub SendMessage()
        ' The whitespace-only text is sent first. The later single-line assertion on the chat
        ' buffer shows that this blank text never reached the server.
        TypeInConsole("   ")
        ClickTool(Main.Toolbar_Actions, "Send Message to Server")
        TypeInConsole("Round ends in 5 minutes")
        ClickTool(Main.Toolbar_Actions, "Send Message to Server")
        ' The buffer is read twice: once to wait for anything at all, then again and split on LF,
        ' so each line is one message.
        WaitFor(Function() Login.Exec("bf2cc serverchatbuffer") <> "", 10, "the message on the server")
        Dim chat = Login.Exec("bf2cc serverchatbuffer").Split(ControlChars.Lf)
        Assert.Single(chat)
        ' Each buffer line ends with a tab followed by the text, so EndsWith checks the text
        ' without depending on whatever comes before the tab.
        Assert.EndsWith(ControlChars.Tab & "Round ends in 5 minutes", chat(0))
        ' A successful send empties the console box.
        Assert.Equal("", ConsoleText)
        WaitFor(Function() LogText.Contains("Message Sent: Round ends in 5 minutes"), 10, "the log line")
    End Sub

    ' ---------------------------------------------------------------- send a console command

    <Fact>
    Public Sub AConsoleCommandRunsFromTheButtonAndFromTheEnterKey()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf SendConsoleCommands)
    End Sub

    Private Shared Sub SendConsoleCommands()
        ' The doubled quotes are VB escaping, so the command sent is exec sv.serverName "Night
        ' Ops". Reading the value back returns the bare name without quotes.
        TypeInConsole("exec sv.serverName ""Night Ops""")
        ClickTool(Main.Toolbar_Actions, "Send Console Command")
        WaitFor(Function() Login.Exec("exec sv.serverName") = "Night Ops", 10, "the renamed server")
        Assert.Equal("", ConsoleText)

        ' Enter in the Console box runs the text as a console command too; its reply is logged.
        TypeInConsole("exec sv.timeLimit")
        ' The tool exposes no control directly. The lambda finds the hosted text box as the
        ' ToolStripControlHost whose Tag is a ToolBase sharing these SharedProps, across all
        ' strips of the form.
        Dim sp = Main.Toolbar_Actions.Tools("Console").SharedProps
        UI(Main, Sub()
                     Dim box = Strips(Main).SelectMany(Function(s) s.Items.OfType(Of ToolStripControlHost)).First(Function(h) TypeOf h.Tag Is ToolBase AndAlso CType(h.Tag, ToolBase).SharedProps Is sp).Control
                     ' OnKeyPress is protected on Control, so reflection with NonPublic and
                     ' Instance calls it directly, raising the box's KeyPress handlers as a typed
                     ' Enter would.
                     GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyPressEventArgs(ControlChars.Cr)})
                 End Sub)
        ' The log shows the command after "> " and the server's reply on the next line after CRLF.
        ' 1800 is the time limit this server reports before any change.
        WaitFor(Function() LogText.Contains("> exec sv.timeLimit" & vbCrLf & "1800"), 10, "the command's reply in the log")
        Assert.Equal("", ConsoleText)
    End Sub

    ' ---------------------------------------------------------------- pause, auto-balance

    <Fact>
    Public Sub PauseFollowsItsButtonButNotWhileTheServerStateIsShown()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf PauseAndResume)
    End Sub

    Private Shared Sub PauseAndResume()
        ClickTool(Main.Toolbar_Actions, "Pause Game")
        ' Pause toggles: the test treats Status 4 as paused after the first click and 1 as playing
        ' after the second. It reads both through Snapshot's separate connection.
        WaitFor(Function() CInt(Snapshot("Status")) = 4, 10, "the paused game")
        ClickTool(Main.Toolbar_Actions, "Pause Game")
        WaitFor(Function() CInt(Snapshot("Status")) = 1, 10, "the game playing again")
        ' While the button only shows the server's state, its change sends nothing.
        Dim button = CType(Main.Toolbar_Actions.Tools("Pause Game"), StateButtonTool)
        UI(Main, Sub()
                     ' The guard flag is raised only around the programmatic Checked change and
                     ' cleared right after, so the click handler sees it set during the change and
                     ' later real clicks are unaffected.
                     Main._boolDontFirePauseButtonClick = True
                     button.Checked = True
                     Main._boolDontFirePauseButtonClick = False
                 End Sub)
        ' The status is still 1, so checking the button while the flag was set sent no pause.
        Assert.Equal(1, CInt(Snapshot("Status")))
    End Sub

    <Fact>
    Public Sub AutoBalanceFollowsItsButtonButNotWhileTheServerStateIsShown()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf ToggleAutoBalance)
    End Sub

    Private Shared Sub ToggleAutoBalance()
        ClickTool(Main.Toolbar_Actions, "Auto Balance")
        ' The first click turns sv.autoBalanceTeam to 1 and the second back to 0, read through
        ' Login.Exec.
        WaitFor(Function() Login.Exec("exec sv.autoBalanceTeam") = "1", 10, "auto-balance on")
        ClickTool(Main.Toolbar_Actions, "Auto Balance")
        WaitFor(Function() Login.Exec("exec sv.autoBalanceTeam") = "0", 10, "auto-balance off")
        Dim button = CType(Main.Toolbar_Actions.Tools("Auto Balance"), StateButtonTool)
        UI(Main, Sub()
                     ' This uses the same guard pattern as pause, with the auto-balance flag. The
                     ' server value must stay "0" even though the button now shows checked.
                     Main._boolDontFireAutoBalanceButtonClick = True
                     button.Checked = True
                     Main._boolDontFireAutoBalanceButtonClick = False
                 End Sub)
        Assert.Equal("0", Login.Exec("exec sv.autoBalanceTeam"))
    End Sub

    ' ---------------------------------------------------------------- restart the map

    <Fact>
    Public Sub RestartingTheMapAsksFirstAndRestartsOnlyOnYes()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf RestartMap)
    End Sub

    Private Shared Sub RestartMap()
        ' Team 1's tickets are set to 50 so that any restart shows up as the count returning to
        ' 300.
        Login.Exec("exec gameLogic.setTickets 1 50")
        ClickTool(Main.Toolbar_Actions, "Restart Map")
        ' No answer is registered for this question yet, so the restart must not happen. The pause
        ' gives a wrongly sent restart time to land before the tickets are checked.
        WaitFor(Function() ShownText("Are you sure you want to Restart the Map?"), 10, "the question")
        Thread.Sleep(500)
        Assert.Equal("50", Login.Exec("exec gameLogic.getTickets 1"))
        ' Yes is registered under the lock on Driver.Shown before the second click, so the
        ' question gets Yes the next time it shows.
        SyncLock Driver.Shown
            Driver.Answers("Are you sure you want to Restart the Map?") = DialogResult.Yes
        End SyncLock
        ClickTool(Main.Toolbar_Actions, "Restart Map")
        ' A restarted round begins with 300 tickets for team 1, replacing the 50 set above.
        WaitFor(Function() Login.Exec("exec gameLogic.getTickets 1") = "300", 10, "the new round's tickets")
        Dim status As String = Nothing
        WaitFor(Function()
                    ' The status panel text is read through UI on every poll until it reports the
                    ' restart.
                    UI(Main, Sub() status = Main.StatusBar.Panels("Status").Text)
                    Return status = "Status: Map Restarted"
                End Function, 10, "the status")
    End Sub

    ' ---------------------------------------------------------------- map control

    ''' <summary>Opens the Map Control pane and waits for the rotation with its current-map icon.</summary>
    Private Shared Function MapControl() As UltraGrid
        ' Three rows match the three-map rotation. The image on row 0's MapName cell is the
        ' current-map icon, so waiting for both avoids testing a grid that is only partly filled.
        ClickTool(Main.Toolbar_Screens, "Map Control")
        Dim grid = Main.ctlMapChange.grdMaps
        WaitFor(Function()
                    Dim ok As Boolean
                    UI(Main, Sub() ok = grid.Rows.Count = 3 AndAlso grid.Rows(0).Cells("MapName").Appearance.Image IsNot Nothing)
                    Return ok
                End Function, 20, "the filled map control")
        Return grid
    End Function

    ''' <summary>Which rows carry an icon (next map or current map).</summary>
    Private Shared Function Marked(ByVal grid As UltraGrid) As String
        Dim s As String = Nothing
        ' Marked builds one character per row, "x" for a row with an icon and "-" for one without.
        ' For example, with the current map at 0 and the next map at 1 in three rows, it gives
        ' "xx-".
        UI(Main, Sub() s = String.Concat(grid.Rows.Cast(Of UltraGridRow).Select(Function(r) If(r.Cells("MapName").Appearance.Image Is Nothing, "-", "x"))))
        Return s
    End Function

    <Fact>
    Public Sub TheMapControlShowsTheRotationWithTheCurrentAndNextMap()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf ShowMapControl)
    End Sub

    Private Shared Sub ShowMapControl()
        Dim grid = MapControl()
        UI(Main, Sub()
                     ' The grid shows display names ("Camp Gibraltar"), not the server's map keys,
                     ' along with each map's game mode. The third row holds 32 players.
                     Assert.Equal({"Camp Gibraltar", "Suez Canal", "Minsk"}, grid.Rows.Cast(Of UltraGridRow).Select(Function(r) r.Cells("MapName").Text))
                     Assert.Equal({"gpm_cq", "gpm_cq", "gpm_ti"}, grid.Rows.Cast(Of UltraGridRow).Select(Function(r) r.Cells("GameMode").Text))
                     Assert.Equal("32", grid.Rows(2).Cells("MaxPlayers").Text)
                 End Sub)
        ' Current map (row 0) and next map (row 1).
        Assert.Equal("xx-", Marked(grid))
    End Sub

    ''' <summary>Points at the row (the mouse moves over it), right-clicks there and clicks the menu's tool.</summary>
    Private Shared Sub MapMenu(ByVal grid As UltraGrid, ByVal row As Integer, ByVal key As String)
        Dim menu As ContextMenuStrip = Nothing
        ' Mouse events go to the DataGridView inside the grid, because its ContextMenuStrip is the
        ' menu opened below.
        Dim dgv = grid.Controls.OfType(Of DataGridView).First
        ' The pane flies out again, as a click on its tab does, and is drawn.
        UI(Main, Sub() Main.UltraDockManager.PaneFromControl(Main.ctlMapChange).Activate())
        ' GetCellDisplayRectangle returns an empty rectangle for cells that are not displayed, so
        ' the wait needs the view visible with at least one displayed column.
        WaitFor(Function()
                    Dim shown As Boolean
                    UI(Main, Sub() shown = dgv.Visible AndAlso dgv.Columns.Cast(Of DataGridViewColumn).Any(Function(c) c.Displayed))
                    Return shown
                End Function, 10, "the map control shown")
        UI(Main, Sub()
                     ' The first displayed column is used. The row argument is the row index, and
                     ' cutOverflow True keeps the rectangle within the visible area.
                     Dim col = dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Displayed).Index
                     Dim rect = dgv.GetCellDisplayRectangle(col, row, True)
                     ' The point is the cell's centre. For example, a rectangle at (10, 40) of
                     ' size 100×20 gives (60, 50).
                     Dim pt As New Drawing.Point(rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2)
                     Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                     ' A move without buttons, then a right mouse-down at the same point, lets the
                     ' view's handlers see the pointer over the target row before the menu opens.
                     ' The menu's action then follows that row.
                     GetType(Control).GetMethod("OnMouseMove", flags).Invoke(dgv, {New MouseEventArgs(MouseButtons.None, 0, pt.X, pt.Y, 0)})
                     GetType(Control).GetMethod("OnMouseDown", flags).Invoke(dgv, {New MouseEventArgs(MouseButtons.Right, 1, pt.X, pt.Y, 0)})
                     menu = dgv.ContextMenuStrip
                     menu.Show(dgv, pt)
                 End Sub)
        ' BeginInvoke queues the pick after the current UI work, so the menu is open when its item
        ' is looked up by the ToolBase Key in its Tag. MapMenu returns before the click runs, so
        ' callers wait for its effect.
        menu.BeginInvoke(New MethodInvoker(Sub()
                                               Dim item = menu.Items.Cast(Of ToolStripItem).First(Function(i) TypeOf i.Tag Is ToolBase AndAlso CType(i.Tag, ToolBase).Key = key)
                                               menu.Close()
                                               item.PerformClick()
                                           End Sub))
    End Sub

    <Fact>
    Public Sub ChangingToTheRunningMapAsksAndAnotherMapRunsAtOnce()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf ChangeMap)
    End Sub

    Private Shared Sub ChangeMap()
        Dim grid = MapControl()
        ' Tickets at 50 reveal whether changing to the running map restarted it anyway.
        Login.Exec("exec gameLogic.setTickets 1 50")
        MapMenu(grid, 0, "ChangeMap")
        ' Row 0 is the current map, so ChangeMap there only asks. The sleep and ticket check show
        ' that nothing was sent.
        WaitFor(Function() ShownText("The Selected Map is already Running."), 10, "the question")
        Thread.Sleep(500)
        Assert.Equal("50", Login.Exec("exec gameLogic.getTickets 1"))
        Dim minsk As UltraGridRow = Nothing
        ' The old row object is kept, and the refresh is detected below by reference inequality,
        ' because the refilled grid holds new row objects.
        UI(Main, Sub() minsk = grid.Rows(2))
        MapMenu(grid, 2, "ChangeMap")
        ' maplist.currentMap reports index 2, Minsk's place in the rotation.
        WaitFor(Function() Login.Exec("exec maplist.currentMap") = "2", 10, "Minsk running")
        WaitFor(Function() LogText.Contains("Changed map to: Minsk"), 10, "the log line")
        ' No TIMEOUT line may appear in the log during the change.
        Assert.DoesNotContain("TIMEOUT", LogText)

        ' The pane refreshes its rows for the new map; a right-click at the same place acts on the new row.
        WaitFor(Function()
                    Dim row As UltraGridRow = Nothing
                    UI(Main, Sub() row = grid.Rows(2))
                    Return row IsNot minsk
                End Function, 30, "the map control refreshed")
        MapMenu(grid, 2, "NextMap")
        ' Right-clicking row 2 after the refresh sets the next level to index 2, so the menu acts
        ' on the refreshed row.
        WaitFor(Function() Login.Exec("exec admin.nextLevel") = "2", 10, "Minsk next")
    End Sub

    <Fact>
    Public Sub SettingTheNextMapMovesTheIcon()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf SetNextMap)
    End Sub

    Private Shared Sub SetNextMap()
        Dim grid = MapControl()
        MapMenu(grid, 2, "NextMap")
        WaitFor(Function() Login.Exec("exec admin.nextLevel") = "2", 10, "Minsk next")
        ' "x-x" means the current map in row 0 keeps its icon, and the next-map icon has moved
        ' from row 1 to row 2.
        WaitFor(Function() Marked(grid) = "x-x", 10, "the icon on Minsk")
        WaitFor(Function() LogText.Contains("Next Map Set to: Minsk"), 10, "the log line")
        Assert.DoesNotContain("TIMEOUT", LogText)
    End Sub

    ' ---------------------------------------------------------------- map list screen

    <Fact>
    Public Sub TheEditedMapListIsAppliedToTheServerButNotUnchangedOrEmpty()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf EditMapList)
    End Sub

    Private Shared Sub EditMapList()
        ' The map list opens as its own form. All its control access goes through UI with that
        ' form, not Main.
        ClickTool(Main.Toolbar_Screens, "Maplist")
        Dim f = WaitForForm(Of frmMapList)()
        Dim rotation = f.ctlMapList.grdMaps, all = f.ctlMapList.grdMapsAll
        WaitFor(Function()
                    Dim n As Integer
                    ' Rotation rows are counted only once the all-maps grid has rows, so both
                    ' lists are loaded before the count is compared with 3.
                    UI(f, Sub() n = If(all.Rows.Count > 0, rotation.Rows.Count, 0))
                    Return n = 3
                End Function, 20, "the map lists")

        ' Applying the untouched list only shows the no-changes message.
        Click(f.ctlMapList.btnMapsApplyChanges)
        WaitFor(Function() ShownText("No Changes have been made to the Map List."), 10, "the no-changes message")

        ' Minsk out, Fall Of Berlin in (conquest, the running game mode, for 32 players).
        UI(f, Sub()
                  ' The mode box reads gpm_cq, the running mode, so Fall Of Berlin is added as
                  ' conquest.
                  Assert.Equal("gpm_cq", CStr(f.ctlMapList.cboGPM.Value))
                  rotation.Rows(2).Selected = True
                  f.ctlMapList.btnMapsRemove.PerformClick()
                  all.Rows.Cast(Of UltraGridRow).First(Function(r) r.Cells("MapName").Text = "Fall Of Berlin").Selected = True
                  f.ctlMapList.btnMapsAdd.PerformClick()
              End Sub)
        Click(f.ctlMapList.btnMapsApplyChanges)
        ' The server lists each entry as index, quoted map key, mode and players, joined by LF.
        ' Fall Of Berlin takes Minsk's index 2 with 32 players.
        WaitFor(Function() Login.Exec("exec maplist.list") = "0: ""camp_gibraltar"" gpm_cq 32" & vbLf & "1: ""suez_canal"" gpm_cq 32" & vbLf & "2: ""fall_of_berlin"" gpm_cq 32", 10, "the new map list on the server")
        WaitFor(Function() LogText.Contains("Map List Successfully Updated!"), 10, "the log line")

        ' Cleared, the list is refused and the server keeps its maps.
        Dim before = Login.Exec("exec maplist.list")
        Click(f.ctlMapList.btnMapsClear)
        Click(f.ctlMapList.btnMapsApplyChanges)
        WaitFor(Function() ShownText("The Map List MUST contain At Least 1 Map!"), 10, "the empty-list message")
        Assert.Equal(before, Login.Exec("exec maplist.list"))
    End Sub

    Private Shared Sub Click(ByVal c As Control)
        ' The click is posted with BeginInvoke, so Click returns at once even if the handler opens
        ' a dialog, and the test then waits on the outcome. The late-bound PerformClick works for
        ' any control that has that method.
        c.BeginInvoke(New MethodInvoker(Sub() CType(c, Object).PerformClick()))
    End Sub

    ' ---------------------------------------------------------------- MapList.con, ServerSettings.con

    <Fact>
    Public Sub TheFileMenuHasTheServerWriteItsMapListAndSettings()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf WriteConFiles)
    End Sub

    Private Shared Sub WriteConFiles()
        ' The running list differs from the one last written; written, it is what loads again.
        Login.Exec("exec maplist.remove 2")
        ClickTool(Main.toolbar_Main, "MapList.con")
        WaitFor(Function() LogText.Contains("MapList.con Written to Server"), 10, "the map list written")
        Login.Exec("exec maplist.append minsk gpm_ti 32")
        Login.Exec("exec maplist.load")
        Assert.Equal("0: ""camp_gibraltar"" gpm_cq 32" & vbLf & "1: ""suez_canal"" gpm_cq 32", Login.Exec("exec maplist.list"))
        ClickTool(Main.toolbar_Main, "ServerSettings.con")
        ' Only the log line is checked for the settings file.
        WaitFor(Function() LogText.Contains("ServerSettings.con Written to Server"), 10, "the settings written")
    End Sub

    ' ---------------------------------------------------------------- game settings

    <Fact>
    Public Sub GameSettingsAreReadAndAppliedLive()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf EditGameSettings)
    End Sub

    Private Shared Sub EditGameSettings()
        ' The settings form loads the server's values asynchronously, so the name is polled until
        ' it shows the server's.
        ClickTool(Main.Toolbar_Screens, "Settings")
        Dim f = WaitForForm(Of frmServerSettings)()
        Dim c = f.ctlServerSettings
        WaitFor(Function()
                    Dim name As String = Nothing
                    UI(f, Sub() name = c.txtServerName.Text)
                    Return name = "BF2142 Stand-in Server"
                End Function, 20, "the server's settings")
        ' Quotes are taken out of the name when the box is left.
        UI(f, Sub()
                  ' ValidateChildren runs the box's validation as leaving it would, which turns
                  ' Friday "Night" Ops into Friday Night Ops.
                  c.txtServerName.Text = "Friday ""Night"" Ops"
                  ' The slider value of 25 reaches the server as 1500, that is 25 × 60.
                  c.sldTimeLimit.sValue = 25
                  f.ValidateChildren()
              End Sub)
        Click(f.btnApplyChanges)
        WaitFor(Function() Login.Exec("exec sv.serverName") = "Friday Night Ops", 10, "the new name on the server")
        Assert.Equal("1500", Login.Exec("exec sv.timeLimit"))
        WaitFor(Function() LogText.Contains("Successfully Updated Server Settings!"), 10, "the log line")

        ' A line break in the welcome message reaches the server as "|", and shows again as a break.
        UI(f, Sub()
                  ' Focus moves into the welcome box and out again, so its leave handling runs
                  ' before Apply. Text holding "|" is sent as is.
                  f.ActiveControl = c.txtWelcomeMessage
                  c.txtWelcomeMessage.Text = "line one|line two"
                  f.ActiveControl = c.txtServerName
              End Sub)
        Click(f.btnApplyChanges)
        WaitFor(Function() Login.Exec("exec sv.welcomeMessage") = "line one|line two", 10, "the welcome message on the server")
        ' The form is closed and reopened so the message is read again from the server. The "|"
        ' must come back as a CRLF line break in the box.
        UI(f, Sub() f.Close())
        ClickTool(Main.Toolbar_Screens, "Settings")
        f = WaitForForm(Of frmServerSettings)()
        c = f.ctlServerSettings
        WaitFor(Function()
                    Dim text As String = Nothing
                    UI(f, Sub() text = c.txtWelcomeMessage.Text)
                    Return text = "line one" & ControlChars.NewLine & "line two"
                End Function, 20, "the welcome message in two lines")

        ' An eighth line of the welcome message is refused.
        UI(f, Sub()
                  ' Seven pipe-separated parts already make seven lines, so an Enter keypress,
                  ' raised through protected OnKeyPress, would begin an eighth and is refused.
                  c.txtWelcomeMessage.Text = "1|2|3|4|5|6|7"
                  Dim e As New KeyPressEventArgs(ControlChars.Cr)
                  GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c.txtWelcomeMessage, {e})
              End Sub)
        WaitFor(Function() ShownText("The Welcome Message is Limited to 7 lines."), 10, "the message")
    End Sub

    ' ---------------------------------------------------------------- VOIP settings

    <Fact>
    Public Sub VoipSettingsAreReadAndApplied()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf EditVoip)
    End Sub

    Private Shared Sub EditVoip()
        ClickTool(Main.Toolbar_Screens, "VOIP")
        Dim f = WaitForForm(Of frmVOIPSettings)()
        Dim c = f.ctlVOIPSettings
        WaitFor(Function()
                    Dim port As String = Nothing
                    UI(f, Sub() port = c.txtClientPort.Text)
                    ' 55123 is the client port this server reports, so seeing it means the form
                    ' has loaded.
                    Return port = "55123"
                End Function, 20, "the server's VOIP settings")
        UI(f, Sub()
                  ' Quality starts at 3 and the remote IP box is disabled. Checking the
                  ' external-server box enables it within the same UI call.
                  Assert.Equal(3, c.sldVOIPQuality.sValue)
                  ' The remote server's fields are open only for an external server.
                  Assert.False(c.txtRemoteIP.Enabled)
                  c.chkVOIPExternalServer.Checked = True
                  Assert.True(c.txtRemoteIP.Enabled)
                  c.txtRemoteIP.Text = "127.0.0.5"
                  c.sldVOIPQuality.sValue = 5
                  f.ValidateChildren()
              End Sub)
        Click(f.btnApplyChanges)
        WaitFor(Function() Login.Exec("exec sv.voipQuality") = "5", 10, "the new quality on the server")
        ' After Apply, the checkbox shows up on the server as voipServerRemote 1, along with the
        ' typed address.
        Assert.Equal("1", Login.Exec("exec sv.voipServerRemote"))
        Assert.Equal("127.0.0.5", Login.Exec("exec sv.voipServerRemoteIP"))
    End Sub

    ' ---------------------------------------------------------------- import a .con file

    <Fact>
    Public Sub ImportingAConFileFillsTheMapListOrTheSettingsScreen()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf ImportConFiles)
    End Sub

    Private Shared Sub ImportConFiles()
        ' A GUID in "N" format makes the temp folder name unique for each run, so leftover files
        ' from other runs cannot interfere.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "contests" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Dim maps As String = Path.Combine(dir, "maplist.con"), settings As String = Path.Combine(dir, "serversettings.con")
        ' The file starts with a blank line and uses the mapList spelling. Its order and player
        ' counts differ from the running rotation, so the screen can only match if it came from
        ' the file.
        File.WriteAllText(maps, vbCrLf & "mapList.append fall_of_berlin gpm_ti 64" & vbCrLf & "mapList.append minsk gpm_cq 16" & vbCrLf & "mapList.append suez_canal gpm_cq 32" & vbCrLf)
        File.WriteAllText(settings, "sv.serverName ""Imported Server""" & vbCrLf & "sv.timeLimit 900" & vbCrLf)

        ' A cancelled dialog imports nothing.
        ClickTool(Main.toolbar_Main, "Import .con File")
        ' Answering the file dialog with Nothing cancels it. After a pause, no map list form may
        ' be open.
        AnswerFileDialog(Nothing)
        Thread.Sleep(500)
        Assert.Empty(Main.MdiChildren.OfType(Of frmMapList))

        ' A map list goes into the map list screen, to be applied there.
        ClickTool(Main.toolbar_Main, "Import .con File")
        AnswerFileDialog(maps)
        Dim m = WaitForForm(Of frmMapList)()
        WaitFor(Function()
                    Dim names As String = Nothing
                    ' Each row is rendered as "name mode players" and the rows are joined by
                    ' commas, in grid order, which must match the file's order.
                    UI(m, Sub() names = String.Join(",", m.ctlMapList.grdMaps.Rows.Cast(Of UltraGridRow).Select(Function(r) r.Cells("MapName").Text & " " & r.Cells("GameMode").Text & " " & r.Cells("MaxPlayers").Text)))
                    Return names = "Fall Of Berlin gpm_ti 64,Minsk gpm_cq 16,Suez Canal gpm_cq 32"
                End Function, 20, "the imported map list")
        ' Applied whole, in file order.
        Click(m.ctlMapList.btnMapsApplyChanges)
        ' Applying sends the three imported entries whole, at indexes 0 to 2 in file order.
        WaitFor(Function() Login.Exec("exec maplist.list") = "0: ""fall_of_berlin"" gpm_ti 64" & vbLf & "1: ""minsk"" gpm_cq 16" & vbLf & "2: ""suez_canal"" gpm_cq 32", 10, "the imported map list on the server")

        ' Settings go into the settings screen, not yet to the server.
        ClickTool(Main.toolbar_Main, "Import .con File")
        AnswerFileDialog(settings)
        Dim s = WaitForForm(Of frmServerSettings)()
        WaitFor(Function()
                    Dim name As String = Nothing
                    UI(s, Sub() name = s.ctlServerSettings.txtServerName.Text)
                    Return name = "Imported Server"
                End Function, 20, "the imported settings")
        ' Importing settings only fills the form, so the server keeps its original name until
        ' Apply.
        Assert.Equal("BF2142 Stand-in Server", Login.Exec("exec sv.serverName"))
        Directory.Delete(dir, True)
    End Sub

    ' ---------------------------------------------------------------- disconnect

    <Fact>
    Public Sub DisconnectClosesTheLinkToTheServer()
        Login.WithStandIn(Players, False, AddressOf Login.ToStandIn, AddressOf Disconnect)
    End Sub

    Private Shared Sub Disconnect()
        ' The server's port is read from the AppDomain data, where the host stores it with
        ' SetData.
        Dim port = CInt(AppDomain.CurrentDomain.GetData("port"))
        ' The count covers established TCP connections whose local port is the server's, meaning
        ' the server's end of each client connection on this machine. One connection means only
        ' the client's link is open.
        Dim links = Function() IPGlobalProperties.GetIPGlobalProperties().GetActiveTcpConnections().Count(Function(t) t.LocalEndPoint.Port = port AndAlso t.State = TcpState.Established)
        Assert.Equal(1, links())
        ' The Servers screen returns to the login form, which must close the client's connection
        ' within 10 seconds.
        ClickTool(Main.Toolbar_Screens, "Servers")
        WaitForForm(Of frmLogin)()
        WaitFor(Function() links() = 0, 10, "the link to the server closed")
    End Sub

    ' ---------------------------------------------------------------- stop the server

    <Fact>
    Public Sub StoppingTheServerSendsQuitOnlyAfterYes()
        ' The server and host are built here rather than through WithStandIn, so the test can
        ' check server.Stopped between the declined and confirmed steps.
        Using server As New StandInServer(0, Login.Password, False, Players)
            server.Start()
            Using host As New ClientHost
                host.SetData("port", server.Port)
                host.Run(AddressOf Login.ToStandIn)
                ' WaitOne(0) checks without waiting that the server has not stopped after the
                ' declined warning.
                host.Run(AddressOf StopDeclined)
                Assert.False(server.Stopped.WaitOne(0))
                host.Run(AddressOf StopConfirmed)
                ' Once Yes is registered, the quit must stop the server within 10 seconds.
                Assert.True(server.Stopped.WaitOne(10000))
            End Using
        End Using
    End Sub

    Private Shared Sub StopDeclined()
        ClickTool(Main.Toolbar_Actions, "Stop BF2 Server")
        WaitFor(Function() ShownText("You are about to issue a ""Quit"" Command"), 10, "the warning")
        ' The pause gives a wrongly sent Quit time to reach the server before the caller checks
        ' Stopped.
        Thread.Sleep(500)
    End Sub

    Private Shared Sub StopConfirmed()
        ' Yes is registered under the Driver.Shown lock before the click, so the repeated warning
        ' is answered Yes.
        SyncLock Driver.Shown
            Driver.Answers("You are about to issue a ""Quit"" Command") = DialogResult.Yes
        End SyncLock
        ClickTool(Main.Toolbar_Actions, "Stop BF2 Server")
    End Sub
End Class
