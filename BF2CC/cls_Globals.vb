' Shared state and helpers that link the main window to a remote game server, reached either over
' R-Con or through a daemon. Connect picks the connection type; worker threads then poll server
' snapshots, player lists, chat and daemon log lines, and each result is passed to the main form's
' UI thread with Invoke or BeginInvoke before any control is touched. Daemon log lines drive the
' server state. A start line leads to WaitForBF2ServerToStart, whose success event restarts the
' refresh threads and calls ServerRunning, and a stop or failure line calls BF2ServerIsStopped.
' ServerRunning and BF2ServerIsStopped both end in SetToolBarButtons, which reads svr.IsRunning
' and HasRole, so IsRunning has to be set first. The cfg, svr and SvrParams structures and the
' KeepRunning flags in cfg.T are the state that all threads share.
Option Explicit On

Imports LorlaLio.BF2.Server.Data
Imports LorlaLio.BF2.Server.Util
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports System.Xml

Partial Public Class cls_Globals

#Region "Declarations"
    ''' <summary>
    ''' Each delegate matches the signature of the shared method it wraps, so a worker thread can
    ''' hand that call to the main form's UI thread through Invoke, which waits, or through
    ''' BeginInvoke, which returns at once.
    ''' </summary>
    Public Delegate Sub dServerRunning()
    Public Delegate Sub dBF2ServerIsStopped()
    Public Delegate Sub dWaitForBF2ServerToStart()
    Private Delegate Sub dScrollLogToBottom()
    Public Delegate Function dSetErrors(ByVal i As Integer) As Object
    Private Delegate Function dSetStatusText(ByVal txt As String, ByVal bClearStatusText As Boolean, ByVal Delay As Short) As Object
    Private Delegate Sub dDoServerRefresh(ByVal dt As DataTable)
    Public Shared _ClientVersion As String = "200"      '2.0.0

    'Typed Global DataSets
    Public Shared _dtPlayers As dsdPlayerList.PlayerListDataTable

    ''' <summary>
    ''' Used as the caption of every message box raised from this class.
    ''' </summary>
    Public Shared AppName As String 'App Name
    ''' <summary>
    ''' These are shared WithEvents fields. The Handles clauses below attach to whatever instance
    ''' each field holds, so assigning a new instance moves the handlers to it.
    ''' </summary>
    Public Shared WithEvents _clsRefreshPlayers As New cls_RefreshPlayers
    Public Shared WithEvents _clsRefreshServer As New cls_RefreshServer
    Public Shared WithEvents _clsWaitforserverstart As New clsWaitForServerStart

    ''' <summary>
    ''' DoServerRefresh starts this thread only while the field is Nothing, and nothing here clears
    ''' it. Later snapshots therefore never start a second countdown thread.
    ''' </summary>
    Public Shared _tElapsedTime As Thread

    'Toolbar Action Handlers
    Public Shared _ctlLog As ctlLog
    ''' <summary>
    ''' These are set from outside this class. AnaylyzeLogsForEvents and StartBF2Server use these
    ''' controls directly, and SetToolBarButtons fills _ctlDashboard from the main form when it is
    ''' Nothing.
    ''' </summary>
    Public Shared _ctlMap As ctlMapChange
    Public Shared _ctlDashboard As ctlDashboard

    'Objects
    Public Shared _Config As New cls_Config
    Public Shared Forms As New cls_Forms
    Public Shared Profiles As New clsProfiles
    ''' <summary>
    ''' Unlike the fields around it, this one is per instance, not Shared.
    ''' </summary>
    Public Threads As New cls_Threads

    'For performing custom actions with the Admin Tools
    Public Shared _KickReasonsHashTable As New Hashtable    'When doing Custom Actions, BF2 server has an Int Reason Code
    Public Shared _MapsHashTable As New Hashtable
    ''' <summary>
    ''' Role names granted to the logged-in daemon user. RoleInArray searches this array for every
    ''' HasRole check in daemon mode.
    ''' </summary>
    Public Shared _Roles As String()

    'BF2 Daemon Settings
    Public Shared dsDaemonInfo As New dsdDaemonInfo     'Dataset of DaemonInfo

    'Declare Structures
    Public Shared cfg As Config                         'This Structure is used as storage for each item as it is selected in either the 2142CC GUI or 2142CC API.xml
    Public Shared svr As ServerInfo                     'This Structure is used as storage for each item as it is selected in either the 2142CC GUI or 2142CC API.xml
    Public Shared SvrParams As ServerParams             'This structure is used for storage of current server Credentials / Access Info that is being connected to

    'Local private variables
    Private _IsConfigInitialized As Boolean
    ''' <summary>
    ''' SetStatusText writes this just before it starts a clearing thread, and ClearStatusText reads
    ''' it when that thread begins to sleep. One slot serves every clearing thread, so each thread
    ''' uses the latest delay written before it reads.
    ''' </summary>
    Private Shared _intClearStatusTextDelay As Short    'Private variable used in the Threaded immplmentation of ClearStatusText()
    ''' <summary>
    ''' Counts Log calls of type App_Errors. SetErrors(0) is the only reset.
    ''' </summary>
    Private Shared _intErrors As Integer                'Private variable used to create the ErrorCount
    ''' <summary>
    ''' PerformPlayerAction captures this row as the target of a kick or ban.
    ''' </summary>
    Public Shared _SelectedPlayerRow As DataRow         'PlayerList Form's Selected Player row

    Public Shared ShowTKPunishAnnouncements As Short    'Number of Times to Show the TK punish Tips during a level
#End Region

#Region "Event Handlers"
    'Monitor for Updated (Refreshed) Server Data
    Private Shared Sub _clsRefreshServer_ReturnServerDataTable(ByVal dt As DataTable) Handles _clsRefreshServer.ReturnServerDataTable
        ' The refresh class raises this event on its own thread. The table is packed into an
        ' argument array and DoServerRefresh runs through Invoke on the UI thread, so the refresh
        ' thread waits until the status labels are updated.
        Dim Params() As Object = {dt}
        Dim d As New dDoServerRefresh(AddressOf DoServerRefresh)
        Forms.Form1.Invoke(d, Params)
    End Sub

    'Monitor for Updated (Refreshed) Player Data
    Private Shared Sub _clsRefreshPlayers_ReturnPlayersDataSet(ByVal dt As DataTable) Handles _clsRefreshPlayers.ReturnPlayersDataSet
        ' The shared table is replaced before the grid update is marshalled, so UpdatePlayersGrid
        ' reads the new rows. When the players window is closed, the table is still stored but no
        ' update runs. dServerRunning is reused here only because it takes no parameters.
        _dtPlayers = CType(dt, dsdPlayerList.PlayerListDataTable)
        If Forms.frmPlayers IsNot Nothing Then Forms.Form1.Invoke(New dServerRunning(AddressOf Forms.frmPlayers.UpdatePlayersGrid))
    End Sub

    'Monitor for BF2 Dedicated Server Start-Up Success
    Private Shared Sub _clsWaitforserverstart_ServerFailedToStart() Handles _clsWaitforserverstart.ServerFailedToStart
        ' Only the message appears on this path; no refresh threads are started.
        MessageBox.Show("Unable to Determine if the BF2 Dedicated server has started")
    End Sub
    ''' <summary>
    ''' The order matters. First the status is reset, then the refresh threads start
    ''' (StartRefreshingThreads marshals itself to the UI thread), then ServerRunning sets IsRunning
    ''' before the toolbar is rebuilt. DontLoadPlayersForm is passed through and keeps the players
    ''' window from opening.
    ''' </summary>
    Private Shared Sub _clsWaitforserverstart_ServerHasStartedSuccessfully(ByVal DontLoadPlayersForm As Boolean) Handles _clsWaitforserverstart.ServerHasStartedSuccessfully
        'Restart the Player Refresh, Server Refresh, and Chat Refresh Threads
        SetStatusText("Idle", False)
        StartRefreshingThreads(DontLoadPlayersForm)
        ServerRunning()
    End Sub


#End Region

#Region "Public Properties"
    Public Property IsConfigInitialized() As Boolean
        Get
            Return _IsConfigInitialized
        End Get
        Set(ByVal Value As Boolean)
            _IsConfigInitialized = Value
        End Set
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Hands this instance to the shared config object. Because _Config is shared, it holds
    ''' whichever instance was constructed last.
    ''' </summary>
    Public Sub New()
        _Config.Glo = Me
    End Sub

    ''' <summary>
    ''' Only clears flags and raises the wait thread's Abort request; no thread is joined or aborted
    ''' here. The chat and elapsed-time loops in this class keep looping while their flag is false,
    ''' idling or showing ' -- ' instead of exiting.
    ''' </summary>
    Public Shared Sub StopRefreshingThreads()
        'KeepRunning they to enable them to die a graceful death even after the previous thread is dead
        cfg.T.ServerSnapShotKeepRunning = False
        cfg.T.PlayerSnapShotKeepRunning = False
        cfg.T.ChatKeepRunning = False
        cfg.T.ElapsedTimeKeepRunning = False

        'Check if Wait For Server Start Thead is still running - flag it to abort
        If cls_Threads._tWaitingForServerToStart IsNot Nothing AndAlso cls_Threads._tWaitingForServerToStart.IsAlive Then
            If _clsWaitforserverstart IsNot Nothing Then _clsWaitforserverstart.Abort = True
        End If
    End Sub
    ''' <summary>
    ''' App_Errors lines are counted and the Errors panel is updated even when the log control does
    ''' not exist yet; SetErrors marshals itself to the UI thread. In that case the message text
    ''' itself is dropped.
    ''' </summary>
    Public Shared Sub Log(ByVal msg As String, ByVal lt As LogType)
        If lt = LogType.App_Errors Then
            _intErrors += 1
            SetErrors(_intErrors)
        End If
        If _ctlLog IsNot Nothing Then _ctlLog.Log(msg, lt)
    End Sub

    Private Delegate Sub dStartRefreshingThreads(ByVal DontLoadPlayersForm As Boolean)
    ''' <summary>
    ''' When called from a worker thread, it re-invokes itself synchronously on the UI thread and
    ''' returns, so everything below runs on the UI thread.
    ''' </summary>
    Public Shared Sub StartRefreshingThreads(ByVal DontLoadPlayersForm As Boolean)
        If Forms.Form1.InvokeRequired Then
            Forms.Form1.Invoke(New dStartRefreshingThreads(AddressOf StartRefreshingThreads), New Object() {DontLoadPlayersForm})
            Return
        End If
        ' The flags are set before the threads are created, so each new loop starts with its flag
        ' true. ElapsedTimeKeepRunning is not set here; DoServerRefresh turns it on with the first
        ' snapshot.
        cfg.T.PlayerSnapShotKeepRunning = True
        cfg.T.ServerSnapShotKeepRunning = True
        cfg.T.ChatKeepRunning = True
        ' The refresh intervals are copied from the config on every start, so a changed option
        ' takes effect the next time the threads are started.
        _clsRefreshPlayers.RefreshTime = cfg.Refresh_Players
        _clsRefreshServer.RefreshTime = cfg.Refresh_Server
        ' A thread is created only when none exists or the old one has ended. Calling this twice
        ' while the threads run therefore does not start duplicates.
        If cls_Threads._tPlayersSnapShot Is Nothing OrElse Not cls_Threads._tPlayersSnapShot.IsAlive Then
            cls_Threads._tPlayersSnapShot = New Thread(AddressOf _clsRefreshPlayers.StartPlayerRefresh)
            ' Background threads do not keep the process alive once the main window closes.
            cls_Threads._tPlayersSnapShot.IsBackground = True
            cls_Threads._tPlayersSnapShot.Start()
        End If
        If cls_Threads._tServerSnapShot Is Nothing OrElse Not cls_Threads._tServerSnapShot.IsAlive Then
            cls_Threads._tServerSnapShot = New Thread(AddressOf _clsRefreshServer.StartServerRefresh)
            cls_Threads._tServerSnapShot.IsBackground = True
            cls_Threads._tServerSnapShot.Start()
        End If
        ' The players window opens only when the caller allows it and Forms.frmPlayers does not
        ' already hold an instance.
        If Not DontLoadPlayersForm AndAlso Forms.frmPlayers Is Nothing Then
            Forms.frmPlayers = New frmPlayers
            Forms.frmPlayers.MdiParent = Forms.Form1
            Forms.frmPlayers.Show()
        End If
    End Sub

    ''' <summary>
    ''' UserDisconnected is True when the user or an administrator ends the session. Runs on the
    ''' UI thread; a non-empty Message is shown before the login window opens again.
    ''' </summary>
    Public Shared Sub DisconnectFromServer(ByVal UserDisconnected As Boolean, ByVal Message As String)
        ' BeginInvoke is used rather than Invoke. A calling worker, such as the log poller in its
        ' catch blocks, returns at once instead of waiting while the UI closes forms and shows the
        ' message.
        If Forms.Form1.InvokeRequired Then
            Forms.Form1.BeginInvoke(New dDisconnectFromServer(AddressOf DisconnectFromServer), New Object() {UserDisconnected, Message})
            Return
        End If
        Try
            ' PollDaemonLog's general catch reads this flag and stays silent after a disconnect
            ' started by the user or an administrator.
            cfg.UserDisconnected = UserDisconnected
            StopRefreshingThreads()
            ' While this flag is false, PollDaemonLog keeps waking but fetches nothing.
            ' StartLoggingRefresh sets it again for the next session.
            cfg.T.LogKeepRunning = False
            If cfg.IsConnected Then
                Try
                    ' Over R-Con this closes the link to the game server.
                    Comm.LogoutRemote()
                Catch ex As Exception
                End Try
            End If
            ' Cleared after the logout attempt. EvaluateDisconnect checks this flag, so later
            ' 'session is not valid' lines do not start a second disconnect.
            cfg.IsConnected = False
            ' MdiChildren returns an array, so closing forms inside the loop does not disturb it.
            ' The log window is kept open across sessions.
            For Each f As Form In Forms.Form1.MdiChildren
                If f IsNot Forms.frmLog Then f.Close()
            Next
            Forms.Form1.InitializeLabels(False)
            ' An empty Message shows no box. The socket and remoting failures in PollDaemonLog use
            ' this to disconnect silently.
            If Message <> "" Then MessageBox.Show(Message, AppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' A new login form is shown non-modally over the main window, with _ExitApp set to
            ' Retry and its Glo taken from the main form.
            Dim login As New frmLogin
            login.Glo = Forms.Form1.Glo
            login._ExitApp = DialogResult.Retry
            login.Show(Forms.Form1)
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.DisconnectFromServer - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Delegate Sub dDisconnectFromServer(ByVal UserDisconnected As Boolean, ByVal Message As String)

    ''' <summary>
    ''' A log or chat line telling that the daemon no longer knows our session ends it; the line
    ''' is then not written.
    ''' </summary>
    Public Shared Function EvaluateDisconnect(ByVal str As String) As Boolean
        ' Only daemon connections are checked, and the test is a case-sensitive substring search.
        ' Any other line returns False, so the caller writes it.
        If cfg.ConnectionType <> ConnectionType.Daemon OrElse str.IndexOf("session is not valid") = -1 Then Return False
        ' Every thread still calling the daemon fails alike; the first line ends the session.
        If cfg.IsConnected Then DisconnectFromServer(False, "Your session with the 2142cc Daemon has ended.")
        ' True is returned even when cfg.IsConnected is already False. Repeated copies of the line
        ' are therefore kept out while the session is already closing.
        Return True
    End Function

    ''' <summary>
    ''' The status text is set before the alive check. A repeated call therefore only refreshes the
    ''' text and never starts a second wait thread.
    ''' </summary>
    Public Shared Sub WaitForBF2ServerToStart()
        SetStatusText("Waiting for the BF2 Server to Start...", False)
        If cls_Threads._tWaitingForServerToStart IsNot Nothing AndAlso cls_Threads._tWaitingForServerToStart.IsAlive Then Exit Sub
        ' Abort is reset first, because StopRefreshingThreads or BF2ServerIsStopped may have left
        ' it True after an earlier wait.
        _clsWaitforserverstart.Abort = False
        cls_Threads._tWaitingForServerToStart = New Thread(AddressOf _clsWaitforserverstart.WaitForServer)
        cls_Threads._tWaitingForServerToStart.IsBackground = True
        cls_Threads._tWaitingForServerToStart.Start()
    End Sub

    ''' <summary>
    ''' Runs forever on its own background thread and ticks once a second from the last snapshot
    ''' DoServerRefresh stored in svr. Each tick writes cfg.TimeToDisplay and posts UpdateTimeLabel
    ''' with BeginInvoke, so this thread never waits on the UI.
    ''' </summary>
    Public Shared Sub UpdateElapsedTime()
        Dim msg As String
        ' R-Con connections get no daemon start or stop events, and ServerRunning and
        ' SetServerIsNotRunning both return early for them. The server is therefore treated as
        ' running here.
        If cfg.ConnectionType = ConnectionType.Rcon_Only Or cfg.ConnectionType = ConnectionType.Rcon_Trusted Then
            svr.IsRunning = True
        End If
        Try
            While True
                ' With the flag off, the loop idles once a second showing ' -- '. It never exits
                ' on its own.
                If cfg.T.ElapsedTimeKeepRunning Then
                    If svr.IsRunning = False Then
                        cfg.TimeToDisplay = " -- "
                        Forms.Form1.CtlServerStatus.lblTime.BeginInvoke(New MethodInvoker(AddressOf UpdateTimeLabel))
                        Thread.Sleep(1000)
                    Else
                        ' A time limit of 0 means no limit, so the clock counts up from
                        ' SecondsElapsed. Otherwise it counts RemainingTime down.
                        If svr.TimeLimit = 0 Then
                            ' A value of -1 shows the error text. The increment below then turns
                            ' it into 0, so the next tick shows '0:00'.
                            If svr.ElapsedTime = -1 Then
                                cfg.TimeToDisplay = "??? Error"
                            Else
                                cfg.TimeToDisplay = Secs2Mins(svr.ElapsedTime)
                            End If

                            ' UpdateTimeLabel reads cfg.TimeToDisplay when the UI thread runs it,
                            ' not when it is posted, so it shows whatever value is current at that
                            ' moment.
                            Forms.Form1.CtlServerStatus.lblTime.BeginInvoke(New MethodInvoker(AddressOf UpdateTimeLabel))

                            'Increment the Elapsed Time Even if Time = -1 b/c one of these times will be displayed on the servers GUI
                            svr.ElapsedTime += 1
                        Else
                            ' Example: RemainingTime 125 and TimeLimit 1800 give '- 2:05 [30:00]'.
                            cfg.TimeToDisplay = "- " & Secs2Mins(svr.RemainingTime) & " [" & Secs2Mins(svr.TimeLimit) & "]"
                            Forms.Form1.CtlServerStatus.lblTime.BeginInvoke(New MethodInvoker(AddressOf UpdateTimeLabel))

                            'Decrement Remaining Time - All servers will display remaining time, even the ones with a setting of -1 and -1
                            svr.RemainingTime -= 1
                        End If

                        ' Counting continues locally between snapshots, and the next
                        ' DoServerRefresh overwrites ElapsedTime and RemainingTime with the
                        ' server's values. Once the remaining time falls below zero, Secs2Mins
                        ' shows '0:00'.
                        System.Threading.Thread.Sleep(1000)
                    End If
                Else
                    cfg.TimeToDisplay = " -- "
                    Forms.Form1.CtlServerStatus.lblTime.BeginInvoke(New MethodInvoker(AddressOf UpdateTimeLabel))
                    Thread.Sleep(1000)
                End If
            End While
        Catch tEx As Threading.ThreadAbortException
            ' A Thread.Abort on this thread ends up here.
            Log("Elapsed Timer Thread Successfully Aborted.", LogType.Debug_Messages)
        Catch ex As Exception
            ' Any other exception ends the loop for good after it is logged. _tElapsedTime still
            ' references the ended thread, and DoServerRefresh starts a thread only while that
            ' field is Nothing.
            msg = "ERROR in UpdateElapsedTime - " & _
                    "svr.RemainingTime = " & svr.RemainingTime.ToString & " " & _
                    "svr.ElapsedTime = " & svr.ElapsedTime.ToString & " " & _
                    ex.Message
            Log(msg, LogType.App_Errors)
        End Try
    End Sub
    Private Shared Sub UpdateTimeLabel()
        Forms.Form1.CtlServerStatus.lblTime.Text = cfg.TimeToDisplay
    End Sub
    ''' <summary>
    ''' In daemon mode, a user holding r_Administrator passes every check; otherwise each role maps
    ''' to one role name. Roles with no case, such as Roles.Administrator, drop out of the Select
    ''' and return False, so HasRole(Roles.Administrator) is True only through r_Administrator.
    ''' Every other connection type returns True.
    ''' </summary>
    Public Shared Function HasRole(ByVal role As Roles) As Boolean
        'CALL THIS METHOD TO CHECK ROLE BEFORE PERFORMING ANY ACTION!!!!!
        Select Case cfg.ConnectionType
            Case ConnectionType.Daemon
                'Always return True for the Current Administrator
                If RoleInArray("r_Administrator") = True Then Return True

                Select Case role
                    Case Roles.Kick
                        Return RoleInArray("r_Kick")
                    Case Roles.Ban
                        Return RoleInArray("r_Ban")
                    Case Roles.ManageBanList
                        Return RoleInArray("r_ManageBanList")
                    Case Roles.EditBF2GameSettings
                        Return RoleInArray("r_EditBF2Settings")
                    Case Roles.ChangeSetNextMap
                        Return RoleInArray("r_ChangeMap")
                    Case Roles.EditMapList
                        Return RoleInArray("r_EditMapList")
                    Case Roles.ShutDownBF2Server
                        Return RoleInArray("r_ShutdownServer")
                    Case Roles.RestartBF2Server
                        Return RoleInArray("r_RestartServer")
                    Case Roles.EditAutoAdminSettings
                        Return RoleInArray("r_EditAutoAdminSettings")
                    Case Roles.EditAutoMessages
                        Return RoleInArray("r_EditAutoMessages")
                    Case Roles.DaemonConfiguration 'Change the 2142CC Daemon Settings (Accessible via "File" menu)
                        Return RoleInArray("r_DaemonOptions")
                    Case Roles.EditVOIPSettings
                        Return RoleInArray("r_EditVOIPSettings")
                    Case Roles.EditScoreSettings
                        Return RoleInArray("r_EditScoreSettings")
                    Case Roles.ManageProfiles
                        Return RoleInArray("r_CreateProfiles")                 '****** NOTICE WE'RE CHECKING IF 2142CC ROLE CreateProfiles = TRUE for ManageProfies Option*******
                    Case Roles.LoadProfiles
                        Return RoleInArray("r_LoadProfiles")
                    Case Roles.CustomCommands
                        Return RoleInArray("r_CustomCommands")
                End Select

            Case Else
                'When connecting remotely, additional access roles/security options will not be visible
                'The BF2 server has no access control
                Return True
        End Select

    End Function
    ''' <summary>
    ''' Looks for an exact, case-sensitive match in _Roles. If _Roles is Nothing, the loop throws,
    ''' the error is logged and the function returns False, its default value.
    ''' </summary>
    Private Shared Function RoleInArray(ByVal strRole As String) As Boolean
        Try
            For Each r As String In _Roles
                If r = strRole Then Return True
            Next
            Return False

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.RoleInArray - " & ex.Message, LogType.App_Errors)
        End Try
    End Function
    ''' <summary>
    ''' Starts the game server through the daemon, or restarts it when svr.IsRunning, after
    ''' reconciling the selected profile. The buttons are disabled first. Every cancel exit and
    ''' every failed-save exit re-enables Launch and the dashboard start button.
    ''' </summary>
    Public Shared Sub StartBF2Server()
        Dim DefaultCboProfile As String

        'Reload Currnet Profile if Different
        DefaultCboProfile = Comm.Profile.GetStartupProfileName(Comm.Token)
        If DefaultCboProfile <> _ctlDashboard.cboProfiles.Value Then
            Comm.Profile.LoadProfile(Comm.Token, CStr(_ctlDashboard.cboProfiles.Value), True)
        End If

        'Disable Start Button
        _ctlDashboard.btnStart.Enabled = False
        SetActionButton("Stop BF2 Server", True, False)
        SetActionButton("Launch BF2 Server", True, False)

        Try
            'Check if password has been set for Ranked Server
            If Forms.frmDaemonServerSettings IsNot Nothing Then
                ' This check runs only while the settings window is open. A non-blank password
                ' combined with ranked mode triggers a warning, and the ranked box on that form is
                ' unchecked.
                If Forms.frmDaemonServerSettings.txtPassword.Text.Trim.Length <> 0 Then
                    If Forms.frmDaemonServerSettings.chkRanked.Checked = True Then
                        Dim warning As String = "WARNING! You can't set a password on a Ranked Server!" & vbCrLf & _
                                                "Ranked mode will be set to Disabled!"
                        MessageBox.Show(warning, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Forms.frmDaemonServerSettings.chkRanked.Checked = False
                    End If
                End If
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.StartBF2Server - 1 " & ex.Message, LogType.App_Errors)
        End Try

        ' Three cases end the method. Cases 1 and 2 exclude each other through ManageProfiles.
        ' Case 3 runs when the profile is unchanged, and also when it changed but the user holds
        ' neither profile role.
        Try
            '' Case 1: User can't Manage Profiles but can still load them and make changes prior to starting the BF2 server.
            'They need to reload the Profile if the current profile has been changed from what's saved on the BF2 Server
            If HasRole(Roles.LoadProfiles) AndAlso Not HasRole(Roles.ManageProfiles) AndAlso cfg.ProfileHasChanged Then
                'User has made changes to current Profile
                Dim msg As String = "Settings have been changed to the Current Profile; however," & vbCrLf & _
                                    "you do NOT have Access to change settings to a profile." & vbCrLf & _
                                    "The Current Profile will be reloaded and the BF2 server will" & vbCrLf & _
                                    "be started with the Current Profile settings."
                MessageBox.Show(msg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Restores the saved profile into memory and reloads it on the daemon, which
                ' discards the unsaved edits before the start.
                clsProfiles.GetProfile(clsProfiles.CurrentProfileName)     'Load old profile settings into memory
                Comm.Profile.LoadProfile(Comm.Token, clsProfiles.CurrentProfileName, True)   'Reload the current Profile if it has been changed.

                'Don't Save the Current Profile if the user can't manage profiles!

                'Restart or start the Service/Server
                If svr.IsRunning Then
                    'Restart Server
                    If cfg.PromptBF2DedServerStop Then
                        ' The prompt is YesNoCancel. Any answer except Yes aborts and re-enables
                        ' the start controls.
                        Dim rdResult As DialogResult = MessageBox.Show("Are you sure you want to RESTART the BF2 Server?", AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        If rdResult <> DialogResult.Yes Then
                            SetActionButton("Launch BF2 Server", True, True)
                            _ctlDashboard.btnStart.Enabled = True
                            Exit Sub
                        End If
                    End If
                    ' Restart when svr.IsRunning is set, plain Start otherwise.
                    Comm.Process.Restart(Comm.Token)
                Else
                    Comm.Process.Start(Comm.Token)
                End If
                Exit Sub
            End If

            ''CASE 2: User can manage profiles and should be asked if they want to keep their changes either to their current profile of save it to a different profile if changes have been made.
            If HasRole(Roles.ManageProfiles) AndAlso cfg.ProfileHasChanged Then
                'User has made changes to current Profile
                Dim rdResult As DialogResult
                Dim msg As String = "Settings to the Current Profile have been changed." & vbCrLf & _
                                    "You MUST always start the BF2 server with a Profile." & vbCrLf & _
                                    "Would you like to Save the Changes to the Current profile and" & vbCrLf & _
                                    "continue to Start/Restart the BF2 server?"
                ' Yes saves over the current profile and continues. No and Cancel both stop
                ' without starting, so in this case the server is never started from unsaved
                ' edits.
                rdResult = MessageBox.Show(msg, AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Select Case rdResult
                    Case DialogResult.Yes
                        'Save to current profile
                        clsProfiles.SaveProfileToDaemon()    'Overwrite old profile
                        ' _SaveSucceeded is read right after the save. A failed save leaves the
                        ' server untouched and re-enables the controls.
                        If Not clsProfiles._SaveSucceeded Then
                            SetActionButton("Launch BF2 Server", True, True)
                            _ctlDashboard.btnStart.Enabled = True
                            Exit Sub
                        End If

                        'Restart or start the Service/Server
                        If svr.IsRunning Then
                            'Restart Server
                            If cfg.PromptBF2DedServerStop Then
                                Dim rdResult2 As DialogResult = MessageBox.Show("Are you sure you want to RESTART the BF2 Server?", AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                                If rdResult2 <> DialogResult.Yes Then
                                    SetActionButton("Launch BF2 Server", True, True)
                                    _ctlDashboard.btnStart.Enabled = True
                                    Exit Sub
                                End If
                            End If
                            Comm.Process.Restart(Comm.Token)
                        Else
                            Comm.Process.Start(Comm.Token)
                        End If
                    Case DialogResult.No, DialogResult.Cancel
                        SetActionButton("Launch BF2 Server", True, True)
                        _ctlDashboard.btnStart.Enabled = True
                        Exit Sub
                End Select
                Exit Sub
            End If

            ''CASE 3: User has not made Profiles changes. Just starts the Service/Server
            If svr.IsRunning Then
                'Restart Server
                If cfg.PromptBF2DedServerStop Then
                    ' Case 3 uses the same restart confirmation.
                    Dim rdResult As DialogResult = MessageBox.Show("Are you sure you want to RESTART the BF2 Server?", AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    If rdResult <> DialogResult.Yes Then
                        SetActionButton("Launch BF2 Server", True, True)
                        _ctlDashboard.btnStart.Enabled = True
                        Exit Sub
                    End If
                End If
                Comm.Process.Restart(Comm.Token)
            Else
                Comm.Process.Start(Comm.Token)
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.StartBF2Server - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub
    ''' <summary>
    ''' Permission is checked before the prompt. The confirmation appears only when
    ''' PromptBF2DedServerStop is set.
    ''' </summary>
    Public Shared Sub StopBF2Server()
        'Check Permissions
        If Not HasRole(Roles.ShutDownBF2Server) Then
            MessageBox.Show("You don't have the proper permission to Shut Down the BF2 Server!", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Prompt to Shutdown BF2 Server
        If cfg.PromptBF2DedServerStop Then
            Dim rdResult As DialogResult = MessageBox.Show("Are you sure you want to STOP the BF2 Server?", AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If rdResult <> DialogResult.Yes Then Exit Sub
        End If

        ' The start and stop controls are disabled before the shutdown request, so they cannot be
        ' pressed while it is pending. SetToolBarButtons rebuilds them once BF2ServerIsStopped
        ' runs.
        Try
            'Tell BF2 server to Quit
            _ctlDashboard.btnStop.Enabled = False
            _ctlDashboard.btnStart.Enabled = False
            SetActionButton("Launch BF2 Server", True, False)
            SetActionButton("Stop BF2 Server", True, False)
            Comm.Process.Shutdown(Comm.Token)

            'Upon Successful BF2 server shutdown WaitForBF2ServerToStart() event will get launched when dsdDaemonLogs takes a BF2 Shutdown Log event and BF2ServerIsStopped() will get called.
            SetStatusText("Waiting for BF2 server to Shutdown...")
            ' DoServerRefresh drops snapshots while this label reads 'Stopping...', so late
            ' snapshots do not overwrite the stopping state.
            Forms.Form1.CtlServerStatus.lblServerStatus.Text = "Stopping..."
            Forms.Form1.InitializeLabels(True)

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.StopBF2Server - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Reached by Invoke for log type 1, and called on the polling thread for the start-failure
    ''' codes, where it passes itself to the UI thread. IsRunning must be cleared before
    ''' SetToolBarButtons reads it.
    ''' </summary>
    Public Shared Sub BF2ServerIsStopped()
        ' Invoke blocks, so a calling worker waits until the reset below has finished.
        If Forms.Form1.InvokeRequired Then
            Forms.Form1.Invoke(New dBF2ServerIsStopped(AddressOf BF2ServerIsStopped))
            Return
        End If
        'Reset All Objects
        Try
            If cls_Threads._tWaitingForServerToStart IsNot Nothing AndAlso cls_Threads._tWaitingForServerToStart.IsAlive Then
                _clsWaitforserverstart.Abort = True
            End If

            ' The refresh flags are cleared first. A snapshot that still arrives reaches
            ' DoServerRefresh, which calls ServerRunning while IsRunning is false and would mark
            ' the server running again.
            StopRefreshingThreads()
            SetServerIsNotRunning()
            SetToolBarButtons()

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.BF2ServerIsStopped - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Only daemon connections change state here. R-Con sessions keep the IsRunning value that
    ''' UpdateElapsedTime forces to True.
    ''' </summary>
    Public Shared Sub SetServerIsNotRunning()
        Dim strKeys, ListOfKeys() As String, s As String

        'Update set Status Flags
        If cfg.ConnectionType <> ConnectionType.Daemon Then Exit Sub
        svr.IsRunning = False

        'Disable Buttons for active screens: 'Log', 'Chatlog'
        strKeys = "Players,Settings,Map Control,Maplist,VOIP,Chat,Slots"
        ' Each key is disabled inside its own Try. A key missing from the Screens toolbar is
        ' logged, and the remaining keys are still disabled.
        ListOfKeys = strKeys.Split(New Char() {","c})

        For Each s In ListOfKeys
            Try
                Dim d As Infragistics.Win.UltraWinToolbars.ButtonTool = CType(Forms.Form1.Toolbar_Screens.Toolbars("Screens").Tools(s), Infragistics.Win.UltraWinToolbars.ButtonTool)
                d.SharedProps.Enabled = False
            Catch ex As Exception
                Log("ERROR in 2142CC.cls_Globals.SetServerIsNotRunning - " & ex.Message, LogType.App_Errors)
            End Try
        Next

        'GUI Labels
        Forms.Form1.InitializeLabels(False)
        Forms.Form1.CtlServerStatus.lblServerStatus.Text = "Stopped"
        Forms.Form1.CtlServerStatus.lblServerStatus.BackColor = Color.Transparent
        Forms.Form1.CtlServerStatus.lblServerStatus.ForeColor = Color.Black

        SetStatusText("BF2 Server is Stopped")

        'Close any active Forms that extend beyond the BF2 servers life:: Players, Slots
        If Forms.frmPlayers IsNot Nothing Then Forms.frmPlayers.Close()
        If Forms.frmSlots IsNot Nothing Then Forms.frmSlots.Close()

        'Force Dashboard control to stay pinned
        Try
            ' A failure to find or pin the dashboard pane is logged and does not undo the resets
            ' made above.
            Dim dwp As Infragistics.Win.UltraWinDock.DockableControlPane = Forms.Form1.UltraDockManager.PaneFromControl(Forms.Form1.ctlDashboard)
            dwp.Pinned = True
            dwp.Show()
            dwp.Activate()
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetServerIsNotRunning - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub
    ''' <summary>
    ''' Daemon connections only. IsRunning must be True before SetToolBarButtons reads it; the
    ''' current map list is then fetched into the map control.
    ''' </summary>
    Public Shared Sub ServerRunning()
        If cfg.ConnectionType <> ConnectionType.Daemon Then Exit Sub

        Try
            svr.IsRunning = True
            SetToolBarButtons()

            cls_Threads.GetCurrentMaplist(cls_Threads.SendMapListToWhatControl.MapControl)

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ServerRunning - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub
    ''' <summary>
    ''' Runs on the background thread that SetStatusText starts. Thread.Sleep takes milliseconds, so
    ''' a delay of 3000 keeps the text for about three seconds. 'Idle' is then posted back through
    ''' SetStatusText's BeginInvoke path.
    ''' </summary>
    Public Shared Sub ClearStatusText()
        System.Threading.Thread.Sleep(_intClearStatusTextDelay)
        SetStatusText("Idle")
    End Sub
    ''' <summary>
    ''' Returns Nothing on every path; the Object return type only lets dSetStatusText point at it.
    ''' Exceptions are swallowed.
    ''' </summary>
    Public Shared Function SetStatusText(ByVal txt As String, Optional ByVal bClearStatusText As Boolean = False, Optional ByVal Delay As Short = 0) As Object
        Dim strPrevius As String, t1 As Thread
        Try
            ' The status bar is the UI thread's: a worker (a countdown, the clearing thread) hands
            ' the text over and goes on.
            If Forms.Form1.InvokeRequired Then
                ' txt, bClearStatusText and Delay travel as the BeginInvoke argument array.
                Forms.Form1.BeginInvoke(New dSetStatusText(AddressOf SetStatusText), txt, bClearStatusText, Delay)
                Return Nothing
            End If
            ' The previous status is read with its 'Status:' prefix removed, so 'Status: Saving'
            ' becomes 'Saving'. Taken together, the two branches below copy it into Last Action
            ' whenever it was not 'Idle', whatever the new text is.
            strPrevius = Forms.Form1.StatusBar.Panels("Status").Text.Trim
            strPrevius = Replace(strPrevius, "Status:", "").Trim

            'Assign PreviousStatus as LastAction
            If txt = "Idle" And strPrevius <> "Idle" Then
                Forms.Form1.StatusBar.Panels("Last Action").Text = "Last Action: " & strPrevius
            ElseIf strPrevius <> "Idle" Then
                Forms.Form1.StatusBar.Panels("Last Action").Text = "Last Action: " & strPrevius
            End If

            Forms.Form1.StatusBar.Panels("Status").Text = "Status: " & txt
            ' DoEvents processes pending window messages, so the status bar repaints even if the
            ' caller keeps the UI thread busy afterwards.
            Application.DoEvents()

            ' The delay is stored before Start, so the new thread reads it. Delay is a Short, so
            ' the longest delay is 32767 ms, about 33 seconds.
            If bClearStatusText Then
                t1 = New Thread(AddressOf ClearStatusText)
                _intClearStatusTextDelay = Delay
                t1.IsBackground = True
                t1.Start()
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Writes the Mode panel directly, without the InvokeRequired check that SetStatusText and
    ''' SetErrors use.
    ''' </summary>
    Public Shared Function SetMode(ByVal txt As String) As Object
        Forms.Form1.StatusBar.Panels("Mode").Text = "Mode: " & txt
    End Function
    ''' <summary>
    ''' Marshals itself to the UI thread the same way SetStatusText does. Passing 0 also resets the
    ''' shared counter, so SetErrors(0) clears the count. After three App_Errors calls the panel
    ''' reads 'Errors: 3'.
    ''' </summary>
    Public Shared Function SetErrors(ByVal i As Integer) As Object
        Try
            If Forms.Form1.InvokeRequired Then
                Forms.Form1.BeginInvoke(New dSetErrors(AddressOf SetErrors), i)
                Return Nothing
            End If
            If i = 0 Then _intErrors = 0
            Forms.Form1.StatusBar.Panels("Errors").Text = "Errors: " & CStr(i)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' GetSessions calls this with the number of rows in the daemon's Sessions table.
    ''' </summary>
    Public Shared Function SetAdminsCount(ByVal i As Short) As Object
        Try
            Forms.Form1.StatusBar.Panels("Admins").Text = "Admins: " & i.ToString
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetAdminsCount - " & ex.Message, LogType.App_Errors)
        End Try
    End Function
    Public Shared Function SetViewingText(ByVal txt As String) As Object
        Try
            Forms.Form1.StatusBar.Panels("Viewing").Text = "Viewing: " & txt
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetViewingText - " & ex.Message, LogType.App_Errors)
        End Try
    End Function
    ''' <summary>
    ''' Turns a map file name into display text. Spaces become underscores, the name is split on
    ''' underscores, and only the first character of each word is upper-cased before the words are
    ''' joined with single spaces. Example: 'gulf_of_oman' gives 'Gulf Of Oman'. Consecutive
    ''' underscores produce empty words, and so double spaces.
    ''' </summary>
    Public Shared Function ConvertMapNameFromFilename(ByVal name As String) As String
        Dim re, fp, lp As String
        Try
            name = name.Trim
            name = name.Replace(" ", "_")
            Dim arrWords() As String = name.Split("_"c)
            Dim x As Short
            For x = CShort(0) To CShort(arrWords.GetUpperBound(0))
                arrWords(x) = Replace(arrWords(x), "_", " ")
                fp = Mid(arrWords(x), 1, 1)
                fp = UCase(fp)
                ' One-character words have no remainder to keep. Mid on an empty word returns an
                ' empty string.
                If arrWords(x).Length > 1 Then
                    lp = arrWords(x).Remove(0, 1)
                Else
                    lp = ""
                End If

                arrWords(x) = fp & lp
                ' re starts as Nothing, which string concatenation treats as empty. The result
                ' therefore begins with a space, which the final Trim removes.
                re &= " " & arrWords(x)
            Next

            'Weed out non-standard map naming convention scenerios, Strip out underscores, and standardize capitalizations
            Select Case re.ToLower.Trim
                ' A name without separators arrives as one word, so only its first letter changes
                ' ('greatwall' becomes 'Greatwall'). The lower-cased result is matched here and
                ' replaced by the spaced form.
                Case "operationsmokescreen"
                    re = "Operation Smoke Screen"
                Case "greatwall"
                    re = "Great Wall"
                Case "operationroadrage"
                    re = "Operation Road Rage"
                Case "operationharvest"
                    re = "Operation Harvest"
            End Select

            Return re.Trim
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ConvertMapNameFromFilename - " & ex.Message, LogType.App_Errors)
            Return name
        End Try
    End Function
    ''' <summary>
    ''' E.g. "Gulf Of Oman" gives "gulf_of_oman": spaces become underscores, then the result is
    ''' trimmed and lower-cased. The names in the list below give their file names, which have no
    ''' underscores. Returns Nothing on error.
    ''' </summary>
    Public Shared Function ConvertMapNameToFilename(ByVal filename As String) As String
        Dim re As String
        Try
            ' The Select below tests the original input, not re, and the final ToLower lower-cases
            ' those results too, so 'Great Wall' returns 'greatwall'. Spaces are replaced before
            ' Trim, so leading or trailing spaces become underscores that Trim keeps: ' Gulf'
            ' gives '_gulf'.
            re = filename.Replace(" ", "_")

            'Weed out non-standard map naming convention scenerios, Strip out underscores, and standardize capitalizations
            Select Case filename.ToLower.Trim
                Case "operation smoke screen"
                    re = "OperationSmokeScreen"
                Case "great wall"
                    re = "GreatWall"
                Case "operation road rage"
                    re = "operationroadrage"
                Case "operation harvest"
                    re = "operationharvest"
            End Select

            Return re.Trim.ToLower
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ConvertMapNameToFilename - " & ex.Message, LogType.App_Errors)
        End Try
    End Function
    ''' <summary>
    ''' Returns the daemon's map dataset unchanged, or Nothing when the call fails.
    ''' </summary>
    Public Shared Function GetAvailableMapsDataTable_Daemon2() As dsdMapInfo
        Try
            'Use the old method of retrieving Available Maps
            Return Comm.Map.GetMapList(Comm.Token)
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.GetAvailableMapsDataTable_Daemon2 - " & ex.Message, LogType.App_Errors)
        End Try
    End Function
    ''' <summary>
    ''' Builds a RunningMaps table from the daemon's available maps. Each row keeps the map's ID and
    ''' display name and gets order 999 and game mode GPM_CQ. Returns Nothing if the daemon call
    ''' fails.
    ''' </summary>
    Public Shared Function GetAvailableMapsDataTable_Daemon() As dsdMapInfo.RunningMapsDataTable
        'Adds List of Available Maps to the Maps Hash Table
        Dim dt As dsdMapInfo.RunningMapsDataTable
        Dim dsAvailMaps, dsFinal As dsdMapInfo
        'Local variables
        Dim strAllMaps() As String
        Dim r As dsdMapInfo.AvailMapListRow
        Dim rsFinal As dsdMapInfo.RunningMapsRow

        Try
            'declare
            dsFinal = New dsdMapInfo

            dsAvailMaps = Comm.Map.GetMapList(Comm.Token)    'Get List of Actually Available Maps
            For Each r In dsAvailMaps.AvailMapList
                rsFinal = dsFinal.RunningMaps.NewRunningMapsRow
                rsFinal.RunningMapID = r.AvailMapListID
                rsFinal.Order = 999
                rsFinal.MapName = r.MapDisplayName
                rsFinal.GameMode = "GPM_CQ"
                dsFinal.RunningMaps.Rows.Add(rsFinal)
            Next
            ' With the primary key removed, a DataSet.Merge no longer matches rows by ID, and
            ' duplicate IDs are accepted.
            dsFinal.RunningMaps.PrimaryKey = Nothing
            'reassign
            dt = dsFinal.RunningMaps
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.GetAvailableMapsDataTable - Daemon Mode " & ex.Message, LogType.App_Errors)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Local variant: the config returns a tab-separated list of maps for the current mod. Each
    ''' non-empty entry becomes a row whose ID and order are its position in that list, with GPM_CQ
    ''' and size 32. For example, 'a&lt;tab&gt;&lt;tab&gt;b' yields IDs 0 and 2.
    ''' </summary>
    Public Shared Function GetAvailableMapsDataTable() As dsdMapInfo.RunningMapsDataTable
        'Adds List of Available Maps to the Maps Hash Table
        Dim ds As New dsdMapInfo 'Dataset
        Dim dt As dsdMapInfo.RunningMapsDataTable 'Datatable
        'Local variables
        Dim strAllMaps() As String, strMap As Short

        Try
            ' Aquire Maps that DO exist (mod-specific)
            strAllMaps = _Config.GetAvailableMaps(cfg.ModName).Split(vbTab)

            For strMap = 0 To CShort(strAllMaps.GetUpperBound(0))
                ' The length converts implicitly to Boolean, so an entry of length zero is
                ' skipped.
                If strAllMaps(strMap).Length Then
                    ds.RunningMaps.AddRunningMapsRow(strMap, strMap, strAllMaps(strMap), "GPM_CQ", 32)
                End If
            Next

            'Configure Default Datatable
            dt = CType(ds.Tables("RunningMaps"), dsdMapInfo.RunningMapsDataTable)

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Threads.GetAvailableMapsDataTable - " & ex.Message, LogType.App_Errors)
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' While a daemon server is stopped, MaxPlayers comes from the first GameInfo row of the master
    ''' profile; failures there are ignored and the existing cfg.MaxPlayers is kept. The value is
    ''' then rounded up to a map size: 20 gives 32 and 40 gives 64. Zero, negative values and values
    ''' above 64 match no case and return 0.
    ''' </summary>
    Public Shared Function GetMapSize() As Short
        'Based upon MaxPlayers
        Try
            If cfg.ConnectionType = ConnectionType.Daemon And svr.IsRunning = False Then
                cfg.MaxPlayers = CType(clsProfiles.MasterProfile.Tables("GameInfo").Rows(0).Item("MaxPlayers"), Short)
            ElseIf cfg.MaxPlayers = 0 Then
            End If
        Catch ex As Exception
        End Try

        Try
            Select Case cfg.MaxPlayers
                Case 1 To 16
                    Return CShort(16)
                Case 17 To 32
                    Return CShort(32)
                Case 33 To 64
                    Return CShort(64)
            End Select
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.GetMapSize - " & ex.Message, LogType.App_Errors)
        End Try
    End Function
    ''' <summary>
    ''' Rewrites each row's MapName from its displayed text. Names that are already converted stay
    ''' as they are, since 'Gulf Of Oman' splits into the same words. An exception on one row stops
    ''' the remaining rows.
    ''' </summary>
    Public Shared Sub ConvertMapNamesInGrid(ByVal grd As UltraGrid)
        Dim r As UltraGridRow, a As Short
        Try
            For a = CShort(0) To CShort(grd.Rows.Count - 1)
                r = grd.Rows(a)
                r.Cells("MapName").Value = ConvertMapNameFromFilename(r.Cells("MapName").Text)
            Next
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ConvertMapNamesFromFileNames - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Example: 3725 seconds gives h=1, m=2, s=5, which the default format shows as '1:02:05'. 125
    ''' seconds gives '2:05'. Zero or negative input returns '0:00'.
    ''' </summary>
    Public Shared Function Secs2Mins(ByVal secs As Integer, Optional ByVal DefaultFormat As Boolean = True, Optional ByVal hformat As String = "00", Optional ByVal mformat As String = "00", Optional ByVal sformat As String = "00") As String
        Dim hrs, mins, tmp, fmtString As String, h, m, s As Short
        Try
            h = CShort(secs \ 3600)                     'How many Hours in 'secs'
            s = CShort(secs Mod 60)                     'How many seconds in 'secs' (Mins remaining)
            m = CShort((secs \ 60) Mod 60)              'How many minutes in 'secs'

            If secs <= 0 Then tmp = "0:00" : Return tmp
            If DefaultFormat Then
                If h > 0 Then
                    tmp = Format(h, "#0") & ":" & Format(m, "00") & ":" & Format(s, "00").ToString
                    Return tmp
                Else
                    tmp = Format(m, "#0") & ":" & Format(s, "00").ToString
                    Return tmp
                End If
            Else
                ' With custom formats, a leading colon is removed when the hour format yields
                ' nothing. For example, hformat '#' with h=0 turns ':02:05' into '02:05'.
                fmtString = Format(h, hformat) & ":" & Format(m, mformat) & ":" & Format(s, sformat).ToString

                'Strip out beginning colon if necssary
                If fmtString.StartsWith(":") Then
                    fmtString = fmtString.Remove(0, 1)
                End If
                Return fmtString
            End If

        Catch ex As Exception
            ' Reached, for example, when secs \ 3600 exceeds the Short range, from 117,964,800
            ' seconds upward.
            Return "XX:XX"
        End Try
    End Function
    ''' <summary>
    ''' Codes 1 to 4 are the same as in GameStatus; -1, 0 and any other value give '???'.
    ''' DoServerRefresh compares the label with 'End Game', so that exact text is relied on.
    ''' </summary>
    Private Shared Function ReturnGameStatus(ByVal iStatus As Short) As String
        ' Return (playing: 1; end game: 2; loading: 3; paused: 4)
        Select Case iStatus
            Case 1 : Return "Playing"
            Case 2 : Return "End Game"
            Case 3 : Return "Pre Game"
            Case 4 : Return "Paused"
            Case Else : Return "???"
        End Select
    End Function

    ''' <summary>
    ''' Reads the first row of dsDaemonInfo, which must already be filled; with no rows the access
    ''' throws and the error is logged. A null lock field counts as unlocked. Only the network lock
    ''' changes the dashboard, showing the picture and padding the group title with leading spaces.
    ''' </summary>
    Public Shared Function ParseDaemonInfo() As Object
        'Parse Daemon Info Items
        Dim dr As dsdDaemonInfo.DaemonInfoRow
        Try
            dr = dsDaemonInfo.DaemonInfo(0)

            'Check for valid response back from Daemon regarding NetSettingsLocked
            If dr.IsNetSettingsLockedNull Then
                cfg.BF2NetSettingsLocked = False
            Else
                cfg.BF2NetSettingsLocked = dr.NetSettingsLocked
                If dr.NetSettingsLocked = True Then
                    _ctlDashboard.PictureBox.Visible = True
                    _ctlDashboard.UltraGroupBoxMisc.Text = String.Concat("     BF2 Network Settings")
                Else
                    _ctlDashboard.PictureBox.Visible = False
                    _ctlDashboard.UltraGroupBoxMisc.Text = "BF2 Network Settings"
                End If
            End If

            'Daemon 1.1.2 feature Check for valid response for Demo Recording changes in BF2
            If dr.IsDemoRecordingLockedNull Then
                cfg.DemoRecordingLocked = False
            Else
                cfg.DemoRecordingLocked = dr.DemoRecordingLocked
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ParseDaemonInfo - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    ''' <summary>
    ''' Compares captions exactly across the main window's MDI children. GetFormPointer below
    ''' returns the first match, or Nothing.
    ''' </summary>
    Public Shared Function DoesFormExist(ByVal FormText As String) As Boolean
        Dim frm As Form
        For Each frm In Forms.Form1.MdiChildren
            If frm.Text = FormText Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' ShowAdmins relies on the users window's caption being exactly 'Admins'.
    ''' </summary>
    Public Shared Function GetFormPointer(ByVal FormText As String) As Form
        Dim frm As Form
        For Each frm In Forms.Form1.MdiChildren
            If frm.Text = FormText Then
                Return frm
            End If
        Next
    End Function
    ''' <summary>
    ''' Rebuilds toolbar and dashboard state from the connection type, svr.IsRunning and HasRole.
    ''' dShowUnUsed decides whether unusable buttons stay visible but disabled (True) or are hidden
    ''' (False). Tools are looked up by key string. SetScreenButton and SetActionButton log a
    ''' missing key and continue, while a failed direct Tools(...) lookup jumps to the outer catch
    ''' and skips the rest.
    ''' </summary>
    Public Shared Sub SetToolBarButtons()
        Dim dShowUnUsed As Boolean
        Try
            dShowUnUsed = Convert.ToBoolean(_Config.GetCfgSetting("GUI_Options/ShowUnusedToolbarButtons"))
            If _ctlDashboard Is Nothing Then _ctlDashboard = Forms.Form1.ctlDashboard

            Dim btnAutoRefresh As Infragistics.Win.UltraWinToolbars.StateButtonTool = CType(Forms.Form1.Toolbar_Actions.Tools("Auto-Refresh"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
            ' Keeps the Auto-Refresh state button in line with the config flag.
            btnAutoRefresh.Checked = cfg.AutoRefreshEnabled

            SetScreenButton("Slots", True, svr.IsRunning)

            Select Case cfg.ConnectionType
                ' R-Con: the daemon-only screens are disabled and stay visible only when
                ' dShowUnUsed is set, and the dashboard pane is closed.
                Case ConnectionType.Rcon_Only, ConnectionType.Rcon_Trusted
                    SetScreenButton("Dashboard", dShowUnUsed, False)
                    SetScreenButton("Admins", dShowUnUsed, False)
                    SetScreenButton("Auto-Admin", dShowUnUsed, False)

                    SetActionButton("Launch BF2 Server", dShowUnUsed, False)
                    CType(Forms.Form1.UltraDockManager.PaneFromControl(_ctlDashboard), Infragistics.Win.UltraWinDock.DockablePaneBase).Close()

                    Forms.Form1.toolbar_Main.Tools("RequestProfiles").SharedProps.Visible = True
                    Forms.Form1.toolbar_Main.Tools("Import .con File").SharedProps.Enabled = True

                Case ConnectionType.Daemon
                    ' Daemon: the dashboard pane is reopened, and then each screen follows the
                    ' roles.
                    CType(Forms.Form1.UltraDockManager.PaneFromControl(_ctlDashboard), Infragistics.Win.UltraWinDock.DockablePaneBase).Closed = False

                    'Files Menu
                    If HasRole(Roles.ManageProfiles) AndAlso HasRole(Roles.EditBF2GameSettings) Then
                        ' Settings, Maplist and VOIP each need ManageProfiles plus their own role.
                        ' A denied button gets the Access Denied tooltip.
                        SetScreenButton("Settings", True, True)
                    Else
                        SetScreenButton("Settings", dShowUnUsed, False, True)  'Access Denedd appended
                    End If

                    If HasRole(Roles.ManageProfiles) AndAlso HasRole(Roles.EditMapList) Then
                        SetScreenButton("Maplist", True, True)
                    Else
                        SetScreenButton("Maplist", dShowUnUsed, False, True)    'ADDS Access Denied to Tooltip text

                    End If

                    If HasRole(Roles.ManageProfiles) AndAlso HasRole(Roles.EditVOIPSettings) Then
                        SetScreenButton("VOIP", True, True)
                    Else
                        SetScreenButton("VOIP", dShowUnUsed, False, True)       'ADDS Access Denied to ToolTip Text
                    End If

                    If HasRole(Roles.ManageProfiles) Then
                        Forms.Form1.toolbar_Main.Tools("Import .con File").SharedProps.Enabled = True
                    Else
                        Forms.Form1.toolbar_Main.Tools("Import .con File").SharedProps.Enabled = False
                    End If

                    ' Banlist needs the role and a running server.
                    If HasRole(Roles.ManageBanList) Then
                        SetScreenButton("Banlist", True, svr.IsRunning, False)
                    Else
                        SetScreenButton("Banlist", dShowUnUsed, False, True)    'ADDS Access Denied to TOOL TIIP TEXT
                    End If

                    ' True only for holders of r_Administrator, since HasRole has no separate case
                    ' for this role.
                    If HasRole(Roles.Administrator) Then    'CHANGES TO ADMIN LIST
                        SetScreenButton("Admins", True, True, False)
                    Else
                        SetScreenButton("Admins", dShowUnUsed, False, True)
                    End If

                    ' Without the role, the Map Control pane is closed as well, not only its
                    ' button.
                    If HasRole(Roles.ChangeSetNextMap) Then
                        SetScreenButton("Map Control", True, svr.IsRunning)
                        CType(Forms.Form1.UltraDockManager.PaneFromControl(Forms.Form1.ctlMapChange), Infragistics.Win.UltraWinDock.DockablePaneBase).Closed = False
                    Else
                        SetScreenButton("Map Control", dShowUnUsed, False, True)
                        CType(Forms.Form1.UltraDockManager.PaneFromControl(Forms.Form1.ctlMapChange), Infragistics.Win.UltraWinDock.DockablePaneBase).Closed = True
                    End If

                    If HasRole(Roles.EditAutoAdminSettings) Then
                        SetScreenButton("Auto-Admin".Trim, True, True)
                    Else
                        SetScreenButton("Auto-Admin".Trim, dShowUnUsed, False, True)
                    End If

                    SetScreenButton("Chat", True, svr.IsRunning)
                    SetScreenButton("Players", True, svr.IsRunning)

                    ' These actions need a running server. Send Console Command is set again
                    ' further down according to the CustomCommands role.
                    SetActionButton("Restart Map", True, svr.IsRunning)
                    SetActionButton("Send Console Command", True, svr.IsRunning)
                    SetActionButton("Send Message to Server", True, svr.IsRunning)
                    SetActionButton("Pause Game", True, svr.IsRunning)
                    SetActionButton("Auto Balance", True, svr.IsRunning)

                    ' Join keeps its current visibility; only its enabled state follows IsRunning.
                    Dim btnJoin As ButtonTool = CType(Forms.Form1.Toolbar_Actions.Tools("Join"), ButtonTool)
                    SetActionButton("Join", btnJoin.SharedProps.Visible, svr.IsRunning)

                    With _ctlDashboard

                        ' The network settings group is editable only for administrators, and only
                        ' while cfg.BF2NetSettingsLocked, set by ParseDaemonInfo, is False.
                        If HasRole(Roles.Administrator) Then
                            .UltraGroupBoxMisc.Enabled = Not cfg.BF2NetSettingsLocked
                        Else
                            .UltraGroupBoxMisc.Enabled = False

                        End If

                        If HasRole(Roles.ManageProfiles) Then
                            .btnProfileGameSettingsAdd.Enabled = True
                            .btnProfileGameSettingsDelete.Enabled = True
                        Else
                            .btnProfileGameSettingsAdd.Enabled = False
                            .btnProfileGameSettingsDelete.Enabled = False
                        End If

                        ' Either profile role enables the combo and Apply. The ElseIf covers
                        ' exactly the opposite case.
                        If HasRole(Roles.LoadProfiles) = True Or HasRole(Roles.ManageProfiles) = True Then
                            .cboProfiles.Enabled = True
                            Forms.Form1.toolbar_Main.Tools("RequestProfiles").SharedProps.Enabled = True
                            _ctlDashboard.btnApply.Enabled = True
                            Forms.Form1.toolbar_Main.Tools("Apply Profile to Server").SharedProps.Enabled = True
                        ElseIf HasRole(Roles.LoadProfiles) = False AndAlso HasRole(Roles.ManageProfiles) = False Then
                            .cboProfiles.Enabled = False
                            Forms.Form1.toolbar_Main.Tools("RequestProfiles").SharedProps.Enabled = False
                            _ctlDashboard.btnApply.Enabled = False      'Disabled b/c any changes have to be made to the server's current profile.
                            Forms.Form1.toolbar_Main.Tools("Apply Profile to Server").SharedProps.Enabled = False
                        End If

                        SetActionButton("Refresh", True, svr.IsRunning)

                        Dim ConsoleTextbox As TextBoxTool = CType(Forms.Form1.Toolbar_Actions.Tools("Console"), TextBoxTool)
                        ConsoleTextbox.SharedProps.Enabled = svr.IsRunning

                        ' Apply is then narrowed further: it is enabled only while the server runs
                        ' and the user holds either profile role, and it is always disabled while
                        ' the server is stopped. The start button's caption also switches between
                        ' Restart and Start.
                        If svr.IsRunning Then
                            .btnStart.Text = "Restart BF2 Server"
                            If HasRole(Roles.LoadProfiles) = True Or HasRole(Roles.ManageProfiles) = True Then
                                .btnApply.Enabled = True
                                Forms.Form1.toolbar_Main.Tools("Apply Profile to Server").SharedProps.Enabled = True
                            ElseIf HasRole(Roles.LoadProfiles) = False Then
                                .btnApply.Enabled = False
                                Forms.Form1.toolbar_Main.Tools("Apply Profile to Server").SharedProps.Enabled = False
                            End If
                        Else
                            .btnStart.Text = "Start BF2 Server"
                            .btnApply.Enabled = False
                            Forms.Form1.toolbar_Main.Tools("Apply Profile to Server").SharedProps.Enabled = False
                        End If

                        Forms.Form1.toolbar_Main.Tools("RequestProfiles").SharedProps.Visible = True

                        ' Start/stop matrix. Restart role only: Stop off, Start on. Both roles:
                        ' Stop follows IsRunning, Start on. Any other mix, including shutdown
                        ' without restart: both off.
                        If HasRole(Roles.ShutDownBF2Server) = False AndAlso HasRole(Roles.RestartBF2Server) = True Then
                            .btnStop.Enabled = False
                            SetActionButton("Stop BF2 Server", True, False)

                            .btnStart.Enabled = True
                            SetActionButton("Launch BF2 Server", True, True)

                        ElseIf HasRole(Roles.ShutDownBF2Server) = True AndAlso HasRole(Roles.RestartBF2Server) Then
                            .btnStop.Enabled = svr.IsRunning
                            .btnStart.Enabled = True
                            SetActionButton("Stop BF2 Server", True, svr.IsRunning)
                            SetActionButton("Launch BF2 Server", True, True)
                        Else
                            .btnStop.Enabled = False
                            .btnStart.Enabled = False
                            SetActionButton("Stop BF2 Server", True, False)
                            SetActionButton("Launch BF2 Server", True, False)
                        End If

                        If HasRole(Roles.ManageProfiles) = True Or HasRole(Roles.LoadProfiles) = True Then
                            Forms.Form1.toolbar_Main.Tools("RequestProfiles").SharedProps.Enabled = True
                        Else
                            Forms.Form1.toolbar_Main.Tools("RequestProfiles").SharedProps.Enabled = False
                        End If
                        ' Overrides the IsRunning-based setting above. With CustomCommands the
                        ' button is enabled even while the server is stopped; without it, the
                        ' button is disabled even while the server runs.
                        If HasRole(Roles.CustomCommands) Then
                            SetActionButton("Send Console Command", True, True)
                        Else
                            SetActionButton("Send Console Command", True, False)

                        End If
                    End With
            End Select

            'Dim everything else to false until they are enabled
            With Forms.Form1.StatusBar
                .Panels("Admins Connected").Visible = False 'So NOT Needed!
            End With

            ' The GUI adjustments for the connection type run last, and their failures are
            ' ignored.
            Try
                Dim GUI As New cls_GUI
                GUI.AdjustGUIForConnectionType()
            Catch ex As Exception
            End Try

            Exit Sub
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetToolBarButtons - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Sets a Screens toolbar button by key. The tooltip becomes '&lt;key&gt; [Access Denied]' only
    ''' when it does not already contain that text (case-insensitive), so repeated calls do not
    ''' stack it. Nothing here removes it again.
    ''' </summary>
    Private Shared Sub SetScreenButton(ByVal key As String, ByVal isVisible As Boolean, ByVal isEnabled As Boolean, Optional ByVal isAccessDenied As Boolean = False)
        Try
            Dim b As ButtonTool = CType(Forms.Form1.Toolbar_Screens.Tools.Item(key), ButtonTool)
            b.SharedProps.Visible = isVisible
            b.SharedProps.Enabled = isEnabled
            If isAccessDenied Then
                If InStr(b.SharedProps.ToolTipText, "Access Denied", CompareMethod.Text) = 0 Then
                    b.SharedProps.ToolTipText = b.Key & " [Access Denied]"
                End If
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.EnableScreenButton - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Works like SetScreenButton for the Actions toolbar, without the tooltip handling. A missing
    ''' key, or a tool that cannot be cast to ButtonTool, is logged.
    ''' </summary>
    Private Shared Sub SetActionButton(ByVal key As String, ByVal isVisible As Boolean, ByVal isEnabled As Boolean)
        Try
            Dim b As ButtonTool = CType(Forms.Form1.Toolbar_Actions.Tools.Item(key), ButtonTool)
            b.SharedProps.Visible = isVisible
            b.SharedProps.Enabled = isEnabled
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetActionButton - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' The form flag is True only while Checked is being changed here. Status 4 is
    ''' GameStatus.Paused.
    ''' </summary>
    Private Shared Sub SetPausedButtonStatus()
        Try
            Dim btnPaused As StateButtonTool = CType(Forms.Form1.Toolbar_Actions.Tools("Pause Game"), StateButtonTool)
            Forms.Form1._boolDontFirePauseButtonClick = True
            btnPaused.SharedProps.Enabled = True

            If svr.GameStatus = 4 Then
                btnPaused.Checked = True
            Else
                btnPaused.Checked = False
            End If
            Forms.Form1._boolDontFirePauseButtonClick = False
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetPausedButtonStatus - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Turning the tabs off maximizes every MDI child except the options window.
    ''' </summary>
    Public Shared Sub SetTabbedMDIManager(ByVal enabled As Boolean)
        Try
            Forms.Form1.UltraTabbedMdiManager.Enabled = enabled
            Dim frm As Form
            If Not enabled Then
                For Each frm In Forms.Form1.MdiChildren
                    If frm.Name <> "frmOptions" Then frm.WindowState = FormWindowState.Maximized
                Next
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetTabbedMDIManager - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Unknown style strings leave the display style unchanged. The toolbar region is resized in
    ''' every case, since ResizeToolbarRegions recomputes it from the toolbar heights.
    ''' </summary>
    Public Shared Sub SetScreenToolbarButtonStyle(ByVal style As String)
        With Forms.Form1.Toolbar_Screens     'UltraToolbarsManager1
            Select Case style
                Case "TextandPictures"
                    .ToolbarSettings.ToolDisplayStyle = ToolDisplayStyle.ImageAndText
                Case "TextOnly"
                    .ToolbarSettings.ToolDisplayStyle = ToolDisplayStyle.TextOnlyAlways
                Case "PicturesOnly"
                    .ToolbarSettings.ToolDisplayStyle = ToolDisplayStyle.ImageOnlyOnToolbars
            End Select
        End With
        ResizeToolbarRegions()
    End Sub

    Public Shared Sub SetScreenNavigationButtonSize(ByVal size As String)
        If size = "Large" Then
            Forms.Form1.Toolbar_Screens.UseLargeImagesOnToolbar = True
        Else
            Forms.Form1.Toolbar_Screens.UseLargeImagesOnToolbar = False
        End If
        ResizeToolbarRegions()
    End Sub
    ''' <summary>
    ''' Panel height = status control height + height of the first Screens toolbar + height of the
    ''' first Actions toolbar. Returns at once if the main window does not exist yet.
    ''' </summary>
    Public Shared Sub ResizeToolbarRegions()
        Try
            If Forms.Form1 Is Nothing Then Exit Sub
            With Forms.Form1
                .panel_Toolbar_Screens.Height = .CtlServerStatus.Height + .Toolbar_Screens.Toolbars(0).Height + .Toolbar_Actions.Toolbars(0).Height
            End With
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ResizeToolbarRegions - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Whatever the value, it is stored in cfg.Style and written to the config file, which is then
    ''' saved. Only the four known values change the form style.
    ''' </summary>
    Public Shared Sub SetGUIStyle(ByVal s As String)
        Dim clsGui As New cls_GUI
        Select Case s
            Case "XP"
                clsGui.SetFormStyle(Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2000)
                _Config.SetCfgSetting("Form/Style", s)
            Case "2000"
                clsGui.SetFormStyle(Infragistics.Win.UltraWinToolbars.ToolbarStyle.OfficeXP)
                _Config.SetCfgSetting("Form/Style", s)
            Case "2003"
                clsGui.SetFormStyle(Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003)
                _Config.SetCfgSetting("Form/Style", s)
            Case "2005"
                clsGui.SetFormStyle(Infragistics.Win.UltraWinToolbars.ToolbarStyle.VisualStudio2005)
                _Config.SetCfgSetting("Form/Style", s)
        End Select

        ResizeToolbarRegions()
        cfg.Style = s
        _Config.SetCfgSetting("Form/Style", s)
        _Config.SaveCfgFile()
    End Sub
    ''' <summary>
    ''' Keeps a single Admins window. On first use it is created maximized inside the main window,
    ''' with accounts loaded from the daemon; after that the existing window is brought forward.
    ''' </summary>
    Public Shared Sub ShowAdmins()
        If Not HasRole(Roles.Administrator) Then
            Log("Unable to open Admins form. You DO NOT HAVE ACCESS to this feature.", LogType.Admin_Messages)
            Exit Sub
        End If

        'Loads toolbar access for Daemon
        If Forms.frmUsers Is Nothing Then
            Dim frm As New frmUsers
            Forms.frmUsers = frm
            frm.LoadUserAccountsFromDaemon = True
            frm.MdiParent = Forms.Form1
            frm.WindowState = FormWindowState.Maximized
            frm.Show()
        Else
            GetFormPointer("Admins").BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Removes the first asterisk from the profile panel, then adds one in front when asked.
    ''' '*Default' stays '*Default' with ShowAsterisk and becomes 'Default' without it.
    ''' </summary>
    Public Shared Sub SetProfileAsterisk(Optional ByVal ShowAsterisk As Boolean = False)
        Try
            'Strip out previous setting
            Dim strCurrentProfileName As String = Forms.Form1.StatusBar.Panels("Profile").Text
            strCurrentProfileName = Replace(strCurrentProfileName, "*", "", 1, 1)

            'Apply formatted string with asterisk if necessary
            Forms.Form1.StatusBar.Panels("Profile").Text = strCurrentProfileName
            If ShowAsterisk Then Forms.Form1.StatusBar.Panels("Profile").Text = "*" & strCurrentProfileName
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetProfileAsterisk - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub
    ''' <summary>
    ''' Runs on the UI thread through Invoke from the server refresh event and reads only row 0 of
    ''' the snapshot table. A missing column or an unconvertible value throws and is logged, and the
    ''' rest of that snapshot is skipped.
    ''' </summary>
    Private Shared Sub DoServerRefresh(ByVal dt As DataTable)
        Dim NumOnServer As Short, NumJoining As Short, MaxPlayers As Short
        Dim Ms As String, sPlayers As String
        Dim svrTeam1Flag As TeamFlags
        Dim _gameStatus As String
        Dim svrReservedSlots As Short

        Try
            'Ignore if Server is Stopping
            If Not svr.IsRunning Then ServerRunning()

            ' The line above treats any snapshot as a running server: in daemon mode it sets
            ' IsRunning and rebuilds the toolbar. Only after that are snapshots dropped while
            ' StopBF2Server's 'Stopping...' label is shown.
            If Forms.Form1.CtlServerStatus.lblServerStatus.Text = "Stopping..." Then Exit Sub

            svr.WallTimer = CType(dt.Rows(0).Item("ServerWallTime"), Long)

            'Update Server Info
            svr.Team1 = CType(dt.Rows(0).Item("Team1Name"), String)
            svr.Team2 = CType(dt.Rows(0).Item("Team2Name"), String)
            svr.NumOnTeam1 = CType(dt.Rows(0).Item("Team1Players"), Short)
            svr.NumOnTeam2 = CType(dt.Rows(0).Item("Team2Players"), Short)

            ' Unknown team codes fall back to the USA flag for team 1 and the Chinese flag for
            ' team 2.
            SetTeamFlag(Forms.Form1.CtlServerStatus.pctTeam1, CType(dt.Rows(0).Item("Team1Name"), String), True)
            SetTeamFlag(Forms.Form1.CtlServerStatus.pctTeam2, CType(dt.Rows(0).Item("Team2Name"), String), False)

            svr.GameStatus = CType(dt.Rows(0).Item("Status"), Integer)

            'Show End Game Tip
            If svr.GameStatus = GameStatus.EndGame Then
                ' The tip thread starts only while the label does not yet read 'End Game'. The
                ' label is overwritten further down, so this check must stay before that write.
                ' The tip is then shown as a modal dialog on its own background thread.
                If Forms.Form1.CtlServerStatus.lblServerStatus.Text <> "End Game" Then
                    Dim t1 As New Thread(AddressOf ShowEndGameTip)
                    t1.IsBackground = True
                    t1.Start()
                End If
            End If

            'Display Tip, then force it close at Start of new map
            If svr.GameStatus = CInt(GameStatus.PreGame) Or svr.GameStatus = CInt(GameStatus.Playing) Then
                ' If the label still reads 'End Game' while the status is pre-game or playing, a
                ' new map has begun, so an open tip is closed.
                If Forms.Form1.CtlServerStatus.lblServerStatus.Text = "End Game" Then
                    If Forms.frmTip IsNot Nothing Then Forms.frmTip.Close()
                End If
            End If

            'Modified Next Line for compatibility with Daemon 1.2.0
            _gameStatus = ReturnGameStatus(CType(svr.GameStatus, Short))
            If dt.Rows(0).Item("Ranked") = True Then
                _gameStatus &= " [Ranked]"
            End If
            ' Written after both 'End Game' checks above, which compare against the previous
            ' snapshot's label.
            Forms.Form1.CtlServerStatus.lblServerStatus.Text = _gameStatus

            If svr.GameStatus = GameStatus.Paused Then
                Forms.Form1.CtlServerStatus.lblServerStatus.BackColor = Color.Red
                Forms.Form1.CtlServerStatus.lblServerStatus.ForeColor = Color.Yellow
            Else
                Forms.Form1.CtlServerStatus.lblServerStatus.BackColor = Color.Transparent
                Forms.Form1.CtlServerStatus.lblServerStatus.ForeColor = Color.Black
            End If
            ' The pause and auto-balance buttons follow the server on every snapshot, with the
            ' form's guard flags set during each change.
            SetPausedButtonStatus()
            SetAutoBalanceState(CType(dt.Rows(0).Item("AutoBalanceEnabled"), Boolean))

            'Assign local variable to These values
            cfg.ModName = CType(dt.Rows(0).Item("ModName").ToUpper, String)
            cfg.GPM = CType(dt.Rows(0).Item("GameMode"), String)

            'Redundant
            Forms.Form1.CtlServerStatus.lblLastCrash.Text = Convert.ToString(cfg.ModName & " - " & Convert.ToString(dt.Rows(0).Item("GameMode")).ToUpper)

            'Populate Players Info
            MaxPlayers = CType(dt.Rows(0).Item("MaxPlayers"), Short)
            cfg.MaxPlayers = MaxPlayers
            NumOnServer = CType(dt.Rows(0).Item("ConnectedPlayers"), Short)
            NumJoining = CType(dt.Rows(0).Item("JoiningPlayers"), Short)
            svrReservedSlots = CType(dt.Rows(0).Item("ReservedSlots"), Short)
            ' Example: 20 connected, 64 maximum, 4 reserved and 2 joining give '20/64 [4r] [2j]'.
            Forms.Form1.CtlServerStatus.lblPlayers.Text = NumOnServer.ToString & "/" & MaxPlayers.ToString & _
                                                    " [" & svrReservedSlots & "r] [" & NumJoining.ToString & "j]"

            'Populate Scores
            Forms.Form1.CtlServerStatus.lblNumPlayersTeam1.Text = "[" & svr.NumOnTeam1.ToString & "]"
            Forms.Form1.CtlServerStatus.lblNumPlayersTeam2.Text = "[" & svr.NumOnTeam2.ToString & "]"

            'Update Map
            Ms = ConvertMapNameFromFilename(CType(dt.Rows(0).Item("CurrentMap"), String))
            ' Compared before the label is updated below, so the map list is fetched only when the
            ' map name changes.
            If Forms.Form1.CtlServerStatus.lblMapName.Text <> Ms Then
                cls_Threads.GetCurrentMaplist(cls_Threads.SendMapListToWhatControl.MapControl)
            End If

            'ServerName
            Forms.Form1.CtlServerStatus.lblMapName.Text = Ms
            Forms.Form1.CtlServerStatus.lblServerName.Text = CType(dt.Rows(0).Item("ServerName"), String)
            Forms.Form1.CtlServerStatus.lblScoreTeam1.Text = System.Convert.ToString(dt.Rows(0).Item("Team1Tickets"))
            Forms.Form1.CtlServerStatus.lblScoreTeam2.Text = System.Convert.ToString(dt.Rows(0).Item("Team2Tickets"))
            ' These replace the values UpdateElapsedTime has been counting. SecondsRemaining is
            ' made positive with Math.Abs.
            svr.TimeLimit = CType(dt.Rows(0).Item("TimeLimit"), Integer)
            svr.ElapsedTime = CType(dt.Rows(0).Item("SecondsElapsed"), Integer)
            svr.RemainingTime = CType(Math.Abs(dt.Rows(0).Item("SecondsRemaining")), Integer)

            'Notify Refresh Threads to keep on going after the server has started
            cfg.T.ElapsedTimeKeepRunning = True

            'Update ETA time
            Try
                ' The countdown thread is created only once; later snapshots only refresh svr and
                ' the flag.
                If _tElapsedTime Is Nothing Then
                    _tElapsedTime = New Thread(AddressOf UpdateElapsedTime)
                    _tElapsedTime.IsBackground = True
                    cfg.T.ElapsedTimeKeepRunning = True
                    _tElapsedTime.Start()
                End If

            Catch ex As Exception
                Log("ERROR in 2142CC.cls_Globals._clsRefreshServer_ReturnServerDataTable - " & ex.Message, LogType.App_Errors)
            End Try

        Catch tAbort As Threading.ThreadAbortException
            'Disregard
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals._clsRefreshServer_ReturnServerDataTable - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same guard pattern as SetPausedButtonStatus for the Auto Balance state button.
    ''' </summary>
    Private Shared Sub SetAutoBalanceState(ByVal AutoBalanceEnabled As Boolean)
        'Sets the AutoBalanc button if it is different
        Try
            Dim btnAutoBalance As StateButtonTool = CType(Forms.Form1.Toolbar_Actions.Tools("Auto Balance"), StateButtonTool)
            Forms.Form1._boolDontFireAutoBalanceButtonClick = True
            If AutoBalanceEnabled = True Then
                btnAutoBalance.Checked = True
            Else
                btnAutoBalance.Checked = False
            End If
            Forms.Form1._boolDontFireAutoBalanceButtonClick = False
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetAutoBalanceState - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Team codes are matched case-insensitively. 'mecsf' shares the MEC image and 'seal' shares
    ''' the USA image. Codes without a case fall back according to the team side.
    ''' </summary>
    Private Shared Sub SetTeamFlag(ByVal pct As Infragistics.Win.UltraWinEditors.UltraPictureBox, ByVal Team As String, Optional ByVal Team1 As Boolean = False)
        Try
            Select Case LCase(Team)
                Case "ch"
                    pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(CInt(TeamFlags.Chinese))
                Case "mec", "mecsf"
                    pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(CInt(TeamFlags.MEC))
                Case "us", "seal"
                    pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(CInt(TeamFlags.USA))
                Case "spetz"
                    pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(CInt(TeamFlags.Spetz))
                Case "sas"
                    pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(CInt(TeamFlags.SAS))
                Case "chinsurgent"
                    pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(5)
                Case "meinsurgent"
                    pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(6)
                Case "eu"
                    pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(8)
                Case "pac"
                    pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(9)
                Case Else
                    If Team1 Then
                        pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(CInt(TeamFlags.USA))
                    Else
                        pct.Image = Forms.Form1.CtlServerStatus.ImageListFlags.Images(CInt(TeamFlags.Chinese))
                    End If
            End Select
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.SetTeamFlag - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Chat polling loop that runs on its own thread. It returns at once if the chat window is not
    ''' open or a daemon server is stopped. Every 2.2 seconds it appends the client chat buffer
    ''' while ChatKeepRunning is True; in daemon mode, only while the server runs.
    ''' </summary>
    Public Shared Sub StartChatRefresh()
        Try
            If Forms.frmChat Is Nothing Then Exit Sub
            If cfg.ConnectionType = ConnectionType.Daemon And Not svr.IsRunning Then Exit Sub

            Do While True
                System.Threading.Thread.Sleep(2200)
                If cfg.T.ChatKeepRunning AndAlso Comm.Chat IsNot Nothing Then
                    If cfg.ConnectionType = ConnectionType.Daemon Then
                        If svr.IsRunning = True Then
                            frmChat.AppendChat(Comm.Chat.GetClientChatBuffer(Comm.Token), False)

                        End If
                    Else
                        'Local Connection's don't get disconnected and don't seem to need the delay... Seems to increase performance under load.
                        frmChat.AppendChat(Comm.Chat.GetClientChatBuffer(Comm.Token), False)
                    End If
                End If
            Loop
        Catch tExc As Threading.ThreadAbortException
            'Disregard
        Catch sExc As SocketException
            'Occurs if the Daemon fails to send us a disconnect event upon Daemon restart
            cls_Threads._tChatThread.Abort()
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Threads.StartChatRefresh - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Each call creates a new thread and overwrites _tLoggingThread. Any previous thread ends
    ''' when it next wakes.
    ''' </summary>
    Public Shared Sub StartLoggingRefresh()
        Try
            'Creates and starts the needed threads to retreieve logs line by line from the Daemon
            cls_Threads._tLoggingThread = New Thread(AddressOf PollDaemonLog)
            cls_Threads._tLoggingThread.IsBackground = True
            ' The flag is set before Start, so the new loop fetches from its first wake.
            cfg.T.LogKeepRunning = True
            cls_Threads._tLoggingThread.Start()
        Catch ex As Exception
            Log("Unable to Get Chat - Server is either Starting or Changing Maps" & ex.Message, LogType.Debug_Messages)
        End Try
    End Sub
    ''' <summary>
    ''' Log polling loop. It makes one full fetch, then every 2.65 seconds fetches only the lines
    ''' after cfg.LogIndex. New lines are analysed for events before they are merged into the shared
    ''' log dataset under the grid lock, and the grid scrolls when lines arrived and the log window
    ''' is open.
    ''' </summary>
    Private Shared Sub PollDaemonLog()
        'Poll for New Logs from Daemon every 2.65 seconds
        'Handles Display of the Logs on the Log Screen and Look for certain events to fire off specific dialog's
        Dim ds As dsdLog, Tmp As dsdLog, si As dScrollLogToBottom, FirstRun As Boolean, TempID As Integer

        Try
            FirstRun = True
            ' The grid object is the lock shared with ScrollLogToBottom. BeginUpdate and EndUpdate
            ' keep the grid from repainting during the merge.
            SyncLock _ctlLog.grdLog
                _ctlLog.grdLog.BeginUpdate()
                clsProfiles.dsLogs.Merge(Comm.Log.GetLogs(Comm.Token))
                _ctlLog.grdLog.EndUpdate()
            End SyncLock
            si = New dScrollLogToBottom(AddressOf ScrollLogToBottom)
            Forms.Form1.Invoke(si)
            ' LogIndex is the LogID of the last row, and it is read again from the last row after
            ' every pass. With an empty log this throws, and the thread ends in the general catch.
            cfg.LogIndex = clsProfiles.dsLogs.Logs(clsProfiles.dsLogs.Logs.Rows.Count - 1).LogID

            Do While True
                System.Threading.Thread.Sleep(2650)
                If cls_Threads._tLoggingThread IsNot Thread.CurrentThread Then Exit Do

                ' With the flag off, the thread keeps waking but fetches nothing.
                If cfg.T.LogKeepRunning Then
                    'Retrieves New Logs
                    Tmp = Comm.Log.GetLogsFrom(Comm.Token, cfg.LogIndex)

                    'If there's a log to insert into the collection then do the work
                    If Tmp.Logs.Rows.Count > 0 Then
                        'Analyze every log for a possible event that will fire off a User Notice to do some action
                        AnaylyzeLogsForEvents(Tmp)

                        'Format and update the Logs grid
                        SyncLock _ctlLog.grdLog
                            _ctlLog.grdLog.BeginUpdate()
                            clsProfiles.dsLogs.Merge(Tmp)
                            _ctlLog.grdLog.EndUpdate()
                        End SyncLock

                    End If

                    IIf(FirstRun, FirstRun = False, FirstRun = (TempID = cfg.LogIndex))

                    'Find out the Current LogID and set next call to the latest GetLogsFromMethod();
                    cfg.LogIndex = clsProfiles.dsLogs.Logs(clsProfiles.dsLogs.Logs.Rows.Count - 1).LogID
                    If Forms.frmLog IsNot Nothing Then
                        If Tmp.Logs.Rows.Count > 0 Then
                            If _ctlLog IsNot Nothing Then
                                ' BeginInvoke is used, so the poller does not wait for the scroll.
                                _ctlLog.grdLog.BeginInvoke(New MethodInvoker(AddressOf ScrollLogToBottom))
                            End If
                        End If
                    End If
                End If

            Loop
        Catch tAbort As Threading.ThreadAbortException
            'disregard for now
        Catch sx As System.Net.Sockets.SocketException
            'Daemon has stopped
            DisconnectFromServer(False, "")
        Catch rx As Runtime.Remoting.RemotingException
            'Daemon no longer online
            DisconnectFromServer(False, "")
        Catch ex As Exception
            ' After a disconnect by the user or an administrator, errors from the ending session
            ' are not logged.
            If cfg.UserDisconnected Then Exit Sub
            Log("ERROR in 2142CC.cls_Globals.PollDaemonLog - " & ex.Message, LogType.App_Errors)
        Finally
            ' Runs on every exit, including the Exit Do of a replaced thread. It closes any grid
            ' update that an exception left open between BeginUpdate and EndUpdate.
            SyncLock _ctlLog.grdLog
                _ctlLog.grdLog.EndUpdate()
            End SyncLock
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. It scrolls to the last row only while the log control's Scroll state
    ''' button is checked, under the same grid lock as the merges.
    ''' </summary>
    Private Shared Sub ScrollLogToBottom()
        Dim Scroll As StateButtonTool
        Try
            Scroll = CType(_ctlLog.UltraToolbarsManager1.Tools("Scroll"), StateButtonTool)

            SyncLock _ctlLog.grdLog
                'Don't Scroll if the CheckScroll is Unchecked
                If Scroll.Checked Then
                    _ctlLog.grdLog.ActiveRowScrollRegion.Scroll(Infragistics.Win.UltraWinGrid.RowScrollAction.LastRow)    'Scroll to the end :)
                End If
            End SyncLock
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ScrollLogToBottom - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Public Shared Sub StopLoggingRefresh()
    End Sub

    ''' <summary>
    ''' Runs on the log polling thread, outside the grid lock. Types 0, 1, 6 and 104, and
    ''' BF2ServerIsStopped for the failure codes, run on the UI thread through Invoke, which
    ''' blocks polling until they return. The failure codes' MessageBox.Show runs on this thread,
    ''' so polling waits until the box is dismissed.
    ''' </summary>
    Private Shared Sub AnaylyzeLogsForEvents(ByVal ds As dsdLog)
        'Loops through the dsdLog's Logs DataTable looking for any important events that need to happen
        Try
            ' Rows are handled in table order, so several events in one batch act one after
            ' another.
            Dim dr As dsdLog.LogsRow
            For Each dr In ds.Logs
                Select Case dr.LogTypeID
                    ' Type -1 and types 2 to 5 need no action here.
                    Case -1
                    Case 6
                        'Record New Map in Logs
                        Forms.Form1.Invoke(New MethodInvoker(AddressOf _ctlMap.ShowNextMap))
                    Case 0
                        'BF2 Server is Starting
                        Dim d As New dWaitForBF2ServerToStart(AddressOf WaitForBF2ServerToStart)
                        Forms.Form1.Invoke(d)
                    Case 1
                        'BF2 Server is Stopped
                        Dim d As New dBF2ServerIsStopped(AddressOf BF2ServerIsStopped)
                        Forms.Form1.Invoke(d)
                    Case 2
                        'Join Server Request
                    Case 3
                        'Join Server Command Issued
                    Case 4
                        'Leave Server Request
                    Case 5
                        'Leave Server Command Issued

                    Case 100
                        'Daemon failed to start the server with a port is already in use error
                        BF2ServerIsStopped()
                        ' The toolbar was reset before this message, so the stopped state is
                        ' already visible while the box waits.
                        MessageBox.Show("Unable to Start the BF2 Server." & vbCrLf & _
                                        "R-Con Port is already in use.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case 101
                        'Daemon failed to start the server with a any broken script error
                        BF2ServerIsStopped()
                        MessageBox.Show("Error Starting BF2 Server!" & vbCrLf & _
                                        "The BF2CC - ModManager scripts are not installed correctly or" & vbCrLf & _
                                        "the wrong Script Revision is installed.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case 102
                        'Daemon failed to start the server becausae the mod manager script was not found
                        BF2ServerIsStopped()
                        MessageBox.Show("Error Starting BF2 Server!" & vbCrLf & _
                                        "The ModManager.con file was Not Found on your server." & vbCrLf & _
                                        "BF2CC requires the ModManager scripts be installed on your server.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case 108
                        'Daemon failed to start the server; User Does not have access to coop mode
                        BF2ServerIsStopped()
                        MessageBox.Show("Error Starting BF2 Server!" & vbCrLf & _
                                       "You do NOT have permission to run this server in Coop mode." & vbCrLf & _
                                       "Please remove the " & Chr(34) & "gpm_coop" & Chr(34) & " game mode from your map list.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case 109
                        'Daemon failed to start the server; User Does not have access to Titan mode
                        BF2ServerIsStopped()
                        MessageBox.Show("Error Starting BF2 Server!" & vbCrLf & _
                                        "You do NOT have permission to run this server in Titan mode." & vbCrLf & _
                                        "Please remove the " & Chr(34) & "gpm_ti" & Chr(34) & " game mode from your map list.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    'Once the Daemon finishes its connection, then underlying code will reload all profiles
                    Case 103
                        ' Runs on the polling thread, not through Invoke.
                        clsProfiles.Initialize()

                        'Get Sessions
                    Case 104
                        Forms.Form1.Invoke(New MethodInvoker(AddressOf GetSessions))

                        'Connected Admins changed on the server.
                    Case 106
                        ' A 106 that arrives while AllowUsersRefresh is False only sets it to
                        ' True. Later ones reload the users window, unless that window has unsaved
                        ' changes (its cancel button is enabled).
                        If cfg.AllowUsersRefresh = False Then
                            cfg.AllowUsersRefresh = True
                        Else
                            If Forms.frmUsers IsNot Nothing Then
                                If Forms.frmUsers.btnCancelChanges.Enabled = True Then
                                    'ignore if user has active changes.
                                Else
                                    frmUsers.LoadUsersForm(False)
                                End If
                            End If

                        End If

                    ' Type 110 expects the users window to be open; its pending edits are
                    ' cancelled before the message appears.
                    Case 110
                        'You must be connected to the Master Daemon
                        Forms.frmUsers.CancelChanges()
                        MessageBox.Show("ERROR: You MUST Login to the MASTER Daemon to modify user accounts!", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        'Kill Session
                    Case 107
                        KillSession(dr)

                        'Not Able to Apply Profile due to ModName Difference
                    Case 105
                        ' The dashboard Apply button is enabled again after the mod mismatch, so
                        ' the user can apply again.
                        MessageBox.Show("ERROR: Unable to Apply the Profile!" & vbCrLf & vbCrLf & _
                                            "The Mod does NOT Match!", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        _ctlDashboard.btnApply.Enabled = True

                End Select
            Next

            Exit Sub
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.AnaylyzeLogsForEvents - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' The log text is split on ':' and the trimmed second part is taken as the user name, so
    ''' 'Session killed: admin1' gives 'admin1'. Only a case-sensitive match with the login user
    ''' disconnects this client. Text without ':' throws and is logged.
    ''' </summary>
    Private Shared Sub KillSession(ByVal dr As dsdLog.LogsRow)
        Dim bfKickedOutUserName, container() As String
        'check to see if it matches your login user name
        Try
            container = Split(dr.LogText, ":")
            bfKickedOutUserName = container(1).Trim

            If bfKickedOutUserName = SvrParams.User.Trim Then
                DisconnectFromServer(True, "You have been forcibly disconnected from the BF2CC Daemon by an Administrator!")
                Exit Sub
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.KillSession - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the UI thread through Invoke for log type 104. Every user row is un-bolded, then
    ''' each user with a daemon session is highlighted. EndUpdate is paired on both the normal path
    ''' and the error path. The admin count is updated even when the users window is closed.
    ''' </summary>
    Public Shared Sub GetSessions()
        'Retrives all sessions from the Daemon and passes to the Admins screen
        Dim SessionName As String
        'Local variables
        Dim ds As DataSet, dt As DataTable, dr As DataRow
        Dim row As UltraGridRow

        Try
            If cfg.ConnectionType <> ConnectionType.Daemon Then Exit Sub

            'Sets all users to Inactive
            If Forms.frmUsers IsNot Nothing Then
                Forms.frmUsers.grdUsers.BeginUpdate()
                For Each row In Forms.frmUsers.grdUsers.Rows
                    row.Appearance.FontData.Bold = DefaultableBoolean.False
                Next
            End If

            'Gets the Sessions from the Daemon
            ds = New DataSet
            ds = Comm.Session.GetList(Comm.Token)
            dt = ds.Tables("Sessions")

            'Find each row in the Grid to make the username Active Again
            If Forms.frmUsers IsNot Nothing Then
                For Each dr In dt.Rows
                    SessionName = CStr(dr.Item("Username"))
                    Forms.frmUsers.HighLightActiveSession(SessionName)
                Next
                Forms.frmUsers.grdUsers.EndUpdate()
            End If

            'Show the Current Amount Admins Connected on the Status
            SetAdminsCount(CShort(dt.Rows.Count))

        Catch ex As Exception
            If Forms.frmUsers IsNot Nothing Then Forms.frmUsers.grdUsers.EndUpdate()
            Log("ERROR in 2142CC.cls_Globals.GetSessions - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Shared Sub RefreshBanlist()
        Try
            If Forms.frmBanlist Is Nothing Then Exit Sub
            cls_Threads.GetBanlist()
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.RefreshBanlist - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Shared Sub RefreshSettings()
        Try
            cls_Threads.GetServerSettings(False)
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.RefreshBanlist - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Imports a .con file in three guarded steps: pick the file, detect its type, merge it. A line
    ''' whose first whitespace-separated token is 'maplist.append', in any case, marks a map list;
    ''' otherwise the file is read as game settings.
    ''' </summary>
    Public Shared Sub ImportDotConFile()
        Dim strFile As String

        Try
            Dim ofd2 As New OpenFileDialog
            ofd2.CheckFileExists = True
            ofd2.DefaultExt = "con"
            ofd2.Multiselect = False
            ofd2.Filter = ".con Files (*.con)|*.con"
            ' The dialog result is not checked. A cancelled dialog leaves FileName empty, which
            ' ends the import.
            ofd2.ShowDialog(Forms.Form1)

            'Fetch the Open .con File's Path
            If ofd2.FileName.Length > 0 Then
                strFile = ofd2.FileName
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ImportDotConFile - File Error " & ex.Message, LogType.App_Errors)
        End Try

        'Determine Filetype
        Dim sr As StreamReader, strLine As String, a() As String, t() As String, strFrom As String
        Dim b As Boolean = False

        Try
            'Read First Line to ID Type
            sr = New StreamReader(strFile)
            strFrom = sr.ReadToEnd
            sr.Close()

            'Read Each Line Until We Find The Scanning Key
            ' Setting Line     ::= "VOIP.Codec %Name%"
            ' MapList Line     ::= "mapList.append %MapName% %Gamemode% %PlayerCount%"
            ' GameSettings line::= "game.setMaxPlayers %maxplayers%"
            For Each strLine In strFrom.Split(vbCrLf.ToCharArray)
                ' Splitting on CR and LF separately leaves empty entries between them. An empty
                ' line splits into one empty token, so t(0) always exists.
                t = strLine.Split
                If t(0).Trim.ToLower = "maplist.append" Then b = True : Exit For 'Map List Detected
            Next
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ImportDotConFile - Unable to Determine File Type - " & ex.Message, LogType.App_Errors)
        End Try

        Try
            Dim Pro As New Profile

            If b = True Then
                'Map List
                'Make sure Maplist is Loaded
                If Forms.frmMapList Is Nothing Then cls_Threads.GetCurrentMaplist(cls_Threads.SendMapListToWhatControl.MapListForm)

                'Read text file into DataSet
                Dim dsTmp As DataSet, dtMapList As DataTable
                ' Argument position selects what is parsed. Here the file is passed second and
                ' read as a map list; the settings branch below passes it first.
                dsTmp = Profile.GenerateDefaultProfile("", strFile)

                'Point dtMaplist to the Datagrid's Datasource
                dtMapList = CType(Forms.frmMapList.ctlMapList.grdMaps.DataSource, DataTable)

                'Merge new .con file's values into the DataGrid's Datasource
                Forms.frmMapList.ctlMapList.grdMaps.BeginUpdate()
                ' The grid's source table is emptied and the new rows are merged into its dataset.
                ' The names are then converted, and AcceptChanges marks the merged rows as
                ' unchanged.
                dtMapList.Clear()
                dtMapList.DataSet.Merge(dsTmp.Tables("RunningMaps"))
                ConvertMapNamesInGrid(Forms.frmMapList.ctlMapList.grdMaps)
                dtMapList.AcceptChanges()

                Forms.frmMapList.ctlMapList.grdMaps.EndUpdate()
                ' The imported list is an edit, applied from the map list screen.
                ctlMapList.grdMapsInEditMode()

                'Enable Save and Discard Button on Maplist Dashboard
                _ctlDashboard.SetButtonState(True)
                Exit Sub

            End If

            'Was NOT a Maplist Import.
            'If Not Loading a Maplist load the Game Settings/Setting/VOIP
            If cfg.ConnectionType = ConnectionType.Daemon Then
                'Daemon Con File - Read text file into Game Settings Dataset
                If Forms.frmDaemonServerSettings Is Nothing Then cls_Threads.GetServerSettings(False)

                Dim dsTmp As DataSet
                ' In daemon mode the settings are merged into the shared profile game info, and
                ' the dashboard's save and discard buttons are enabled.
                dsTmp = Profile.GenerateDefaultProfile(strFile, "")
                clsProfiles.dsGameInfo.Merge(dsTmp.Tables("GameInfo"))

                'Enable Save and Discard Button on Game Settings Dashboard
                _ctlDashboard.SetButtonState(True)
            Else
                'Local "Server.con file
                If Forms.frmServerSettings Is Nothing Then cls_Threads.GetServerSettings(False)

                Dim dsTmp As DataSet
                dsTmp = Profile.GenerateDefaultProfile(strFile, "")
                ' The bound row can be held in an edit; its proposed values would hide the
                ' merged ones, so the edit is ended first.
                Forms.frmServerSettings.ctlServerSettings.BindingContext(Forms.frmServerSettings.dsGameInfo.GameInfo).EndCurrentEdit()
                Forms.frmServerSettings.dsGameInfo.Merge(dsTmp.Tables("GameInfo"))

                'Do NOT Enable Dashboard Save and Discard Button when changes are applied for a local BF2 con file since it's immediately saved
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ImportDotConFile - " & ex.Message, LogType.App_Errors)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the background thread that DoServerRefresh starts. The ShowEndOFRound node of
    ''' Tips.xml, next to the executable, decides whether the tip appears. A missing file shows
    ''' nothing, while a missing node throws and is logged. The tip is modal on this thread and
    ''' owned by the main window.
    ''' </summary>
    Public Shared Sub ShowEndGameTip()
        Try
            Dim T2DisplayFilePath As String, RegKey As XmlDocument
            T2DisplayFilePath = Application.StartupPath & "\Tips.xml"
            RegKey = New XmlDocument

            If File.Exists(T2DisplayFilePath) = True Then
                RegKey.Load(T2DisplayFilePath)

                If CBool(RegKey.SelectSingleNode("Tips/ShowEndOFRound").InnerText) = True Then
                    Dim objTip As New frmTip
                    objTip.Tip2Load = "EndOFRound"
                    objTip.ShowDialog(Forms.Form1)
                End If
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ShowEndGameTip - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Works like ShowEndGameTip but reads the ShowTKPunish node.
    ''' </summary>
    Public Shared Sub ShowTKPunishTip()
        Try
            Dim T2DisplayFilePath As String, RegKey As XmlDocument
            T2DisplayFilePath = Application.StartupPath & "\Tips.xml"
            RegKey = New XmlDocument

            If File.Exists(T2DisplayFilePath) = True Then
                RegKey.Load(T2DisplayFilePath)

                If CBool(RegKey.SelectSingleNode("Tips/ShowTKPunish").InnerText) = True Then
                    Dim objTip As New frmTip
                    objTip.Tip2Load = "TKPunish"
                    objTip.ShowDialog(Forms.Form1)
                End If
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.ShowTKPunishTip - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the config file from the startup folder. A non-numeric ConnectionTimeOut is logged and
    ''' leaves cfg.Timeout unchanged.
    ''' </summary>
    Public Sub InitializeConfigSettings()
        'This is an extremely important method for exposing programming calls between forms as a common connection link.
        '   This needs to run immediately 
        Try
            _Config.LoadOptions(Application.StartupPath & "\BF2CC_Config.xml")

            'Daemon Related Settings
            cfg.Timeout = CInt(_Config.GetCfgSetting("ConnectionTimeOut"))
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.InitializeConfigSettings - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' The login's connection-type text decides the path: exactly 'BF2 R-Con ONLY' uses R-Con, and
    ''' anything else uses the daemon. After any exception the function returns False, its default,
    ''' and Finally resets the login cursor.
    ''' </summary>
    Public Function Connect() As Boolean
        Dim err() As String, Tmp As String, Msg As String, ScriptErrorMsg As String, MsgBoxTitle As String
        Try
            If SvrParams.ConnectionType = "BF2 R-Con ONLY" Then
                If Comm.InitLocal(SvrParams.IP, SvrParams.Port, SvrParams.PW, SvrParams.User) Then
                    'Commit the ChatscreenHandler's Admin Name
                    Comm.Chat.SetAdminName(Comm.Token, SvrParams.User)

                    SetStatusText("Connected to " & SvrParams.IP, True, 3000)

                    Forms.Form1.Text = AppName & " Connected to: " & SvrParams.Name & " - " & SvrParams.IP
                    Forms.Form1.TrayIcon.Text = "2142cc - " & SvrParams.Name & " - " & SvrParams.IP

                    'Determine if Trusted R-Con - Alleviates need for R-Con PW
                    'returns like: ".disabled.r". The ".r" means Send channel is restricted (R-Con). ".disabled" means the Receive channel is disabled
                    err = Comm.Server.Check(Comm.Token)
                    ' The first character of the second reply element decides the mode: 'r' means
                    ' trusted R-Con.
                    If err(1).Substring(0, 1) = "r" Then
                        cfg.ConnectionType = ConnectionType.Rcon_Trusted
                        SetMode("Trusted R-Con")
                    Else
                        cfg.ConnectionType = ConnectionType.Rcon_Only
                        SetMode("R-Con")
                    End If

                    Return True

                Else
                    Tmp = "Unable to make R-Con Connection to: " & SvrParams.IP & vbCrLf & vbCrLf & _
                            "Please check the ""Connection Type"" setting above to ensure" & vbCrLf & _
                            "that you have set whether you are connecting to directly to the BF2 R-Con" & vbCrLf & _
                            "or connecting to the 2142ccDaemon."
                    SetStatusText(Tmp)

                    MessageBox.Show(Tmp, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Forms.frmLogin.Cursor = Cursors.Default
                    Forms.Form1.Cursor = Cursors.Default
                    Return False
                End If
            Else
                'Initialize Daemon Connection
                cfg.ConnectionType = ConnectionType.Daemon
                ' The connection type was set to Daemon on the line above, before InitRemote, so
                ' code that runs during the login already sees daemon mode.
                If Comm.InitRemote(SvrParams.IP, SvrParams.Port, SvrParams.User, SvrParams.PW) Then
                    'Change MDI Title Bar to Reflect Player connection name
                    SetStatusText("Connected to " & SvrParams.IP, True, 3000)
                    Forms.Form1.Text = AppName & " Connected to: " & SvrParams.Name
                    Forms.Form1.TrayIcon.Text = "2142cc - " & SvrParams.Name & " - " & SvrParams.IP

                    SetMode("Daemon")
                    Return True
                Else
                    Forms.frmLogin.Cursor = Cursors.Default
                    Return False
                End If
            End If
        Catch ex As Exception
            'Detertime what went wrong

            If ex.Message = "ScriptsError_Client" Then
                ' Exception messages act as codes here. 'ScriptsError_Client' and
                ' 'ScriptsError_Scripts' get their own messages, and anything else gets a generic
                ' one. An empty script revision is shown as 'Not Found'.
                If cfg.ScriptRevision = "" Then cfg.ScriptRevision = "Not Found"
                ScriptErrorMsg = "Your 2142cc client is out of date. Please go to http://www.toolsite.example" & vbCrLf & _
                                "and download the latest 2142cc client application."
                MessageBox.Show(ScriptErrorMsg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                System.Diagnostics.Process.Start("http://www.toolsite.example")

            ElseIf ex.Message = "ScriptsError_Scripts" Then
                ' Both revisions are placed in the message so the user can compare the expected
                ' one with the installed one.
                MsgBoxTitle = "The Required Script Revision = " & cfg.ScriptRevisionExpected & vbCrLf & _
                                "The Installed Script Revision (On Your BF2 Server) = " & cfg.ScriptRevision
                ScriptErrorMsg = "The Scripts on your server are out of date. Please go to http://www.toolsite.example" & vbCrLf & _
                        "and download the latest ModManager scripts. You will need to extract those" & vbCrLf & _
                        "scripts onto your BF2 server." & vbCrLf & vbCrLf & _
                        MsgBoxTitle
                MessageBox.Show(ScriptErrorMsg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                System.Diagnostics.Process.Start("http://www.toolsite.example")
            Else
                MessageBox.Show("ERROR Logging in!" & vbCrLf & ex.Message)
            End If
        Finally
            Forms.frmLogin.Cursor = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' Copies the arguments, cfg.KickDelay and the current _SelectedPlayerRow into a new action
    ''' object and runs its Start method on a background thread. The row reference is taken now, so
    ''' changing the selection later does not retarget the action.
    ''' </summary>
    Public Shared Sub PerformPlayerAction(ByVal Action As cls_PlayerAction.PlayerAction, Optional ByVal Message As String = "", Optional ByVal BanTime As Integer = 0)
        'Performs Ban, Kick, SetNextMap, Restart Map.
        'Filters the PlayerList Form or Admin Tool Ban & Kick Reason's into the correct consumable keys
        Try
            Dim clsAction As New cls_PlayerAction
            clsAction.Action = Action
            clsAction.Message = Message
            clsAction.Delay = cfg.KickDelay
            clsAction.PlayerRow = _SelectedPlayerRow
            clsAction.BanTime = BanTime

            Dim t1 As New Thread(AddressOf clsAction.Start)
            t1.IsBackground = True
            t1.Start()
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.PerformPlayerAction - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites the file with strData. Returns True only when writing and closing both succeed,
    ''' and False on any exception.
    ''' </summary>
    Public Shared Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False

        Try
            Dim objReader As StreamWriter
            objReader = New StreamWriter(FullPath)
            objReader.AutoFlush = True
            objReader.Write(strData)
            objReader.Close()
            bAns = True

        Catch ex As Exception
            ErrInfo = ex.Message
        Finally

        End Try
        Return bAns
    End Function
    ''' <summary>
    ''' Merging into a plain DataSet copies the tables, schema and rows without the typed classes.
    ''' AcceptChanges then marks every copied row as unchanged, so added or modified states are lost
    ''' in the copy.
    ''' </summary>
    Public Shared Function UntypeDataset(ByVal ds As DataSet) As DataSet
        Dim newds As New DataSet

        newds.Merge(ds)
        newds.AcceptChanges()
        Return newds
    End Function

#End Region

#Region "Structures"
    ''' <summary>
    ''' Session and option state that all threads share through the cfg field.
    ''' </summary>
    Public Structure Config
        Public ConnectionType As ConnectionType
        Public IsConnected As Boolean
        Public ConnectToLastServer As Boolean
        Public Timeout As Integer
        Public Refresh_Players As Short
        Public Refresh_Server As Short
        Public KickDelay As Short
        Public PromptEndGame As Boolean
        Public PromptBF2DedServerStop As Boolean
        Public Style As String
        Public EnableMDITabs As Boolean
        Public MDITabHasBeenLoaded As Boolean
        Public MaxPlayers As Short
        Public MapSize As Short
        Public ScriptRevision As String
        Public ScriptRevisionExpected As String
        ''' <summary>
        ''' LogID of the last daemon log line merged; PollDaemonLog fetches the lines after it.
        ''' </summary>
        Public LogIndex As Integer
        ''' <summary>
        ''' True when the session was ended by the user or by an administrator.
        ''' </summary>
        Public UserDisconnected As Boolean

        ''' <summary>
        ''' StartBF2Server reads this to decide whether the profile must be reloaded or saved before
        ''' the start.
        ''' </summary>
        Public ProfileHasChanged As Boolean
        ''' <summary>
        ''' Loop flags for the worker threads; see ThreadFlags.
        ''' </summary>
        Public T As ThreadFlags

        ''' <summary>
        ''' Comes from the daemon info and locks the dashboard's network settings group.
        ''' </summary>
        Public BF2NetSettingsLocked As Boolean
        Public DemoRecordingLocked As Boolean

        'PunkBuster
        Public UsePBKicks As Boolean

        'BF2.exe
        Public BF2exePath As String

        'BanList
        Public MaxBanTime As Short

        'Time
        Public TimeToDisplay As String
        Public AutoRefreshEnabled As Boolean

        'Daemon Info
        Public FirstPlayerRefresh As Boolean

        Public MinimizeToTray As Boolean
        Public JoinProfile As String
        Public JoinPassword As String
        Public IsBF2Installed As Boolean
        Public StartBF2Refresh As Boolean
        Public ModName As String
        Public GPM As String
        ''' <summary>
        ''' Gate for log type 106: the first such event only re-arms it.
        ''' </summary>
        Public AllowUsersRefresh As Boolean
        Public SkipDotNetCheck As Boolean

        'DAemon 1.2.1
        Public AltTeamName1 As String
        Public AltTeamName2 As String

    End Structure

    ''' <summary>
    ''' Latest server snapshot. Times are in seconds, and UpdateElapsedTime ticks the elapsed and
    ''' remaining times between snapshots.
    ''' </summary>
    Public Structure ServerInfo
        Public Team1 As String
        Public Team2 As String
        Public NumOnTeam1 As Short
        Public NumOnTeam2 As Short
        Public GameStatus As Integer    'Status
        Public TimeLimit As Integer    'TimeLimit
        Public ElapsedTime As Integer    'TimeLimit
        Public RemainingTime As Integer   'SecondsRemaining
        ''' <summary>
        ''' Drives most enabled states in SetToolBarButtons.
        ''' </summary>
        Public IsRunning As Boolean

        Public WallTimer As Int64
    End Structure

    Public Structure ServerParams
        Public Name As String
        Public IP As String
        Public Port As Integer
        Public User As String
        Public PW As String
        ''' <summary>
        ''' Connect compares this with 'BF2 R-Con ONLY'; any other text means daemon.
        ''' </summary>
        Public ConnectionType As String
    End Structure


    ''' <summary>
    ''' Each flag is read by one polling loop. A false flag idles that loop or ends it, depending on
    ''' the loop.
    ''' </summary>
    Public Structure ThreadFlags
        Public PlayerSnapShotKeepRunning As Boolean
        Public ServerSnapShotKeepRunning As Boolean
        Public ChatKeepRunning As Boolean
        Public LogKeepRunning As Boolean
        Public ElapsedTimeKeepRunning As Boolean

    End Structure
#End Region

End Class
