<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutoAdmin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnApplyChanges As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancelChanges As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents chkSwitchTeams As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkAutoMessagesEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents grdMessages As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lstBannedWords As System.Windows.Forms.ListBox
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UpDownKicksBeforeBan As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UpDownWarnsBeforeKick As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents btnAddLiteral As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddWild As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtBannedWords As ccTextBox
    Friend WithEvents chkBannedWordsEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents sldSmartBalanceThreshold As ctlSlider
    Friend WithEvents chkHighPingWarnings As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtClanTag As ccTextBox
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpHighPing As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpIdlePlayer As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents grpSmartBalance As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents chkHighPingEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkIdlePlayerKick As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSmartBalanceEnabled As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents sldIdleTime As ctlSlider
    Friend WithEvents sldHighPing As ctlSlider
    Friend WithEvents btnDeleteUser As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtAutoMessageDelay As ccTextBox
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnBannedWord As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBannedWordLiteral As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UpDownTKsBeforeBan As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UpDownTKsBeforeKick As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpTKPunish As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents chkTKPunish As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkNegativeScoreKick As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents grpNegativeScoreKick As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents sldNegativeScoreKick As ctlSlider
    Friend WithEvents chkRandomizeTeams As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAutoAdmin))
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("AutoMessages", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AutoMessageID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Message")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("FrequencyMinutes")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Enabled")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkRandomizeTeams = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkNegativeScoreKick = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grpNegativeScoreKick = New Infragistics.Win.Misc.UltraGroupBox
        Me.sldNegativeScoreKick = New ctlSlider
        Me.chkTKPunish = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grpTKPunish = New Infragistics.Win.Misc.UltraGroupBox
        Me.UpDownTKsBeforeBan = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UpDownTKsBeforeKick = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.chkSmartBalanceEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkIdlePlayerKick = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkHighPingEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grpHighPing = New Infragistics.Win.Misc.UltraGroupBox
        Me.sldHighPing = New ctlSlider
        Me.chkHighPingWarnings = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grpIdlePlayer = New Infragistics.Win.Misc.UltraGroupBox
        Me.sldIdleTime = New ctlSlider
        Me.grpSmartBalance = New Infragistics.Win.Misc.UltraGroupBox
        Me.sldSmartBalanceThreshold = New ctlSlider
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.txtClanTag = New ccTextBox
        Me.chkSwitchTeams = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.txtAutoMessageDelay = New ccTextBox
        Me.btnDeleteUser = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.chkAutoMessagesEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.grdMessages = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnBannedWordLiteral = New Infragistics.Win.Misc.UltraButton
        Me.btnBannedWord = New Infragistics.Win.Misc.UltraButton
        Me.UpDownKicksBeforeBan = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.UpDownWarnsBeforeKick = New Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Me.btnExport = New Infragistics.Win.Misc.UltraButton
        Me.btnImport = New Infragistics.Win.Misc.UltraButton
        Me.btnClear = New Infragistics.Win.Misc.UltraButton
        Me.btnDelete = New Infragistics.Win.Misc.UltraButton
        Me.lstBannedWords = New System.Windows.Forms.ListBox
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.btnAddLiteral = New Infragistics.Win.Misc.UltraButton
        Me.btnAddWild = New Infragistics.Win.Misc.UltraButton
        Me.txtBannedWords = New ccTextBox
        Me.chkBannedWordsEnabled = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.btnApplyChanges = New Infragistics.Win.Misc.UltraButton
        Me.btnCancelChanges = New Infragistics.Win.Misc.UltraButton
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grpNegativeScoreKick, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNegativeScoreKick.SuspendLayout()
        CType(Me.grpTKPunish, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTKPunish.SuspendLayout()
        CType(Me.UpDownTKsBeforeBan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownTKsBeforeKick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHighPing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHighPing.SuspendLayout()
        CType(Me.grpIdlePlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIdlePlayer.SuspendLayout()
        CType(Me.grpSmartBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSmartBalance.SuspendLayout()
        CType(Me.txtClanTag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.txtAutoMessageDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.UpDownKicksBeforeBan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownWarnsBeforeKick, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBannedWords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.AutoScrollMargin = New System.Drawing.Size(0, 15)
        Me.UltraTabPageControl1.Controls.Add(Me.chkRandomizeTeams)
        Me.UltraTabPageControl1.Controls.Add(Me.chkNegativeScoreKick)
        Me.UltraTabPageControl1.Controls.Add(Me.grpNegativeScoreKick)
        Me.UltraTabPageControl1.Controls.Add(Me.chkTKPunish)
        Me.UltraTabPageControl1.Controls.Add(Me.grpTKPunish)
        Me.UltraTabPageControl1.Controls.Add(Me.chkSmartBalanceEnabled)
        Me.UltraTabPageControl1.Controls.Add(Me.chkIdlePlayerKick)
        Me.UltraTabPageControl1.Controls.Add(Me.chkHighPingEnabled)
        Me.UltraTabPageControl1.Controls.Add(Me.grpHighPing)
        Me.UltraTabPageControl1.Controls.Add(Me.grpIdlePlayer)
        Me.UltraTabPageControl1.Controls.Add(Me.grpSmartBalance)
        Me.UltraTabPageControl1.Controls.Add(Me.chkSwitchTeams)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(0, 24)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(372, 572)
        '
        'chkRandomizeTeams
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkRandomizeTeams.Appearance = Appearance1
        Me.chkRandomizeTeams.BackColor = System.Drawing.Color.Transparent
        Me.chkRandomizeTeams.Enabled = False
        Me.chkRandomizeTeams.Location = New System.Drawing.Point(40, 496)
        Me.chkRandomizeTeams.Name = "chkRandomizeTeams"
        Me.chkRandomizeTeams.Size = New System.Drawing.Size(184, 16)
        Me.chkRandomizeTeams.TabIndex = 11
        Me.chkRandomizeTeams.Text = "Randomize Teams on Swap"
        '
        'chkNegativeScoreKick
        '
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkNegativeScoreKick.Appearance = Appearance2
        Me.chkNegativeScoreKick.BackColor = System.Drawing.Color.Transparent
        Me.chkNegativeScoreKick.Location = New System.Drawing.Point(20, 388)
        Me.chkNegativeScoreKick.Name = "chkNegativeScoreKick"
        Me.chkNegativeScoreKick.Size = New System.Drawing.Size(16, 16)
        Me.chkNegativeScoreKick.TabIndex = 9
        '
        'grpNegativeScoreKick
        '
        Me.grpNegativeScoreKick.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.grpNegativeScoreKick.Appearance = Appearance3
        Me.grpNegativeScoreKick.Controls.Add(Me.sldNegativeScoreKick)
        Me.grpNegativeScoreKick.Enabled = False
        Me.grpNegativeScoreKick.Location = New System.Drawing.Point(8, 388)
        Me.grpNegativeScoreKick.Name = "grpNegativeScoreKick"
        Me.grpNegativeScoreKick.Size = New System.Drawing.Size(348, 80)
        Me.grpNegativeScoreKick.SupportThemes = False
        Me.grpNegativeScoreKick.TabIndex = 8
        Me.grpNegativeScoreKick.Text = "       Enable Negative Score Kick"
        '
        'sldNegativeScoreKick
        '
        Me.sldNegativeScoreKick.IsLocked = False
        Me.sldNegativeScoreKick.IsRankedSetting = False
        Me.sldNegativeScoreKick.LargeChange = 5
        Me.sldNegativeScoreKick.Location = New System.Drawing.Point(28, 20)
        Me.sldNegativeScoreKick.Max = -2
        Me.sldNegativeScoreKick.Min = -30
        Me.sldNegativeScoreKick.Name = "sldNegativeScoreKick"
        Me.sldNegativeScoreKick.SettingText = "Kick When a Player's Score goes Below:"
        Me.sldNegativeScoreKick.Size = New System.Drawing.Size(300, 48)
        Me.sldNegativeScoreKick.SmallChange = 1
        Me.sldNegativeScoreKick.sValue = "-2"
        Me.sldNegativeScoreKick.TabIndex = 0
        Me.sldNegativeScoreKick.Tag = "Kick When a Player's Score goes Below:"
        Me.sldNegativeScoreKick.ToolTipOnToolTip2 = Nothing
        Me.sldNegativeScoreKick.Value = -2
        '
        'chkTKPunish
        '
        Appearance4.BackColor = System.Drawing.SystemColors.Control
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkTKPunish.Appearance = Appearance4
        Me.chkTKPunish.BackColor = System.Drawing.Color.Transparent
        Me.chkTKPunish.Location = New System.Drawing.Point(20, 308)
        Me.chkTKPunish.Name = "chkTKPunish"
        Me.chkTKPunish.Size = New System.Drawing.Size(16, 16)
        Me.chkTKPunish.TabIndex = 7
        '
        'grpTKPunish
        '
        Me.grpTKPunish.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.grpTKPunish.Appearance = Appearance5
        Me.grpTKPunish.Controls.Add(Me.UpDownTKsBeforeBan)
        Me.grpTKPunish.Controls.Add(Me.UpDownTKsBeforeKick)
        Me.grpTKPunish.Controls.Add(Me.UltraLabel6)
        Me.grpTKPunish.Controls.Add(Me.UltraLabel7)
        Me.grpTKPunish.Enabled = False
        Me.grpTKPunish.Location = New System.Drawing.Point(8, 308)
        Me.grpTKPunish.Name = "grpTKPunish"
        Me.grpTKPunish.Size = New System.Drawing.Size(340, 72)
        Me.grpTKPunish.SupportThemes = False
        Me.grpTKPunish.TabIndex = 6
        Me.grpTKPunish.Text = "       Enable BF2CC Kicks/Bans for Punished TK's"
        '
        'UpDownTKsBeforeBan
        '
        Appearance6.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UpDownTKsBeforeBan.Appearance = Appearance6
        Me.UpDownTKsBeforeBan.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UpDownTKsBeforeBan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.UpDownTKsBeforeBan.Location = New System.Drawing.Point(208, 44)
        Me.UpDownTKsBeforeBan.MaxValue = 50
        Me.UpDownTKsBeforeBan.MinValue = 0
        Me.UpDownTKsBeforeBan.Name = "UpDownTKsBeforeBan"
        Me.UpDownTKsBeforeBan.PromptChar = " "c
        Me.UpDownTKsBeforeBan.Size = New System.Drawing.Size(120, 19)
        Me.UpDownTKsBeforeBan.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.UpDownTKsBeforeBan.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.UpDownTKsBeforeBan.TabIndex = 2
        Me.UpDownTKsBeforeBan.Value = 1
        '
        'UpDownTKsBeforeKick
        '
        Appearance7.ForeColor = System.Drawing.Color.Black
        Appearance7.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UpDownTKsBeforeKick.Appearance = Appearance7
        Me.UpDownTKsBeforeKick.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UpDownTKsBeforeKick.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.UpDownTKsBeforeKick.Location = New System.Drawing.Point(208, 20)
        Me.UpDownTKsBeforeKick.MaxValue = 50
        Me.UpDownTKsBeforeKick.MinValue = 0
        Me.UpDownTKsBeforeKick.Name = "UpDownTKsBeforeKick"
        Me.UpDownTKsBeforeKick.PromptChar = " "c
        Me.UpDownTKsBeforeKick.Size = New System.Drawing.Size(120, 19)
        Me.UpDownTKsBeforeKick.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.UpDownTKsBeforeKick.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.UpDownTKsBeforeKick.TabIndex = 0
        Me.UpDownTKsBeforeKick.Value = 1
        '
        'UltraLabel6
        '
        Appearance8.BackColor = System.Drawing.SystemColors.Control
        Appearance8.BackColor2 = System.Drawing.Color.White
        Appearance8.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel6.Appearance = Appearance8
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(28, 49)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(139, 14)
        Me.UltraLabel6.TabIndex = 3
        Me.UltraLabel6.Text = "Punished TK's Before Ban:"
        '
        'UltraLabel7
        '
        Appearance9.BackColor = System.Drawing.SystemColors.Control
        Appearance9.BackColor2 = System.Drawing.Color.White
        Appearance9.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel7.Appearance = Appearance9
        Me.UltraLabel7.AutoSize = True
        Me.UltraLabel7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(28, 25)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(140, 14)
        Me.UltraLabel7.TabIndex = 1
        Me.UltraLabel7.Text = "Punished TK's before Kick:"
        '
        'chkSmartBalanceEnabled
        '
        Appearance10.BackColor = System.Drawing.SystemColors.Control
        Appearance10.BackColor2 = System.Drawing.Color.White
        Appearance10.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkSmartBalanceEnabled.Appearance = Appearance10
        Me.chkSmartBalanceEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkSmartBalanceEnabled.Location = New System.Drawing.Point(20, 4)
        Me.chkSmartBalanceEnabled.Name = "chkSmartBalanceEnabled"
        Me.chkSmartBalanceEnabled.Size = New System.Drawing.Size(16, 16)
        Me.chkSmartBalanceEnabled.TabIndex = 0
        '
        'chkIdlePlayerKick
        '
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.Color.White
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkIdlePlayerKick.Appearance = Appearance11
        Me.chkIdlePlayerKick.BackColor = System.Drawing.Color.Transparent
        Me.chkIdlePlayerKick.Location = New System.Drawing.Point(20, 132)
        Me.chkIdlePlayerKick.Name = "chkIdlePlayerKick"
        Me.chkIdlePlayerKick.Size = New System.Drawing.Size(16, 16)
        Me.chkIdlePlayerKick.TabIndex = 2
        '
        'chkHighPingEnabled
        '
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.Color.White
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkHighPingEnabled.Appearance = Appearance12
        Me.chkHighPingEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkHighPingEnabled.Location = New System.Drawing.Point(20, 212)
        Me.chkHighPingEnabled.Name = "chkHighPingEnabled"
        Me.chkHighPingEnabled.Size = New System.Drawing.Size(16, 16)
        Me.chkHighPingEnabled.TabIndex = 4
        '
        'grpHighPing
        '
        Me.grpHighPing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.BackColor = System.Drawing.SystemColors.Control
        Appearance13.BackColor2 = System.Drawing.Color.White
        Appearance13.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.grpHighPing.Appearance = Appearance13
        Me.grpHighPing.Controls.Add(Me.sldHighPing)
        Me.grpHighPing.Controls.Add(Me.chkHighPingWarnings)
        Me.grpHighPing.Enabled = False
        Me.grpHighPing.Location = New System.Drawing.Point(8, 212)
        Me.grpHighPing.Name = "grpHighPing"
        Me.grpHighPing.Size = New System.Drawing.Size(340, 92)
        Me.grpHighPing.SupportThemes = False
        Me.grpHighPing.TabIndex = 5
        Me.grpHighPing.Text = "       Enable High Ping Kick"
        '
        'sldHighPing
        '
        Me.sldHighPing.IsLocked = False
        Me.sldHighPing.IsRankedSetting = False
        Me.sldHighPing.LargeChange = 5
        Me.sldHighPing.Location = New System.Drawing.Point(28, 20)
        Me.sldHighPing.Max = 1000
        Me.sldHighPing.Min = 10
        Me.sldHighPing.Name = "sldHighPing"
        Me.sldHighPing.SettingText = "High Ping Threshold:"
        Me.sldHighPing.Size = New System.Drawing.Size(300, 48)
        Me.sldHighPing.SmallChange = 1
        Me.sldHighPing.sValue = "50"
        Me.sldHighPing.TabIndex = 0
        Me.sldHighPing.Tag = "High Ping Threshold:"
        Me.sldHighPing.ToolTipOnToolTip2 = Nothing
        Me.sldHighPing.Value = 50
        '
        'chkHighPingWarnings
        '
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkHighPingWarnings.Appearance = Appearance14
        Me.chkHighPingWarnings.BackColor = System.Drawing.Color.Transparent
        Me.chkHighPingWarnings.Location = New System.Drawing.Point(28, 72)
        Me.chkHighPingWarnings.Name = "chkHighPingWarnings"
        Me.chkHighPingWarnings.Size = New System.Drawing.Size(132, 16)
        Me.chkHighPingWarnings.TabIndex = 1
        Me.chkHighPingWarnings.Text = "Show Ping Warnings"
        Me.chkHighPingWarnings.Visible = False
        '
        'grpIdlePlayer
        '
        Me.grpIdlePlayer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.BackColor = System.Drawing.SystemColors.Control
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.grpIdlePlayer.Appearance = Appearance15
        Me.grpIdlePlayer.Controls.Add(Me.sldIdleTime)
        Me.grpIdlePlayer.Enabled = False
        Me.grpIdlePlayer.Location = New System.Drawing.Point(8, 132)
        Me.grpIdlePlayer.Name = "grpIdlePlayer"
        Me.grpIdlePlayer.Size = New System.Drawing.Size(340, 76)
        Me.grpIdlePlayer.SupportThemes = False
        Me.grpIdlePlayer.TabIndex = 3
        Me.grpIdlePlayer.Text = "       Enable Idle Player Kick"
        '
        'sldIdleTime
        '
        Me.sldIdleTime.IsLocked = False
        Me.sldIdleTime.IsRankedSetting = False
        Me.sldIdleTime.LargeChange = 5
        Me.sldIdleTime.Location = New System.Drawing.Point(28, 20)
        Me.sldIdleTime.Max = 60
        Me.sldIdleTime.Min = 1
        Me.sldIdleTime.Name = "sldIdleTime"
        Me.sldIdleTime.SettingText = "Max Idle Time(Min):"
        Me.sldIdleTime.Size = New System.Drawing.Size(300, 48)
        Me.sldIdleTime.SmallChange = 1
        Me.sldIdleTime.sValue = "3"
        Me.sldIdleTime.TabIndex = 0
        Me.sldIdleTime.Tag = "Max Idle Time(Min):"
        Me.sldIdleTime.ToolTipOnToolTip2 = Nothing
        Me.sldIdleTime.Value = 3
        '
        'grpSmartBalance
        '
        Me.grpSmartBalance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.Color.White
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.grpSmartBalance.Appearance = Appearance16
        Me.grpSmartBalance.Controls.Add(Me.sldSmartBalanceThreshold)
        Me.grpSmartBalance.Controls.Add(Me.UltraLabel1)
        Me.grpSmartBalance.Controls.Add(Me.txtClanTag)
        Me.grpSmartBalance.Enabled = False
        Me.grpSmartBalance.Location = New System.Drawing.Point(8, 4)
        Me.grpSmartBalance.Name = "grpSmartBalance"
        Me.grpSmartBalance.Size = New System.Drawing.Size(340, 124)
        Me.grpSmartBalance.SupportThemes = False
        Me.grpSmartBalance.TabIndex = 1
        Me.grpSmartBalance.Text = "       Enable Smart Balance"
        '
        'sldSmartBalanceThreshold
        '
        Me.sldSmartBalanceThreshold.IsLocked = False
        Me.sldSmartBalanceThreshold.IsRankedSetting = False
        Me.sldSmartBalanceThreshold.LargeChange = 5
        Me.sldSmartBalanceThreshold.Location = New System.Drawing.Point(28, 20)
        Me.sldSmartBalanceThreshold.Max = 64
        Me.sldSmartBalanceThreshold.Min = 2
        Me.sldSmartBalanceThreshold.Name = "sldSmartBalanceThreshold"
        Me.sldSmartBalanceThreshold.SettingText = "Smart Balance Threshold"
        Me.sldSmartBalanceThreshold.Size = New System.Drawing.Size(300, 48)
        Me.sldSmartBalanceThreshold.SmallChange = 1
        Me.sldSmartBalanceThreshold.sValue = "2"
        Me.sldSmartBalanceThreshold.TabIndex = 0
        Me.sldSmartBalanceThreshold.Tag = "Smart Balance Threshold"
        Me.sldSmartBalanceThreshold.ToolTipOnToolTip2 = Nothing
        Me.sldSmartBalanceThreshold.Value = 2
        '
        'UltraLabel1
        '
        Appearance17.BackColor = System.Drawing.SystemColors.Control
        Appearance17.BackColor2 = System.Drawing.Color.White
        Appearance17.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance17.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel1.Appearance = Appearance17
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Location = New System.Drawing.Point(28, 76)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(221, 14)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Text = "Give Highest Priority to the Following Tags:"
        Me.ToolTip.SetToolTip(Me.UltraLabel1, "Insert your Clan tag(s) here, seperated by commas")
        '
        'txtClanTag
        '
        Me.txtClanTag.AllowNegativeNumbers = False
        Me.txtClanTag.Location = New System.Drawing.Point(28, 92)
        Me.txtClanTag.MaxLength = 2048
        Me.txtClanTag.Name = "txtClanTag"
        Me.txtClanTag.NumericInputOnly = False
        Me.txtClanTag.Size = New System.Drawing.Size(300, 21)
        Me.txtClanTag.TabIndex = 2
        '
        'chkSwitchTeams
        '
        Appearance18.BackColor = System.Drawing.SystemColors.Control
        Appearance18.BackColor2 = System.Drawing.Color.White
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkSwitchTeams.Appearance = Appearance18
        Me.chkSwitchTeams.BackColor = System.Drawing.Color.Transparent
        Me.chkSwitchTeams.Location = New System.Drawing.Point(20, 476)
        Me.chkSwitchTeams.Name = "chkSwitchTeams"
        Me.chkSwitchTeams.Size = New System.Drawing.Size(184, 16)
        Me.chkSwitchTeams.TabIndex = 10
        Me.chkSwitchTeams.Text = "Switch Teams at End of Round"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.AutoScroll = True
        Me.UltraTabPageControl2.AutoScrollMargin = New System.Drawing.Size(0, 18)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel4)
        Me.UltraTabPageControl2.Controls.Add(Me.txtAutoMessageDelay)
        Me.UltraTabPageControl2.Controls.Add(Me.btnDeleteUser)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraLabel5)
        Me.UltraTabPageControl2.Controls.Add(Me.chkAutoMessagesEnabled)
        Me.UltraTabPageControl2.Controls.Add(Me.grdMessages)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(372, 572)
        '
        'UltraLabel4
        '
        Appearance19.BackColor = System.Drawing.SystemColors.Control
        Appearance19.BackColor2 = System.Drawing.Color.White
        Appearance19.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel4.Appearance = Appearance19
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(160, 10)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(65, 14)
        Me.UltraLabel4.TabIndex = 1
        Me.UltraLabel4.Text = "Delay (sec):"
        Me.UltraLabel4.Visible = False
        '
        'txtAutoMessageDelay
        '
        Me.txtAutoMessageDelay.AllowNegativeNumbers = False
        Me.txtAutoMessageDelay.Location = New System.Drawing.Point(232, 4)
        Me.txtAutoMessageDelay.MaxLength = 4
        Me.txtAutoMessageDelay.Name = "txtAutoMessageDelay"
        Me.txtAutoMessageDelay.NumericInputOnly = False
        Me.txtAutoMessageDelay.Size = New System.Drawing.Size(44, 21)
        Me.txtAutoMessageDelay.TabIndex = 2
        Me.txtAutoMessageDelay.Visible = False
        '
        'btnDeleteUser
        '
        Me.btnDeleteUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.Image = resources.GetObject("Appearance20.Image")
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDeleteUser.Appearance = Appearance20
        Me.btnDeleteUser.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnDeleteUser.ImageSize = New System.Drawing.Size(13, 13)
        Me.btnDeleteUser.Location = New System.Drawing.Point(204, 528)
        Me.btnDeleteUser.Name = "btnDeleteUser"
        Me.btnDeleteUser.Padding = New System.Drawing.Size(2, 0)
        Me.btnDeleteUser.ShowFocusRect = False
        Me.btnDeleteUser.ShowOutline = False
        Me.btnDeleteUser.Size = New System.Drawing.Size(164, 28)
        Me.btnDeleteUser.SupportThemes = False
        Me.btnDeleteUser.TabIndex = 5
        Me.btnDeleteUser.Text = "Delete Selected Messages"
        '
        'UltraLabel5
        '
        Appearance21.BackColor = System.Drawing.SystemColors.Control
        Appearance21.BackColor2 = System.Drawing.Color.White
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel5.Appearance = Appearance21
        Me.UltraLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel5.Location = New System.Drawing.Point(0, 28)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(340, 24)
        Me.UltraLabel5.TabIndex = 3
        Me.UltraLabel5.Text = "NOTE: You can use a PIPE symbol ""|"" to wrap your message onto multiple lines. It is located on the backslash key"
        '
        'chkAutoMessagesEnabled
        '
        Appearance22.BackColor = System.Drawing.SystemColors.Control
        Appearance22.BackColor2 = System.Drawing.Color.White
        Appearance22.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance22.FontData.BoldAsString = "True"
        Me.chkAutoMessagesEnabled.Appearance = Appearance22
        Me.chkAutoMessagesEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoMessagesEnabled.Location = New System.Drawing.Point(4, 8)
        Me.chkAutoMessagesEnabled.Name = "chkAutoMessagesEnabled"
        Me.chkAutoMessagesEnabled.Size = New System.Drawing.Size(152, 16)
        Me.chkAutoMessagesEnabled.TabIndex = 0
        Me.chkAutoMessagesEnabled.Text = "Enable Auto-Messages"
        '
        'grdMessages
        '
        Me.grdMessages.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.Color.White
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.grdMessages.DisplayLayout.Appearance = Appearance23
        Me.grdMessages.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(23, 0)
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn1.Width = 36
        UltraGridColumn2.Header.VisiblePosition = 3
        UltraGridColumn2.MaxLength = 243
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Width = 160
        UltraGridColumn3.Format = ""
        UltraGridColumn3.Header.Caption = "Delay (sec)"
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.MaskInput = "9999"
        UltraGridColumn3.MaxLength = 4
        UltraGridColumn3.NullText = "120"
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(47, 0)
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn3.Width = 35
        Appearance24.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn4.Header.Appearance = Appearance24
        UltraGridColumn4.Header.VisiblePosition = 1
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(24, 0)
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn4.Width = 48
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4})
        UltraGridBand1.UseRowLayout = True
        Me.grdMessages.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.grdMessages.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdMessages.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance25.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance25.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance25.BorderColor = System.Drawing.SystemColors.Window
        Me.grdMessages.DisplayLayout.GroupByBox.Appearance = Appearance25
        Appearance26.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdMessages.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance26
        Me.grdMessages.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance27.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance27.BackColor2 = System.Drawing.SystemColors.Control
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance27.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdMessages.DisplayLayout.GroupByBox.PromptAppearance = Appearance27
        Me.grdMessages.DisplayLayout.MaxColScrollRegions = 1
        Me.grdMessages.DisplayLayout.MaxRowScrollRegions = 1
        Appearance28.BackColor = System.Drawing.SystemColors.Window
        Appearance28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grdMessages.DisplayLayout.Override.ActiveCellAppearance = Appearance28
        Appearance29.BackColor = System.Drawing.SystemColors.Highlight
        Appearance29.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdMessages.DisplayLayout.Override.ActiveRowAppearance = Appearance29
        Me.grdMessages.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.grdMessages.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdMessages.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdMessages.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdMessages.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdMessages.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance30.BackColor = System.Drawing.SystemColors.Window
        Me.grdMessages.DisplayLayout.Override.CardAreaAppearance = Appearance30
        Appearance31.BorderColor = System.Drawing.Color.Silver
        Appearance31.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdMessages.DisplayLayout.Override.CellAppearance = Appearance31
        Me.grdMessages.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.grdMessages.DisplayLayout.Override.CellPadding = 0
        Appearance32.BackColor = System.Drawing.SystemColors.Control
        Appearance32.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance32.BorderColor = System.Drawing.SystemColors.Window
        Me.grdMessages.DisplayLayout.Override.GroupByRowAppearance = Appearance32
        Appearance33.TextHAlign = Infragistics.Win.HAlign.Left
        Me.grdMessages.DisplayLayout.Override.HeaderAppearance = Appearance33
        Me.grdMessages.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.[Select]
        Me.grdMessages.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance34.BackColor = System.Drawing.Color.Transparent
        Appearance34.BorderColor = System.Drawing.Color.Silver
        Me.grdMessages.DisplayLayout.Override.RowAppearance = Appearance34
        Me.grdMessages.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdMessages.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance35.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdMessages.DisplayLayout.Override.TemplateAddRowAppearance = Appearance35
        Me.grdMessages.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdMessages.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdMessages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdMessages.Location = New System.Drawing.Point(0, 60)
        Me.grdMessages.Name = "grdMessages"
        Me.grdMessages.Size = New System.Drawing.Size(368, 457)
        Me.grdMessages.TabIndex = 4
        Me.grdMessages.Text = "Auto-Messages"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.AutoScroll = True
        Me.UltraTabPageControl3.Controls.Add(Me.btnBannedWordLiteral)
        Me.UltraTabPageControl3.Controls.Add(Me.btnBannedWord)
        Me.UltraTabPageControl3.Controls.Add(Me.UpDownKicksBeforeBan)
        Me.UltraTabPageControl3.Controls.Add(Me.UpDownWarnsBeforeKick)
        Me.UltraTabPageControl3.Controls.Add(Me.btnExport)
        Me.UltraTabPageControl3.Controls.Add(Me.btnImport)
        Me.UltraTabPageControl3.Controls.Add(Me.btnClear)
        Me.UltraTabPageControl3.Controls.Add(Me.btnDelete)
        Me.UltraTabPageControl3.Controls.Add(Me.lstBannedWords)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel3)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl3.Controls.Add(Me.btnAddLiteral)
        Me.UltraTabPageControl3.Controls.Add(Me.btnAddWild)
        Me.UltraTabPageControl3.Controls.Add(Me.txtBannedWords)
        Me.UltraTabPageControl3.Controls.Add(Me.chkBannedWordsEnabled)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(372, 572)
        '
        'btnBannedWordLiteral
        '
        Me.btnBannedWordLiteral.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnBannedWordLiteral.Location = New System.Drawing.Point(176, 112)
        Me.btnBannedWordLiteral.Name = "btnBannedWordLiteral"
        Me.btnBannedWordLiteral.Size = New System.Drawing.Size(152, 24)
        Me.btnBannedWordLiteral.SupportThemes = False
        Me.btnBannedWordLiteral.TabIndex = 10
        Me.btnBannedWordLiteral.Text = "Add as Insta-Ban Literal **"
        '
        'btnBannedWord
        '
        Me.btnBannedWord.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnBannedWord.Location = New System.Drawing.Point(176, 84)
        Me.btnBannedWord.Name = "btnBannedWord"
        Me.btnBannedWord.Size = New System.Drawing.Size(152, 24)
        Me.btnBannedWord.SupportThemes = False
        Me.btnBannedWord.TabIndex = 8
        Me.btnBannedWord.Text = "Add as Insta-Ban Wild *"
        '
        'UpDownKicksBeforeBan
        '
        Appearance36.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UpDownKicksBeforeBan.Appearance = Appearance36
        Me.UpDownKicksBeforeBan.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UpDownKicksBeforeBan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.UpDownKicksBeforeBan.Location = New System.Drawing.Point(264, 28)
        Me.UpDownKicksBeforeBan.MaxValue = 10
        Me.UpDownKicksBeforeBan.MinValue = 0
        Me.UpDownKicksBeforeBan.Name = "UpDownKicksBeforeBan"
        Me.UpDownKicksBeforeBan.PromptChar = " "c
        Me.UpDownKicksBeforeBan.Size = New System.Drawing.Size(60, 19)
        Me.UpDownKicksBeforeBan.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.UpDownKicksBeforeBan.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.UpDownKicksBeforeBan.TabIndex = 3
        Me.UpDownKicksBeforeBan.Value = 1
        '
        'UpDownWarnsBeforeKick
        '
        Appearance37.ForeColor = System.Drawing.Color.Black
        Appearance37.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UpDownWarnsBeforeKick.Appearance = Appearance37
        Me.UpDownWarnsBeforeKick.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UpDownWarnsBeforeKick.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Me.UpDownWarnsBeforeKick.Location = New System.Drawing.Point(104, 28)
        Me.UpDownWarnsBeforeKick.MaxValue = 10
        Me.UpDownWarnsBeforeKick.MinValue = 0
        Me.UpDownWarnsBeforeKick.Name = "UpDownWarnsBeforeKick"
        Me.UpDownWarnsBeforeKick.PromptChar = " "c
        Me.UpDownWarnsBeforeKick.Size = New System.Drawing.Size(60, 19)
        Me.UpDownWarnsBeforeKick.SpinButtonAlignment = Infragistics.Win.ButtonAlignment.Right
        Me.UpDownWarnsBeforeKick.SpinButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.UpDownWarnsBeforeKick.TabIndex = 1
        Me.UpDownWarnsBeforeKick.Value = 1
        '
        'btnExport
        '
        Me.btnExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnExport.Location = New System.Drawing.Point(176, 172)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(152, 24)
        Me.btnExport.SupportThemes = False
        Me.btnExport.TabIndex = 12
        Me.btnExport.Text = "Export to *.txt File"
        '
        'btnImport
        '
        Me.btnImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnImport.Location = New System.Drawing.Point(176, 140)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(152, 24)
        Me.btnImport.SupportThemes = False
        Me.btnImport.TabIndex = 11
        Me.btnImport.Text = "Import from *.txt File"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnClear.Location = New System.Drawing.Point(176, 532)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(152, 24)
        Me.btnClear.SupportThemes = False
        Me.btnClear.TabIndex = 14
        Me.btnClear.Text = "Clear Banned Words"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnDelete.Location = New System.Drawing.Point(176, 500)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(152, 24)
        Me.btnDelete.SupportThemes = False
        Me.btnDelete.TabIndex = 13
        Me.btnDelete.Text = "Delete Selected Words"
        '
        'lstBannedWords
        '
        Me.lstBannedWords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstBannedWords.BackColor = System.Drawing.Color.White
        Me.lstBannedWords.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstBannedWords.Location = New System.Drawing.Point(4, 88)
        Me.lstBannedWords.Name = "lstBannedWords"
        Me.lstBannedWords.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstBannedWords.Size = New System.Drawing.Size(164, 431)
        Me.lstBannedWords.Sorted = True
        Me.lstBannedWords.TabIndex = 9
        '
        'UltraLabel3
        '
        Appearance38.BackColor = System.Drawing.SystemColors.Control
        Appearance38.BackColor2 = System.Drawing.Color.White
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel3.Appearance = Appearance38
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(175, 32)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(94, 14)
        Me.UltraLabel3.TabIndex = 4
        Me.UltraLabel3.Text = "Kicks Before Ban:"
        '
        'UltraLabel2
        '
        Appearance39.BackColor = System.Drawing.SystemColors.Control
        Appearance39.BackColor2 = System.Drawing.Color.White
        Appearance39.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance39.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel2.Appearance = Appearance39
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(8, 32)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(101, 14)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "Warns Before Kick:"
        '
        'btnAddLiteral
        '
        Me.btnAddLiteral.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnAddLiteral.Location = New System.Drawing.Point(252, 56)
        Me.btnAddLiteral.Name = "btnAddLiteral"
        Me.btnAddLiteral.Size = New System.Drawing.Size(76, 24)
        Me.btnAddLiteral.SupportThemes = False
        Me.btnAddLiteral.TabIndex = 7
        Me.btnAddLiteral.Text = "Add Literal"
        '
        'btnAddWild
        '
        Me.btnAddWild.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnAddWild.Location = New System.Drawing.Point(176, 56)
        Me.btnAddWild.Name = "btnAddWild"
        Me.btnAddWild.Size = New System.Drawing.Size(72, 24)
        Me.btnAddWild.SupportThemes = False
        Me.btnAddWild.TabIndex = 6
        Me.btnAddWild.Text = "Add Wild"
        '
        'txtBannedWords
        '
        Me.txtBannedWords.AllowNegativeNumbers = False
        Me.txtBannedWords.Location = New System.Drawing.Point(4, 56)
        Me.txtBannedWords.MaxLength = 20
        Me.txtBannedWords.Name = "txtBannedWords"
        Me.txtBannedWords.NumericInputOnly = False
        Me.txtBannedWords.Size = New System.Drawing.Size(164, 21)
        Me.txtBannedWords.TabIndex = 5
        '
        'chkBannedWordsEnabled
        '
        Appearance40.BackColor = System.Drawing.SystemColors.Control
        Appearance40.BackColor2 = System.Drawing.Color.White
        Appearance40.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance40.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance40.FontData.BoldAsString = "True"
        Me.chkBannedWordsEnabled.Appearance = Appearance40
        Me.chkBannedWordsEnabled.BackColor = System.Drawing.Color.Transparent
        Me.chkBannedWordsEnabled.Location = New System.Drawing.Point(8, 8)
        Me.chkBannedWordsEnabled.Name = "chkBannedWordsEnabled"
        Me.chkBannedWordsEnabled.Size = New System.Drawing.Size(280, 16)
        Me.chkBannedWordsEnabled.TabIndex = 0
        Me.chkBannedWordsEnabled.Text = "Enable Banned Words Filtering"
        '
        'btnApplyChanges
        '
        Me.btnApplyChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.Image = resources.GetObject("Appearance41.Image")
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance41.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance41.TextHAlign = Infragistics.Win.HAlign.Center
        Me.btnApplyChanges.Appearance = Appearance41
        Me.btnApplyChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnApplyChanges.Location = New System.Drawing.Point(376, 24)
        Me.btnApplyChanges.Name = "btnApplyChanges"
        Me.btnApplyChanges.ShowFocusRect = False
        Me.btnApplyChanges.ShowOutline = False
        Me.btnApplyChanges.Size = New System.Drawing.Size(112, 28)
        Me.btnApplyChanges.SupportThemes = False
        Me.btnApplyChanges.TabIndex = 1
        Me.btnApplyChanges.Text = "Apply Changes"
        '
        'btnCancelChanges
        '
        Me.btnCancelChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance42.Image = resources.GetObject("Appearance42.Image")
        Appearance42.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance42.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance42.TextHAlign = Infragistics.Win.HAlign.Center
        Me.btnCancelChanges.Appearance = Appearance42
        Me.btnCancelChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.VisualStudio2005Button
        Me.btnCancelChanges.Location = New System.Drawing.Point(376, 56)
        Me.btnCancelChanges.Name = "btnCancelChanges"
        Me.btnCancelChanges.ShowFocusRect = False
        Me.btnCancelChanges.ShowOutline = False
        Me.btnCancelChanges.Size = New System.Drawing.Size(112, 28)
        Me.btnCancelChanges.SupportThemes = False
        Me.btnCancelChanges.TabIndex = 2
        Me.btnCancelChanges.Text = "Cancel Changes"
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Appearance43.BackColor = System.Drawing.SystemColors.Control
        Appearance43.BackColor2 = System.Drawing.Color.White
        Appearance43.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance43.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance43.FontData.BoldAsString = "True"
        Me.UltraTabControl1.SelectedTabAppearance = Appearance43
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage
        Me.UltraTabControl1.ShowButtonSeparators = True
        Me.UltraTabControl1.ShowTabListButton = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraTabControl1.Size = New System.Drawing.Size(372, 596)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.StateButtons
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabPadding = New System.Drawing.Size(8, 2)
        UltraTab1.Key = "Miscellaneous"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Miscellaneous"
        UltraTab2.Key = "Auto-Messages"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Auto-Messages"
        UltraTab3.Key = "Banned Words"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Banned Words"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
        '
        'UltraTabSharedControlsPage
        '
        Me.UltraTabSharedControlsPage.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage.Name = "UltraTabSharedControlsPage"
        Me.UltraTabSharedControlsPage.Size = New System.Drawing.Size(372, 572)
        '
        'frmAutoAdmin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(492, 586)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Controls.Add(Me.btnApplyChanges)
        Me.Controls.Add(Me.btnCancelChanges)
        Me.MinimumSize = New System.Drawing.Size(500, 376)
        Me.Name = "frmAutoAdmin"
        Me.Text = "Auto-Admin"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.grpNegativeScoreKick, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNegativeScoreKick.ResumeLayout(False)
        CType(Me.grpTKPunish, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTKPunish.ResumeLayout(False)
        CType(Me.UpDownTKsBeforeBan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownTKsBeforeKick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHighPing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHighPing.ResumeLayout(False)
        CType(Me.grpIdlePlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIdlePlayer.ResumeLayout(False)
        CType(Me.grpSmartBalance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSmartBalance.ResumeLayout(False)
        CType(Me.txtClanTag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.txtAutoMessageDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMessages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        CType(Me.UpDownKicksBeforeBan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownWarnsBeforeKick, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBannedWords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
