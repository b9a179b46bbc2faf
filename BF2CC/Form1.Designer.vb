Imports LorlaLio.BF2.Server
Imports System.IO
Imports Infragistics.Win
Imports System.Security
Imports System.Security.Cryptography
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim OptionSet1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("Style")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("tlbMainMenu")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Options")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Help")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ServerSettings.con")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MapList.con")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save Changes to Profile")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel Changes to Profile")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Apply Profile to Server")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RequestProfiles")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import .con File")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Retrieve Logs")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RestoreProfile")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Import")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Export")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Options")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("General Options")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh Rates")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("W/K/B Reasons")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GUI Options")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BF2 Profiles")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Layout")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Dock Control to...")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restore Default Layout")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Style")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Help")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Documentation")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("About")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Exit")
        Dim PopupMenuTool12 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Dock Control to...")
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Top")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bottom")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Left")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Right")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restore Default Layout")
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Top")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Bottom")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Left")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Right")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("General Options")
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("W/K/B Reasons")
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool13 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Style")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("XP", "Style")
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("2000", "Style")
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("2003", "Style")
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("2005", "Style")
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("XP", "Style")
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("2000", "Style")
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("2003", "Style")
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("2005", "Style")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ServerSettings.con")
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MapList.con")
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Documentation")
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("About")
        Dim ButtonTool35 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("GUI Options")
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh Rates")
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save Changes to Profile")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel Changes to Profile")
        Dim ButtonTool39 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RequestProfiles")
        Dim ButtonTool40 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import .con File")
        Dim ButtonTool41 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Apply Profile to Server")
        Dim ButtonTool42 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Retrieve Logs")
        Dim ButtonTool43 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RestoreProfile")
        Dim ButtonTool44 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("BF2 Profiles")
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool45 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export User Accounts")
        Dim ButtonTool46 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export Ban List")
        Dim PopupMenuTool14 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Import")
        Dim ButtonTool47 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import User Accounts")
        Dim ButtonTool48 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Ban List")
        Dim PopupMenuTool15 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Export")
        Dim ButtonTool49 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export User Accounts")
        Dim ButtonTool50 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Export Ban List")
        Dim ButtonTool51 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import User Accounts")
        Dim ButtonTool52 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Import Ban List")
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel7 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraStatusPanel8 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Actions")
        Dim ButtonTool53 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Disconnect")
        Dim ButtonTool54 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Launch BF2 Server")
        Dim ButtonTool55 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Stop BF2 Server")
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Pause Game", "")
        Dim ButtonTool56 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restart Map")
        Dim StateButtonTool10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Auto Balance", "")
        Dim StateButtonTool11 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Auto-Refresh", "")
        Dim ButtonTool57 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim TextBoxTool1 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("Console")
        Dim ButtonTool58 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send Message to Server")
        Dim ButtonTool59 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send Console Command")
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("Profile")
        Dim ButtonTool60 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Join")
        Dim ButtonTool61 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RestoreLayout")
        Dim UltraToolbar3 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Screens")
        Dim ButtonTool62 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Servers")
        Dim ButtonTool63 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dashboard")
        Dim ButtonTool64 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Players")
        Dim ButtonTool65 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settings")
        Dim ButtonTool66 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Map Control")
        Dim ButtonTool67 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maplist")
        Dim ButtonTool68 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Banlist")
        Dim ButtonTool69 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VOIP")
        Dim PopupMenuTool16 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Profiles")
        Dim ButtonTool70 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Admins")
        Dim ButtonTool71 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Log")
        Dim ButtonTool72 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Launch BF2 Server")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool73 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Stop BF2 Server")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool74 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool75 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Restart Map")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool76 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send Console Command")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool77 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send Message to Server")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim TextBoxTool2 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("Console")
        Dim StateButtonTool12 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Pause Game", "")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool78 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Servers")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool79 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dashboard")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool80 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Players")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool81 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settings")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool82 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Map Control")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool83 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maplist")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool84 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Banlist")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool85 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VOIP")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool86 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Admins")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool87 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Log")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool17 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Profiles")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool88 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settings Profiles")
        Dim ButtonTool89 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maplist Profiles")
        Dim ButtonTool90 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Scoring Profiles")
        Dim ButtonTool91 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VOIP Profiles")
        Dim ButtonTool92 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settings Profiles")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool93 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maplist Profiles")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool94 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Scoring Profiles")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool95 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VOIP Profiles")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool96 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Disconnect")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool13 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Auto Balance", "")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool97 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Join")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool14 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Auto-Refresh", "")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool98 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("RestoreLayout")
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ComboBoxTool2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("Profile")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Screens")
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool99 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Servers")
        Dim ButtonTool100 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dashboard")
        Dim ButtonTool101 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Players")
        Dim ButtonTool102 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settings")
        Dim ButtonTool103 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Map Control")
        Dim ButtonTool104 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maplist")
        Dim ButtonTool105 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Banlist")
        Dim ButtonTool106 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VOIP")
        Dim ButtonTool107 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Admins")
        Dim ButtonTool108 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Auto-Admin")
        Dim ButtonTool109 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PB")
        Dim ButtonTool110 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Slots")
        Dim ButtonTool111 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Chat")
        Dim ButtonTool112 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Log")
        Dim ButtonTool113 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Dashboard")
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool114 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Players")
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool115 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Settings")
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool116 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Map Control")
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool117 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Maplist")
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool118 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Banlist")
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool119 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Servers")
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool120 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Admins")
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool121 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VOIP")
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool122 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Log")
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool123 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Chat")
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool124 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Auto-Admin")
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool125 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PB")
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool126 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Slots")
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedRight, New System.Guid("7d31d307-588f-4551-ac54-4400eeba0781"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("5a97200f-388b-4b01-a1fa-a96e497fb77b"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("7d31d307-588f-4551-ac54-4400eeba0781"), -1)
        Dim DockAreaPane2 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedBottom, New System.Guid("0cb0d7b5-0957-4729-96b2-33886f3bad72"))
        Dim DockableControlPane2 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("7047e7a2-1a6c-4a9d-8c7e-008b2ea27c93"), New System.Guid("00000000-0000-0000-0000-000000000000"), -1, New System.Guid("0cb0d7b5-0957-4729-96b2-33886f3bad72"), -1)
        Me.ctlMapChange = New BF2CC.ctlMapChange
        Me.ctlDashboard = New BF2CC.ctlDashboard
        Me.toolbar_Main = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Form1_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Form1_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Form1_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Form1_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.panel_Toolbar_Screens = New System.Windows.Forms.Panel
        Me.Panel = New System.Windows.Forms.Panel
        Me.Panel_Fill_Panel = New System.Windows.Forms.Panel
        Me.CtlServerStatus = New BF2CC.ctlServerStatus
        Me._Panel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Toolbar_Actions = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Toolbar_Screens = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabbedMdiManager = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
        Me.mnuTray = New System.Windows.Forms.ContextMenu
        Me.mnuOpen = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.UltraDockManager = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._Form1UnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Form1UnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Form1UnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Form1UnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._Form1AutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow4 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea3 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.WindowDockingArea4 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        CType(Me.toolbar_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_Toolbar_Screens.SuspendLayout()
        Me.Panel.SuspendLayout()
        Me.Panel_Fill_Panel.SuspendLayout()
        CType(Me.Toolbar_Actions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar_Screens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabbedMdiManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDockManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._Form1AutoHideControl.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.DockableWindow4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctlMapChange
        '
        Me.ctlMapChange.Location = New System.Drawing.Point(0, 26)
        Me.ctlMapChange.Name = "ctlMapChange"
        Me.ctlMapChange.Size = New System.Drawing.Size(222, 479)
        Me.ctlMapChange.TabIndex = 0
        '
        'ctlDashboard
        '
        Me.ctlDashboard.Location = New System.Drawing.Point(0, 26)
        Me.ctlDashboard.Name = "ctlDashboard"
        Me.ctlDashboard.Size = New System.Drawing.Size(771, 107)
        Me.ctlDashboard.TabIndex = 0
        '
        'toolbar_Main
        '
        Me.toolbar_Main.DesignerFlags = 1
        Me.toolbar_Main.DockWithinContainer = Me
        Me.toolbar_Main.MdiMergeable = False
        Me.toolbar_Main.MenuAnimationStyle = CType(4, Infragistics.Win.UltraWinToolbars.MenuAnimationStyle)
        OptionSet1.AllowAllUp = False
        Me.toolbar_Main.OptionSets.Add(OptionSet1)
        Me.toolbar_Main.ShowFullMenusDelay = 500
        Me.toolbar_Main.ShowShortcutsInToolTips = True
        Me.toolbar_Main.Style = CType(1, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.Text = "tlbMainMenu"
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3})
        Me.toolbar_Main.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        Me.toolbar_Main.ToolbarSettings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        Me.toolbar_Main.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.toolbar_Main.ToolbarSettings.BorderStyleDocked = CType(1, Infragistics.Win.UIElementBorderStyle)
        PopupMenuTool4.SharedProps.Caption = "&File"
        ButtonTool6.InstanceProps.IsFirstInGroup = True
        ButtonTool8.InstanceProps.IsFirstInGroup = True
        PopupMenuTool5.InstanceProps.IsFirstInGroup = True
        ButtonTool10.InstanceProps.IsFirstInGroup = True
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9, PopupMenuTool5, PopupMenuTool6, ButtonTool10})
        PopupMenuTool7.SharedProps.Caption = "&Options"
        PopupMenuTool7.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15})
        PopupMenuTool8.SharedProps.Caption = "&Layout"
        PopupMenuTool8.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool9, ButtonTool16, PopupMenuTool10})
        PopupMenuTool11.SharedProps.Caption = "&Help"
        PopupMenuTool11.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool17, ButtonTool18})
        ButtonTool19.SharedProps.Caption = "E&xit"
        Appearance58.Image = CType(resources.GetObject("Appearance58.Image"), Object)
        PopupMenuTool12.SharedProps.AppearancesSmall.Appearance = Appearance58
        PopupMenuTool12.SharedProps.Caption = "Dock Control to..."
        PopupMenuTool12.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23})
        Appearance59.Image = CType(resources.GetObject("Appearance59.Image"), Object)
        ButtonTool24.SharedProps.AppearancesSmall.Appearance = Appearance59
        ButtonTool24.SharedProps.Caption = "Restore Default Layout"
        ButtonTool25.SharedProps.Caption = "Top"
        ButtonTool26.SharedProps.Caption = "Bottom"
        ButtonTool27.SharedProps.Caption = "Left"
        ButtonTool28.SharedProps.Caption = "Right"
        Appearance60.Image = CType(resources.GetObject("Appearance60.Image"), Object)
        ButtonTool29.SharedProps.AppearancesSmall.Appearance = Appearance60
        ButtonTool29.SharedProps.Caption = "General Options"
        Appearance61.Image = CType(resources.GetObject("Appearance61.Image"), Object)
        ButtonTool30.SharedProps.AppearancesSmall.Appearance = Appearance61
        ButtonTool30.SharedProps.Caption = "W/K/B Reasons"
        PopupMenuTool13.SharedProps.Caption = "Style"
        StateButtonTool1.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool2.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool3.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool4.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        PopupMenuTool13.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool1, StateButtonTool2, StateButtonTool3, StateButtonTool4})
        StateButtonTool5.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool5.OptionSetKey = "Style"
        StateButtonTool5.SharedProps.Caption = "XP"
        StateButtonTool6.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool6.OptionSetKey = "Style"
        StateButtonTool6.SharedProps.Caption = "2000"
        StateButtonTool7.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool7.OptionSetKey = "Style"
        StateButtonTool7.SharedProps.Caption = "2003"
        StateButtonTool8.MenuDisplayStyle = CType(1, Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle)
        StateButtonTool8.OptionSetKey = "Style"
        StateButtonTool8.SharedProps.Caption = "2005"
        ButtonTool31.SharedProps.Caption = "Write ServerSettings.con File to Server"
        ButtonTool31.SharedProps.Enabled = False
        ButtonTool32.SharedProps.Caption = "Write MapList.con File to Server"
        ButtonTool32.SharedProps.Enabled = False
        ButtonTool33.SharedProps.Caption = "Documentation"
        ButtonTool34.SharedProps.Caption = "About BF2CC"
        Appearance62.Image = CType(resources.GetObject("Appearance62.Image"), Object)
        ButtonTool35.SharedProps.AppearancesSmall.Appearance = Appearance62
        ButtonTool35.SharedProps.Caption = "GUI Options"
        Appearance63.Image = CType(resources.GetObject("Appearance63.Image"), Object)
        ButtonTool36.SharedProps.AppearancesSmall.Appearance = Appearance63
        ButtonTool36.SharedProps.Caption = "Refresh Rates"
        ButtonTool37.SharedProps.Caption = "Save Changes to Profile"
        ButtonTool38.SharedProps.Caption = "Cancel Changes to Profile"
        ButtonTool39.SharedProps.Caption = "Retrieve available Profiles from the Daemon"
        ButtonTool40.SharedProps.Caption = "Import .con File (settings or maps)"
        ButtonTool41.SharedProps.Caption = "Apply Profile to Server"
        ButtonTool42.SharedProps.Caption = "Retrieve Logs from the Daemon"
        ButtonTool43.SharedProps.Caption = "Restore Default Profile on Daemon"
        Appearance64.Image = CType(resources.GetObject("Appearance64.Image"), Object)
        ButtonTool44.SharedProps.AppearancesSmall.Appearance = Appearance64
        ButtonTool44.SharedProps.Caption = "BF2 Profiles"
        ButtonTool45.SharedProps.Caption = "Export User Accounts"
        ButtonTool46.SharedProps.Caption = "Export Ban List"
        PopupMenuTool14.SharedProps.Caption = "Import"
        PopupMenuTool14.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool47, ButtonTool48})
        PopupMenuTool15.SharedProps.Caption = "Export"
        PopupMenuTool15.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool49, ButtonTool50})
        ButtonTool51.SharedProps.Caption = "Import User Accounts"
        ButtonTool52.SharedProps.Caption = "Import Ban List"
        Me.toolbar_Main.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool4, PopupMenuTool7, PopupMenuTool8, PopupMenuTool11, ButtonTool19, PopupMenuTool12, ButtonTool24, ButtonTool25, ButtonTool26, ButtonTool27, ButtonTool28, ButtonTool29, ButtonTool30, PopupMenuTool13, StateButtonTool5, StateButtonTool6, StateButtonTool7, StateButtonTool8, ButtonTool31, ButtonTool32, ButtonTool33, ButtonTool34, ButtonTool35, ButtonTool36, ButtonTool37, ButtonTool38, ButtonTool39, ButtonTool40, ButtonTool41, ButtonTool42, ButtonTool43, ButtonTool44, ButtonTool45, ButtonTool46, PopupMenuTool14, PopupMenuTool15, ButtonTool51, ButtonTool52})
        '
        '_Form1_Toolbars_Dock_Area_Left
        '
        Me._Form1_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form1_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Form1_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Form1_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Form1_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 24)
        Me._Form1_Toolbars_Dock_Area_Left.Name = "_Form1_Toolbars_Dock_Area_Left"
        Me._Form1_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 526)
        Me._Form1_Toolbars_Dock_Area_Left.ToolbarsManager = Me.toolbar_Main
        '
        '_Form1_Toolbars_Dock_Area_Right
        '
        Me._Form1_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form1_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Form1_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Form1_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Form1_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(792, 24)
        Me._Form1_Toolbars_Dock_Area_Right.Name = "_Form1_Toolbars_Dock_Area_Right"
        Me._Form1_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 526)
        Me._Form1_Toolbars_Dock_Area_Right.ToolbarsManager = Me.toolbar_Main
        '
        '_Form1_Toolbars_Dock_Area_Top
        '
        Me._Form1_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form1_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Form1_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Form1_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Form1_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Form1_Toolbars_Dock_Area_Top.Name = "_Form1_Toolbars_Dock_Area_Top"
        Me._Form1_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(792, 24)
        Me._Form1_Toolbars_Dock_Area_Top.ToolbarsManager = Me.toolbar_Main
        '
        '_Form1_Toolbars_Dock_Area_Bottom
        '
        Me._Form1_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Form1_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Form1_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Form1_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Form1_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 550)
        Me._Form1_Toolbars_Dock_Area_Bottom.Name = "_Form1_Toolbars_Dock_Area_Bottom"
        Me._Form1_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(792, 0)
        Me._Form1_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.toolbar_Main
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 550)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.Key = "Status"
        UltraStatusPanel1.MinWidth = 270
        UltraStatusPanel1.SizingMode = CType(3, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel1.Text = "Status:"
        UltraStatusPanel1.Width = 577
        UltraStatusPanel2.Key = "Viewing"
        UltraStatusPanel2.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel2.Text = "Viewing:"
        UltraStatusPanel2.Visible = False
        UltraStatusPanel3.Key = "Profile"
        UltraStatusPanel3.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel3.Text = "Profile:"
        UltraStatusPanel3.Visible = False
        Appearance57.TextHAlign = Infragistics.Win.HAlign.Left
        UltraStatusPanel4.Appearance = Appearance57
        UltraStatusPanel4.Key = "Last Action"
        UltraStatusPanel4.MinWidth = 100
        UltraStatusPanel4.SizingMode = CType(3, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel4.Text = "Last Action:"
        UltraStatusPanel4.Visible = False
        UltraStatusPanel5.Key = "Admins Connected"
        UltraStatusPanel5.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel5.Text = "Admins Connected:"
        UltraStatusPanel5.Visible = False
        UltraStatusPanel6.Key = "Admins"
        UltraStatusPanel6.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel6.Text = "Admins:"
        UltraStatusPanel7.Key = "Mode"
        UltraStatusPanel7.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel7.Text = "Mode:"
        UltraStatusPanel8.Key = "Errors"
        UltraStatusPanel8.SizingMode = CType(1, Infragistics.Win.UltraWinStatusBar.PanelSizingMode)
        UltraStatusPanel8.Text = "Errors: 0"
        UltraStatusPanel8.Width = 70
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1, UltraStatusPanel2, UltraStatusPanel3, UltraStatusPanel4, UltraStatusPanel5, UltraStatusPanel6, UltraStatusPanel7, UltraStatusPanel8})
        Me.StatusBar.Size = New System.Drawing.Size(792, 23)
        Me.StatusBar.TabIndex = 10
        Me.StatusBar.Text = "StatusBar"
        '
        'panel_Toolbar_Screens
        '
        Me.panel_Toolbar_Screens.Controls.Add(Me.Panel)
        Me.panel_Toolbar_Screens.Controls.Add(Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left)
        Me.panel_Toolbar_Screens.Controls.Add(Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right)
        Me.panel_Toolbar_Screens.Controls.Add(Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top)
        Me.panel_Toolbar_Screens.Controls.Add(Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom)
        Me.panel_Toolbar_Screens.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel_Toolbar_Screens.Location = New System.Drawing.Point(0, 24)
        Me.panel_Toolbar_Screens.Name = "panel_Toolbar_Screens"
        Me.panel_Toolbar_Screens.Size = New System.Drawing.Size(771, 126)
        Me.panel_Toolbar_Screens.TabIndex = 4
        Me.panel_Toolbar_Screens.Visible = False
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.Panel_Fill_Panel)
        Me.Panel.Controls.Add(Me._Panel_Toolbars_Dock_Area_Left)
        Me.Panel.Controls.Add(Me._Panel_Toolbars_Dock_Area_Right)
        Me.Panel.Controls.Add(Me._Panel_Toolbars_Dock_Area_Top)
        Me.Panel.Controls.Add(Me._Panel_Toolbars_Dock_Area_Bottom)
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel.Location = New System.Drawing.Point(0, 58)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(771, 68)
        Me.Panel.TabIndex = 0
        Me.Panel.Visible = False
        '
        'Panel_Fill_Panel
        '
        Me.Panel_Fill_Panel.Controls.Add(Me.CtlServerStatus)
        Me.Panel_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Panel_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Fill_Panel.Location = New System.Drawing.Point(0, 27)
        Me.Panel_Fill_Panel.Name = "Panel_Fill_Panel"
        Me.Panel_Fill_Panel.Size = New System.Drawing.Size(771, 41)
        Me.Panel_Fill_Panel.TabIndex = 0
        Me.Panel_Fill_Panel.Visible = False
        '
        'CtlServerStatus
        '
        Me.CtlServerStatus.AutoScrollMargin = New System.Drawing.Size(5, 5)
        Me.CtlServerStatus.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.CtlServerStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtlServerStatus.Location = New System.Drawing.Point(0, 0)
        Me.CtlServerStatus.Name = "CtlServerStatus"
        Me.CtlServerStatus.Size = New System.Drawing.Size(771, 41)
        Me.CtlServerStatus.TabIndex = 0
        '
        '_Panel_Toolbars_Dock_Area_Left
        '
        Me._Panel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 27)
        Me._Panel_Toolbars_Dock_Area_Left.Name = "_Panel_Toolbars_Dock_Area_Left"
        Me._Panel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 41)
        Me._Panel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.Toolbar_Actions
        '
        'Toolbar_Actions
        '
        Me.Toolbar_Actions.DesignerFlags = 1
        Me.Toolbar_Actions.DockWithinContainer = Me.Panel
        Me.Toolbar_Actions.MdiMergeable = False
        Me.Toolbar_Actions.RuntimeCustomizationOptions = CType(0, Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions)
        Me.Toolbar_Actions.ShowFullMenusDelay = 500
        Me.Toolbar_Actions.ShowQuickCustomizeButton = False
        Me.Toolbar_Actions.Style = CType(1, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.FloatingLocation = New System.Drawing.Point(320, 407)
        UltraToolbar2.FloatingSize = New System.Drawing.Size(583, 25)
        UltraToolbar2.Text = "Actions"
        ButtonTool54.InstanceProps.IsFirstInGroup = True
        StateButtonTool9.InstanceProps.IsFirstInGroup = True
        StateButtonTool10.InstanceProps.IsFirstInGroup = True
        StateButtonTool11.InstanceProps.IsFirstInGroup = True
        TextBoxTool1.InstanceProps.IsFirstInGroup = True
        TextBoxTool1.InstanceProps.Width = 280
        ComboBoxTool1.InstanceProps.IsFirstInGroup = True
        ComboBoxTool1.InstanceProps.Width = 89
        UltraToolbar2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool53, ButtonTool54, ButtonTool55, StateButtonTool9, ButtonTool56, StateButtonTool10, StateButtonTool11, ButtonTool57, TextBoxTool1, ButtonTool58, ButtonTool59, ComboBoxTool1, ButtonTool60, ButtonTool61})
        UltraToolbar3.DockedColumn = 0
        UltraToolbar3.DockedRow = 0
        UltraToolbar3.Text = "Screens"
        UltraToolbar3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool62, ButtonTool63, ButtonTool64, ButtonTool65, ButtonTool66, ButtonTool67, ButtonTool68, ButtonTool69, PopupMenuTool16, ButtonTool70, ButtonTool71})
        UltraToolbar3.Visible = False
        Me.Toolbar_Actions.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2, UltraToolbar3})
        Me.Toolbar_Actions.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.Toolbar_Actions.ToolbarSettings.BorderStyleDocked = CType(1, Infragistics.Win.UIElementBorderStyle)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool72.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool72.SharedProps.Caption = "Start/Restart BF2 Server"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool73.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool73.SharedProps.Caption = "Stop BF2 Server"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool74.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool74.SharedProps.Caption = "Refresh Players"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool75.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool75.SharedProps.Caption = "Restart Map"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        ButtonTool76.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool76.SharedProps.Caption = "Send Console Command"
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        ButtonTool77.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool77.SharedProps.Caption = "Send Message to Server [Return]"
        TextBoxTool2.SharedProps.Caption = "Send a Message to the Server"
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        StateButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance7
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        StateButtonTool12.SharedProps.AppearancesSmall.PressedAppearance = Appearance8
        StateButtonTool12.SharedProps.Caption = "Pause Game"
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        ButtonTool78.SharedProps.AppearancesSmall.Appearance = Appearance9
        ButtonTool78.SharedProps.Caption = "Servers"
        Appearance10.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        ButtonTool79.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool79.SharedProps.Caption = "Dashboard"
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        ButtonTool80.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool80.SharedProps.Caption = "Players"
        Appearance12.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        ButtonTool81.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool81.SharedProps.Caption = "Settings"
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        ButtonTool82.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool82.SharedProps.Caption = "Map Control"
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        ButtonTool83.SharedProps.AppearancesSmall.Appearance = Appearance14
        ButtonTool83.SharedProps.Caption = "Maplist"
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        ButtonTool84.SharedProps.AppearancesSmall.Appearance = Appearance15
        ButtonTool84.SharedProps.Caption = "Banlist"
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        ButtonTool85.SharedProps.AppearancesSmall.Appearance = Appearance16
        ButtonTool85.SharedProps.Caption = "VOIP"
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        ButtonTool86.SharedProps.AppearancesSmall.Appearance = Appearance17
        ButtonTool86.SharedProps.Caption = "Admins"
        Appearance18.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        ButtonTool87.SharedProps.AppearancesSmall.Appearance = Appearance18
        ButtonTool87.SharedProps.Caption = "Log"
        PopupMenuTool17.DropDownArrowStyle = CType(0, Infragistics.Win.UltraWinToolbars.DropDownArrowStyle)
        PopupMenuTool17.Settings.ToolDisplayStyle = CType(5, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        PopupMenuTool17.SharedProps.AppearancesSmall.Appearance = Appearance19
        PopupMenuTool17.SharedProps.Caption = "Profiles"
        PopupMenuTool17.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool88, ButtonTool89, ButtonTool90, ButtonTool91})
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        ButtonTool92.SharedProps.AppearancesSmall.Appearance = Appearance20
        ButtonTool92.SharedProps.Caption = "Settings Profiles"
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        ButtonTool93.SharedProps.AppearancesSmall.Appearance = Appearance21
        ButtonTool93.SharedProps.Caption = "Maplist Profiles"
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        ButtonTool94.SharedProps.AppearancesSmall.Appearance = Appearance22
        ButtonTool94.SharedProps.Caption = "Scoring Profiles"
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        ButtonTool95.SharedProps.AppearancesSmall.Appearance = Appearance23
        ButtonTool95.SharedProps.Caption = "VOIP Profiles"
        Appearance24.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        ButtonTool96.SharedProps.AppearancesSmall.Appearance = Appearance24
        ButtonTool96.SharedProps.Caption = "Disconnect"
        Appearance25.Image = CType(resources.GetObject("Appearance25.Image"), Object)
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        StateButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance25
        StateButtonTool13.SharedProps.Caption = "Auto Balance"
        Appearance26.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        ButtonTool97.SharedProps.AppearancesSmall.Appearance = Appearance26
        ButtonTool97.SharedProps.Caption = "Join Server"
        Appearance27.Image = CType(resources.GetObject("Appearance27.Image"), Object)
        StateButtonTool14.SharedProps.AppearancesSmall.Appearance = Appearance27
        Appearance28.Image = CType(resources.GetObject("Appearance28.Image"), Object)
        StateButtonTool14.SharedProps.AppearancesSmall.PressedAppearance = Appearance28
        StateButtonTool14.SharedProps.Caption = "Auto-Refresh"
        Appearance29.Image = CType(resources.GetObject("Appearance29.Image"), Object)
        ButtonTool98.SharedProps.AppearancesSmall.Appearance = Appearance29
        ButtonTool98.SharedProps.Caption = "Restore Preferred Layout"
        ButtonTool98.SharedProps.Visible = False
        ComboBoxTool2.ValueList = ValueList1
        Me.Toolbar_Actions.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool72, ButtonTool73, ButtonTool74, ButtonTool75, ButtonTool76, ButtonTool77, TextBoxTool2, StateButtonTool12, ButtonTool78, ButtonTool79, ButtonTool80, ButtonTool81, ButtonTool82, ButtonTool83, ButtonTool84, ButtonTool85, ButtonTool86, ButtonTool87, PopupMenuTool17, ButtonTool92, ButtonTool93, ButtonTool94, ButtonTool95, ButtonTool96, StateButtonTool13, ButtonTool97, StateButtonTool14, ButtonTool98, ComboBoxTool2})
        '
        '_Panel_Toolbars_Dock_Area_Right
        '
        Me._Panel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(771, 27)
        Me._Panel_Toolbars_Dock_Area_Right.Name = "_Panel_Toolbars_Dock_Area_Right"
        Me._Panel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 41)
        Me._Panel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.Toolbar_Actions
        '
        '_Panel_Toolbars_Dock_Area_Top
        '
        Me._Panel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel_Toolbars_Dock_Area_Top.Name = "_Panel_Toolbars_Dock_Area_Top"
        Me._Panel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(771, 27)
        Me._Panel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.Toolbar_Actions
        '
        '_Panel_Toolbars_Dock_Area_Bottom
        '
        Me._Panel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 68)
        Me._Panel_Toolbars_Dock_Area_Bottom.Name = "_Panel_Toolbars_Dock_Area_Bottom"
        Me._Panel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(771, 0)
        Me._Panel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.Toolbar_Actions
        '
        '_panel_Toolbar_Screens_Toolbars_Dock_Area_Left
        '
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 58)
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left.Name = "_panel_Toolbar_Screens_Toolbars_Dock_Area_Left"
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 68)
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Left.ToolbarsManager = Me.Toolbar_Screens
        '
        'Toolbar_Screens
        '
        Me.Toolbar_Screens.DesignerFlags = 1
        Me.Toolbar_Screens.DockWithinContainer = Me.panel_Toolbar_Screens
        Me.Toolbar_Screens.MdiMergeable = False
        Me.Toolbar_Screens.RuntimeCustomizationOptions = CType(0, Infragistics.Win.UltraWinToolbars.RuntimeCustomizationOptions)
        Me.Toolbar_Screens.ShowFullMenusDelay = 500
        Me.Toolbar_Screens.ShowQuickCustomizeButton = False
        Me.Toolbar_Screens.Style = CType(1, Infragistics.Win.UltraWinToolbars.ToolbarStyle)
        UltraToolbar4.DockedColumn = 0
        UltraToolbar4.DockedRow = 0
        UltraToolbar4.FloatingSize = New System.Drawing.Size(667, 56)
        Appearance30.TextHAlign = Infragistics.Win.HAlign.Center
        Appearance30.TextVAlign = Infragistics.Win.VAlign.Bottom
        UltraToolbar4.Settings.Appearance = Appearance30
        UltraToolbar4.Settings.CaptionPlacement = CType(2, Infragistics.Win.TextPlacement)
        UltraToolbar4.Text = "Screens"
        UltraToolbar4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool99, ButtonTool100, ButtonTool101, ButtonTool102, ButtonTool103, ButtonTool104, ButtonTool105, ButtonTool106, ButtonTool107, ButtonTool108, ButtonTool109, ButtonTool110, ButtonTool111, ButtonTool112})
        Me.Toolbar_Screens.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar4})
        Me.Toolbar_Screens.ToolbarSettings.AllowHiding = Infragistics.Win.DefaultableBoolean.[False]
        Me.Toolbar_Screens.ToolbarSettings.BorderStyleDocked = CType(1, Infragistics.Win.UIElementBorderStyle)
        Me.Toolbar_Screens.ToolbarSettings.ToolDisplayStyle = CType(4, Infragistics.Win.UltraWinToolbars.ToolDisplayStyle)
        Appearance31.Image = CType(resources.GetObject("Appearance31.Image"), Object)
        ButtonTool113.SharedProps.AppearancesLarge.Appearance = Appearance31
        Appearance32.Image = CType(resources.GetObject("Appearance32.Image"), Object)
        ButtonTool113.SharedProps.AppearancesSmall.Appearance = Appearance32
        ButtonTool113.SharedProps.Caption = "Dashboard"
        Appearance33.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        ButtonTool114.SharedProps.AppearancesLarge.Appearance = Appearance33
        Appearance34.Image = CType(resources.GetObject("Appearance34.Image"), Object)
        ButtonTool114.SharedProps.AppearancesSmall.Appearance = Appearance34
        ButtonTool114.SharedProps.Caption = "Players"
        Appearance35.Image = CType(resources.GetObject("Appearance35.Image"), Object)
        ButtonTool115.SharedProps.AppearancesLarge.Appearance = Appearance35
        Appearance36.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        ButtonTool115.SharedProps.AppearancesSmall.Appearance = Appearance36
        ButtonTool115.SharedProps.Caption = "Settings"
        Appearance37.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        ButtonTool116.SharedProps.AppearancesLarge.Appearance = Appearance37
        Appearance38.Image = CType(resources.GetObject("Appearance38.Image"), Object)
        ButtonTool116.SharedProps.AppearancesSmall.Appearance = Appearance38
        ButtonTool116.SharedProps.Caption = "Map Control"
        Appearance39.Image = CType(resources.GetObject("Appearance39.Image"), Object)
        ButtonTool117.SharedProps.AppearancesLarge.Appearance = Appearance39
        Appearance40.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        ButtonTool117.SharedProps.AppearancesSmall.Appearance = Appearance40
        ButtonTool117.SharedProps.Caption = "Maplist"
        Appearance41.Image = CType(resources.GetObject("Appearance41.Image"), Object)
        ButtonTool118.SharedProps.AppearancesLarge.Appearance = Appearance41
        Appearance42.Image = CType(resources.GetObject("Appearance42.Image"), Object)
        ButtonTool118.SharedProps.AppearancesSmall.Appearance = Appearance42
        ButtonTool118.SharedProps.Caption = "Banlist"
        Appearance43.Image = CType(resources.GetObject("Appearance43.Image"), Object)
        ButtonTool119.SharedProps.AppearancesLarge.Appearance = Appearance43
        Appearance44.Image = CType(resources.GetObject("Appearance44.Image"), Object)
        ButtonTool119.SharedProps.AppearancesSmall.Appearance = Appearance44
        ButtonTool119.SharedProps.Caption = "Servers"
        Appearance45.Image = CType(resources.GetObject("Appearance45.Image"), Object)
        ButtonTool120.SharedProps.AppearancesLarge.Appearance = Appearance45
        Appearance46.Image = CType(resources.GetObject("Appearance46.Image"), Object)
        ButtonTool120.SharedProps.AppearancesSmall.Appearance = Appearance46
        ButtonTool120.SharedProps.Caption = "Admins"
        Appearance47.Image = CType(resources.GetObject("Appearance47.Image"), Object)
        ButtonTool121.SharedProps.AppearancesLarge.Appearance = Appearance47
        Appearance48.Image = CType(resources.GetObject("Appearance48.Image"), Object)
        ButtonTool121.SharedProps.AppearancesSmall.Appearance = Appearance48
        ButtonTool121.SharedProps.Caption = " VOIP"
        Appearance49.Image = CType(resources.GetObject("Appearance49.Image"), Object)
        Appearance49.ImageVAlign = Infragistics.Win.VAlign.Bottom
        ButtonTool122.SharedProps.AppearancesLarge.Appearance = Appearance49
        Appearance50.Image = CType(resources.GetObject("Appearance50.Image"), Object)
        ButtonTool122.SharedProps.AppearancesSmall.Appearance = Appearance50
        ButtonTool122.SharedProps.Caption = "Log"
        Appearance51.Image = CType(resources.GetObject("Appearance51.Image"), Object)
        ButtonTool123.SharedProps.AppearancesLarge.Appearance = Appearance51
        Appearance52.Image = CType(resources.GetObject("Appearance52.Image"), Object)
        ButtonTool123.SharedProps.AppearancesSmall.Appearance = Appearance52
        ButtonTool123.SharedProps.Caption = "Chat"
        Appearance53.Image = CType(resources.GetObject("Appearance53.Image"), Object)
        ButtonTool124.SharedProps.AppearancesSmall.Appearance = Appearance53
        ButtonTool124.SharedProps.Caption = "Auto-Admin"
        Appearance54.Image = CType(resources.GetObject("Appearance54.Image"), Object)
        ButtonTool125.SharedProps.AppearancesSmall.Appearance = Appearance54
        ButtonTool125.SharedProps.Caption = "PB"
        ButtonTool125.SharedProps.Visible = False
        Appearance55.Image = CType(resources.GetObject("Appearance55.Image"), Object)
        ButtonTool126.SharedProps.AppearancesLarge.Appearance = Appearance55
        Appearance56.Image = CType(resources.GetObject("Appearance56.Image"), Object)
        ButtonTool126.SharedProps.AppearancesSmall.Appearance = Appearance56
        ButtonTool126.SharedProps.Caption = "Slots"
        Me.Toolbar_Screens.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool113, ButtonTool114, ButtonTool115, ButtonTool116, ButtonTool117, ButtonTool118, ButtonTool119, ButtonTool120, ButtonTool121, ButtonTool122, ButtonTool123, ButtonTool124, ButtonTool125, ButtonTool126})
        Me.Toolbar_Screens.UseLargeImagesOnToolbar = True
        Me.Toolbar_Screens.Visible = False
        '
        '_panel_Toolbar_Screens_Toolbars_Dock_Area_Right
        '
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(771, 58)
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right.Name = "_panel_Toolbar_Screens_Toolbars_Dock_Area_Right"
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 68)
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Right.ToolbarsManager = Me.Toolbar_Screens
        '
        '_panel_Toolbar_Screens_Toolbars_Dock_Area_Top
        '
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top.Name = "_panel_Toolbar_Screens_Toolbars_Dock_Area_Top"
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(771, 58)
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Top.ToolbarsManager = Me.Toolbar_Screens
        '
        '_panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom
        '
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 126)
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom.Name = "_panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom"
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(771, 0)
        Me._panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.Toolbar_Screens
        '
        'UltraTabbedMdiManager
        '
        Me.UltraTabbedMdiManager.AllowNestedTabGroups = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraTabbedMdiManager.MdiParent = Me
        '
        'mnuTray
        '
        Me.mnuTray.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpen, Me.mnuExit})
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 0
        Me.mnuOpen.Text = "Open"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 1
        Me.mnuExit.Text = "Exit"
        '
        'UltraDockManager
        '
        DockAreaPane1.DockedBefore = New System.Guid("0cb0d7b5-0957-4729-96b2-33886f3bad72")
        DockableControlPane1.Control = Me.ctlMapChange
        DockableControlPane1.FlyoutSize = New System.Drawing.Size(222, -1)
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(4, 28, 232, 516)
        DockableControlPane1.Pinned = False
        DockableControlPane1.Size = New System.Drawing.Size(100, 100)
        DockableControlPane1.Text = "Map Control"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        DockAreaPane1.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockAreaPane1.Settings.AllowFloating = Infragistics.Win.DefaultableBoolean.[False]
        DockAreaPane1.Size = New System.Drawing.Size(202, 519)
        DockAreaPane2.Closed = True
        DockableControlPane2.Control = Me.ctlDashboard
        DockableControlPane2.FlyoutSize = New System.Drawing.Size(-1, 133)
        DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(5, 5, 766, 112)
        DockableControlPane2.Pinned = False
        DockableControlPane2.Size = New System.Drawing.Size(100, 100)
        DockableControlPane2.Text = "Dashboard"
        DockAreaPane2.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane2})
        DockAreaPane2.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        DockAreaPane2.Settings.AllowDragging = Infragistics.Win.DefaultableBoolean.[False]
        DockAreaPane2.Size = New System.Drawing.Size(771, 133)
        Me.UltraDockManager.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1, DockAreaPane2})
        Me.UltraDockManager.HostControl = Me
        Me.UltraDockManager.ShowCloseButton = False
        Me.UltraDockManager.ShowDisabledButtons = False
        Me.UltraDockManager.ShowMenuButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraDockManager.WindowStyle = CType(3, Infragistics.Win.UltraWinDock.WindowStyle)
        '
        '_Form1UnpinnedTabAreaLeft
        '
        Me._Form1UnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._Form1UnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form1UnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 24)
        Me._Form1UnpinnedTabAreaLeft.Name = "_Form1UnpinnedTabAreaLeft"
        Me._Form1UnpinnedTabAreaLeft.Owner = Me.UltraDockManager
        Me._Form1UnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 526)
        Me._Form1UnpinnedTabAreaLeft.TabIndex = 1
        '
        '_Form1UnpinnedTabAreaRight
        '
        Me._Form1UnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._Form1UnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form1UnpinnedTabAreaRight.Location = New System.Drawing.Point(771, 24)
        Me._Form1UnpinnedTabAreaRight.Name = "_Form1UnpinnedTabAreaRight"
        Me._Form1UnpinnedTabAreaRight.Owner = Me.UltraDockManager
        Me._Form1UnpinnedTabAreaRight.Size = New System.Drawing.Size(21, 526)
        Me._Form1UnpinnedTabAreaRight.TabIndex = 8
        '
        '_Form1UnpinnedTabAreaTop
        '
        Me._Form1UnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._Form1UnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form1UnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 24)
        Me._Form1UnpinnedTabAreaTop.Name = "_Form1UnpinnedTabAreaTop"
        Me._Form1UnpinnedTabAreaTop.Owner = Me.UltraDockManager
        Me._Form1UnpinnedTabAreaTop.Size = New System.Drawing.Size(771, 0)
        Me._Form1UnpinnedTabAreaTop.TabIndex = 0
        '
        '_Form1UnpinnedTabAreaBottom
        '
        Me._Form1UnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._Form1UnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form1UnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 529)
        Me._Form1UnpinnedTabAreaBottom.Name = "_Form1UnpinnedTabAreaBottom"
        Me._Form1UnpinnedTabAreaBottom.Owner = Me.UltraDockManager
        Me._Form1UnpinnedTabAreaBottom.Size = New System.Drawing.Size(771, 21)
        Me._Form1UnpinnedTabAreaBottom.TabIndex = 9
        '
        '_Form1AutoHideControl
        '
        Me._Form1AutoHideControl.Controls.Add(Me.DockableWindow1)
        Me._Form1AutoHideControl.Controls.Add(Me.DockableWindow4)
        Me._Form1AutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Form1AutoHideControl.Location = New System.Drawing.Point(544, 24)
        Me._Form1AutoHideControl.Name = "_Form1AutoHideControl"
        Me._Form1AutoHideControl.Owner = Me.UltraDockManager
        Me._Form1AutoHideControl.Size = New System.Drawing.Size(227, 505)
        Me._Form1AutoHideControl.TabIndex = 3
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.ctlMapChange)
        Me.DockableWindow1.Location = New System.Drawing.Point(5, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.UltraDockManager
        Me.DockableWindow1.Size = New System.Drawing.Size(222, 505)
        Me.DockableWindow1.TabIndex = 0
        '
        'DockableWindow4
        '
        Me.DockableWindow4.Controls.Add(Me.ctlDashboard)
        Me.DockableWindow4.Location = New System.Drawing.Point(0, 5)
        Me.DockableWindow4.Name = "DockableWindow4"
        Me.DockableWindow4.Owner = Me.UltraDockManager
        Me.DockableWindow4.Size = New System.Drawing.Size(771, 133)
        Me.DockableWindow4.TabIndex = 1
        '
        'WindowDockingArea3
        '
        Me.WindowDockingArea3.Dock = System.Windows.Forms.DockStyle.Right
        Me.WindowDockingArea3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea3.Location = New System.Drawing.Point(564, 24)
        Me.WindowDockingArea3.Name = "WindowDockingArea3"
        Me.WindowDockingArea3.Owner = Me.UltraDockManager
        Me.WindowDockingArea3.Size = New System.Drawing.Size(207, 519)
        Me.WindowDockingArea3.TabIndex = 2
        '
        'WindowDockingArea4
        '
        Me.WindowDockingArea4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.WindowDockingArea4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea4.Location = New System.Drawing.Point(0, 384)
        Me.WindowDockingArea4.Name = "WindowDockingArea4"
        Me.WindowDockingArea4.Owner = Me.UltraDockManager
        Me.WindowDockingArea4.Size = New System.Drawing.Size(771, 138)
        Me.WindowDockingArea4.TabIndex = 6
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(36, 360)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 32)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Get Ban List"
        Me.Button2.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(36, 400)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(144, 32)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "PB Test"
        Me.Button4.Visible = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 573)
        Me.Controls.Add(Me._Form1AutoHideControl)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.panel_Toolbar_Screens)
        Me.Controls.Add(Me.WindowDockingArea3)
        Me.Controls.Add(Me.WindowDockingArea4)
        Me.Controls.Add(Me._Form1UnpinnedTabAreaTop)
        Me.Controls.Add(Me._Form1UnpinnedTabAreaBottom)
        Me.Controls.Add(Me._Form1UnpinnedTabAreaLeft)
        Me.Controls.Add(Me._Form1UnpinnedTabAreaRight)
        Me.Controls.Add(Me._Form1_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._Form1_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._Form1_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._Form1_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me.StatusBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BF2CC - www.gameadmin.example"
        CType(Me.toolbar_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_Toolbar_Screens.ResumeLayout(False)
        Me.Panel.ResumeLayout(False)
        Me.Panel_Fill_Panel.ResumeLayout(False)
        CType(Me.Toolbar_Actions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar_Screens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabbedMdiManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDockManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me._Form1AutoHideControl.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.DockableWindow4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
