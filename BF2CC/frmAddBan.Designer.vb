<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddBan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents UltraPictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtUsername As BF2CC.ccTextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents IPAddress As IPAddress.IPAddress
    Friend WithEvents UltraPictureBox1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents txtReason As BF2CC.ccTextBox
    Friend WithEvents txtHash As BF2CC.ccTextBox
    Friend WithEvents txtProfileID As BF2CC.ccTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboBanTime As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblBanTimeExpire As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents optBanBy As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents lblBanBy As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Me.UltraPictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton
        Me.txtUsername = New BF2CC.ccTextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtReason = New BF2CC.ccTextBox
        Me.txtHash = New BF2CC.ccTextBox
        Me.txtProfileID = New BF2CC.ccTextBox
        Me.IPAddress = New Global.IPAddress.IPAddress
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.cboBanTime = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblBanTimeExpire = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblBanBy = New System.Windows.Forms.Label
        Me.optBanBy = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProfileID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBanTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBanBy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraPictureBox
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraPictureBox.Appearance = Appearance1
        Me.UltraPictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.UltraPictureBox.Name = "UltraPictureBox"
        Me.UltraPictureBox.Size = New System.Drawing.Size(248, 374)
        Me.UltraPictureBox.TabIndex = 0
        Me.UltraPictureBox.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.cmdCancel.Location = New System.Drawing.Point(56, 336)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(88, 28)
        Me.cmdCancel.SupportThemes = False
        Me.cmdCancel.TabIndex = 17
        Me.cmdCancel.Text = "Cancel"
        '
        'txtUsername
        '
        Me.txtUsername.AllowNegativeNumbers = False
        Me.txtUsername.Location = New System.Drawing.Point(8, 104)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.NumericInputOnly = False
        Me.txtUsername.Size = New System.Drawing.Size(232, 21)
        Me.txtUsername.TabIndex = 4
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.Location = New System.Drawing.Point(8, 88)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(73, 16)
        Me.lblPassword.TabIndex = 3
        Me.lblPassword.Text = "Player Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(8, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Reason:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(8, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "IP Address:"
        '
        'txtReason
        '
        Me.txtReason.AllowNegativeNumbers = False
        Me.txtReason.Location = New System.Drawing.Point(8, 184)
        Me.txtReason.Multiline = True
        Me.txtReason.Name = "txtReason"
        Me.txtReason.NumericInputOnly = False
        Me.txtReason.Size = New System.Drawing.Size(232, 48)
        Me.txtReason.TabIndex = 11
        '
        'txtHash
        '
        Me.txtHash.AllowNegativeNumbers = False
        Me.txtHash.Location = New System.Drawing.Point(8, 64)
        Me.txtHash.MaxLength = 32
        Me.txtHash.Name = "txtHash"
        Me.txtHash.NumericInputOnly = False
        Me.txtHash.Size = New System.Drawing.Size(232, 21)
        Me.txtHash.TabIndex = 2
        '
        'txtProfileID
        '
        Me.txtProfileID.AllowNegativeNumbers = False
        Me.txtProfileID.Location = New System.Drawing.Point(136, 144)
        Me.txtProfileID.Name = "txtProfileID"
        Me.txtProfileID.NumericInputOnly = False
        Me.txtProfileID.Size = New System.Drawing.Size(104, 21)
        Me.txtProfileID.TabIndex = 9
        '
        'IPAddress
        '
        Me.IPAddress.BackColor = System.Drawing.Color.White
        Me.IPAddress.IPAddress = "0.0.0.0"
        Me.IPAddress.Location = New System.Drawing.Point(10, 147)
        Me.IPAddress.Name = "IPAddress"
        Me.IPAddress.Size = New System.Drawing.Size(121, 15)
        Me.IPAddress.TabIndex = 8
        Me.IPAddress.TextBackColor = System.Drawing.SystemColors.Window
        Me.IPAddress.TextColor = System.Drawing.SystemColors.WindowText
        '
        'UltraPictureBox1
        '
        Appearance2.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraPictureBox1.Appearance = Appearance2
        Me.UltraPictureBox1.BackColor = System.Drawing.Color.White
        Me.UltraPictureBox1.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraPictureBox1.Location = New System.Drawing.Point(8, 144)
        Me.UltraPictureBox1.Name = "UltraPictureBox1"
        Me.UltraPictureBox1.Size = New System.Drawing.Size(124, 21)
        Me.UltraPictureBox1.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "CD Key Hash:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(136, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Profile ID:"
        '
        'UltraButton1
        '
        Me.UltraButton1.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.UltraButton1.Location = New System.Drawing.Point(152, 336)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(88, 28)
        Me.UltraButton1.SupportThemes = False
        Me.UltraButton1.TabIndex = 18
        Me.UltraButton1.Text = "OK"
        '
        'cboBanTime
        '
        Me.cboBanTime.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance3.BackColor = System.Drawing.SystemColors.Window
        Appearance3.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboBanTime.DisplayLayout.Appearance = Appearance3
        Me.cboBanTime.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboBanTime.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance4.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.SystemColors.Window
        Me.cboBanTime.DisplayLayout.GroupByBox.Appearance = Appearance4
        Appearance5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboBanTime.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance5
        Me.cboBanTime.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance6.BackColor2 = System.Drawing.SystemColors.Control
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboBanTime.DisplayLayout.GroupByBox.PromptAppearance = Appearance6
        Me.cboBanTime.DisplayLayout.MaxColScrollRegions = 1
        Me.cboBanTime.DisplayLayout.MaxRowScrollRegions = 1
        Appearance7.BackColor = System.Drawing.SystemColors.Window
        Appearance7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboBanTime.DisplayLayout.Override.ActiveCellAppearance = Appearance7
        Appearance8.BackColor = System.Drawing.SystemColors.Highlight
        Appearance8.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboBanTime.DisplayLayout.Override.ActiveRowAppearance = Appearance8
        Me.cboBanTime.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboBanTime.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance9.BackColor = System.Drawing.SystemColors.Window
        Me.cboBanTime.DisplayLayout.Override.CardAreaAppearance = Appearance9
        Appearance10.BorderColor = System.Drawing.Color.Silver
        Appearance10.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboBanTime.DisplayLayout.Override.CellAppearance = Appearance10
        Me.cboBanTime.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cboBanTime.DisplayLayout.Override.CellPadding = 0
        Appearance11.BackColor = System.Drawing.SystemColors.Control
        Appearance11.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance11.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance11.BorderColor = System.Drawing.SystemColors.Window
        Me.cboBanTime.DisplayLayout.Override.GroupByRowAppearance = Appearance11
        Appearance12.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboBanTime.DisplayLayout.Override.HeaderAppearance = Appearance12
        Me.cboBanTime.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cboBanTime.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance13.BackColor = System.Drawing.SystemColors.Window
        Appearance13.BorderColor = System.Drawing.Color.Silver
        Me.cboBanTime.DisplayLayout.Override.RowAppearance = Appearance13
        Me.cboBanTime.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboBanTime.DisplayLayout.Override.TemplateAddRowAppearance = Appearance14
        Me.cboBanTime.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboBanTime.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboBanTime.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboBanTime.DisplayMember = ""
        Me.cboBanTime.Location = New System.Drawing.Point(8, 256)
        Me.cboBanTime.Name = "cboBanTime"
        Me.cboBanTime.Size = New System.Drawing.Size(232, 21)
        Me.cboBanTime.TabIndex = 13
        Me.cboBanTime.ValueMember = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(8, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Ban Time:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(8, 296)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 16)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "This Ban will Expire on:"
        '
        'lblBanTimeExpire
        '
        Me.lblBanTimeExpire.BackColor = System.Drawing.Color.Transparent
        Me.lblBanTimeExpire.Location = New System.Drawing.Point(8, 312)
        Me.lblBanTimeExpire.Name = "lblBanTimeExpire"
        Me.lblBanTimeExpire.Size = New System.Drawing.Size(232, 16)
        Me.lblBanTimeExpire.TabIndex = 16
        Me.lblBanTimeExpire.Text = "never"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 280)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(212, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Choose from the Dropdown or Enter the # of Minutes"
        '
        'lblBanBy
        '
        Me.lblBanBy.AutoSize = True
        Me.lblBanBy.BackColor = System.Drawing.Color.Transparent
        Me.lblBanBy.Location = New System.Drawing.Point(8, 8)
        Me.lblBanBy.Name = "lblBanBy"
        Me.lblBanBy.Size = New System.Drawing.Size(44, 16)
        Me.lblBanBy.TabIndex = 19
        Me.lblBanBy.Text = "Ban By:"
        '
        'optBanBy
        '
        Appearance15.BorderColor = System.Drawing.SystemColors.Highlight
        Me.optBanBy.Appearance = Appearance15
        Me.optBanBy.CheckedIndex = 0
        Me.optBanBy.FlatMode = True
        Me.optBanBy.ItemAppearance = Appearance16
        Me.optBanBy.ItemOrigin = New System.Drawing.Point(10, 3)
        ValueListItem1.DataValue = "CD-Key Hash"
        ValueListItem2.DataValue = "IP Address"
        Me.optBanBy.Items.Add(ValueListItem1)
        Me.optBanBy.Items.Add(ValueListItem2)
        Me.optBanBy.Location = New System.Drawing.Point(8, 24)
        Me.optBanBy.Name = "optBanBy"
        Me.optBanBy.Size = New System.Drawing.Size(232, 20)
        Me.optBanBy.TabIndex = 20
        Me.optBanBy.Text = "CD-Key Hash"
        Me.optBanBy.TextIndentation = 2
        '
        'frmAddBan
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(248, 374)
        Me.Controls.Add(Me.optBanBy)
        Me.Controls.Add(Me.lblBanBy)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblBanTimeExpire)
        Me.Controls.Add(Me.cboBanTime)
        Me.Controls.Add(Me.UltraButton1)
        Me.Controls.Add(Me.IPAddress)
        Me.Controls.Add(Me.UltraPictureBox1)
        Me.Controls.Add(Me.txtProfileID)
        Me.Controls.Add(Me.txtHash)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.UltraPictureBox)
        Me.Name = "frmAddBan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Ban"
        CType(Me.txtUsername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProfileID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBanTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBanBy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
