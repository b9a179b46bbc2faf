<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnApplyChanges As Infragistics.Win.Misc.UltraButton

    Friend WithEvents btnCancelChanges As Infragistics.Win.Misc.UltraButton

    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents UltraToolbarsManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _Panel_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents grdUsers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents dsProperties As LorlaLio.BF2.Server.Data.dsdProperties
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ctlUserProfiles As BF2CC.ctlUserProfiles
    Friend WithEvents txtUser As ccTextBox
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPass As ccTextBox
    Friend WithEvents btnAddUser As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDeleteUser As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dsUsers As LorlaLio.BF2.Server.Data.dsdUsers
    Friend WithEvents btnDisconnectUser As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Users", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Username")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Password")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsEnabled")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Notes")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GroupName")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DisplayPassword", 0)
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Hash", 1)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUsers))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("toolbarUserProfiles")
        Dim ComboBoxTool1 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("User Profiles")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add New User Profile")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete Current User Profile")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save Changes to User Profile")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel Changes to User Profile")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("toolbarSessions")
        Dim ComboBoxTool2 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("User Profiles")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(0)
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add New User Profile")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Delete Current User Profile")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save Changes to User Profile")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Cancel Changes to User Profile")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KickAdmin")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Sessions")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("KickAdmin")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grdUsers = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.dsUsers = New LorlaLio.BF2.Server.Data.dsdUsers
        Me.btnApplyChanges = New Infragistics.Win.Misc.UltraButton
        Me.btnCancelChanges = New Infragistics.Win.Misc.UltraButton
        Me.Panel = New System.Windows.Forms.Panel
        Me.ctlUserProfiles = New BF2CC.ctlUserProfiles
        Me._Panel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._Panel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._Panel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnAddUser = New Infragistics.Win.Misc.UltraButton
        Me.txtUser = New BF2CC.ccTextBox
        Me.txtPass = New BF2CC.ccTextBox
        Me.Label = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnDeleteUser = New Infragistics.Win.Misc.UltraButton
        Me.btnDisconnectUser = New Infragistics.Win.Misc.UltraButton
        CType(Me.grdUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel.SuspendLayout()
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdUsers
        '
        Me.grdUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdUsers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdUsers.DataSource = Me.dsUsers.Users
        Me.grdUsers.DisplayLayout.AddNewBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.grdUsers.DisplayLayout.AddNewBox.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.grdUsers.DisplayLayout.AddNewBox.Prompt = " "
        Me.grdUsers.DisplayLayout.AddNewBox.Style = Infragistics.Win.UltraWinGrid.AddNewBoxStyle.Compact
        Appearance14.BackColor = System.Drawing.SystemColors.Control
        Appearance14.BackColor2 = System.Drawing.Color.White
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.grdUsers.DisplayLayout.Appearance = Appearance14
        Me.grdUsers.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(80, 0)
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(109, 0)
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn1.Width = 103
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 88
        UltraGridColumn3.Header.Caption = "Enabled"
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(50, 0)
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(54, 0)
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn3.Width = 87
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn4.Width = 105
        UltraGridColumn5.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        UltraGridColumn5.DefaultCellValue = "Administrators"
        UltraGridColumn5.Header.Caption = "Group"
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn5.Width = 105
        UltraGridColumn6.ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
        Appearance11.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn6.CellAppearance = Appearance11
        UltraGridColumn6.Header.Caption = "Password"
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.RowLayoutColumnInfo.MinimumCellSize = New System.Drawing.Size(90, 0)
        UltraGridColumn6.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn6.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn6.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(108, 0)
        UltraGridColumn6.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn6.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn6.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.Button
        UltraGridColumn6.Width = 119
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn7.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(108, 0)
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7})
        UltraGridBand1.UseRowLayout = True
        Me.grdUsers.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.grdUsers.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.grdUsers.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.grdUsers.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdUsers.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
        Me.grdUsers.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.grdUsers.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
        Me.grdUsers.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.grdUsers.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
        Me.grdUsers.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.grdUsers.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdUsers.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance12.BackColor = System.Drawing.Color.Transparent
        Appearance12.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.grdUsers.DisplayLayout.Override.RowAppearance = Appearance12
        Me.grdUsers.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.grdUsers.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.True
        Me.grdUsers.DisplayLayout.Override.RowSelectorStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.grdUsers.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdUsers.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdUsers.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdUsers.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.grdUsers.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdUsers.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.grdUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdUsers.Location = New System.Drawing.Point(0, 0)
        Me.grdUsers.Name = "grdUsers"
        Me.grdUsers.Size = New System.Drawing.Size(550, 364)
        Me.grdUsers.TabIndex = 0
        '
        'dsUsers
        '
        Me.dsUsers.DataSetName = "dsdUsers"
        Me.dsUsers.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'btnApplyChanges
        '
        Me.btnApplyChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.Image = resources.GetObject("Appearance4.Image")
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance5.TextHAlign = Infragistics.Win.HAlign.Center
        Me.btnApplyChanges.Appearance = Appearance5
        Me.btnApplyChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnApplyChanges.Location = New System.Drawing.Point(668, 370)
        Me.btnApplyChanges.Name = "btnApplyChanges"
        Me.btnApplyChanges.ShowFocusRect = False
        Me.btnApplyChanges.ShowOutline = False
        Me.btnApplyChanges.Size = New System.Drawing.Size(104, 28)
        Me.btnApplyChanges.SupportThemes = False
        Me.btnApplyChanges.TabIndex = 8
        Me.btnApplyChanges.Text = "Apply Changes"
        '
        'btnCancelChanges
        '
        Me.btnCancelChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance9.Image = resources.GetObject("Appearance5.Image")
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance9.TextHAlign = Infragistics.Win.HAlign.Center
        Me.btnCancelChanges.Appearance = Appearance9
        Me.btnCancelChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnCancelChanges.Location = New System.Drawing.Point(556, 370)
        Me.btnCancelChanges.Name = "btnCancelChanges"
        Me.btnCancelChanges.ShowFocusRect = False
        Me.btnCancelChanges.ShowOutline = False
        Me.btnCancelChanges.Size = New System.Drawing.Size(108, 28)
        Me.btnCancelChanges.SupportThemes = False
        Me.btnCancelChanges.TabIndex = 7
        Me.btnCancelChanges.Text = "Cancel Changes"
        '
        'Panel
        '
        Me.Panel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel.Controls.Add(Me.ctlUserProfiles)
        Me.Panel.Controls.Add(Me._Panel_Toolbars_Dock_Area_Left)
        Me.Panel.Controls.Add(Me._Panel_Toolbars_Dock_Area_Right)
        Me.Panel.Controls.Add(Me._Panel_Toolbars_Dock_Area_Top)
        Me.Panel.Controls.Add(Me._Panel_Toolbars_Dock_Area_Bottom)
        Me.Panel.Location = New System.Drawing.Point(552, 0)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(222, 364)
        Me.Panel.TabIndex = 1
        '
        'ctlUserProfiles
        '
        Me.ctlUserProfiles.AutoScroll = True
        Me.ctlUserProfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlUserProfiles.IsGroupProfileLoading = False
        Me.ctlUserProfiles.Location = New System.Drawing.Point(0, 42)
        Me.ctlUserProfiles.MyParentForm = Nothing
        Me.ctlUserProfiles.Name = "ctlUserProfiles"
        Me.ctlUserProfiles.Size = New System.Drawing.Size(222, 322)
        Me.ctlUserProfiles.TabIndex = 0
        '
        'Panel_Toolbars_Dock_Area_Left
        '
        Me._Panel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._Panel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 42)
        Me._Panel_Toolbars_Dock_Area_Left.Name = "_Panel_Toolbars_Dock_Area_Left"
        Me._Panel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 322)
        Me._Panel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsManager
        '
        Me.UltraToolbarsManager.DesignerFlags = 1
        Me.UltraToolbarsManager.DockWithinContainer = Me.Panel
        Me.UltraToolbarsManager.MenuSettings.IsSideStripVisible = Infragistics.Win.DefaultableBoolean.True
        Me.UltraToolbarsManager.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager.ShowQuickCustomizeButton = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.Text = "toolbarUserProfiles"
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ComboBoxTool1, ButtonTool1, ButtonTool37, ButtonTool2, ButtonTool38})
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        UltraToolbar2.Text = "toolbarSessions"
        Me.UltraToolbarsManager.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        ComboBoxTool2.SharedProps.Caption = "Groups"
        ComboBoxTool2.ValueList = ValueList1
        Appearance1.Image = resources.GetObject("Appearance6.Image")
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool3.SharedProps.Caption = "Add New Group"
        Appearance2.Image = resources.GetObject("Appearance7.Image")
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool4.SharedProps.Caption = "Delete Current Group"
        Appearance19.Image = resources.GetObject("Appearance8.Image")
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance19
        ButtonTool5.SharedProps.Caption = "Save Changes to Current Group"
        ButtonTool5.SharedProps.Enabled = False
        Appearance20.Image = resources.GetObject("Appearance9.Image")
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance20
        ButtonTool6.SharedProps.Caption = "Cancel Changes to Current Group"
        ButtonTool6.SharedProps.Enabled = False
        Appearance21.Image = resources.GetObject("Appearance10.Image")
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance21
        PopupMenuTool1.SharedProps.Caption = "Sessions"
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool8})
        Me.UltraToolbarsManager.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ComboBoxTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool7, PopupMenuTool1})
        '
        'Panel_Toolbars_Dock_Area_Right
        '
        Me._Panel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._Panel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(222, 42)
        Me._Panel_Toolbars_Dock_Area_Right.Name = "_Panel_Toolbars_Dock_Area_Right"
        Me._Panel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 322)
        Me._Panel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager
        '
        'Panel_Toolbars_Dock_Area_Top
        '
        Me._Panel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._Panel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._Panel_Toolbars_Dock_Area_Top.Name = "_Panel_Toolbars_Dock_Area_Top"
        Me._Panel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(222, 42)
        Me._Panel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager
        '
        'Panel_Toolbars_Dock_Area_Bottom
        '
        Me._Panel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._Panel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._Panel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._Panel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Panel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 364)
        Me._Panel_Toolbars_Dock_Area_Bottom.Name = "_Panel_Toolbars_Dock_Area_Bottom"
        Me._Panel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(222, 0)
        Me._Panel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager
        '
        'btnAddUser
        '
        Me.btnAddUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance22.Image = resources.GetObject("Appearance11.Image")
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnAddUser.Appearance = Appearance22
        Me.btnAddUser.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnAddUser.ImageSize = New System.Drawing.Size(13, 13)
        Me.btnAddUser.Location = New System.Drawing.Point(278, 370)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Padding = New System.Drawing.Size(2, 0)
        Me.btnAddUser.ShowFocusRect = False
        Me.btnAddUser.ShowOutline = False
        Me.btnAddUser.Size = New System.Drawing.Size(88, 28)
        Me.btnAddUser.SupportThemes = False
        Me.btnAddUser.TabIndex = 4
        Me.btnAddUser.Text = "Add  User"
        '
        'txtUser
        '
        Me.txtUser.AllowNegativeNumbers = False
        Me.txtUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtUser.Location = New System.Drawing.Point(2, 378)
        Me.txtUser.MaxLength = 32
        Me.txtUser.Name = "txtUser"
        Me.txtUser.NumericInputOnly = False
        Me.txtUser.Size = New System.Drawing.Size(134, 21)
        Me.txtUser.TabIndex = 9
        '
        'txtPass
        '
        Me.txtPass.AllowNegativeNumbers = False
        Me.txtPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPass.Location = New System.Drawing.Point(140, 378)
        Me.txtPass.MaxLength = 50
        Me.txtPass.Name = "txtPass"
        Me.txtPass.NumericInputOnly = False
        Me.txtPass.Size = New System.Drawing.Size(134, 21)
        Me.txtPass.TabIndex = 10
        '
        'Label
        '
        Me.Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label.Location = New System.Drawing.Point(2, 366)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(65, 12)
        Me.Label.TabIndex = 2
        Me.Label.Text = "Username:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(140, 366)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Password:"
        '
        'btnDeleteUser
        '
        Me.btnDeleteUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance23.Image = resources.GetObject("Appearance12.Image")
        Appearance23.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance23.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDeleteUser.Appearance = Appearance23
        Me.btnDeleteUser.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnDeleteUser.ImageSize = New System.Drawing.Size(13, 13)
        Me.btnDeleteUser.Location = New System.Drawing.Point(370, 370)
        Me.btnDeleteUser.Name = "btnDeleteUser"
        Me.btnDeleteUser.Padding = New System.Drawing.Size(2, 0)
        Me.btnDeleteUser.ShowFocusRect = False
        Me.btnDeleteUser.ShowOutline = False
        Me.btnDeleteUser.Size = New System.Drawing.Size(88, 28)
        Me.btnDeleteUser.SupportThemes = False
        Me.btnDeleteUser.TabIndex = 5
        Me.btnDeleteUser.Text = "Delete User"
        '
        'btnDisconnectUser
        '
        Me.btnDisconnectUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance24.Image = resources.GetObject("Appearance13.Image")
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance24.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnDisconnectUser.Appearance = Appearance24
        Me.btnDisconnectUser.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnDisconnectUser.ImageSize = New System.Drawing.Size(13, 13)
        Me.btnDisconnectUser.Location = New System.Drawing.Point(462, 370)
        Me.btnDisconnectUser.Name = "btnDisconnectUser"
        Me.btnDisconnectUser.Padding = New System.Drawing.Size(2, 0)
        Me.btnDisconnectUser.ShowFocusRect = False
        Me.btnDisconnectUser.ShowOutline = False
        Me.btnDisconnectUser.Size = New System.Drawing.Size(90, 28)
        Me.btnDisconnectUser.SupportThemes = False
        Me.btnDisconnectUser.TabIndex = 6
        Me.btnDisconnectUser.Text = "Disconnect User"
        '
        'frmUsers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(776, 402)
        Me.Controls.Add(Me.btnDisconnectUser)
        Me.Controls.Add(Me.btnDeleteUser)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.btnAddUser)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.btnApplyChanges)
        Me.Controls.Add(Me.btnCancelChanges)
        Me.Controls.Add(Me.grdUsers)
        Me.Name = "frmUsers"
        Me.Text = "Admins"
        CType(Me.grdUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsUsers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel.ResumeLayout(False)
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
