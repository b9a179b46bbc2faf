<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents PictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents UltraLabel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraPictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents btnOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblVersion As Infragistics.Win.Misc.UltraLabel

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.PictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.UltraLabel = New Infragistics.Win.Misc.UltraLabel
        Me.UltraPictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.btnOK = New Infragistics.Win.Misc.UltraButton
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblVersion = New Infragistics.Win.Misc.UltraLabel
        Me.SuspendLayout()
        '
        'PictureBox
        '
        Me.PictureBox.BackColor = System.Drawing.Color.White
        Me.PictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(290, 250)
        Me.PictureBox.TabIndex = 1
        '
        'UltraLabel
        '
        Me.UltraLabel.Location = New System.Drawing.Point(4, 84)
        Me.UltraLabel.Name = "UltraLabel"
        Me.UltraLabel.Size = New System.Drawing.Size(276, 36)
        Me.UltraLabel.TabIndex = 2
        Me.UltraLabel.Text = "http://www.servercontrol.example                                             Programmers:" & _
            " Alex Morgan, Sam Rivera, Jordan K."
        '
        'UltraPictureBox
        '
        Me.UltraPictureBox.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox.Image = resources.GetObject("UltraPictureBox.Image")
        Me.UltraPictureBox.Location = New System.Drawing.Point(0, -4)
        Me.UltraPictureBox.Name = "UltraPictureBox"
        Me.UltraPictureBox.ScaleImage = Infragistics.Win.ScaleImage.Always
        Me.UltraPictureBox.Size = New System.Drawing.Size(292, 80)
        Me.UltraPictureBox.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(178, 208)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(101, 32)
        Me.btnOK.SupportThemes = False
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Location = New System.Drawing.Point(4, 128)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(252, 40)
        Me.UltraLabel1.TabIndex = 3
        Me.UltraLabel1.Text = "© 2005 Electronic Arts Inc.  All rights reserved. Unauthorized reproduction or dis" & _
            "tribution of this program, or any portion of it, is strictly prohibited."
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Location = New System.Drawing.Point(4, 172)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(252, 16)
        Me.UltraLabel2.TabIndex = 4
        Me.UltraLabel2.Text = "© 2003-2007 Example Software Inc. All Rights Reserved"
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(12, 212)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(152, 20)
        Me.lblVersion.TabIndex = 5
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(290, 250)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.UltraPictureBox)
        Me.Controls.Add(Me.UltraLabel)
        Me.Controls.Add(Me.PictureBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About 2142cc"
        Me.ResumeLayout(False)

    End Sub

End Class
