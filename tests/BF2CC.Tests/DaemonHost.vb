Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The stand-in game server and, in front of it, the stand-in daemon (stubs/Daemon) for one test.
''' The daemon's own Main runs in an AppDomain of its own, so each test gets a daemon with fresh
''' state and its own Remoting channel; the game server runs in the test's domain. Both stop on
''' Dispose. Account admin/admin, group Administrators.
''' </summary>
Public Class DaemonHost
    Implements IDisposable

    Public Const User As String = "admin"
    Public Const Password As String = "admin"
    Public ReadOnly Server As BF2Server.StandInServer
    Public ReadOnly Port As Integer
    Public ReadOnly ProfilesDir As String
    Private ReadOnly _domain As AppDomain
    Private ReadOnly _thread As Thread

    ''' <summary>extraArgs go to the daemon after the usual ones (e.g. "-version", "201").</summary>
    Public Sub New(ParamArray extraArgs As String())
        Server = New BF2Server.StandInServer(0, "admin", True, {
            "Alpha,1,10,30,aaaaaaaaaaaaaaaaaaaaaaaaaaaaaaaa,127.0.0.21",
            "Bravo,2,20,40,bbbbbbbbbbbbbbbbbbbbbbbbbbbbbbbb,127.0.0.22"})
        Server.Start()
        Port = FreePort()
        ProfilesDir = Path.Combine(Path.GetTempPath(), "daemon" & Guid.NewGuid.ToString("N"))
        Dim args As String() = {"-port", CStr(Port), "-rcon-host", "127.0.0.1", "-rcon-port", CStr(Server.Port),
            "-rcon-password", "admin", "-profiles", ProfilesDir, "-admin", User, "-password", Password}
        args = args.Concat(extraArgs).ToArray
        _domain = AppDomain.CreateDomain("daemon" & Guid.NewGuid.ToString("N"), Nothing, New AppDomainSetup With {.ApplicationBase = ClientHost.BaseDir})
        _thread = New Thread(Sub()
                                 Try
                                     _domain.ExecuteAssembly(Path.Combine(ClientHost.BaseDir, "Daemon.exe"), args)
                                 Catch ex As Exception
                                 End Try
                             End Sub)
        _thread.IsBackground = True
        _thread.Start()
        Driver.WaitFor(Function() Listening(Port), 30, "the daemon's port")
    End Sub

    Private Shared Function FreePort() As Integer
        Dim l As New TcpListener(System.Net.IPAddress.Loopback, 0)
        l.Start()
        Dim p As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    Private Shared Function Listening(ByVal p As Integer) As Boolean
        Try
            Using c As New TcpClient
                c.Connect(System.Net.IPAddress.Loopback, p)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    ''' <summary>A proxy of one of the daemon's services, as the client makes them.</summary>
    Public Function Service(Of T)(ByVal name As String) As T
        Return CType(Activator.GetObject(GetType(T), String.Format("tcp://127.0.0.1:{0}/BF2/{1}.soap", Port, name)), T)
    End Function

    ''' <summary>Logs in from the test, as a second admin's client would; returns the token.</summary>
    Public Function LogIn(Optional ByVal name As String = User, Optional ByVal pw As String = Password) As String
        Dim s = Service(Of LorlaLio.BF2.Server.ISession)("Session")
        Return s.Login(name, LorlaLio.BF2.Server.Util.Password.GeneratePasswordHash(s.GetChallengeHash(name), pw), "200")
    End Function

    ''' <summary>Adds an account in a group of its own that has only the given rights (r_*).</summary>
    Public Sub AddAccount(ByVal name As String, ByVal pw As String, ParamArray rights As String())
        Dim token = LogIn()
        Dim users = Service(Of LorlaLio.BF2.Server.IUser)("User")
        Dim ds = users.GetUsers(token)
        ds.Groups.AddGroupsRow(name & "s")
        For Each r In rights
            ds.GroupProperties.AddGroupPropertiesRow(name & "s", r, "1")
        Next
        ds.Users.AddUsersRow(name, pw, True, "", name & "s")
        users.SaveUsers(token, ds)
        Service(Of LorlaLio.BF2.Server.ISession)("Session").Logout(token)
    End Sub

    ''' <summary>Passes the daemon's port into the client's domain for the daemon login.</summary>
    Public Sub Pass(ByVal host As ClientHost)
        host.SetData("daemonPort", Port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            _domain.DoCallBack(AddressOf CloseChannels)
        Catch ex As Exception
        End Try
        Try
            AppDomain.Unload(_domain)
        Catch ex As Exception
        End Try
        Server.Dispose()
        Try
            Directory.Delete(ProfilesDir, True)
        Catch ex As Exception
        End Try
    End Sub

    Private Shared Sub CloseChannels()
        For Each c In Runtime.Remoting.Channels.ChannelServices.RegisteredChannels
            Runtime.Remoting.Channels.ChannelServices.UnregisterChannel(c)
        Next
    End Sub
End Class
