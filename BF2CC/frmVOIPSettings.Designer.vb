Partial Class frmVOIPSettings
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
    Friend WithEvents ctlVOIPSettings As BF2CC.ctlVOIPSettings
    Friend WithEvents btnApplyChanges As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancelChanges As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVOIPSettings))
        Appearance2 = New Infragistics.Win.Appearance
        Me.ctlVOIPSettings = New BF2CC.ctlVOIPSettings
        Me.btnApplyChanges = New Infragistics.Win.Misc.UltraButton
        Me.btnCancelChanges = New Infragistics.Win.Misc.UltraButton
        Me.SuspendLayout()
        '
        'ctlVOIPSettings
        '
        Me.ctlVOIPSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ctlVOIPSettings.Location = New System.Drawing.Point(0, 0)
        Me.ctlVOIPSettings.Name = "ctlVOIPSettings"
        Me.ctlVOIPSettings.Size = New System.Drawing.Size(404, 418)
        Me.ctlVOIPSettings.TabIndex = 0
        '
        'btnApplyChanges
        '
        Me.btnApplyChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Center
        Me.btnApplyChanges.Appearance = Appearance1
        Me.btnApplyChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.btnApplyChanges.Enabled = False
        Me.btnApplyChanges.Location = New System.Drawing.Point(416, 12)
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
        Me.btnCancelChanges.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.btnCancelChanges.Enabled = False
        Me.btnCancelChanges.Location = New System.Drawing.Point(416, 48)
        Me.btnCancelChanges.Name = "btnCancelChanges"
        Me.btnCancelChanges.ShowFocusRect = False
        Me.btnCancelChanges.ShowOutline = False
        Me.btnCancelChanges.Size = New System.Drawing.Size(112, 28)
        Me.btnCancelChanges.SupportThemes = False
        Me.btnCancelChanges.TabIndex = 2
        Me.btnCancelChanges.Text = "Cancel Changes"
        '
        'frmVOIPSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(536, 418)
        Me.Controls.Add(Me.btnApplyChanges)
        Me.Controls.Add(Me.btnCancelChanges)
        Me.Controls.Add(Me.ctlVOIPSettings)
        Me.Name = "frmVOIPSettings"
        Me.Text = "frmVOIPSettings"
        Me.ResumeLayout(False)

    End Sub

End Class
