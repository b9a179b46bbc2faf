' Lets the user pick or edit a saved server login and connect with it. The server list lives in a
' dataset that is loaded from XML\Servers.xml on Load and written back on login and on close, with
' the edit controls data-bound to its Servers table. btnLogin_Click copies the bound values into
' SvrParams and calls _Glo.Connect. On success it prepares the daemon or R-Con session, starts the
' refresh threads and closes the form; on failure it leaves the form open. _ExitApp and
' cfg.IsConnected decide in the Closing handler whether closing just hides the login, exits the
' application, or asks the user first.
Imports BF2CC.cls_Globals

Public Class frmLogin

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Set after InitializeComponent so it overrides the designer width.
        Me.Width = 376
        ' The port text is parsed with CInt in btnLogin_Click, where a non-numeric value would
        ' abort the login attempt.
        txtPort.NumericInputOnly = True
    End Sub

#Region "Variables/Properties"
    ''' <summary>
    ''' Load closes the form given here once its own setup is done, so the splash stays visible
    ''' until the login form is ready.
    ''' </summary>
    Public WriteOnly Property SplashScreen() As Form
        Set(ByVal Value As Form)
            fSplash = Value
        End Set
    End Property
    Private fSplash As Windows.Forms.Form
    ''' <summary>
    ''' Yes marks a login attempt and Abort comes from Quit, which the Closing handler uses to exit
    ''' without a second prompt. Retry or OK is left after a failed connect; Load skips the
    ''' automatic login when the value is Retry.
    ''' </summary>
    Public _ExitApp As DialogResult
    ''' <summary>
    ''' Set before Application.Exit, which on Mono raises this form's Closing again.
    ''' </summary>
    Private _Exiting As Boolean
    Private _PasswordWidth As Long
    Private _PasswordLeft As Long
    Private _Glo As cls_Globals
    Public Property Glo() As cls_Globals
        Get
            Return _Glo
        End Get
        Set(ByVal Value As cls_Globals)
            _Glo = Value
        End Set
    End Property
