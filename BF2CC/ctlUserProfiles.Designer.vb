<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlUserProfiles
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraPictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkKick As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraCheckEditor11 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraCheckEditor12 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraCheckEditor13 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraCheckEditor14 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraCheckEditor15 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraCheckEditor16 As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtMaxBanTime As ccTextBox
    Friend WithEvents chkBan As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEditAutoMessages As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEditAutoAdminSettings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkChangeSetNextMap As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEditMapList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRestartBF2Server As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkShutDownBF2Server As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkManageBanList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkDaemonConfiguration As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkManageProfiles As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEditVOIP As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEditBF2NetworkSettings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkEditBF2Settings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkLoadProfiles As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRconCommands As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraPictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.chkKick = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkBan = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkEditAutoMessages = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkManageProfiles = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkEditAutoAdminSettings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkChangeSetNextMap = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkEditMapList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkRestartBF2Server = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkShutDownBF2Server = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkManageBanList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraCheckEditor11 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraCheckEditor12 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraCheckEditor13 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraCheckEditor14 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraCheckEditor15 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraCheckEditor16 = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel = New Infragistics.Win.Misc.UltraLabel
        Me.txtMaxBanTime = New ccTextBox
        Me.chkDaemonConfiguration = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkEditVOIP = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.chkEditBF2Settings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkEditBF2NetworkSettings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkLoadProfiles = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkRconCommands = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        CType(Me.txtMaxBanTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraPictureBox
        '
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraPictureBox.Appearance = Appearance16
        Me.UltraPictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.UltraPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.UltraPictureBox.Name = "UltraPictureBox"
        Me.UltraPictureBox.Size = New System.Drawing.Size(212, 508)
        Me.UltraPictureBox.TabIndex = 0
        '
        'chkKick
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkKick.Appearance = Appearance1
        Me.chkKick.BackColor = System.Drawing.Color.Transparent
        Me.chkKick.Location = New System.Drawing.Point(8, 13)
        Me.chkKick.Name = "chkKick"
        Me.chkKick.Size = New System.Drawing.Size(148, 16)
        Me.chkKick.TabIndex = 1
        Me.chkKick.Text = "Kick"
        Me.ToolTip.SetToolTip(Me.chkKick, "User can Kick Players from the BF2 Server")
        '
        'chkBan
        '
        Appearance18.BackColor = System.Drawing.SystemColors.Control
        Appearance18.BackColor2 = System.Drawing.Color.White
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkBan.Appearance = Appearance18
        Me.chkBan.BackColor = System.Drawing.Color.Transparent
        Me.chkBan.Location = New System.Drawing.Point(8, 30)
        Me.chkBan.Name = "chkBan"
        Me.chkBan.Size = New System.Drawing.Size(48, 16)
        Me.chkBan.TabIndex = 2
        Me.chkBan.Text = "Ban"
        Me.ToolTip.SetToolTip(Me.chkBan, "User can Ban Players")
        '
        'chkEditAutoMessages
        '
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkEditAutoMessages.Appearance = Appearance3
        Me.chkEditAutoMessages.BackColor = System.Drawing.Color.Transparent
        Me.chkEditAutoMessages.Location = New System.Drawing.Point(8, 268)
        Me.chkEditAutoMessages.Name = "chkEditAutoMessages"
        Me.chkEditAutoMessages.Size = New System.Drawing.Size(148, 16)
        Me.chkEditAutoMessages.TabIndex = 22
        Me.chkEditAutoMessages.Text = "Edit Auto Messages"
        Me.ToolTip.SetToolTip(Me.chkEditAutoMessages, "User can edit the automatic messages spammed to the server.")
        Me.chkEditAutoMessages.Visible = False
        '
        'chkManageProfiles
        '
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkManageProfiles.Appearance = Appearance2
        Me.chkManageProfiles.BackColor = System.Drawing.Color.Transparent
        Me.chkManageProfiles.Location = New System.Drawing.Point(8, 140)
        Me.chkManageProfiles.Name = "chkManageProfiles"
        Me.chkManageProfiles.Size = New System.Drawing.Size(148, 16)
        Me.chkManageProfiles.TabIndex = 14
        Me.chkManageProfiles.Text = "Manage Profiles"
        Me.ToolTip.SetToolTip(Me.chkManageProfiles, "User can Add, Edit and Delete Profiles.")
        '
        'chkEditAutoAdminSettings
        '
        Appearance4.BackColor = System.Drawing.SystemColors.Control
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkEditAutoAdminSettings.Appearance = Appearance4
        Me.chkEditAutoAdminSettings.BackColor = System.Drawing.Color.Transparent
        Me.chkEditAutoAdminSettings.Location = New System.Drawing.Point(8, 208)
        Me.chkEditAutoAdminSettings.Name = "chkEditAutoAdminSettings"
        Me.chkEditAutoAdminSettings.Size = New System.Drawing.Size(148, 16)
        Me.chkEditAutoAdminSettings.TabIndex = 20
        Me.chkEditAutoAdminSettings.Text = "Edit Auto Admin Settings"
        Me.ToolTip.SetToolTip(Me.chkEditAutoAdminSettings, "User can edit and apply auto administration settings.")
        '
        'chkChangeSetNextMap
        '
        Appearance6.BackColor = System.Drawing.SystemColors.Control
        Appearance6.BackColor2 = System.Drawing.Color.White
        Appearance6.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkChangeSetNextMap.Appearance = Appearance6
        Me.chkChangeSetNextMap.BackColor = System.Drawing.Color.Transparent
        Me.chkChangeSetNextMap.Location = New System.Drawing.Point(8, 68)
        Me.chkChangeSetNextMap.Name = "chkChangeSetNextMap"
        Me.chkChangeSetNextMap.Size = New System.Drawing.Size(184, 16)
        Me.chkChangeSetNextMap.TabIndex = 9
        Me.chkChangeSetNextMap.Text = "Change/Set Next Map"
        Me.ToolTip.SetToolTip(Me.chkChangeSetNextMap, "User can Change to a map in the rotation and set the next map in the rotation.")
        '
        'chkEditMapList
        '
        Appearance8.BackColor = System.Drawing.SystemColors.Control
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkEditMapList.Appearance = Appearance8
        Me.chkEditMapList.BackColor = System.Drawing.Color.Transparent
        Me.chkEditMapList.Location = New System.Drawing.Point(28, 172)
        Me.chkEditMapList.Name = "chkEditMapList"
        Me.chkEditMapList.Size = New System.Drawing.Size(148, 16)
        Me.chkEditMapList.TabIndex = 18
        Me.chkEditMapList.Text = "Edit Map List"
        Me.ToolTip.SetToolTip(Me.chkEditMapList, "User can make changes to the Map List.")
        '
        'chkRestartBF2Server
        '
        Appearance7.BackColor = System.Drawing.SystemColors.Control
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkRestartBF2Server.Appearance = Appearance7
        Me.chkRestartBF2Server.BackColor = System.Drawing.Color.Transparent
        Me.chkRestartBF2Server.Location = New System.Drawing.Point(8, 104)
        Me.chkRestartBF2Server.Name = "chkRestartBF2Server"
        Me.chkRestartBF2Server.Size = New System.Drawing.Size(148, 16)
        Me.chkRestartBF2Server.TabIndex = 12
        Me.chkRestartBF2Server.Text = "Restart BF2 Server"
        Me.ToolTip.SetToolTip(Me.chkRestartBF2Server, "User can Restart the BF2 dedicated server.")
        '
        'chkShutDownBF2Server
        '
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkShutDownBF2Server.Appearance = Appearance5
        Me.chkShutDownBF2Server.BackColor = System.Drawing.Color.Transparent
        Me.chkShutDownBF2Server.Location = New System.Drawing.Point(8, 88)
        Me.chkShutDownBF2Server.Name = "chkShutDownBF2Server"
        Me.chkShutDownBF2Server.Size = New System.Drawing.Size(148, 16)
        Me.chkShutDownBF2Server.TabIndex = 10
        Me.chkShutDownBF2Server.Text = "Shut Down BF2 Server"
        Me.ToolTip.SetToolTip(Me.chkShutDownBF2Server, "User can Stop the BF2 dedicated server.")
        '
        'chkManageBanList
        '
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkManageBanList.Appearance = Appearance10
        Me.chkManageBanList.BackColor = System.Drawing.Color.Transparent
        Me.chkManageBanList.Location = New System.Drawing.Point(8, 47)
        Me.chkManageBanList.Name = "chkManageBanList"
        Me.chkManageBanList.Size = New System.Drawing.Size(148, 16)
        Me.chkManageBanList.TabIndex = 6
        Me.chkManageBanList.Text = "Manage Ban List"
        Me.ToolTip.SetToolTip(Me.chkManageBanList, "User can Remove Players from the Ban List and Clear the Ban List.")
        '
        'UltraCheckEditor11
        '
        Me.UltraCheckEditor11.BackColor = System.Drawing.Color.Transparent
        Me.UltraCheckEditor11.Location = New System.Drawing.Point(8, 64)
        Me.UltraCheckEditor11.Name = "UltraCheckEditor11"
        Me.UltraCheckEditor11.Size = New System.Drawing.Size(148, 20)
        Me.UltraCheckEditor11.TabIndex = 8
        Me.UltraCheckEditor11.Text = "Ban"
        '
        'UltraCheckEditor12
        '
        Me.UltraCheckEditor12.BackColor = System.Drawing.Color.Transparent
        Me.UltraCheckEditor12.Location = New System.Drawing.Point(8, 144)
        Me.UltraCheckEditor12.Name = "UltraCheckEditor12"
        Me.UltraCheckEditor12.Size = New System.Drawing.Size(148, 20)
        Me.UltraCheckEditor12.TabIndex = 15
        Me.UltraCheckEditor12.Text = "Ban"
        '
        'UltraCheckEditor13
        '
        Me.UltraCheckEditor13.BackColor = System.Drawing.Color.Transparent
        Me.UltraCheckEditor13.Location = New System.Drawing.Point(8, 168)
        Me.UltraCheckEditor13.Name = "UltraCheckEditor13"
        Me.UltraCheckEditor13.Size = New System.Drawing.Size(148, 20)
        Me.UltraCheckEditor13.TabIndex = 17
        Me.UltraCheckEditor13.Text = "Ban"
        '
        'UltraCheckEditor14
        '
        Me.UltraCheckEditor14.BackColor = System.Drawing.Color.Transparent
        Me.UltraCheckEditor14.Location = New System.Drawing.Point(8, 40)
        Me.UltraCheckEditor14.Name = "UltraCheckEditor14"
        Me.UltraCheckEditor14.Size = New System.Drawing.Size(148, 20)
        Me.UltraCheckEditor14.TabIndex = 5
        Me.UltraCheckEditor14.Text = "Kick"
        '
        'UltraCheckEditor15
        '
        Me.UltraCheckEditor15.BackColor = System.Drawing.Color.Transparent
        Me.UltraCheckEditor15.Location = New System.Drawing.Point(8, 300)
        Me.UltraCheckEditor15.Name = "UltraCheckEditor15"
        Me.UltraCheckEditor15.Size = New System.Drawing.Size(148, 20)
        Me.UltraCheckEditor15.TabIndex = 24
        Me.UltraCheckEditor15.Text = "Ban"
        '
        'UltraCheckEditor16
        '
        Me.UltraCheckEditor16.BackColor = System.Drawing.Color.Transparent
        Me.UltraCheckEditor16.Location = New System.Drawing.Point(8, 92)
        Me.UltraCheckEditor16.Name = "UltraCheckEditor16"
        Me.UltraCheckEditor16.Size = New System.Drawing.Size(148, 20)
        Me.UltraCheckEditor16.TabIndex = 11
        Me.UltraCheckEditor16.Text = "Ban"
        '
        'UltraLabel
        '
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel.Appearance = Appearance9
        Me.UltraLabel.AutoSize = True
        Me.UltraLabel.Location = New System.Drawing.Point(56, 31)
        Me.UltraLabel.Name = "UltraLabel"
        Me.UltraLabel.Size = New System.Drawing.Size(109, 14)
        Me.UltraLabel.TabIndex = 4
        Me.UltraLabel.Text = "Max Ban Time (Min):"
        Me.ToolTip.SetToolTip(Me.UltraLabel, "The maximum time, in minutes, this user can ban a Player from the BF2 server.")
        '
        'txtMaxBanTime
        '
        Me.txtMaxBanTime.AllowNegativeNumbers = False
        Me.txtMaxBanTime.Location = New System.Drawing.Point(156, 28)
        Me.txtMaxBanTime.Name = "txtMaxBanTime"
        Me.txtMaxBanTime.NumericInputOnly = False
        Me.txtMaxBanTime.Size = New System.Drawing.Size(48, 21)
        Me.txtMaxBanTime.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.txtMaxBanTime, "The maximum time, in minutes, this user can ban a Player from the BF2 server. 0 " & _
                "= Permanent")
        '
        'chkDaemonConfiguration
        '
        Appearance15.BackColor = System.Drawing.SystemColors.Control
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkDaemonConfiguration.Appearance = Appearance15
        Me.chkDaemonConfiguration.BackColor = System.Drawing.Color.Transparent
        Me.chkDaemonConfiguration.Location = New System.Drawing.Point(8, 304)
        Me.chkDaemonConfiguration.Name = "chkDaemonConfiguration"
        Me.chkDaemonConfiguration.Size = New System.Drawing.Size(148, 16)
        Me.chkDaemonConfiguration.TabIndex = 25
        Me.chkDaemonConfiguration.Text = "Daemon Configuration"
        Me.ToolTip.SetToolTip(Me.chkDaemonConfiguration, "User can edit the Daemon settings remotely.")
        Me.chkDaemonConfiguration.Visible = False
        '
        'chkEditVOIP
        '
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkEditVOIP.Appearance = Appearance11
        Me.chkEditVOIP.BackColor = System.Drawing.Color.Transparent
        Me.chkEditVOIP.Location = New System.Drawing.Point(28, 188)
        Me.chkEditVOIP.Name = "chkEditVOIP"
        Me.chkEditVOIP.Size = New System.Drawing.Size(148, 16)
        Me.chkEditVOIP.TabIndex = 19
        Me.chkEditVOIP.Text = "Edit VOIP Settings"
        Me.ToolTip.SetToolTip(Me.chkEditVOIP, "User can edit the VOIP Settings.")
        '
        'UltraLabel1
        '
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance14.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraLabel1.Appearance = Appearance14
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel1.Location = New System.Drawing.Point(160, 52)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(42, 12)
        Me.UltraLabel1.TabIndex = 7
        Me.UltraLabel1.Text = "0 = Perm"
        Me.ToolTip.SetToolTip(Me.UltraLabel1, "The maximum time, in minutes, this user can ban a Player from the BF2 server.")
        '
        'chkEditBF2Settings
        '
        Appearance13.BackColor = System.Drawing.SystemColors.Control
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkEditBF2Settings.Appearance = Appearance13
        Me.chkEditBF2Settings.BackColor = System.Drawing.Color.Transparent
        Me.chkEditBF2Settings.Location = New System.Drawing.Point(28, 156)
        Me.chkEditBF2Settings.Name = "chkEditBF2Settings"
        Me.chkEditBF2Settings.Size = New System.Drawing.Size(148, 16)
        Me.chkEditBF2Settings.TabIndex = 16
        Me.chkEditBF2Settings.Text = "Edit Game Settings"
        Me.ToolTip.SetToolTip(Me.chkEditBF2Settings, "User can open the Settings form and change the settings for the current round.")
        '
        'chkEditBF2NetworkSettings
        '
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.Color.White
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkEditBF2NetworkSettings.Appearance = Appearance12
        Me.chkEditBF2NetworkSettings.BackColor = System.Drawing.Color.Transparent
        Me.chkEditBF2NetworkSettings.Location = New System.Drawing.Point(8, 288)
        Me.chkEditBF2NetworkSettings.Name = "chkEditBF2NetworkSettings"
        Me.chkEditBF2NetworkSettings.Size = New System.Drawing.Size(164, 16)
        Me.chkEditBF2NetworkSettings.TabIndex = 23
        Me.chkEditBF2NetworkSettings.Text = "**Edit BF2 Network Settings"
        Me.ToolTip.SetToolTip(Me.chkEditBF2NetworkSettings, "User can edit the BF2 Network Settings in the Dashboard control.")
        Me.chkEditBF2NetworkSettings.Visible = False
        '
        'chkLoadProfiles
        '
        Appearance17.BackColor = System.Drawing.SystemColors.Control
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkLoadProfiles.Appearance = Appearance17
        Me.chkLoadProfiles.BackColor = System.Drawing.Color.Transparent
        Me.chkLoadProfiles.Location = New System.Drawing.Point(8, 124)
        Me.chkLoadProfiles.Name = "chkLoadProfiles"
        Me.chkLoadProfiles.Size = New System.Drawing.Size(148, 16)
        Me.chkLoadProfiles.TabIndex = 13
        Me.chkLoadProfiles.Text = "Load Profiles"
        Me.ToolTip.SetToolTip(Me.chkLoadProfiles, "User can Only Load Profiles")
        '
        'chkRconCommands
        '
        Appearance19.BackColor = System.Drawing.SystemColors.Control
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkRconCommands.Appearance = Appearance19
        Me.chkRconCommands.BackColor = System.Drawing.Color.Transparent
        Me.chkRconCommands.Location = New System.Drawing.Point(8, 224)
        Me.chkRconCommands.Name = "chkRconCommands"
        Me.chkRconCommands.Size = New System.Drawing.Size(168, 16)
        Me.chkRconCommands.TabIndex = 21
        Me.chkRconCommands.Text = "Custom R-Con Commands"
        Me.ToolTip.SetToolTip(Me.chkRconCommands, "User can send custom commands through the R-con")
        '
        'ctlUserProfiles
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.chkRconCommands)
        Me.Controls.Add(Me.chkLoadProfiles)
        Me.Controls.Add(Me.chkEditBF2NetworkSettings)
        Me.Controls.Add(Me.chkEditBF2Settings)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.chkEditVOIP)
        Me.Controls.Add(Me.chkDaemonConfiguration)
        Me.Controls.Add(Me.txtMaxBanTime)
        Me.Controls.Add(Me.UltraLabel)
        Me.Controls.Add(Me.chkManageBanList)
        Me.Controls.Add(Me.chkShutDownBF2Server)
        Me.Controls.Add(Me.chkRestartBF2Server)
        Me.Controls.Add(Me.chkEditMapList)
        Me.Controls.Add(Me.chkChangeSetNextMap)
        Me.Controls.Add(Me.chkEditAutoAdminSettings)
        Me.Controls.Add(Me.chkManageProfiles)
        Me.Controls.Add(Me.chkEditAutoMessages)
        Me.Controls.Add(Me.chkBan)
        Me.Controls.Add(Me.chkKick)
        Me.Controls.Add(Me.UltraPictureBox)
        Me.Controls.Add(Me.UltraCheckEditor11)
        Me.Controls.Add(Me.UltraCheckEditor12)
        Me.Controls.Add(Me.UltraCheckEditor13)
        Me.Controls.Add(Me.UltraCheckEditor14)
        Me.Controls.Add(Me.UltraCheckEditor15)
        Me.Controls.Add(Me.UltraCheckEditor16)
        Me.Name = "ctlUserProfiles"
        Me.Size = New System.Drawing.Size(212, 508)
        CType(Me.txtMaxBanTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
