' I know these should go in the ClsConstants file but because of the ordering of loading by the compiler
' everything blows up. If I can figure out why the compiler loads things in the order it does then it would fix the problem, 
' but for now, I will just simplify and put all my enums in here.
Public Enum ConnectionType
  Rcon_Only = 0
  Rcon_Trusted = 1
  Daemon = 2
  Daemon_Enhanced_Python = 3
End Enum
''' <summary>
''' Sequential values 0-16, not bit flags, so roles cannot be combined in one value.
''' </summary>
Public Enum Roles
  Kick = 0
  Ban = 1
  ManageBanList = 2
  EditBF2GameSettings = 3
  ChangeSetNextMap = 4
  EditMapList = 5
  EditVOIPSettings = 6
  EditScoreSettings = 7
  ShutDownBF2Server = 8
  RestartBF2Server = 9
  EditAutoAdminSettings = 10
  EditAutoMessages = 11
  DaemonConfiguration = 12
  Administrator = 13
  ManageProfiles = 14
  LoadProfiles = 15
  CustomCommands = 16
End Enum
  ''' <summary>
  ''' Only values up to Console are single bits; chat values 33-36 share Console's bit 32, so test
  ''' them by equality, not And.
  ''' </summary>
  Public Enum LogType 'Description of events placed here
    App_Errors = 2      'Log App errors 
    Debug_Messages = 4  'Console Debugging Messages 
    Admin_Messages = 8  'Server Admin Messages 
    Auto_Admin = 16     'Way to differenciate automated messages 
    Console = 32        'Way to log console output 
    Chat_Global = 33    'Chat Global
    Chat_Team_Red = 34  'Chat Red
    Chat_Team_Blue = 35 'Chat Blue
    Chat_ServerMessage = 36 'Chat Server
  End Enum


  ''' <summary>
  ''' Two explicit ranges, 0-6 and 100-110; fixed numbers stay put when members are added or
  ''' reordered.
  ''' </summary>
  Public Enum LogEvents
    StartBF2Server = 0
    StopBF2Server = 1
    ProfileSaved = 2
    ProfileDeleted = 3
    BanListRefresh = 4
    SettingsApplied = 5
    NextMapChanged = 6
    'Possibly needed later
    ServerWontStartPortInUse = 100
    ModManagerScriptRevisionError = 101
    ModManagerDotConNotFound = 102
    DaemonDefaultProfileRestored = 103
    LoginLogout = 104
    UnableToApplyProfile = 105
    RefreshUserAccounts = 106
    KillSession = 107
    NoCoopMode = 108
    NoTitanMode = 109
    SlaveServerError = 110
  End Enum
