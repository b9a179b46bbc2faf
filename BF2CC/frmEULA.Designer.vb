Partial Class frmEULA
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
    Friend WithEvents PictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraCheckEditor As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraTextEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UltraButton1 As Infragistics.Win.Misc.UltraButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.PictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraCheckEditor = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraTextEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton
        CType(Me.UltraTextEditor, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PictureBox.Size = New System.Drawing.Size(438, 236)
        Me.PictureBox.TabIndex = 0
        '
        'UltraCheckEditor
        '
        Appearance2.BackColor = System.Drawing.SystemColors.Control
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraCheckEditor.Appearance = Appearance2
        Me.UltraCheckEditor.Location = New System.Drawing.Point(8, 196)
        Me.UltraCheckEditor.Name = "UltraCheckEditor"
        Me.UltraCheckEditor.Size = New System.Drawing.Size(280, 20)
        Me.UltraCheckEditor.TabIndex = 3
        Me.UltraCheckEditor.Text = "I accept the terms of the license agreement"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(348, 196)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 32)
        Me.btnOK.SupportThemes = False
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "Continue"
        '
        'UltraTextEditor
        '
        Me.UltraTextEditor.AlwaysInEditMode = True
        Appearance3.BackColor = System.Drawing.SystemColors.Control
        Appearance3.BackColor2 = System.Drawing.Color.White
        Appearance3.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraTextEditor.Appearance = Appearance3
        Me.UltraTextEditor.Location = New System.Drawing.Point(8, 8)
        Me.UltraTextEditor.Multiline = True
        Me.UltraTextEditor.Name = "UltraTextEditor"
        Me.UltraTextEditor.ReadOnly = True
        Me.UltraTextEditor.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.UltraTextEditor.Size = New System.Drawing.Size(420, 180)
        Me.UltraTextEditor.TabIndex = 1
        '
        'UltraButton1
        '
        Me.UltraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraButton1.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Office2003Button
        Me.UltraButton1.Location = New System.Drawing.Point(260, 196)
        Me.UltraButton1.Name = "UltraButton1"
        Me.UltraButton1.Size = New System.Drawing.Size(80, 32)
        Me.UltraButton1.SupportThemes = False
        Me.UltraButton1.TabIndex = 2
        Me.UltraButton1.Text = "Quit"
        '
        'frmEULA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(438, 236)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraButton1)
        Me.Controls.Add(Me.UltraTextEditor)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.UltraCheckEditor)
        Me.Controls.Add(Me.PictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmEULA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Electronic Arts End User License Agreement"
        Me.TopMost = True
        CType(Me.UltraTextEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
