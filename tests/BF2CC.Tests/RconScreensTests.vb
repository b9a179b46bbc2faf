Imports BF2CC
Imports BF2Server
Imports Infragistics.Win.UltraWinToolbars
Imports LorlaLio.BF2.Server.RCON
Imports Local = LorlaLio.BF2.Server.Local

''' <summary>
''' The R-Con screens: ban list, reserved slots, chat, the log window, the client options,
''' disconnect and quit, each from the started client against the stand-in game server started here.
''' </summary>
<Collection("Client")>
Public Class RconScreensTests
    ''' <summary>
    ''' Each player line has the name first, the key hash fifth and the address sixth, as the ban
    ''' assertions read them back; ban calls that pass 0 reach Sgt_Rock and calls that pass 1 reach
    ''' Lt_Kim, as the logged ban lines show.
    ''' </summary>
    Private Shared ReadOnly Players As String() = {
        "Sgt_Rock,1,42,35,9f3a1c2b4d5e6f708192a3b4c5d6e7f8,127.0.0.11",
        "Lt_Kim,2,17,80,0a1b2c3d4e5f60718293a4b5c6d7e8f9,127.0.0.12",
        "Pvt_Lee,1,5,60,1b2c3d4e5f60718293a4b5c6d7e8f90a,127.0.0.13"}

    ' ---------------------------------------------------------------- helpers (client's domain)

    Private Shared Function Bans() As DataTable
        ' Reads the bans from the server through its own Player object on the logged-in
        ' connection, not from the client's grid, so assertions check what the server holds; the
        ' first table carries the columns used below (cdkeyhash, nick, method, period, by,
        ' reason).
        Return New Local.Player(Login.StandIn().Connection).GetBanListXMLFile("").Tables(0)
    End Function

    ''' <summary>
    ''' Counts every recorded message-box text that contains part, over the whole run; it locks the
    ''' same list that the answer setup below locks, so a read never overlaps a write to it.
    ''' </summary>
    Private Shared Function Shown(ByVal part As String) As Integer
        SyncLock Driver.Shown
            Return Driver.Shown.Where(Function(s) s.Contains(part)).Count
        End SyncLock
    End Function

    ''' <summary>Waits until a message box with that text has been shown (and answered) n times.</summary>
    Private Shared Sub WaitShown(ByVal part As String, Optional ByVal n As Integer = 1)
        ' The count only grows, so waiting for a second box with the same text needs n = 2, as the
        ' ban-list steps pass.
        WaitFor(Function() Shown(part) >= n, 30, "the message " & part)
    End Sub

    ''' <summary>
    ''' Queued with BeginInvoke rather than run through UI, because the click may open a modal
    ''' dialog or message box that would block the caller; the late-bound PerformClick lets one
    ''' helper press both WinForms and Ultra buttons.
    ''' </summary>
    Private Shared Sub Click(ByVal c As Control)
        c.BeginInvoke(New MethodInvoker(Sub() CType(c, Object).PerformClick()))
    End Sub

    Private Shared Sub WaitLog(ByVal part As String)
        ' Polls the client's log text for up to 30 seconds and fails with that description if the
        ' line never appears.
        WaitFor(Function() LogText.Contains(part), 30, "the log line " & part)
    End Sub

    ' ---------------------------------------------------------------- window manager's part

    Private Declare Function XOpenDisplay Lib "libX11" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XCloseDisplay Lib "libX11" (ByVal display As IntPtr) As Integer
    Private Declare Function XInternAtom Lib "libX11" (ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    ''' <summary>
    ''' The children array that XQueryTree returns is allocated by Xlib and must be released with
    ''' XFree, which the loop below does on each step.
    ''' </summary>
    Private Declare Function XQueryTree Lib "libX11" (ByVal display As IntPtr, ByVal w As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    Private Declare Function XFree Lib "libX11" (ByVal data As IntPtr) As Integer
    ''' <summary>
    ''' With format 32, Xlib takes each item as a C long, which matches IntPtr on 64-bit Linux;
    ''' count is the number of items, so 0 writes an empty list.
    ''' </summary>
    Private Declare Function XChangeProperty Lib "libX11" (ByVal display As IntPtr, ByVal w As IntPtr, ByVal prop As IntPtr, ByVal type As IntPtr, ByVal format As Integer, ByVal mode As Integer, ByVal data As IntPtr(), ByVal count As Integer) As Integer
    Private Declare Function XFlush Lib "libX11" (ByVal display As IntPtr) As Integer

    ''' <summary>
    ''' Marks the window minimized (or not) as a window manager does, through the top-level X
    ''' window's _NET_WM_STATE; Xvfb runs without one, so nothing else would.
    ''' </summary>
    Private Shared Sub SetMinimized(ByVal form As Form, ByVal minimized As Boolean)
        Dim handle As IntPtr
        ' The handle is read on the UI thread because WinForms rejects access to a control's
        ' handle from other threads.
        UI(form, Sub() handle = form.Handle)
        ' A separate display connection is opened (IntPtr.Zero means the DISPLAY environment
        ' variable), so these requests do not interleave with the toolkit's own connection.
        Dim d = XOpenDisplay(IntPtr.Zero)
        Try
            Dim root, parent, children As IntPtr, count As Integer
            ' Walks up from the form's window until the parent is the root; the window reached is
            ' the top-level one, which carries _NET_WM_STATE.
            Do
                XQueryTree(d, handle, root, parent, children, count)
                ' Only the parent is needed at each step, so the child list is freed at once.
                If children <> IntPtr.Zero Then XFree(children)
                If parent = root Then Exit Do
                handle = parent
            Loop
            ' Passing False makes the server create either atom if it does not exist yet, so both
            ' lookups return a usable atom.
            Dim state = XInternAtom(d, "_NET_WM_STATE", False)
            Dim hidden = XInternAtom(d, "_NET_WM_STATE_HIDDEN", False)
            ' Type 4 is XA_ATOM and mode 0 replaces the property: minimizing writes the single
            ' HIDDEN atom, and restoring writes an empty list, which the toolkit then reads as not
            ' minimized.
            XChangeProperty(d, handle, state, New IntPtr(4), 32, 0, {hidden}, If(minimized, 1, 0))
            ' Flushes the buffered request so it reaches the server before the display is closed.
            XFlush(d)
        Finally
            ' Closing in Finally releases the connection even when an X call throws.
            XCloseDisplay(d)
        End Try
    End Sub

    ' ---------------------------------------------------------------- hidden test buttons

    <Fact>
    Public Sub TheHiddenTestButtonsListTheBansAndReportPunkBusterMissingOverRcon()
        Login.WithStandIn(Players, False, AddressOf HiddenButtons)
    End Sub

    Private Shared Sub HiddenButtons()
        Dim p As New Local.Player(Login.StandIn().Connection)
        ' The bans are placed on the server before login, so the client's first fetch already
        ' holds one key ban and one address ban.
        p.BanPlayerByKey("", 0, "perm", "cheating")
        p.BanPlayerByID("", 1, "perm", "abuse")
        Login.ToStandIn()
        Dim main = cls_Globals.Forms.Form1
        ' OnClick is called through reflection because both buttons are invisible, and
        ' PerformClick raises no click on a control that cannot be selected.
        Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        UI(main, Sub()
                     Assert.False(main.Button2.Visible)
                     Assert.False(main.Button4.Visible)
                     ' Invoked inside UI so the handler runs on the form's thread, as it would
                     ' from a real click.
                     onClick.Invoke(main.Button2, {EventArgs.Empty})
                 End Sub)
        ' Button2 writes one log line per ban: the key ban shows Sgt_Rock's hash and the address
        ' ban shows Lt_Kim's address.
        WaitLog("Banned Key: 9f3a1c2b4d5e6f708192a3b4c5d6e7f8")
        WaitLog("Banned Address: 127.0.0.12")
        ' PunkBuster is a daemon service; over R-Con the call fails and is logged as an error.
        UI(main, Sub() onClick.Invoke(main.Button4, {EventArgs.Empty}))
        ' The failure is logged with the handler's full name, and the assertions that follow show
        ' both buttons still hidden after running.
        WaitLog("ERROR in 2142CC.Form1.Button4_Click")
        UI(main, Sub() Assert.False(main.Button2.Visible OrElse main.Button4.Visible))
    End Sub

    ' ---------------------------------------------------------------- ban list

    <Fact>
    Public Sub TheBanListIsShownUnbannedAddedEditedAndCleared()
        Login.WithStandIn(Players, False, AddressOf BanList)
    End Sub

    Private Shared Sub BanList()
        Dim p As New Local.Player(Login.StandIn().Connection)
        p.BanPlayerByKey("", 0, "perm", "cheating")
        p.BanPlayerByID("", 1, "perm", "abuse")
        Login.ToStandIn()
        Dim main = cls_Globals.Forms.Form1

        ' view
        ClickTool(main.Toolbar_Screens, "Banlist")
        Dim f = WaitForForm(Of frmBanlist)()
        ' The label is filled after the grid loads from the server, so it is polled rather than
        ' asserted once.
        WaitFor(Function() f.lblBans.Text = "Bans: 2", 10, "the ban count")
        UI(f, Sub()
                  Assert.Equal(2, f.grdBanlist.Rows.Count)
                  ' Row 0 is the key ban; its "perm" period is shown as "never".
                  Assert.Equal("never", CStr(f.grdBanlist.Rows(0).Cells("period").Value))
                  Assert.Equal("Sgt_Rock", CStr(f.grdBanlist.Rows(0).Cells("nick").Value))
              End Sub)

        ' edit: no row selected, then the key ban's reason changed
        Click(f.btnEditBan)
        WaitShown("You must select a Row to Edit.")
        ' Selects the key ban, so the edit window opens titled "Edit Ban" with that row's hash
        ' filled in.
        UI(f, Sub() f.grdBanlist.Rows(0).Selected = True)
        Click(f.btnEditBan)
        Dim edit = WaitForForm(Of frmAddBan)()
        UI(edit, Sub()
                     Assert.Equal("Edit Ban", edit.Text)
                     Assert.Equal("9f3a1c2b4d5e6f708192a3b4c5d6e7f8", edit.txtHash.Text)
                     edit.txtReason.Text = "aimbot"
                 End Sub)
        ' UltraButton1 saves; the result is then checked on the server, not in the window.
        Click(edit.UltraButton1)
        WaitShown("Ban Successfully Updated.")
        WaitFor(Function() Not edit.Visible, 10, "the edit window to close")
        Assert.Equal("aimbot", CStr(Bans.Select("cdkeyhash = '9f3a1c2b4d5e6f708192a3b4c5d6e7f8'")(0)("reason")))

        ' add: a short hash is refused, a full one added, the same one again refused
        Click(f.btnAddBan)
        Dim add = WaitForForm(Of frmAddBan)()
        UI(add, Sub()
                    ' A three-character hash fails the 32-character rule before anything is sent
                    ' to the server.
                    add.txtHash.Text = "abc"
                    add.txtUsername.Text = "Cheater"
                    add.txtReason.Text = "wallhack"
                End Sub)
        Click(add.UltraButton1)
        WaitShown("You must enter a 32 Character CD-Key Hash!")
        UI(add, Sub()
                    add.txtHash.Text = "ffffeeeeddddccccbbbbaaaa99998888"
                    ' The ban time is entered in minutes and stored in seconds: 60 minutes × 60 =
                    ' 3600, the period asserted below.
                    add.cboBanTime.Text = "60"
                End Sub)
        Click(add.UltraButton1)
        ' This is the second success box of the run (the edit made the first), hence n = 2.
        WaitShown("Ban Successfully Updated.", 2)
        ' The box is seen before it closes; the form is cleared after it
        WaitFor(Function() add.txtHash.Text = "", 10, "the add form to clear")
        Dim added = Bans.Select("cdkeyhash = 'ffffeeeeddddccccbbbbaaaa99998888'")
        Assert.Single(added)
        Assert.Equal("Cheater", CStr(added(0)("nick")))
        Assert.Equal("3600", CStr(added(0)("period")))
        Assert.Equal("admin", CStr(added(0)("by")))
        UI(add, Sub()
                    add.txtHash.Text = "ffffeeeeddddccccbbbbaaaa99998888"
                    add.txtReason.Text = "again"
                End Sub)
        ' The same hash again is refused by the server and shown as an error, while the add window
        ' stays open until Cancel.
        Click(add.UltraButton1)
        WaitShown("ERROR: Unable to Add a Ban!")
        Click(add.cmdCancel)
        WaitFor(Function() Not add.Visible, 10, "the add window to close")

        ' The list shows the new ban once refreshed
        Click(f.btnBanlistRefresh)
        WaitFor(Function() f.lblBans.Text = "Bans: 3", 10, "the refreshed count")

        ' unban the selected address ban
        UI(f, Sub()
                  For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In f.grdBanlist.Rows
                      ' Assigning to every row selects the address ban and deselects all others,
                      ' so only that row is removed.
                      r.Selected = CStr(r.Cells("method").Value) = "Address"
                  Next
              End Sub)
        Click(f.btnBanlistRemovePlayer)
        ' The row is hidden, not deleted, yet the label falls from 3 to 2, so the label counts
        ' only visible rows.
        WaitFor(Function() f.lblBans.Text = "Bans: 2", 10, "the count after the unban")
        ' For an address ban, the log line puts the address in the Hash position.
        WaitLog("Unbanned: ""Lt_Kim"" Hash: 127.0.0.12")
        Assert.Equal(0, Bans.Select("method = 'Address'").Length)
        UI(f, Sub() Assert.True(f.grdBanlist.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(r) CStr(r.Cells("method").Value) = "Address").Hidden))
        ' A ban already gone from the server is reported and stays listed
        Call New Local.Player(Login.StandIn().Connection).UnBanPlayer("", "ffffeeeeddddccccbbbbaaaa99998888")
        UI(f, Sub()
                  For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In f.grdBanlist.Rows
                      r.Selected = CStr(r.Cells("cdkeyhash").Value) = "ffffeeeeddddccccbbbbaaaa99998888"
                  Next
              End Sub)
        Click(f.btnBanlistRemovePlayer)
        WaitLog("Error Trying to Remove Ban for Player:  Hash: ffffeeeeddddccccbbbbaaaa99998888")
        UI(f, Sub()
                  ' After the failed removal the count stays at 2 and the row stays visible, so a
                  ' failure leaves the grid as it was.
                  Assert.Equal("Bans: 2", f.lblBans.Text)
                  Assert.False(f.grdBanlist.Selected.Rows(0).Hidden)
              End Sub)

        ' clear: Cancel keeps the list, Yes clears it
        Click(f.btnBanlistClear)
        WaitShown("Are you sure you want to Clear the Ban List?")
        ' Cancel left the server with one ban: of the three, the address ban was removed by the
        ' client and the added ban was removed directly, leaving Sgt_Rock's key ban.
        Assert.Equal(1, Bans.Rows.Count)
        SyncLock Driver.Shown
            ' Answers are matched by text fragment; this one makes the next box containing it
            ' return Yes, so the second Clear goes through.
            Driver.Answers("Clear the Ban List") = DialogResult.Yes
        End SyncLock
        Click(f.btnBanlistClear)
        WaitShown("Are you sure you want to Clear the Ban List?", 2)
        WaitFor(Function() f.lblBans.Text = "Bans: 0", 10, "the cleared count")
        Assert.Equal(0, Bans.Rows.Count)

        ' An edit of a two-hour ban made an hour ago keeps its full length
        Dim timed As New DataSet
        Dim t = timed.Tables.Add("ban")
        For Each c In {"datetime", "nick", "method", "period", "address", "cdkeyhash", "profileid", "by", "reason"}
            t.Columns.Add(c)
        Next
        ' The ban is given an en-US timestamp one hour in the past and a 7200-second period,
        ' written straight to the server as a one-table dataset.
        t.Rows.Add(Date.UtcNow.AddHours(-1).ToString("ddd MMM dd HH:mm:ss yyyy", Globalization.CultureInfo.GetCultureInfo("en-US")), "Timed", "Key", "7200", "127.0.0.40", New String("e"c, 32), "5", "admin", "spam")
        p.SaveBanListXMLFile("", timed)
        Click(f.btnBanlistRefresh)
        WaitFor(Function() f.lblBans.Text = "Bans: 1", 10, "the timed ban")
        UI(f, Sub() f.grdBanlist.Rows(0).Selected = True)
        Click(f.btnEditBan)
        edit = WaitForForm(Of frmAddBan)()
        ' 7200 seconds shows as 120 minutes, the full length, not the 60 minutes left.
        UI(edit, Sub() Assert.Equal("120", edit.cboBanTime.Text))
        Click(edit.UltraButton1)
        WaitShown("Ban Successfully Updated.", 3)
        WaitFor(Function() Not edit.Visible, 10, "the edit window to close")
        ' Saving without changes keeps the stored period at 7200 and does not shorten it to the
        ' time remaining.
        Assert.Equal("7200", CStr(Bans.Rows(0)("period")))
    End Sub
    ' ---------------------------------------------------------------- reserved slots

    <Fact>
    Public Sub ReservedSlotsAreShownAddedDeletedExportedClearedAndImported()
        Login.WithStandIn(Players, False, AddressOf Slots)
    End Sub

    Private Shared Function SlotNames() As String()
        ' Drops blank entries from the server's list, so comparisons cover only real names.
        Return New Local.ReservedSlots(Login.StandIn().Connection).GetNames("").Where(Function(n) n <> "").ToArray
    End Function

    Private Shared Function ListNames(ByVal f As frmSlots) As String()
        Dim names As String() = Nothing
        ' The list box is read on its own thread; the copy is returned after UI has run.
        UI(f, Sub() names = f.lstNames.Items.Cast(Of String).ToArray)
        Return names
    End Function

    Private Shared Sub Slots()
        Dim slots As New Local.ReservedSlots(Login.StandIn().Connection)
        slots.AddName("", "Alpha")
        slots.AddName("", "Bravo")
        Login.ToStandIn()
        ClickTool(cls_Globals.Forms.Form1.Toolbar_Screens, "Slots")
        Dim f = WaitForForm(Of frmSlots)()
        ' The names arrive after the form loads, so the count is polled before the contents are
        ' compared.
        WaitFor(Function() ListNames(f).Length = 2, 10, "the reserved names")
        Assert.Equal({"Alpha", "Bravo"}, ListNames(f))

        ' Add: a blank name is ignored
        UI(f, Sub()
                  f.txtName.Text = "   "
                  ' PerformClick runs synchronously here, so both the blank and the real name have
                  ' been handled when UI returns; "   " leaves the list unchanged.
                  f.btnAddName.PerformClick()
                  f.txtName.Text = "Charlie"
                  f.btnAddName.PerformClick()
              End Sub)
        Assert.Equal({"Alpha", "Bravo", "Charlie"}, ListNames(f))
        ' Each add reaches the server at once, so the server's list matches the window's with no
        ' refresh.
        Assert.Equal({"Alpha", "Bravo", "Charlie"}, SlotNames)

        ' Delete the selected names
        UI(f, Sub()
                  ' Index 0 is Alpha, the only name deleted.
                  f.lstNames.SetSelected(0, True)
                  f.btnDeleteNames.PerformClick()
              End Sub)
        Assert.Equal({"Bravo", "Charlie"}, ListNames(f))
        Assert.Equal({"Bravo", "Charlie"}, SlotNames)

        ' Export to a text file
        Dim file As String = Path.Combine(Path.GetTempPath(), "slots" & Guid.NewGuid.ToString("N") & ".txt")
        Try
            ' Export opens a modal save dialog, so the click is queued and AnswerFileDialog fills
            ' in and confirms the path.
            Click(f.btnExport)
            AnswerFileDialog(file)
            WaitShown("Successfully Exported!")
            ' The file holds one name per line, in list order.
            Assert.Equal({"Bravo", "Charlie"}, IO.File.ReadAllLines(file))

            ' Clear, then import the file again
            UI(f, Sub() f.btnClearList.PerformClick())
            Assert.Empty(ListNames(f))
            Assert.Empty(SlotNames)
            Click(f.btnImport)
            AnswerFileDialog(file)
            ' Import finishes after the dialog closes, so the list is polled before the server is
            ' checked.
            WaitFor(Function() ListNames(f).Length = 2, 10, "the imported names")
            Assert.Equal({"Bravo", "Charlie"}, SlotNames)
        Finally
            IO.File.Delete(file)
        End Try

        ' Refresh shows a name added elsewhere
        slots.AddName("", "Delta")
        UI(f, Sub() f.btnRefresh.PerformClick())
        Assert.Equal({"Bravo", "Charlie", "Delta"}, ListNames(f))

        ' Clear fails once the link to the server is gone: the names stay and the error is logged
        Login.Exec("exec quit")
        ' The server is treated as stopped once a fresh R-Con connect to the same port fails
        ' within 1000 ms.
        WaitFor(Function() Not New LorlaLio.BF2.Server.RCON.Command().Connect("127.0.0.1", CInt(AppDomain.CurrentDomain.GetData("port")), Login.Password, 1000), 10, "the server stopped")
        UI(f, Sub() f.btnClearList.PerformClick())
        Assert.Equal({"Bravo", "Charlie", "Delta"}, ListNames(f))
        ' The handler catches the failure and logs it under its full name, and the names in the
        ' list stay as they were.
        WaitLog("ERROR in 2142CC.frmSlots.btnClearList_Click")
    End Sub

    ' ---------------------------------------------------------------- chat

    <Fact>
    Public Sub TheChatWindowShowsTheServersChatHistoryAndNewLines()
        Login.WithStandIn(Players, False, AddressOf Chat)
    End Sub

    Private Shared Function ChatText(ByVal f As frmChat) As String
        Dim s As String = Nothing
        ' The chat control's text box is read on its own thread.
        UI(f, Sub() s = f.ctlLog.txtLog.Text)
        Return s
    End Function

    Private Shared Sub Chat()
        Login.ToStandIn()
        ' Said before the chat window opens, so the window can only get it from the server's
        ' history.
        Call New Local.Game(Login.StandIn().Connection).Say("", "Hello before")
        ClickTool(cls_Globals.Forms.Form1.Toolbar_Screens, "Chat")
        Dim f = WaitForForm(Of frmChat)()
        ' The history is marked as the server's buffer.
        WaitFor(Function() ChatText(f).Contains("[Buffer] Hello before"), 10, "the chat history")
        Dim con = Login.StandIn().Connection
        Call New Local.Game(con).Say("", "Hello after")
        Call New Local.Chat(con).SendAdminChat("", "Bob", "hi all")
        WaitFor(Function() ChatText(f).Contains("Hello after") AndAlso ChatText(f).Contains("hi all"), 15, "the new chat lines")
        Dim text = ChatText(f)
        ' Lines said after the window opened come in as live chat, without the history marker.
        Assert.DoesNotContain("[Buffer] Hello after", text)
        ' Split yields one more part than there are matches (one match gives 2 parts), so this
        ' shows the history line was added only once.
        Assert.Equal(1, Split(text, "Hello before").Length - 1)
    End Sub

    ' ---------------------------------------------------------------- log window

    <Fact>
    Public Sub TheLogWindowShowsTheLogFilteredByTypeAndCountsErrors()
        Login.WithStandIn(Players, False, AddressOf LogWindow)
    End Sub

    Private Shared Function ErrorsPanel() As String
        Dim s As String = Nothing
        ' The status bar panel is read on the main form's thread.
        UI(cls_Globals.Forms.Form1, Sub() s = cls_Globals.Forms.Form1.StatusBar.Panels("Errors").Text)
        Return s
    End Function

    Private Shared Sub LogWindow()
        Login.ToStandIn()
        Dim main = cls_Globals.Forms.Form1
        ClickTool(main.Toolbar_Screens, "Log")
        Dim f = WaitForForm(Of frmLog)()
        Dim log = cls_Globals._ctlLog
        UI(f, Sub()
                  ' The shared log control is hosted by the log form, and in R-Con mode its grid
                  ' and Scroll tool are left out.
                  Assert.Same(f, log.ParentForm)
                  ' R-Con only: just the text log.
                  Assert.False(log.Controls.Contains(log.grdLog))
                  Assert.False(log.UltraToolbarsManager1.Tools("Scroll").SharedProps.Visible)
              End Sub)

        ' Admin messages are hidden while their filter is off
        ClickTool(log.UltraToolbarsManager1, "A")
        ' "A" clears the admin bit (8): the mask goes from 2 + 4 + 8 + 16 = 30 to 22, and Log
        ' returns False for a line of a type whose bit is off.
        WaitFor(Function() log._LogBit = 2 + 4 + 16, 10, "the filter bits")
        Assert.False(log.Log("First admin line", LogType.Admin_Messages))
        ClickTool(log.UltraToolbarsManager1, "A")
        ' A second press sets bit 8 again, back to 30.
        WaitFor(Function() log._LogBit = 2 + 4 + 8 + 16, 10, "the filter bits")
        log.Log("Second admin line", LogType.Admin_Messages)
        ' Written, coloured and kept scrolled to the bottom
        Assert.True(log.Log("Third admin line", LogType.Admin_Messages))
        Assert.Contains("Second admin line", LogText)
        Assert.Contains("Third admin line", LogText)
        Assert.DoesNotContain("First admin line", LogText)

        ' A console line is not dropped by the last filter button read (Debug, now off). The
        ' first entry of an empty log and each later one are coloured to their last character.
        ClickTool(log.UltraToolbarsManager1, "D")
        ' "D" clears bit 4, giving 2 + 8 + 16 = 26; the console line is still written, and Log
        ' returns True.
        WaitFor(Function() log._LogBit = 2 + 8 + 16, 10, "the filter bits")
        UI(f, Sub() log.txtLog.Clear())
        Assert.True(log.Log("> status", LogType.Console))
        Assert.True(log.Log("Auto admin line", LogType.Auto_Admin))
        UI(f, Sub()
                  ' Selects only the last character, so the colour checked is the one on the end
                  ' of the Auto_Admin line.
                  log.txtLog.Select(log.txtLog.TextLength - 1, 1)
                  Assert.Equal(Drawing.Color.Blue.ToArgb, log.txtLog.SelectionColor.ToArgb)
              End Sub)

        ' Errors are counted on the status bar until reset
        ClickTool(log.UltraToolbarsManager1, "Reset Error Count")
        WaitFor(Function() ErrorsPanel() = "Errors: 0", 10, "the reset error count")
        ' An App_Errors entry logged through cls_Globals adds one to the status bar count.
        cls_Globals.Log("Some error", LogType.App_Errors)
        WaitFor(Function() ErrorsPanel() = "Errors: 1", 10, "the error count")
        ClickTool(log.UltraToolbarsManager1, "Reset Error Count")
        WaitFor(Function() ErrorsPanel() = "Errors: 0", 10, "the reset error count")
    End Sub
    ' ---------------------------------------------------------------- client options

    Private Shared Function OpenOptions(ByVal key As String) As frmOptions
        ' Each options tool opens the same options form on its own tab, as the SelectedTab
        ' assertions show.
        ClickTool(cls_Globals.Forms.Form1.toolbar_Main, key)
        Return WaitForForm(Of frmOptions)()
    End Function

    Private Shared Sub SaveOptions(ByVal f As frmOptions)
        Click(f.btnSave)
        ' Save closes the window, so its disappearance shows the save handler has finished.
        WaitFor(Function() Not f.Visible, 10, "the options to close")
    End Sub

    ''' <summary>A setting as saved in BF2CC_Config.xml.</summary>
    Private Shared Function Saved(ByVal name As String) As String
        Dim doc As New Xml.XmlDocument
        ' The file is read again on each call, so the values returned are those the last Save
        ' wrote.
        doc.Load(Path.Combine(Application.StartupPath, "BF2CC_Config.xml"))
        ' The name is a path below settings (for example "GUI_Options/EnableMDITabs"); a node that
        ' is not found makes InnerText throw.
        Return doc.SelectSingleNode("BF2CCconfig/settings/" & name).InnerText
    End Function

    <Fact>
    Public Sub GeneralOptionsAreSavedAndMinimizeToTrayHidesTheWindowUntilTheTrayOpensIt()
        ' An own server and host are used instead of WithStandIn because the program has to end
        ' through the tray's Exit; the port to use is read back from server.Port.
        Using server As New StandInServer(0, Login.Password, False, Players)
            server.Start()
            Using host As New ClientHost
                host.SetData("port", server.Port)
                host.Run(AddressOf GeneralOptionsAndTray)
                ' The tray's Exit quits the program.
                Assert.True(host.Exited(30))
            End Using
        End Using
    End Sub

    Private Shared Sub GeneralOptionsAndTray()
        Login.ToStandIn()
        Dim main = cls_Globals.Forms.Form1
        ' Off: minimizing leaves the window and no tray icon.
        SetMinimized(main, True)
        ' The state change reaches the form through the toolkit, so WindowState is polled on the
        ' form's thread.
        WaitFor(Function()
                    Dim state As FormWindowState
                    UI(main, Sub() state = main.WindowState)
                    Return state = FormWindowState.Minimized
                End Function, 10, "the window to minimize")
        UI(main, Sub()
                     Assert.True(main.Visible)
                     Assert.False(main.TrayIcon.Visible)
                 End Sub)
        ' The state is cleared before the options change, so the next minimize starts from a
        ' normal window.
        SetMinimized(main, False)

        Dim f = OpenOptions("General Options")
        UI(f, Sub()
                  Assert.Equal("General", f.tabOptions.SelectedTab.Key)
                  f.chkMinimizeToTray.Checked = True
                  f.chkPromptEndGame.Checked = False
                  f.chkUsePBKicks.Checked = True
              End Sub)
        SaveOptions(f)
        Assert.Equal("True", Saved("MinmizeToTray"))
        Assert.Equal("False", Saved("PromptEndGame"))
        Assert.Equal("True", Saved("UsePBKicks"))
        ' Save also updates the settings held in memory, not only the file.
        Assert.True(cls_Globals.cfg.MinimizeToTray)
        Assert.False(cls_Globals.cfg.PromptEndGame)
        Assert.True(cls_Globals.cfg.UsePBKicks)

        ' On: minimizing hides the window and shows the tray icon; Open brings it back.
        SetMinimized(main, True)
        ' With the option on, the same minimize hides the form.
        WaitFor(Function() Not main.Visible, 10, "the window to hide")
        ' A hidden window is withdrawn, and the window manager drops its state.
        SetMinimized(main, False)
        UI(main, Sub()
                     Assert.True(main.TrayIcon.Visible)
                     main.mnuOpen.PerformClick()
                 End Sub)
        WaitFor(Function() main.Visible, 10, "the window to show")
        UI(main, Sub() Assert.False(main.TrayIcon.Visible))
        ' Exit is queued because it tears down the message loop; the test thread returns, and the
        ' outer test waits for the process to exit.
        main.BeginInvoke(New MethodInvoker(AddressOf main.mnuExit.PerformClick))
    End Sub

    <Fact>
    Public Sub RefreshRatesReasonsAndGuiOptionsAreSavedAndApplied()
        Login.WithStandIn(Players, False, AddressOf RatesReasonsGui)
    End Sub

    Private Shared Function Captions(ByVal popup As String) As String()
        Dim p = CType(cls_Globals.Forms.frmPlayers.ToolBar.Tools(popup), PopupMenuTool)
        ' Indexes the popup's tools and keeps only the button tools, so other tool types in the
        ' menu do not appear among the captions.
        Return Enumerable.Range(0, p.Tools.Count).Select(Function(i) p.Tools(i)).Where(Function(t) TypeOf t Is ButtonTool).Select(Function(t) t.SharedProps.Caption).ToArray
    End Function

    Private Shared Sub RatesReasonsGui()
        Login.ToStandIn()
        Dim main = cls_Globals.Forms.Form1

        ' refresh rates and kick delay
        Dim f = OpenOptions("Refresh Rates")
        UI(f, Sub()
                  Assert.Equal("Refresh", f.tabOptions.SelectedTab.Key)
                  f.sldRefresh.Value = 20
                  f.sldRefreshServer.Value = 8
                  f.sldKickDelay.Value = 3
              End Sub)
        SaveOptions(f)
        Assert.Equal("20", Saved("PlayerRefreshRate"))
        Assert.Equal("8", Saved("ServerRefreshRate"))
        Assert.Equal("3", Saved("KickDelay"))
        Assert.Equal(20, cls_Globals.cfg.Refresh_Players)
        Assert.Equal(8, cls_Globals.cfg.Refresh_Server)
        Assert.Equal(3, cls_Globals.cfg.KickDelay)
        ' The refresh objects take the new rates at once, not only the saved settings.
        Assert.Equal(20, cls_Globals._clsRefreshPlayers.RefreshTime)
        Assert.Equal(8, cls_Globals._clsRefreshServer.RefreshTime)

        ' reasons: the last one moved up and reworded, a blank one dropped
        f = OpenOptions("W/K/B Reasons")
        UI(f, Sub()
                  Assert.Equal("Reasons", f.tabOptions.SelectedTab.Key)
                  Assert.Equal(3, f.grdReasons.Rows.Count)
                  ' Row 2 is the last reason (Spawn Camping); Move Up puts it second, giving the
                  ' order asserted below.
                  f.grdReasons.Rows(2).Selected = True
                  f.btnMoveUP.PerformClick()
                  Dim moved = f.grdReasons.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Single(Function(r) CStr(r.Cells("Menu").Value) = "Spawn Camping")
                  moved.Cells("Reason").Value = "<Action> <Player> for spawn camping"
                  ' UpdateData commits the cell edit to the dataset before Save reads it.
                  f.grdReasons.UpdateData()
                  ' A reason with a blank menu name is added, and the three nodes asserted below
                  ' show it is dropped on save.
                  f.dsReasons.Reasons.AddReasonsRow(3, "", "<Action> <Player>", 3)
              End Sub)
        SaveOptions(f)
        Dim doc As New Xml.XmlDocument
        doc.Load(Path.Combine(Application.StartupPath, "BF2CC_Config.xml"))
        Dim reasons = doc.SelectNodes("BF2CCconfig/settings/Reasons/Reason").Cast(Of Xml.XmlNode).Select(Function(n) n.Attributes("menu").Value & "=" & n.InnerText).ToArray
        Assert.Equal({"Team Killing=Team killing is not allowed on this server.", "Spawn Camping=<Action> <Player> for spawn camping", "Language=Watch your language."}, reasons)
        ' The players' action menus are rebuilt from them.
        UI(main, Sub() Assert.Equal({"Team Killing", "Spawn Camping", "Language"}, Captions("Kick")))

        ' GUI options and style
        f = OpenOptions("GUI Options")
        UI(f, Sub()
                  Assert.Equal("GUI", f.tabOptions.SelectedTab.Key)
                  f.chkEnableMDITabs.Checked = False
                  f.optScreenNavigationButtonSize.Value = "Small"
                  f.optStyle.Value = "2005"
                  ' Applied while the window is open
                  Assert.False(main.UltraTabbedMdiManager.Enabled)
                  Assert.False(main.Toolbar_Screens.UseLargeImagesOnToolbar)
                  Assert.Equal(ToolbarStyle.VisualStudio2005, main.toolbar_Main.Style)
              End Sub)
        SaveOptions(f)
        Assert.Equal("False", Saved("GUI_Options/EnableMDITabs"))
        Assert.Equal("Small", Saved("GUI_Options/ScreenNavigationButtonSize"))
        Assert.Equal("2005", Saved("Form/Style"))
        Assert.Equal("2005", cls_Globals.cfg.Style)
        Assert.False(cls_Globals.cfg.EnableMDITabs)

        ' Closing without Save puts the saved look back
        f = OpenOptions("GUI Options")
        UI(f, Sub()
                  f.chkEnableMDITabs.Checked = True
                  f.optScreenNavigationButtonSize.Value = "Large"
                  ' The large-button change is applied on the spot, so Cancel has to undo it.
                  Assert.True(main.Toolbar_Screens.UseLargeImagesOnToolbar)
              End Sub)
        Click(f.btnCancel)
        WaitFor(Function() Not f.Visible, 10, "the options to close")
        UI(main, Sub()
                     Assert.False(main.UltraTabbedMdiManager.Enabled)
                     Assert.False(main.Toolbar_Screens.UseLargeImagesOnToolbar)
                 End Sub)
        ' Cancel wrote nothing: the file still holds Small.
        Assert.Equal("Small", Saved("GUI_Options/ScreenNavigationButtonSize"))
    End Sub
    <Fact>
    Public Sub BF2ProfilePasswordsAreTypedTwiceAndStoredEncrypted()
        ' The profile file is written before the client starts, with one user and an empty
        ' password, and is deleted in Finally.
        Dim file As String = Path.Combine(ClientHost.ClientDir, "BF2Profiles.xml")
        Dim ds As New dsdUserProfiles
        ds.UserProfiles.AddUserProfilesRow("Soldier", "")
        ds.WriteXml(file, XmlWriteMode.IgnoreSchema)
        Try
            Login.WithStandIn(Players, False, AddressOf Profiles)
            Dim saved As New dsdUserProfiles
            saved.ReadXml(file)
            ' After the client has exited, the saved value differs from the plain text but
            ' decrypts with clsDES under the key set below.
            Dim pw As String = saved.UserProfiles.FindByUsername("Soldier").Password
            Assert.NotEqual("secret", pw)
            Dim des As New clsDES
            des.Key = "2142cc C"
            Assert.Equal("secret", des.StringDecrypt(pw))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    Private Shared Sub Profiles()
        Login.ToStandIn()
        Dim f = OpenOptions("BF2 Profiles")
        Dim grid As DataGridView = Nothing
        UI(f, Sub()
                  Assert.Equal("Profiles", f.tabOptions.SelectedTab.Key)
                  Assert.Equal(1, f.grdUserProfiles.Rows.Count)
                  Assert.Equal("Change Password", CStr(f.grdUserProfiles.Rows(0).Cells("Password").Value))
                  ' The grid's inner DataGridView is taken so its protected cell-click method can
                  ' be called.
                  grid = f.grdUserProfiles.Controls.OfType(Of DataGridView).Single
              End Sub)
        ' A click on the row's password button
        Dim onClick = GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' The click is queued because it opens the modal password window; reflection stands in for
        ' a click on the Password button cell in row 0.
        f.BeginInvoke(New MethodInvoker(Sub() onClick.Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns("Password").Index, 0)})))
        Dim pw = WaitForForm(Of frmChangePassword)()
        UI(pw, Sub()
                   Assert.Equal("Change Password for: Soldier", pw.Text)
                   pw.txtPW1.Text = "secret"
                   ' The two entries differ only in the case of the last letter, so the check is
                   ' case-sensitive.
                   pw.txtPW2.Text = "secreT"
               End Sub)
        Click(pw.btnOK)
        WaitShown("The passwords you typed do not match.")
        UI(pw, Sub()
                   Assert.True(pw.Visible)
                   ' After a mismatch the window stays open and the first box is emptied.
                   Assert.Equal("", pw.txtPW1.Text)
                   pw.txtPW1.Text = "secret"
                   pw.txtPW2.Text = "secret"
               End Sub)
        Click(pw.btnOK)
        WaitFor(Function() Not pw.Visible, 10, "the password window to close")
        ' The options are cancelled, yet the outer test finds the encrypted password in the file,
        ' so the password window's OK saves it on its own.
        Click(f.btnCancel)
        WaitFor(Function() Not f.Visible, 10, "the options to close")
    End Sub

    ' ---------------------------------------------------------------- disconnect, switch server

    <Fact>
    Public Sub DisconnectEndsTheSessionAndTheLoginWindowReachesAnotherServer()
        Using other As New StandInServer(0, Login.Password, False, {"Other_One,2,1,20,cccccccccccccccccccccccccccccccc,127.0.0.31"})
            other.Start()
            Using server As New StandInServer(0, Login.Password, False, Players)
                server.Start()
                Using host As New ClientHost
                    host.SetData("port", server.Port)
                    ' The second server's port is stored for the callback, which types it into the
                    ' login window.
                    host.SetData("otherPort", other.Port)
                    host.Run(AddressOf DisconnectAndSwitch)
                    ' The login window's Quit ends the program.
                    Assert.True(host.Exited(30))
                End Using
            End Using
        End Using
    End Sub

    Private Shared Function PlayerNames() As String()
        Dim p = cls_Globals.Forms.frmPlayers
        ' After a disconnect frmPlayers is Nothing, so an empty array is returned instead of
        ' reading a closed grid.
        If p Is Nothing Then Return New String() {}
        Dim names As String() = Nothing
        UI(p, Sub() names = p.grdPlayers.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).Select(Function(r) CStr(r.Cells("Name").Value)).ToArray)
        Return names
    End Function

    Private Shared Sub DisconnectAndSwitch()
        Login.ToStandIn()
        Dim main = cls_Globals.Forms.Form1
        WaitFor(Function() PlayerNames.Length = 3, 15, "the players")
        ClickTool(main.Toolbar_Screens, "Chat")
        WaitForForm(Of frmChat)()
        WaitFor(Function()
                    Dim s As String = Nothing
                    UI(main, Sub() s = main.CtlServerStatus.lblServerName.Text)
                    ' " -- " is the placeholder before any status arrives, and again after the
                    ' disconnect.
                    Return s <> " -- "
                End Function, 20, "the server status")

        ClickTool(main.Toolbar_Actions, "Disconnect")
        Dim lw = WaitForForm(Of frmLogin)()
        UI(main, Sub()
                     Assert.False(cls_Globals.cfg.IsConnected)
                     Assert.True(cls_Globals.cfg.UserDisconnected)
                     ' Disconnecting stops the snapshot and chat loops, releases the players and
                     ' chat forms and leaves only the log window as an MDI child.
                     Assert.False(cls_Globals.cfg.T.PlayerSnapShotKeepRunning)
                     Assert.False(cls_Globals.cfg.T.ServerSnapShotKeepRunning)
                     Assert.False(cls_Globals.cfg.T.ChatKeepRunning)
                     Assert.Null(cls_Globals.Forms.frmPlayers)
                     Assert.Null(cls_Globals.Forms.frmChat)
                     Assert.Equal({"frmLog"}, main.MdiChildren.Select(Function(c) c.Name).ToArray)
                     Assert.Equal(" -- ", main.CtlServerStatus.lblServerName.Text)
                     Assert.Equal(" -- ", main.CtlServerStatus.lblMapName.Text)
                 End Sub)

        ' A port that is no number stops the login, so the last server is not reached again.
        UI(lw, Sub() lw.txtPort.Text = "")
        Click(lw.btnLogin)
        ' A fixed wait is used because success here means no connection happens at all.
        Thread.Sleep(3000)
        Assert.False(cls_Globals.cfg.IsConnected)

        ' The login window connects to the other server.
        UI(lw, Sub()
                      lw.txtPort.Text = CStr(AppDomain.CurrentDomain.GetData("otherPort"))
                      lw.txtPassword.Text = Login.Password
                  End Sub)
        Click(lw.btnLogin)
        ' A login counts as done once the client is connected and the login window is hidden.
        WaitFor(Function() cls_Globals.cfg.IsConnected AndAlso Not lw.Visible, 30, "the second login")
        ' The grid then holds only the other server's single player.
        WaitFor(Function() PlayerNames.SequenceEqual({"Other_One"}), 15, "the other server's players")

        ' "Servers" shows the server list the same way.
        ClickTool(main.Toolbar_Screens, "Servers")
        ' "Servers" disconnects and shows a login window; the visible one found is used below.
        lw = WaitFor(Function() OpenForms.OfType(Of frmLogin).FirstOrDefault(Function(l) l.Visible), 10, "the login window")
        Assert.False(cls_Globals.cfg.IsConnected)

        ' Closing the window asks before quitting and stays when not confirmed; Quit
        ' confirmed exits.
        lw.BeginInvoke(New MethodInvoker(AddressOf lw.Close))
        WaitShown("Are you sure you want to Quit the 2142cc Client?")
        ' A short pause lets a wrongly confirmed close act before the window is checked.
        Thread.Sleep(500)
        Assert.True(lw.Visible)
        SyncLock Driver.Shown
            ' This answer matches the text of Quit's own prompt, which differs from the close
            ' prompt above, so only btnQuit's box returns Yes.
            Driver.Answers("Are you sure you want to Quit?") = DialogResult.Yes
        End SyncLock
        Click(lw.btnQuit)
    End Sub

    ''' <summary>Daemon mode: the log line telling the session is gone ends it (EvaluateDisconnect).</summary>
    <Fact>
    Public Sub ADaemonSessionThatIsNoLongerValidEndsAndTheLoginWindowOpens()
        Using d As New DaemonHost
            Using host As New ClientHost
                d.Pass(host)
                host.Run(AddressOf DaemonLogin)
                ' The session is ended from the daemon's side between two runs in the same host,
                ' so the client's state carries over to SessionEnded.
                d.Service(Of LorlaLio.BF2.Server.ISession)("Session").Logout(CStr(host.GetData("token")))
                host.Run(AddressOf SessionEnded)
            End Using
        End Using
    End Sub

    Private Shared Sub DaemonLogin()
        Login.ToDaemon()
        ' The token is stored in the domain's data so the outer test can read it with
        ' host.GetData.
        AppDomain.CurrentDomain.SetData("token", Comm.Token)
    End Sub

    Private Shared Sub SessionEnded()
        WaitShown("Your session with the 2142cc Daemon has ended.")
        WaitFor(Function() OpenForms.OfType(Of frmLogin).Any(Function(l) l.Visible), 10, "the login window")
        Assert.False(cls_Globals.cfg.IsConnected)
        ' The log loop stops when the session ends.
        Assert.False(cls_Globals.cfg.T.LogKeepRunning)
        ' Only once, although every thread that calls the daemon fails alike.
        Thread.Sleep(5000)
        ' After five more seconds there is still exactly one notice and one login window.
        Assert.Equal(1, Shown("Your session with the 2142cc Daemon has ended."))
        Assert.Equal(1, OpenForms.OfType(Of frmLogin).Count)
        ' The error text behind the notice is not written to the log.
        Assert.DoesNotContain("session is not valid", LogText)
    End Sub

    ' ---------------------------------------------------------------- quit, tab layout restored

    <Fact>
    Public Sub QuitSavesTheTabLayoutAndTheNextLoginReopensItsScreens()
        Using server As New StandInServer(0, Login.Password, False, Players)
            server.Start()
            Using host As New ClientHost
                host.SetData("port", server.Port)
                host.Run(AddressOf OpenScreensAndQuit)
                Assert.True(host.Exited(30))
            End Using
            Dim layout As New Xml.XmlDocument
            ' After the exit, TabLayout.xml names the open screens in its PersistedInfo
            ' attributes.
            layout.Load(Path.Combine(ClientHost.ClientDir, "XML", "TabLayout.xml"))
            Dim tabs = layout.SelectNodes("//@PersistedInfo").Cast(Of Xml.XmlNode).Select(Function(n) n.Value).ToArray
            Assert.Contains("Chat", tabs)
            Assert.Contains("Slots", tabs)
            ' The next start keeps the client's files; only the EULA is asked again.
            IO.File.Delete(Path.Combine(ClientHost.ClientDir, "Tips.xml"))
            ' The second host keeps the first one's client files, so the saved layout is read at
            ' the next login.
            Using host As New ClientHost(False)
                host.SetData("port", server.Port)
                host.Run(AddressOf ScreensRestored)
            End Using
        End Using
    End Sub

    Private Shared Sub OpenScreensAndQuit()
        Login.ToStandIn()
        Dim main = cls_Globals.Forms.Form1
        Dim f = OpenOptions("General Options")
        ' Remember Forms is turned on and saved first; the layout is written on Exit only if it is
        ' on.
        UI(f, Sub() f.chkRememberForms.Checked = True)
        SaveOptions(f)
        ClickTool(main.Toolbar_Screens, "Chat")
        WaitForForm(Of frmChat)()
        ClickTool(main.Toolbar_Screens, "Slots")
        WaitForForm(Of frmSlots)()
        ' Exit from the main toolbar ends the program; the outer test checks that it exited.
        ClickTool(main.toolbar_Main, "Exit")
    End Sub

    Private Shared Sub ScreensRestored()
        Login.ToStandIn()
        WaitForForm(Of frmChat)()
        WaitForForm(Of frmSlots)()
        ' The players screen reopens as well, besides the two screens opened before quitting.
        WaitForForm(Of frmPlayers)()
        ' The flag shows the reopened screens came from the saved layout.
        Assert.True(cls_Globals.cfg.MDITabHasBeenLoaded)
    End Sub
End Class
