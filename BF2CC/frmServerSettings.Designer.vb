<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServerSettings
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
    Friend WithEvents ctlServerSettings As BF2CC.ctlServerSettings
    Friend WithEvents btnApplyChanges As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancelChanges As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dsGameInfo As LorlaLio.BF2.Server.Data.dsdGameInfo
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    Friend WithEvents frmServerSettings_Fill_Panel As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmServerSettings))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ctlServerSettings = New BF2CC.ctlServerSettings
        Me.btnApplyChanges = New Infragistics.Win.Misc.UltraButton
        Me.btnCancelChanges = New Infragistics.Win.Misc.UltraButton
        Me.dsGameInfo = New LorlaLio.BF2.Server.Data.dsdGameInfo
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.frmServerSettings_Fill_Panel = New System.Windows.Forms.Panel
        CType(Me.dsGameInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmServerSettings_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctlServerSettings
        '
        Me.ctlServerSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlServerSettings.Glo = Nothing
        Me.ctlServerSettings.Location = New System.Drawing.Point(0, 4)
        Me.ctlServerSettings.Name = "ctlServerSettings"
        Me.ctlServerSettings.Size = New System.Drawing.Size(636, 366)
        Me.ctlServerSettings.TabIndex = 0
        '
        'btnApplyChanges
        '
        Me.btnApplyChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Center
        Me.btnApplyChanges.Appearance = Appearance1
        Me.btnApplyChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnApplyChanges.Enabled = False
        Me.btnApplyChanges.Location = New System.Drawing.Point(644, 28)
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
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance2.TextHAlign = Infragistics.Win.HAlign.Center
        Me.btnCancelChanges.Appearance = Appearance2
        Me.btnCancelChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.btnCancelChanges.Enabled = False
        Me.btnCancelChanges.Location = New System.Drawing.Point(644, 64)
        Me.btnCancelChanges.Name = "btnCancelChanges"
        Me.btnCancelChanges.ShowFocusRect = False
        Me.btnCancelChanges.ShowOutline = False
        Me.btnCancelChanges.Size = New System.Drawing.Size(112, 28)
        Me.btnCancelChanges.SupportThemes = False
        Me.btnCancelChanges.TabIndex = 2
        Me.btnCancelChanges.Text = "Cancel Changes"
        '
        'dsGameInfo
        '
        Me.dsGameInfo.DataSetName = "dsdGameInfo"
        Me.dsGameInfo.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Center
        Me.UltraButton1.Appearance = Appearance3
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsXPCommandButton
        Me.UltraButton1.Enabled = False
        Me.UltraButton1.Location = New System.Drawing.Point(644, 100)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.ShowFocusRect = False
        Me.UltraButton1.ShowOutline = False
        Me.UltraButton1.Size = New System.Drawing.Size(112, 36)
        Me.UltraButton1.SupportThemes = False
        Me.UltraButton1.TabIndex = 3
        Me.UltraButton1.Text = "Write Server-Settings.con File"
        Me.UltraButton1.Visible = False
        '
        'frmServerSettings_Fill_Panel
        '
        Me.frmServerSettings_Fill_Panel.Controls.Add(Me.UltraButton1)
        Me.frmServerSettings_Fill_Panel.Controls.Add(Me.btnApplyChanges)
        Me.frmServerSettings_Fill_Panel.Controls.Add(Me.btnCancelChanges)
        Me.frmServerSettings_Fill_Panel.Controls.Add(Me.ctlServerSettings)
        Me.frmServerSettings_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmServerSettings_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmServerSettings_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmServerSettings_Fill_Panel.Name = "frmServerSettings_Fill_Panel"
        Me.frmServerSettings_Fill_Panel.Size = New System.Drawing.Size(764, 366)
        Me.frmServerSettings_Fill_Panel.TabIndex = 0
        '
        'frmServerSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(764, 366)
        Me.Controls.Add(Me.frmServerSettings_Fill_Panel)
        Me.Name = "frmServerSettings"
        Me.Text = "Settings"
        CType(Me.dsGameInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmServerSettings_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
