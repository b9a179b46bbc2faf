Partial Class frmLogin
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLogin As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelServer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnQuit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dsServerLogins As dsdServerLogins
    Friend WithEvents btnAddServer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboServers As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraPictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraGroupBoxCameraSettings As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents optConnectionType As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents txtPassword As BF2CC.ccTextBox
    Friend WithEvents txtUsername As BF2CC.ccTextBox
    Friend WithEvents txtPort As BF2CC.ccTextBox
    Friend WithEvents txtIP As BF2CC.ccTextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Servers", -1)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IP")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Port")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("User")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Pass")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConnectionType")
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.dsServerLogins = New BF2CC.dsdServerLogins
        Me.btnLogin = New Infragistics.Win.Misc.UltraButton
        Me.btnDelServer = New Infragistics.Win.Misc.UltraButton
        Me.btnAddServer = New Infragistics.Win.Misc.UltraButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnQuit = New Infragistics.Win.Misc.UltraButton
        Me.cboServers = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraPictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraGroupBoxCameraSettings = New Infragistics.Win.Misc.UltraGroupBox
        Me.optConnectionType = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPassword = New BF2CC.ccTextBox
        Me.txtUsername = New BF2CC.ccTextBox
        Me.txtPort = New BF2CC.ccTextBox
        Me.txtIP = New BF2CC.ccTextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblUsername = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button = New System.Windows.Forms.Button
        CType(Me.dsServerLogins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboServers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBoxCameraSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBoxCameraSettings.SuspendLayout()
        CType(Me.optConnectionType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(30, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Servers:"
        '
        'dsServerLogins
        '
        Me.dsServerLogins.DataSetName = "dsdServerLogins"
        Me.dsServerLogins.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsServerLogins.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnLogin
        '
        Me.btnLogin.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.btnLogin.Location = New System.Drawing.Point(252, 220)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(88, 28)
        Me.btnLogin.SupportThemes = False
        Me.btnLogin.TabIndex = 8
        Me.btnLogin.Text = "Login"
        '
        'btnDelServer
        '
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDelServer.Appearance = Appearance1
        Me.btnDelServer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.btnDelServer.ImageSize = New System.Drawing.Size(11, 11)
        Me.btnDelServer.Location = New System.Drawing.Point(320, 23)
        Me.btnDelServer.Name = "btnDelServer"
        Me.btnDelServer.ShowFocusRect = False
        Me.btnDelServer.ShowOutline = False
        Me.btnDelServer.Size = New System.Drawing.Size(24, 24)
        Me.btnDelServer.SupportThemes = False
        Me.btnDelServer.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.btnDelServer, "Del Server")
        '
        'btnAddServer
        '
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddServer.Appearance = Appearance2
        Me.btnAddServer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.btnAddServer.ImageSize = New System.Drawing.Size(10, 10)
        Me.btnAddServer.Location = New System.Drawing.Point(292, 23)
        Me.btnAddServer.Name = "btnAddServer"
        Me.btnAddServer.ShowFocusRect = False
        Me.btnAddServer.ShowOutline = False
        Me.btnAddServer.Size = New System.Drawing.Size(24, 24)
        Me.btnAddServer.SupportThemes = False
        Me.btnAddServer.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.btnAddServer, "Add Server")
        '
        'btnQuit
        '
        Me.btnQuit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.btnQuit.Location = New System.Drawing.Point(36, 220)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(88, 28)
        Me.btnQuit.SupportThemes = False
        Me.btnQuit.TabIndex = 6
        Me.btnQuit.Text = "Quit"
        '
        'cboServers
        '
        Me.cboServers.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboServers.DataSource = Me.dsServerLogins.Servers
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Appearance14.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.cboServers.DisplayLayout.Appearance = Appearance14
        Me.cboServers.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn7.Header.VisiblePosition = 0
        UltraGridColumn7.Width = 118
        UltraGridColumn8.Header.VisiblePosition = 1
        UltraGridColumn8.Width = 119
        UltraGridColumn9.Header.VisiblePosition = 2
        UltraGridColumn9.Hidden = True
        UltraGridColumn10.Header.VisiblePosition = 3
        UltraGridColumn10.Hidden = True
        UltraGridColumn11.Header.VisiblePosition = 4
        UltraGridColumn11.Hidden = True
        UltraGridColumn12.Header.VisiblePosition = 5
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 71
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12})
        UltraGridBand2.UseRowLayout = True
        Me.cboServers.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.cboServers.DisplayLayout.InterBandSpacing = 10
        Appearance15.BackColor = System.Drawing.Color.Transparent
        Me.cboServers.DisplayLayout.Override.CardAreaAppearance = Appearance15
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlLightLight
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.cboServers.DisplayLayout.Override.CellAppearance = Appearance9
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Appearance12.ThemedElementAlpha = Infragistics.Win.Alpha.Transparent
        Me.cboServers.DisplayLayout.Override.HeaderAppearance = Appearance12
        Appearance10.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.cboServers.DisplayLayout.Override.RowSelectorAppearance = Appearance10
        Me.cboServers.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Appearance17.BackColor = System.Drawing.SystemColors.InactiveCaption
        Appearance17.BackColor2 = System.Drawing.SystemColors.ActiveCaption
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.VerticalBump
        Me.cboServers.DisplayLayout.Override.SelectedRowAppearance = Appearance17
        Me.cboServers.DisplayLayout.RowConnectorColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cboServers.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.Dashed
        Me.cboServers.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboServers.DisplayMember = ""
        Me.cboServers.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboServers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboServers.Location = New System.Drawing.Point(32, 24)
        Me.cboServers.Name = "cboServers"
        Me.cboServers.Size = New System.Drawing.Size(256, 21)
        Me.cboServers.SyncWithCurrencyManager = True
        Me.cboServers.TabIndex = 2
        Me.cboServers.ValueMember = "Name"
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.ButtonSoft
        Me.cmdCancel.Location = New System.Drawing.Point(156, 220)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(88, 28)
        Me.cmdCancel.SupportThemes = False
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Visible = False
        '
        'UltraPictureBox
        '
        Appearance19.BackColor = System.Drawing.SystemColors.Control
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraPictureBox.Appearance = Appearance19
        Me.UltraPictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.UltraPictureBox.Name = "UltraPictureBox"
        Me.UltraPictureBox.Size = New System.Drawing.Size(378, 256)
        Me.UltraPictureBox.TabIndex = 0
        '
        'UltraGroupBoxCameraSettings
        '
        Appearance4.BackColor = System.Drawing.SystemColors.Control
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBoxCameraSettings.Appearance = Appearance4
        Me.UltraGroupBoxCameraSettings.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.optConnectionType)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.Label6)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.txtPassword)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.txtUsername)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.txtPort)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.txtIP)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.lblPassword)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.lblUsername)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.Label3)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.Label2)
        Me.UltraGroupBoxCameraSettings.Controls.Add(Me.Button)
        Me.UltraGroupBoxCameraSettings.Location = New System.Drawing.Point(32, 52)
        Me.UltraGroupBoxCameraSettings.Name = "UltraGroupBoxCameraSettings"
        Me.UltraGroupBoxCameraSettings.Size = New System.Drawing.Size(314, 160)
        Me.UltraGroupBoxCameraSettings.SupportThemes = False
        Me.UltraGroupBoxCameraSettings.TabIndex = 5
        Me.UltraGroupBoxCameraSettings.Text = "Login Settings"
        '
        'optConnectionType
        '
        Appearance8.BorderColor = System.Drawing.SystemColors.Highlight
        Me.optConnectionType.Appearance = Appearance8
        Me.optConnectionType.CheckedIndex = 1
        Me.optConnectionType.FlatMode = True
        Me.optConnectionType.ItemAppearance = Appearance18
        Me.optConnectionType.ItemOrigin = New System.Drawing.Point(10, 3)
        ValueListItem5.DataValue = "BF2CCDaemon"
        ValueListItem5.DisplayText = "BF2CCDaemon"
        ValueListItem8.DataValue = "BF2 R-Con ONLY"
        ValueListItem8.DisplayText = "BF2 R-Con ONLY"
        Me.optConnectionType.Items.Add(ValueListItem5)
        Me.optConnectionType.Items.Add(ValueListItem8)
        Me.optConnectionType.Location = New System.Drawing.Point(13, 36)
        Me.optConnectionType.Name = "optConnectionType"
        Me.optConnectionType.Size = New System.Drawing.Size(280, 20)
        Me.optConnectionType.TabIndex = 1
        Me.optConnectionType.Text = "BF2 R-Con ONLY"
        Me.optConnectionType.TextIndentation = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(13, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Connection Type:"
        '
        'txtPassword
        '
        Me.txtPassword.AllowNegativeNumbers = False
        Me.txtPassword.AutoSize = True
        Me.txtPassword.Location = New System.Drawing.Point(125, 124)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.NumericInputOnly = False
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(96, 21)
        Me.txtPassword.TabIndex = 10
        '
        'txtUsername
        '
        Me.txtUsername.AllowNegativeNumbers = False
        Me.txtUsername.AutoSize = True
        Me.txtUsername.Location = New System.Drawing.Point(13, 124)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.NumericInputOnly = False
        Me.txtUsername.Size = New System.Drawing.Size(104, 21)
        Me.txtUsername.TabIndex = 9
        '
        'txtPort
        '
        Me.txtPort.AllowNegativeNumbers = False
        Me.txtPort.AutoSize = True
        Me.txtPort.Location = New System.Drawing.Point(229, 76)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.NumericInputOnly = False
        Me.txtPort.Size = New System.Drawing.Size(64, 21)
        Me.txtPort.TabIndex = 5
        '
        'txtIP
        '
        Me.txtIP.AllowNegativeNumbers = False
        Me.txtIP.AutoSize = True
        Me.txtIP.Location = New System.Drawing.Point(13, 76)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.NumericInputOnly = False
        Me.txtIP.Size = New System.Drawing.Size(208, 21)
        Me.txtIP.TabIndex = 4
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.Location = New System.Drawing.Point(125, 108)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(56, 13)
        Me.lblPassword.TabIndex = 7
        Me.lblPassword.Text = "Password:"
        '
        'lblUsername
        '
        Me.lblUsername.AutoSize = True
        Me.lblUsername.BackColor = System.Drawing.Color.Transparent
        Me.lblUsername.Location = New System.Drawing.Point(13, 108)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(58, 13)
        Me.lblUsername.TabIndex = 6
        Me.lblUsername.Text = "Username:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(229, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Port:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(13, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "IP Address:"
        '
        'Button
        '
        Me.Button.Location = New System.Drawing.Point(227, 120)
        Me.Button.Name = "Button"
        Me.Button.Size = New System.Drawing.Size(74, 22)
        Me.Button.TabIndex = 8
        Me.Button.Text = "Use Form"
        Me.Button.Visible = False
        '
        'frmLogin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(378, 256)
        Me.Controls.Add(Me.cboServers)
        Me.Controls.Add(Me.UltraGroupBoxCameraSettings)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.btnAddServer)
        Me.Controls.Add(Me.btnDelServer)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.UltraPictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(376, 248)
        Me.Name = "frmLogin"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BF2CC Client"
        CType(Me.dsServerLogins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboServers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBoxCameraSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBoxCameraSettings.ResumeLayout(False)
        Me.UltraGroupBoxCameraSettings.PerformLayout()
        CType(Me.optConnectionType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
