Partial Class ctlDashboard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents btnStop As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraPictureBox1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraToolbarsDockArea1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea2 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea3 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea4 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea5 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea6 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea7 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea8 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea9 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea10 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea11 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsDockArea12 As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents btnProfileGameSettingsAdd As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnProfileGameSettingsDelete As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents _ctlDashboard_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _ctlDashboard_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlDashboard_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _ctlDashboard_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents cboProfiles As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents btnCancelChanges As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnSaveChanges As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnApply As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraGroupBoxMisc As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents txtRconPass As ccTextBox
    Friend WithEvents txtRconPort As ccTextBox
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkAllowNAT As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents IPAddress As IPAddress.IPAddress
    Friend WithEvents txtGamespyPort As ccTextBox
    Friend WithEvents txtBF2JoinPort As ccTextBox
    Friend WithEvents optInternetorLan As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Friend WithEvents UltraPictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents chkPunkBuster As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnRefreshProfile As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel7 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents IpAddressRcon As IPAddress.IPAddress

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlDashboard))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Band1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Band 0", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Id")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProfileName")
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
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnStop = New Infragistics.Win.Misc.UltraButton
        Me.btnStart = New Infragistics.Win.Misc.UltraButton
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraToolbarsDockArea1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.UltraToolbarsDockArea2 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea3 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea4 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea5 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea6 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea7 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea8 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea9 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea10 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea11 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsDockArea12 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.cboProfiles = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.btnProfileGameSettingsAdd = New Infragistics.Win.Misc.UltraButton
        Me.btnProfileGameSettingsDelete = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.btnCancelChanges = New Infragistics.Win.Misc.UltraButton
        Me.btnSaveChanges = New Infragistics.Win.Misc.UltraButton
        Me._ctlDashboard_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlDashboard_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlDashboard_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._ctlDashboard_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnApply = New Infragistics.Win.Misc.UltraButton
        Me.txtRconPort = New BF2CC.ccTextBox
        Me.txtGamespyPort = New BF2CC.ccTextBox
        Me.txtBF2JoinPort = New BF2CC.ccTextBox
        Me.btnRefreshProfile = New Infragistics.Win.Misc.UltraButton
        Me.UltraGroupBoxMisc = New Infragistics.Win.Misc.UltraGroupBox
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.IpAddressRcon = New IPAddress.IPAddress
        Me.UltraPictureBox2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.chkPunkBuster = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtRconPass = New BF2CC.ccTextBox
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.chkAllowNAT = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.IPAddress = New IPAddress.IPAddress
        Me.optInternetorLan = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.UltraPictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.PictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRconPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGamespyPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBF2JoinPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBoxMisc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBoxMisc.SuspendLayout()
        CType(Me.txtRconPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optInternetorLan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnStop
        '
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Me.btnStop.Appearance = Appearance1
        Me.btnStop.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
        Me.btnStop.Location = New System.Drawing.Point(460, 4)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(124, 28)
        Me.btnStop.SupportThemes = False
        Me.btnStop.TabIndex = 9
        Me.btnStop.Text = "Stop BF2 Server"
        Me.ToolTip.SetToolTip(Me.btnStop, "Stop the BF2 Server")
        '
        'btnStart
        '
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Me.btnStart.Appearance = Appearance2
        Me.btnStart.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
        Me.btnStart.Location = New System.Drawing.Point(588, 4)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(136, 28)
        Me.btnStart.SupportThemes = False
        Me.btnStart.TabIndex = 10
        Me.btnStart.Text = "Start BF2 Server"
        Me.ToolTip.SetToolTip(Me.btnStart, "Start/Restart the BF2 Server")
        '
        'UltraPictureBox1
        '
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraPictureBox1.Appearance = Appearance3
        Me.UltraPictureBox1.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraPictureBox1.Name = "UltraPictureBox1"
        Me.UltraPictureBox1.Size = New System.Drawing.Size(828, 112)
        Me.UltraPictureBox1.TabIndex = 0
        '
        'UltraToolbarsDockArea1
        '
        Me.UltraToolbarsDockArea1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea1.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea1.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me.UltraToolbarsDockArea1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea1.Location = New System.Drawing.Point(0, 0)
        Me.UltraToolbarsDockArea1.Name = "UltraToolbarsDockArea1"
        Me.UltraToolbarsDockArea1.Size = New System.Drawing.Size(828, 0)
        Me.UltraToolbarsDockArea1.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsManager
        '
        Me.UltraToolbarsManager.DesignerFlags = 1
        Me.UltraToolbarsManager.DockWithinContainer = Me
        '
        'UltraToolbarsDockArea2
        '
        Me.UltraToolbarsDockArea2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea2.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea2.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me.UltraToolbarsDockArea2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea2.Location = New System.Drawing.Point(0, 112)
        Me.UltraToolbarsDockArea2.Name = "UltraToolbarsDockArea2"
        Me.UltraToolbarsDockArea2.Size = New System.Drawing.Size(828, 0)
        Me.UltraToolbarsDockArea2.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea3
        '
        Me.UltraToolbarsDockArea3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea3.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea3.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me.UltraToolbarsDockArea3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea3.Location = New System.Drawing.Point(0, 0)
        Me.UltraToolbarsDockArea3.Name = "UltraToolbarsDockArea3"
        Me.UltraToolbarsDockArea3.Size = New System.Drawing.Size(0, 112)
        Me.UltraToolbarsDockArea3.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea4
        '
        Me.UltraToolbarsDockArea4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea4.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea4.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me.UltraToolbarsDockArea4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea4.Location = New System.Drawing.Point(828, 0)
        Me.UltraToolbarsDockArea4.Name = "UltraToolbarsDockArea4"
        Me.UltraToolbarsDockArea4.Size = New System.Drawing.Size(0, 112)
        Me.UltraToolbarsDockArea4.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea5
        '
        Me.UltraToolbarsDockArea5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea5.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea5.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me.UltraToolbarsDockArea5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea5.Location = New System.Drawing.Point(0, 0)
        Me.UltraToolbarsDockArea5.Name = "UltraToolbarsDockArea5"
        Me.UltraToolbarsDockArea5.Size = New System.Drawing.Size(828, 0)
        Me.UltraToolbarsDockArea5.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea6
        '
        Me.UltraToolbarsDockArea6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea6.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea6.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me.UltraToolbarsDockArea6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea6.Location = New System.Drawing.Point(0, 112)
        Me.UltraToolbarsDockArea6.Name = "UltraToolbarsDockArea6"
        Me.UltraToolbarsDockArea6.Size = New System.Drawing.Size(828, 0)
        Me.UltraToolbarsDockArea6.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea7
        '
        Me.UltraToolbarsDockArea7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea7.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea7.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me.UltraToolbarsDockArea7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea7.Location = New System.Drawing.Point(0, 0)
        Me.UltraToolbarsDockArea7.Name = "UltraToolbarsDockArea7"
        Me.UltraToolbarsDockArea7.Size = New System.Drawing.Size(0, 112)
        Me.UltraToolbarsDockArea7.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea8
        '
        Me.UltraToolbarsDockArea8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea8.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea8.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me.UltraToolbarsDockArea8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea8.Location = New System.Drawing.Point(828, 0)
        Me.UltraToolbarsDockArea8.Name = "UltraToolbarsDockArea8"
        Me.UltraToolbarsDockArea8.Size = New System.Drawing.Size(0, 112)
        Me.UltraToolbarsDockArea8.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea9
        '
        Me.UltraToolbarsDockArea9.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea9.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea9.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me.UltraToolbarsDockArea9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea9.Location = New System.Drawing.Point(0, 0)
        Me.UltraToolbarsDockArea9.Name = "UltraToolbarsDockArea9"
        Me.UltraToolbarsDockArea9.Size = New System.Drawing.Size(828, 0)
        Me.UltraToolbarsDockArea9.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea10
        '
        Me.UltraToolbarsDockArea10.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea10.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea10.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me.UltraToolbarsDockArea10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea10.Location = New System.Drawing.Point(0, 112)
        Me.UltraToolbarsDockArea10.Name = "UltraToolbarsDockArea10"
        Me.UltraToolbarsDockArea10.Size = New System.Drawing.Size(828, 0)
        Me.UltraToolbarsDockArea10.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea11
        '
        Me.UltraToolbarsDockArea11.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea11.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea11.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me.UltraToolbarsDockArea11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea11.Location = New System.Drawing.Point(0, 0)
        Me.UltraToolbarsDockArea11.Name = "UltraToolbarsDockArea11"
        Me.UltraToolbarsDockArea11.Size = New System.Drawing.Size(0, 112)
        Me.UltraToolbarsDockArea11.ToolbarsManager = Me.UltraToolbarsManager
        '
        'UltraToolbarsDockArea12
        '
        Me.UltraToolbarsDockArea12.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.UltraToolbarsDockArea12.BackColor = System.Drawing.SystemColors.Control
        Me.UltraToolbarsDockArea12.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me.UltraToolbarsDockArea12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UltraToolbarsDockArea12.Location = New System.Drawing.Point(828, 0)
        Me.UltraToolbarsDockArea12.Name = "UltraToolbarsDockArea12"
        Me.UltraToolbarsDockArea12.Size = New System.Drawing.Size(0, 112)
        Me.UltraToolbarsDockArea12.ToolbarsManager = Me.UltraToolbarsManager
        '
        'cboProfiles
        '
        Me.cboProfiles.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Appearance4.BackColor = System.Drawing.SystemColors.Window
        Appearance4.BorderColor = System.Drawing.SystemColors.InactiveCaption
        Me.cboProfiles.DisplayLayout.Appearance = Appearance4
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Hidden = True
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.MinimumLabelSize = New System.Drawing.Size(176, 0)
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(176, 0)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 1
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        Band1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2})
        Band1.Override.AllowRowLayoutLabelSizing = Infragistics.Win.UltraWinGrid.RowLayoutSizing.Both
        Band1.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Band1.UseRowLayout = True
        Me.cboProfiles.DisplayLayout.BandsSerializer.Add(Band1)
        Me.cboProfiles.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.cboProfiles.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Appearance5.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance5.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance5.BorderColor = System.Drawing.SystemColors.Window
        Me.cboProfiles.DisplayLayout.GroupByBox.Appearance = Appearance5
        Appearance6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboProfiles.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance6
        Me.cboProfiles.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance7.BackColor2 = System.Drawing.SystemColors.Control
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.cboProfiles.DisplayLayout.GroupByBox.PromptAppearance = Appearance7
        Me.cboProfiles.DisplayLayout.MaxColScrollRegions = 1
        Me.cboProfiles.DisplayLayout.MaxRowScrollRegions = 1
        Appearance8.BackColor = System.Drawing.SystemColors.Window
        Appearance8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboProfiles.DisplayLayout.Override.ActiveCellAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.SystemColors.Highlight
        Appearance9.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cboProfiles.DisplayLayout.Override.ActiveRowAppearance = Appearance9
        Me.cboProfiles.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.cboProfiles.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance10.BackColor = System.Drawing.SystemColors.Window
        Me.cboProfiles.DisplayLayout.Override.CardAreaAppearance = Appearance10
        Appearance11.BorderColor = System.Drawing.Color.Silver
        Appearance11.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.cboProfiles.DisplayLayout.Override.CellAppearance = Appearance11
        Me.cboProfiles.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.cboProfiles.DisplayLayout.Override.CellPadding = 0
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance12.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance12.BorderColor = System.Drawing.SystemColors.Window
        Me.cboProfiles.DisplayLayout.Override.GroupByRowAppearance = Appearance12
        Appearance13.TextHAlign = Infragistics.Win.HAlign.Left
        Me.cboProfiles.DisplayLayout.Override.HeaderAppearance = Appearance13
        Me.cboProfiles.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.cboProfiles.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Appearance14.BackColor = System.Drawing.SystemColors.Window
        Appearance14.BorderColor = System.Drawing.Color.Silver
        Me.cboProfiles.DisplayLayout.Override.RowAppearance = Appearance14
        Me.cboProfiles.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cboProfiles.DisplayLayout.Override.TemplateAddRowAppearance = Appearance15
        Me.cboProfiles.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.cboProfiles.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.cboProfiles.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.cboProfiles.DisplayMember = ""
        Me.cboProfiles.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboProfiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProfiles.Location = New System.Drawing.Point(52, 8)
        Me.cboProfiles.Name = "cboProfiles"
        Me.cboProfiles.Size = New System.Drawing.Size(120, 21)
        Me.cboProfiles.TabIndex = 2
        Me.cboProfiles.ValueMember = ""
        '
        'btnProfileGameSettingsAdd
        '
        Appearance16.Image = CType(resources.GetObject("Appearance16.Image"), Object)
        Appearance16.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance16.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnProfileGameSettingsAdd.Appearance = Appearance16
        Me.btnProfileGameSettingsAdd.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
        Me.btnProfileGameSettingsAdd.ImageSize = New System.Drawing.Size(10, 10)
        Me.btnProfileGameSettingsAdd.Location = New System.Drawing.Point(208, 4)
        Me.btnProfileGameSettingsAdd.Name = "btnProfileGameSettingsAdd"
        Me.btnProfileGameSettingsAdd.ShowFocusRect = False
        Me.btnProfileGameSettingsAdd.ShowOutline = False
        Me.btnProfileGameSettingsAdd.Size = New System.Drawing.Size(28, 28)
        Me.btnProfileGameSettingsAdd.SupportThemes = False
        Me.btnProfileGameSettingsAdd.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.btnProfileGameSettingsAdd, "Add a New Profile")
        '
        'btnProfileGameSettingsDelete
        '
        Appearance17.Image = CType(resources.GetObject("Appearance17.Image"), Object)
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance17.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnProfileGameSettingsDelete.Appearance = Appearance17
        Me.btnProfileGameSettingsDelete.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
        Me.btnProfileGameSettingsDelete.ImageSize = New System.Drawing.Size(11, 11)
        Me.btnProfileGameSettingsDelete.Location = New System.Drawing.Point(240, 4)
        Me.btnProfileGameSettingsDelete.Name = "btnProfileGameSettingsDelete"
        Me.btnProfileGameSettingsDelete.ShowFocusRect = False
        Me.btnProfileGameSettingsDelete.ShowOutline = False
        Me.btnProfileGameSettingsDelete.Size = New System.Drawing.Size(28, 28)
        Me.btnProfileGameSettingsDelete.SupportThemes = False
        Me.btnProfileGameSettingsDelete.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.btnProfileGameSettingsDelete, "Delete the Current Profile")
        '
        'UltraLabel1
        '
        Appearance18.BackColor = System.Drawing.SystemColors.Control
        Appearance18.BackColor2 = System.Drawing.Color.White
        Appearance18.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance18.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraLabel1.Appearance = Appearance18
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel1.Location = New System.Drawing.Point(12, 12)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(40, 14)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Text = "Profile:"
        '
        'btnCancelChanges
        '
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnCancelChanges.Appearance = Appearance19
        Me.btnCancelChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
        Me.btnCancelChanges.Enabled = False
        Me.btnCancelChanges.Location = New System.Drawing.Point(276, 4)
        Me.btnCancelChanges.Name = "btnCancelChanges"
        Me.btnCancelChanges.ShowFocusRect = False
        Me.btnCancelChanges.ShowOutline = False
        Me.btnCancelChanges.Size = New System.Drawing.Size(28, 28)
        Me.btnCancelChanges.SupportThemes = False
        Me.btnCancelChanges.TabIndex = 6
        Me.ToolTip.SetToolTip(Me.btnCancelChanges, "Cancel Changes to the Current Profile")
        '
        'btnSaveChanges
        '
        Appearance20.Image = CType(resources.GetObject("Appearance20.Image"), Object)
        Appearance20.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance20.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnSaveChanges.Appearance = Appearance20
        Me.btnSaveChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
        Me.btnSaveChanges.Enabled = False
        Me.btnSaveChanges.Location = New System.Drawing.Point(308, 4)
        Me.btnSaveChanges.Name = "btnSaveChanges"
        Me.btnSaveChanges.ShowFocusRect = False
        Me.btnSaveChanges.ShowOutline = False
        Me.btnSaveChanges.Size = New System.Drawing.Size(28, 28)
        Me.btnSaveChanges.SupportThemes = False
        Me.btnSaveChanges.TabIndex = 7
        Me.ToolTip.SetToolTip(Me.btnSaveChanges, "Save Changes to the Current Profile.")
        '
        '_ctlDashboard_Toolbars_Dock_Area_Top
        '
        Me._ctlDashboard_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlDashboard_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._ctlDashboard_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._ctlDashboard_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlDashboard_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._ctlDashboard_Toolbars_Dock_Area_Top.Name = "_ctlDashboard_Toolbars_Dock_Area_Top"
        Me._ctlDashboard_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(828, 0)
        Me._ctlDashboard_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_ctlDashboard_Toolbars_Dock_Area_Bottom
        '
        Me._ctlDashboard_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlDashboard_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._ctlDashboard_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._ctlDashboard_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlDashboard_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 112)
        Me._ctlDashboard_Toolbars_Dock_Area_Bottom.Name = "_ctlDashboard_Toolbars_Dock_Area_Bottom"
        Me._ctlDashboard_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(828, 0)
        Me._ctlDashboard_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_ctlDashboard_Toolbars_Dock_Area_Left
        '
        Me._ctlDashboard_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlDashboard_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._ctlDashboard_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._ctlDashboard_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlDashboard_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._ctlDashboard_Toolbars_Dock_Area_Left.Name = "_ctlDashboard_Toolbars_Dock_Area_Left"
        Me._ctlDashboard_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 112)
        Me._ctlDashboard_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_ctlDashboard_Toolbars_Dock_Area_Right
        '
        Me._ctlDashboard_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._ctlDashboard_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._ctlDashboard_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._ctlDashboard_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._ctlDashboard_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(828, 0)
        Me._ctlDashboard_Toolbars_Dock_Area_Right.Name = "_ctlDashboard_Toolbars_Dock_Area_Right"
        Me._ctlDashboard_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 112)
        Me._ctlDashboard_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager
        '
        'btnApply
        '
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.btnApply.Appearance = Appearance21
        Me.btnApply.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
        Me.btnApply.Location = New System.Drawing.Point(344, 4)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(112, 28)
        Me.btnApply.SupportThemes = False
        Me.btnApply.TabIndex = 8
        Me.btnApply.Text = "Apply Profile"
        Me.ToolTip.SetToolTip(Me.btnApply, "Apply this Profile to the BF2 Server")
        '
        'txtRconPort
        '
        Me.txtRconPort.AllowNegativeNumbers = False
        Me.txtRconPort.Location = New System.Drawing.Point(632, 44)
        Me.txtRconPort.MaxLength = 5
        Me.txtRconPort.Name = "txtRconPort"
        Me.txtRconPort.NumericInputOnly = False
        Me.txtRconPort.Size = New System.Drawing.Size(72, 21)
        Me.txtRconPort.TabIndex = 16
        Me.ToolTip.SetToolTip(Me.txtRconPort, "This is the port that the BF2CC Daemon will use to communicate with your BF2  ser" & _
                "ver. This port does not need to be open in your firewall.")
        '
        'txtGamespyPort
        '
        Me.txtGamespyPort.AllowNegativeNumbers = False
        Me.txtGamespyPort.Location = New System.Drawing.Point(632, 20)
        Me.txtGamespyPort.MaxLength = 5
        Me.txtGamespyPort.Name = "txtGamespyPort"
        Me.txtGamespyPort.NumericInputOnly = False
        Me.txtGamespyPort.Size = New System.Drawing.Size(72, 21)
        Me.txtGamespyPort.TabIndex = 7
        Me.ToolTip.SetToolTip(Me.txtGamespyPort, "This is the port that your server will communicate on with Gamespy. This port mus" & _
                "t be open for UDP traffic in your firewall for your server to show up in the mas" & _
                "ter browser list.")
        '
        'txtBF2JoinPort
        '
        Me.txtBF2JoinPort.AllowNegativeNumbers = False
        Me.txtBF2JoinPort.Location = New System.Drawing.Point(476, 20)
        Me.txtBF2JoinPort.MaxLength = 5
        Me.txtBF2JoinPort.Name = "txtBF2JoinPort"
        Me.txtBF2JoinPort.NumericInputOnly = False
        Me.txtBF2JoinPort.Size = New System.Drawing.Size(72, 21)
        Me.txtBF2JoinPort.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.txtBF2JoinPort, "This is the port that the BF2 players (clients) will use to join your BF2 server." & _
                " This port must be open in your firewall.")
        '
        'btnRefreshProfile
        '
        Appearance22.Image = CType(resources.GetObject("Appearance22.Image"), Object)
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.btnRefreshProfile.Appearance = Appearance22
        Me.btnRefreshProfile.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003
        Me.btnRefreshProfile.Location = New System.Drawing.Point(176, 4)
        Me.btnRefreshProfile.Name = "btnRefreshProfile"
        Me.btnRefreshProfile.ShowFocusRect = False
        Me.btnRefreshProfile.ShowOutline = False
        Me.btnRefreshProfile.Size = New System.Drawing.Size(28, 28)
        Me.btnRefreshProfile.SupportThemes = False
        Me.btnRefreshProfile.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.btnRefreshProfile, "Refresh the Current Profile")
        '
        'UltraGroupBoxMisc
        '
        Appearance23.BackColor = System.Drawing.SystemColors.Control
        Appearance23.BackColor2 = System.Drawing.Color.White
        Appearance23.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraGroupBoxMisc.Appearance = Appearance23
        Me.UltraGroupBoxMisc.Controls.Add(Me.UltraLabel7)
        Me.UltraGroupBoxMisc.Controls.Add(Me.IpAddressRcon)
        Me.UltraGroupBoxMisc.Controls.Add(Me.UltraPictureBox2)
        Me.UltraGroupBoxMisc.Controls.Add(Me.chkPunkBuster)
        Me.UltraGroupBoxMisc.Controls.Add(Me.txtRconPass)
        Me.UltraGroupBoxMisc.Controls.Add(Me.txtRconPort)
        Me.UltraGroupBoxMisc.Controls.Add(Me.UltraLabel6)
        Me.UltraGroupBoxMisc.Controls.Add(Me.UltraLabel5)
        Me.UltraGroupBoxMisc.Controls.Add(Me.chkAllowNAT)
        Me.UltraGroupBoxMisc.Controls.Add(Me.UltraLabel4)
        Me.UltraGroupBoxMisc.Controls.Add(Me.UltraLabel3)
        Me.UltraGroupBoxMisc.Controls.Add(Me.UltraLabel2)
        Me.UltraGroupBoxMisc.Controls.Add(Me.IPAddress)
        Me.UltraGroupBoxMisc.Controls.Add(Me.txtGamespyPort)
        Me.UltraGroupBoxMisc.Controls.Add(Me.txtBF2JoinPort)
        Me.UltraGroupBoxMisc.Controls.Add(Me.optInternetorLan)
        Me.UltraGroupBoxMisc.Controls.Add(Me.UltraPictureBox)
        Me.UltraGroupBoxMisc.Location = New System.Drawing.Point(12, 32)
        Me.UltraGroupBoxMisc.Name = "UltraGroupBoxMisc"
        Me.UltraGroupBoxMisc.Size = New System.Drawing.Size(712, 72)
        Me.UltraGroupBoxMisc.SupportThemes = False
        Me.UltraGroupBoxMisc.TabIndex = 11
        Me.UltraGroupBoxMisc.Text = "BF2 Network Settings"
        '
        'UltraLabel7
        '
        Appearance24.BackColor = System.Drawing.SystemColors.Control
        Appearance24.BackColor2 = System.Drawing.Color.White
        Appearance24.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance24.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraLabel7.Appearance = Appearance24
        Me.UltraLabel7.AutoSize = True
        Me.UltraLabel7.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel7.Location = New System.Drawing.Point(204, 48)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(54, 14)
        Me.UltraLabel7.TabIndex = 10
        Me.UltraLabel7.Text = "R-Con IP:"
        '
        'IpAddressRcon
        '
        Me.IpAddressRcon.BackColor = System.Drawing.Color.White
        Me.IpAddressRcon.IPAddress = "127.0.0.1"
        Me.IpAddressRcon.Location = New System.Drawing.Point(269, 48)
        Me.IpAddressRcon.Name = "IpAddressRcon"
        Me.IpAddressRcon.Size = New System.Drawing.Size(121, 15)
        Me.IpAddressRcon.TabIndex = 12
        Me.IpAddressRcon.TextBackColor = System.Drawing.SystemColors.Window
        Me.IpAddressRcon.TextColor = System.Drawing.SystemColors.WindowText
        '
        'UltraPictureBox2
        '
        Appearance25.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraPictureBox2.Appearance = Appearance25
        Me.UltraPictureBox2.BackColor = System.Drawing.Color.White
        Me.UltraPictureBox2.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraPictureBox2.Location = New System.Drawing.Point(268, 44)
        Me.UltraPictureBox2.Name = "UltraPictureBox2"
        Me.UltraPictureBox2.Size = New System.Drawing.Size(124, 21)
        Me.UltraPictureBox2.TabIndex = 11
        '
        'chkPunkBuster
        '
        Appearance26.BackColor = System.Drawing.SystemColors.Control
        Appearance26.BackColor2 = System.Drawing.Color.White
        Appearance26.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance26.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance26.Image = CType(resources.GetObject("Appearance26.Image"), Object)
        Appearance26.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.chkPunkBuster.Appearance = Appearance26
        Me.chkPunkBuster.BackColor = System.Drawing.Color.Transparent
        Me.chkPunkBuster.Location = New System.Drawing.Point(12, 44)
        Me.chkPunkBuster.Name = "chkPunkBuster"
        Me.chkPunkBuster.Size = New System.Drawing.Size(108, 24)
        Me.chkPunkBuster.TabIndex = 8
        Me.chkPunkBuster.Text = " PunkBuster"
        '
        'txtRconPass
        '
        Me.txtRconPass.AllowNegativeNumbers = False
        Me.txtRconPass.Location = New System.Drawing.Point(476, 44)
        Me.txtRconPass.MaxLength = 12
        Me.txtRconPass.Name = "txtRconPass"
        Me.txtRconPass.NumericInputOnly = False
        Me.txtRconPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRconPass.Size = New System.Drawing.Size(72, 21)
        Me.txtRconPass.TabIndex = 14
        '
        'UltraLabel6
        '
        Appearance27.BackColor = System.Drawing.SystemColors.Control
        Appearance27.BackColor2 = System.Drawing.Color.White
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance27.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UltraLabel6.Appearance = Appearance27
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel6.Location = New System.Drawing.Point(564, 48)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(64, 14)
        Me.UltraLabel6.TabIndex = 15
        Me.UltraLabel6.Text = "R-Con Port:"
        '
        'UltraLabel5
        '
        Appearance28.BackColor = System.Drawing.SystemColors.Control
        Appearance28.BackColor2 = System.Drawing.Color.White
        Appearance28.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance28.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraLabel5.Appearance = Appearance28
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel5.Location = New System.Drawing.Point(404, 48)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(68, 14)
        Me.UltraLabel5.TabIndex = 13
        Me.UltraLabel5.Text = "R-Con Pass:"
        '
        'chkAllowNAT
        '
        Appearance29.BackColor = System.Drawing.SystemColors.Control
        Appearance29.BackColor2 = System.Drawing.Color.White
        Appearance29.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance29.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.chkAllowNAT.Appearance = Appearance29
        Me.chkAllowNAT.Location = New System.Drawing.Point(124, 48)
        Me.chkAllowNAT.Name = "chkAllowNAT"
        Me.chkAllowNAT.Size = New System.Drawing.Size(76, 16)
        Me.chkAllowNAT.TabIndex = 9
        Me.chkAllowNAT.Text = "Allow NAT"
        '
        'UltraLabel4
        '
        Appearance30.BackColor = System.Drawing.SystemColors.Control
        Appearance30.BackColor2 = System.Drawing.Color.White
        Appearance30.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance30.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraLabel4.Appearance = Appearance30
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel4.Location = New System.Drawing.Point(204, 24)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(63, 14)
        Me.UltraLabel4.TabIndex = 1
        Me.UltraLabel4.Text = "IP Address:"
        '
        'UltraLabel3
        '
        Appearance31.BackColor = System.Drawing.SystemColors.Control
        Appearance31.BackColor2 = System.Drawing.Color.White
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance31.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UltraLabel3.Appearance = Appearance31
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel3.Location = New System.Drawing.Point(396, 24)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(76, 14)
        Me.UltraLabel3.TabIndex = 4
        Me.UltraLabel3.Text = "BF2 Join Port:"
        '
        'UltraLabel2
        '
        Appearance32.BackColor = System.Drawing.SystemColors.Control
        Appearance32.BackColor2 = System.Drawing.Color.White
        Appearance32.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance32.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance32.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UltraLabel2.Appearance = Appearance32
        Me.UltraLabel2.BackColor = System.Drawing.Color.Transparent
        Me.UltraLabel2.Location = New System.Drawing.Point(548, 24)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(80, 14)
        Me.UltraLabel2.TabIndex = 6
        Me.UltraLabel2.Text = "Gamespy Port:"
        '
        'IPAddress
        '
        Me.IPAddress.BackColor = System.Drawing.Color.White
        Me.IPAddress.IPAddress = "127.0.0.1"
        Me.IPAddress.Location = New System.Drawing.Point(269, 24)
        Me.IPAddress.Name = "IPAddress"
        Me.IPAddress.Size = New System.Drawing.Size(121, 15)
        Me.IPAddress.TabIndex = 3
        Me.IPAddress.TextBackColor = System.Drawing.SystemColors.Window
        Me.IPAddress.TextColor = System.Drawing.SystemColors.WindowText
        '
        'optInternetorLan
        '
        Appearance33.BackColor = System.Drawing.SystemColors.Control
        Appearance33.BackColor2 = System.Drawing.Color.White
        Appearance33.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance33.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance33.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Appearance33.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance33.TextHAlign = Infragistics.Win.HAlign.Center
        Me.optInternetorLan.Appearance = Appearance33
        Me.optInternetorLan.BackColor = System.Drawing.Color.Transparent
        Me.optInternetorLan.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.optInternetorLan.ItemAppearance = Appearance34
        Me.optInternetorLan.ItemOrigin = New System.Drawing.Point(15, 5)
        Appearance35.Image = CType(resources.GetObject("Appearance35.Image"), Object)
        ValueListItem1.Appearance = Appearance35
        ValueListItem1.DataValue = True
        ValueListItem1.DisplayText = "Internet"
        Appearance36.Image = CType(resources.GetObject("Appearance36.Image"), Object)
        ValueListItem2.Appearance = Appearance36
        ValueListItem2.DataValue = False
        ValueListItem2.DisplayText = "LAN"
        Me.optInternetorLan.Items.Add(ValueListItem1)
        Me.optInternetorLan.Items.Add(ValueListItem2)
        Me.optInternetorLan.ItemSpacingVertical = -2
        Me.optInternetorLan.Location = New System.Drawing.Point(12, 20)
        Me.optInternetorLan.Name = "optInternetorLan"
        Me.optInternetorLan.Size = New System.Drawing.Size(180, 24)
        Me.optInternetorLan.TabIndex = 0
        Me.optInternetorLan.TextIndentation = 2
        '
        'UltraPictureBox
        '
        Appearance37.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraPictureBox.Appearance = Appearance37
        Me.UltraPictureBox.BackColor = System.Drawing.Color.White
        Me.UltraPictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraPictureBox.Location = New System.Drawing.Point(268, 20)
        Me.UltraPictureBox.Name = "UltraPictureBox"
        Me.UltraPictureBox.Size = New System.Drawing.Size(124, 21)
        Me.UltraPictureBox.TabIndex = 2
        '
        'PictureBox
        '
        Appearance38.BackColor = System.Drawing.SystemColors.Control
        Appearance38.BackColor2 = System.Drawing.Color.White
        Appearance38.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.PictureBox.Appearance = Appearance38
        Me.PictureBox.AutoSize = True
        Me.PictureBox.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox.Image"), Object)
        Me.PictureBox.Location = New System.Drawing.Point(20, 32)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox.TabIndex = 12
        Me.PictureBox.Visible = False
        '
        'ctlDashboard
        '
        Me.Controls.Add(Me.PictureBox)
        Me.Controls.Add(Me.btnRefreshProfile)
        Me.Controls.Add(Me.UltraGroupBoxMisc)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnSaveChanges)
        Me.Controls.Add(Me.btnCancelChanges)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.cboProfiles)
        Me.Controls.Add(Me.btnProfileGameSettingsAdd)
        Me.Controls.Add(Me.btnProfileGameSettingsDelete)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.UltraPictureBox1)
        Me.Controls.Add(Me.UltraToolbarsDockArea12)
        Me.Controls.Add(Me.UltraToolbarsDockArea8)
        Me.Controls.Add(Me.UltraToolbarsDockArea4)
        Me.Controls.Add(Me.UltraToolbarsDockArea3)
        Me.Controls.Add(Me.UltraToolbarsDockArea7)
        Me.Controls.Add(Me.UltraToolbarsDockArea11)
        Me.Controls.Add(Me._ctlDashboard_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._ctlDashboard_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me.UltraToolbarsDockArea9)
        Me.Controls.Add(Me.UltraToolbarsDockArea10)
        Me.Controls.Add(Me.UltraToolbarsDockArea5)
        Me.Controls.Add(Me.UltraToolbarsDockArea6)
        Me.Controls.Add(Me.UltraToolbarsDockArea1)
        Me.Controls.Add(Me.UltraToolbarsDockArea2)
        Me.Controls.Add(Me._ctlDashboard_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._ctlDashboard_Toolbars_Dock_Area_Bottom)
        Me.Name = "ctlDashboard"
        Me.Size = New System.Drawing.Size(828, 112)
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRconPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGamespyPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBF2JoinPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBoxMisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBoxMisc.ResumeLayout(False)
        CType(Me.txtRconPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optInternetorLan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
