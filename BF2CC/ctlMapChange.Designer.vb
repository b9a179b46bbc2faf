Partial Class ctlMapChange
    Inherits System.Windows.Forms.UserControl
#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents grdMaps As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraDockManager As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _ctlMapChangeUnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _ctlMapChangeUnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _ctlMapChangeUnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _ctlMapChangeUnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _ctlMapChangeAutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents UltraToolbarsManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ctlMapChange_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _ctlMapChange_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlMapChange_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlMapChange_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlMapChange_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ImageListMaps As System.Windows.Forms.ImageList
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RunningMapID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Order")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MapName")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GameMode")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaxPlayers")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim OptionSet2 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("MaxPlayers")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MapControl")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Action")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Action")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ChangeMap")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NextMap")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Change Players to...")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ChangeMap")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlMapChange))
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("NextMap")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Change Players to...")
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("16", "MaxPlayers")
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("32", "MaxPlayers")
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("64", "MaxPlayers")
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("16", "MaxPlayers")
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("32", "MaxPlayers")
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("64", "MaxPlayers")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Refresh Map List")
        Me.grdMaps = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.UltraDockManager = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._ctlMapChangeUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._ctlMapChangeUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._ctlMapChangeUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._ctlMapChangeUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._ctlMapChangeAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.UltraToolbarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.ctlMapChange_Fill_Panel = New System.Windows.Forms.Panel
        Me._ctlMapChange_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlMapChange_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlMapChange_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlMapChange_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListMaps = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.grdMaps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDockManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctlMapChange_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraToolbarsManager
        '
        Me.UltraToolbarsManager.SetContextMenuUltra(Me.grdMaps, "Action")
        '
        'grdMaps
        '
        Me.grdMaps.Cursor = System.Windows.Forms.Cursors.Default
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Appearance1.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.grdMaps.DisplayLayout.Appearance = Appearance1
        Me.grdMaps.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.Width = 49
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Hidden = True
        UltraGridColumn2.Width = 35
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 88
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Width = 80
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        UltraGridColumn5.Width = 62
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5})
        Me.grdMaps.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.grdMaps.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdMaps.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.grdMaps.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.grdMaps.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdMaps.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.grdMaps.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.grdMaps.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdMaps.DisplayLayout.Override.ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
        Me.grdMaps.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance20.BackColor = System.Drawing.Color.Transparent
        Me.grdMaps.DisplayLayout.Override.RowAppearance = Appearance20
        Me.grdMaps.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Me.grdMaps.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdMaps.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdMaps.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdMaps.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdMaps.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Deferred
        Me.grdMaps.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControl
        Me.grdMaps.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.grdMaps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdMaps.Location = New System.Drawing.Point(0, 0)
        Me.grdMaps.Name = "grdMaps"
        Me.grdMaps.Size = New System.Drawing.Size(232, 472)
        Me.grdMaps.TabIndex = 0
        '
        'UltraDockManager
        '
        Me.UltraDockManager.HostControl = Me
        '
        '_ctlMapChangeUnpinnedTabAreaLeft
        '
        Me._ctlMapChangeUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._ctlMapChangeUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ctlMapChangeUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 18)
        Me._ctlMapChangeUnpinnedTabAreaLeft.Name = "_ctlMapChangeUnpinnedTabAreaLeft"
        Me._ctlMapChangeUnpinnedTabAreaLeft.Owner = Me.UltraDockManager
        Me._ctlMapChangeUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 472)
        Me._ctlMapChangeUnpinnedTabAreaLeft.TabIndex = 2
        '
        '_ctlMapChangeUnpinnedTabAreaRight
        '
        Me._ctlMapChangeUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._ctlMapChangeUnpinnedTabAreaRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ctlMapChangeUnpinnedTabAreaRight.Location = New System.Drawing.Point(232, 18)
        Me._ctlMapChangeUnpinnedTabAreaRight.Name = "_ctlMapChangeUnpinnedTabAreaRight"
        Me._ctlMapChangeUnpinnedTabAreaRight.Owner = Me.UltraDockManager
        Me._ctlMapChangeUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 472)
        Me._ctlMapChangeUnpinnedTabAreaRight.TabIndex = 4
        '
        '_ctlMapChangeUnpinnedTabAreaTop
        '
        Me._ctlMapChangeUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._ctlMapChangeUnpinnedTabAreaTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ctlMapChangeUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 18)
        Me._ctlMapChangeUnpinnedTabAreaTop.Name = "_ctlMapChangeUnpinnedTabAreaTop"
        Me._ctlMapChangeUnpinnedTabAreaTop.Owner = Me.UltraDockManager
        Me._ctlMapChangeUnpinnedTabAreaTop.Size = New System.Drawing.Size(232, 0)
        Me._ctlMapChangeUnpinnedTabAreaTop.TabIndex = 1
        '
        '_ctlMapChangeUnpinnedTabAreaBottom
        '
        Me._ctlMapChangeUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._ctlMapChangeUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ctlMapChangeUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 490)
        Me._ctlMapChangeUnpinnedTabAreaBottom.Name = "_ctlMapChangeUnpinnedTabAreaBottom"
        Me._ctlMapChangeUnpinnedTabAreaBottom.Owner = Me.UltraDockManager
        Me._ctlMapChangeUnpinnedTabAreaBottom.Size = New System.Drawing.Size(232, 0)
        Me._ctlMapChangeUnpinnedTabAreaBottom.TabIndex = 5
        '
        '_ctlMapChangeAutoHideControl
        '
        Me._ctlMapChangeAutoHideControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._ctlMapChangeAutoHideControl.Location = New System.Drawing.Point(0, 0)
        Me._ctlMapChangeAutoHideControl.Name = "_ctlMapChangeAutoHideControl"
        Me._ctlMapChangeAutoHideControl.Owner = Me.UltraDockManager
        Me._ctlMapChangeAutoHideControl.TabIndex = 0
        '
        'UltraToolbarsManager
        '
        Me.UltraToolbarsManager.DesignerFlags = 1
        Me.UltraToolbarsManager.DockWithinContainer = Me
        Me.UltraToolbarsManager.MdiMergeable = False
        OptionSet2.AllowAllUp = False
        Me.UltraToolbarsManager.OptionSets.Add(OptionSet2)
        Me.UltraToolbarsManager.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager.ShowQuickCustomizeButton = False
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.Text = "UltraToolbar1"
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        Me.UltraToolbarsManager.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1})
        PopupMenuTool2.SharedProps.Caption = "Action"
        PopupMenuTool2.SharedProps.Visible = False
        PopupMenuTool4.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool3, PopupMenuTool4})
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance3
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance4
        PopupMenuTool3.SharedProps.Caption = "Change Players to..."
        PopupMenuTool3.SharedProps.Visible = False
        StateButtonTool4.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool5.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool6.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool4, StateButtonTool5, StateButtonTool6})
        StateButtonTool7.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool7.OptionSetKey = "MaxPlayers"
        StateButtonTool7.SharedProps.Caption = "16"
        StateButtonTool8.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool8.OptionSetKey = "MaxPlayers"
        StateButtonTool8.SharedProps.Caption = "32"
        StateButtonTool9.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool9.OptionSetKey = "MaxPlayers"
        StateButtonTool9.SharedProps.Caption = "64"
        ButtonTool2.SharedProps.Caption = "Refresh Map List"
        Me.UltraToolbarsManager.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool4, ButtonTool5, PopupMenuTool3, StateButtonTool7, StateButtonTool8, StateButtonTool9, ButtonTool2})
        Me.UltraToolbarsManager.Visible = False
        '
        'ctlMapChange_Fill_Panel
        '
        Me.ctlMapChange_Fill_Panel.Controls.Add(Me.grdMaps)
        Me.ctlMapChange_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ctlMapChange_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlMapChange_Fill_Panel.Location = New System.Drawing.Point(0, 18)
        Me.ctlMapChange_Fill_Panel.Name = "ctlMapChange_Fill_Panel"
        Me.ctlMapChange_Fill_Panel.Size = New System.Drawing.Size(232, 472)
        Me.ctlMapChange_Fill_Panel.TabIndex = 3
        '
        '_ctlMapChange_Toolbars_Dock_Area_Left
        '
        Me._ctlMapChange_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlMapChange_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlMapChange_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlMapChange_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlMapChange_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 18)
        Me._ctlMapChange_Toolbars_Dock_Area_Left.Name = "_ctlMapChange_Toolbars_Dock_Area_Left"
        Me._ctlMapChange_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 472)
        Me._ctlMapChange_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_ctlMapChange_Toolbars_Dock_Area_Right
        '
        Me._ctlMapChange_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlMapChange_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlMapChange_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlMapChange_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlMapChange_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(232, 18)
        Me._ctlMapChange_Toolbars_Dock_Area_Right.Name = "_ctlMapChange_Toolbars_Dock_Area_Right"
        Me._ctlMapChange_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 472)
        Me._ctlMapChange_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_ctlMapChange_Toolbars_Dock_Area_Top
        '
        Me._ctlMapChange_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlMapChange_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlMapChange_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlMapChange_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlMapChange_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlMapChange_Toolbars_Dock_Area_Top.Name = "_ctlMapChange_Toolbars_Dock_Area_Top"
        Me._ctlMapChange_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(232, 18)
        Me._ctlMapChange_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_ctlMapChange_Toolbars_Dock_Area_Bottom
        '
        Me._ctlMapChange_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlMapChange_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlMapChange_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlMapChange_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlMapChange_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 490)
        Me._ctlMapChange_Toolbars_Dock_Area_Bottom.Name = "_ctlMapChange_Toolbars_Dock_Area_Bottom"
        Me._ctlMapChange_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(232, 0)
        Me._ctlMapChange_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 15)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageListMaps
        '
        Me.ImageListMaps.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListMaps.TransparentColor = System.Drawing.Color.Transparent
        '
        'ctlMapChange
        '
        Me.Controls.Add(Me.ctlMapChange_Fill_Panel)
        Me.Controls.Add(Me._ctlMapChangeAutoHideControl)
        Me.Controls.Add(Me._ctlMapChangeUnpinnedTabAreaTop)
        Me.Controls.Add(Me._ctlMapChangeUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._ctlMapChangeUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._ctlMapChangeUnpinnedTabAreaRight)
        Me.Controls.Add(Me._ctlMapChange_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlMapChange_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlMapChange_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlMapChange_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlMapChange"
        Me.Size = New System.Drawing.Size(232, 490)
        CType(Me.grdMaps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDockManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctlMapChange_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
