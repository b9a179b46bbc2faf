Partial Class frmDaemonServerSettings2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Any text in this box will be written to the ServerSettings.con file when the BF2 server is launched.", Infragistics.Win.ToolTipImage.Default, "Custom Settings", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance138 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This text is displayed on the map load screen when connecting to the server.", Infragistics.Win.ToolTipImage.Default, "Welcome Message:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance139 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDaemonServerSettings2))
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("chkNoVehicles.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("txtPassword.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, "Server Password:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This starts the BF2 server as an official EA Ranked Server.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Set the number of Rounds to complete before the map automatically changes to the next map in the Map List.", Infragistics.Win.ToolTipImage.Default, "Rounds Per Level:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This is the name of your BF2 Server and will appear in the server browser.", Infragistics.Win.ToolTipImage.Default, "Server Name:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this option will make mines kill friendly teammates. If this option is Disabled, mines will NOT blow up when a friendly drives over them.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("sldCoopBotRatio.UltraToolTip"), Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this will allow players to use their Unlocked Weapons on your server.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this will show Player Rankings In game and in the BF2CC Client. Disabling this will show everyone as a Private in the BF2CC client.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this will automatically move players to the team with less players when they die, and will prevent players from switching teams if it would cause them to be too unbalanced.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This setting toggles whether or not players receive crosshair feedback indicating they have hit a target.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this option will prevent players from vote kicking a player on the opposing team.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enable the Voting System", Infragistics.Win.ToolTipImage.Default, "Enable Voting", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo16 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This sets whether or not a player is automatically punished for a teamkill.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo17 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enable the system through which players can punish teamkillers in an attempt to kick them from the server.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo18 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Use this to enable or disable the use of nose-cam in certain vehicles (planes/helicopters).", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Use this to enable or disable the use of 3rd person cameras in vehicles.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Allow players to use a free-roaming camera while waiting to spawn. Players can activate this camera using the JUMP key.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo21 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enter a URL to an image and it will be displayed in the loading screen when connecting to the server. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo22 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enter a URL to an image and it will be displayed in the server browser when the server is highlighted. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo23 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This is the application or script that is called on to manage demo recordings at the end of rounds.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo24 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If demo recording is enabled, this should be set to the publicly accessible URL where the demo files can be downloaded.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo25 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enable or disable automatic demo recording. THIS WILL AFFECT YOUR SERVER'S PERFORMANCE", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo26 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this option allows ALL players to use Tier 1 Unlocks regardless of whether or not they have earned them yet.", Infragistics.Win.ToolTipImage.Default, Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("toolbar_Profile")
        Dim SettingsProfile_Combo1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("Settings Profile")
        Dim AddProfile_Button As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add new Settings Profile")
        Dim DeleteProfile_Button As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete Current Settings Profile")
        Dim SettingsProfile_Combo2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("Settings Profile")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim AddProfile_Button1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add new Settings Profile")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DeleteProfile_Button1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete Current Settings Profile")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SaveChanges_Button As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save Changes")
        Dim CancelChanges_Button As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel Changes")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab(True)
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtCustomCommands = New BF2CC.ccTextBox
        Me.txtWelcomeMessage = New BF2CC.ccTextBox
        Me.chkNoVehicles = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Label2 = New System.Windows.Forms.Label
        Me.sldReservedSlots = New BF2CC.ctlSlider
        Me.txtPassword = New BF2CC.ccTextBox
        Me.chkRanked = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtAdminScript = New BF2CC.ccTextBox
        Me.sldMaxPlayers = New BF2CC.ctlSlider
        Me.UpDownRoundsPerLevel = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.sldScoreLimit = New BF2CC.ctlSlider
        Me.sldTimeLimit = New BF2CC.ctlSlider
        Me.sldNumPlayers2Start = New BF2CC.ctlSlider
        Me.sldTicketRatio = New BF2CC.ctlSlider
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtServerName = New BF2CC.ccTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.sldEndOfRoundDelay = New BF2CC.ctlSlider
        Me.sldRestartMapDelay = New BF2CC.ctlSlider
        Me.sldEndDelay = New BF2CC.ctlSlider
        Me.sldStartDelay = New BF2CC.ctlSlider
        Me.sldManDownTime = New BF2CC.ctlSlider
        Me.sldSpawnTime = New BF2CC.ctlSlider
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkMinesFF = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.sldVehicleSplashFF = New BF2CC.ctlSlider
        Me.sldSoldierSplashFF = New BF2CC.ctlSlider
        Me.sldVehicleFF = New BF2CC.ctlSlider
        Me.sldSoldierFF = New BF2CC.ctlSlider
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.sldCoopBotDifficulty = New BF2CC.ctlSlider
        Me.sldCoopBotRatio = New BF2CC.ctlSlider
        Me.sldCoopBotCount = New BF2CC.ctlSlider
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBoxMisc = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkUseGlobalUnlocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUseGlobalRankings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAutoBalanceTeams = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHitIndicator = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkTeamVotingOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.sldMinimumPlayersForVoting = New BF2CC.ctlSlider
        Me.sldVotingTime = New BF2CC.ctlSlider
        Me.chkEnableVoting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraGroupBoxVotingSettings = New Infragistics.Win.Misc.UltraGroupBox
        Me.sldTKPunishesToKick = New BF2CC.ctlSlider
        Me.chkTKPunishByDefault = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkTKPunishEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.cboTKPunish = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.UltraGroupBoxCameraSettings = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkAllowNoseCamera = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAllowExternalViews = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAllowFreeCamera = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtCommunityLogoURL = New BF2CC.ccTextBox
        Me.txtSponsorLogoURL = New BF2CC.ccTextBox
        Me.txtSponsorText = New BF2CC.ccTextBox
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.sldDemoQuality = New BF2CC.ctlSlider
        Me.txtAutoDemoHook = New BF2CC.ccTextBox
        Me.txtDemoDownloadURL = New BF2CC.ccTextBox
        Me.txtDemoIndexURL = New BF2CC.ccTextBox
        Me.chkAutoRecordDemo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblUnlockLevel = New System.Windows.Forms.Label
        Me.sldUnlockLevelMax = New BF2CC.ctlSlider
        Me.chkUnlockMin = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraToolbarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmServerSettings_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmServerSettings_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmServerSettings_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmServerSettings_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.Tab1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.dsGameInfo = New LorlaLio.BF2.Server.Data.dsdGameInfo
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.txtCustomCommands, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWelcomeMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdminScript, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRoundsPerLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServerName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UltraGroupBoxMisc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBoxMisc.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.UltraGroupBoxVotingSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBoxVotingSettings.SuspendLayout()
        CType(Me.cboTKPunish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBoxCameraSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBoxCameraSettings.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.txtCommunityLogoURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSponsorLogoURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSponsorText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.txtAutoDemoHook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDemoDownloadURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDemoIndexURL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.dsGameInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.AutoScrollMargin = New System.Drawing.Size(0, 5)
        Me.UltraTabPageControl1.Controls.Add(Me.txtCustomCommands)
        Me.UltraTabPageControl1.Controls.Add(Me.txtWelcomeMessage)
        Me.UltraTabPageControl1.Controls.Add(Me.chkNoVehicles)
        Me.UltraTabPageControl1.Controls.Add(Me.Label2)
        Me.UltraTabPageControl1.Controls.Add(Me.sldReservedSlots)
        Me.UltraTabPageControl1.Controls.Add(Me.txtPassword)
        Me.UltraTabPageControl1.Controls.Add(Me.chkRanked)
        Me.UltraTabPageControl1.Controls.Add(Me.txtAdminScript)
        Me.UltraTabPageControl1.Controls.Add(Me.sldMaxPlayers)
        Me.UltraTabPageControl1.Controls.Add(Me.UpDownRoundsPerLevel)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.sldScoreLimit)
        Me.UltraTabPageControl1.Controls.Add(Me.sldTimeLimit)
        Me.UltraTabPageControl1.Controls.Add(Me.sldNumPlayers2Start)
        Me.UltraTabPageControl1.Controls.Add(Me.sldTicketRatio)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.txtServerName)
        Me.UltraTabPageControl1.Controls.Add(Me.Label22)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(660, 394)
        '
        'txtCustomCommands
        '
        Me.txtCustomCommands.AcceptsReturn = True
        Me.txtCustomCommands.AllowNegativeNumbers = CType(False, Object)
        Me.txtCustomCommands.AutoSize = True
        Me.txtCustomCommands.Location = New System.Drawing.Point(8, 304)
        Me.txtCustomCommands.Multiline = True
        Me.txtCustomCommands.Name = "txtCustomCommands"
        Me.txtCustomCommands.NumericInputOnly = CType(False, Object)
        Me.txtCustomCommands.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCustomCommands.Size = New System.Drawing.Size(300, 72)
        Me.txtCustomCommands.TabIndex = 18
        UltraToolTipInfo1.ToolTipText = "Any text in this box will be written to the ServerSettings.con file when the BF2 " & _
            "server is launched."
        UltraToolTipInfo1.ToolTipTitle = "Custom Settings"
        Appearance138.FontData.BoldAsString = "True"
        UltraToolTipInfo1.ToolTipTitleAppearance = Appearance138
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtCustomCommands, UltraToolTipInfo1)
        '
        'txtWelcomeMessage
        '
        Me.txtWelcomeMessage.AcceptsReturn = True
        Me.txtWelcomeMessage.AllowNegativeNumbers = CType(False, Object)
        Me.txtWelcomeMessage.AutoSize = True
        Me.txtWelcomeMessage.Location = New System.Drawing.Point(316, 40)
        Me.txtWelcomeMessage.Multiline = True
        Me.txtWelcomeMessage.Name = "txtWelcomeMessage"
        Me.txtWelcomeMessage.NumericInputOnly = CType(False, Object)
        Me.txtWelcomeMessage.Scrollbars = System.Windows.Forms.ScrollBars.Both
        Me.txtWelcomeMessage.Size = New System.Drawing.Size(300, 72)
        Me.txtWelcomeMessage.TabIndex = 7
        UltraToolTipInfo2.ToolTipText = "This text is displayed on the map load screen when connecting to the server."
        UltraToolTipInfo2.ToolTipTitle = "Welcome Message:"
        Appearance139.FontData.BoldAsString = "True"
        UltraToolTipInfo2.ToolTipTitleAppearance = Appearance139
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtWelcomeMessage, UltraToolTipInfo2)
        '
        'chkNoVehicles
        '
        Me.chkNoVehicles.BackColor = System.Drawing.Color.Transparent
        Me.chkNoVehicles.Enabled = False
        Me.chkNoVehicles.Location = New System.Drawing.Point(160, 12)
        Me.chkNoVehicles.Name = "chkNoVehicles"
        Me.chkNoVehicles.Size = New System.Drawing.Size(148, 24)
        Me.chkNoVehicles.TabIndex = 1
        Me.chkNoVehicles.Text = "Max Rank Enabled"
        UltraToolTipInfo3.ToolTipText = resources.GetString("UltraToolTipInfo3.ToolTipText")
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkNoVehicles, UltraToolTipInfo3)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 288)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 14)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Add Custom Settings to ServerSettings.con"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sldReservedSlots
        '
        Me.sldReservedSlots.IsLocked = False
        Me.sldReservedSlots.IsRankedSetting = CType(False, Object)
        Me.sldReservedSlots.LargeChange = 5
        Me.sldReservedSlots.Location = New System.Drawing.Point(316, 232)
        Me.sldReservedSlots.Max = 64
        Me.sldReservedSlots.Min = 0
        Me.sldReservedSlots.Name = "sldReservedSlots"
        Me.sldReservedSlots.SettingText = "Reserved Slots:"
        Me.sldReservedSlots.Size = New System.Drawing.Size(300, 48)
        Me.sldReservedSlots.SmallChange = 1
        Me.sldReservedSlots.sValue = "10"
        Me.sldReservedSlots.TabIndex = 15
        Me.sldReservedSlots.Tag = "Reserved Slots:"
        Me.ToolTip.SetToolTip(Me.sldReservedSlots, "Set this to the maximum number of Players you want to be able to join your BF2 se" & _
                "rver.")
        Me.sldReservedSlots.ToolTipOnToolTip2 = Nothing
        Me.sldReservedSlots.Value = 10
        '
        'txtPassword
        '
        Me.txtPassword.AllowNegativeNumbers = CType(False, Object)
        Me.txtPassword.AutoSize = True
        Me.txtPassword.Location = New System.Drawing.Point(80, 67)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.NumericInputOnly = CType(False, Object)
        Me.txtPassword.Size = New System.Drawing.Size(228, 21)
        Me.txtPassword.TabIndex = 5
        UltraToolTipInfo4.ToolTipText = resources.GetString("UltraToolTipInfo4.ToolTipText")
        UltraToolTipInfo4.ToolTipTitle = "Server Password:"
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtPassword, UltraToolTipInfo4)
        '
        'chkRanked
        '
        Me.chkRanked.BackColor = System.Drawing.Color.Transparent
        Me.chkRanked.Location = New System.Drawing.Point(8, 12)
        Me.chkRanked.Name = "chkRanked"
        Me.chkRanked.Size = New System.Drawing.Size(116, 24)
        Me.chkRanked.TabIndex = 0
        Me.chkRanked.Text = "Rankings Enabled"
        UltraToolTipInfo5.ToolTipText = "This starts the BF2 server as an official EA Ranked Server."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkRanked, UltraToolTipInfo5)
        '
        'txtAdminScript
        '
        Me.txtAdminScript.AllowNegativeNumbers = CType(False, Object)
        Me.txtAdminScript.AutoSize = True
        Me.txtAdminScript.Location = New System.Drawing.Point(80, 288)
        Me.txtAdminScript.Name = "txtAdminScript"
        Me.txtAdminScript.NumericInputOnly = CType(False, Object)
        Me.txtAdminScript.Size = New System.Drawing.Size(228, 21)
        Me.txtAdminScript.TabIndex = 16
        Me.txtAdminScript.Visible = False
        '
        'sldMaxPlayers
        '
        Me.sldMaxPlayers.IsLocked = False
        Me.sldMaxPlayers.IsRankedSetting = CType(False, Object)
        Me.sldMaxPlayers.LargeChange = 5
        Me.sldMaxPlayers.Location = New System.Drawing.Point(8, 120)
        Me.sldMaxPlayers.Max = 64
        Me.sldMaxPlayers.Min = 2
        Me.sldMaxPlayers.Name = "sldMaxPlayers"
        Me.sldMaxPlayers.SettingText = "Maximum Players:"
        Me.sldMaxPlayers.Size = New System.Drawing.Size(300, 48)
        Me.sldMaxPlayers.SmallChange = 1
        Me.sldMaxPlayers.sValue = "10"
        Me.sldMaxPlayers.TabIndex = 10
        Me.sldMaxPlayers.Tag = "Maximum Players:"
        Me.ToolTip.SetToolTip(Me.sldMaxPlayers, "Set this to the maximum number of Players you want to be able to join your BF2 se" & _
                "rver.")
        Me.sldMaxPlayers.ToolTipOnToolTip2 = Nothing
        Me.sldMaxPlayers.Value = 10
        '
        'UpDownRoundsPerLevel
        '
        Me.UpDownRoundsPerLevel.Location = New System.Drawing.Point(116, 92)
        Me.UpDownRoundsPerLevel.MaxValue = CType(100, Object)
        Me.UpDownRoundsPerLevel.MinValue = CType(1, Object)
        Me.UpDownRoundsPerLevel.Name = "UpDownRoundsPerLevel"
        Me.UpDownRoundsPerLevel.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.UpDownRoundsPerLevel.Size = New System.Drawing.Size(192, 21)
        Me.UpDownRoundsPerLevel.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.UpDownRoundsPerLevel.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.UpDownRoundsPerLevel.TabIndex = 9
        UltraToolTipInfo6.ToolTipText = "Set the number of Rounds to complete before the map automatically changes to the " & _
            "next map in the Map List."
        UltraToolTipInfo6.ToolTipTitle = "Rounds Per Level:"
        Me.UltraToolTipManager.SetUltraToolTip(Me.UpDownRoundsPerLevel, UltraToolTipInfo6)
        Me.UpDownRoundsPerLevel.Value = CType(1, Object)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 14)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Rounds Per Level:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(316, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Welcome Message:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sldScoreLimit
        '
        Me.sldScoreLimit.IsLocked = False
        Me.sldScoreLimit.IsRankedSetting = CType(False, Object)
        Me.sldScoreLimit.LargeChange = 5
        Me.sldScoreLimit.Location = New System.Drawing.Point(316, 176)
        Me.sldScoreLimit.Max = 1000
        Me.sldScoreLimit.Min = 0
        Me.sldScoreLimit.Name = "sldScoreLimit"
        Me.sldScoreLimit.SettingText = "Score Limit:"
        Me.sldScoreLimit.Size = New System.Drawing.Size(300, 48)
        Me.sldScoreLimit.SmallChange = 1
        Me.sldScoreLimit.sValue = "0"
        Me.sldScoreLimit.TabIndex = 13
        Me.sldScoreLimit.Tag = "Score Limit:"
        Me.ToolTip.SetToolTip(Me.sldScoreLimit, "Set this to 0 for Conquest games if you want the tickets to run out.")
        Me.sldScoreLimit.ToolTipOnToolTip2 = Nothing
        Me.sldScoreLimit.Value = 0
        '
        'sldTimeLimit
        '
        Me.sldTimeLimit.IsLocked = False
        Me.sldTimeLimit.IsRankedSetting = CType(False, Object)
        Me.sldTimeLimit.LargeChange = 5
        Me.sldTimeLimit.Location = New System.Drawing.Point(316, 120)
        Me.sldTimeLimit.Max = 240
        Me.sldTimeLimit.Min = 0
        Me.sldTimeLimit.Name = "sldTimeLimit"
        Me.sldTimeLimit.SettingText = "Time Limit (Min):"
        Me.sldTimeLimit.Size = New System.Drawing.Size(300, 48)
        Me.sldTimeLimit.SmallChange = 1
        Me.sldTimeLimit.sValue = "60"
        Me.sldTimeLimit.TabIndex = 11
        Me.sldTimeLimit.Tag = "Time Limit (Min):"
        Me.ToolTip.SetToolTip(Me.sldTimeLimit, "After this amount of time is reached, the round will end.")
        Me.sldTimeLimit.ToolTipOnToolTip2 = Nothing
        Me.sldTimeLimit.Value = 60
        '
        'sldNumPlayers2Start
        '
        Me.sldNumPlayers2Start.IsLocked = False
        Me.sldNumPlayers2Start.IsRankedSetting = CType(False, Object)
        Me.sldNumPlayers2Start.LargeChange = 5
        Me.sldNumPlayers2Start.Location = New System.Drawing.Point(8, 176)
        Me.sldNumPlayers2Start.Max = 64
        Me.sldNumPlayers2Start.Min = 0
        Me.sldNumPlayers2Start.Name = "sldNumPlayers2Start"
        Me.sldNumPlayers2Start.SettingText = "Players Needed to Start:"
        Me.sldNumPlayers2Start.Size = New System.Drawing.Size(300, 48)
        Me.sldNumPlayers2Start.SmallChange = 1
        Me.sldNumPlayers2Start.sValue = "10"
        Me.sldNumPlayers2Start.TabIndex = 12
        Me.sldNumPlayers2Start.Tag = "Players Needed to Start:"
        Me.ToolTip.SetToolTip(Me.sldNumPlayers2Start, "The minimum number of players needed for a round to begin. Until this number of pl" & _
                "ayers have joined, the server stays in ""pre-game"" state and neither team loses a" & _
                "ny tickets.")
        Me.sldNumPlayers2Start.ToolTipOnToolTip2 = Nothing
        Me.sldNumPlayers2Start.Value = 10
        '
        'sldTicketRatio
        '
        Me.sldTicketRatio.IsLocked = False
        Me.sldTicketRatio.IsRankedSetting = CType(False, Object)
        Me.sldTicketRatio.LargeChange = 5
        Me.sldTicketRatio.Location = New System.Drawing.Point(8, 232)
        Me.sldTicketRatio.Max = 1000
        Me.sldTicketRatio.Min = 1
        Me.sldTicketRatio.Name = "sldTicketRatio"
        Me.sldTicketRatio.SettingText = "Ticket Ratio:"
        Me.sldTicketRatio.Size = New System.Drawing.Size(300, 48)
        Me.sldTicketRatio.SmallChange = 1
        Me.sldTicketRatio.sValue = "100"
        Me.sldTicketRatio.TabIndex = 14
        Me.sldTicketRatio.Tag = "Ticket Ratio:"
        Me.ToolTip.SetToolTip(Me.sldTicketRatio, "Sets the percentage of the normal number of tickets you wish to use.")
        Me.sldTicketRatio.ToolTipOnToolTip2 = Nothing
        Me.sldTicketRatio.Value = 100
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Password:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtServerName
        '
        Me.txtServerName.AllowNegativeNumbers = CType(False, Object)
        Me.txtServerName.AutoSize = True
        Me.txtServerName.Location = New System.Drawing.Point(80, 40)
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.NumericInputOnly = CType(False, Object)
        Me.txtServerName.Size = New System.Drawing.Size(228, 21)
        Me.txtServerName.TabIndex = 3
        UltraToolTipInfo7.ToolTipText = "This is the name of your BF2 Server and will appear in the server browser."
        UltraToolTipInfo7.ToolTipTitle = "Server Name:"
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtServerName, UltraToolTipInfo7)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 44)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 14)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Server Name:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.AutoScroll = True
        Me.UltraTabPageControl5.Controls.Add(Me.sldEndOfRoundDelay)
        Me.UltraTabPageControl5.Controls.Add(Me.sldRestartMapDelay)
        Me.UltraTabPageControl5.Controls.Add(Me.sldEndDelay)
        Me.UltraTabPageControl5.Controls.Add(Me.sldStartDelay)
        Me.UltraTabPageControl5.Controls.Add(Me.sldManDownTime)
        Me.UltraTabPageControl5.Controls.Add(Me.sldSpawnTime)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(660, 394)
        '
        'sldEndOfRoundDelay
        '
        Me.sldEndOfRoundDelay.IsLocked = False
        Me.sldEndOfRoundDelay.IsRankedSetting = CType(False, Object)
        Me.sldEndOfRoundDelay.LargeChange = 5
        Me.sldEndOfRoundDelay.Location = New System.Drawing.Point(316, 136)
        Me.sldEndOfRoundDelay.Max = 120
        Me.sldEndOfRoundDelay.Min = 0
        Me.sldEndOfRoundDelay.Name = "sldEndOfRoundDelay"
        Me.sldEndOfRoundDelay.SettingText = "End of Round Delay (Seconds):"
        Me.sldEndOfRoundDelay.Size = New System.Drawing.Size(300, 48)
        Me.sldEndOfRoundDelay.SmallChange = 1
        Me.sldEndOfRoundDelay.sValue = "30"
        Me.sldEndOfRoundDelay.TabIndex = 5
        Me.sldEndOfRoundDelay.Tag = "End of Round Delay (Seconds):"
        Me.ToolTip.SetToolTip(Me.sldEndOfRoundDelay, "This is the amount of time in seconds between when a round ends and a new round be" & _
                "gins.")
        Me.sldEndOfRoundDelay.ToolTipOnToolTip2 = Nothing
        Me.sldEndOfRoundDelay.Value = 30
        '
        'sldRestartMapDelay
        '
        Me.sldRestartMapDelay.IsLocked = False
        Me.sldRestartMapDelay.IsRankedSetting = CType(False, Object)
        Me.sldRestartMapDelay.LargeChange = 5
        Me.sldRestartMapDelay.Location = New System.Drawing.Point(8, 136)
        Me.sldRestartMapDelay.Max = 120
        Me.sldRestartMapDelay.Min = 0
        Me.sldRestartMapDelay.Name = "sldRestartMapDelay"
        Me.sldRestartMapDelay.SettingText = "Restart Map Delay (Seconds):"
        Me.sldRestartMapDelay.Size = New System.Drawing.Size(300, 48)
        Me.sldRestartMapDelay.SmallChange = 1
        Me.sldRestartMapDelay.sValue = "30"
        Me.sldRestartMapDelay.TabIndex = 4
        Me.sldRestartMapDelay.Tag = "Restart Map Delay (Seconds):"
        Me.ToolTip.SetToolTip(Me.sldRestartMapDelay, "This is the amount of time players are kept waiting in between rounds or when the " & _
                "map is restarted.")
        Me.sldRestartMapDelay.ToolTipOnToolTip2 = Nothing
        Me.sldRestartMapDelay.Value = 30
        '
        'sldEndDelay
        '
        Me.sldEndDelay.IsLocked = False
        Me.sldEndDelay.IsRankedSetting = CType(False, Object)
        Me.sldEndDelay.LargeChange = 5
        Me.sldEndDelay.Location = New System.Drawing.Point(316, 80)
        Me.sldEndDelay.Max = 120
        Me.sldEndDelay.Min = 0
        Me.sldEndDelay.Name = "sldEndDelay"
        Me.sldEndDelay.SettingText = "End Delay (Seconds):"
        Me.sldEndDelay.Size = New System.Drawing.Size(300, 48)
        Me.sldEndDelay.SmallChange = 1
        Me.sldEndDelay.sValue = "30"
        Me.sldEndDelay.TabIndex = 3
        Me.sldEndDelay.Tag = "End Delay (Seconds):"
        Me.ToolTip.SetToolTip(Me.sldEndDelay, "This is the amount of time in seconds between when a round ends and a new round be" & _
                "gins.")
        Me.sldEndDelay.ToolTipOnToolTip2 = Nothing
        Me.sldEndDelay.Value = 30
        '
        'sldStartDelay
        '
        Me.sldStartDelay.IsLocked = False
        Me.sldStartDelay.IsRankedSetting = CType(False, Object)
        Me.sldStartDelay.LargeChange = 5
        Me.sldStartDelay.Location = New System.Drawing.Point(316, 24)
        Me.sldStartDelay.Max = 120
        Me.sldStartDelay.Min = 0
        Me.sldStartDelay.Name = "sldStartDelay"
        Me.sldStartDelay.SettingText = "Start Delay (Seconds):"
        Me.sldStartDelay.Size = New System.Drawing.Size(300, 48)
        Me.sldStartDelay.SmallChange = 1
        Me.sldStartDelay.sValue = "30"
        Me.sldStartDelay.TabIndex = 1
        Me.sldStartDelay.Tag = "Start Delay (Seconds):"
        Me.ToolTip.SetToolTip(Me.sldStartDelay, "This is the amount of time in seconds players are kept waiting for the game to st" & _
                "art, once the minimum number of players has been reached.")
        Me.sldStartDelay.ToolTipOnToolTip2 = Nothing
        Me.sldStartDelay.Value = 30
        '
        'sldManDownTime
        '
        Me.sldManDownTime.IsLocked = False
        Me.sldManDownTime.IsRankedSetting = CType(False, Object)
        Me.sldManDownTime.LargeChange = 5
        Me.sldManDownTime.Location = New System.Drawing.Point(8, 80)
        Me.sldManDownTime.Max = 60
        Me.sldManDownTime.Min = 0
        Me.sldManDownTime.Name = "sldManDownTime"
        Me.sldManDownTime.SettingText = "Man Down Time (Seconds):"
        Me.sldManDownTime.Size = New System.Drawing.Size(300, 48)
        Me.sldManDownTime.SmallChange = 1
        Me.sldManDownTime.sValue = "12"
        Me.sldManDownTime.TabIndex = 2
        Me.sldManDownTime.Tag = "Man Down Time (Seconds):"
        Me.ToolTip.SetToolTip(Me.sldManDownTime, "This is the amount of time a critically wounded player must be revived in before d" & _
                "ying.")
        Me.sldManDownTime.ToolTipOnToolTip2 = Nothing
        Me.sldManDownTime.Value = 12
        '
        'sldSpawnTime
        '
        Me.sldSpawnTime.IsLocked = False
        Me.sldSpawnTime.IsRankedSetting = CType(False, Object)
        Me.sldSpawnTime.LargeChange = 5
        Me.sldSpawnTime.Location = New System.Drawing.Point(8, 24)
        Me.sldSpawnTime.Max = 60
        Me.sldSpawnTime.Min = 0
        Me.sldSpawnTime.Name = "sldSpawnTime"
        Me.sldSpawnTime.SettingText = "Spawn Time (Seconds):"
        Me.sldSpawnTime.Size = New System.Drawing.Size(300, 48)
        Me.sldSpawnTime.SmallChange = 1
        Me.sldSpawnTime.sValue = "15"
        Me.sldSpawnTime.TabIndex = 0
        Me.sldSpawnTime.Tag = "Spawn Time (Seconds):"
        Me.ToolTip.SetToolTip(Me.sldSpawnTime, "This is the amount of time that players will wait to spawn after being killed.")
        Me.sldSpawnTime.ToolTipOnToolTip2 = Nothing
        Me.sldSpawnTime.Value = 15
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.AutoScroll = True
        Me.UltraTabPageControl2.Controls.Add(Me.chkMinesFF)
        Me.UltraTabPageControl2.Controls.Add(Me.sldVehicleSplashFF)
        Me.UltraTabPageControl2.Controls.Add(Me.sldSoldierSplashFF)
        Me.UltraTabPageControl2.Controls.Add(Me.sldVehicleFF)
        Me.UltraTabPageControl2.Controls.Add(Me.sldSoldierFF)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(660, 394)
        '
        'chkMinesFF
        '
        Me.chkMinesFF.BackColor = System.Drawing.Color.Transparent
        Me.chkMinesFF.Location = New System.Drawing.Point(8, 136)
        Me.chkMinesFF.Name = "chkMinesFF"
        Me.chkMinesFF.Size = New System.Drawing.Size(264, 24)
        Me.chkMinesFF.TabIndex = 4
        Me.chkMinesFF.Text = "Allow Friendly Mines to Damage Teammates"
        UltraToolTipInfo8.ToolTipText = "Enabling this option will make mines kill friendly teammates. If this option is D" & _
            "isabled, mines will NOT blow up when a friendly drives over them."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkMinesFF, UltraToolTipInfo8)
        '
        'sldVehicleSplashFF
        '
        Me.sldVehicleSplashFF.IsLocked = False
        Me.sldVehicleSplashFF.IsRankedSetting = CType(False, Object)
        Me.sldVehicleSplashFF.LargeChange = 5
        Me.sldVehicleSplashFF.Location = New System.Drawing.Point(316, 80)
        Me.sldVehicleSplashFF.Max = 200
        Me.sldVehicleSplashFF.Min = 0
        Me.sldVehicleSplashFF.Name = "sldVehicleSplashFF"
        Me.sldVehicleSplashFF.SettingText = "Vehicle Friendly Fire SPLASH Damage %"
        Me.sldVehicleSplashFF.Size = New System.Drawing.Size(300, 48)
        Me.sldVehicleSplashFF.SmallChange = 1
        Me.sldVehicleSplashFF.sValue = "2"
        Me.sldVehicleSplashFF.TabIndex = 3
        Me.sldVehicleSplashFF.Tag = "Vehicle Friendly Fire SPLASH Damage %"
        Me.ToolTip.SetToolTip(Me.sldVehicleSplashFF, "This is the percentage of splash damage that vehicles will receive from other play" & _
                "ers on the same team.")
        Me.sldVehicleSplashFF.ToolTipOnToolTip2 = Nothing
        Me.sldVehicleSplashFF.Value = 2
        '
        'sldSoldierSplashFF
        '
        Me.sldSoldierSplashFF.IsLocked = False
        Me.sldSoldierSplashFF.IsRankedSetting = CType(False, Object)
        Me.sldSoldierSplashFF.LargeChange = 5
        Me.sldSoldierSplashFF.Location = New System.Drawing.Point(316, 24)
        Me.sldSoldierSplashFF.Max = 200
        Me.sldSoldierSplashFF.Min = 0
        Me.sldSoldierSplashFF.Name = "sldSoldierSplashFF"
        Me.sldSoldierSplashFF.SettingText = "Soldier Friendly Fire SPLASH Damage %"
        Me.sldSoldierSplashFF.Size = New System.Drawing.Size(300, 48)
        Me.sldSoldierSplashFF.SmallChange = 1
        Me.sldSoldierSplashFF.sValue = "2"
        Me.sldSoldierSplashFF.TabIndex = 1
        Me.sldSoldierSplashFF.Tag = "Soldier Friendly Fire SPLASH Damage %"
        Me.ToolTip.SetToolTip(Me.sldSoldierSplashFF, "This is the percentage of splash damage that soldiers will receive from other pla" & _
                "yers on the same team.")
        Me.sldSoldierSplashFF.ToolTipOnToolTip2 = Nothing
        Me.sldSoldierSplashFF.Value = 2
        '
        'sldVehicleFF
        '
        Me.sldVehicleFF.IsLocked = False
        Me.sldVehicleFF.IsRankedSetting = CType(False, Object)
        Me.sldVehicleFF.LargeChange = 5
        Me.sldVehicleFF.Location = New System.Drawing.Point(8, 80)
        Me.sldVehicleFF.Max = 200
        Me.sldVehicleFF.Min = 0
        Me.sldVehicleFF.Name = "sldVehicleFF"
        Me.sldVehicleFF.SettingText = "Vehicle Friendly Fire %"
        Me.sldVehicleFF.Size = New System.Drawing.Size(300, 48)
        Me.sldVehicleFF.SmallChange = 1
        Me.sldVehicleFF.sValue = "2"
        Me.sldVehicleFF.TabIndex = 2
        Me.sldVehicleFF.Tag = "Vehicle Friendly Fire %"
        Me.ToolTip.SetToolTip(Me.sldVehicleFF, "This is the percentage of direct damage that vehicles will receive from other pla" & _
                "yers on the same team.")
        Me.sldVehicleFF.ToolTipOnToolTip2 = Nothing
        Me.sldVehicleFF.Value = 2
        '
        'sldSoldierFF
        '
        Me.sldSoldierFF.IsLocked = False
        Me.sldSoldierFF.IsRankedSetting = CType(False, Object)
        Me.sldSoldierFF.LargeChange = 5
        Me.sldSoldierFF.Location = New System.Drawing.Point(8, 24)
        Me.sldSoldierFF.Max = 200
        Me.sldSoldierFF.Min = 0
        Me.sldSoldierFF.Name = "sldSoldierFF"
        Me.sldSoldierFF.SettingText = "Soldier Friendly Fire %"
        Me.sldSoldierFF.Size = New System.Drawing.Size(300, 48)
        Me.sldSoldierFF.SmallChange = 1
        Me.sldSoldierFF.sValue = "7"
        Me.sldSoldierFF.TabIndex = 0
        Me.sldSoldierFF.Tag = "Soldier Friendly Fire %"
        Me.ToolTip.SetToolTip(Me.sldSoldierFF, "This is the percentage of direct damage that soldiers will receive from other pla" & _
                "yers on the same team.")
        Me.sldSoldierFF.ToolTipOnToolTip2 = Nothing
        Me.sldSoldierFF.Value = 7
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.AutoScroll = True
        Me.UltraTabPageControl6.Controls.Add(Me.sldCoopBotDifficulty)
        Me.UltraTabPageControl6.Controls.Add(Me.sldCoopBotRatio)
        Me.UltraTabPageControl6.Controls.Add(Me.sldCoopBotCount)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(660, 394)
        '
        'sldCoopBotDifficulty
        '
        Me.sldCoopBotDifficulty.IsLocked = False
        Me.sldCoopBotDifficulty.IsRankedSetting = CType(False, Object)
        Me.sldCoopBotDifficulty.LargeChange = 5
        Me.sldCoopBotDifficulty.Location = New System.Drawing.Point(8, 136)
        Me.sldCoopBotDifficulty.Max = 120
        Me.sldCoopBotDifficulty.Min = 10
        Me.sldCoopBotDifficulty.Name = "sldCoopBotDifficulty"
        Me.sldCoopBotDifficulty.SettingText = "COOP Bot Difficulty:"
        Me.sldCoopBotDifficulty.Size = New System.Drawing.Size(300, 48)
        Me.sldCoopBotDifficulty.SmallChange = 1
        Me.sldCoopBotDifficulty.sValue = "30"
        Me.sldCoopBotDifficulty.TabIndex = 2
        Me.sldCoopBotDifficulty.Tag = "COOP Bot Difficulty:"
        Me.ToolTip.SetToolTip(Me.sldCoopBotDifficulty, "This setting determines the skill level of the bots. 10 is easiest, 100 is the mos" & _
                "t difficult.")
        Me.sldCoopBotDifficulty.ToolTipOnToolTip2 = Nothing
        Me.sldCoopBotDifficulty.Value = 30
        '
        'sldCoopBotRatio
        '
        Me.sldCoopBotRatio.IsLocked = False
        Me.sldCoopBotRatio.IsRankedSetting = CType(False, Object)
        Me.sldCoopBotRatio.LargeChange = 5
        Me.sldCoopBotRatio.Location = New System.Drawing.Point(8, 80)
        Me.sldCoopBotRatio.Max = 100
        Me.sldCoopBotRatio.Min = 1
        Me.sldCoopBotRatio.Name = "sldCoopBotRatio"
        Me.sldCoopBotRatio.SettingText = "COOP Bot Ratio:"
        Me.sldCoopBotRatio.Size = New System.Drawing.Size(300, 48)
        Me.sldCoopBotRatio.SmallChange = 1
        Me.sldCoopBotRatio.sValue = "12"
        Me.sldCoopBotRatio.TabIndex = 1
        Me.sldCoopBotRatio.Tag = "COOP Bot Ratio:"
        Me.sldCoopBotRatio.ToolTipOnToolTip2 = Nothing
        UltraToolTipInfo9.ToolTipText = resources.GetString("UltraToolTipInfo9.ToolTipText")
        Me.UltraToolTipManager.SetUltraToolTip(Me.sldCoopBotRatio, UltraToolTipInfo9)
        Me.sldCoopBotRatio.Value = 12
        '
        'sldCoopBotCount
        '
        Me.sldCoopBotCount.IsLocked = False
        Me.sldCoopBotCount.IsRankedSetting = CType(False, Object)
        Me.sldCoopBotCount.LargeChange = 5
        Me.sldCoopBotCount.Location = New System.Drawing.Point(8, 24)
        Me.sldCoopBotCount.Max = 32
        Me.sldCoopBotCount.Min = 1
        Me.sldCoopBotCount.Name = "sldCoopBotCount"
        Me.sldCoopBotCount.SettingText = "COOP Bot Count:"
        Me.sldCoopBotCount.Size = New System.Drawing.Size(300, 48)
        Me.sldCoopBotCount.SmallChange = 1
        Me.sldCoopBotCount.sValue = "15"
        Me.sldCoopBotCount.TabIndex = 0
        Me.sldCoopBotCount.Tag = "COOP Bot Count:"
        Me.ToolTip.SetToolTip(Me.sldCoopBotCount, "This setting allows you to determine the total number of bots that will spawn in " & _
                "game. (COOP Mode Only)")
        Me.sldCoopBotCount.ToolTipOnToolTip2 = Nothing
        Me.sldCoopBotCount.Value = 15
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.AutoScroll = True
        Me.UltraTabPageControl3.AutoScrollMargin = New System.Drawing.Size(0, 5)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBoxMisc)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBoxVotingSettings)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBoxCameraSettings)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(660, 394)
        '
        'UltraGroupBoxMisc
        '
        Me.UltraGroupBoxMisc.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBoxMisc.Controls.Add(Me.chkUseGlobalUnlocks)
        Me.UltraGroupBoxMisc.Controls.Add(Me.chkUseGlobalRankings)
        Me.UltraGroupBoxMisc.Controls.Add(Me.chkAutoBalanceTeams)
        Me.UltraGroupBoxMisc.Controls.Add(Me.chkHitIndicator)
        Me.UltraGroupBoxMisc.Location = New System.Drawing.Point(8, 164)
        Me.UltraGroupBoxMisc.Name = "UltraGroupBoxMisc"
        Me.UltraGroupBoxMisc.Size = New System.Drawing.Size(252, 164)
        Me.UltraGroupBoxMisc.SupportThemes = False
        Me.UltraGroupBoxMisc.TabIndex = 2
        Me.UltraGroupBoxMisc.Text = "Miscellaneous Settings"
        '
        'chkUseGlobalUnlocks
        '
        Me.chkUseGlobalUnlocks.BackColor = System.Drawing.Color.Transparent
        Me.chkUseGlobalUnlocks.Location = New System.Drawing.Point(10, 104)
        Me.chkUseGlobalUnlocks.Name = "chkUseGlobalUnlocks"
        Me.chkUseGlobalUnlocks.Size = New System.Drawing.Size(240, 24)
        Me.chkUseGlobalUnlocks.TabIndex = 3
        Me.chkUseGlobalUnlocks.Text = "Allow Players to Use Their Earned Unlocks"
        UltraToolTipInfo10.ToolTipText = "Enabling this will allow players to use their Unlocked Weapons on your server."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkUseGlobalUnlocks, UltraToolTipInfo10)
        '
        'chkUseGlobalRankings
        '
        Me.chkUseGlobalRankings.BackColor = System.Drawing.Color.Transparent
        Me.chkUseGlobalRankings.Location = New System.Drawing.Point(10, 76)
        Me.chkUseGlobalRankings.Name = "chkUseGlobalRankings"
        Me.chkUseGlobalRankings.Size = New System.Drawing.Size(218, 24)
        Me.chkUseGlobalRankings.TabIndex = 2
        Me.chkUseGlobalRankings.Text = "Use & Show Global Player Rankings"
        UltraToolTipInfo11.ToolTipText = "Enabling this will show Player Rankings In game and in the BF2CC Client. Disablin" & _
            "g this will show everyone as a Private in the BF2CC client."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkUseGlobalRankings, UltraToolTipInfo11)
        '
        'chkAutoBalanceTeams
        '
        Me.chkAutoBalanceTeams.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoBalanceTeams.Location = New System.Drawing.Point(10, 20)
        Me.chkAutoBalanceTeams.Name = "chkAutoBalanceTeams"
        Me.chkAutoBalanceTeams.Size = New System.Drawing.Size(218, 24)
        Me.chkAutoBalanceTeams.TabIndex = 0
        Me.chkAutoBalanceTeams.Text = "Auto-Balance Teams"
        UltraToolTipInfo12.ToolTipText = "Enabling this will automatically move players to the team with less players when " & _
            "they die, and will prevent players from switching teams if it would cause them t" & _
            "o be too unbalanced."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkAutoBalanceTeams, UltraToolTipInfo12)
        '
        'chkHitIndicator
        '
        Me.chkHitIndicator.BackColor = System.Drawing.Color.Transparent
        Me.chkHitIndicator.Location = New System.Drawing.Point(10, 48)
        Me.chkHitIndicator.Name = "chkHitIndicator"
        Me.chkHitIndicator.Size = New System.Drawing.Size(218, 24)
        Me.chkHitIndicator.TabIndex = 1
        Me.chkHitIndicator.Text = "Hit Indicator"
        UltraToolTipInfo13.ToolTipText = "This setting toggles whether or not players receive crosshair feedback indicating" & _
            " they have hit a target."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkHitIndicator, UltraToolTipInfo13)
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.Controls.Add(Me.chkTeamVotingOnly)
        Me.UltraGroupBox1.Controls.Add(Me.sldMinimumPlayersForVoting)
        Me.UltraGroupBox1.Controls.Add(Me.sldVotingTime)
        Me.UltraGroupBox1.Controls.Add(Me.chkEnableVoting)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(272, 164)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(360, 164)
        Me.UltraGroupBox1.SupportThemes = False
        Me.UltraGroupBox1.TabIndex = 3
        Me.UltraGroupBox1.Text = "Voting Settings:"
        '
        'chkTeamVotingOnly
        '
        Me.chkTeamVotingOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkTeamVotingOnly.Location = New System.Drawing.Point(176, 20)
        Me.chkTeamVotingOnly.Name = "chkTeamVotingOnly"
        Me.chkTeamVotingOnly.Size = New System.Drawing.Size(176, 24)
        Me.chkTeamVotingOnly.TabIndex = 1
        Me.chkTeamVotingOnly.Text = "Enable Team Voting Only"
        UltraToolTipInfo14.ToolTipText = "Enabling this option will prevent players from vote kicking a player on the oppos" & _
            "ing team."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkTeamVotingOnly, UltraToolTipInfo14)
        '
        'sldMinimumPlayersForVoting
        '
        Me.sldMinimumPlayersForVoting.BackColor = System.Drawing.SystemColors.Control
        Me.sldMinimumPlayersForVoting.IsLocked = False
        Me.sldMinimumPlayersForVoting.IsRankedSetting = CType(False, Object)
        Me.sldMinimumPlayersForVoting.LargeChange = 5
        Me.sldMinimumPlayersForVoting.Location = New System.Drawing.Point(16, 104)
        Me.sldMinimumPlayersForVoting.Max = 64
        Me.sldMinimumPlayersForVoting.Min = 2
        Me.sldMinimumPlayersForVoting.Name = "sldMinimumPlayersForVoting"
        Me.sldMinimumPlayersForVoting.SettingText = "Minimum Players for Voting:"
        Me.sldMinimumPlayersForVoting.Size = New System.Drawing.Size(300, 48)
        Me.sldMinimumPlayersForVoting.SmallChange = 1
        Me.sldMinimumPlayersForVoting.sValue = "2"
        Me.sldMinimumPlayersForVoting.TabIndex = 3
        Me.sldMinimumPlayersForVoting.Tag = "Minimum Players for Voting:"
        Me.ToolTip.SetToolTip(Me.sldMinimumPlayersForVoting, "This is the minimum number of votes needed for a poll to be successful.")
        Me.sldMinimumPlayersForVoting.ToolTipOnToolTip2 = Nothing
        Me.sldMinimumPlayersForVoting.Value = 2
        '
        'sldVotingTime
        '
        Me.sldVotingTime.BackColor = System.Drawing.SystemColors.Control
        Me.sldVotingTime.IsLocked = False
        Me.sldVotingTime.IsRankedSetting = CType(False, Object)
        Me.sldVotingTime.LargeChange = 5
        Me.sldVotingTime.Location = New System.Drawing.Point(16, 48)
        Me.sldVotingTime.Max = 120
        Me.sldVotingTime.Min = 0
        Me.sldVotingTime.Name = "sldVotingTime"
        Me.sldVotingTime.SettingText = "Voting Time (Seconds):"
        Me.sldVotingTime.Size = New System.Drawing.Size(300, 48)
        Me.sldVotingTime.SmallChange = 1
        Me.sldVotingTime.sValue = "2"
        Me.sldVotingTime.TabIndex = 2
        Me.sldVotingTime.Tag = "Voting Time (Seconds):"
        Me.ToolTip.SetToolTip(Me.sldVotingTime, "This is the amount of time that a poll such as a kick vote or map vote stays open" & _
                ".")
        Me.sldVotingTime.ToolTipOnToolTip2 = Nothing
        Me.sldVotingTime.Value = 2
        '
        'chkEnableVoting
        '
        Me.chkEnableVoting.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableVoting.Location = New System.Drawing.Point(16, 20)
        Me.chkEnableVoting.Name = "chkEnableVoting"
        Me.chkEnableVoting.Size = New System.Drawing.Size(100, 24)
        Me.chkEnableVoting.TabIndex = 0
        Me.chkEnableVoting.Text = "Enable Voting"
        UltraToolTipInfo15.ToolTipText = "Enable the Voting System"
        UltraToolTipInfo15.ToolTipTitle = "Enable Voting"
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkEnableVoting, UltraToolTipInfo15)
        '
        'UltraGroupBoxVotingSettings
        '
        Me.UltraGroupBoxVotingSettings.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBoxVotingSettings.Controls.Add(Me.sldTKPunishesToKick)
        Me.UltraGroupBoxVotingSettings.Controls.Add(Me.chkTKPunishByDefault)
        Me.UltraGroupBoxVotingSettings.Controls.Add(Me.chkTKPunishEnabled)
        Me.UltraGroupBoxVotingSettings.Controls.Add(Me.cboTKPunish)
        Me.UltraGroupBoxVotingSettings.Location = New System.Drawing.Point(272, 12)
        Me.UltraGroupBoxVotingSettings.Name = "UltraGroupBoxVotingSettings"
        Me.UltraGroupBoxVotingSettings.Size = New System.Drawing.Size(360, 144)
        Me.UltraGroupBoxVotingSettings.SupportThemes = False
        Me.UltraGroupBoxVotingSettings.TabIndex = 1
        Me.UltraGroupBoxVotingSettings.Text = "TK Settings"
        '
        'sldTKPunishesToKick
        '
        Me.sldTKPunishesToKick.BackColor = System.Drawing.SystemColors.Control
        Me.sldTKPunishesToKick.IsLocked = False
        Me.sldTKPunishesToKick.IsRankedSetting = CType(False, Object)
        Me.sldTKPunishesToKick.LargeChange = 5
        Me.sldTKPunishesToKick.Location = New System.Drawing.Point(16, 80)
        Me.sldTKPunishesToKick.Max = 50
        Me.sldTKPunishesToKick.Min = 0
        Me.sldTKPunishesToKick.Name = "sldTKPunishesToKick"
        Me.sldTKPunishesToKick.SettingText = "# of Tk's before Kick"
        Me.sldTKPunishesToKick.Size = New System.Drawing.Size(300, 48)
        Me.sldTKPunishesToKick.SmallChange = 1
        Me.sldTKPunishesToKick.sValue = "2"
        Me.sldTKPunishesToKick.TabIndex = 3
        Me.sldTKPunishesToKick.Tag = "# of Tk's before Kick"
        Me.ToolTip.SetToolTip(Me.sldTKPunishesToKick, "When punishing is enabled, this sets the number of punished teamkills required to" & _
                " be kicked from the server.")
        Me.sldTKPunishesToKick.ToolTipOnToolTip2 = Nothing
        Me.sldTKPunishesToKick.Value = 2
        '
        'chkTKPunishByDefault
        '
        Me.chkTKPunishByDefault.BackColor = System.Drawing.Color.Transparent
        Me.chkTKPunishByDefault.Location = New System.Drawing.Point(16, 52)
        Me.chkTKPunishByDefault.Name = "chkTKPunishByDefault"
        Me.chkTKPunishByDefault.Size = New System.Drawing.Size(232, 24)
        Me.chkTKPunishByDefault.TabIndex = 2
        Me.chkTKPunishByDefault.Text = "TK Punish by Default"
        UltraToolTipInfo16.ToolTipText = "This sets whether or not a player is automatically punished for a teamkill."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkTKPunishByDefault, UltraToolTipInfo16)
        '
        'chkTKPunishEnabled
        '
        Me.chkTKPunishEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkTKPunishEnabled.Location = New System.Drawing.Point(16, 24)
        Me.chkTKPunishEnabled.Name = "chkTKPunishEnabled"
        Me.chkTKPunishEnabled.Size = New System.Drawing.Size(120, 24)
        Me.chkTKPunishEnabled.TabIndex = 0
        Me.chkTKPunishEnabled.Text = "TK Punish Enabled"
        UltraToolTipInfo17.ToolTipText = "Enable the system through which players can punish teamkillers in an attempt to k" & _
            "ick them from the server."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkTKPunishEnabled, UltraToolTipInfo17)
        '
        'cboTKPunish
        '
        Me.cboTKPunish.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboTKPunish.DisplayLayout.Appearance = Appearance14
        Me.cboTKPunish.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboTKPunish.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance15.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.BorderColor = System.Drawing.SystemColors.Window
        Me.cboTKPunish.DisplayLayout.GroupByBox.Appearance = Appearance15
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboTKPunish.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance16
        Me.cboTKPunish.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance17.BackColor2 = System.Drawing.SystemColors.Control
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboTKPunish.DisplayLayout.GroupByBox.PromptAppearance = Appearance17
        Me.cboTKPunish.DisplayLayout.MaxColScrollRegions = 1
        Me.cboTKPunish.DisplayLayout.MaxRowScrollRegions = 1
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Appearance18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboTKPunish.DisplayLayout.Override.ActiveCellAppearance = Appearance18
        Appearance19.BackColor = System.Drawing.SystemColors.Highlight
        Appearance19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboTKPunish.DisplayLayout.Override.ActiveRowAppearance = Appearance19
        Me.cboTKPunish.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboTKPunish.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance2.BackColor = System.Drawing.SystemColors.Window
        Me.cboTKPunish.DisplayLayout.Override.CardAreaAppearance = Appearance2
        Appearance4.BorderColor = System.Drawing.Color.Silver
        Appearance4.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboTKPunish.DisplayLayout.Override.CellAppearance = Appearance4
        Me.cboTKPunish.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.cboTKPunish.DisplayLayout.Override.CellPadding = 0
        Appearance6.BackColor = System.Drawing.SystemColors.Control
        Appearance6.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.BorderColor = System.Drawing.SystemColors.Window
        Me.cboTKPunish.DisplayLayout.Override.GroupByRowAppearance = Appearance6
        Appearance8.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboTKPunish.DisplayLayout.Override.HeaderAppearance = Appearance8
        Me.cboTKPunish.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.cboTKPunish.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Me.cboTKPunish.DisplayLayout.Override.RowAppearance = Appearance10
        Me.cboTKPunish.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboTKPunish.DisplayLayout.Override.TemplateAddRowAppearance = Appearance12
        Me.cboTKPunish.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboTKPunish.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboTKPunish.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboTKPunish.DisplayMember = ""
        Me.cboTKPunish.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboTKPunish.Location = New System.Drawing.Point(140, 24)
        Me.cboTKPunish.Name = "cboTKPunish"
        Me.cboTKPunish.Size = New System.Drawing.Size(208, 21)
        Me.cboTKPunish.TabIndex = 1
        Me.cboTKPunish.ValueMember = ""
        '
        'UltraGroupBoxCameraSettings
        '
        Me.UltraGroupBoxCameraSettings.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.chkAllowNoseCamera)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.chkAllowExternalViews)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.chkAllowFreeCamera)
        Me.UltraGroupBoxCameraSettings.Location = New System.Drawing.Point(8, 12)
        Me.UltraGroupBoxCameraSettings.Name = "UltraGroupBoxCameraSettings"
        Me.UltraGroupBoxCameraSettings.Size = New System.Drawing.Size(252, 144)
        Me.UltraGroupBoxCameraSettings.SupportThemes = False
        Me.UltraGroupBoxCameraSettings.TabIndex = 0
        Me.UltraGroupBoxCameraSettings.Text = "Camera Settings"
        '
        'chkAllowNoseCamera
        '
        Me.chkAllowNoseCamera.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowNoseCamera.Location = New System.Drawing.Point(10, 74)
        Me.chkAllowNoseCamera.Name = "chkAllowNoseCamera"
        Me.chkAllowNoseCamera.Size = New System.Drawing.Size(232, 24)
        Me.chkAllowNoseCamera.TabIndex = 2
        Me.chkAllowNoseCamera.Text = "Allow Nose Camera"
        UltraToolTipInfo18.ToolTipText = "Use this to enable or disable the use of nose-cam in certain vehicles (planes/hel" & _
            "icopters)."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkAllowNoseCamera, UltraToolTipInfo18)
        '
        'chkAllowExternalViews
        '
        Me.chkAllowExternalViews.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowExternalViews.Location = New System.Drawing.Point(10, 46)
        Me.chkAllowExternalViews.Name = "chkAllowExternalViews"
        Me.chkAllowExternalViews.Size = New System.Drawing.Size(232, 24)
        Me.chkAllowExternalViews.TabIndex = 1
        Me.chkAllowExternalViews.Text = "Allow External Views"
        UltraToolTipInfo19.ToolTipText = "Use this to enable or disable the use of 3rd person cameras in vehicles."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkAllowExternalViews, UltraToolTipInfo19)
        '
        'chkAllowFreeCamera
        '
        Me.chkAllowFreeCamera.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowFreeCamera.Location = New System.Drawing.Point(10, 18)
        Me.chkAllowFreeCamera.Name = "chkAllowFreeCamera"
        Me.chkAllowFreeCamera.Size = New System.Drawing.Size(232, 24)
        Me.chkAllowFreeCamera.TabIndex = 0
        Me.chkAllowFreeCamera.Text = "Allow Free Camera"
        UltraToolTipInfo20.ToolTipText = "Allow players to use a free-roaming camera while waiting to spawn. Players can ac" & _
            "tivate this camera using the JUMP key."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkAllowFreeCamera, UltraToolTipInfo20)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.AutoScroll = True
        Me.UltraTabPageControl4.AutoScrollMargin = New System.Drawing.Size(0, 5)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(660, 394)
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox3.Controls.Add(Me.txtCommunityLogoURL)
        Me.UltraGroupBox3.Controls.Add(Me.txtSponsorLogoURL)
        Me.UltraGroupBox3.Controls.Add(Me.txtSponsorText)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(8, 220)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(616, 116)
        Me.UltraGroupBox3.SupportThemes = False
        Me.UltraGroupBox3.TabIndex = 1
        Me.UltraGroupBox3.Text = "Sponsor Settings:"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Location = New System.Drawing.Point(12, 87)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(111, 18)
        Me.UltraLabel6.TabIndex = 13
        Me.UltraLabel6.Text = "Sponsor Text:"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(12, 59)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(118, 18)
        Me.UltraLabel5.TabIndex = 12
        Me.UltraLabel5.Text = "Community Logo URL:"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 31)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(111, 18)
        Me.UltraLabel4.TabIndex = 11
        Me.UltraLabel4.Text = "Sponsor Logo URL:"
        '
        'txtCommunityLogoURL
        '
        Me.txtCommunityLogoURL.AllowNegativeNumbers = CType(False, Object)
        Me.txtCommunityLogoURL.AutoSize = True
        Me.txtCommunityLogoURL.Location = New System.Drawing.Point(136, 56)
        Me.txtCommunityLogoURL.Name = "txtCommunityLogoURL"
        Me.txtCommunityLogoURL.NumericInputOnly = CType(False, Object)
        Me.txtCommunityLogoURL.Size = New System.Drawing.Size(468, 21)
        Me.txtCommunityLogoURL.TabIndex = 2
        UltraToolTipInfo21.ToolTipText = "Enter a URL to an image and it will be displayed in the loading screen when conn" & _
            "ecting to the server. The image must be in PNG or JPG format and should have a 4" & _
            ":1 aspect ratio for best results."
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtCommunityLogoURL, UltraToolTipInfo21)
        '
        'txtSponsorLogoURL
        '
        Me.txtSponsorLogoURL.AllowNegativeNumbers = CType(False, Object)
        Me.txtSponsorLogoURL.AutoSize = True
        Me.txtSponsorLogoURL.Location = New System.Drawing.Point(136, 28)
        Me.txtSponsorLogoURL.Name = "txtSponsorLogoURL"
        Me.txtSponsorLogoURL.NumericInputOnly = CType(False, Object)
        Me.txtSponsorLogoURL.Size = New System.Drawing.Size(468, 21)
        Me.txtSponsorLogoURL.TabIndex = 0
        UltraToolTipInfo22.ToolTipText = "Enter a URL to an image and it will be displayed in the server browser when the " & _
            "server is highlighted. The image must be in PNG or JPG format and should have a " & _
            "4:1 aspect ratio for best results."
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtSponsorLogoURL, UltraToolTipInfo22)
        '
        'txtSponsorText
        '
        Me.txtSponsorText.AllowNegativeNumbers = CType(False, Object)
        Me.txtSponsorText.AutoSize = True
        Me.txtSponsorText.Location = New System.Drawing.Point(136, 84)
        Me.txtSponsorText.Name = "txtSponsorText"
        Me.txtSponsorText.NumericInputOnly = CType(False, Object)
        Me.txtSponsorText.Size = New System.Drawing.Size(468, 21)
        Me.txtSponsorText.TabIndex = 4
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBox2.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox2.Controls.Add(Me.sldDemoQuality)
        Me.UltraGroupBox2.Controls.Add(Me.txtAutoDemoHook)
        Me.UltraGroupBox2.Controls.Add(Me.txtDemoDownloadURL)
        Me.UltraGroupBox2.Controls.Add(Me.txtDemoIndexURL)
        Me.UltraGroupBox2.Controls.Add(Me.chkAutoRecordDemo)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(8, 12)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(616, 184)
        Me.UltraGroupBox2.SupportThemes = False
        Me.UltraGroupBox2.TabIndex = 0
        Me.UltraGroupBox2.Text = "Demo Settings:"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(12, 143)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(111, 18)
        Me.UltraLabel3.TabIndex = 10
        Me.UltraLabel3.Text = "Auto Demo Hook:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 115)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(124, 18)
        Me.UltraLabel2.TabIndex = 9
        Me.UltraLabel2.Text = "Demo Download URL:"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 87)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(111, 18)
        Me.UltraLabel1.TabIndex = 8
        Me.UltraLabel1.Text = "Demo Index URL:"
        '
        'sldDemoQuality
        '
        Me.sldDemoQuality.BackColor = System.Drawing.SystemColors.Control
        Me.sldDemoQuality.IsLocked = False
        Me.sldDemoQuality.IsRankedSetting = CType(False, Object)
        Me.sldDemoQuality.LargeChange = 5
        Me.sldDemoQuality.Location = New System.Drawing.Point(136, 28)
        Me.sldDemoQuality.Max = 10
        Me.sldDemoQuality.Min = 1
        Me.sldDemoQuality.Name = "sldDemoQuality"
        Me.sldDemoQuality.SettingText = "Demo Quality"
        Me.sldDemoQuality.Size = New System.Drawing.Size(300, 48)
        Me.sldDemoQuality.SmallChange = 1
        Me.sldDemoQuality.sValue = "7"
        Me.sldDemoQuality.TabIndex = 1
        Me.sldDemoQuality.Tag = "Demo Quality"
        Me.ToolTip.SetToolTip(Me.sldDemoQuality, "Keep this number low for better system performance or higher for more accurate de" & _
                "mo recording.")
        Me.sldDemoQuality.ToolTipOnToolTip2 = Nothing
        Me.sldDemoQuality.Value = 7
        '
        'txtAutoDemoHook
        '
        Me.txtAutoDemoHook.AllowNegativeNumbers = CType(False, Object)
        Me.txtAutoDemoHook.AutoSize = True
        Me.txtAutoDemoHook.Enabled = False
        Me.txtAutoDemoHook.Location = New System.Drawing.Point(136, 140)
        Me.txtAutoDemoHook.Name = "txtAutoDemoHook"
        Me.txtAutoDemoHook.NumericInputOnly = CType(False, Object)
        Me.txtAutoDemoHook.Size = New System.Drawing.Size(468, 21)
        Me.txtAutoDemoHook.TabIndex = 7
        UltraToolTipInfo23.ToolTipText = "This is the application or script that is called on to manage demo recordings at " & _
            "the end of rounds."
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtAutoDemoHook, UltraToolTipInfo23)
        '
        'txtDemoDownloadURL
        '
        Me.txtDemoDownloadURL.AllowNegativeNumbers = CType(False, Object)
        Me.txtDemoDownloadURL.AutoSize = True
        Me.txtDemoDownloadURL.Enabled = False
        Me.txtDemoDownloadURL.Location = New System.Drawing.Point(136, 112)
        Me.txtDemoDownloadURL.Name = "txtDemoDownloadURL"
        Me.txtDemoDownloadURL.NumericInputOnly = CType(False, Object)
        Me.txtDemoDownloadURL.Size = New System.Drawing.Size(468, 21)
        Me.txtDemoDownloadURL.TabIndex = 5
        UltraToolTipInfo24.ToolTipText = "If demo recording is enabled, this should be set to the publicly accessible URL " & _
            "where the demo files can be downloaded."
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtDemoDownloadURL, UltraToolTipInfo24)
        '
        'txtDemoIndexURL
        '
        Me.txtDemoIndexURL.AllowNegativeNumbers = CType(False, Object)
        Me.txtDemoIndexURL.AutoSize = True
        Me.txtDemoIndexURL.Enabled = False
        Me.txtDemoIndexURL.Location = New System.Drawing.Point(136, 84)
        Me.txtDemoIndexURL.Name = "txtDemoIndexURL"
        Me.txtDemoIndexURL.NumericInputOnly = CType(False, Object)
        Me.txtDemoIndexURL.Size = New System.Drawing.Size(468, 21)
        Me.txtDemoIndexURL.TabIndex = 3
        '
        'chkAutoRecordDemo
        '
        Me.chkAutoRecordDemo.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoRecordDemo.Location = New System.Drawing.Point(12, 24)
        Me.chkAutoRecordDemo.Name = "chkAutoRecordDemo"
        Me.chkAutoRecordDemo.Size = New System.Drawing.Size(232, 24)
        Me.chkAutoRecordDemo.TabIndex = 0
        Me.chkAutoRecordDemo.Text = "Auto Record Demo"
        UltraToolTipInfo25.ToolTipText = "Enable or disable automatic demo recording. THIS WILL AFFECT YOUR SERVER'S PERFO" & _
            "RMANCE"
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkAutoRecordDemo, UltraToolTipInfo25)
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.AutoScroll = True
        Me.UltraTabPageControl7.Controls.Add(Me.Label4)
        Me.UltraTabPageControl7.Controls.Add(Me.lblUnlockLevel)
        Me.UltraTabPageControl7.Controls.Add(Me.sldUnlockLevelMax)
        Me.UltraTabPageControl7.Controls.Add(Me.chkUnlockMin)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(0, 24)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(660, 394)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 14)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Unlock Behavior:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUnlockLevel
        '
        Me.lblUnlockLevel.BackColor = System.Drawing.Color.Transparent
        Me.lblUnlockLevel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnlockLevel.Location = New System.Drawing.Point(5, 154)
        Me.lblUnlockLevel.Name = "lblUnlockLevel"
        Me.lblUnlockLevel.Size = New System.Drawing.Size(302, 54)
        Me.lblUnlockLevel.TabIndex = 24
        Me.lblUnlockLevel.Text = "Players are able to use all the unlocks that they have received from playing on r" & _
            "anked servers."
        '
        'sldUnlockLevelMax
        '
        Me.sldUnlockLevelMax.IsLocked = False
        Me.sldUnlockLevelMax.IsRankedSetting = CType(False, Object)
        Me.sldUnlockLevelMax.LargeChange = 1
        Me.sldUnlockLevelMax.Location = New System.Drawing.Point(8, 80)
        Me.sldUnlockLevelMax.Max = 5
        Me.sldUnlockLevelMax.Min = -1
        Me.sldUnlockLevelMax.Name = "sldUnlockLevelMax"
        Me.sldUnlockLevelMax.SettingText = "Max Unlock Level:"
        Me.sldUnlockLevelMax.Size = New System.Drawing.Size(300, 48)
        Me.sldUnlockLevelMax.SmallChange = 1
        Me.sldUnlockLevelMax.sValue = "0"
        Me.sldUnlockLevelMax.TabIndex = 23
        Me.sldUnlockLevelMax.Tag = "Max Unlock Level:"
        Me.ToolTip.SetToolTip(Me.sldUnlockLevelMax, resources.GetString("sldUnlockLevelMax.ToolTip"))
        Me.sldUnlockLevelMax.ToolTipOnToolTip2 = Nothing
        Me.sldUnlockLevelMax.Value = 0
        '
        'chkUnlockMin
        '
        Me.chkUnlockMin.BackColor = System.Drawing.Color.Transparent
        Me.chkUnlockMin.Location = New System.Drawing.Point(8, 39)
        Me.chkUnlockMin.Name = "chkUnlockMin"
        Me.chkUnlockMin.Size = New System.Drawing.Size(300, 24)
        Me.chkUnlockMin.TabIndex = 22
        Me.chkUnlockMin.Text = "Minimum Unlock Level: Gives ALL Players Tier 1 Unlocks (Overrides Max Unlock Level" & _
            ")"
        UltraToolTipInfo26.ToolTipText = "Enabling this option allows ALL players to use Tier 1 Unlocks regardless of wheth" & _
            "er or not they have earned them yet."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkUnlockMin, UltraToolTipInfo26)
        '
        'UltraToolbarsManager
        '
        Me.UltraToolbarsManager.DesignerFlags = 1
        Me.UltraToolbarsManager.DockWithinContainer = Me
        Me.UltraToolbarsManager.ShowFullMenusDelay = 500
        UltraToolbar4.DockedColumn = 0
        UltraToolbar4.DockedRow = 0
        UltraToolbar4.Text = "toolbar_Profile"
        SettingsProfile_Combo1.InstanceProps.Width = 321
        UltraToolbar4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {SettingsProfile_Combo1, AddProfile_Button, DeleteProfile_Button})
        UltraToolbar4.Visible = False
        Me.UltraToolbarsManager.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar4})
        SettingsProfile_Combo2.SharedProps.Caption = "Settings Profile"
        SettingsProfile_Combo2.ValueList = ValueList1
        Appearance20.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        AddProfile_Button1.SharedProps.AppearancesSmall.Appearance = Appearance20
        AddProfile_Button1.SharedProps.Caption = "Add new Settings Profile"
        Appearance21.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        DeleteProfile_Button1.SharedProps.AppearancesSmall.Appearance = Appearance21
        DeleteProfile_Button1.SharedProps.Caption = "Delete Current Settings Profile"
        SaveChanges_Button.SharedProps.Caption = "Save Changes"
        CancelChanges_Button.SharedProps.Caption = "Cancel Changes"
        Me.UltraToolbarsManager.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {SettingsProfile_Combo2, AddProfile_Button1, DeleteProfile_Button1, SaveChanges_Button, CancelChanges_Button})
        '
        '_frmServerSettings_Toolbars_Dock_Area_Top
        '
        Me._frmServerSettings_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmServerSettings_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmServerSettings_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmServerSettings_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmServerSettings_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmServerSettings_Toolbars_Dock_Area_Top.Name = "_frmServerSettings_Toolbars_Dock_Area_Top"
        Me._frmServerSettings_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(660, 0)
        Me._frmServerSettings_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_frmServerSettings_Toolbars_Dock_Area_Bottom
        '
        Me._frmServerSettings_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmServerSettings_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmServerSettings_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmServerSettings_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmServerSettings_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 418)
        Me._frmServerSettings_Toolbars_Dock_Area_Bottom.Name = "_frmServerSettings_Toolbars_Dock_Area_Bottom"
        Me._frmServerSettings_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(660, 0)
        Me._frmServerSettings_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_frmServerSettings_Toolbars_Dock_Area_Left
        '
        Me._frmServerSettings_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmServerSettings_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmServerSettings_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmServerSettings_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmServerSettings_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmServerSettings_Toolbars_Dock_Area_Left.Name = "_frmServerSettings_Toolbars_Dock_Area_Left"
        Me._frmServerSettings_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 418)
        Me._frmServerSettings_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_frmServerSettings_Toolbars_Dock_Area_Right
        '
        Me._frmServerSettings_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmServerSettings_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmServerSettings_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmServerSettings_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmServerSettings_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(660, 0)
        Me._frmServerSettings_Toolbars_Dock_Area_Right.Name = "_frmServerSettings_Toolbars_Dock_Area_Right"
        Me._frmServerSettings_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 418)
        Me._frmServerSettings_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraTabControl1
        '
        Appearance5.FontData.BoldAsString = "True"
        Me.UltraTabControl1.ActiveTabAppearance = Appearance5
        Appearance1.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraTabControl1.Appearance = Appearance1
        Me.UltraTabControl1.Controls.Add(Me.Tab1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl7)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.MaxTabWidth = 120
        Me.UltraTabControl1.MinTabWidth = 90
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.Tab1
        Me.UltraTabControl1.ShowButtonSeparators = True
        Me.UltraTabControl1.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabControl1.Size = New System.Drawing.Size(660, 418)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2003
        Me.UltraTabControl1.SupportThemes = False
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabPadding = New System.Drawing.Size(15, 2)
        UltraTab1.FixedWidth = 80
        UltraTab1.Key = "General"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "General"
        UltraTab2.FixedWidth = 80
        UltraTab2.Key = "Times"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "Times"
        UltraTab3.FixedWidth = 100
        UltraTab3.Key = "Friendly Fire"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Friendly Fire"
        UltraTab4.FixedWidth = 70
        UltraTab4.Key = "COOP"
        UltraTab4.TabPage = Me.UltraTabPageControl6
        UltraTab4.Text = "COOP"
        UltraTab5.FixedWidth = 80
        UltraTab5.Key = "Misc"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Misc."
        UltraTab6.Key = "DemoURL"
        UltraTab6.TabPage = Me.UltraTabPageControl4
        UltraTab6.Text = "Demo && URLs"
        UltraTab7.Key = "Unlocks"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "Unlocks"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'Tab1
        '
        Me.Tab1.Location = New System.Drawing.Point(-10000, -10000)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(660, 394)
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "")
        '
        'dsGameInfo
        '
        Me.dsGameInfo.DataSetName = "dsdGameInfo"
        Me.dsGameInfo.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsGameInfo.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.AutoPopDelay = 8000
        Me.UltraToolTipManager.InitialDelay = 400
        Me.UltraToolTipManager.ToolTipImage = Infragistics.Win.ToolTipImage.Warning
        Appearance13.FontData.BoldAsString = "True"
        Me.UltraToolTipManager.ToolTipTitleAppearance = Appearance13
        '
        'frmDaemonServerSettings2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 418)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me._frmServerSettings_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmServerSettings_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmServerSettings_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmServerSettings_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmDaemonServerSettings2"
        Me.Text = "Settings"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.txtCustomCommands, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWelcomeMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdminScript, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownRoundsPerLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServerName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.UltraGroupBoxMisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBoxMisc.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.UltraGroupBoxVotingSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBoxVotingSettings.ResumeLayout(False)
        CType(Me.cboTKPunish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBoxCameraSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBoxCameraSettings.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.txtCommunityLogoURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSponsorLogoURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSponsorText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.txtAutoDemoHook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDemoDownloadURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDemoIndexURL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.dsGameInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
