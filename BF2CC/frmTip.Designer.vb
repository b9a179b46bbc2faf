<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTip
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraPictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents txtTip As System.Windows.Forms.TextBox
    Friend WithEvents chkDontShowTip As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblTip As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ResourceManager As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTip))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance
        Appearance3 = New Infragistics.Win.Appearance
        Appearance4 = New Infragistics.Win.Appearance
        Me.PictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraPictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraLabel = New Infragistics.Win.Misc.UltraLabel
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.chkDontShowTip = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.UltraPictureBox1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.txtTip = New System.Windows.Forms.TextBox
        Me.lblTip = New Infragistics.Win.Misc.UltraLabel
        Me.SuspendLayout()
        '
        'PictureBox
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.PictureBox.Appearance = Appearance1
        Me.PictureBox.BackColor = System.Drawing.Color.White
        Me.PictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.PictureBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(428, 252)
        Me.PictureBox.TabIndex = 0
        '
        'UltraPictureBox
        '
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.None
        Me.UltraPictureBox.Appearance = Appearance2
        Me.UltraPictureBox.AutoSize = True
        Me.UltraPictureBox.BackColor = System.Drawing.Color.White
        Me.UltraPictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox.Image = CType(ResourceManager.GetObject("UltraPictureBox.Image"), Object)
        Me.UltraPictureBox.Location = New System.Drawing.Point(44, 36)
        Me.UltraPictureBox.Name = "UltraPictureBox"
        Me.UltraPictureBox.Size = New System.Drawing.Size(32, 32)
        Me.UltraPictureBox.TabIndex = 2
        '
        'UltraLabel
        '
        Me.UltraLabel.AutoSize = True
        Me.UltraLabel.BackColor = System.Drawing.Color.White
        Me.UltraLabel.Location = New System.Drawing.Point(80, 60)
        Me.UltraLabel.Name = "UltraLabel"
        Me.UltraLabel.Size = New System.Drawing.Size(83, 14)
        Me.UltraLabel.TabIndex = 3
        Me.UltraLabel.Text = "Did you Know..."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ButtonStyle = CType(14, Infragistics.Win.UIElementButtonStyle)
        Me.btnOK.Location = New System.Drawing.Point(296, 208)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(101, 32)
        Me.btnOK.SupportThemes = False
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        '
        'chkDontShowTip
        '
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.chkDontShowTip.Appearance = Appearance3
        Me.chkDontShowTip.Location = New System.Drawing.Point(32, 208)
        Me.chkDontShowTip.Name = "chkDontShowTip"
        Me.chkDontShowTip.Size = New System.Drawing.Size(259, 16)
        Me.chkDontShowTip.TabIndex = 6
        Me.chkDontShowTip.Text = "Don't Show this Tip Again"
        '
        'UltraPictureBox1
        '
        Appearance4.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraPictureBox1.Appearance = Appearance4
        Me.UltraPictureBox1.BackColor = System.Drawing.Color.White
        Me.UltraPictureBox1.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.UltraPictureBox1.Location = New System.Drawing.Point(32, 24)
        Me.UltraPictureBox1.Name = "UltraPictureBox1"
        Me.UltraPictureBox1.Size = New System.Drawing.Size(364, 172)
        Me.UltraPictureBox1.TabIndex = 1
        '
        'txtTip
        '
        Me.txtTip.AutoSize = False
        Me.txtTip.BackColor = System.Drawing.Color.White
        Me.txtTip.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTip.Location = New System.Drawing.Point(52, 80)
        Me.txtTip.Multiline = True
        Me.txtTip.Name = "txtTip"
        Me.txtTip.ReadOnly = True
        Me.txtTip.Size = New System.Drawing.Size(324, 100)
        Me.txtTip.TabIndex = 4
        Me.txtTip.Text = "This is test text"
        Me.txtTip.Visible = False
        '
        'lblTip
        '
        Me.lblTip.BackColor = System.Drawing.Color.White
        Me.lblTip.Location = New System.Drawing.Point(52, 80)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(324, 100)
        Me.lblTip.TabIndex = 5
        Me.lblTip.Text = "Did you Know..."
        '
        'frmTip
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(428, 252)
        Me.Controls.Add(Me.lblTip)
        Me.Controls.Add(Me.txtTip)
        Me.Controls.Add(Me.UltraLabel)
        Me.Controls.Add(Me.UltraPictureBox)
        Me.Controls.Add(Me.UltraPictureBox1)
        Me.Controls.Add(Me.chkDontShowTip)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.PictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTip"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BF2CC"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
