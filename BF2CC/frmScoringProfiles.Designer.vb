<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmScoringProfiles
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
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents Tab1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents CtlSlider6 As BF2CC.ctlSlider
    Friend WithEvents CtlSlider1 As BF2CC.ctlSlider
    Friend WithEvents CtlSlider2 As BF2CC.ctlSlider
    Friend WithEvents sldNumPlayers2Start As BF2CC.ctlSlider
    Friend WithEvents sldNumPlayers As BF2CC.ctlSlider
    Friend WithEvents CtlSlider3 As BF2CC.ctlSlider
    Friend WithEvents CtlSlider4 As BF2CC.ctlSlider
    Friend WithEvents CtlSlider5 As BF2CC.ctlSlider
    Friend WithEvents CtlSlider7 As BF2CC.ctlSlider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlSlider6 = New BF2CC.ctlSlider
        Me.CtlSlider1 = New BF2CC.ctlSlider
        Me.CtlSlider2 = New BF2CC.ctlSlider
        Me.sldNumPlayers2Start = New BF2CC.ctlSlider
        Me.sldNumPlayers = New BF2CC.ctlSlider
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.CtlSlider7 = New BF2CC.ctlSlider
        Me.CtlSlider3 = New BF2CC.ctlSlider
        Me.CtlSlider4 = New BF2CC.ctlSlider
        Me.CtlSlider5 = New BF2CC.ctlSlider
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.Tab1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.AutoScroll = True
        Me.UltraTabPageControl1.AutoScrollMargin = New System.Drawing.Size(5, 5)
        Me.UltraTabPageControl1.Controls.Add(Me.CtlSlider6)
        Me.UltraTabPageControl1.Controls.Add(Me.CtlSlider1)
        Me.UltraTabPageControl1.Controls.Add(Me.CtlSlider2)
        Me.UltraTabPageControl1.Controls.Add(Me.sldNumPlayers2Start)
        Me.UltraTabPageControl1.Controls.Add(Me.sldNumPlayers)
        Me.UltraTabPageControl1.Controls.Add(Me.Label10)
        Me.UltraTabPageControl1.Controls.Add(Me.Label11)
        Me.UltraTabPageControl1.Controls.Add(Me.Label9)
        Me.UltraTabPageControl1.Controls.Add(Me.Label5)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(790, 465)
        '
        'CtlSlider6
        '
        Me.CtlSlider6.IsLocked = False
        Me.CtlSlider6.LargeChange = 5
        Me.CtlSlider6.Location = New System.Drawing.Point(12, 252)
        Me.CtlSlider6.Max = 10
        Me.CtlSlider6.Min = -10
        Me.CtlSlider6.Name = "CtlSlider6"
        Me.CtlSlider6.SettingText = "Points for a Team Kill:"
        Me.CtlSlider6.Size = New System.Drawing.Size(300, 48)
        Me.CtlSlider6.SmallChange = 1
        Me.CtlSlider6.sValue = "0"
        Me.CtlSlider6.TabIndex = 8
        Me.CtlSlider6.Tag = "Points for a Team Kill:"
        Me.CtlSlider6.ToolTipOnToolTip2 = Nothing
        Me.CtlSlider6.Value = 0
        '
        'CtlSlider1
        '
        Me.CtlSlider1.IsLocked = False
        Me.CtlSlider1.LargeChange = 5
        Me.CtlSlider1.Location = New System.Drawing.Point(12, 196)
        Me.CtlSlider1.Max = 10
        Me.CtlSlider1.Min = -10
        Me.CtlSlider1.Name = "CtlSlider1"
        Me.CtlSlider1.SettingText = "Points for a Kill:"
        Me.CtlSlider1.Size = New System.Drawing.Size(300, 48)
        Me.CtlSlider1.SmallChange = 1
        Me.CtlSlider1.sValue = "0"
        Me.CtlSlider1.TabIndex = 6
        Me.CtlSlider1.Tag = "Points for a Kill:"
        Me.CtlSlider1.ToolTipOnToolTip2 = Nothing
        Me.CtlSlider1.Value = 0
        '
        'CtlSlider2
        '
        Me.CtlSlider2.IsLocked = False
        Me.CtlSlider2.LargeChange = 5
        Me.CtlSlider2.Location = New System.Drawing.Point(12, 140)
        Me.CtlSlider2.Max = 10
        Me.CtlSlider2.Min = -10
        Me.CtlSlider2.Name = "CtlSlider2"
        Me.CtlSlider2.SettingText = "Points for a Kill Assist:"
        Me.CtlSlider2.Size = New System.Drawing.Size(300, 48)
        Me.CtlSlider2.SmallChange = 1
        Me.CtlSlider2.sValue = "0"
        Me.CtlSlider2.TabIndex = 5
        Me.CtlSlider2.Tag = "Points for a Kill Assist:"
        Me.CtlSlider2.ToolTipOnToolTip2 = Nothing
        Me.CtlSlider2.Value = 0
        '
        'sldNumPlayers2Start
        '
        Me.sldNumPlayers2Start.IsLocked = False
        Me.sldNumPlayers2Start.LargeChange = 5
        Me.sldNumPlayers2Start.Location = New System.Drawing.Point(12, 84)
        Me.sldNumPlayers2Start.Max = 10
        Me.sldNumPlayers2Start.Min = -10
        Me.sldNumPlayers2Start.Name = "sldNumPlayers2Start"
        Me.sldNumPlayers2Start.SettingText = "Points for a Kill:"
        Me.sldNumPlayers2Start.Size = New System.Drawing.Size(300, 48)
        Me.sldNumPlayers2Start.SmallChange = 1
        Me.sldNumPlayers2Start.sValue = "0"
        Me.sldNumPlayers2Start.TabIndex = 3
        Me.sldNumPlayers2Start.Tag = "Points for a Kill:"
        Me.sldNumPlayers2Start.ToolTipOnToolTip2 = Nothing
        Me.sldNumPlayers2Start.Value = 0
        '
        'sldNumPlayers
        '
        Me.sldNumPlayers.IsLocked = False
        Me.sldNumPlayers.LargeChange = 5
        Me.sldNumPlayers.Location = New System.Drawing.Point(12, 28)
        Me.sldNumPlayers.Max = 10
        Me.sldNumPlayers.Min = -10
        Me.sldNumPlayers.Name = "sldNumPlayers"
        Me.sldNumPlayers.SettingText = "Points for a Death:"
        Me.sldNumPlayers.Size = New System.Drawing.Size(300, 48)
        Me.sldNumPlayers.SmallChange = 1
        Me.sldNumPlayers.sValue = "0"
        Me.sldNumPlayers.TabIndex = 1
        Me.sldNumPlayers.Tag = "Points for a Death:"
        Me.sldNumPlayers.ToolTipOnToolTip2 = Nothing
        Me.sldNumPlayers.Value = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 228)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 16)
        Me.Label10.TabIndex = 7
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 16)
        Me.Label11.TabIndex = 4
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 16)
        Me.Label9.TabIndex = 2
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.CtlSlider7)
        Me.UltraTabPageControl2.Controls.Add(Me.CtlSlider3)
        Me.UltraTabPageControl2.Controls.Add(Me.CtlSlider4)
        Me.UltraTabPageControl2.Controls.Add(Me.CtlSlider5)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(790, 465)
        '
        'CtlSlider7
        '
        Me.CtlSlider7.IsLocked = False
        Me.CtlSlider7.LargeChange = 5
        Me.CtlSlider7.Location = New System.Drawing.Point(12, 196)
        Me.CtlSlider7.Max = 10
        Me.CtlSlider7.Min = -10
        Me.CtlSlider7.Name = "CtlSlider7"
        Me.CtlSlider7.SettingText = "Points for a Vehicle Repair:"
        Me.CtlSlider7.Size = New System.Drawing.Size(300, 48)
        Me.CtlSlider7.SmallChange = 1
        Me.CtlSlider7.sValue = "0"
        Me.CtlSlider7.TabIndex = 3
        Me.CtlSlider7.Tag = "Points for a Vehicle Repair:"
        Me.CtlSlider7.ToolTipOnToolTip2 = Nothing
        Me.CtlSlider7.Value = 0
        '
        'CtlSlider3
        '
        Me.CtlSlider3.IsLocked = False
        Me.CtlSlider3.LargeChange = 5
        Me.CtlSlider3.Location = New System.Drawing.Point(12, 140)
        Me.CtlSlider3.Max = 10
        Me.CtlSlider3.Min = -10
        Me.CtlSlider3.Name = "CtlSlider3"
        Me.CtlSlider3.SettingText = "Points for a Repair:"
        Me.CtlSlider3.Size = New System.Drawing.Size(300, 48)
        Me.CtlSlider3.SmallChange = 1
        Me.CtlSlider3.sValue = "0"
        Me.CtlSlider3.TabIndex = 2
        Me.CtlSlider3.Tag = "Points for a Repair:"
        Me.CtlSlider3.ToolTipOnToolTip2 = Nothing
        Me.CtlSlider3.Value = 0
        '
        'CtlSlider4
        '
        Me.CtlSlider4.IsLocked = False
        Me.CtlSlider4.LargeChange = 5
        Me.CtlSlider4.Location = New System.Drawing.Point(12, 84)
        Me.CtlSlider4.Max = 10
        Me.CtlSlider4.Min = -10
        Me.CtlSlider4.Name = "CtlSlider4"
        Me.CtlSlider4.SettingText = "Points for a Revive:"
        Me.CtlSlider4.Size = New System.Drawing.Size(300, 48)
        Me.CtlSlider4.SmallChange = 1
        Me.CtlSlider4.sValue = "0"
        Me.CtlSlider4.TabIndex = 1
        Me.CtlSlider4.Tag = "Points for a Revive:"
        Me.CtlSlider4.ToolTipOnToolTip2 = Nothing
        Me.CtlSlider4.Value = 0
        '
        'CtlSlider5
        '
        Me.CtlSlider5.IsLocked = False
        Me.CtlSlider5.LargeChange = 5
        Me.CtlSlider5.Location = New System.Drawing.Point(12, 28)
        Me.CtlSlider5.Max = 10
        Me.CtlSlider5.Min = -10
        Me.CtlSlider5.Name = "CtlSlider5"
        Me.CtlSlider5.SettingText = "Points for a Heal:"
        Me.CtlSlider5.Size = New System.Drawing.Size(300, 48)
        Me.CtlSlider5.SmallChange = 1
        Me.CtlSlider5.sValue = "0"
        Me.CtlSlider5.TabIndex = 0
        Me.CtlSlider5.Tag = "Points for a Heal:"
        Me.CtlSlider5.ToolTipOnToolTip2 = Nothing
        Me.CtlSlider5.Value = 0
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(790, 465)
        '
        'UltraTabControl1
        '
        Appearance1.FontData.BoldAsString = "True"
        Me.UltraTabControl1.ActiveTabAppearance = Appearance1
        Appearance2.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.UltraTabControl1.Appearance = Appearance2
        Me.UltraTabControl1.Controls.Add(Me.Tab1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 78)
        Me.UltraTabControl1.MaxTabWidth = 120
        Me.UltraTabControl1.MinTabWidth = 90
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.Tab1
        Me.UltraTabControl1.Size = New System.Drawing.Size(792, 488)
        Me.UltraTabControl1.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio
        Me.UltraTabControl1.SupportThemes = False
        Me.UltraTabControl1.TabIndex = 0
        Me.UltraTabControl1.TabPadding = New System.Drawing.Size(15, 2)
        UltraTab1.Key = "Deaths"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Deaths"
        UltraTab2.Key = "Support"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Support"
        UltraTab3.Key = "Objective"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Objective"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabControl1.TabStop = False
        '
        'Tab1
        '
        Me.Tab1.Location = New System.Drawing.Point(-10000, -10000)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(790, 465)
        '
        'frmScoringProfiles
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.UltraTabControl1)
        Me.Name = "frmScoringProfiles"
        Me.Text = "Scoring Profiles"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
