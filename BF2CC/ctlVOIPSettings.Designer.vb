<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlVOIPSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraGroupBoxVOIPSettings = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtClientPort = New ccTextBox
        Me.sldVOIPQuality = New ctlSlider
        Me.txtSharedPassword = New ccTextBox
        Me.chkVOIPExternalServer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtRemotePort = New ccTextBox
        Me.txtRemoteIP = New ccTextBox
        Me.txtServerPort = New ccTextBox
        Me.chkVOIPEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.dsVOIP = New LorlaLio.BF2.Server.Data.dsdVOIP
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.UltraGroupBoxVOIPSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBoxVOIPSettings.SuspendLayout()
        CType(Me.txtClientPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSharedPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemotePort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemoteIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServerPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.dsVOIP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBoxVOIPSettings)
        Me.UltraTabPageControl1.Controls.Add(Me.chkVOIPEnabled)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(2, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(396, 326)
        '
        'UltraGroupBoxVOIPSettings
        '
        Me.UltraGroupBoxVOIPSettings.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.txtClientPort)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.sldVOIPQuality)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.txtSharedPassword)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.chkVOIPExternalServer)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.txtRemotePort)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.txtRemoteIP)
        Me.UltraGroupBoxVOIPSettings.Controls.Add(Me.txtServerPort)
        Me.UltraGroupBoxVOIPSettings.Enabled = False
        Me.UltraGroupBoxVOIPSettings.Location = New System.Drawing.Point(16, 48)
        Me.UltraGroupBoxVOIPSettings.Name = "UltraGroupBoxVOIPSettings"
        Me.UltraGroupBoxVOIPSettings.Size = New System.Drawing.Size(364, 264)
        Me.UltraGroupBoxVOIPSettings.SupportThemes = False
        Me.UltraGroupBoxVOIPSettings.TabIndex = 1
        Me.UltraGroupBoxVOIPSettings.Text = "VOIP Settings"
        '
        'txtClientPort
        '
        Me.txtClientPort.AllowNegativeNumbers = False
        Me.txtClientPort.AutoSize = True
        Me.txtClientPort.Location = New System.Drawing.Point(125, 48)
        Me.txtClientPort.MaxLength = 5
        Me.txtClientPort.Name = "txtClientPort"
        Me.txtClientPort.NumericInputOnly = False
        Me.txtClientPort.Size = New System.Drawing.Size(215, 21)
        Me.txtClientPort.TabIndex = 3
        '
        'sldVOIPQuality
        '
        Me.sldVOIPQuality.BackColor = System.Drawing.SystemColors.Control
        Me.sldVOIPQuality.IsLocked = False
        Me.sldVOIPQuality.IsRankedSetting = False
        Me.sldVOIPQuality.LargeChange = 5
        Me.sldVOIPQuality.Location = New System.Drawing.Point(40, 76)
        Me.sldVOIPQuality.Max = 5
        Me.sldVOIPQuality.Min = 1
        Me.sldVOIPQuality.Name = "sldVOIPQuality"
        Me.sldVOIPQuality.SettingText = "VOIP Quality (Worst = 1, Best = 5, Default = 3)"
        Me.sldVOIPQuality.Size = New System.Drawing.Size(300, 48)
        Me.sldVOIPQuality.SmallChange = 1
        Me.sldVOIPQuality.sValue = "3"
        Me.sldVOIPQuality.TabIndex = 4
        Me.sldVOIPQuality.Tag = "VOIP Quality (Worst = 1, Best = 5, Default = 3)"
        Me.sldVOIPQuality.ToolTipOnToolTip2 = Nothing
        Me.sldVOIPQuality.Value = 3
        '
        'txtSharedPassword
        '
        Me.txtSharedPassword.AllowNegativeNumbers = False
        Me.txtSharedPassword.AutoSize = True
        Me.txtSharedPassword.Enabled = False
        Me.txtSharedPassword.Location = New System.Drawing.Point(125, 224)
        Me.txtSharedPassword.Name = "txtSharedPassword"
        Me.txtSharedPassword.NumericInputOnly = False
        Me.txtSharedPassword.Size = New System.Drawing.Size(215, 21)
        Me.txtSharedPassword.TabIndex = 11
        '
        'chkVOIPExternalServer
        '
        Me.chkVOIPExternalServer.BackColor = System.Drawing.Color.Transparent
        Me.chkVOIPExternalServer.Location = New System.Drawing.Point(12, 140)
        Me.chkVOIPExternalServer.Name = "chkVOIPExternalServer"
        Me.chkVOIPExternalServer.Size = New System.Drawing.Size(218, 24)
        Me.chkVOIPExternalServer.TabIndex = 5
        Me.chkVOIPExternalServer.Text = "Use an External VOIP Server"
        '
        'txtRemotePort
        '
        Me.txtRemotePort.AllowNegativeNumbers = False
        Me.txtRemotePort.AutoSize = True
        Me.txtRemotePort.Enabled = False
        Me.txtRemotePort.Location = New System.Drawing.Point(125, 196)
        Me.txtRemotePort.MaxLength = 5
        Me.txtRemotePort.Name = "txtRemotePort"
        Me.txtRemotePort.NumericInputOnly = False
        Me.txtRemotePort.Size = New System.Drawing.Size(215, 21)
        Me.txtRemotePort.TabIndex = 9
        '
        'txtRemoteIP
        '
        Me.txtRemoteIP.AllowNegativeNumbers = False
        Me.txtRemoteIP.AutoSize = True
        Me.txtRemoteIP.Enabled = False
        Me.txtRemoteIP.Location = New System.Drawing.Point(125, 168)
        Me.txtRemoteIP.Name = "txtRemoteIP"
        Me.txtRemoteIP.NumericInputOnly = False
        Me.txtRemoteIP.Size = New System.Drawing.Size(215, 21)
        Me.txtRemoteIP.TabIndex = 7
        '
        'txtServerPort
        '
        Me.txtServerPort.AllowNegativeNumbers = False
        Me.txtServerPort.AutoSize = True
        Me.txtServerPort.Location = New System.Drawing.Point(125, 20)
        Me.txtServerPort.MaxLength = 5
        Me.txtServerPort.Name = "txtServerPort"
        Me.txtServerPort.NumericInputOnly = False
        Me.txtServerPort.Size = New System.Drawing.Size(215, 21)
        Me.txtServerPort.TabIndex = 1
        '
        'chkVOIPEnabled
        '
        Me.chkVOIPEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkVOIPEnabled.Location = New System.Drawing.Point(16, 20)
        Me.chkVOIPEnabled.Name = "chkVOIPEnabled"
        Me.chkVOIPEnabled.Size = New System.Drawing.Size(218, 24)
        Me.chkVOIPEnabled.TabIndex = 0
        Me.chkVOIPEnabled.Text = "Enable VOIP"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, -24)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(400, 352)
        Me.UltraTabControl1.SupportThemes = False
        Me.UltraTabControl1.TabIndex = 0
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "tab1"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(396, 326)
        '
        'dsVOIP
        '
        Me.dsVOIP.DataSetName = "dsdVOIP"
        Me.dsVOIP.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsVOIP.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 23)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(91, 18)
        Me.UltraLabel1.TabIndex = 12
        Me.UltraLabel1.Text = "BF2 Server Port:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(12, 51)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(91, 18)
        Me.UltraLabel2.TabIndex = 13
        Me.UltraLabel2.Text = "BF2 Client Port:"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.Location = New System.Drawing.Point(12, 171)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(91, 18)
        Me.UltraLabel3.TabIndex = 14
        Me.UltraLabel3.Text = "Remote IP:"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 199)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(113, 18)
        Me.UltraLabel4.TabIndex = 15
        Me.UltraLabel4.Text = "Remote Server Port:"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Location = New System.Drawing.Point(12, 227)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(113, 18)
        Me.UltraLabel5.TabIndex = 16
        Me.UltraLabel5.Text = "Shared Password:"
        '
        'ctlVOIPSettings
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Name = "ctlVOIPSettings"
        Me.Size = New System.Drawing.Size(400, 328)
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.UltraGroupBoxVOIPSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBoxVOIPSettings.ResumeLayout(False)
        CType(Me.txtClientPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSharedPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemotePort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemoteIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServerPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.dsVOIP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkVOIPEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtServerPort As ccTextBox
    Friend WithEvents chkVOIPExternalServer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRemotePort As ccTextBox
    Friend WithEvents txtRemoteIP As ccTextBox
    Friend WithEvents txtSharedPassword As ccTextBox
    Friend WithEvents sldVOIPQuality As ctlSlider
    Friend WithEvents UltraGroupBoxVOIPSettings As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents dsVOIP As LorlaLio.BF2.Server.Data.dsdVOIP
    Friend WithEvents txtClientPort As ccTextBox
End Class
