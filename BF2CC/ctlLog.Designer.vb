Partial Class ctlLog
    Inherits System.Windows.Forms.UserControl

    ' Necessary for memory management and proper disposal
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        Try
            MyBase.Dispose(disposing)
        Catch
        End Try
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("A", "")
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AU", "")
        Dim StateButtonTool3 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("D", "")
        Dim StateButtonTool4 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("E", "")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Reset Error Count")
        Dim StateButtonTool5 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Scroll", "")
        Dim ToolbarLanguage As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ToolbarLanguage")
        Dim StateButtonTool6 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("E", "")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLog))
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool7 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("D", "")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool8 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("A", "")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool9 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("AU", "")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Reset Error Count")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool10 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("Scroll", "")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Warn")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Kick")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Ban")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Language")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Warn")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Kick")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Ban")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Copy")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Copy")
        Dim Appearance62 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LogID")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CreatedOn")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LogText")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Username")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("LogTypeID")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance80 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance54 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance52 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.txtLog = New System.Windows.Forms.RichTextBox
        Me._ctlLog_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlLog_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlLog_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlLog_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.Splitter = New System.Windows.Forms.Splitter
        Me.grdLog = New Infragistics.Win.UltraWinGrid.UltraGrid
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.Settings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        UltraToolbar1.Text = "UltraToolbar1"
        StateButtonTool1.Checked = True
        StateButtonTool2.Checked = True
        StateButtonTool3.Checked = True
        StateButtonTool4.Checked = True
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        StateButtonTool5.Checked = True
        StateButtonTool5.InstanceProps.IsFirstInGroup = True
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool1, StateButtonTool2, StateButtonTool3, StateButtonTool4, ButtonTool1, StateButtonTool5})
        ToolbarLanguage.DockedColumn = 0
        ToolbarLanguage.DockedRow = 0
        ToolbarLanguage.Text = "ToolbarLanguage"
        ToolbarLanguage.Visible = False
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, ToolbarLanguage})
        Me.UltraToolbarsManager1.ToolbarSettings.AllowCustomize = Infragistics.Win.DefaultableBoolean.[False]
        StateButtonTool6.Checked = True
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        StateButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance13
        Appearance14.Image = CType(resources.GetObject("Appearance14.Image"), Object)
        StateButtonTool6.SharedProps.AppearancesSmall.AppearanceOnToolbar = Appearance14
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        StateButtonTool6.SharedProps.AppearancesSmall.PressedAppearance = Appearance15
        StateButtonTool6.SharedProps.Caption = "E"
        StateButtonTool6.SharedProps.ToolTipText = "Show Error Messages"
        StateButtonTool7.Checked = True
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        StateButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance16
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        StateButtonTool7.SharedProps.AppearancesSmall.PressedAppearance = Appearance17
        StateButtonTool7.SharedProps.Caption = "D"
        StateButtonTool7.SharedProps.ToolTipText = "Show Debug Messages"
        StateButtonTool8.Checked = True
        Appearance18.Image = CType(resources.GetObject("Appearance18.Image"), Object)
        StateButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance18
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        StateButtonTool8.SharedProps.AppearancesSmall.PressedAppearance = Appearance19
        StateButtonTool8.SharedProps.Caption = "A"
        StateButtonTool8.SharedProps.ToolTipText = "Show Admin Messages"
        StateButtonTool9.Checked = True
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        StateButtonTool9.SharedProps.AppearancesSmall.Appearance = Appearance20
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        StateButtonTool9.SharedProps.AppearancesSmall.PressedAppearance = Appearance21
        StateButtonTool9.SharedProps.Caption = "AU"
        StateButtonTool9.SharedProps.ToolTipText = "Show Auto-Admin Messages"
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance22
        ButtonTool2.SharedProps.Caption = "Reset Error Count"
        StateButtonTool10.Checked = True
        Appearance23.Image = CType(resources.GetObject("Appearance23.Image"), Object)
        StateButtonTool10.SharedProps.AppearancesSmall.Appearance = Appearance23
        Appearance24.Image = CType(resources.GetObject("Appearance24.Image"), Object)
        StateButtonTool10.SharedProps.AppearancesSmall.PressedAppearance = Appearance24
        StateButtonTool10.SharedProps.Caption = "Keep Daemon Log Scrolled to the Last Row"
        ButtonTool3.SharedProps.Caption = "Warn"
        ButtonTool4.SharedProps.Caption = "Kick"
        ButtonTool5.SharedProps.Caption = "Ban"
        PopupMenuTool1.SharedProps.Caption = "Language"
        ButtonTool9.InstanceProps.IsFirstInGroup = True
        PopupMenuTool1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6, ButtonTool7, ButtonTool8, ButtonTool9})
        ButtonTool10.SharedProps.Caption = "Copy"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool6, StateButtonTool7, StateButtonTool8, StateButtonTool9, ButtonTool2, StateButtonTool10, ButtonTool3, ButtonTool4, ButtonTool5, PopupMenuTool1, ButtonTool10})
        '
        'txtLog
        '
        Me.txtLog.BackColor = System.Drawing.Color.White
        Me.UltraToolbarsManager1.SetContextMenuUltra(Me.txtLog, "Language")
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtLog.Location = New System.Drawing.Point(24, 0)
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.Size = New System.Drawing.Size(572, 76)
        Me.txtLog.TabIndex = 0
        Me.txtLog.Text = ""
        '
        '_ctlLog_Toolbars_Dock_Area_Left
        '
        Me._ctlLog_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlLog_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlLog_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlLog_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlLog_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._ctlLog_Toolbars_Dock_Area_Left.Name = "_ctlLog_Toolbars_Dock_Area_Left"
        Me._ctlLog_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(24, 356)
        Me._ctlLog_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlLog_Toolbars_Dock_Area_Right
        '
        Me._ctlLog_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlLog_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlLog_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlLog_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlLog_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(596, 0)
        Me._ctlLog_Toolbars_Dock_Area_Right.Name = "_ctlLog_Toolbars_Dock_Area_Right"
        Me._ctlLog_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 356)
        Me._ctlLog_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlLog_Toolbars_Dock_Area_Top
        '
        Me._ctlLog_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlLog_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlLog_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlLog_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlLog_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlLog_Toolbars_Dock_Area_Top.Name = "_ctlLog_Toolbars_Dock_Area_Top"
        Me._ctlLog_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(596, 0)
        Me._ctlLog_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_ctlLog_Toolbars_Dock_Area_Bottom
        '
        Me._ctlLog_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlLog_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlLog_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlLog_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlLog_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 356)
        Me._ctlLog_Toolbars_Dock_Area_Bottom.Name = "_ctlLog_Toolbars_Dock_Area_Bottom"
        Me._ctlLog_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(596, 0)
        Me._ctlLog_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'Splitter
        '
        Me.Splitter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter.Location = New System.Drawing.Point(24, 76)
        Me.Splitter.Name = "Splitter"
        Me.Splitter.Size = New System.Drawing.Size(572, 4)
        Me.Splitter.TabIndex = 1
        Me.Splitter.TabStop = False
        '
        'grdLog
        '
        Appearance62.BackColor = System.Drawing.SystemColors.Window
        Appearance62.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.grdLog.DisplayLayout.Appearance = Appearance62
        Me.grdLog.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn15.Header.VisiblePosition = 0
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.Width = 114
        UltraGridColumn16.Format = "M/d h:mm:ss tt"
        UltraGridColumn16.Header.Caption = "Date/Time"
        UltraGridColumn16.Header.VisiblePosition = 1
        UltraGridColumn16.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn16.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn16.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(33, 0)
        UltraGridColumn16.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn16.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn16.Width = 114
        UltraGridColumn14.Format = ""
        UltraGridColumn14.Header.Caption = "Log"
        UltraGridColumn14.Header.VisiblePosition = 2
        UltraGridColumn14.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn14.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn14.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn14.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn14.Width = 114
        UltraGridColumn19.Header.Caption = "User"
        UltraGridColumn19.Header.VisiblePosition = 3
        UltraGridColumn19.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn19.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn19.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(43, 0)
        UltraGridColumn19.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn19.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn19.Width = 114
        UltraGridColumn13.Header.VisiblePosition = 4
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 114
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn15, UltraGridColumn16, UltraGridColumn14, UltraGridColumn19, UltraGridColumn13})
        UltraGridBand1.UseRowLayout = True
        Me.grdLog.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.grdLog.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Me.grdLog.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance26.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance26.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance26.BorderColor = System.Drawing.SystemColors.Window
        Me.grdLog.DisplayLayout.GroupByBox.Appearance = Appearance26
        Appearance80.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdLog.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance80
        Me.grdLog.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Raised
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance11.BackColor2 = System.Drawing.SystemColors.Control
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdLog.DisplayLayout.GroupByBox.PromptAppearance = Appearance11
        Me.grdLog.DisplayLayout.MaxColScrollRegions = 1
        Me.grdLog.DisplayLayout.MaxRowScrollRegions = 1
        Appearance27.BackColor = System.Drawing.SystemColors.Window
        Appearance27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grdLog.DisplayLayout.Override.ActiveCellAppearance = Appearance27
        Appearance31.BackColor = System.Drawing.SystemColors.Highlight
        Appearance31.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdLog.DisplayLayout.Override.ActiveRowAppearance = Appearance31
        Me.grdLog.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.grdLog.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.grdLog.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdLog.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdLog.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdLog.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdLog.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdLog.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance34.BackColor = System.Drawing.SystemColors.Window
        Me.grdLog.DisplayLayout.Override.CardAreaAppearance = Appearance34
        Appearance54.BorderColor = System.Drawing.Color.Silver
        Appearance54.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdLog.DisplayLayout.Override.CellAppearance = Appearance54
        Me.grdLog.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.grdLog.DisplayLayout.Override.CellPadding = 0
        Me.grdLog.DisplayLayout.Override.FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
        Me.grdLog.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
        Me.grdLog.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Appearance25.BackColor = System.Drawing.SystemColors.Control
        Appearance25.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance25.BorderColor = System.Drawing.SystemColors.Window
        Me.grdLog.DisplayLayout.Override.GroupByRowAppearance = Appearance25
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Left
        Me.grdLog.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.grdLog.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdLog.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance52.BackColor = System.Drawing.SystemColors.Window
        Appearance52.BorderColor = System.Drawing.Color.Silver
        Me.grdLog.DisplayLayout.Override.RowAppearance = Appearance52
        Me.grdLog.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdLog.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdLog.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdLog.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Appearance3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdLog.DisplayLayout.Override.TemplateAddRowAppearance = Appearance3
        Me.grdLog.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdLog.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdLog.Location = New System.Drawing.Point(24, 80)
        Me.grdLog.Name = "grdLog"
        Me.grdLog.Size = New System.Drawing.Size(572, 276)
        Me.grdLog.TabIndex = 2
        '
        'ctlLog
        '
        Me.Controls.Add(Me.grdLog)
        Me.Controls.Add(Me.Splitter)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me._ctlLog_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlLog_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._ctlLog_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlLog_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlLog"
        Me.Size = New System.Drawing.Size(596, 356)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _ctlLog_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlLog_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlLog_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlLog_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents txtLog As System.Windows.Forms.RichTextBox
    Friend WithEvents Splitter As System.Windows.Forms.Splitter
    Friend WithEvents grdLog As Infragistics.Win.UltraWinGrid.UltraGrid

End Class
