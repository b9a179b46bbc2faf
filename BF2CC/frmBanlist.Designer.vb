Partial Class frmBanlist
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnBanlistRemovePlayer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBanlistClear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnBanlistRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents grdBanlist As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents IpAddress1 As IPAddress.IPAddress
    Friend WithEvents IpAddress2 As IPAddress.IPAddress
    Friend WithEvents DsBanlistTemplate As BF2CC.dsdBanlistTemplate
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("BanlistTemplate", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DateTime")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Nick")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Method")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Period")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Address")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("CDKeyHash")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProfileID")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("By")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Reason")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnBanlistRemovePlayer = New Infragistics.Win.Misc.UltraButton
        Me.btnBanlistClear = New Infragistics.Win.Misc.UltraButton
        Me.btnBanlistRefresh = New Infragistics.Win.Misc.UltraButton
        Me.grdBanlist = New Infragistics.Win.UltraWinGrid.UltraGrid
        Me.DsBanlistTemplate = New BF2CC.dsdBanlistTemplate
        Me.IpAddress1 = New IPAddress.IPAddress
        Me.IpAddress2 = New IPAddress.IPAddress
        Me.btnEditBan = New Infragistics.Win.Misc.UltraButton
        Me.btnAddBan = New Infragistics.Win.Misc.UltraButton
        Me.lblBans = New System.Windows.Forms.Label
        CType(Me.grdBanlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsBanlistTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBanlistRemovePlayer
        '
        Me.btnBanlistRemovePlayer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBanlistRemovePlayer.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnBanlistRemovePlayer.Location = New System.Drawing.Point(646, 168)
        Me.btnBanlistRemovePlayer.Name = "btnBanlistRemovePlayer"
        Me.btnBanlistRemovePlayer.Size = New System.Drawing.Size(101, 40)
        Me.btnBanlistRemovePlayer.SupportThemes = False
        Me.btnBanlistRemovePlayer.TabIndex = 5
        Me.btnBanlistRemovePlayer.Text = "Clear Selected Bans"
        '
        'btnBanlistClear
        '
        Me.btnBanlistClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBanlistClear.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnBanlistClear.Location = New System.Drawing.Point(646, 92)
        Me.btnBanlistClear.Name = "btnBanlistClear"
        Me.btnBanlistClear.Size = New System.Drawing.Size(101, 28)
        Me.btnBanlistClear.SupportThemes = False
        Me.btnBanlistClear.TabIndex = 3
        Me.btnBanlistClear.Text = "Clear Banlist"
        '
        'btnBanlistRefresh
        '
        Me.btnBanlistRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBanlistRefresh.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnBanlistRefresh.Location = New System.Drawing.Point(646, 28)
        Me.btnBanlistRefresh.Name = "btnBanlistRefresh"
        Me.btnBanlistRefresh.Size = New System.Drawing.Size(101, 28)
        Me.btnBanlistRefresh.SupportThemes = False
        Me.btnBanlistRefresh.TabIndex = 1
        Me.btnBanlistRefresh.Text = "Refresh Banlist"
        '
        'grdBanlist
        '
        Me.grdBanlist.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBanlist.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdBanlist.DataSource = Me.DsBanlistTemplate.BanlistTemplate
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.grdBanlist.DisplayLayout.Appearance = Appearance1
        UltraGridBand1.CardSettings.Style = Infragistics.Win.UltraWinGrid.CardStyle.Compressed
        UltraGridColumn1.Header.Caption = "Date/Time"
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Header.Caption = "Player Name"
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn4.Header.Caption = "Ban Time"
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn4.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn4.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn4.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn5.Header.Caption = "IP Address"
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn5.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn5.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn5.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn6.Header.Caption = "CD Key Hash"
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn6.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn6.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn6.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn7.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn7.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn7.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn8.Header.Caption = "Banned By"
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn8.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn8.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn8.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn9.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn9.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn9.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9})
        UltraGridBand1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        UltraGridBand1.RowLayoutLabelPosition = Infragistics.Win.UltraWinGrid.LabelPosition.Left
        UltraGridBand1.UseRowLayout = True
        Me.grdBanlist.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.grdBanlist.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.Yes
        Me.grdBanlist.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.grdBanlist.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdBanlist.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.grdBanlist.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.True
        Me.grdBanlist.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdBanlist.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
        Me.grdBanlist.DisplayLayout.Override.FilterUIType = Infragistics.Win.UltraWinGrid.FilterUIType.FilterRow
        Me.grdBanlist.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortSingle
        Me.grdBanlist.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Me.grdBanlist.DisplayLayout.Override.RowAppearance = Appearance2
        Me.grdBanlist.DisplayLayout.Override.RowFilterAction = Infragistics.Win.UltraWinGrid.RowFilterAction.HideFilteredOutRows
        Me.grdBanlist.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Me.grdBanlist.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdBanlist.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdBanlist.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Extended
        Me.grdBanlist.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdBanlist.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdBanlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdBanlist.Location = New System.Drawing.Point(-5, 0)
        Me.grdBanlist.Name = "grdBanlist"
        Me.grdBanlist.Size = New System.Drawing.Size(645, 460)
        Me.grdBanlist.TabIndex = 0
        '
        'DsBanlistTemplate
        '
        Me.DsBanlistTemplate.DataSetName = "dsdBanlistTemplate"
        Me.DsBanlistTemplate.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'IpAddress1
        '
        Me.IpAddress1.BackColor = System.Drawing.Color.White
        Me.IpAddress1.IPAddress = "127.0.0.1"
        Me.IpAddress1.Location = New System.Drawing.Point(5, 26)
        Me.IpAddress1.Name = "IpAddress1"
        Me.IpAddress1.Size = New System.Drawing.Size(121, 15)
        Me.IpAddress1.TabIndex = 1
        Me.IpAddress1.TextBackColor = System.Drawing.SystemColors.Window
        Me.IpAddress1.TextColor = System.Drawing.SystemColors.WindowText
        '
        'IpAddress2
        '
        Me.IpAddress2.BackColor = System.Drawing.Color.White
        Me.IpAddress2.IPAddress = "127.0.0.1"
        Me.IpAddress2.Location = New System.Drawing.Point(5, 5)
        Me.IpAddress2.Name = "IpAddress2"
        Me.IpAddress2.Size = New System.Drawing.Size(121, 15)
        Me.IpAddress2.TabIndex = 1
        Me.IpAddress2.TextBackColor = System.Drawing.SystemColors.Window
        Me.IpAddress2.TextColor = System.Drawing.SystemColors.WindowText
        '
        'btnEditBan
        '
        Me.btnEditBan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditBan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnEditBan.Location = New System.Drawing.Point(646, 124)
        Me.btnEditBan.Name = "btnEditBan"
        Me.btnEditBan.Size = New System.Drawing.Size(101, 40)
        Me.btnEditBan.SupportThemes = False
        Me.btnEditBan.TabIndex = 4
        Me.btnEditBan.Text = "Edit Selected Ban"
        '
        'btnAddBan
        '
        Me.btnAddBan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddBan.ButtonStyle = Infragistics.Win.UIElementButtonStyle.FlatBorderless
        Me.btnAddBan.Location = New System.Drawing.Point(646, 60)
        Me.btnAddBan.Name = "btnAddBan"
        Me.btnAddBan.Size = New System.Drawing.Size(101, 28)
        Me.btnAddBan.SupportThemes = False
        Me.btnAddBan.TabIndex = 2
        Me.btnAddBan.Text = "Add Ban"
        '
        'lblBans
        '
        Me.lblBans.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBans.Location = New System.Drawing.Point(644, 8)
        Me.lblBans.Name = "lblBans"
        Me.lblBans.Size = New System.Drawing.Size(100, 16)
        Me.lblBans.TabIndex = 7
        Me.lblBans.Text = "Bans:"
        '
        'frmBanlist
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(752, 458)
        Me.Controls.Add(Me.lblBans)
        Me.Controls.Add(Me.btnAddBan)
        Me.Controls.Add(Me.btnEditBan)
        Me.Controls.Add(Me.btnBanlistRemovePlayer)
        Me.Controls.Add(Me.btnBanlistClear)
        Me.Controls.Add(Me.btnBanlistRefresh)
        Me.Controls.Add(Me.grdBanlist)
        Me.Name = "frmBanlist"
        Me.Text = "Ban List"
        CType(Me.grdBanlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsBanlistTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnEditBan As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAddBan As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblBans As System.Windows.Forms.Label

End Class
