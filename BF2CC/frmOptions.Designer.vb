Partial Class frmOptions
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents UltraTabSharedControlsPage As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grdReasons As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents tabOptions As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents sldKickDelay As ctlSlider
    Friend WithEvents chkPromptEndGame As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents sldRefreshServer As ctlSlider
    Friend WithEvents sldRefresh As ctlSlider
    Friend WithEvents chkStartinAutoConnectMode As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPromptBF2DedServerStop As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraButton3 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkEnableMDITabs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents optUnusedToolbarButtons As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents optScreenNavigationButtonStyle As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents optScreenNavigationButtonSize As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents optStyle As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents chkRememberForms As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnMoveUP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMoveDown As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dsReasons As dsdReasons
    Friend WithEvents txtBF2Path As ccTextBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnBrowse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkUsePBKicks As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnRestoreDefaultLayout As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents dsUserProfiles As dsdUserProfiles
    Friend WithEvents grdUserProfiles As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtMMHeight As ccTextBox
    Friend WithEvents txtMMWidth As ccTextBox
    Friend WithEvents txtMMXPct As ccTextBox
    Friend WithEvents txtMMSrate As ccTextBox
    Friend WithEvents txtMMYPct As ccTextBox
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraGroupBox5 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel8 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel9 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel10 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel11 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel12 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtCYPct As ccTextBox
    Friend WithEvents txtCSRate As ccTextBox
    Friend WithEvents txtCXPct As ccTextBox
    Friend WithEvents txtCWidth As ccTextBox
    Friend WithEvents txtCHeight As ccTextBox
    Friend WithEvents chkMinimizeToTray As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents grdAliases As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents dsIGA As LorlaLio.BF2.Server.Data.dsdIGA
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Reasons", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Order")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Menu")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reason")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ReasonsID")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem7 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem8 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem9 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ValueListItem10 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim ValueListItem11 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("UserProfiles", -1)
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Username")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Password", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance45 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance46 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance49 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance50 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance51 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Aliases", -1)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Alias")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Message")
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance60 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance64 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance65 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("These are the warn/kick/ban reasons and their aliases (shortcuts) you can use when issuing an In-Game Admin command. To delete a Row, Click on the Row Selector to the LEFT of the Row and press the Delete key on your keyboard.", Infragistics.Win.ToolTipImage.[Default], "In Game Admin Aliased Commands", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance66 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab(True)
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim Appearance67 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.chkMinimizeToTray = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.btnBrowse = New Infragistics.Win.Misc.UltraButton()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtBF2Path = New ccTextBox()
        Me.chkUsePBKicks = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRememberForms = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkStartinAutoConnectMode = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPromptEndGame = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPromptBF2DedServerStop = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.sldKickDelay = New ctlSlider()
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.sldRefreshServer = New ctlSlider()
        Me.sldRefresh = New ctlSlider()
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdReasons = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.dsReasons = New dsdReasons()
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraButton3 = New Infragistics.Win.Misc.UltraButton()
        Me.btnRestoreDefaultLayout = New Infragistics.Win.Misc.UltraButton()
        Me.chkEnableMDITabs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.optStyle = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.optUnusedToolbarButtons = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.optScreenNavigationButtonStyle = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.UltraLabel = New Infragistics.Win.Misc.UltraLabel()
        Me.optScreenNavigationButtonSize = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdUserProfiles = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.dsUserProfiles = New dsdUserProfiles()
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.UltraGroupBox5 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel9 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel10 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel11 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel12 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtCYPct = New ccTextBox()
        Me.txtCSRate = New ccTextBox()
        Me.txtCXPct = New ccTextBox()
        Me.txtCWidth = New ccTextBox()
        Me.txtCHeight = New ccTextBox()
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.txtMMYPct = New ccTextBox()
        Me.txtMMSrate = New ccTextBox()
        Me.txtMMXPct = New ccTextBox()
        Me.txtMMWidth = New ccTextBox()
        Me.txtMMHeight = New ccTextBox()
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.grdAliases = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.dsIGA = New LorlaLio.BF2.Server.Data.dsdIGA()
        Me.tabOptions = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton()
        Me.btnSave = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton()
        Me.btnMoveUP = New Infragistics.Win.Misc.UltraButton()
        Me.btnMoveDown = New Infragistics.Win.Misc.UltraButton()
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.txtBF2Path, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.grdReasons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsReasons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl4.SuspendLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.optStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnusedToolbarButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.optScreenNavigationButtonStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optScreenNavigationButtonSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.grdUserProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsUserProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl6.SuspendLayout()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox5.SuspendLayout()
        CType(Me.txtCYPct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCSRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCXPct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.txtMMYPct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMMSrate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMMXPct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMMWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMMHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.grdAliases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsIGA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.chkMinimizeToTray)
        Me.UltraTabPageControl1.Controls.Add(Me.btnBrowse)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraLabel2)
        Me.UltraTabPageControl1.Controls.Add(Me.txtBF2Path)
        Me.UltraTabPageControl1.Controls.Add(Me.chkUsePBKicks)
        Me.UltraTabPageControl1.Controls.Add(Me.chkRememberForms)
        Me.UltraTabPageControl1.Controls.Add(Me.chkStartinAutoConnectMode)
        Me.UltraTabPageControl1.Controls.Add(Me.chkPromptEndGame)
        Me.UltraTabPageControl1.Controls.Add(Me.chkPromptBF2DedServerStop)
        Me.UltraTabPageControl1.Controls.Add(Me.sldKickDelay)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(544, 267)
        '
        'chkMinimizeToTray
        '
        Me.chkMinimizeToTray.BackColor = System.Drawing.Color.Transparent
        Me.chkMinimizeToTray.Location = New System.Drawing.Point(124, 144)
        Me.chkMinimizeToTray.Name = "chkMinimizeToTray"
        Me.chkMinimizeToTray.Size = New System.Drawing.Size(324, 18)
        Me.chkMinimizeToTray.TabIndex = 5
        Me.chkMinimizeToTray.Text = "Minimize BF2CC to Tray"
        Me.ToolTip.SetToolTip(Me.chkMinimizeToTray, "When Kicking via PunkBuster, after the player is kicked they will see a dialogue " & _
                "box showing the reason they were Kicked/Banned")
        '
        'btnBrowse
        '
        Me.btnBrowse.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btnBrowse.Location = New System.Drawing.Point(448, 232)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(76, 24)
        Me.btnBrowse.SupportThemes = False
        Me.btnBrowse.TabIndex = 8
        Me.btnBrowse.Text = "Browse"
        '
        'UltraLabel2
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel2.Appearance = Appearance1
        Me.UltraLabel2.AutoSize = True
        Me.UltraLabel2.Location = New System.Drawing.Point(124, 220)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(219, 14)
        Me.UltraLabel2.TabIndex = 7
        Me.UltraLabel2.Text = "Path to BF2.exe (Used for Joining Servers)"
        '
        'txtBF2Path
        '
        Me.txtBF2Path.Location = New System.Drawing.Point(120, 236)
        Me.txtBF2Path.Name = "txtBF2Path"
        Me.txtBF2Path.NumericInputOnly = False
        Me.txtBF2Path.Size = New System.Drawing.Size(324, 21)
        Me.txtBF2Path.TabIndex = 9
        '
        'chkUsePBKicks
        '
        Me.chkUsePBKicks.BackColor = System.Drawing.Color.Transparent
        Me.chkUsePBKicks.Location = New System.Drawing.Point(124, 120)
        Me.chkUsePBKicks.Name = "chkUsePBKicks"
        Me.chkUsePBKicks.Size = New System.Drawing.Size(324, 18)
        Me.chkUsePBKicks.TabIndex = 4
        Me.chkUsePBKicks.Text = "Kick via PunkBuster (Shows reason to Player)"
        Me.ToolTip.SetToolTip(Me.chkUsePBKicks, "When Kicking via PunkBuster, after the player is kicked they will see a dialogue " & _
                "box showing the reason they were Kicked/Banned")
        '
        'chkRememberForms
        '
        Me.chkRememberForms.BackColor = System.Drawing.Color.Transparent
        Me.chkRememberForms.Location = New System.Drawing.Point(124, 48)
        Me.chkRememberForms.Name = "chkRememberForms"
        Me.chkRememberForms.Size = New System.Drawing.Size(298, 18)
        Me.chkRememberForms.TabIndex = 1
        Me.chkRememberForms.Text = "Remember and Open Screens from Previous Session"
        '
        'chkStartinAutoConnectMode
        '
        Me.chkStartinAutoConnectMode.BackColor = System.Drawing.Color.Transparent
        Me.chkStartinAutoConnectMode.Location = New System.Drawing.Point(124, 24)
        Me.chkStartinAutoConnectMode.Name = "chkStartinAutoConnectMode"
        Me.chkStartinAutoConnectMode.Size = New System.Drawing.Size(298, 18)
        Me.chkStartinAutoConnectMode.TabIndex = 0
        Me.chkStartinAutoConnectMode.Text = "Auto-Connect to the Last Known BF2/BF2CC Server"
        '
        'chkPromptEndGame
        '
        Me.chkPromptEndGame.BackColor = System.Drawing.Color.Transparent
        Me.chkPromptEndGame.Location = New System.Drawing.Point(124, 72)
        Me.chkPromptEndGame.Name = "chkPromptEndGame"
        Me.chkPromptEndGame.Size = New System.Drawing.Size(254, 18)
        Me.chkPromptEndGame.TabIndex = 2
        Me.chkPromptEndGame.Text = "Prompt Before Restart Map"
        '
        'chkPromptBF2DedServerStop
        '
        Me.chkPromptBF2DedServerStop.BackColor = System.Drawing.Color.Transparent
        Me.chkPromptBF2DedServerStop.Location = New System.Drawing.Point(124, 96)
        Me.chkPromptBF2DedServerStop.Name = "chkPromptBF2DedServerStop"
        Me.chkPromptBF2DedServerStop.Size = New System.Drawing.Size(264, 18)
        Me.chkPromptBF2DedServerStop.TabIndex = 3
        Me.chkPromptBF2DedServerStop.Text = "Prompt Before Stopping/Restarting BF2 Server"
        '
        'sldKickDelay
        '
        Me.sldKickDelay.IsLocked = False
        Me.sldKickDelay.IsRankedSetting = False
        Me.sldKickDelay.LargeChange = 5
        Me.sldKickDelay.Location = New System.Drawing.Point(122, 168)
        Me.sldKickDelay.Max = 15
        Me.sldKickDelay.Min = 0
        Me.sldKickDelay.Name = "sldKickDelay"
        Me.sldKickDelay.SettingText = "Delay between W/K/B Message and Action"
        Me.sldKickDelay.Size = New System.Drawing.Size(300, 48)
        Me.sldKickDelay.SmallChange = 1
        Me.sldKickDelay.sValue = "5"
        Me.sldKickDelay.TabIndex = 6
        Me.sldKickDelay.Tag = "Delay between W/K/B Message and Action"
        Me.ToolTip.SetToolTip(Me.sldKickDelay, "This is the number of Seconds delay in between when the Reason for a Kick/BAn is " & _
                "sent to the Server and when the actual Kick or Ban takes place.")
        Me.sldKickDelay.ToolTipOnToolTip2 = Nothing
        Me.sldKickDelay.Value = 5
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.sldRefreshServer)
        Me.UltraTabPageControl3.Controls.Add(Me.sldRefresh)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(1, 26)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(544, 267)
        '
        'sldRefreshServer
        '
        Me.sldRefreshServer.IsLocked = False
        Me.sldRefreshServer.IsRankedSetting = False
        Me.sldRefreshServer.LargeChange = 5
        Me.sldRefreshServer.Location = New System.Drawing.Point(122, 69)
        Me.sldRefreshServer.Max = 10
        Me.sldRefreshServer.Min = 5
        Me.sldRefreshServer.Name = "sldRefreshServer"
        Me.sldRefreshServer.SettingText = "Server Info Refresh Rate (Seconds)"
        Me.sldRefreshServer.Size = New System.Drawing.Size(300, 48)
        Me.sldRefreshServer.SmallChange = 1
        Me.sldRefreshServer.sValue = "10"
        Me.sldRefreshServer.TabIndex = 0
        Me.sldRefreshServer.Tag = "Server Info Refresh Rate (Seconds)"
        Me.sldRefreshServer.ToolTipOnToolTip2 = Nothing
        Me.sldRefreshServer.Value = 10
        '
        'sldRefresh
        '
        Me.sldRefresh.IsLocked = False
        Me.sldRefresh.IsRankedSetting = False
        Me.sldRefresh.LargeChange = 5
        Me.sldRefresh.Location = New System.Drawing.Point(122, 149)
        Me.sldRefresh.Max = 30
        Me.sldRefresh.Min = 2
        Me.sldRefresh.Name = "sldRefresh"
        Me.sldRefresh.SettingText = "Player Info Refresh Rate (Seconds)"
        Me.sldRefresh.Size = New System.Drawing.Size(300, 48)
        Me.sldRefresh.SmallChange = 1
        Me.sldRefresh.sValue = "10"
        Me.sldRefresh.TabIndex = 1
        Me.sldRefresh.Tag = "Player Info Refresh Rate (Seconds)"
        Me.sldRefresh.ToolTipOnToolTip2 = Nothing
        Me.sldRefresh.Value = 10
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.grdReasons)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(544, 267)
        '
        'grdReasons
        '
        Me.grdReasons.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdReasons.DataSource = Me.dsReasons.Reasons
        Appearance2.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance2.FontData.BoldAsString = "True"
        Appearance2.ForeColor = System.Drawing.Color.Black
        Me.grdReasons.DisplayLayout.AddNewBox.Appearance = Appearance2
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Center
        Me.grdReasons.DisplayLayout.AddNewBox.ButtonAppearance = Appearance3
        Me.grdReasons.DisplayLayout.AddNewBox.Hidden = False
        Me.grdReasons.DisplayLayout.AddNewBox.Prompt = "Add New..."
        Appearance4.BackColor = System.Drawing.SystemColors.Control
        Appearance4.BackColor2 = System.Drawing.Color.White
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.Color.Black
        Me.grdReasons.DisplayLayout.Appearance = Appearance4
        Me.grdReasons.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.AddButtonCaption = "Menu && Reason"
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 121
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(83, 0)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Width = 201
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 1
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn3.Width = 201
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Hidden = True
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4})
        Appearance5.FontData.BoldAsString = "True"
        UltraGridBand1.Header.Appearance = Appearance5
        UltraGridBand1.UseRowLayout = True
        Me.grdReasons.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.grdReasons.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.FontData.BoldAsString = "True"
        Me.grdReasons.DisplayLayout.CaptionAppearance = Appearance6
        Me.grdReasons.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.grdReasons.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.grdReasons.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.grdReasons.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdReasons.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdReasons.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdReasons.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdReasons.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.None
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.grdReasons.DisplayLayout.Override.CardAreaAppearance = Appearance7
        Me.grdReasons.DisplayLayout.Override.CellPadding = 3
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.TextHAlign = Infragistics.Win.HAlign.Left
        Me.grdReasons.DisplayLayout.Override.HeaderAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Appearance9.BorderColor = System.Drawing.Color.Black
        Appearance9.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.grdReasons.DisplayLayout.Override.RowAppearance = Appearance9
        Me.grdReasons.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdReasons.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.AutoFree
        Appearance10.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance10.BorderColor = System.Drawing.Color.Black
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.grdReasons.DisplayLayout.Override.SelectedRowAppearance = Appearance10
        Me.grdReasons.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdReasons.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdReasons.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.SingleAutoDrag
        Me.grdReasons.DisplayLayout.RowConnectorStyle = Infragistics.Win.UltraWinGrid.RowConnectorStyle.None
        Me.grdReasons.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdReasons.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.grdReasons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdReasons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdReasons.Location = New System.Drawing.Point(0, 0)
        Me.grdReasons.Name = "grdReasons"
        Me.grdReasons.Size = New System.Drawing.Size(544, 267)
        Me.grdReasons.TabIndex = 0
        Me.grdReasons.Text = "Use the Tag <Player> to substitute the  Player Name in a reason."
        '
        'dsReasons
        '
        Me.dsReasons.DataSetName = "dsdReasons"
        Me.dsReasons.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(544, 267)
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox2.Controls.Add(Me.UltraButton3)
        Me.UltraGroupBox2.Controls.Add(Me.btnRestoreDefaultLayout)
        Me.UltraGroupBox2.Controls.Add(Me.chkEnableMDITabs)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(58, 7)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(428, 81)
        Me.UltraGroupBox2.SupportThemes = False
        Me.UltraGroupBox2.TabIndex = 0
        Me.UltraGroupBox2.Text = "Tabbed MDI Envrionment"
        '
        'UltraButton3
        '
        Me.UltraButton3.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.UltraButton3.Location = New System.Drawing.Point(236, 48)
        Me.UltraButton3.Name = "UltraButton3"
        Me.UltraButton3.Size = New System.Drawing.Size(156, 24)
        Me.UltraButton3.SupportThemes = False
        Me.UltraButton3.TabIndex = 2
        Me.UltraButton3.Text = "Restore Advanced Layout"
        Me.UltraButton3.Visible = False
        '
        'btnRestoreDefaultLayout
        '
        Me.btnRestoreDefaultLayout.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btnRestoreDefaultLayout.Location = New System.Drawing.Point(236, 16)
        Me.btnRestoreDefaultLayout.Name = "btnRestoreDefaultLayout"
        Me.btnRestoreDefaultLayout.Size = New System.Drawing.Size(156, 24)
        Me.btnRestoreDefaultLayout.SupportThemes = False
        Me.btnRestoreDefaultLayout.TabIndex = 1
        Me.btnRestoreDefaultLayout.Text = "Restore Default Setup"
        Me.btnRestoreDefaultLayout.Visible = False
        '
        'chkEnableMDITabs
        '
        Me.chkEnableMDITabs.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableMDITabs.Location = New System.Drawing.Point(16, 20)
        Me.chkEnableMDITabs.Name = "chkEnableMDITabs"
        Me.chkEnableMDITabs.Size = New System.Drawing.Size(208, 18)
        Me.chkEnableMDITabs.TabIndex = 0
        Me.chkEnableMDITabs.Text = "Enable MDI Tabs"
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox1.Controls.Add(Me.optStyle)
        Me.UltraGroupBox1.Controls.Add(Me.UltraLabel1)
        Me.UltraGroupBox1.Controls.Add(Me.optUnusedToolbarButtons)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(58, 92)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(428, 76)
        Me.UltraGroupBox1.SupportThemes = False
        Me.UltraGroupBox1.TabIndex = 1
        Me.UltraGroupBox1.Text = "Toolbars"
        '
        'optStyle
        '
        Appearance11.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.optStyle.Appearance = Appearance11
        Me.optStyle.BackColor = System.Drawing.Color.Transparent
        Me.optStyle.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optStyle.ItemAppearance = Appearance12
        Me.optStyle.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem1.DataValue = "XP"
        ValueListItem1.DisplayText = "XP Style"
        ValueListItem2.DataValue = "2000"
        ValueListItem2.DisplayText = "2000 Style"
        ValueListItem3.DataValue = "2003"
        ValueListItem3.DisplayText = "2003 Style"
        ValueListItem4.DataValue = "2005"
        ValueListItem4.DisplayText = "2005 Style"
        Me.optStyle.Items.Add(ValueListItem1)
        Me.optStyle.Items.Add(ValueListItem2)
        Me.optStyle.Items.Add(ValueListItem3)
        Me.optStyle.Items.Add(ValueListItem4)
        Me.optStyle.ItemSpacingVertical = 5
        Me.optStyle.Location = New System.Drawing.Point(16, 20)
        Me.optStyle.Name = "optStyle"
        Me.optStyle.Size = New System.Drawing.Size(184, 44)
        Me.optStyle.TabIndex = 0
        '
        'UltraLabel1
        '
        Appearance13.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraLabel1.Appearance = Appearance13
        Me.UltraLabel1.Location = New System.Drawing.Point(214, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(1, 60)
        Me.UltraLabel1.TabIndex = 1
        '
        'optUnusedToolbarButtons
        '
        Appearance14.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.optUnusedToolbarButtons.Appearance = Appearance14
        Me.optUnusedToolbarButtons.BackColor = System.Drawing.Color.Transparent
        Me.optUnusedToolbarButtons.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optUnusedToolbarButtons.ItemAppearance = Appearance15
        Me.optUnusedToolbarButtons.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem5.DataValue = True
        ValueListItem5.DisplayText = "Disable Unused Buttons"
        ValueListItem6.DataValue = False
        ValueListItem6.DisplayText = "Hide Unused Buttons"
        Me.optUnusedToolbarButtons.Items.Add(ValueListItem5)
        Me.optUnusedToolbarButtons.Items.Add(ValueListItem6)
        Me.optUnusedToolbarButtons.ItemSpacingVertical = 5
        Me.optUnusedToolbarButtons.Location = New System.Drawing.Point(248, 20)
        Me.optUnusedToolbarButtons.Name = "optUnusedToolbarButtons"
        Me.optUnusedToolbarButtons.Size = New System.Drawing.Size(156, 44)
        Me.optUnusedToolbarButtons.TabIndex = 2
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox3.Controls.Add(Me.optScreenNavigationButtonStyle)
        Me.UltraGroupBox3.Controls.Add(Me.UltraLabel)
        Me.UltraGroupBox3.Controls.Add(Me.optScreenNavigationButtonSize)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(58, 172)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(428, 84)
        Me.UltraGroupBox3.SupportThemes = False
        Me.UltraGroupBox3.TabIndex = 2
        Me.UltraGroupBox3.Text = "Screen Navigation Toolbar"
        '
        'optScreenNavigationButtonStyle
        '
        Appearance16.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.optScreenNavigationButtonStyle.Appearance = Appearance16
        Me.optScreenNavigationButtonStyle.BackColor = System.Drawing.Color.Transparent
        Me.optScreenNavigationButtonStyle.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optScreenNavigationButtonStyle.ItemAppearance = Appearance17
        Me.optScreenNavigationButtonStyle.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem7.DataValue = "TextandPictures"
        ValueListItem7.DisplayText = "Text & Pictures"
        ValueListItem8.DataValue = "TextOnly"
        ValueListItem8.DisplayText = "Text Only"
        ValueListItem9.DataValue = "PicturesOnly"
        ValueListItem9.DisplayText = "Pictures Only"
        Me.optScreenNavigationButtonStyle.Items.Add(ValueListItem7)
        Me.optScreenNavigationButtonStyle.Items.Add(ValueListItem8)
        Me.optScreenNavigationButtonStyle.Items.Add(ValueListItem9)
        Me.optScreenNavigationButtonStyle.ItemSpacingVertical = 5
        Me.optScreenNavigationButtonStyle.Location = New System.Drawing.Point(248, 16)
        Me.optScreenNavigationButtonStyle.Name = "optScreenNavigationButtonStyle"
        Me.optScreenNavigationButtonStyle.Size = New System.Drawing.Size(156, 64)
        Me.optScreenNavigationButtonStyle.TabIndex = 2
        '
        'UltraLabel
        '
        Appearance18.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraLabel.Appearance = Appearance18
        Me.UltraLabel.Location = New System.Drawing.Point(214, 12)
        Me.UltraLabel.Name = "UltraLabel"
        Me.UltraLabel.Size = New System.Drawing.Size(1, 68)
        Me.UltraLabel.TabIndex = 1
        '
        'optScreenNavigationButtonSize
        '
        Appearance19.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.optScreenNavigationButtonSize.Appearance = Appearance19
        Me.optScreenNavigationButtonSize.BackColor = System.Drawing.Color.Transparent
        Me.optScreenNavigationButtonSize.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optScreenNavigationButtonSize.ItemAppearance = Appearance20
        Me.optScreenNavigationButtonSize.ItemOrigin = New System.Drawing.Point(3, 3)
        ValueListItem10.DataValue = "Large"
        ValueListItem10.DisplayText = "Large Buttons"
        ValueListItem11.DataValue = "Small"
        ValueListItem11.DisplayText = "Small Buttons"
        Me.optScreenNavigationButtonSize.Items.Add(ValueListItem10)
        Me.optScreenNavigationButtonSize.Items.Add(ValueListItem11)
        Me.optScreenNavigationButtonSize.ItemSpacingVertical = 5
        Me.optScreenNavigationButtonSize.Location = New System.Drawing.Point(12, 20)
        Me.optScreenNavigationButtonSize.Name = "optScreenNavigationButtonSize"
        Me.optScreenNavigationButtonSize.Size = New System.Drawing.Size(156, 44)
        Me.optScreenNavigationButtonSize.TabIndex = 0
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.grdUserProfiles)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(544, 267)
        '
        'grdUserProfiles
        '
        Me.grdUserProfiles.DataSource = Me.dsUserProfiles.UserProfiles
        Appearance21.BackColor = System.Drawing.SystemColors.Control
        Appearance21.BackColor2 = System.Drawing.Color.White
        Appearance21.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.grdUserProfiles.DisplayLayout.Appearance = Appearance21
        UltraGridColumn5.Header.VisiblePosition = 0
        UltraGridColumn5.Width = 276
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        Appearance22.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn6.CellAppearance = Appearance22
        UltraGridColumn6.Header.VisiblePosition = 1
        UltraGridColumn6.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn6.Width = 266
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn5, UltraGridColumn6})
        UltraGridBand2.UseRowLayout = True
        Me.grdUserProfiles.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.grdUserProfiles.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdUserProfiles.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance23.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance23.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance23.BorderColor = System.Drawing.SystemColors.Window
        Me.grdUserProfiles.DisplayLayout.GroupByBox.Appearance = Appearance23
        Appearance24.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdUserProfiles.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance24
        Me.grdUserProfiles.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance25.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance25.BackColor2 = System.Drawing.SystemColors.Control
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance25.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdUserProfiles.DisplayLayout.GroupByBox.PromptAppearance = Appearance25
        Me.grdUserProfiles.DisplayLayout.MaxColScrollRegions = 1
        Me.grdUserProfiles.DisplayLayout.MaxRowScrollRegions = 1
        Appearance26.BackColor = System.Drawing.SystemColors.Window
        Appearance26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grdUserProfiles.DisplayLayout.Override.ActiveCellAppearance = Appearance26
        Appearance27.BackColor = System.Drawing.SystemColors.Highlight
        Appearance27.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdUserProfiles.DisplayLayout.Override.ActiveRowAppearance = Appearance27
        Me.grdUserProfiles.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdUserProfiles.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance28.BackColor = System.Drawing.SystemColors.Window
        Me.grdUserProfiles.DisplayLayout.Override.CardAreaAppearance = Appearance28
        Appearance29.BorderColor = System.Drawing.Color.Silver
        Appearance29.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdUserProfiles.DisplayLayout.Override.CellAppearance = Appearance29
        Me.grdUserProfiles.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.grdUserProfiles.DisplayLayout.Override.CellPadding = 0
        Appearance30.BackColor = System.Drawing.SystemColors.Control
        Appearance30.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance30.BorderColor = System.Drawing.SystemColors.Window
        Me.grdUserProfiles.DisplayLayout.Override.GroupByRowAppearance = Appearance30
        Appearance31.TextHAlign = Infragistics.Win.HAlign.Left
        Me.grdUserProfiles.DisplayLayout.Override.HeaderAppearance = Appearance31
        Me.grdUserProfiles.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdUserProfiles.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.grdUserProfiles.DisplayLayout.Override.MinRowHeight = 20
        Appearance32.BackColor = System.Drawing.SystemColors.Control
        Appearance32.BackColor2 = System.Drawing.Color.White
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance32.BorderColor = System.Drawing.Color.Silver
        Me.grdUserProfiles.DisplayLayout.Override.RowAppearance = Appearance32
        Me.grdUserProfiles.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance33.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdUserProfiles.DisplayLayout.Override.TemplateAddRowAppearance = Appearance33
        Me.grdUserProfiles.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdUserProfiles.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdUserProfiles.Dock = System.Windows.Forms.DockStyle.Top
        Me.grdUserProfiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdUserProfiles.Location = New System.Drawing.Point(0, 0)
        Me.grdUserProfiles.Name = "grdUserProfiles"
        Me.grdUserProfiles.Size = New System.Drawing.Size(544, 268)
        Me.grdUserProfiles.TabIndex = 0
        '
        'dsUserProfiles
        '
        Me.dsUserProfiles.DataSetName = "dsdUserProfiles"
        Me.dsUserProfiles.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.UltraGroupBox5)
        Me.UltraTabPageControl6.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(544, 267)
        '
        'UltraGroupBox5
        '
        Me.UltraGroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel8)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel9)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel10)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel11)
        Me.UltraGroupBox5.Controls.Add(Me.UltraLabel12)
        Me.UltraGroupBox5.Controls.Add(Me.txtCYPct)
        Me.UltraGroupBox5.Controls.Add(Me.txtCSRate)
        Me.UltraGroupBox5.Controls.Add(Me.txtCXPct)
        Me.UltraGroupBox5.Controls.Add(Me.txtCWidth)
        Me.UltraGroupBox5.Controls.Add(Me.txtCHeight)
        Me.UltraGroupBox5.Location = New System.Drawing.Point(12, 137)
        Me.UltraGroupBox5.Name = "UltraGroupBox5"
        Me.UltraGroupBox5.Size = New System.Drawing.Size(520, 100)
        Me.UltraGroupBox5.SupportThemes = False
        Me.UltraGroupBox5.TabIndex = 1
        Me.UltraGroupBox5.Text = "Center Screenshot Parameters"
        '
        'UltraLabel8
        '
        Appearance34.BackColor = System.Drawing.SystemColors.Control
        Appearance34.BackColor2 = System.Drawing.Color.White
        Appearance34.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel8.Appearance = Appearance34
        Me.UltraLabel8.AutoSize = True
        Me.UltraLabel8.Location = New System.Drawing.Point(225, 32)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel8.TabIndex = 4
        Me.UltraLabel8.Text = "S Rate"
        '
        'UltraLabel9
        '
        Appearance35.BackColor = System.Drawing.SystemColors.Control
        Appearance35.BackColor2 = System.Drawing.Color.White
        Appearance35.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance35.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel9.Appearance = Appearance35
        Me.UltraLabel9.AutoSize = True
        Me.UltraLabel9.Location = New System.Drawing.Point(177, 32)
        Me.UltraLabel9.Name = "UltraLabel9"
        Me.UltraLabel9.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel9.TabIndex = 3
        Me.UltraLabel9.Text = "Y Pct"
        '
        'UltraLabel10
        '
        Appearance36.BackColor = System.Drawing.SystemColors.Control
        Appearance36.BackColor2 = System.Drawing.Color.White
        Appearance36.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance36.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel10.Appearance = Appearance36
        Me.UltraLabel10.AutoSize = True
        Me.UltraLabel10.Location = New System.Drawing.Point(125, 32)
        Me.UltraLabel10.Name = "UltraLabel10"
        Me.UltraLabel10.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel10.TabIndex = 2
        Me.UltraLabel10.Text = "X Pct"
        '
        'UltraLabel11
        '
        Appearance37.BackColor = System.Drawing.SystemColors.Control
        Appearance37.BackColor2 = System.Drawing.Color.White
        Appearance37.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel11.Appearance = Appearance37
        Me.UltraLabel11.AutoSize = True
        Me.UltraLabel11.Location = New System.Drawing.Point(70, 32)
        Me.UltraLabel11.Name = "UltraLabel11"
        Me.UltraLabel11.Size = New System.Drawing.Size(37, 14)
        Me.UltraLabel11.TabIndex = 1
        Me.UltraLabel11.Text = "Height"
        '
        'UltraLabel12
        '
        Appearance38.BackColor = System.Drawing.SystemColors.Control
        Appearance38.BackColor2 = System.Drawing.Color.White
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel12.Appearance = Appearance38
        Me.UltraLabel12.AutoSize = True
        Me.UltraLabel12.Location = New System.Drawing.Point(20, 32)
        Me.UltraLabel12.Name = "UltraLabel12"
        Me.UltraLabel12.Size = New System.Drawing.Size(33, 14)
        Me.UltraLabel12.TabIndex = 0
        Me.UltraLabel12.Text = "Width"
        '
        'txtCYPct
        '
        Appearance39.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtCYPct.Appearance = Appearance39
        Me.txtCYPct.Location = New System.Drawing.Point(172, 52)
        Me.txtCYPct.Name = "txtCYPct"
        Me.txtCYPct.NumericInputOnly = False
        Me.txtCYPct.Size = New System.Drawing.Size(40, 21)
        Me.txtCYPct.TabIndex = 8
        Me.txtCYPct.Text = "50"
        '
        'txtCSRate
        '
        Appearance40.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtCSRate.Appearance = Appearance40
        Me.txtCSRate.Location = New System.Drawing.Point(224, 52)
        Me.txtCSRate.Name = "txtCSRate"
        Me.txtCSRate.NumericInputOnly = False
        Me.txtCSRate.Size = New System.Drawing.Size(40, 21)
        Me.txtCSRate.TabIndex = 9
        Me.txtCSRate.Text = "1"
        '
        'txtCXPct
        '
        Appearance41.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtCXPct.Appearance = Appearance41
        Me.txtCXPct.Location = New System.Drawing.Point(120, 52)
        Me.txtCXPct.Name = "txtCXPct"
        Me.txtCXPct.NumericInputOnly = False
        Me.txtCXPct.Size = New System.Drawing.Size(40, 21)
        Me.txtCXPct.TabIndex = 7
        Me.txtCXPct.Text = "50"
        '
        'txtCWidth
        '
        Appearance42.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtCWidth.Appearance = Appearance42
        Me.txtCWidth.Location = New System.Drawing.Point(16, 52)
        Me.txtCWidth.Name = "txtCWidth"
        Me.txtCWidth.NumericInputOnly = False
        Me.txtCWidth.Size = New System.Drawing.Size(40, 21)
        Me.txtCWidth.TabIndex = 5
        Me.txtCWidth.Text = "1024"
        '
        'txtCHeight
        '
        Appearance43.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtCHeight.Appearance = Appearance43
        Me.txtCHeight.Location = New System.Drawing.Point(68, 52)
        Me.txtCHeight.Name = "txtCHeight"
        Me.txtCHeight.NumericInputOnly = False
        Me.txtCHeight.Size = New System.Drawing.Size(40, 21)
        Me.txtCHeight.TabIndex = 6
        Me.txtCHeight.Text = "768"
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBox4.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBox4.Controls.Add(Me.txtMMYPct)
        Me.UltraGroupBox4.Controls.Add(Me.txtMMSrate)
        Me.UltraGroupBox4.Controls.Add(Me.txtMMXPct)
        Me.UltraGroupBox4.Controls.Add(Me.txtMMWidth)
        Me.UltraGroupBox4.Controls.Add(Me.txtMMHeight)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(12, 29)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(520, 100)
        Me.UltraGroupBox4.SupportThemes = False
        Me.UltraGroupBox4.TabIndex = 0
        Me.UltraGroupBox4.Text = "Mini-Map Screenshot Parameters"
        '
        'UltraLabel7
        '
        Appearance44.BackColor = System.Drawing.SystemColors.Control
        Appearance44.BackColor2 = System.Drawing.Color.White
        Appearance44.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance44.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel7.Appearance = Appearance44
        Me.UltraLabel7.AutoSize = True
        Me.UltraLabel7.Location = New System.Drawing.Point(225, 32)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(39, 14)
        Me.UltraLabel7.TabIndex = 4
        Me.UltraLabel7.Text = "S Rate"
        '
        'UltraLabel6
        '
        Appearance45.BackColor = System.Drawing.SystemColors.Control
        Appearance45.BackColor2 = System.Drawing.Color.White
        Appearance45.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance45.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel6.Appearance = Appearance45
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.Location = New System.Drawing.Point(177, 32)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel6.TabIndex = 3
        Me.UltraLabel6.Text = "Y Pct"
        '
        'UltraLabel5
        '
        Appearance46.BackColor = System.Drawing.SystemColors.Control
        Appearance46.BackColor2 = System.Drawing.Color.White
        Appearance46.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance46.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel5.Appearance = Appearance46
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Location = New System.Drawing.Point(125, 32)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel5.TabIndex = 2
        Me.UltraLabel5.Text = "X Pct"
        '
        'UltraLabel4
        '
        Appearance47.BackColor = System.Drawing.SystemColors.Control
        Appearance47.BackColor2 = System.Drawing.Color.White
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel4.Appearance = Appearance47
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.Location = New System.Drawing.Point(70, 32)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(37, 14)
        Me.UltraLabel4.TabIndex = 1
        Me.UltraLabel4.Text = "Height"
        '
        'UltraLabel3
        '
        Appearance48.BackColor = System.Drawing.SystemColors.Control
        Appearance48.BackColor2 = System.Drawing.Color.White
        Appearance48.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance48.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel3.Appearance = Appearance48
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Location = New System.Drawing.Point(20, 32)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(33, 14)
        Me.UltraLabel3.TabIndex = 0
        Me.UltraLabel3.Text = "Width"
        '
        'txtMMYPct
        '
        Appearance49.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtMMYPct.Appearance = Appearance49
        Me.txtMMYPct.Location = New System.Drawing.Point(172, 52)
        Me.txtMMYPct.Name = "txtMMYPct"
        Me.txtMMYPct.NumericInputOnly = False
        Me.txtMMYPct.Size = New System.Drawing.Size(40, 21)
        Me.txtMMYPct.TabIndex = 8
        Me.txtMMYPct.Text = "5"
        '
        'txtMMSrate
        '
        Appearance50.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtMMSrate.Appearance = Appearance50
        Me.txtMMSrate.Location = New System.Drawing.Point(224, 52)
        Me.txtMMSrate.Name = "txtMMSrate"
        Me.txtMMSrate.NumericInputOnly = False
        Me.txtMMSrate.Size = New System.Drawing.Size(40, 21)
        Me.txtMMSrate.TabIndex = 9
        Me.txtMMSrate.Text = "1"
        '
        'txtMMXPct
        '
        Appearance51.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtMMXPct.Appearance = Appearance51
        Me.txtMMXPct.Location = New System.Drawing.Point(120, 52)
        Me.txtMMXPct.Name = "txtMMXPct"
        Me.txtMMXPct.NumericInputOnly = False
        Me.txtMMXPct.Size = New System.Drawing.Size(40, 21)
        Me.txtMMXPct.TabIndex = 7
        Me.txtMMXPct.Text = "95"
        '
        'txtMMWidth
        '
        Appearance52.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtMMWidth.Appearance = Appearance52
        Me.txtMMWidth.Location = New System.Drawing.Point(16, 52)
        Me.txtMMWidth.Name = "txtMMWidth"
        Me.txtMMWidth.NumericInputOnly = False
        Me.txtMMWidth.Size = New System.Drawing.Size(40, 21)
        Me.txtMMWidth.TabIndex = 5
        Me.txtMMWidth.Text = "320"
        '
        'txtMMHeight
        '
        Appearance53.TextHAlign = Infragistics.Win.HAlign.Center
        Me.txtMMHeight.Appearance = Appearance53
        Me.txtMMHeight.Location = New System.Drawing.Point(68, 52)
        Me.txtMMHeight.Name = "txtMMHeight"
        Me.txtMMHeight.NumericInputOnly = False
        Me.txtMMHeight.Size = New System.Drawing.Size(40, 21)
        Me.txtMMHeight.TabIndex = 6
        Me.txtMMHeight.Text = "240"
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.grdAliases)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(544, 267)
        '
        'grdAliases
        '
        Me.grdAliases.DataSource = Me.dsIGA.Aliases
        Appearance54.BackColor = System.Drawing.SystemColors.Control
        Appearance54.BackColor2 = System.Drawing.Color.White
        Appearance54.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance54.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance54.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.grdAliases.DisplayLayout.Appearance = Appearance54
        Me.grdAliases.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn7.Header.VisiblePosition = 0
        UltraGridColumn7.Width = 118
        UltraGridColumn8.Header.VisiblePosition = 1
        UltraGridColumn8.Width = 406
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn7, UltraGridColumn8})
        Me.grdAliases.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.grdAliases.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdAliases.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance55.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance55.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance55.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance55.BorderColor = System.Drawing.SystemColors.Window
        Me.grdAliases.DisplayLayout.GroupByBox.Appearance = Appearance55
        Appearance56.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdAliases.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance56
        Me.grdAliases.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance57.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance57.BackColor2 = System.Drawing.SystemColors.Control
        Appearance57.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance57.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdAliases.DisplayLayout.GroupByBox.PromptAppearance = Appearance57
        Me.grdAliases.DisplayLayout.MaxColScrollRegions = 1
        Me.grdAliases.DisplayLayout.MaxRowScrollRegions = 1
        Appearance58.BackColor = System.Drawing.SystemColors.Window
        Appearance58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grdAliases.DisplayLayout.Override.ActiveCellAppearance = Appearance58
        Appearance59.BackColor = System.Drawing.SystemColors.Highlight
        Appearance59.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdAliases.DisplayLayout.Override.ActiveRowAppearance = Appearance59
        Me.grdAliases.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
        Me.grdAliases.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.grdAliases.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdAliases.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdAliases.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance60.BackColor = System.Drawing.SystemColors.Window
        Me.grdAliases.DisplayLayout.Override.CardAreaAppearance = Appearance60
        Appearance61.BorderColor = System.Drawing.Color.Silver
        Appearance61.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdAliases.DisplayLayout.Override.CellAppearance = Appearance61
        Me.grdAliases.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.grdAliases.DisplayLayout.Override.CellPadding = 0
        Appearance62.BackColor = System.Drawing.SystemColors.Control
        Appearance62.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance62.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance62.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance62.BorderColor = System.Drawing.SystemColors.Window
        Me.grdAliases.DisplayLayout.Override.GroupByRowAppearance = Appearance62
        Appearance63.TextHAlign = Infragistics.Win.HAlign.Left
        Me.grdAliases.DisplayLayout.Override.HeaderAppearance = Appearance63
        Me.grdAliases.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdAliases.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance64.BackColor = System.Drawing.SystemColors.Control
        Appearance64.BackColor2 = System.Drawing.Color.White
        Appearance64.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance64.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance64.BorderColor = System.Drawing.Color.Silver
        Me.grdAliases.DisplayLayout.Override.RowAppearance = Appearance64
        Me.grdAliases.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdAliases.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdAliases.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.[Single]
        Appearance65.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdAliases.DisplayLayout.Override.TemplateAddRowAppearance = Appearance65
        Me.grdAliases.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdAliases.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdAliases.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAliases.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdAliases.Location = New System.Drawing.Point(0, 0)
        Me.grdAliases.Name = "grdAliases"
        Me.grdAliases.Size = New System.Drawing.Size(544, 267)
        Me.grdAliases.TabIndex = 0
        Me.grdAliases.Text = "Aliases"
        UltraToolTipInfo1.ToolTipText = "These are the warn/kick/ban reasons and their aliases (shortcuts) you can use whe" & _
            "n issuing an In-Game Admin command. To delete a Row, Click on the Row Selector to" & _
            " the LEFT of the Row and press the Delete key on your keyboard."
        UltraToolTipInfo1.ToolTipTitle = "In Game Admin Aliased Commands"
        Me.UltraToolTipManager.SetUltraToolTip(Me.grdAliases, UltraToolTipInfo1)
        '
        'dsIGA
        '
        Me.dsIGA.DataSetName = "dsdIGA"
        Me.dsIGA.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'tabOptions
        '
        Appearance66.FontData.BoldAsString = "True"
        Me.tabOptions.ActiveTabAppearance = Appearance66
        Me.tabOptions.Controls.Add(Me.UltraTabSharedControlsPage)
        Me.tabOptions.Controls.Add(Me.UltraTabPageControl1)
        Me.tabOptions.Controls.Add(Me.UltraTabPageControl2)
        Me.tabOptions.Controls.Add(Me.UltraTabPageControl3)
        Me.tabOptions.Controls.Add(Me.UltraTabPageControl4)
        Me.tabOptions.Controls.Add(Me.UltraTabPageControl5)
        Me.tabOptions.Controls.Add(Me.UltraTabPageControl6)
        Me.tabOptions.Controls.Add(Me.UltraTabPageControl7)
        Me.tabOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabOptions.Location = New System.Drawing.Point(0, 0)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SharedControlsPage = Me.UltraTabSharedControlsPage
        Me.tabOptions.Size = New System.Drawing.Size(546, 294)
        Me.tabOptions.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio
        Me.tabOptions.SupportThemes = False
        Me.tabOptions.TabIndex = 0
        Me.tabOptions.TabPadding = New System.Drawing.Size(5, 4)
        UltraTab1.Key = "General"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "General Options"
        UltraTab2.Key = "Refresh"
        UltraTab2.TabPage = Me.UltraTabPageControl3
        UltraTab2.Text = "Refresh Rates"
        UltraTab3.Key = "Reasons"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Kick Reasons"
        UltraTab4.Key = "GUI"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "GUI"
        UltraTab5.Key = "Profiles"
        UltraTab5.TabPage = Me.UltraTabPageControl5
        UltraTab5.Text = "Profiles"
        UltraTab6.Key = "PB"
        UltraTab6.TabPage = Me.UltraTabPageControl6
        UltraTab6.Text = "PB Screens"
        UltraTab6.Visible = False
        UltraTab7.Key = "In Game Admin"
        UltraTab7.TabPage = Me.UltraTabPageControl7
        UltraTab7.Text = "In Game Admin"
        Me.tabOptions.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7})
        Me.tabOptions.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
        '
        'UltraTabSharedControlsPage
        '
        Me.UltraTabSharedControlsPage.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage.Name = "UltraTabSharedControlsPage"
        Me.UltraTabSharedControlsPage.Size = New System.Drawing.Size(544, 267)
        '
        'btnCancel
        '
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btnCancel.Location = New System.Drawing.Point(448, 300)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 28)
        Me.btnCancel.SupportThemes = False
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnSave
        '
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btnSave.Location = New System.Drawing.Point(344, 300)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 28)
        Me.btnSave.SupportThemes = False
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        '
        'UltraButton1
        '
        Me.UltraButton1.Location = New System.Drawing.Point(0, 0)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.TabIndex = 0
        Me.UltraButton1.Text = "Cancel"
        '
        'btnMoveUP
        '
        Me.btnMoveUP.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btnMoveUP.Location = New System.Drawing.Point(4, 300)
        Me.btnMoveUP.Name = "btnMoveUP"
        Me.btnMoveUP.Size = New System.Drawing.Size(96, 28)
        Me.btnMoveUP.SupportThemes = False
        Me.btnMoveUP.TabIndex = 1
        Me.btnMoveUP.Text = "Move Up"
        '
        'btnMoveDown
        '
        Me.btnMoveDown.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.btnMoveDown.Location = New System.Drawing.Point(108, 300)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(96, 28)
        Me.btnMoveDown.SupportThemes = False
        Me.btnMoveDown.TabIndex = 2
        Me.btnMoveDown.Text = "Move Down"
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ToolTipImage = Infragistics.Win.ToolTipImage.Warning
        Appearance67.FontData.BoldAsString = "True"
        Me.UltraToolTipManager.ToolTipTitleAppearance = Appearance67
        '
        'frmOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(546, 334)
        Me.Controls.Add(Me.btnMoveUP)
        Me.Controls.Add(Me.btnMoveDown)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tabOptions)
        Me.DockPadding.Bottom = 40
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BF2CC General Options"
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.txtBF2Path, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.grdReasons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsReasons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl4.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        CType(Me.optStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnusedToolbarButtons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        CType(Me.optScreenNavigationButtonStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optScreenNavigationButtonSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.grdUserProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsUserProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl6.ResumeLayout(False)
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox5.ResumeLayout(False)
        CType(Me.txtCYPct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCSRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCXPct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        CType(Me.txtMMYPct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMMSrate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMMXPct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMMWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMMHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.grdAliases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsIGA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
