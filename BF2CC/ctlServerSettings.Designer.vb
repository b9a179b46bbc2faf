Partial Class ctlServerSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents Tab1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents sldNumPlayers2Start As ctlSlider
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtServerName As ccTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sldTicketRatio As ctlSlider
    Friend WithEvents sldScoreLimit As ctlSlider
    Friend WithEvents sldTimeLimit As ctlSlider
    Friend WithEvents dsServerData As dsdServerData
    Friend WithEvents UltraGroupBoxCameraSettings As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDeathCamera As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents chkAllowFreeCamera As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraGroupBoxVotingSettings As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBoxMisc As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UpDownRoundsPerLevel As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents txtWelcomeMessage As ccTextBox
    Friend WithEvents txtPassword As ccTextBox
    Friend WithEvents sldVehicleSplashFF As ctlSlider
    Friend WithEvents sldSoldierSplashFF As ctlSlider
    Friend WithEvents sldVehicleFF As ctlSlider
    Friend WithEvents sldSoldierFF As ctlSlider
    Friend WithEvents chkUseGlobalUnlocks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkUseGlobalRankings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAutoBalanceTeams As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkHitIndicator As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents sldVotingTime As ctlSlider
    Friend WithEvents chkEnableVoting As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTKPunishByDefault As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTKPunishEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllowNoseCamera As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAllowExternalViews As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents sldMinimumPlayersForVoting As ctlSlider
    Friend WithEvents sldTKPunishesToKick As ctlSlider
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtAutoDemoHook As ccTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDemoDownloadURL As ccTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDemoIndexURL As ccTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkAutoRecordDemo As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSponsorText As ccTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSponsorLogoURL As ccTextBox
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents sldEndOfRoundDelay As ctlSlider
    Friend WithEvents sldRestartMapDelay As ctlSlider
    Friend WithEvents sldEndDelay As ctlSlider
    Friend WithEvents sldStartDelay As ctlSlider
    Friend WithEvents sldManDownTime As ctlSlider
    Friend WithEvents sldSpawnTime As ctlSlider
    Friend WithEvents txtCommunityLogoURL As ccTextBox
    Friend WithEvents chkMinesFF As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents sldCoopBotDifficulty As ctlSlider
    Friend WithEvents sldCoopBotRatio As ctlSlider
    Friend WithEvents sldCoopBotCount As ctlSlider
    Friend WithEvents chkTeamVotingOnly As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Set the number of Rounds to complete before the map automatically changes to the next map in the Map List.", Infragistics.Win.ToolTipImage.[Default], "Rounds Per Level:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This text is displayed on the map load screen when connecting to the server.", Infragistics.Win.ToolTipImage.[Default], "Welcome Message:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This is the name of your BF2 Server and will appear in the server browser.", Infragistics.Win.ToolTipImage.[Default], "Server Name:", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this option will make mines kill friendly teammates. If this option is Disabled, mines will NOT blow up when a friendly drives over them.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this will allow players to use their Unlocked Weapons on your server.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this will show Player Rankings In game and in the BF2CC Client. Disabling this will show everyone as a Private in the BF2CC client.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enabling this will automatically move players to the team with less players when they die, and will prevent players from switching teams if it would cause them to be too unbalanced.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This setting toggles whether or not players receive crosshair feedback indicating they have hit a target.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enable the Voting System", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This sets whether or not a player is automatically punished for a teamkill.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enable the system through which players can punish teamkillers in an attempt to kick them from the server.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Use this to enable or disable the use of nose-cam in certain vehicles (planes/helicopters).", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Use this to enable or disable the use of 3rd person cameras in vehicles.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Allow players to use a free-roaming camera while waiting to spawn. Players can activate this camera using the JUMP key.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enter a URL to an image and it will be displayed in the loading screen when connecting to the server. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo16 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enter a URL to an image and it will be displayed in the server browser when the server is highlighted. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo17 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enter a URL to an image and it will be displayed in the server browser when the server is highlighted. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo18 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Enter a URL to an image and it will be displayed in the loading screen when connecting to the server. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This is the application or script that is called on to manage demo recordings at the end of rounds.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo20 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This is the application or script that is called on to manage demo recordings at the end of rounds.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo21 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If demo recording is enabled, this should be set to the publicly accessible URL where the demo files can be downloaded.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo22 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If demo recording is enabled, this should be set to the publicly accessible URL where the demo files can be downloaded.", Infragistics.Win.ToolTipImage.[Default], Nothing, Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab(True)
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UpDownRoundsPerLevel = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtWelcomeMessage = New ccTextBox
        Me.sldScoreLimit = New ctlSlider
        Me.sldTimeLimit = New ctlSlider
        Me.sldNumPlayers2Start = New ctlSlider
        Me.sldTicketRatio = New ctlSlider
        Me.txtPassword = New ccTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtServerName = New ccTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.sldRestartMapDelay = New ctlSlider
        Me.sldEndDelay = New ctlSlider
        Me.sldStartDelay = New ctlSlider
        Me.sldManDownTime = New ctlSlider
        Me.sldSpawnTime = New ctlSlider
        Me.sldEndOfRoundDelay = New ctlSlider
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkMinesFF = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.sldVehicleSplashFF = New ctlSlider
        Me.sldSoldierSplashFF = New ctlSlider
        Me.sldVehicleFF = New ctlSlider
        Me.sldSoldierFF = New ctlSlider
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.sldCoopBotDifficulty = New ctlSlider
        Me.sldCoopBotRatio = New ctlSlider
        Me.sldCoopBotCount = New ctlSlider
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBoxMisc = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkUseGlobalUnlocks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUseGlobalRankings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAutoBalanceTeams = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHitIndicator = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkTeamVotingOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.sldMinimumPlayersForVoting = New ctlSlider
        Me.sldVotingTime = New ctlSlider
        Me.chkEnableVoting = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraGroupBoxVotingSettings = New Infragistics.Win.Misc.UltraGroupBox
        Me.sldTKPunishesToKick = New ctlSlider
        Me.chkTKPunishByDefault = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkTKPunishEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraGroupBoxCameraSettings = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboDeathCamera = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.chkAllowNoseCamera = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAllowExternalViews = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkAllowFreeCamera = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtCommunityLogoURL = New ccTextBox
        Me.txtSponsorLogoURL = New ccTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSponsorText = New ccTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtAutoDemoHook = New ccTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDemoDownloadURL = New ccTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDemoIndexURL = New ccTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkAutoRecordDemo = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.Tab1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.dsServerData = New dsdServerData
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UpDownRoundsPerLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWelcomeMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.UltraGroupBoxCameraSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBoxCameraSettings.SuspendLayout()
        CType(Me.cboDeathCamera, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.dsServerData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.AutoScrollMargin = New System.Drawing.Size(0, 5)
        Me.UltraTabPageControl1.Controls.Add(Me.UpDownRoundsPerLevel)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Controls.Add(Me.Label3)
        Me.UltraTabPageControl1.Controls.Add(Me.txtWelcomeMessage)
        Me.UltraTabPageControl1.Controls.Add(Me.sldScoreLimit)
        Me.UltraTabPageControl1.Controls.Add(Me.sldTimeLimit)
        Me.UltraTabPageControl1.Controls.Add(Me.sldNumPlayers2Start)
        Me.UltraTabPageControl1.Controls.Add(Me.sldTicketRatio)
        Me.UltraTabPageControl1.Controls.Add(Me.txtPassword)
        Me.UltraTabPageControl1.Controls.Add(Me.Label1)
        Me.UltraTabPageControl1.Controls.Add(Me.txtServerName)
        Me.UltraTabPageControl1.Controls.Add(Me.Label22)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(628, 326)
        '
        'UpDownRoundsPerLevel
        '
        Me.UpDownRoundsPerLevel.Location = New System.Drawing.Point(136, 48)
        Me.UpDownRoundsPerLevel.MaxValue = 100
        Me.UpDownRoundsPerLevel.MinValue = 1
        Me.UpDownRoundsPerLevel.Name = "UpDownRoundsPerLevel"
        Me.UpDownRoundsPerLevel.PromptChar = " "c
        Me.UpDownRoundsPerLevel.Size = New System.Drawing.Size(172, 21)
        Me.UpDownRoundsPerLevel.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.UpDownRoundsPerLevel.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.Always
        Me.UpDownRoundsPerLevel.TabIndex = 4
        UltraToolTipInfo1.ToolTipText = "Set the number of Rounds to complete before the map automatically changes to the next map in the Map List."
        UltraToolTipInfo1.ToolTipTitle = "Rounds Per Level:"
        Me.UltraToolTipManager.SetUltraToolTip(Me.UpDownRoundsPerLevel, UltraToolTipInfo1)
        Me.UpDownRoundsPerLevel.Value = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Rounds Per Level:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(316, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Welcome Message:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWelcomeMessage
        '
        Me.txtWelcomeMessage.AcceptsReturn = True
        Me.txtWelcomeMessage.AllowNegativeNumbers = False
        Me.txtWelcomeMessage.Location = New System.Drawing.Point(316, 20)
        Me.txtWelcomeMessage.MaxLength = 300
        Me.txtWelcomeMessage.Multiline = True
        Me.txtWelcomeMessage.Name = "txtWelcomeMessage"
        Me.txtWelcomeMessage.NumericInputOnly = False
        Me.txtWelcomeMessage.Scrollbars = System.Windows.Forms.ScrollBars.Both
        Me.txtWelcomeMessage.Size = New System.Drawing.Size(300, 76)
        Me.txtWelcomeMessage.TabIndex = 5
        UltraToolTipInfo2.ToolTipText = "This text is displayed on the map load screen when connecting to the server."
        UltraToolTipInfo2.ToolTipTitle = "Welcome Message:"
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtWelcomeMessage, UltraToolTipInfo2)
        '
        'sldScoreLimit
        '
        Me.sldScoreLimit.IsLocked = False
        Me.sldScoreLimit.IsRankedSetting = False
        Me.sldScoreLimit.LargeChange = 5
        Me.sldScoreLimit.Location = New System.Drawing.Point(316, 160)
        Me.sldScoreLimit.Max = 1000
        Me.sldScoreLimit.Min = 0
        Me.sldScoreLimit.Name = "sldScoreLimit"
        Me.sldScoreLimit.SettingText = "Score Limit:"
        Me.sldScoreLimit.Size = New System.Drawing.Size(300, 48)
        Me.sldScoreLimit.SmallChange = 1
        Me.sldScoreLimit.sValue = "0"
        Me.sldScoreLimit.TabIndex = 9
        Me.sldScoreLimit.Tag = "Score Limit:"
        Me.ToolTip.SetToolTip(Me.sldScoreLimit, "Set this to 0 for Conquest games if you want the tickets to run out.")
        Me.sldScoreLimit.ToolTipOnToolTip2 = Nothing
        Me.sldScoreLimit.Value = 0
        '
        'sldTimeLimit
        '
        Me.sldTimeLimit.IsLocked = False
        Me.sldTimeLimit.IsRankedSetting = False
        Me.sldTimeLimit.LargeChange = 5
        Me.sldTimeLimit.Location = New System.Drawing.Point(316, 104)
        Me.sldTimeLimit.Max = 240
        Me.sldTimeLimit.Min = 0
        Me.sldTimeLimit.Name = "sldTimeLimit"
        Me.sldTimeLimit.SettingText = "Time Limit (Min):"
        Me.sldTimeLimit.Size = New System.Drawing.Size(300, 48)
        Me.sldTimeLimit.SmallChange = 1
        Me.sldTimeLimit.sValue = "60"
        Me.sldTimeLimit.TabIndex = 7
        Me.sldTimeLimit.Tag = "Time Limit (Min):"
        Me.ToolTip.SetToolTip(Me.sldTimeLimit, "After this amount of time is reached, the round will end.")
        Me.sldTimeLimit.ToolTipOnToolTip2 = Nothing
        Me.sldTimeLimit.Value = 60
        '
        'sldNumPlayers2Start
        '
        Me.sldNumPlayers2Start.IsLocked = False
        Me.sldNumPlayers2Start.IsRankedSetting = False
        Me.sldNumPlayers2Start.LargeChange = 5
        Me.sldNumPlayers2Start.Location = New System.Drawing.Point(8, 104)
        Me.sldNumPlayers2Start.Max = 11
        Me.sldNumPlayers2Start.Min = 0
        Me.sldNumPlayers2Start.Name = "sldNumPlayers2Start"
        Me.sldNumPlayers2Start.SettingText = "Players Needed to Start:"
        Me.sldNumPlayers2Start.Size = New System.Drawing.Size(300, 48)
        Me.sldNumPlayers2Start.SmallChange = 1
        Me.sldNumPlayers2Start.sValue = "10"
        Me.sldNumPlayers2Start.TabIndex = 6
        Me.sldNumPlayers2Start.Tag = "Players Needed to Start:"
        Me.ToolTip.SetToolTip(Me.sldNumPlayers2Start, "The minimum number of players needed for a round to begin. Until this number of players have joined, the server stays in ""pre-game"" state and neither team loses any tickets.")
        Me.sldNumPlayers2Start.ToolTipOnToolTip2 = Nothing
        Me.sldNumPlayers2Start.Value = 10
        '
        'sldTicketRatio
        '
        Me.sldTicketRatio.IsLocked = False
        Me.sldTicketRatio.IsRankedSetting = False
        Me.sldTicketRatio.LargeChange = 5
        Me.sldTicketRatio.Location = New System.Drawing.Point(8, 160)
        Me.sldTicketRatio.Max = 1000
        Me.sldTicketRatio.Min = 1
        Me.sldTicketRatio.Name = "sldTicketRatio"
        Me.sldTicketRatio.SettingText = "Ticket Ratio:"
        Me.sldTicketRatio.Size = New System.Drawing.Size(300, 48)
        Me.sldTicketRatio.SmallChange = 1
        Me.sldTicketRatio.sValue = "24"
        Me.sldTicketRatio.TabIndex = 8
        Me.sldTicketRatio.Tag = "Ticket Ratio:"
        Me.ToolTip.SetToolTip(Me.sldTicketRatio, "Sets the percentage of the normal number of tickets you wish to use.")
        Me.sldTicketRatio.ToolTipOnToolTip2 = Nothing
        Me.sldTicketRatio.Value = 24
        '
        'txtPassword
        '
        Me.txtPassword.AllowNegativeNumbers = False
        Me.txtPassword.Location = New System.Drawing.Point(80, 296)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.NumericInputOnly = False
        Me.txtPassword.Size = New System.Drawing.Size(228, 21)
        Me.txtPassword.TabIndex = 11
        Me.txtPassword.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 300)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Password:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Visible = False
        '
        'txtServerName
        '
        Me.txtServerName.AllowNegativeNumbers = False
        Me.txtServerName.Location = New System.Drawing.Point(80, 20)
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.NumericInputOnly = False
        Me.txtServerName.Size = New System.Drawing.Size(228, 21)
        Me.txtServerName.TabIndex = 1
        UltraToolTipInfo3.ToolTipText = "This is the name of your BF2 Server and will appear in the server browser."
        UltraToolTipInfo3.ToolTipTitle = "Server Name:"
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtServerName, UltraToolTipInfo3)
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(74, 16)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Server Name:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.sldRestartMapDelay)
        Me.UltraTabPageControl5.Controls.Add(Me.sldEndDelay)
        Me.UltraTabPageControl5.Controls.Add(Me.sldStartDelay)
        Me.UltraTabPageControl5.Controls.Add(Me.sldManDownTime)
        Me.UltraTabPageControl5.Controls.Add(Me.sldSpawnTime)
        Me.UltraTabPageControl5.Controls.Add(Me.sldEndOfRoundDelay)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(628, 326)
        '
        'sldRestartMapDelay
        '
        Me.sldRestartMapDelay.IsLocked = False
        Me.sldRestartMapDelay.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldRestartMapDelay, "This is the amount of time players are kept waiting in between rounds or when the map is restarted.")
        Me.sldRestartMapDelay.ToolTipOnToolTip2 = Nothing
        Me.sldRestartMapDelay.Value = 30
        '
        'sldEndDelay
        '
        Me.sldEndDelay.IsLocked = False
        Me.sldEndDelay.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldEndDelay, "This is the amount of time in seconds between when a round ends and a new round begins.")
        Me.sldEndDelay.ToolTipOnToolTip2 = Nothing
        Me.sldEndDelay.Value = 30
        '
        'sldStartDelay
        '
        Me.sldStartDelay.IsLocked = False
        Me.sldStartDelay.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldStartDelay, "This is the amount of time in seconds players are kept waiting for the game to start, once the minimum number of players has been reached.")
        Me.sldStartDelay.ToolTipOnToolTip2 = Nothing
        Me.sldStartDelay.Value = 30
        '
        'sldManDownTime
        '
        Me.sldManDownTime.IsLocked = False
        Me.sldManDownTime.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldManDownTime, "This is the amount of time a critically wounded player must be revived in before dying.")
        Me.sldManDownTime.ToolTipOnToolTip2 = Nothing
        Me.sldManDownTime.Value = 12
        '
        'sldSpawnTime
        '
        Me.sldSpawnTime.IsLocked = False
        Me.sldSpawnTime.IsRankedSetting = False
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
        'sldEndOfRoundDelay
        '
        Me.sldEndOfRoundDelay.IsLocked = False
        Me.sldEndOfRoundDelay.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldEndOfRoundDelay, "This is the amount of time in seconds between when a round ends and a new round begins.")
        Me.sldEndOfRoundDelay.ToolTipOnToolTip2 = Nothing
        Me.sldEndOfRoundDelay.Value = 30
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
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(628, 326)
        '
        'chkMinesFF
        '
        Me.chkMinesFF.BackColor = System.Drawing.Color.Transparent
        Me.chkMinesFF.Location = New System.Drawing.Point(8, 136)
        Me.chkMinesFF.Name = "chkMinesFF"
        Me.chkMinesFF.Size = New System.Drawing.Size(524, 24)
        Me.chkMinesFF.TabIndex = 4
        Me.chkMinesFF.Text = "Allow Friendly Mines to Damage Teammates"
        UltraToolTipInfo4.ToolTipText = "Enabling this option will make mines kill friendly teammates. If this option is Disabled, mines will NOT blow up when a friendly drives over them."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkMinesFF, UltraToolTipInfo4)
        '
        'sldVehicleSplashFF
        '
        Me.sldVehicleSplashFF.IsLocked = False
        Me.sldVehicleSplashFF.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldVehicleSplashFF, "This is the percentage of splash damage that vehicles will receive from other players on the same team.")
        Me.sldVehicleSplashFF.ToolTipOnToolTip2 = Nothing
        Me.sldVehicleSplashFF.Value = 2
        '
        'sldSoldierSplashFF
        '
        Me.sldSoldierSplashFF.IsLocked = False
        Me.sldSoldierSplashFF.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldSoldierSplashFF, "This is the percentage of splash damage that soldiers will receive from other players on the same team.")
        Me.sldSoldierSplashFF.ToolTipOnToolTip2 = Nothing
        Me.sldSoldierSplashFF.Value = 2
        '
        'sldVehicleFF
        '
        Me.sldVehicleFF.IsLocked = False
        Me.sldVehicleFF.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldVehicleFF, "This is the percentage of direct damage that vehicles will receive from other players on the same team.")
        Me.sldVehicleFF.ToolTipOnToolTip2 = Nothing
        Me.sldVehicleFF.Value = 2
        '
        'sldSoldierFF
        '
        Me.sldSoldierFF.IsLocked = False
        Me.sldSoldierFF.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldSoldierFF, "This is the percentage of direct damage that soldiers will receive from other players on the same team.")
        Me.sldSoldierFF.ToolTipOnToolTip2 = Nothing
        Me.sldSoldierFF.Value = 7
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.sldCoopBotDifficulty)
        Me.UltraTabPageControl6.Controls.Add(Me.sldCoopBotRatio)
        Me.UltraTabPageControl6.Controls.Add(Me.sldCoopBotCount)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(0, 34)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(628, 326)
        '
        'sldCoopBotDifficulty
        '
        Me.sldCoopBotDifficulty.IsLocked = False
        Me.sldCoopBotDifficulty.IsRankedSetting = False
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
        Me.sldCoopBotDifficulty.ToolTipOnToolTip2 = Nothing
        Me.sldCoopBotDifficulty.Value = 30
        '
        'sldCoopBotRatio
        '
        Me.sldCoopBotRatio.IsLocked = False
        Me.sldCoopBotRatio.IsRankedSetting = False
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
        Me.sldCoopBotRatio.Value = 12
        '
        'sldCoopBotCount
        '
        Me.sldCoopBotCount.IsLocked = False
        Me.sldCoopBotCount.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldCoopBotCount, "This setting allows you to determine the total number of bots that will spawn in game. (COOP Mode Only)")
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
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(628, 326)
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
        Me.chkUseGlobalUnlocks.Size = New System.Drawing.Size(238, 24)
        Me.chkUseGlobalUnlocks.TabIndex = 3
        Me.chkUseGlobalUnlocks.Text = "Allow Players to Use Their Earned Unlocks"
        UltraToolTipInfo5.ToolTipText = "Enabling this will allow players to use their Unlocked Weapons on your server."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkUseGlobalUnlocks, UltraToolTipInfo5)
        Me.chkUseGlobalUnlocks.Visible = False
        '
        'chkUseGlobalRankings
        '
        Me.chkUseGlobalRankings.BackColor = System.Drawing.Color.Transparent
        Me.chkUseGlobalRankings.Location = New System.Drawing.Point(10, 76)
        Me.chkUseGlobalRankings.Name = "chkUseGlobalRankings"
        Me.chkUseGlobalRankings.Size = New System.Drawing.Size(218, 24)
        Me.chkUseGlobalRankings.TabIndex = 2
        Me.chkUseGlobalRankings.Text = "Use & Show Global Player Rankings"
        UltraToolTipInfo6.ToolTipText = "Enabling this will show Player Rankings In game and in the BF2CC Client. Disabling this will show everyone as a Private in the BF2CC client."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkUseGlobalRankings, UltraToolTipInfo6)
        Me.chkUseGlobalRankings.Visible = False
        '
        'chkAutoBalanceTeams
        '
        Me.chkAutoBalanceTeams.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoBalanceTeams.Location = New System.Drawing.Point(10, 20)
        Me.chkAutoBalanceTeams.Name = "chkAutoBalanceTeams"
        Me.chkAutoBalanceTeams.Size = New System.Drawing.Size(218, 24)
        Me.chkAutoBalanceTeams.TabIndex = 0
        Me.chkAutoBalanceTeams.Text = "Auto-Balance Teams"
        UltraToolTipInfo7.ToolTipText = "Enabling this will automatically move players to the team with less players when they die, and will prevent players from switching teams if it would cause them to be too unbalanced."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkAutoBalanceTeams, UltraToolTipInfo7)
        '
        'chkHitIndicator
        '
        Me.chkHitIndicator.BackColor = System.Drawing.Color.Transparent
        Me.chkHitIndicator.Location = New System.Drawing.Point(10, 48)
        Me.chkHitIndicator.Name = "chkHitIndicator"
        Me.chkHitIndicator.Size = New System.Drawing.Size(218, 24)
        Me.chkHitIndicator.TabIndex = 1
        Me.chkHitIndicator.Text = "Hit Indicator"
        UltraToolTipInfo8.ToolTipText = "This setting toggles whether or not players receive crosshair feedback indicating they have hit a target."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkHitIndicator, UltraToolTipInfo8)
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.Controls.Add(Me.chkTeamVotingOnly)
        Me.UltraGroupBox1.Controls.Add(Me.sldMinimumPlayersForVoting)
        Me.UltraGroupBox1.Controls.Add(Me.sldVotingTime)
        Me.UltraGroupBox1.Controls.Add(Me.chkEnableVoting)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(276, 164)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(351, 164)
        Me.UltraGroupBox1.SupportThemes = False
        Me.UltraGroupBox1.TabIndex = 3
        Me.UltraGroupBox1.Text = "Voting Settings:"
        '
        'chkTeamVotingOnly
        '
        Me.chkTeamVotingOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkTeamVotingOnly.Location = New System.Drawing.Point(172, 20)
        Me.chkTeamVotingOnly.Name = "chkTeamVotingOnly"
        Me.chkTeamVotingOnly.Size = New System.Drawing.Size(152, 24)
        Me.chkTeamVotingOnly.TabIndex = 1
        Me.chkTeamVotingOnly.Text = "Enable Team Voting Only"
        '
        'sldMinimumPlayersForVoting
        '
        Me.sldMinimumPlayersForVoting.BackColor = System.Drawing.SystemColors.Control
        Me.sldMinimumPlayersForVoting.IsLocked = False
        Me.sldMinimumPlayersForVoting.IsRankedSetting = False
        Me.sldMinimumPlayersForVoting.LargeChange = 5
        Me.sldMinimumPlayersForVoting.Location = New System.Drawing.Point(16, 104)
        Me.sldMinimumPlayersForVoting.Max = 120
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
        Me.sldVotingTime.IsRankedSetting = False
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
        Me.ToolTip.SetToolTip(Me.sldVotingTime, "This is the amount of time that a poll such as a kick vote or map vote stays open.")
        Me.sldVotingTime.ToolTipOnToolTip2 = Nothing
        Me.sldVotingTime.Value = 2
        '
        'chkEnableVoting
        '
        Me.chkEnableVoting.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableVoting.Location = New System.Drawing.Point(16, 20)
        Me.chkEnableVoting.Name = "chkEnableVoting"
        Me.chkEnableVoting.Size = New System.Drawing.Size(136, 24)
        Me.chkEnableVoting.TabIndex = 0
        Me.chkEnableVoting.Text = "Enable Voting"
        UltraToolTipInfo9.ToolTipText = "Enable the Voting System"
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkEnableVoting, UltraToolTipInfo9)
        '
        'UltraGroupBoxVotingSettings
        '
        Me.UltraGroupBoxVotingSettings.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBoxVotingSettings.Controls.Add(Me.sldTKPunishesToKick)
        Me.UltraGroupBoxVotingSettings.Controls.Add(Me.chkTKPunishByDefault)
        Me.UltraGroupBoxVotingSettings.Controls.Add(Me.chkTKPunishEnabled)
        Me.UltraGroupBoxVotingSettings.Location = New System.Drawing.Point(276, 12)
        Me.UltraGroupBoxVotingSettings.Name = "UltraGroupBoxVotingSettings"
        Me.UltraGroupBoxVotingSettings.Size = New System.Drawing.Size(351, 144)
        Me.UltraGroupBoxVotingSettings.SupportThemes = False
        Me.UltraGroupBoxVotingSettings.TabIndex = 1
        Me.UltraGroupBoxVotingSettings.Text = "TK Settings"
        '
        'sldTKPunishesToKick
        '
        Me.sldTKPunishesToKick.BackColor = System.Drawing.SystemColors.Control
        Me.sldTKPunishesToKick.IsLocked = False
        Me.sldTKPunishesToKick.IsRankedSetting = False
        Me.sldTKPunishesToKick.LargeChange = 5
        Me.sldTKPunishesToKick.Location = New System.Drawing.Point(16, 80)
        Me.sldTKPunishesToKick.Max = 10
        Me.sldTKPunishesToKick.Min = 0
        Me.sldTKPunishesToKick.Name = "sldTKPunishesToKick"
        Me.sldTKPunishesToKick.SettingText = "# of Tk's before Kick"
        Me.sldTKPunishesToKick.Size = New System.Drawing.Size(300, 48)
        Me.sldTKPunishesToKick.SmallChange = 1
        Me.sldTKPunishesToKick.sValue = "2"
        Me.sldTKPunishesToKick.TabIndex = 2
        Me.sldTKPunishesToKick.Tag = "# of Tk's before Kick"
        Me.ToolTip.SetToolTip(Me.sldTKPunishesToKick, "When punishing is enabled, this sets the number of punished teamkills required to be kicked from the server.")
        Me.sldTKPunishesToKick.ToolTipOnToolTip2 = Nothing
        Me.sldTKPunishesToKick.Value = 2
        '
        'chkTKPunishByDefault
        '
        Me.chkTKPunishByDefault.BackColor = System.Drawing.Color.Transparent
        Me.chkTKPunishByDefault.Location = New System.Drawing.Point(16, 52)
        Me.chkTKPunishByDefault.Name = "chkTKPunishByDefault"
        Me.chkTKPunishByDefault.Size = New System.Drawing.Size(232, 24)
        Me.chkTKPunishByDefault.TabIndex = 1
        Me.chkTKPunishByDefault.Text = "TK Punish by Default"
        UltraToolTipInfo10.ToolTipText = "This sets whether or not a player is automatically punished for a teamkill."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkTKPunishByDefault, UltraToolTipInfo10)
        '
        'chkTKPunishEnabled
        '
        Me.chkTKPunishEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkTKPunishEnabled.Location = New System.Drawing.Point(16, 24)
        Me.chkTKPunishEnabled.Name = "chkTKPunishEnabled"
        Me.chkTKPunishEnabled.Size = New System.Drawing.Size(232, 24)
        Me.chkTKPunishEnabled.TabIndex = 0
        Me.chkTKPunishEnabled.Text = "TK Punish Enabled"
        UltraToolTipInfo11.ToolTipText = "Enable the system through which players can punish teamkillers in an attempt to kick them from the server."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkTKPunishEnabled, UltraToolTipInfo11)
        '
        'UltraGroupBoxCameraSettings
        '
        Me.UltraGroupBoxCameraSettings.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.Label2)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.cboDeathCamera)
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(235, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Death Camera Type: [MISSING in Build 2291]"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Visible = False
        '
        'cboDeathCamera
        '
        Me.cboDeathCamera.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboDeathCamera.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDeathCamera.DisplayMember = ""
        Me.cboDeathCamera.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboDeathCamera.Location = New System.Drawing.Point(10, 116)
        Me.cboDeathCamera.Name = "cboDeathCamera"
        Me.cboDeathCamera.Size = New System.Drawing.Size(234, 21)
        Me.cboDeathCamera.TabIndex = 4
        Me.cboDeathCamera.ValueMember = ""
        Me.cboDeathCamera.Visible = False
        '
        'chkAllowNoseCamera
        '
        Me.chkAllowNoseCamera.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowNoseCamera.Location = New System.Drawing.Point(10, 74)
        Me.chkAllowNoseCamera.Name = "chkAllowNoseCamera"
        Me.chkAllowNoseCamera.Size = New System.Drawing.Size(232, 24)
        Me.chkAllowNoseCamera.TabIndex = 2
        Me.chkAllowNoseCamera.Text = "Allow Nose Camera"
        UltraToolTipInfo12.ToolTipText = "Use this to enable or disable the use of nose-cam in certain vehicles (planes/helicopters)."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkAllowNoseCamera, UltraToolTipInfo12)
        '
        'chkAllowExternalViews
        '
        Me.chkAllowExternalViews.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowExternalViews.Location = New System.Drawing.Point(10, 46)
        Me.chkAllowExternalViews.Name = "chkAllowExternalViews"
        Me.chkAllowExternalViews.Size = New System.Drawing.Size(232, 24)
        Me.chkAllowExternalViews.TabIndex = 1
        Me.chkAllowExternalViews.Text = "Allow External Views"
        UltraToolTipInfo13.ToolTipText = "Use this to enable or disable the use of 3rd person cameras in vehicles."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkAllowExternalViews, UltraToolTipInfo13)
        '
        'chkAllowFreeCamera
        '
        Me.chkAllowFreeCamera.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowFreeCamera.Location = New System.Drawing.Point(10, 18)
        Me.chkAllowFreeCamera.Name = "chkAllowFreeCamera"
        Me.chkAllowFreeCamera.Size = New System.Drawing.Size(232, 24)
        Me.chkAllowFreeCamera.TabIndex = 0
        Me.chkAllowFreeCamera.Text = "Allow Free Camera"
        UltraToolTipInfo14.ToolTipText = "Allow players to use a free-roaming camera while waiting to spawn. Players can activate this camera using the JUMP key."
        Me.UltraToolTipManager.SetUltraToolTip(Me.chkAllowFreeCamera, UltraToolTipInfo14)
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.AutoScroll = True
        Me.UltraTabPageControl4.AutoScrollMargin = New System.Drawing.Size(0, 5)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(628, 326)
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox3.Controls.Add(Me.txtCommunityLogoURL)
        Me.UltraGroupBox3.Controls.Add(Me.txtSponsorLogoURL)
        Me.UltraGroupBox3.Controls.Add(Me.Label9)
        Me.UltraGroupBox3.Controls.Add(Me.txtSponsorText)
        Me.UltraGroupBox3.Controls.Add(Me.Label10)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(8, 168)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(616, 144)
        Me.UltraGroupBox3.SupportThemes = False
        Me.UltraGroupBox3.TabIndex = 1
        Me.UltraGroupBox3.Text = "Sponsor Settings:"
        '
        'txtCommunityLogoURL
        '
        Me.txtCommunityLogoURL.AllowNegativeNumbers = False
        Me.txtCommunityLogoURL.Location = New System.Drawing.Point(136, 56)
        Me.txtCommunityLogoURL.Name = "txtCommunityLogoURL"
        Me.txtCommunityLogoURL.NumericInputOnly = False
        Me.txtCommunityLogoURL.Size = New System.Drawing.Size(468, 21)
        Me.txtCommunityLogoURL.TabIndex = 2
        UltraToolTipInfo15.ToolTipText = "Enter a URL to an image and it will be displayed in the loading screen when connecting to the server. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results."
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtCommunityLogoURL, UltraToolTipInfo15)
        '
        'txtSponsorLogoURL
        '
        Me.txtSponsorLogoURL.AllowNegativeNumbers = False
        Me.txtSponsorLogoURL.Location = New System.Drawing.Point(136, 28)
        Me.txtSponsorLogoURL.Name = "txtSponsorLogoURL"
        Me.txtSponsorLogoURL.NumericInputOnly = False
        Me.txtSponsorLogoURL.Size = New System.Drawing.Size(468, 21)
        Me.txtSponsorLogoURL.TabIndex = 0
        UltraToolTipInfo16.ToolTipText = "Enter a URL to an image and it will be displayed in the server browser when the server is highlighted. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results."
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtSponsorLogoURL, UltraToolTipInfo16)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 16)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Sponsor Logo URL:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        UltraToolTipInfo17.ToolTipText = "Enter a URL to an image and it will be displayed in the server browser when the server is highlighted. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results."
        Me.UltraToolTipManager.SetUltraToolTip(Me.Label9, UltraToolTipInfo17)
        '
        'txtSponsorText
        '
        Me.txtSponsorText.AllowNegativeNumbers = False
        Me.txtSponsorText.Location = New System.Drawing.Point(136, 100)
        Me.txtSponsorText.Name = "txtSponsorText"
        Me.txtSponsorText.NumericInputOnly = False
        Me.txtSponsorText.Size = New System.Drawing.Size(468, 21)
        Me.txtSponsorText.TabIndex = 4
        Me.txtSponsorText.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(119, 16)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Community Logo URL:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        UltraToolTipInfo18.ToolTipText = "Enter a URL to an image and it will be displayed in the loading screen when connecting to the server. The image must be in PNG or JPG format and should have a 4:1 aspect ratio for best results."
        Me.UltraToolTipManager.SetUltraToolTip(Me.Label10, UltraToolTipInfo18)
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.Controls.Add(Me.txtAutoDemoHook)
        Me.UltraGroupBox2.Controls.Add(Me.Label8)
        Me.UltraGroupBox2.Controls.Add(Me.txtDemoDownloadURL)
        Me.UltraGroupBox2.Controls.Add(Me.Label6)
        Me.UltraGroupBox2.Controls.Add(Me.txtDemoIndexURL)
        Me.UltraGroupBox2.Controls.Add(Me.Label7)
        Me.UltraGroupBox2.Controls.Add(Me.chkAutoRecordDemo)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(8, 12)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(616, 144)
        Me.UltraGroupBox2.SupportThemes = False
        Me.UltraGroupBox2.TabIndex = 0
        Me.UltraGroupBox2.Text = "Demo Settings:"
        '
        'txtAutoDemoHook
        '
        Me.txtAutoDemoHook.AllowNegativeNumbers = False
        Me.txtAutoDemoHook.Enabled = False
        Me.txtAutoDemoHook.Location = New System.Drawing.Point(136, 104)
        Me.txtAutoDemoHook.Name = "txtAutoDemoHook"
        Me.txtAutoDemoHook.NumericInputOnly = False
        Me.txtAutoDemoHook.Size = New System.Drawing.Size(468, 21)
        Me.txtAutoDemoHook.TabIndex = 5
        UltraToolTipInfo19.ToolTipText = "This is the application or script that is called on to manage demo recordings at the end of rounds."
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtAutoDemoHook, UltraToolTipInfo19)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Auto Demo Hook:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        UltraToolTipInfo20.ToolTipText = "This is the application or script that is called on to manage demo recordings at the end of rounds."
        Me.UltraToolTipManager.SetUltraToolTip(Me.Label8, UltraToolTipInfo20)
        '
        'txtDemoDownloadURL
        '
        Me.txtDemoDownloadURL.AllowNegativeNumbers = False
        Me.txtDemoDownloadURL.Enabled = False
        Me.txtDemoDownloadURL.Location = New System.Drawing.Point(136, 76)
        Me.txtDemoDownloadURL.Name = "txtDemoDownloadURL"
        Me.txtDemoDownloadURL.NumericInputOnly = False
        Me.txtDemoDownloadURL.Size = New System.Drawing.Size(468, 21)
        Me.txtDemoDownloadURL.TabIndex = 3
        UltraToolTipInfo21.ToolTipText = "If demo recording is enabled, this should be set to the publicly accessible URL where the demo files can be downloaded."
        Me.UltraToolTipManager.SetUltraToolTip(Me.txtDemoDownloadURL, UltraToolTipInfo21)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Demo Download URL:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        UltraToolTipInfo22.ToolTipText = "If demo recording is enabled, this should be set to the publicly accessible URL where the demo files can be downloaded."
        Me.UltraToolTipManager.SetUltraToolTip(Me.Label6, UltraToolTipInfo22)
        '
        'txtDemoIndexURL
        '
        Me.txtDemoIndexURL.AllowNegativeNumbers = False
        Me.txtDemoIndexURL.Enabled = False
        Me.txtDemoIndexURL.Location = New System.Drawing.Point(136, 48)
        Me.txtDemoIndexURL.Name = "txtDemoIndexURL"
        Me.txtDemoIndexURL.NumericInputOnly = False
        Me.txtDemoIndexURL.Size = New System.Drawing.Size(468, 21)
        Me.txtDemoIndexURL.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Demo Index URL:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkAutoRecordDemo
        '
        Me.chkAutoRecordDemo.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoRecordDemo.Location = New System.Drawing.Point(12, 24)
        Me.chkAutoRecordDemo.Name = "chkAutoRecordDemo"
        Me.chkAutoRecordDemo.Size = New System.Drawing.Size(232, 24)
        Me.chkAutoRecordDemo.TabIndex = 0
        Me.chkAutoRecordDemo.Text = "Auto Record Demo"
        '
        'UltraTabControl1
        '
        Appearance1.FontData.BoldAsString = "True"
        Me.UltraTabControl1.ActiveTabAppearance = Appearance1
        Appearance2.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraTabControl1.Appearance = Appearance2
        Me.UltraTabControl1.Controls.Add(Me.Tab1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl4)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl5)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl6)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.MaxTabWidth = 120
        Me.UltraTabControl1.MinTabWidth = 90
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.Tab1
        Me.UltraTabControl1.ShowButtonSeparators = True
        Me.UltraTabControl1.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabControl1.Size = New System.Drawing.Size(628, 360)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio
        Me.UltraTabControl1.SupportThemes = False
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabPadding = New System.Drawing.Size(15, 2)
        Me.UltraTabControl1.TabPageMargins.Top = 10
        UltraTab1.FixedWidth = 85
        UltraTab1.Key = "General"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "General"
        UltraTab2.FixedWidth = 85
        UltraTab2.Key = "Times"
        UltraTab2.TabPage = Me.UltraTabPageControl5
        UltraTab2.Text = "Times"
        UltraTab3.FixedWidth = 100
        UltraTab3.Key = "Friendly Fire"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Friendly Fire"
        UltraTab4.Key = "COOP"
        UltraTab4.TabPage = Me.UltraTabPageControl6
        UltraTab4.Text = "COOP"
        UltraTab5.FixedWidth = 110
        UltraTab5.Key = "Misc"
        UltraTab5.TabPage = Me.UltraTabPageControl3
        UltraTab5.Text = "Miscellaneous"
        UltraTab6.FixedWidth = 119
        UltraTab6.Key = "DemoURL"
        UltraTab6.TabPage = Me.UltraTabPageControl4
        UltraTab6.Text = "Demos && Logo"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6})
        Me.UltraTabControl1.TabStop = False
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'Tab1
        '
        Me.Tab1.Location = New System.Drawing.Point(-10000, -10000)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(628, 326)
        '
        'dsServerData
        '
        Me.dsServerData.DataSetName = "dsdServerData"
        Me.dsServerData.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'ctlServerSettings
        '
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Name = "ctlServerSettings"
        Me.Size = New System.Drawing.Size(628, 360)
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UpDownRoundsPerLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWelcomeMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.UltraGroupBoxCameraSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBoxCameraSettings.ResumeLayout(False)
        CType(Me.cboDeathCamera, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.dsServerData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
