<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPunkBuster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraPictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pctScreenShot As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lstScreens As System.Windows.Forms.ListBox
    Friend WithEvents btnSave As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance47 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance48 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraPictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.pctScreenShot = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.lstScreens = New System.Windows.Forms.ListBox
        Me.btnSave = New Infragistics.Win.Misc.UltraButton
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        Me.SuspendLayout()
        '
        'UltraPictureBox
        '
        Appearance47.BackColor = System.Drawing.SystemColors.Control
        Appearance47.BackColor2 = System.Drawing.Color.White
        Appearance47.BackGradientAlignment = Infragistics.Win.GradientAlignment.Container
        Appearance47.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraPictureBox.Appearance = Appearance47
        Me.UltraPictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.UltraPictureBox.Name = "UltraPictureBox"
        Me.UltraPictureBox.Size = New System.Drawing.Size(488, 366)
        Me.UltraPictureBox.TabIndex = 0
        '
        'pctScreenShot
        '
        Appearance48.BorderColor = System.Drawing.Color.Black
        Me.pctScreenShot.Appearance = Appearance48
        Me.pctScreenShot.BackColor = System.Drawing.SystemColors.Control
        Me.pctScreenShot.BorderShadowColor = System.Drawing.Color.Empty
        Me.pctScreenShot.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.pctScreenShot.Location = New System.Drawing.Point(220, 4)
        Me.pctScreenShot.Name = "pctScreenShot"
        Me.pctScreenShot.Size = New System.Drawing.Size(264, 236)
        Me.pctScreenShot.TabIndex = 2
        '
        'lstScreens
        '
        Me.lstScreens.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstScreens.Location = New System.Drawing.Point(8, 4)
        Me.lstScreens.Name = "lstScreens"
        Me.lstScreens.Size = New System.Drawing.Size(171, 236)
        Me.lstScreens.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.btnSave.Location = New System.Drawing.Point(8, 248)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(172, 28)
        Me.btnSave.SupportThemes = False
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "View"
        '
        'UltraButton1
        '
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003ToolbarButton
        Me.UltraButton1.Location = New System.Drawing.Point(8, 284)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(172, 28)
        Me.UltraButton1.SupportThemes = False
        Me.UltraButton1.TabIndex = 4
        Me.UltraButton1.Text = "Delete"
        '
        'frmPunkBuster
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(488, 366)
        Me.Controls.Add(Me.UltraButton1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lstScreens)
        Me.Controls.Add(Me.pctScreenShot)
        Me.Controls.Add(Me.UltraPictureBox)
        Me.Name = "frmPunkBuster"
        Me.Text = "PB"
        Me.ResumeLayout(False)

    End Sub

End Class
