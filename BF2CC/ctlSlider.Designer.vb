Partial Class ctlSlider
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

    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents txtValue As BF2CC.ccTextBox
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents Slider As System.Windows.Forms.TrackBar
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pctLocked As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblRankedSetting As System.Windows.Forms.Label
    Friend WithEvents UltraToolTipManager As Infragistics.Win.UltraWinToolTip.UltraToolTipManager

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlSlider))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.Panel = New System.Windows.Forms.Panel
        Me.lblRankedSetting = New System.Windows.Forms.Label
        Me.pctLocked = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.lblText = New System.Windows.Forms.Label
        Me.txtValue = New BF2CC.ccTextBox
        Me.lblMin = New System.Windows.Forms.Label
        Me.lblMax = New System.Windows.Forms.Label
        Me.Slider = New System.Windows.Forms.TrackBar
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraToolTipManager = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.Panel.SuspendLayout()
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Slider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel.Controls.Add(Me.lblRankedSetting)
        Me.Panel.Controls.Add(Me.pctLocked)
        Me.Panel.Controls.Add(Me.lblText)
        Me.Panel.Controls.Add(Me.txtValue)
        Me.Panel.Controls.Add(Me.lblMin)
        Me.Panel.Controls.Add(Me.lblMax)
        Me.Panel.Controls.Add(Me.Slider)
        Me.Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(300, 48)
        Me.Panel.TabIndex = 0
        '
        'lblRankedSetting
        '
        Me.lblRankedSetting.AutoSize = True
        Me.lblRankedSetting.BackColor = System.Drawing.Color.Transparent
        Me.lblRankedSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRankedSetting.Location = New System.Drawing.Point(284, -1)
        Me.lblRankedSetting.Name = "lblRankedSetting"
        Me.lblRankedSetting.Size = New System.Drawing.Size(14, 17)
        Me.lblRankedSetting.TabIndex = 0
        Me.lblRankedSetting.Text = "®"
        Me.lblRankedSetting.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblRankedSetting.Visible = False
        '
        'pctLocked
        '
        Me.pctLocked.BorderShadowColor = System.Drawing.Color.Empty
        Me.pctLocked.Image = CType(resources.GetObject("pctLocked.Image"), Object)
        Me.pctLocked.Location = New System.Drawing.Point(224, 2)
        Me.pctLocked.Name = "pctLocked"
        Me.pctLocked.Size = New System.Drawing.Size(19, 16)
        Me.pctLocked.TabIndex = 1
        Me.pctLocked.Visible = False
        '
        'lblText
        '
        Me.lblText.AutoSize = True
        Me.lblText.BackColor = System.Drawing.Color.Transparent
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(4, 3)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(38, 16)
        Me.lblText.TabIndex = 2
        Me.lblText.Text = "lblText"
        '
        'txtValue
        '
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Center
        Appearance1.TextVAlign = Infragistics.Win.VAlign.Middle
        Me.txtValue.Appearance = Appearance1
        Me.txtValue.FlatMode = True
        Me.txtValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.Location = New System.Drawing.Point(248, 16)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.NumericInputOnly = False
        Me.txtValue.Size = New System.Drawing.Size(44, 19)
        Me.txtValue.SupportThemes = False
        Me.txtValue.TabIndex = 4
        Me.txtValue.Text = "0"
        '
        'lblMin
        '
        Me.lblMin.AutoSize = True
        Me.lblMin.BackColor = System.Drawing.Color.Transparent
        Me.lblMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMin.Location = New System.Drawing.Point(9, 32)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(9, 14)
        Me.lblMin.TabIndex = 5
        Me.lblMin.Text = "2"
        Me.lblMin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.BackColor = System.Drawing.Color.Transparent
        Me.lblMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMax.Location = New System.Drawing.Point(224, 32)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(14, 14)
        Me.lblMax.TabIndex = 6
        Me.lblMax.Text = "24"
        '
        'Slider
        '
        Me.Slider.AutoSize = False
        Me.Slider.Location = New System.Drawing.Point(4, 16)
        Me.Slider.Maximum = 64
        Me.Slider.Minimum = 2
        Me.Slider.Name = "Slider"
        Me.Slider.Size = New System.Drawing.Size(236, 20)
        Me.Slider.TabIndex = 3
        Me.Slider.TabStop = False
        Me.Slider.TickFrequency = 3
        Me.Slider.Value = 2
        '
        'UltraToolTipManager
        '
        Me.UltraToolTipManager.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        Appearance2.FontData.BoldAsString = "True"
        Me.UltraToolTipManager.ToolTipTitleAppearance = Appearance2
        '
        'ctlSlider
        '
        Me.Controls.Add(Me.Panel)
        Me.Name = "ctlSlider"
        Me.Size = New System.Drawing.Size(300, 48)
        Me.Panel.ResumeLayout(False)
        CType(Me.txtValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Slider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
