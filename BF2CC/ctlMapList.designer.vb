<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlMapList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("AvailMapList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AvailMapListID")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MapName")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MapDisplayName")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ModName")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GameModesSupported")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PlayersSupported")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand2 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RunningMapID")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Order")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MapName")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("GameMode")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MaxPlayers")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand3 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Mod")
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
        Dim UltraGridBand4 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Mod")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnMapsClear = New Infragistics.Win.Misc.UltraButton
        Me.btnMapsMoveDOWN = New Infragistics.Win.Misc.UltraButton
        Me.btnMapsMoveUP = New Infragistics.Win.Misc.UltraButton
        Me.btnMapsRemove = New Infragistics.Win.Misc.UltraButton
        Me.btnMapsAdd = New Infragistics.Win.Misc.UltraButton
        Me.grdMapsAll = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DsMapInfo = New LorlaLio.BF2.Server.Data.dsdMapInfo
        Me.btnMapsApplyChanges = New Infragistics.Win.Misc.UltraButton
        Me.btnMapsRefresh = New Infragistics.Win.Misc.UltraButton
        Me.grdMaps = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cboMods = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.lblMod = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cboGPM = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.grdMapsAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMapInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMaps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.cboMods, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.cboGPM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnMapsClear
        '
        Me.btnMapsClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMapsClear.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.btnMapsClear.Location = New System.Drawing.Point(560, 36)
        Me.btnMapsClear.Name = "btnMapsClear"
        Me.btnMapsClear.Size = New System.Drawing.Size(97, 28)
        Me.btnMapsClear.SupportThemes = False
        Me.btnMapsClear.TabIndex = 5
        Me.btnMapsClear.Text = "Clear Maplist"
        '
        'btnMapsMoveDOWN
        '
        Me.btnMapsMoveDOWN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMapsMoveDOWN.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.btnMapsMoveDOWN.Location = New System.Drawing.Point(560, 180)
        Me.btnMapsMoveDOWN.Name = "btnMapsMoveDOWN"
        Me.btnMapsMoveDOWN.Size = New System.Drawing.Size(97, 28)
        Me.btnMapsMoveDOWN.SupportThemes = False
        Me.btnMapsMoveDOWN.TabIndex = 9
        Me.btnMapsMoveDOWN.Text = "Move DOWN"
        '
        'btnMapsMoveUP
        '
        Me.btnMapsMoveUP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMapsMoveUP.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.btnMapsMoveUP.Location = New System.Drawing.Point(560, 144)
        Me.btnMapsMoveUP.Name = "btnMapsMoveUP"
        Me.btnMapsMoveUP.Size = New System.Drawing.Size(97, 28)
        Me.btnMapsMoveUP.SupportThemes = False
        Me.btnMapsMoveUP.TabIndex = 7
        Me.btnMapsMoveUP.Text = "Move UP"
        '
        'btnMapsRemove
        '
        Me.btnMapsRemove.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.btnMapsRemove.Location = New System.Drawing.Point(256, 180)
        Me.btnMapsRemove.Name = "btnMapsRemove"
        Me.btnMapsRemove.Size = New System.Drawing.Size(47, 28)
        Me.btnMapsRemove.SupportThemes = False
        Me.btnMapsRemove.TabIndex = 8
        Me.btnMapsRemove.Text = "<<"
        '
        'btnMapsAdd
        '
        Me.btnMapsAdd.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.btnMapsAdd.Location = New System.Drawing.Point(256, 144)
        Me.btnMapsAdd.Name = "btnMapsAdd"
        Me.btnMapsAdd.Size = New System.Drawing.Size(47, 28)
        Me.btnMapsAdd.SupportThemes = False
        Me.btnMapsAdd.TabIndex = 6
        Me.btnMapsAdd.Text = ">>"
        '
        'grdMapsAll
        '
        Me.grdMapsAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdMapsAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdMapsAll.DataSource = Me.DsMapInfo.AvailMapList
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Appearance1.TextVAlign = Infragistics.Win.VAlign.Bottom
        Me.grdMapsAll.DisplayLayout.Appearance = Appearance1
        Me.grdMapsAll.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(128, 0)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 3
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Width = 93
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Hidden = True
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(118, 0)
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 5
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 3
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(144, 0)
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 5
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.RowLayoutColumnInfo.OriginX = 7
        UltraGridColumn6.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn6.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(145, 0)
        UltraGridColumn6.RowLayoutColumnInfo.SpanX = 4
        UltraGridColumn6.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6})
        UltraGridBand1.UseRowLayout = True
        Me.grdMapsAll.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.grdMapsAll.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdMapsAll.DisplayLayout.BorderStyleCaption = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance2.FontData.BoldAsString = "True"
        Me.grdMapsAll.DisplayLayout.CaptionAppearance = Appearance2
        Me.grdMapsAll.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.grdMapsAll.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdMapsAll.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdMapsAll.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdMapsAll.DisplayLayout.Override.MinRowHeight = 18
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Me.grdMapsAll.DisplayLayout.Override.RowAppearance = Appearance3
        Me.grdMapsAll.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdMapsAll.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdMapsAll.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdMapsAll.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdMapsAll.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdMapsAll.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdMapsAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdMapsAll.Location = New System.Drawing.Point(0, 24)
        Me.grdMapsAll.Name = "grdMapsAll"
        Me.grdMapsAll.Size = New System.Drawing.Size(250, 345)
        Me.grdMapsAll.TabIndex = 4
        Me.grdMapsAll.Text = "All Available Maps"
        '
        'DsMapInfo
        '
        Me.DsMapInfo.DataSetName = "dsdMapInfo"
        Me.DsMapInfo.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'btnMapsApplyChanges
        '
        Me.btnMapsApplyChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.FontData.BoldAsString = "False"
        Me.btnMapsApplyChanges.Appearance = Appearance4
        Me.btnMapsApplyChanges.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.btnMapsApplyChanges.Location = New System.Drawing.Point(560, 316)
        Me.btnMapsApplyChanges.Name = "btnMapsApplyChanges"
        Me.btnMapsApplyChanges.Size = New System.Drawing.Size(97, 28)
        Me.btnMapsApplyChanges.SupportThemes = False
        Me.btnMapsApplyChanges.TabIndex = 10
        Me.btnMapsApplyChanges.Text = "Apply Changes"
        '
        'btnMapsRefresh
        '
        Me.btnMapsRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMapsRefresh.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.btnMapsRefresh.Location = New System.Drawing.Point(560, 4)
        Me.btnMapsRefresh.Name = "btnMapsRefresh"
        Me.btnMapsRefresh.Size = New System.Drawing.Size(97, 28)
        Me.btnMapsRefresh.SupportThemes = False
        Me.btnMapsRefresh.TabIndex = 3
        Me.btnMapsRefresh.Text = "Refresh Maps"
        '
        'grdMaps
        '
        Me.grdMaps.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdMaps.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance5.BackColor = System.Drawing.SystemColors.Control
        Appearance5.BackColor2 = System.Drawing.Color.White
        Appearance5.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Appearance5.TextVAlign = Infragistics.Win.VAlign.Bottom
        Me.grdMaps.DisplayLayout.Appearance = Appearance5
        Me.grdMaps.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn7.Header.VisiblePosition = 0
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn7.Width = 40
        UltraGridColumn8.Header.VisiblePosition = 1
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn8.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn8.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(38, 0)
        UltraGridColumn8.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn8.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn8.Width = 33
        UltraGridColumn9.Header.VisiblePosition = 2
        UltraGridColumn9.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn9.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn9.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(118, 0)
        UltraGridColumn9.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn9.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn9.Width = 96
        UltraGridColumn10.Header.VisiblePosition = 3
        UltraGridColumn10.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn10.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn10.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(76, 0)
        UltraGridColumn10.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn10.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn10.Width = 87
        UltraGridColumn11.Header.VisiblePosition = 4
        UltraGridColumn11.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn11.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn11.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(89, 0)
        UltraGridColumn11.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn11.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn11.Width = 67
        UltraGridBand2.Columns.AddRange(New Object() {UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11})
        UltraGridBand2.UseRowLayout = True
        Me.grdMaps.DisplayLayout.BandsSerializer.Add(UltraGridBand2)
        Me.grdMaps.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.grdMaps.DisplayLayout.BorderStyleCaption = Infragistics.Win.UIElementBorderStyle.Inset
        Appearance6.FontData.BoldAsString = "True"
        Me.grdMaps.DisplayLayout.CaptionAppearance = Appearance6
        Me.grdMaps.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.grdMaps.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdMaps.DisplayLayout.Override.MinRowHeight = 18
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.grdMaps.DisplayLayout.Override.RowAppearance = Appearance7
        Me.grdMaps.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdMaps.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdMaps.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdMaps.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdMaps.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdMaps.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdMaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdMaps.Location = New System.Drawing.Point(300, 0)
        Me.grdMaps.Name = "grdMaps"
        Me.grdMaps.Size = New System.Drawing.Size(252, 347)
        Me.grdMaps.TabIndex = 2
        Me.grdMaps.Text = "Current Maplist"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboMods)
        Me.Panel1.Controls.Add(Me.lblMod)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(124, 24)
        Me.Panel1.TabIndex = 0
        '
        'cboMods
        '
        Me.cboMods.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMods.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Appearance8.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboMods.DisplayLayout.Appearance = Appearance8
        UltraGridColumn12.Header.VisiblePosition = 0
        UltraGridColumn12.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn12.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn12.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(130, 0)
        UltraGridColumn12.RowLayoutColumnInfo.SpanX = 6
        UltraGridColumn12.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand3.Columns.AddRange(New Object() {UltraGridColumn12})
        UltraGridBand3.UseRowLayout = True
        Me.cboMods.DisplayLayout.BandsSerializer.Add(UltraGridBand3)
        Me.cboMods.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboMods.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance9.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance9.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.BorderColor = System.Drawing.SystemColors.Window
        Me.cboMods.DisplayLayout.GroupByBox.Appearance = Appearance9
        Appearance10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboMods.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance10
        Me.cboMods.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance11.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance11.BackColor2 = System.Drawing.SystemColors.Control
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboMods.DisplayLayout.GroupByBox.PromptAppearance = Appearance11
        Me.cboMods.DisplayLayout.MaxColScrollRegions = 1
        Me.cboMods.DisplayLayout.MaxRowScrollRegions = 1
        Appearance12.BackColor = System.Drawing.SystemColors.Window
        Appearance12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboMods.DisplayLayout.Override.ActiveCellAppearance = Appearance12
        Appearance13.BackColor = System.Drawing.SystemColors.Highlight
        Appearance13.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboMods.DisplayLayout.Override.ActiveRowAppearance = Appearance13
        Me.cboMods.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboMods.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Me.cboMods.DisplayLayout.Override.CardAreaAppearance = Appearance14
        Appearance15.BorderColor = System.Drawing.Color.Silver
        Appearance15.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboMods.DisplayLayout.Override.CellAppearance = Appearance15
        Me.cboMods.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cboMods.DisplayLayout.Override.CellPadding = 0
        Appearance16.BackColor = System.Drawing.SystemColors.Control
        Appearance16.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance16.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance16.BorderColor = System.Drawing.SystemColors.Window
        Me.cboMods.DisplayLayout.Override.GroupByRowAppearance = Appearance16
        Appearance17.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboMods.DisplayLayout.Override.HeaderAppearance = Appearance17
        Me.cboMods.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cboMods.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Appearance18.BorderColor = System.Drawing.Color.Silver
        Me.cboMods.DisplayLayout.Override.RowAppearance = Appearance18
        Me.cboMods.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance19.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboMods.DisplayLayout.Override.TemplateAddRowAppearance = Appearance19
        Me.cboMods.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboMods.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboMods.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboMods.DisplayMember = ""
        Me.cboMods.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboMods.Location = New System.Drawing.Point(32, 3)
        Me.cboMods.Name = "cboMods"
        Me.cboMods.Size = New System.Drawing.Size(88, 21)
        Me.cboMods.TabIndex = 0
        Me.cboMods.ValueMember = ""
        '
        'lblMod
        '
        Me.lblMod.AutoSize = True
        Me.lblMod.BackColor = System.Drawing.Color.Transparent
        Me.lblMod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMod.Location = New System.Drawing.Point(3, 8)
        Me.lblMod.Name = "lblMod"
        Me.lblMod.Size = New System.Drawing.Size(29, 16)
        Me.lblMod.TabIndex = 1
        Me.lblMod.Text = "Mod:"
        Me.lblMod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cboGPM)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(128, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(122, 24)
        Me.Panel2.TabIndex = 1
        '
        'cboGPM
        '
        Me.cboGPM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboGPM.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance20.BackColor = System.Drawing.SystemColors.Window
        Appearance20.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboGPM.DisplayLayout.Appearance = Appearance20
        UltraGridColumn13.Header.Caption = "Game Play Mode"
        UltraGridColumn13.Header.VisiblePosition = 0
        UltraGridColumn13.MaxWidth = 92
        UltraGridColumn13.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn13.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn13.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(130, 0)
        UltraGridColumn13.RowLayoutColumnInfo.SpanX = 6
        UltraGridColumn13.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand4.Columns.AddRange(New Object() {UltraGridColumn13})
        UltraGridBand4.UseRowLayout = True
        Me.cboGPM.DisplayLayout.BandsSerializer.Add(UltraGridBand4)
        Me.cboGPM.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboGPM.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance21.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance21.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.BorderColor = System.Drawing.SystemColors.Window
        Me.cboGPM.DisplayLayout.GroupByBox.Appearance = Appearance21
        Appearance22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboGPM.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance22
        Me.cboGPM.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance23.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance23.BackColor2 = System.Drawing.SystemColors.Control
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance23.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboGPM.DisplayLayout.GroupByBox.PromptAppearance = Appearance23
        Me.cboGPM.DisplayLayout.MaxColScrollRegions = 1
        Me.cboGPM.DisplayLayout.MaxRowScrollRegions = 1
        Appearance24.BackColor = System.Drawing.SystemColors.Window
        Appearance24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboGPM.DisplayLayout.Override.ActiveCellAppearance = Appearance24
        Appearance25.BackColor = System.Drawing.SystemColors.Highlight
        Appearance25.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboGPM.DisplayLayout.Override.ActiveRowAppearance = Appearance25
        Me.cboGPM.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboGPM.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance26.BackColor = System.Drawing.SystemColors.Window
        Me.cboGPM.DisplayLayout.Override.CardAreaAppearance = Appearance26
        Appearance27.BorderColor = System.Drawing.Color.Silver
        Appearance27.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboGPM.DisplayLayout.Override.CellAppearance = Appearance27
        Me.cboGPM.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cboGPM.DisplayLayout.Override.CellPadding = 0
        Appearance28.BackColor = System.Drawing.SystemColors.Control
        Appearance28.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance28.BorderColor = System.Drawing.SystemColors.Window
        Me.cboGPM.DisplayLayout.Override.GroupByRowAppearance = Appearance28
        Appearance29.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboGPM.DisplayLayout.Override.HeaderAppearance = Appearance29
        Me.cboGPM.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cboGPM.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance30.BackColor = System.Drawing.SystemColors.Window
        Appearance30.BorderColor = System.Drawing.Color.Silver
        Me.cboGPM.DisplayLayout.Override.RowAppearance = Appearance30
        Me.cboGPM.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance31.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboGPM.DisplayLayout.Override.TemplateAddRowAppearance = Appearance31
        Me.cboGPM.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboGPM.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboGPM.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboGPM.DisplayMember = ""
        Me.cboGPM.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboGPM.Location = New System.Drawing.Point(36, 2)
        Me.cboGPM.Name = "cboGPM"
        Me.cboGPM.Size = New System.Drawing.Size(86, 21)
        Me.cboGPM.TabIndex = 0
        Me.cboGPM.ValueMember = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Mode:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctlMapList
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.grdMapsAll)
        Me.Controls.Add(Me.btnMapsClear)
        Me.Controls.Add(Me.btnMapsMoveDOWN)
        Me.Controls.Add(Me.btnMapsMoveUP)
        Me.Controls.Add(Me.btnMapsRemove)
        Me.Controls.Add(Me.btnMapsAdd)
        Me.Controls.Add(Me.btnMapsApplyChanges)
        Me.Controls.Add(Me.btnMapsRefresh)
        Me.Controls.Add(Me.grdMaps)
        Me.Name = "ctlMapList"
        Me.Size = New System.Drawing.Size(664, 348)
        CType(Me.grdMapsAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMapInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMaps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.cboMods, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.cboGPM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnMapsClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMapsMoveDOWN As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMapsMoveUP As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMapsRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnMapsAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdMapsAll As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnMapsApplyChanges As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdMaps As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents btnMapsRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMod As System.Windows.Forms.Label
    Friend WithEvents cboMods As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cboGPM As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DsMapInfo As LorlaLio.BF2.Server.Data.dsdMapInfo
End Class
