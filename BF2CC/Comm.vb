' Holds the shared service endpoints the client uses to talk to a game server, filled either by
' InitLocal over a direct command connection or by InitRemote through .NET remoting proxies.
' InitLocal checks the server script revision before creating local service wrappers and throws on
' any failure, while InitRemote gets a challenge hash on a worker thread, logs in with a password
' hash, starts a keep-alive tick thread and then creates the proxies. InitRemote reports failures
' through HandleInitRemoteException and returns False instead of throwing. The token and session
' fields are shared by TickSession, LogoutRemote and the error handler, and emptying either one
' stops the keep-alive loop. Callers read the services through the read-only properties, which are
' Nothing until an Init call sets them.
Imports LorlaLio.BF2.Server
Imports LorlaLio.BF2.Server.Local
Imports LorlaLio.BF2.Server.RCON
Imports System.Threading
Imports System.Security
Imports System.Runtime.Remoting
Imports System.Net.Sockets
Imports LorlaLio.BF2.Server.Util

Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Serialization.Formatters

Public Class Comm

	Private Shared _game As IGame
	Private Shared _map As IMap
	Private Shared _player As IPlayer
	Private Shared _scoring As IScoring
	Private Shared _server As IServer
	Private Shared _voip As IVOIP
	Private Shared _custom As ICustom
	Private Shared _session As ISession
	Private Shared _process As IProcess
	Private Shared _chat As IChat
	Private Shared _profile As IProfile
	Private Shared _user As IUser
	Private Shared _log As ILog
	Private Shared _daemon As IDaemon
	Private Shared _autoadmin As IAutoAdmin
	Private Shared _punkbuster As IPunkbuster
	Private Shared _reservedslots As IReservedSlots
	Private Shared _ingameadmin As IIGA

	''' <summary>
	''' Empty means not logged in remotely; InitRemote sets it from Login, and the tick loop,
	''' HandleInitRemoteException and LogoutRemote read or reset it.
	''' </summary>
	Private Shared _token As String = ""
	''' <summary>
	''' Revision the client expects of the server scripts; InitLocal compares the revision reported
	''' by Check against it and copies it into the config as the expected value.
	''' </summary>
	Private Shared _scriptRev As String = "6.1"
	''' <summary>
	''' The one tick thread allowed to keep running; a tick thread that finds it has been replaced
	''' here exits its loop.
	''' </summary>
	Private Shared _tickThread As Thread = Nothing

	Public Shared ReadOnly Property Process() As IProcess
		Get
			Return _process
		End Get
	End Property

	Public Shared ReadOnly Property User() As IUser
		Get
			Return _user
		End Get
	End Property

	Public Shared ReadOnly Property Session() As ISession
		Get
			Return _session
		End Get
	End Property

	Public Shared ReadOnly Property Game() As IGame
		Get
			Return _game
		End Get
	End Property

	Public Shared ReadOnly Property Map() As IMap
		Get
			Return _map
		End Get
	End Property

	Public Shared ReadOnly Property Player() As IPlayer
		Get
			Return _player
		End Get
	End Property

	Public Shared ReadOnly Property Scoring() As IScoring
		Get
			Return _scoring
		End Get
	End Property

	Public Shared ReadOnly Property Server() As IServer
		Get
			Return _server
		End Get
	End Property

	Public Shared ReadOnly Property VOIP() As IVOIP
		Get
			Return _voip
		End Get
	End Property

	Public Shared ReadOnly Property Custom() As ICustom
		Get
			Return _custom
		End Get
	End Property

	Public Shared ReadOnly Property Chat() As IChat
		Get
			Return _chat
		End Get
	End Property

	Public Shared ReadOnly Property Profile() As IProfile
		Get
			Return _profile
		End Get
	End Property

	Public Shared ReadOnly Property Token() As String
		Get
			Return _token
		End Get
	End Property

	Public Shared ReadOnly Property Log() As ILog
		Get
			Return _log
		End Get
	End Property

	Public Shared ReadOnly Property Daemon() As IDaemon
		Get
			Return _daemon
		End Get
	End Property

	Public Shared ReadOnly Property AutoAdmin() As IAutoAdmin
		Get
			Return _autoadmin
		End Get
	End Property

	Public Shared ReadOnly Property PunkBuster() As IPunkbuster
		Get
			Return _punkbuster
		End Get
	End Property

	Public Shared ReadOnly Property ReservedSlots() As IReservedSlots
		Get
			Return _reservedslots
		End Get
	End Property

	Public Shared ReadOnly Property InGameAdmin() As IIGA
		Get
			Return _ingameadmin
		End Get
	End Property

	Public Shared ReadOnly Property ScriptRev() As String
		Get
			Return _scriptRev
		End Get
	End Property

	''' <summary>
	''' Resets every service and the token first, so a failed call never leaves services from an
	''' earlier connection in place. Failures throw rather than return False.
	''' </summary>
	Public Shared Function InitLocal(ByVal Host As String, ByVal Port As Integer, ByVal Password As String, ByVal UserName As String) As Boolean
		Dim cmd As New Command

		_game = Nothing
		_map = Nothing
		_player = Nothing
		_scoring = Nothing
		_server = Nothing
		_voip = Nothing
		_custom = Nothing
		_session = Nothing
		_process = Nothing
		_chat = Nothing
		_profile = Nothing
		_user = Nothing
		_log = Nothing
		_daemon = Nothing
		_autoadmin = Nothing
		_punkbuster = Nothing
		_reservedslots = Nothing
		_ingameadmin = Nothing
		_token = ""

		If (cmd.Connect(Host, Port, Password, 10000) = False) Then
			' Bad Error handling but will do for now :)
			Dim msg As String = String.Format("Could not connect to {0}:{1}", Host, Port)
			Throw New ApplicationException(msg)
		End If

		Dim cc As Connection = cmd.Connection

		Dim errorStr As String = "" ' We'll use the raw string to locate it in a resx since .NET doesnt "grok" numeric parameter names
		Try
			cls_Globals.cfg.ScriptRevision = ""

			' Set to expected now, in case they just get niggly afterwards and dont tell us their version :)
			cls_Globals.cfg.ScriptRevisionExpected = _scriptRev

			' The first element of Check's result is taken as the server script revision and
			' stored in the config before the comparison, so it is recorded even when the revision
			' check fails.
			Dim firstCheck() As String = cmd.Check()
			cls_Globals.cfg.ScriptRevision = firstCheck(0)

			' The revisions are compared as version numbers, or as text when either is not one. A script
			' revision above the client's means the client is older; one below means the server scripts are older.
			Dim clientRev As Version = Nothing, serverRev As Version = Nothing
			Dim order As Integer = String.CompareOrdinal(_scriptRev, firstCheck(0))
			' Ordinal text comparison alone would rank "6.1" above "10.0" because '6' sorts after
			' '1'; parsed as versions, 6.1 is below 10.0, so order is negative and the client-side
			' error key is chosen. Equal revisions give 0 and pass.
			If Version.TryParse(_scriptRev, clientRev) AndAlso Version.TryParse(firstCheck(0), serverRev) Then order = clientRev.CompareTo(serverRev)
			If (order > 0) Then
				errorStr = "ScriptsError_Scripts"
				Throw New ApplicationException()
			ElseIf (order < 0) Then
				errorStr = "ScriptsError_Client"
				Throw New ApplicationException()
			End If
		Catch ex As Exception
			' Every failure in the block, including the two deliberate throws, is rethrown with
			' errorStr as its message, so callers receive the resource key rather than the
			' original exception.
			Throw New ApplicationException(errorStr)
		End Try

		' Get Local RO services
		_game = New Local.Game(cc)
		_map = New Local.Map(cc)
		_player = New Local.Player(cc)
		_scoring = New Local.Scoring(cc)
		_server = New Local.Server(cc)
		_voip = New Local.VOIP(cc)
		_custom = New Local.Custom(cc)
		_process = Nothing
		_session = New Local.Session(cc)
		_chat = New Local.Chat(cc)
		_profile = New Local.Profile(cc)
		_reservedslots = New Local.ReservedSlots(cc)

		Return True
	End Function

	''' <summary>
	''' Unlike InitLocal, this reports failures to the user through HandleInitRemoteException and
	''' returns False; True means the token is set, the tick thread is running and every proxy is
	''' assigned.
	''' </summary>
	Public Shared Function InitRemote(ByVal Host As String, ByVal Port As Integer, ByVal Login As String, ByVal Password As String) As Boolean
		Dim destHost As String = String.Format("tcp://{0}:{1}/BF2/", Host, Port)


		Try
			' Get session

			' Get a pointer to the session
			_session = CType(Activator.GetObject(GetType(ISession), destHost & "Session.soap"), ISession)
			' Authenticate with it
			_lastChalHashLogin = Login
			' The login reaches the worker through a shared field because the thread start takes
			' no argument; the hash is cleared so a result from an earlier attempt cannot pass for
			' a fresh one.
			_lastChalHash = ""
			Dim tChalHash As New System.Threading.Thread(AddressOf GetChalHash)
			tChalHash.IsBackground = True
			tChalHash.Start()

			' Join waits up to 45 seconds; on timeout the thrown text is exactly one
			' HandleInitRemoteException matches, so the user is told to check the IP and port.
			If (tChalHash.Join(45000) = False) Then
				' The call to the function timed out. Abort our thread.
				tChalHash.Abort()
				Throw New ApplicationException("No connection could be made because the target machine actively refused it")
			End If



			' GetChalHash swallows its own exceptions, so an empty hash is the only sign the
			' challenge request failed, and it is reported as bad credentials.
			If _lastChalHash = "" Then
				Throw New System.Security.SecurityException("Invalid Username or Password.")
			End If

			Dim hash As String = _lastChalHash
			' The password itself is not sent: it is combined with the server's challenge hash,
			' and only that result goes to Login along with the client version.
			Dim pHash As String = LorlaLio.BF2.Server.Util.Password.GeneratePasswordHash(hash, Password)


			_token = _session.Login(Login, pHash, cls_Globals._ClientVersion)

			If _token = "" Then
				Throw New System.Security.SecurityException("Invalid Username or Password.")
			End If

			' A token starting with VERSIONERROR is a refusal, not a session;
			' HandleInitRemoteException clears it and tells the user which side is out of date.
			If _token.StartsWith("VERSIONERROR") Then
				HandleInitRemoteException(_token)
				Return False
			End If

			'' tick requestor to keep session alive
			Dim t As New Thread(AddressOf TickSession)
			' Recording the new thread in _tickThread makes any tick thread from an earlier login
			' exit at its next wake, so only one keeps the session alive.
			t.IsBackground = True
			_tickThread = t
			t.Start()
		Catch rex As RemotingException
			HandleInitRemoteException(rex.Message)
			Return False
		Catch ex As Exception
			HandleInitRemoteException(ex.Message)
			Return False
		End Try

		' Get pointers to the rest of the server RO objects...
		_game = CType(Activator.GetObject(GetType(IGame), destHost & "Game.soap"), IGame)
		_map = CType(Activator.GetObject(GetType(IMap), destHost & "Map.soap"), IMap)
		_player = CType(Activator.GetObject(GetType(IPlayer), destHost & "Player.soap"), IPlayer)
		_scoring = CType(Activator.GetObject(GetType(IScoring), destHost & "Scoring.soap"), IScoring)
		_server = CType(Activator.GetObject(GetType(IServer), destHost & "Server.soap"), IServer)
		_voip = CType(Activator.GetObject(GetType(IVOIP), destHost & "VOIP.soap"), IVOIP)
		_custom = CType(Activator.GetObject(GetType(ICustom), destHost & "Custom.soap"), ICustom)
		_chat = CType(Activator.GetObject(GetType(IChat), destHost & "Chat.soap"), IChat)
		_profile = CType(Activator.GetObject(GetType(IProfile), destHost & "Profile.soap"), IProfile)
		_process = CType(Activator.GetObject(GetType(IProcess), destHost & "Process.soap"), IProcess)
		_user = CType(Activator.GetObject(GetType(IUser), destHost & "User.soap"), IUser)

		' Get the Session here otherwise you will get a remoting error
		' The IUser above will void a Session or something in the server if done before
		_session = CType(Activator.GetObject(GetType(ISession), destHost & "Session.soap"), ISession)

		_log = CType(Activator.GetObject(GetType(ILog), destHost & "Log.soap"), ILog)
		_daemon = CType(Activator.GetObject(GetType(IDaemon), destHost & "Daemon.soap"), IDaemon)
		_autoadmin = CType(Activator.GetObject(GetType(IAutoAdmin), destHost & "AutoAdmin.soap"), IAutoAdmin)
		_punkbuster = CType(Activator.GetObject(GetType(IPunkbuster), destHost & "Punkbuster.soap"), IPunkbuster)
		_reservedslots = CType(Activator.GetObject(GetType(IReservedSlots), destHost & "ReservedSlots.soap"), IReservedSlots)
		_ingameadmin = CType(Activator.GetObject(GetType(IIGA), destHost & "IGA.soap"), IIGA)

		Return True
	End Function

	''' <summary>
	''' Shared slots passing the login into GetChalHash and its result back out; InitRemote reads
	''' the result only after Join returns.
	''' </summary>
	Private Shared _lastChalHash As String = ""
	Private Shared _lastChalHashLogin As Object = ""
	''' <summary>
	''' Runs on the worker thread started by InitRemote; any exception leaves the hash empty.
	''' </summary>
	Private Shared Sub GetChalHash()
		Try
			_lastChalHash = _session.GetChallengeHash(CStr(_lastChalHashLogin))

		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Clearing the session and token ends the tick loop at its next wake. The message is matched
	''' exactly against known texts, then by prefix, and anything unrecognized gets a generic
	''' message naming the configured IP and port.
	''' </summary>
	Private Shared Sub HandleInitRemoteException(ByVal msg As String)

		' handle possible server error here :)

		_session = Nothing
		_token = ""

		Select Case msg
			Case "Username or password invalid."
				Dim err As String = "Unable to make a 2142cc Daemon Connection - " & msg
				cls_Globals.Log(err, LogType.Admin_Messages)
				cls_Globals.SetStatusText(err, False, 0)
				MessageBox.Show(err, cls_Globals.AppName, _
					MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			Case "No connection could be made because the target machine actively refused it"
				Dim err As String = "Unable to make a 2142cc Daemon Connection - " & msg & vbCrLf & _
					"Check your IP and Port Settings"
				cls_Globals.Log(err, LogType.Admin_Messages)
				cls_Globals.SetStatusText(err, False, 0)
				MessageBox.Show(err, cls_Globals.AppName, _
					MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			Case "A connection attempt failed because the connected party did not properly respond after a period of time, or established connection failed because connected host has failed to respond"
				' This message holds a single comma, so splitting gives two halves that are shown
				' on separate lines.
				Dim s() As String = msg.Split(","c)
				Dim err As String = s(0) & vbCrLf & s(1)
				MessageBox.Show(err, cls_Globals.AppName, _
						MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			Case Else

				If msg.StartsWith("VERSIONERROR") Then
					Dim ClientVersionErrorMsg As String = "ERROR! Login Refused!" + vbCrLf + "You are using an Old version of the 2142cc Client." + vbCrLf + _
									"Please go to www.servercontrol.example to download the latest version."
					Dim DaemonVersionErrorMsg As String = "ERROR! Login Refused!" + vbCrLf + "You are using an Old version of the 2142cc Daemon." + vbCrLf + _
									"Please go to www.servercontrol.example to download the latest version."
					Dim LocClientVersion As Int16
					Dim LocDaemonVersion As Int16

					Try
						' Expects VERSIONERROR,client,daemon; for VERSIONERROR,5,6 the daemon
						' number is higher, so the outdated-client message is shown. A missing or
						' non-numeric field lands in the Catch and shows the daemon message, and
						' equal numbers show nothing.
						Dim s() As String = msg.Split(","c)
						'Client Version
						LocClientVersion = Convert.ToInt16(s(1))
						'Daemon Version
						LocDaemonVersion = Convert.ToInt16(s(2))

						'local client is ahead of remote server
						If (LocDaemonVersion < LocClientVersion) Then
							' Exception in error handler here probably
							MessageBox.Show(DaemonVersionErrorMsg, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
							Return
						End If

						' locol client is behind remote or server
						If (LocDaemonVersion > LocClientVersion) Then
							' Exception in error handler here probably
							MessageBox.Show(ClientVersionErrorMsg, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
							Return
						End If

					Catch ex As Exception
						MessageBox.Show(DaemonVersionErrorMsg, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
						Return
					End Try
				ElseIf msg.StartsWith("This User Account is DISABLED") Then
					MessageBox.Show(msg)
				Else
					MessageBox.Show("Unable to Connect to: " & cls_Globals.SvrParams.IP & ":" & cls_Globals.SvrParams.Port.ToString, _
									cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
				End If
		End Select



	End Sub


	''' <summary>
	''' Clears the session and token even when Logout throws, which stops the tick loop; the
	''' exception itself still reaches the caller.
	''' </summary>
	Public Shared Sub LogoutRemote()

		Try
			_session.Logout(_token)
		Finally
			_session = Nothing
			_token = ""
		End Try

	End Sub

	''' <summary>
	''' Keep-alive loop: every 15 seconds it ticks the session with the token, and it leaves when
	''' the token is empty, the session is gone or another tick thread has replaced this one.
	''' </summary>
	Private Shared Sub TickSession()

		Do While True
			System.Threading.Thread.Sleep(15000)

			If _token = "" Or _session Is Nothing Or Thread.CurrentThread IsNot _tickThread Then
				Exit Do
			End If

			Try

				' Ticks are serialized on the session proxy object; a failed tick is ignored and
				' the loop goes on until one of the exit conditions holds.
				SyncLock _session
					_session.Tick(_token)

				End SyncLock
			Catch ex As Exception
				' death here means the app disconnected incorrectly.
			End Try

		Loop

	End Sub


End Class