#End Region
#Region "Login Form Sub routines"
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Me.Cursor = Cursors.WaitCursor

        'set the servers.xml file to read only temporarily
        StopRefreshingThreads()
        ' The list and last server are saved before the empty-selection check, so edits are kept
        ' even when the login stops there.
        dsServerLogins.WriteXml(Application.StartupPath & "\XML\Servers.xml")
        _Config.SetCfgSetting("LastServer", CStr(cboServers.Value))
        _Config.SaveCfgFile()
        If cboServers.Value Is Nothing Then
            MessageBox.Show("Add a Server to Connect to!", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' A failure here, such as a non-numeric port in CInt, is logged and the connect attempt
        ' below is skipped.
        Try
            ' SvrParams is filled from the bound controls before _Glo.Connect runs in the next
            ' block.
            SvrParams.Name = cboServers.Text
            SvrParams.IP = txtIP.Text.Trim
            SvrParams.Port = CInt(txtPort.Text.Trim)
            SvrParams.User = txtUsername.Text.Trim
            SvrParams.PW = txtPassword.Text.Trim
            SvrParams.ConnectionType = CStr(optConnectionType.Value)
            ' Yes stays only if Connect succeeds; a False result replaces it with Retry or OK
            ' below.
            _ExitApp = DialogResult.Yes
            SetStatusText("Connecting to: " & SvrParams.IP, False, 0)

        Catch ex As Exception
            Log("ERROR in 2142CC.frmLogin.btnLogin_Click - " & ex.Message, LogType.App_Errors)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Try
            If _Glo.Connect Then
                cfg.UserDisconnected = False
                If cfg.ConnectionType = ConnectionType.Daemon Then
                    _Roles = Comm.Session.GetRoles(Comm.Token)
                    cfg.MaxBanTime = -1

                    ' Stored here so the Finally block can reset the dashboard buttons; on the
                    ' R-Con path it keeps whatever value it already had.
                    _ctlDashboard = Forms.Form1.ctlDashboard
                    svr.IsRunning = Comm.Process.IsRunning(Comm.Token)
                    If svr.IsRunning = False Then
                        SetServerIsNotRunning()
                    Else
                        ' A server still starting is waited on; every other status goes straight
                        ' to ServerRunning.
                        Dim status As GameStatus = CType(Comm.Server.GetLastGameStatus(Comm.Token), GameStatus)
                        Select Case status
                            Case GameStatus.Starting
                                WaitForBF2ServerToStart()
                            Case Else
                                ServerRunning()
                        End Select
                    End If

                    clsProfiles.Initialize()
                    Try
                        dsDaemonInfo.Clear()
                        ' A failure here is only logged, so the login still completes without the
                        ' daemon info.
                        dsDaemonInfo = Comm.Daemon.GetDaemonInfo(Comm.Token)
                        ParseDaemonInfo()
                    Catch ex As Exception
                        Log("ERROR in 2142CC.frmLogin.btnLogin_Click - Unable to Get Daemon Info - " & ex.Message, LogType.App_Errors)
                    End Try

                    StartLoggingRefresh()
                Else
                    ' R-Con connections skip roles, profiles and daemon info and only fetch the
                    ' current map list.
                    cls_Threads.GetCurrentMaplist(cls_Threads.SendMapListToWhatControl.MapControl)
                End If


                Dim GUI As New cls_GUI
                GUI.AdjustGUIForConnectionType()

                SetToolBarButtons()

                Dim remember As Boolean = _Config.GetCfgSetting("RememberForms")
                Dim Tabs As Boolean = _Config.GetCfgSetting("GUI_Options/EnableMDITabs")
                Dim doDefaultLoadMDIFormLayout As Boolean = False
                If remember And Tabs Then
                    Dim path As String = Application.StartupPath & "\XML\TabLayout.xml"
                    If System.IO.File.Exists(path) Then
                        If Not cfg.MDITabHasBeenLoaded Then
                            StartRefreshingThreads(False)
                            doDefaultLoadMDIFormLayout = True
                            Forms.Form1.UltraTabbedMdiManager.LoadFromXml(path)
                            cfg.MDITabHasBeenLoaded = True
                        End If
                    End If
                End If

                If Not doDefaultLoadMDIFormLayout Then
                    StartRefreshingThreads(False)
                End If

                ' Set before Me.Close so the Closing handler returns early instead of asking
                ' whether to quit.
                cfg.IsConnected = True
                If cfg.ConnectionType = ConnectionType.Daemon Then
                    GetSessions()
                End If

                Me.Close()
            Else

                ' The form is not closed on failure, so the user can correct the details and try
                ' again.
                If cfg.ConnectToLastServer = False Then
                    _ExitApp = DialogResult.Retry
                Else
                    _ExitApp = DialogResult.OK
                End If

            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmLogin.btnLogin_Click 222 - " & ex.Message, LogType.App_Errors)
        Finally
            ' Runs on success, on a failed connect and after a logged exception alike.
            If _ctlDashboard IsNot Nothing Then

                _ctlDashboard.SetButtonState(False)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' Registers the form globally and restores the saved server list and last selection. It then
    ''' closes the splash, makes sure the log window exists and may start an automatic login.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Forms.frmLogin = Me
        _PasswordWidth = txtPassword.Width
        _PasswordLeft = txtPassword.Left

        'load the dataset op Server Login info
        'This will be saved on login, and load here on form load

        '1. Make sure there is a place to store data
        CheckFolderandCreate(Application.StartupPath & "\XML")
        '2. Load the Servers.xml file
        Try
            Dim CfgPath As String = Application.StartupPath & "\XML\Servers.xml"
            If System.IO.File.Exists(CfgPath) Then
                dsServerLogins.ReadXml(CfgPath)
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmLogin.frmLogin_Load - Unable to Load Servers.xml " & ex.Message, LogType.App_Errors)
        End Try

        '3. Add in a server if there are none
        With dsServerLogins
            ' Seeds one local demo entry on first run so the combo never starts empty. The column
            ' order is Name, IP, Port, User, Pass, ConnectionType, the same order
            ' btnAddServer_Click uses.
            If .Tables("Servers").Rows.Count = 0 Then
                .Tables("Servers").Rows.Add(New Object() {"BF2 Local Demo Server (R-Con)", "127.0.0.1", "4711", "admin", "admin", "BF2 R-Con ONLY"})
                dsServerLogins.AcceptChanges()
            End If
        End With

        '4. Load the Datasets with data
        cboServers.DataSource = dsServerLogins.Servers
        ' Two-way bindings write edits back into the dataset, which is what WriteXml later saves.
        txtIP.DataBindings.Add("Text", dsServerLogins.Servers, "IP")
        txtPort.DataBindings.Add("Text", dsServerLogins.Servers, "Port")
        txtUsername.DataBindings.Add("Text", dsServerLogins.Servers, "User")
        txtPassword.DataBindings.Add("Text", dsServerLogins.Servers, "Pass")
        optConnectionType.DataBindings.Add("Value", dsServerLogins.Servers, "ConnectionType")

        'try and load the last server
        Try
            ' Config must be initialized before LastServer is read.
            If Not _Glo.IsConfigInitialized Then
                _Glo.InitializeConfigSettings()
            End If

            Dim sLastServer As String = _Config.GetCfgSetting("LastServer")
            ' An empty value skips the restore; a name no longer in the list keeps the current
            ' selection but still updates the label.
            If sLastServer.Length <> 0 Then
                If cboServers.IsItemInList(sLastServer) Then
                    cboServers.Value = sLastServer
                End If
                SetGUI(CStr(optConnectionType.Value))
            End If
        Catch ex As Exception
            'do nothing
        End Try

        'hide splash screen
        If fSplash IsNot Nothing Then
            fSplash.Close()
        End If

        ' Created once as an MDI child of Form1 and reused on later logins.
        If Forms.frmLog Is Nothing Then
            Dim F As New frmLog
            F.MdiParent = Forms.Form1
            F.Text = "Log"
            Forms.frmLog = F
        End If

        ' Hides the form and runs the login handler directly, unless a failed attempt on this form
        ' already set Retry.
        If cfg.ConnectToLastServer And _ExitApp <> DialogResult.Retry Then
            Me.Visible = False
            btnLogin_Click(Me, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Errors are logged, not thrown, so a missing folder only shows up later when reading or
    ''' writing Servers.xml.
    ''' </summary>
    Private Sub CheckFolderandCreate(ByVal path As String)
        'checks if a folder exists, if not, create the folder
        Try
            If System.IO.Directory.Exists(path) = False Then
                System.IO.Directory.CreateDirectory(path)
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmLogin.CheckFolderandCreate - " & path & " - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' After a confirmed delete, selects the row just before the deleted one, or the new first row
    ''' if the first was deleted. Example: deleting row 3 of 5 selects row 2; deleting row 0 selects
    ''' the row that moved into position 0.
    ''' </summary>
    Private Sub btnDelServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelServer.Click
        Try
            Dim ServerName As String = CStr(cboServers.Value)
            Dim res As DialogResult = MessageBox.Show("Are you sure you want to delete """ & ServerName & """?", AppName, _
                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If res = DialogResult.Yes Then
                Dim index As Short
                Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow = cboServers.SelectedRow
                ' Taken before Delete, since the row object no longer belongs to the list
                ' afterwards.
                index = CShort(row.Index)
                Dim drServer As dsdServerLogins.ServersRow = dsServerLogins.Servers.FindByName(CStr(cboServers.Value))
                cboServers.BeginUpdate()
                drServer.Delete()
                ' AcceptChanges removes the deleted row from the table at once, so the row count
                ' below already excludes it.
                dsServerLogins.AcceptChanges()

                If index > 0 Then index -= 1S
                If cboServers.Rows.Count > 0 Then cboServers.SelectedRow = cboServers.Rows(index)
                cboServers.EndUpdate()

            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmLogin.btnDelServer_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        Dim res As DialogResult = MessageBox.Show("Are you sure you want to Quit?", AppName, _
            MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If res = DialogResult.Yes Then
            ' Abort lets the Closing handler call Application.Exit without asking a second time.
            _ExitApp = DialogResult.Abort
            Me.Close()
            Forms.Form1.Close()
        End If
    End Sub
    Private Sub btnAddServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddServer.Click
        Dim done As Boolean
        Dim NewServer As DataRow
        Dim ServerName As String
        Try

            ' Prompts again while the name is already taken; an empty name, which is what InputBox
            ' returns on Cancel, ends the loop without adding anything.
            Do Until done = True
                ServerName = InputBox("Enter the name for the new Server:", "Add a new Server")
                If ServerName.Length <> 0 Then
                    ' Rows.Find searches the table's primary key, which FindByName shows is the
                    ' server name.
                    NewServer = dsServerLogins.Tables("Servers").Rows.Find(ServerName)
                    If NewServer Is Nothing Then
                        dsServerLogins.Tables("Servers").Rows.Add(New Object() {ServerName, "127.0.0.1", "4711", "Username", "Password", "BF2 R-Con ONLY"})
                        cboServers.Value = ServerName
                        done = True
                    Else
                        MessageBox.Show("A server exists with that name already.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else 'if the name is nothing, the user probably clicked Cancel
                    done = True
                End If
            Loop
        Catch ex As Exception
            Log("ERROR in 2142CC.frmLogin.btnAddServer_Click - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

#End Region

#Region "Form Closing/GUI adjustments"
    ''' <summary>
    ''' Saves the list on every close, then returns at once when connected so the application keeps
    ''' running. Quit exits directly; every other close asks first, and answering No or Cancel
    ''' cancels the close.
    ''' </summary>
    Private Sub frmLogin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Application.Exit raises Closing again; this guard keeps the save and prompt from
        ' repeating.
        If _Exiting Then Exit Sub
        'save servers.xml file
        dsServerLogins.WriteXml(Application.StartupPath & "\XML\Servers.xml")
        _Config.SetCfgSetting("LastServer", CStr(cboServers.Value))
        _Config.SaveCfgFile()
        If cfg.IsConnected Then Exit Sub 'if we are connected, don't quit

        If _ExitApp = DialogResult.Abort Then
            _Exiting = True
            Application.Exit()
            Exit Sub
        End If

        ' Reached only when not connected, so this prompt appears for every close that did not
        ' come from Quit.
        If _ExitApp <> DialogResult.Yes Or cfg.IsConnected = False Then
            Dim res As DialogResult = MessageBox.Show("Are you sure you want to Quit the 2142cc Client?", AppName, _
                           MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If res = DialogResult.Yes Then
                _Exiting = True
                Application.Exit()
            Else
                e.Cancel = True
            End If
        End If

    End Sub
    Private Sub optConnectionType_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optConnectionType.ValueChanged
        SetGUI(CStr(optConnectionType.Value))
    End Sub
    ''' <summary>
    ''' Matches the strings stored in the ConnectionType column; any other value leaves the label
    ''' unchanged.
    ''' </summary>
    Private Sub SetGUI(ByVal val As String)
        Select Case val
            Case "BF2CCDaemon"
                lblUsername.Text = "Username:"
            Case "BF2 R-Con ONLY"
                lblUsername.Text = "Chat Name:"
        End Select
    End Sub

    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MessageBox.Show("Implement BF2 Ded Server Startup Wizard Here.")
    End Sub

    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _ExitApp = DialogResult.Retry
        Me.Close()
    End Sub

    Private Sub frmLogin_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clears the global reference that Load set, so other code no longer sees a login form.
        Forms.frmLogin = Nothing
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Goes through the Closing handler, so the user is asked before the application quits.
        Me.Close()
    End Sub

    Private Sub Button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button.Click
        ' Closing still prompts here, because the form is not connected at this point.
        _ExitApp = DialogResult.Retry
        Me.Close()
    End Sub
#End Region


End Class
