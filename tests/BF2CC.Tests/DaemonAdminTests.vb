Imports System.Reflection
Imports BF2CC
Imports Infragistics.Win.UltraWinToolbars
Imports LorlaLio.BF2.Server
Imports Infragistics.Win.UltraWinGrid
Imports LorlaLio.BF2.Server.Data

''' <summary>
''' The client's admin jobs on a daemon connection (accounts, groups, sessions, hashes, auto-admin,
''' in-game admin, ban list files, and the profile edits of settings, map list and network), each
''' from the started client against the stand-in daemon and game server (DaemonHost).
''' </summary>
<Collection("Client")>
Public Class DaemonAdminTests

    ''' <summary>
    ''' Each test gets a new daemon host and a new client host, and Using disposes both even when
    ''' the step throws. The step is a CrossAppDomainDelegate, so it has to be a Shared method with
    ''' no captured locals: it runs in the client's application domain, where the helpers below read
    ''' back the values stored with SetData.
    ''' </summary>
    Private Shared Sub WithDaemon(ByVal [step] As CrossAppDomainDelegate)
        Using d As New DaemonHost, host As New ClientHost
            d.Pass(host)
            ' The profiles folder is stored in the client domain's data, and InstallMaps reads it
            ' back from there to write maps.xml into the same folder that the daemon uses.
            host.SetData("profilesDir", d.ProfilesDir)
            host.Run([step])
        End Using
    End Sub

    ' ---------------------------------------------------------------- admin accounts

    <Fact>
    Public Sub AdminAccountsAreAddedChangedAndDeletedThroughTheAdminsForm()
        ' The body is a separate Shared method rather than a lambda, because WithDaemon needs a
        ' CrossAppDomainDelegate that holds no captured state.
        WithDaemon(AddressOf EditAccounts)
    End Sub

    Private Shared Sub EditAccounts()
        Login.ToDaemon()
        ' OpenAdmins returns only after the form's dataset holds at least one account, so the grid
        ' rows that the edits below use are already bound.
        Dim users = OpenAdmins()
        AddUser(users, "bob", "pw1")
        AddUser(users, "carol", "pw2")
        ' Added accounts exist only in the form until Apply, which is why the daemon is read
        ' through Comm.User.GetUsers only after this call.
        Apply(users)
        Dim ds = Comm.User.GetUsers(Comm.Token)
        ' The daemon stores the password as an MD5 hash, so the expected value comes from the same
        ' library helper that the MD5 function below wraps.
        Assert.Equal(MD5("pw1"), ds.Users.Select("Username = 'bob'")(0)("Password"))
        Assert.Single(ds.Users.Select("Username = 'carol'"))

        ' bob: a new password (typed twice; a mismatch is refused first) and disabled; carol deleted.
        ClickCellButton(users.grdUsers, Row(users, "bob"), "DisplayPassword")
        ' ClickCellButton posts the click because the cell button opens this dialog. WaitForForm
        ' then picks up the dialog once it is showing.
        Dim pw = WaitForForm(Of frmChangePassword)()
        Assert.Equal("Change Password for: bob", pw.Text)
        UI(pw, Sub()
                   pw.txtPW1.Text = "pw9"
                   pw.txtPW2.Text = "pw8"
               End Sub)
        ' This click is posted because the mismatch raises a message box, which would block a
        ' synchronous call on the UI thread.
        pw.BeginInvoke(New MethodInvoker(Sub() pw.btnOK.PerformClick()))
        Shows("The passwords you typed do not match.")
        UI(pw, Sub()
                   ' After the refused attempt the same dialog is still open, so the matching
                   ' passwords go into it and OK is clicked again.
                   Assert.True(pw.Visible)
                   pw.txtPW1.Text = "pw9"
                   pw.txtPW2.Text = "pw9"
                   pw.btnOK.PerformClick()
               End Sub)
        ' Disabling an account is only a grid cell edit. It reaches the daemon with the next
        ' Apply, together with the password change and the delete.
        UI(users, Sub() Row(users, "bob").Cells("IsEnabled").Value = False)
        ' The answer is registered before the delete click that raises the confirmation, so the
        ' prompt is answered Yes when it appears.
        Answers("Are you sure you want to delete the User Account: carol") = DialogResult.Yes
        UI(users, Sub() users.grdUsers.ActiveCell = Row(users, "carol").Cells("Username"))
        users.BeginInvoke(New MethodInvoker(Sub() users.btnDeleteUser.PerformClick()))
        ' The delete was posted, so the row disappears later on the UI thread. Waiting here keeps
        ' Apply from running before the removal.
        WaitFor(Function() Row(users, "carol") Is Nothing, 30, "carol's row to go")
        Apply(users)
        ds = Comm.User.GetUsers(Comm.Token)
        Dim bob = ds.Users.Select("Username = 'bob'")(0)
        ' The password check compares with MD5("pw9"): only the second entry in the dialog, where
        ' both boxes matched, is saved.
        Assert.Equal(MD5("pw9"), bob("Password"))
        Assert.False(CBool(bob("IsEnabled")))
        Assert.Empty(ds.Users.Select("Username = 'carol'"))
    End Sub

    <Fact>
    Public Sub TheAdminsFormRefusesBadAccountEdits()
        WithDaemon(AddressOf RefuseAccountEdits)
    End Sub

    Private Shared Sub RefuseAccountEdits()
        Login.ToDaemon()
        Dim seed = Comm.User.GetUsers(Comm.Token)
        ' A Hash property is saved for admin before the form opens, so the last assertion can show
        ' that the refused delete does not drop it.
        seed.UserProperties.AddUserPropertiesRow("admin", "Hash", New String("a"c, 32))
        Comm.User.SaveUsers(Comm.Token, seed)
        Dim users = OpenAdmins()
        ' Add User with empty boxes is refused with the "input a Username" message before any row
        ' is added.
        users.BeginInvoke(New MethodInvoker(Sub() users.btnAddUser.PerformClick()))
        Shows("Please input a Username!")
        ' "admin" is the account the client is logged in with, so adding it again hits the
        ' duplicate-name check.
        AddUser(users, "admin", "x")
        Shows("That Username exists already.")
        ' Our own account can be neither deleted nor disabled.
        UI(users, Sub() users.grdUsers.ActiveCell = Row(users, "admin").Cells("Username"))
        Answers("Are you sure you want to delete the User Account: admin") = DialogResult.Yes
        users.BeginInvoke(New MethodInvoker(Sub() users.btnDeleteUser.PerformClick()))
        Shows("You can't Delete your own User Account.")
        UI(users, Sub() Row(users, "admin").Cells("IsEnabled").Value = False)
        ' The disabled flag is checked only on Apply, which refuses it for the signed-in account
        ' instead of saving it.
        users.BeginInvoke(New MethodInvoker(Sub() users.btnApplyChanges.PerformClick()))
        Shows("You can't Disable your own User Account.")
        Dim ds = Comm.User.GetUsers(Comm.Token)
        ' After both refusals the daemon still holds exactly one account, and it is still enabled.
        Assert.Equal(1, ds.Users.Count)
        Assert.True(CBool(ds.Users(0).IsEnabled))
        ' The refused delete keeps our key hash through the next Apply.
        UI(users, Sub() Row(users, "admin").Cells("IsEnabled").Value = True)
        ' Re-enabling first avoids the disable refusal, so this Apply completes with the success
        ' message that it waits for.
        Apply(users)
        ' Single fails unless exactly one Hash row exists for admin, so a lost or duplicated
        ' property both fail here.
        Assert.Single(Comm.User.GetUsers(Comm.Token).UserProperties.Select("Username = 'admin' AND PropName = 'Hash'"))
    End Sub

    ' ---------------------------------------------------------------- groups and permissions

    <Fact>
    Public Sub GroupsAndTheirPermissionsAreEditedThroughTheAdminsForm()
        WithDaemon(AddressOf EditGroups)
    End Sub

    Private Shared Sub EditGroups()
        Login.ToDaemon()
        Dim users = OpenAdmins()
        Dim boxes = users.ctlUserProfiles
        ' Administrators keeps every permission.
        UI(users, Sub() ClickCheck(boxes.chkKick))
        Shows("The group ""Administrators"" always has ALL Permissions")
        UI(users, Sub() Assert.True(boxes.chkKick.Checked))
        ClickTool(users, "Delete Current User Profile")
        Shows("You can Not Delete the group ""Administrators""!")

        ' A new group starts from the boxes shown; Ops loses Ban and console commands.
        ClickTool(users, "Add New User Profile")
        ' The input-box answer is keyed by the prompt's title. ClickTool opened the prompt, and
        ' this supplies the group name.
        AnswerInputBox("Add a new User Group", "Ops")
        WaitFor(Function() CStr(GroupCombo(users).Value) = "Ops", 10, "the new group")
        UI(users, Sub()
                      ' Ops starts with the boxes shown for Administrators, which are all checked,
                      ' so one click each turns Ban and the console-commands right off. The
                      ' asserts below expect those as "0" and Kick as "1".
                      ClickCheck(boxes.chkBan)
                      ClickCheck(boxes.chkRconCommands)
                      boxes.txtMaxBanTime.Text = "30"
                  End Sub)
        ClickTool(users, "Save Changes to User Profile")
        ClickTool(users, "Add New User Profile")
        AnswerInputBox("Add a new User Group", "Ops")
        Shows("A group exists with that name already.")
        AnswerInputBox("Add a new User Group", "Temp")
        WaitFor(Function() CStr(GroupCombo(users).Value) = "Temp", 10, "the second group")
        AddUser(users, "bob", "pw1")
        WaitFor(Function() Row(users, "bob") IsNot Nothing, 10, "bob's row")
        ' Moving the account to Ops is a cell edit on GroupName, saved together with both new
        ' groups by the next Apply.
        UI(users, Sub() Row(users, "bob").Cells("GroupName").Value = "Ops")
        Apply(users)
        Dim ds = Comm.User.GetUsers(Comm.Token)
        ' Group names are sorted before the comparison, so the order in which the daemon returns
        ' rows does not matter.
        Assert.Equal({"Administrators", "Ops", "Temp"}, ds.Groups.Rows.Cast(Of DataRow).Select(Function(g) CStr(g("GroupName"))).OrderBy(Function(g) g).ToArray)
        ' The helper reads one Ops property by name. Single throws if the property is missing or
        ' stored twice.
        Dim prop = Function(name As String) CStr(ds.GroupProperties.Select("GroupName = 'Ops' AND PropName = '" & name & "'").Single()("PropValue"))
        Assert.Equal("1", prop("r_Kick"))
        Assert.Equal("0", prop("r_Ban"))
        Assert.Equal("0", prop("r_CustomCommands"))
        ' The typed maximum ban time is saved as the text "30" under p_MaxBanTime.
        Assert.Equal("30", prop("p_MaxBanTime"))
        Assert.Equal("Ops", ds.Users.Select("Username = 'bob'").Single()("GroupName"))

        ' Temp deleted (after a confirmation).
        Answers("Are you sure you want to delete the group ""Temp""?") = DialogResult.Yes
        ' Delete acts on the group shown in the combo, which is still Temp, the group added last.
        ClickTool(users, "Delete Current User Profile")
        WaitFor(Function() CStr(GroupCombo(users).Value) <> "Temp", 10, "Temp to go")
        Apply(users)
        Assert.Empty(Comm.User.GetUsers(Comm.Token).Groups.Select("GroupName = 'Temp'"))
    End Sub

    ' ---------------------------------------------------------------- disconnect a session

    <Fact>
    Public Sub AnAdminDisconnectsAnotherAdminsSession()
        WithDaemon(AddressOf DisconnectSession)
    End Sub

    Private Shared Sub DisconnectSession()
        ' bob is created directly on the daemon before the client logs in, so the Admins form
        ' lists him from its first load.
        AddAccount("bob", "pw1", "Administrators", "")
        Login.ToDaemon()
        Dim users = OpenAdmins()
        ' bob is not connected yet (not bold): refused.
        UI(users, Sub() users.grdUsers.ActiveCell = Row(users, "bob").Cells("Username"))
        users.BeginInvoke(New MethodInvoker(Sub() users.btnDisconnectUser.PerformClick()))
        ' With no session open for bob, Disconnect is refused with a message and no confirmation
        ' is asked.
        Shows("That user is NOT connected.")
        ' RawLogin opens bob's session from this domain, acting as a second client. Its token is
        ' kept to prove later that the session was ended.
        Dim bobToken As String = RawLogin("bob", "pw1")
        ' Connected accounts are drawn in bold, so the wait sees the form pick up the new session.
        WaitFor(Function() Bold(users, "bob"), 30, "bob shown as connected")
        Answers("Are you sure you want to Disconnect user: bob?") = DialogResult.Yes
        UI(users, Sub() users.grdUsers.ActiveCell = Row(users, "bob").Cells("Username"))
        users.BeginInvoke(New MethodInvoker(Sub() users.btnDisconnectUser.PerformClick()))
        WaitFor(Function() Not Bold(users, "bob"), 30, "bob shown as disconnected")
        ' ThrowsAny accepts any exception type, so IsType then checks that the daemon's refusal of
        ' the ended session is exactly a SessionException.
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() Session().Tick(bobToken))
        Assert.IsType(Of SessionException)(ex)
    End Sub

    ' ---------------------------------------------------------------- export and import accounts

    <Fact>
    Public Sub UserAccountsAreExportedToAFileAndImportedFromOne()
        WithDaemon(AddressOf ExportAndImportAccounts)
    End Sub

    Private Shared Sub ExportAndImportAccounts()
        Login.ToDaemon()
        Dim main = cls_Globals.Forms.Form1
        ' TempFile makes a new folder for each call, so the export and the import files never
        ' collide, here or across tests.
        Dim file As String = TempFile("accounts.xml")
        ClickTool(main, "Export User Accounts")
        AnswerFileDialog(file)
        Shows(file & " Successfully Saved!")
        Dim exported As New dsdUsers
        ' The export is read back with the typed dsdUsers dataset, so a file of that shape proves
        ' the format.
        exported.ReadXml(file)
        Assert.Equal("admin", exported.Users(0).Username)

        ' Imported: the file's new account (dave) joins the form; nothing is saved until Apply.
        exported.Users.AddUsersRow("dave", MD5("pw4"), True, "", "Administrators")
        Dim import As String = TempFile("import.xml")
        exported.WriteXml(import)
        ClickTool(main, "Import User Accounts")
        AnswerFileDialog(import)
        Shows("Successfully Imported 1 user(s).")
        Dim users = WaitForForm(Of frmUsers)()
        Assert.NotNull(Row(users, "dave"))
        ' Importing fills the form only. The daemon still lacks dave until Apply on the next line.
        Assert.Empty(Comm.User.GetUsers(Comm.Token).Users.Select("Username = 'dave'"))
        Apply(users)
        Assert.Equal(MD5("pw4"), Comm.User.GetUsers(Comm.Token).Users.Select("Username = 'dave'").Single()("Password"))

        ' A file of another shape is refused.
        Dim bad As String = TempFile("bad.xml")
        ' A well-formed XML file with another root and other elements must be refused by the
        ' format check, not partly imported.
        IO.File.WriteAllText(bad, "<Accounts><Account><Name>x</Name></Account></Accounts>")
        ClickTool(main, "Import User Accounts")
        AnswerFileDialog(bad)
        Shows("ERROR: Invalid User Accounts File Format!")
    End Sub

    ' ---------------------------------------------------------------- export and import the ban list

    <Fact>
    Public Sub TheBanListIsExportedToAFileAndImportedFromOne()
        WithDaemon(AddressOf ExportAndImportBans)
    End Sub

    Private Shared Sub ExportAndImportBans()
        Login.ToDaemon()
        ' The ban is made directly through Comm before the export, so the exported list has
        ' exactly this one row for Alpha.
        Comm.Player.BanPlayerByKey(Comm.Token, PlayerID("Alpha"), "perm", "camping")
        Dim main = cls_Globals.Forms.Form1
        Dim file As String = TempFile("bans.xml")
        ClickTool(main, "Export Ban List")
        AnswerFileDialog(file)
        Shows(file & " Successfully Saved!")
        Dim exported As New DataSet
        exported.ReadXml(file)
        Assert.Equal("Alpha", exported.Tables(0).Rows(0)("nick"))
        Assert.Equal("camping", exported.Tables(0).Rows(0)("reason"))

        ' Imported: merged with the server's list by CD-key hash.
        Dim t = exported.Tables(0)
        ' Charlie's row reuses the first row's datetime and has a hash of 32 'c' characters, which
        ' differs from Alpha's 32 'a'.
        t.Rows.Add(t.Rows(0)("datetime"), "Charlie", "Key", "perm", "127.0.0.23", New String("c"c, 32), "30", "admin", "spam")
        ' Alpha's row keeps its hash but gets a new reason. The merge by hash should update that
        ' ban rather than add a second one.
        t.Rows(0)("reason") = "camping twice"
        Dim import As String = TempFile("import.xml")
        exported.WriteXml(import)
        ClickTool(main, "Import Ban List")
        AnswerFileDialog(import)
        ' No message is awaited for this import, so the test waits until the server's ban list has
        ' two rows: Alpha updated and Charlie added.
        WaitFor(Function() Comm.Player.GetBanListXMLFile(Comm.Token).Tables(0).Rows.Count = 2, 30, "the imported ban")
        Dim bans = Comm.Player.GetBanListXMLFile(Comm.Token).Tables(0)
        Assert.Equal({"Alpha", "Charlie"}, bans.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("nick"))).OrderBy(Function(n) n).ToArray)
        Assert.Equal("camping twice", bans.Select("nick = 'Alpha'").Single()("reason"))

        ' A file of another shape is refused.
        Dim bad As String = TempFile("bad.xml")
        IO.File.WriteAllText(bad, "<banlist><ban><nick>x</nick></ban></banlist>")
        ClickTool(main, "Import Ban List")
        AnswerFileDialog(bad)
        Shows("ERROR: Invalid Ban List File Format!")
    End Sub

    ' ---------------------------------------------------------------- auto-admin

    <Fact>
    Public Sub AutoAdminSettingsAreAppliedToTheDaemon()
        WithDaemon(AddressOf ApplyAutoAdmin)
    End Sub

    Private Shared Sub ApplyAutoAdmin()
        Login.ToDaemon()
        ClickTool(cls_Globals.Forms.Form1, "Auto-Admin")
        Dim aa = WaitForForm(Of frmAutoAdmin)()
        UI(aa, Sub()
                   ' The daemon's settings are shown, with nothing to apply yet.
                   Assert.Equal(5, aa.sldIdleTime.Value)
                   Assert.False(aa.btnApplyChanges.Enabled)
                   aa.chkIdlePlayerKick.Checked = True
                   aa.sldIdleTime.Value = 12
                   aa.chkBannedWordsEnabled.Checked = True
                   aa.UltraTabControl1.SelectedTab = aa.UltraTabControl1.Tabs("Banned Words")
                   aa.txtBannedWords.Text = "noob"
                   ' The two add buttons store words differently: the assertion below expects the
                   ' literal as "noob" in double quotes and the other word as *cheat*.
                   aa.btnAddLiteral.PerformClick()
                   aa.txtBannedWords.Text = "cheat"
                   aa.btnBannedWord.PerformClick()
                   Assert.True(aa.btnApplyChanges.Enabled)
               End Sub)
        ' Apply is posted because it shows a message box, which Shows then waits for.
        aa.BeginInvoke(New MethodInvoker(Sub() aa.btnApplyChanges.PerformClick()))
        Shows("Auto-Admin Settings Applied Successfully!")
        Dim row = Comm.AutoAdmin.GetAutoAdminInfo(Comm.Token).AutoAdmin(0)
        Assert.True(row.IdleKickEnabled)
        Assert.Equal(12, row.IdleKickMinutes)
        Assert.True(row.LanguageFilterEnabled)
        ' The words are stored comma-separated, and empty pieces from a stray comma are dropped.
        ' An ordinal sort puts the quote (0x22) before the asterisk (0x2A), which fixes the
        ' expected order.
        Assert.Equal({"""noob""", "*cheat*"}, row.LanguageFilterWords.Split(","c).Where(Function(w) w <> "").OrderBy(Function(w) w, StringComparer.Ordinal).ToArray)
    End Sub

    ' ---------------------------------------------------------------- in-game admin aliases

    <Fact>
    Public Sub InGameAdminAliasesAreSavedFromTheOptions()
        WithDaemon(AddressOf SaveAliases)
    End Sub

    Private Shared Sub SaveAliases()
        ' The aliases are seeded through the daemon's IGA service directly, before the client
        ' connects, so the options form loads these two rows.
        Dim iga = Service(Of IIGA)("IGA")
        Dim start As New dsdIGA
        start.Aliases.AddAliasesRow("!ts", "Our voice server: ts.example.org")
        start.Aliases.AddAliasesRow("!old", "Gone")
        iga.SaveIGA(start)
        Login.ToDaemon()
        ClickTool(cls_Globals.Forms.Form1, "General Options")
        Dim f = WaitForForm(Of frmOptions)()
        ' The grid's rows are driven through its child DataGridView, which gets the mouse and key
        ' events below.
        Dim dgv = f.grdAliases.Controls.OfType(Of DataGridView).First
        UI(f, Sub()
                  Assert.True(f.tabOptions.Tabs("In Game Admin").Visible)
                  f.tabOptions.SelectedTab = f.tabOptions.Tabs("In Game Admin")
                  Assert.Equal({"!ts", "!old"}, Rows(f.grdAliases).Select(Function(r) CStr(r.Cells("Alias").Value)).ToArray)
                  ' The grid gets focus so that the Delete key raised later is handled as a row
                  ' delete.
                  f.ActiveControl = dgv
              End Sub)
        ' A click on the row selector of "!old", then the Delete key, deletes it once the grid's
        ' prompt is answered Yes.
        Answers("row(s) for deletion") = DialogResult.Yes
        ' Control's protected OnMouseDown, OnMouseUp and OnKeyDown are called by reflection, which
        ' runs the grid's own input handling as a real click or key press would.
        Dim raise = Sub(name As String, e As EventArgs) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {e})
        UI(f, Sub()
                  ' Column -1 is the row header and row 1 is "!old", the second seeded alias. The
                  ' click goes to the middle of that header cell.
                  Dim selector = dgv.GetCellDisplayRectangle(-1, 1, False)
                  Dim click As New MouseEventArgs(MouseButtons.Left, 1, selector.X + selector.Width \ 2, selector.Y + selector.Height \ 2, 0)
                  raise("OnMouseDown", click)
                  raise("OnMouseUp", click)
              End Sub)
        ' The Delete key is posted because it raises the grid's confirmation prompt, which the
        ' answer set above then accepts.
        f.BeginInvoke(New MethodInvoker(Sub() raise("OnKeyDown", New KeyEventArgs(Keys.Delete))))
        WaitFor(Function() Rows(f.grdAliases).Count = 1, 30, "the alias deleted")
        UI(f, Sub()
                  ' Typed into the grid's new row, then Save takes the focus.
                  f.grdAliases.Controls.OfType(Of Button).First.PerformClick()
                  dgv.BeginEdit(True)
                  dgv.EditingControl.Text = "!r"
                  ' After the alias cell is filled, the current cell moves to Message in the same
                  ' row, and a new edit starts there.
                  dgv.CurrentCell = dgv.CurrentRow.Cells("Message")
                  dgv.BeginEdit(True)
                  dgv.EditingControl.Text = "Read the rules at example.org"
                  f.ActiveControl = f.btnSave
              End Sub)
        f.BeginInvoke(New MethodInvoker(Sub() f.btnSave.PerformClick()))
        ' Save closes the form, so waiting for it to hide makes sure the save has run before the
        ' daemon is read.
        WaitFor(Function() Not f.Visible, 30, "the options to close")
        Dim saved = Comm.InGameAdmin.GetIGA().Aliases
        ' Pairs are sorted ordinally: "!r" comes before "!ts", and "!old" must be gone.
        Assert.Equal({"!r|Read the rules at example.org", "!ts|Our voice server: ts.example.org"},
                     saved.Rows.Cast(Of DataRow).Select(Function(r) r("Alias") & "|" & r("Message")).OrderBy(Function(a) a, StringComparer.Ordinal).ToArray)
    End Sub

    ' ---------------------------------------------------------------- admin accounts from the players grid

    <Fact>
    Public Sub APlayersHashIsRegisteredToAnAdmin()
        WithDaemon(AddressOf RegisterHash)
    End Sub

    Private Shared Sub RegisterHash()
        ' bob is added first, so the admin list offers two accounts: admin and bob.
        AddAccount("bob", "pw1", "Administrators", "")
        Login.ToDaemon()
        ClickMenu(RightClickPlayer("Alpha"), "Register Hash")
        Dim f = WaitForForm(Of frmRegisterHash)()
        WaitFor(Function() f.lstAdmins.Items.Count = 2, 10, "the admins in the list")
        f.BeginInvoke(New MethodInvoker(Sub() f.btnOK.PerformClick()))
        ' OK with no admin selected is refused before anything is saved.
        Shows("Select an Admin!")
        f.BeginInvoke(New MethodInvoker(Sub()
                                            f.lstAdmins.SelectedItem = "bob"
                                            f.btnOK.PerformClick()
                                        End Sub))
        Shows("Successfully Registered to admin: bob")
        Dim ds = Comm.User.GetUsers(Comm.Token)
        ' bob gets Alpha's hash of 32 'a' characters as a Hash user property.
        Assert.Equal(New String("a"c, 32), ds.UserProperties.Select("Username = 'bob' AND PropName = 'Hash'").Single()("PropValue"))
        ' Registration also writes the player's name in brackets, followed by a space, into the
        ' account's Notes.
        Assert.Equal("(Alpha) ", ds.Users.Select("Username = 'bob'").Single()("Notes"))
    End Sub

    <Fact>
    Public Sub AnAdminAccountIsCreatedForAPlayer()
        WithDaemon(AddressOf CreateAccountForPlayer)
    End Sub

    Private Shared Sub CreateAccountForPlayer()
        ' Alpha's key hash already belongs to an account.
        AddAccount("alphas", "pw1", "Administrators", New String("a"c, 32))
        Login.ToDaemon()
        ClickMenu(RightClickPlayer("Bravo"), "Create Admin Account")
        ' The prompt asks for the new account's password. The account takes the player's name,
        ' Bravo.
        AnswerInputBox("Create a New User Account", "pw5")
        Shows("Successfully Created a New User Account!")
        Dim ds = Comm.User.GetUsers(Comm.Token)
        Assert.Equal("Administrators", ds.Users.Select("Username = 'Bravo'").Single()("GroupName"))
        Assert.Equal(New String("b"c, 32), ds.UserProperties.Select("Username = 'Bravo' AND PropName = 'Hash'").Single()("PropValue"))
        ' A direct login with the typed password succeeds, which proves that "pw5" became the
        ' account's password.
        Assert.NotEmpty(RawLogin("Bravo", "pw5"))
        Dim log As String = ""
        ' The log text box is read on the UI thread. The check after it makes sure the typed
        ' password was never written to the log.
        UI(cls_Globals.Forms.Form1, Sub() log = cls_Globals._ctlLog.txtLog.Text)
        Assert.DoesNotContain("pw5", log)

        ClickMenu(RightClickPlayer("Bravo"), "Create Admin Account")
        AnswerInputBox("Create a New User Account", "pw6")
        ' A second account for the same player is refused by name.
        Shows("A user account already exists for: Bravo")
        ClickMenu(RightClickPlayer("Alpha"), "Create Admin Account")
        AnswerInputBox("Create a New User Account", "pw6")
        ' Alpha's hash already belongs to another account, so the request is refused by hash and
        ' no account named Alpha is created.
        Shows("An account already exists with the same CD-Key Hash")
        Assert.Empty(Comm.User.GetUsers(Comm.Token).Users.Select("Username = 'Alpha'"))
    End Sub

    ' ---------------------------------------------------------------- edits saved into the profile

    <Fact>
    Public Sub AFailedSaveKeepsTheChangesToSave()
        WithDaemon(AddressOf FailedSave)
    End Sub

    Private Shared Sub FailedSave()
        InstallMaps()
        Login.ToDaemon()
        Dim f = OpenMapList()
        Dim dash = cls_Globals._ctlDashboard
        ' All maps are removed, so the profile save hits the one-map minimum.
        UI(f, Sub() f.ctlMapList.btnMapsClear.PerformClick())
        ClickTool(cls_Globals.Forms.Form1, "Save Changes to Profile")
        Shows("You must specify at least 1 Map to save a profile.")
        ' The pause gives the client time to finish handling the refused save before the Save
        ' buttons are checked.
        Threading.Thread.Sleep(500)
        UI(dash, Sub()
                     Assert.True(dash.btnSaveChanges.Enabled, "dashboard Save")
                     Assert.True(cls_Globals.Forms.Form1.toolbar_Main.Tools("Save Changes to Profile").SharedProps.Enabled, "toolbar Save")
                     ' After the refusal the map grid still shows "Edit Mode", so the unsaved edit
                     ' is kept.
                     Assert.Contains("Edit Mode", f.ctlMapList.grdMaps.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub MapListEditsAreSavedIntoTheProfile()
        WithDaemon(AddressOf EditMapList)
    End Sub

    Private Shared Sub EditMapList()
        InstallMaps()
        Login.ToDaemon()
        Dim f = OpenMapList()
        Dim maps = f.ctlMapList
        UI(f, Sub()
                  Assert.False(maps.btnMapsApplyChanges.Visible)
                  Assert.Equal("gpm_cq", maps.cboGPM.Value)
                  ' Only the installed maps of the mod and game mode are offered.
                  Assert.Equal({"Camp Gibraltar", "Operation Harvest"}, Rows(maps.grdMapsAll).Where(Function(r) Not r.Hidden).Select(Function(r) CStr(r.Cells("MapName").Value)).ToArray)
                  ' Of the four installed maps, Minsk has only gpm_ti and Fall Of Berlin belongs
                  ' to another mod, which leaves Camp Gibraltar and Operation Harvest for gpm_cq.
                  ' Harvest is added here and Minsk removed from the running list.
                  PickMap(maps.grdMapsAll, "Operation Harvest", maps.btnMapsAdd)
                  PickMap(maps.grdMaps, "Minsk", maps.btnMapsRemove)
              End Sub)
        SaveProfile()
        ' The expected list is in saved order, as MapName|GameMode pairs.
        Dim edited = {"camp_gibraltar|gpm_cq", "suez_canal|gpm_cq", "operationharvest|gpm_cq"}
        ' saved is a function, so each call reads the profile from the daemon again. Select with
        ' an empty filter sorts the rows by [Order].
        Dim saved = Function() SavedProfile("RunningMaps").Select("", "[Order]").Select(Function(r) CStr(r("MapName")) & "|" & CStr(r("GameMode"))).ToArray
        Assert.Equal(edited, saved())
        ' Applied, the profile gives the game server file names.
        Comm.Profile.LoadProfile(Comm.Token, "default", False)
        Assert.Equal({"camp_gibraltar", "suez_canal", "operationharvest"}, ServerMaps())

        ' Without a game mode nothing can be added.
        UI(f, Sub() maps.cboGPM.Value = Nothing)
        ' The Add click is posted because the missing game mode is reported with a message box.
        f.BeginInvoke(New MethodInvoker(Sub() maps.btnMapsAdd.PerformClick()))
        Shows("You MUST select a Game Mode (GPM) prior to adding Maps!")

        ' Saved again with the form closed, the profile keeps the edited list.
        UI(f, Sub() f.Close())
        ' Closing the form clears the global reference, so the next save runs with no map-list
        ' screen open.
        WaitFor(Function() cls_Globals.Forms.frmMapList Is Nothing, 10, "the map list closed")
        ' A dashboard edit gives this save a change to write. The map list must come through
        ' unchanged from the profile.
        UI(cls_Globals._ctlDashboard, Sub() cls_Globals._ctlDashboard.txtGamespyPort.Text = "29901")
        SaveProfile()
        Assert.Equal(edited, saved())

        ' With the server stopped the screen edits the profile's list from the installed maps, and
        ' a start runs the first map of the saved list.
        Answers("Are you sure you want to STOP the BF2 Server?") = DialogResult.Yes
        ClickTool(cls_Globals.Forms.Form1, "Stop BF2 Server")
        ' The stop is posted through the toolbar and confirmed by the answer above. Waiting until
        ' the server reports it is not running ensures the following edits are made on a stopped
        ' server.
        WaitFor(Function() Not cls_Globals.svr.IsRunning, 30, "the server stopped")
        f = OpenMapList()
        maps = f.ctlMapList
        UI(f, Sub()
                  ' Removing Camp Gibraltar and adding it back moves it to the end, so the saved
                  ' order becomes suez_canal, operationharvest, camp_gibraltar.
                  PickMap(maps.grdMaps, "Camp Gibraltar", maps.btnMapsRemove)
                  PickMap(maps.grdMapsAll, "Camp Gibraltar", maps.btnMapsAdd)
              End Sub)
        SaveProfile()
        ClickTool(cls_Globals.Forms.Form1, "Launch BF2 Server")
        WaitFor(Function() Comm.Server.GetLastGameStatus(Comm.Token) = CInt(cls_Globals.GameStatus.Playing), 30, "the server started")
        Assert.Equal({"suez_canal", "operationharvest", "camp_gibraltar"}, ServerMaps())
        ' Map index 0 is suez_canal, the first map of the newly saved list.
        Assert.Equal(0, Comm.Map.GetCurrentMap(Comm.Token))
    End Sub

    <Fact>
    Public Sub GameSettingsEditsAreSavedIntoTheProfile()
        WithDaemon(AddressOf EditGameSettings)
    End Sub

    Private Shared Sub EditGameSettings()
        Login.ToDaemon()
        ClickTool(cls_Globals.Forms.Form1, "Settings")
        Dim f = WaitForForm(Of frmDaemonServerSettings2)()
        Dim dash = cls_Globals._ctlDashboard
        ' The form's fields are filled in later, so the wait lasts until the server name arrives.
        WaitFor(Function() f.txtServerName.Text <> "", 30, "the server's settings")
        UI(f, Sub()
                  ' The dashboard's Save is off until a setting changes, and the last assertion in
                  ' this block shows that these edits turn it on.
                  Assert.False(dash.btnSaveChanges.Enabled)
                  f.UltraTabControl1.SelectedTab = f.UltraTabControl1.Tabs("Unlocks")
                  f.ActiveControl = f.chkUnlockMin
                  ClickCheck(f.chkUnlockMin)
                  f.UltraTabControl1.SelectedTab = f.UltraTabControl1.Tabs("General")
                  f.ActiveControl = f.txtServerName
                  ' The typed name contains double quotes, and the profile is expected to hold it
                  ' without them.
                  f.txtServerName.Text = "My ""Edited"" Server"
                  ' Focus moves away from the name box before Save.
                  f.ActiveControl = f.txtPassword
                  Assert.True(dash.btnSaveChanges.Enabled)
              End Sub)
        SaveProfile()
        Dim saved = SavedProfile("GameInfo").Rows(0)
        Assert.Equal("My Edited Server", saved("ServerName"))
        Assert.True(CBool(saved("UnlockLevelMin")))
        Assert.False(CBool(saved("MaxRank")))
    End Sub

    <Fact>
    Public Sub NetworkSettingsFromTheDashboardAreSavedIntoTheProfile()
        WithDaemon(AddressOf EditNetworkSettings)
    End Sub

    Private Shared Sub EditNetworkSettings()
        Login.ToDaemon()
        ClickTool(cls_Globals.Forms.Form1, "Dashboard")
        Dim dash = cls_Globals._ctlDashboard
        UI(dash, Sub()
                     Assert.True(dash.UltraGroupBoxMisc.Enabled)
                     Assert.Equal("BF2 Network Settings", dash.UltraGroupBoxMisc.Text)
                     Assert.False(dash.btnSaveChanges.Enabled)
                     dash.txtBF2JoinPort.Text = "16600"
                     ClickCheck(dash.chkAllowNAT)
                     dash.txtRconPass.Text = "secret"
                     Assert.True(dash.btnSaveChanges.Enabled)
                 End Sub)
        ' The stored NAT flag is read before saving, and its opposite is expected afterwards,
        ' since one click toggles it whatever its start value.
        Dim nat As Boolean = Not CBool(SavedProfile("ServerInfo").Rows(0)("AllowNATNegotiate"))
        SaveProfile()
        Dim saved = SavedProfile("ServerInfo").Rows(0)
        Assert.Equal("16600", CStr(saved("GamePort")))
        Assert.Equal(nat, CBool(saved("AllowNATNegotiate")))
        Assert.Equal("secret", saved("RCONPassword"))
    End Sub

    ' ---------------------------------------------------------------- without the rights

    <Fact>
    Public Sub WithoutTheAdministratorRoleTheAdminFeaturesAreNotOffered()
        WithDaemon(AddressOf NoAdminRole)
    End Sub

    Private Shared Sub NoAdminRole()
        ' Ops is created with only these three rights, and none of them is an administrator right.
        AddAccount("ops", "pw1", "Ops", "", "r_Kick", "r_CreateProfiles", "r_EditBF2Settings")
        ' The client connects as ops on the daemon port stored in the domain data, instead of with
        ' the host's own account.
        Login.ConnectDaemon(CInt(AppDomain.CurrentDomain.GetData("daemonPort")), "ops", "pw1")
        Dim main = cls_Globals.Forms.Form1
        UI(main, Sub()
                     Assert.False(main.Toolbar_Screens.Tools("Admins").SharedProps.Enabled, "Admins")
                     Assert.False(main.Toolbar_Screens.Tools("Auto-Admin").SharedProps.Enabled, "Auto-Admin")
                     Assert.False(cls_Globals._ctlDashboard.UltraGroupBoxMisc.Enabled, "network settings")
                 End Sub)
        ' The player menu offers no account items; the options have no In-Game Admin tab.
        Dim menu = RightClickPlayer("Alpha")
        UI(menu, Sub()
                     ' Flatten searches nested menu items too. Each item's Tag holds its toolbar
                     ' tool, so the item is found by the tool's key.
                     Assert.False(Flatten(menu.Items).First(Function(i) TypeOf i.Tag Is ToolBase AndAlso CType(i.Tag, ToolBase).Key = "Register Hash").Available, "Register Hash")
                     Assert.False(Flatten(menu.Items).First(Function(i) TypeOf i.Tag Is ToolBase AndAlso CType(i.Tag, ToolBase).Key = "Create Admin Account").Available, "Create Admin Account")
                     ' The menu is closed, so it does not stay open over the options form.
                     menu.Close()
                 End Sub)
        ClickTool(main, "General Options")
        Dim f = WaitForForm(Of frmOptions)()
        UI(f, Sub()
                  Assert.False(f.tabOptions.Tabs("In Game Admin").Visible, "In Game Admin")
                  f.Close()
              End Sub)
        ' The daemon refuses the accounts to this user.
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() Comm.User.GetUsers(Comm.Token))
        ' ThrowsAny catches any exception, and IsType then requires the daemon's refusal to be
        ' exactly a PermissionException.
        Assert.IsType(Of PermissionException)(ex)
    End Sub

    <Fact>
    Public Sub LockedNetworkSettingsCannotBeEdited()
        WithDaemon(AddressOf LockedNetworkSettings)
    End Sub

    Private Shared Sub LockedNetworkSettings()
        ' The lock is set with the host's own account through the daemon service directly, before
        ' the client logs in.
        Dim token As String = RawLogin(DaemonHost.User, DaemonHost.Password)
        Dim daemon = Service(Of IDaemon)("Daemon")
        Dim info = daemon.GetDaemonInfo(token)
        info.DaemonInfo(0).NetSettingsLocked = True
        daemon.SetDaemonInfo(token, info)
        Login.ToDaemon()
        Dim dash = cls_Globals._ctlDashboard
        UI(dash, Sub()
                     ' Shown locked: the box is off and its title leaves room for the lock picture.
                     Assert.False(dash.UltraGroupBoxMisc.Enabled)
                     ' The title keeps five leading spaces, which matches the existing comment
                     ' about room for the lock picture.
                     Assert.Equal("     BF2 Network Settings", dash.UltraGroupBoxMisc.Text)
                 End Sub)
    End Sub

    ' ---------------------------------------------------------------- helpers (in the client's domain)

    ''' <summary>Waits for a message box with that text.</summary>
    Private Shared Sub Shows(ByVal text As String)
        ' The description names the awaited text, so a failed wait reports which message never
        ' appeared.
        WaitFor(Function() ShownText(text), 30, "the message """ & text & """")
    End Sub

    Private Shared Function MD5(ByVal text As String) As String
        ' The same library hash is used for expected passwords, so test values compare equal to
        ' what the daemon stores.
        Return LorlaLio.BF2.Server.Util.Password.GenerateMD5Hash(text)
    End Function

    ''' <summary>Types a new account into the Admins form and clicks Add User.</summary>
    Private Shared Sub AddUser(ByVal users As frmUsers, ByVal name As String, ByVal pw As String)
        ' Add User is posted because a refused name shows a message box, which would block a
        ' synchronous call.
        users.BeginInvoke(New MethodInvoker(Sub()
                                                users.txtUser.Text = name
                                                users.txtPass.Text = pw
                                                users.btnAddUser.PerformClick()
                                            End Sub))
    End Sub

    ''' <summary>Clicks Apply Changes on the Admins form and waits for its success message.</summary>
    Private Shared Sub Apply(ByVal users As frmUsers)
        ' The count of messages already shown is taken under the lock, so only messages that
        ' arrive after this click are searched.
        Dim before As Integer
        SyncLock Shown
            before = Shown.Count
        End SyncLock
        users.BeginInvoke(New MethodInvoker(Sub() users.btnApplyChanges.PerformClick()))
        WaitFor(Function()
                    SyncLock Shown
                        ' Skip(before) ignores earlier success messages, so a test that applies
                        ' twice waits for the second one.
                        Return Shown.Skip(before).Any(Function(t) t.Contains("User Accounts have been Successfully Updated"))
                    End SyncLock
                End Function, 30, "the accounts to be saved")
    End Sub

    ''' <summary>The grid row of that user, or Nothing (read on the UI thread).</summary>
    Private Shared Function Row(ByVal users As frmUsers, ByVal name As String) As UltraGridRow
        Dim r As UltraGridRow = Nothing
        ' Rows are read on the UI thread. FirstOrDefault returns Nothing for a missing user, which
        ' the delete waits rely on.
        UI(users, Sub() r = users.grdUsers.Rows.Cast(Of UltraGridRow).FirstOrDefault(Function(x) CStr(x.Cells("Username").Value) = name))
        Return r
    End Function

    ''' <summary>Clicks the button of a grid cell, as the user would (posted: it may open a dialog).</summary>
    Private Shared Sub ClickCellButton(ByVal grid As UltraGrid, ByVal row As UltraGridRow, ByVal key As String)
        grid.BeginInvoke(New MethodInvoker(
            Sub()
                Dim view = grid.Controls.OfType(Of DataGridView).First
                ' The DataGridView column is found through its Tag, the UltraGridColumn with the
                ' given key. The click is then raised for that column and the row's index.
                Dim col = view.Columns.Cast(Of DataGridViewColumn).First(Function(c) TypeOf c.Tag Is UltraGridColumn AndAlso CType(c.Tag, UltraGridColumn).Key = key)
                GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(view, {New DataGridViewCellEventArgs(col.Index, row.Index)})
            End Sub))
    End Sub

    Private Shared Function GroupCombo(ByVal users As frmUsers) As ComboBoxTool
        Return CType(users.UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), ComboBoxTool)
    End Function

    ''' <summary>Clicks a check box as the user would (UI thread).</summary>
    Private Shared Sub ClickCheck(ByVal box As CheckBox)
        ' Control's protected OnClick is called by reflection, so the box's own click handling
        ' runs. Callers wrap it in UI.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>A file path of its own for this test (in the temp folder).</summary>
    Private Shared Function TempFile(ByVal name As String) As String
        ' A GUID in "N" format makes the folder name unique for each call.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "admintests" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Return Path.Combine(dir, name)
    End Function

    ''' <summary>The daemon's service of that name, reached directly (not through the client).</summary>
    Private Shared Function Service(Of T)(ByVal name As String) As T
        ' The service proxy is created by .NET remoting with Activator.GetObject, on the daemon
        ' port stored in this domain's data.
        Return CType(Activator.GetObject(GetType(T), "tcp://127.0.0.1:" & CStr(AppDomain.CurrentDomain.GetData("daemonPort")) & "/BF2/" & name & ".soap"), T)
    End Function

    Private Shared Function Session() As ISession
        Return Service(Of ISession)("Session")
    End Function

    ''' <summary>A session of that user opened directly on the daemon (another admin's client); its token.</summary>
    Private Shared Function RawLogin(ByVal user As String, ByVal pw As String) As String
        ' The login takes two steps: the challenge for the user is fetched, the password is hashed
        ' with it, and the result is sent with the client's version.
        Dim challenge As String = Session().GetChallengeHash(user)
        Return Session().Login(user, LorlaLio.BF2.Server.Util.Password.GeneratePasswordHash(challenge, pw), cls_Globals._ClientVersion)
    End Function

    ''' <summary>
    ''' Adds an account directly on the daemon before the client logs in; a group other than
    ''' Administrators is created with just the given rights.
    ''' </summary>
    Private Shared Sub AddAccount(ByVal user As String, ByVal pw As String, ByVal group As String, ByVal hash As String, ParamArray rights As String())
        ' The host's own credentials open a short session to add the account. It is logged out at
        ' the end.
        Dim token As String = RawLogin(DaemonHost.User, DaemonHost.Password)
        Dim svc = Service(Of IUser)("User")
        Dim ds = svc.GetUsers(token)
        ' The group is created only when it is missing, and only then are its rights added, each
        ' with the value "1".
        If ds.Groups.Select("GroupName = '" & group & "'").Length = 0 Then
            ds.Groups.AddGroupsRow(group)
            For Each r In rights
                ds.GroupProperties.AddGroupPropertiesRow(group, r, "1")
            Next
        End If
        ds.Users.AddUsersRow(user, MD5(pw), True, "", group)
        ' An empty hash adds no Hash property.
        If hash <> "" Then ds.UserProperties.AddUserPropertiesRow(user, "Hash", hash)
        svc.SaveUsers(token, ds)
        Session().Logout(token)
    End Sub

    Private Shared Function Bold(ByVal users As frmUsers, ByVal name As String) As Boolean
        Dim b As Boolean
        ' The row font's Bold is a DefaultableBoolean, so only an explicit True counts as
        ' connected.
        UI(users, Sub() b = Row(users, name).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True)
        Return b
    End Function

    ''' <summary>The player's in-game id on the server.</summary>
    Private Shared Function PlayerID(ByVal name As String) As Integer
        ' Single fails unless exactly one player of that name is on the server.
        Return CInt(Comm.Player.GetPlayerList(Comm.Token).PlayerList.Select("Name = '" & name & "'").Single()("PlayerID"))
    End Function

    ''' <summary>
    ''' Right-clicks the player's row in the players grid (a right mouse press on the grid) and
    ''' opens the grid's context menu there.
    ''' </summary>
    Private Shared Function RightClickPlayer(ByVal name As String) As ContextMenuStrip
        Dim f = WaitForForm(Of frmPlayers)()
        Dim menu As ContextMenuStrip = Nothing
        ' Each pass right-presses the middle of every visible row in the first displayed column.
        ' It then reads the players form's "Player" caption to see which player that press
        ' selected.
        WaitFor(Function()
                    UI(f, Sub()
                              Dim view = f.grdPlayers.Controls.OfType(Of DataGridView).First
                              Dim col = view.Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(c) c.Displayed)
                              ' No displayed column yet means the grid is not ready, so the pass
                              ' ends and the wait tries again.
                              If col Is Nothing Then Exit Sub
                              For i = 0 To view.RowCount - 1
                                  Dim rect = view.GetCellDisplayRectangle(col.Index, i, True)
                                  Dim args As New MouseEventArgs(MouseButtons.Right, 1, rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2, 0)
                                  GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(view, {args})
                                  If f.ToolBar.Tools("Player").SharedProps.Caption = name Then
                                      menu = view.ContextMenuStrip
                                      ' The menu is shown at the press point for the row that
                                      ' matched, and a found menu ends the wait.
                                      menu.Show(view, args.Location)
                                      Exit For
                                  End If
                              Next
                          End Sub)
                    Return menu IsNot Nothing
                End Function, 30, "the player " & name & " in the grid")
        Return menu
    End Function

    ''' <summary>Clicks the item of that tool in the open menu (posted; the menu then closes).</summary>
    Private Shared Sub ClickMenu(ByVal menu As ContextMenuStrip, ByVal key As String)
        menu.BeginInvoke(New MethodInvoker(
            Sub()
                Dim item = Flatten(menu.Items).First(Function(i) TypeOf i.Tag Is ToolBase AndAlso CType(i.Tag, ToolBase).Key = key)
                ' A hidden or disabled item fails here with its key, instead of silently doing
                ' nothing.
                Assert.True(item.Enabled AndAlso item.Available, key & " is not offered")
                ' The menu is closed before the click, and the item's own click then runs.
                menu.Close()
                item.PerformClick()
            End Sub))
    End Sub

    ''' <summary>The maps installed beside the game server, as the daemon lists them (maps.xml in its folder).</summary>
    Private Shared Sub InstallMaps()
        Dim ds As New dsdMapInfo
        ' Camp Gibraltar has both modes, Minsk only gpm_ti, Operation Harvest only gpm_cq, and
        ' Fall Of Berlin another mod, which sets the maps offered for gpm_cq.
        ds.AvailMapList.AddAvailMapListRow(0, "camp_gibraltar", "Camp Gibraltar", "bf2142", "gpm_cq,gpm_ti", "16,32,64")
        ds.AvailMapList.AddAvailMapListRow(1, "minsk", "Minsk", "bf2142", "gpm_ti", "32,64")
        ds.AvailMapList.AddAvailMapListRow(2, "operationharvest", "Operation Harvest", "bf2142", "gpm_cq", "16,32,64")
        ds.AvailMapList.AddAvailMapListRow(3, "fall_of_berlin", "Fall Of Berlin", "othermod", "gpm_cq", "32")
        ds.WriteXml(Path.Combine(CStr(AppDomain.CurrentDomain.GetData("profilesDir")), "maps.xml"))
    End Sub

    Private Shared Function Rows(ByVal grid As UltraGrid) As List(Of UltraGridRow)
        Dim list As List(Of UltraGridRow) = Nothing
        ' The rows are copied into a list on the UI thread, so callers can enumerate them
        ' afterwards.
        UI(grid, Sub() list = grid.Rows.Cast(Of UltraGridRow).ToList)
        Return list
    End Function

    ''' <summary>Opens Screens > Maplist and waits for its three maps and the installed maps offered.</summary>
    Private Shared Function OpenMapList() As frmMapList
        ClickTool(cls_Globals.Forms.Form1, "Maplist")
        Dim f = WaitForForm(Of frmMapList)()
        ' The form is ready once it holds its three running maps and at least one installed map is
        ' not hidden.
        WaitFor(Function() Rows(f.ctlMapList.grdMaps).Count = 3 AndAlso Rows(f.ctlMapList.grdMapsAll).Any(Function(r) Not r.Hidden), 30, "the map list and the installed maps")
        Return f
    End Function

    ''' <summary>Selects the map shown under that name and clicks the button; on the UI thread.</summary>
    Private Shared Sub PickMap(ByVal grid As UltraGrid, ByVal name As String, ByVal button As Infragistics.Win.Misc.UltraButton)
        ' Rows copies the grid's rows through UI, and then the named map is selected before the
        ' button is clicked.
        Rows(grid).First(Function(r) CStr(r.Cells("MapName").Value) = name).Selected = True
        button.PerformClick()
    End Sub

    ''' <summary>The game server's map list, by file name.</summary>
    Private Shared Function ServerMaps() As String()
        Return Comm.Map.GetMapList(Comm.Token).RunningMaps.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("MapName"))).ToArray
    End Function

    ''' <summary>Clicks File > Save Changes to Profile and waits for the saved message.</summary>
    Private Shared Sub SaveProfile()
        Dim saves = Function()
                        SyncLock Shown
                            ' Matching save messages are counted under the lock, and the wait
                            ' below needs that count to grow past the value from before the click.
                            Return Shown.Where(Function(t) t.Contains("Profile: 'default' Successfully Saved.")).Count
                        End SyncLock
                    End Function
        Dim before = saves()
        ClickTool(cls_Globals.Forms.Form1, "Save Changes to Profile")
        WaitFor(Function() saves() > before, 30, "the profile saved")
    End Sub

    ''' <summary>A table of the profile "default" as the daemon holds it.</summary>
    Private Shared Function SavedProfile(ByVal table As String) As DataTable
        Return Comm.Profile.GetProfile(Comm.Token, "default").Tables(table)
    End Function

    Private Shared Function OpenAdmins() As frmUsers
        ClickTool(cls_Globals.Forms.Form1, "Admins")
        Dim f = WaitForForm(Of frmUsers)()
        ' The form is returned only after its accounts have loaded from the daemon.
        WaitFor(Function() f.dsUsers.Users.Count > 0, 30, "the accounts")
        Return f
    End Function
End Class
