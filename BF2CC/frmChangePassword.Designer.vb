Partial Class frmChangePassword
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
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraPictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents txtPW1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPW2 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.UltraPictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.txtPW1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.txtPW2 = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraLabel = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.txtPW1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPW2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2000ToolbarButton
        Me.btnOK.Location = New System.Drawing.Point(316, 128)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(101, 28)
        Me.btnOK.SupportThemes = False
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2000ToolbarButton
        Me.btnCancel.Location = New System.Drawing.Point(208, 128)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(101, 28)
        Me.btnCancel.SupportThemes = False
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'UltraPictureBox
        '
        Appearance1.BackColor = System.Drawing.SystemColors.Control
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraPictureBox.Appearance = Appearance1
        Me.UltraPictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraPictureBox.Location = New System.Drawing.Point(0, 0)
        Me.UltraPictureBox.Name = "UltraPictureBox"
        Me.UltraPictureBox.Size = New System.Drawing.Size(424, 162)
        Me.UltraPictureBox.TabIndex = 0
        '
        'txtPW1
        '
        Me.txtPW1.Location = New System.Drawing.Point(8, 36)
        Me.txtPW1.MaxLength = 20
        Me.txtPW1.Name = "txtPW1"
        Me.txtPW1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW1.Size = New System.Drawing.Size(408, 21)
        Me.txtPW1.TabIndex = 2
        '
        'txtPW2
        '
        Me.txtPW2.Location = New System.Drawing.Point(8, 76)
        Me.txtPW2.MaxLength = 20
        Me.txtPW2.Name = "txtPW2"
        Me.txtPW2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW2.Size = New System.Drawing.Size(408, 21)
        Me.txtPW2.TabIndex = 4
        '
        'UltraLabel
        '
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel.Appearance = Appearance3
        Me.UltraLabel.AutoSize = True
        Me.UltraLabel.Location = New System.Drawing.Point(8, 20)
        Me.UltraLabel.Name = "UltraLabel"
        Me.UltraLabel.Size = New System.Drawing.Size(117, 14)
        Me.UltraLabel.TabIndex = 1
        Me.UltraLabel.Text = "Type a new password:"
        '
        'UltraLabel1
        '
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraLabel1.Appearance = Appearance2
        Me.UltraLabel1.AutoSize = True
        Me.UltraLabel1.Location = New System.Drawing.Point(8, 60)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(210, 14)
        Me.UltraLabel1.TabIndex = 3
        Me.UltraLabel1.Text = "Type the new password again to confirm:"
        '
        'frmChangePassword
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(424, 162)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.UltraLabel)
        Me.Controls.Add(Me.txtPW2)
        Me.Controls.Add(Me.txtPW1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.UltraPictureBox)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangePassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Change Password"
        CType(Me.txtPW1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPW2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
