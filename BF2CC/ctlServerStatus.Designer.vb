Partial Class ctlServerStatus
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel As CustomPanel
    Friend WithEvents lblMapName As System.Windows.Forms.Label
    Friend WithEvents lblServerName As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblLastCrash As System.Windows.Forms.Label
    Friend WithEvents lblServerStatus As System.Windows.Forms.Label
    Friend WithEvents label As System.Windows.Forms.Label
    Friend WithEvents lblPlayers As System.Windows.Forms.Label
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblScoreTeam1 As System.Windows.Forms.Label
    Friend WithEvents lblScoreTeam2 As System.Windows.Forms.Label
    Friend WithEvents pctTeam1 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pctTeam2 As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents ImageListFlags As System.Windows.Forms.ImageList
    Friend WithEvents lblNumPlayersTeam1 As System.Windows.Forms.Label
    Friend WithEvents lblNumPlayersTeam2 As System.Windows.Forms.Label

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctlServerStatus))
        Me.Panel = New CustomPanel
        Me.lblNumPlayersTeam2 = New System.Windows.Forms.Label
        Me.lblNumPlayersTeam1 = New System.Windows.Forms.Label
        Me.pctTeam2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.pctTeam1 = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.lblMapName = New System.Windows.Forms.Label
        Me.lblServerName = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblScoreTeam1 = New System.Windows.Forms.Label
        Me.lblScoreTeam2 = New System.Windows.Forms.Label
        Me.lblTime = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblLastCrash = New System.Windows.Forms.Label
        Me.lblServerStatus = New System.Windows.Forms.Label
        Me.label = New System.Windows.Forms.Label
        Me.lblPlayers = New System.Windows.Forms.Label
        Me.label20 = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageListFlags = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.BackColor = System.Drawing.SystemColors.Control
        Me.Panel.BackColor2 = System.Drawing.Color.Empty
        Me.Panel.Controls.Add(Me.lblNumPlayersTeam2)
        Me.Panel.Controls.Add(Me.lblNumPlayersTeam1)
        Me.Panel.Controls.Add(Me.pctTeam2)
        Me.Panel.Controls.Add(Me.pctTeam1)
        Me.Panel.Controls.Add(Me.lblMapName)
        Me.Panel.Controls.Add(Me.lblServerName)
        Me.Panel.Controls.Add(Me.Label22)
        Me.Panel.Controls.Add(Me.lblScoreTeam1)
        Me.Panel.Controls.Add(Me.lblScoreTeam2)
        Me.Panel.Controls.Add(Me.lblTime)
        Me.Panel.Controls.Add(Me.Label21)
        Me.Panel.Controls.Add(Me.Label18)
        Me.Panel.Controls.Add(Me.Label17)
        Me.Panel.Controls.Add(Me.lblLastCrash)
        Me.Panel.Controls.Add(Me.lblServerStatus)
        Me.Panel.Controls.Add(Me.label)
        Me.Panel.Controls.Add(Me.lblPlayers)
        Me.Panel.Controls.Add(Me.label20)
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(796, 44)
        Me.Panel.TabIndex = 0
        '
        'lblNumPlayersTeam2
        '
        Me.lblNumPlayersTeam2.AutoSize = True
        Me.lblNumPlayersTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lblNumPlayersTeam2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumPlayersTeam2.Location = New System.Drawing.Point(732, 24)
        Me.lblNumPlayersTeam2.Name = "lblNumPlayersTeam2"
        Me.lblNumPlayersTeam2.Size = New System.Drawing.Size(14, 17)
        Me.lblNumPlayersTeam2.TabIndex = 11
        Me.lblNumPlayersTeam2.Text = "--"
        Me.lblNumPlayersTeam2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNumPlayersTeam1
        '
        Me.lblNumPlayersTeam1.AutoSize = True
        Me.lblNumPlayersTeam1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumPlayersTeam1.Location = New System.Drawing.Point(732, 4)
        Me.lblNumPlayersTeam1.Name = "lblNumPlayersTeam1"
        Me.lblNumPlayersTeam1.Size = New System.Drawing.Size(14, 17)
        Me.lblNumPlayersTeam1.TabIndex = 8
        Me.lblNumPlayersTeam1.Text = "--"
        Me.lblNumPlayersTeam1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pctTeam2
        '
        Me.pctTeam2.BorderShadowColor = System.Drawing.Color.Empty
        Me.pctTeam2.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.pctTeam2.Image = CType(resources.GetObject("pctTeam2.Image"), Object)
        Me.pctTeam2.Location = New System.Drawing.Point(664, 23)
        Me.pctTeam2.Name = "pctTeam2"
        Me.pctTeam2.Size = New System.Drawing.Size(26, 16)
        Me.pctTeam2.TabIndex = 9
        '
        'pctTeam1
        '
        Me.pctTeam1.BorderShadowColor = System.Drawing.Color.Empty
        Me.pctTeam1.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.pctTeam1.Image = CType(resources.GetObject("pctTeam1.Image"), Object)
        Me.pctTeam1.Location = New System.Drawing.Point(664, 3)
        Me.pctTeam1.Name = "pctTeam1"
        Me.pctTeam1.Size = New System.Drawing.Size(26, 16)
        Me.pctTeam1.TabIndex = 0
        '
        'lblMapName
        '
        Me.lblMapName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMapName.Location = New System.Drawing.Point(284, 26)
        Me.lblMapName.Name = "lblMapName"
        Me.lblMapName.Size = New System.Drawing.Size(204, 16)
        Me.lblMapName.TabIndex = 17
        Me.lblMapName.Text = "lblMapName"
        Me.lblMapName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServerName
        '
        Me.lblServerName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServerName.Location = New System.Drawing.Point(284, 4)
        Me.lblServerName.Name = "lblServerName"
        Me.lblServerName.Size = New System.Drawing.Size(204, 16)
        Me.lblServerName.TabIndex = 4
        Me.lblServerName.Text = "lblServerName"
        Me.lblServerName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(204, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(74, 16)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Server Name:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScoreTeam1
        '
        Me.lblScoreTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lblScoreTeam1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScoreTeam1.ForeColor = System.Drawing.Color.Black
        Me.lblScoreTeam1.Location = New System.Drawing.Point(696, 4)
        Me.lblScoreTeam1.Name = "lblScoreTeam1"
        Me.lblScoreTeam1.Size = New System.Drawing.Size(33, 17)
        Me.lblScoreTeam1.TabIndex = 7
        Me.lblScoreTeam1.Text = "9999"
        Me.lblScoreTeam1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblScoreTeam2
        '
        Me.lblScoreTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lblScoreTeam2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScoreTeam2.ForeColor = System.Drawing.Color.Black
        Me.lblScoreTeam2.Location = New System.Drawing.Point(696, 24)
        Me.lblScoreTeam2.Name = "lblScoreTeam2"
        Me.lblScoreTeam2.Size = New System.Drawing.Size(33, 17)
        Me.lblScoreTeam2.TabIndex = 10
        Me.lblScoreTeam2.Text = "9999"
        Me.lblScoreTeam2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTime.Location = New System.Drawing.Point(544, 25)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(46, 17)
        Me.lblTime.TabIndex = 16
        Me.lblTime.Text = "lblTime"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(505, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 16)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Time:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(248, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 16)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Map:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(492, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 16)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Players:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.Label17, "Players/Max Players [Joining]")
        '
        'lblLastCrash
        '
        Me.lblLastCrash.AutoSize = True
        Me.lblLastCrash.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastCrash.Location = New System.Drawing.Point(88, 25)
        Me.lblLastCrash.Name = "lblLastCrash"
        Me.lblLastCrash.Size = New System.Drawing.Size(74, 17)
        Me.lblLastCrash.TabIndex = 13
        Me.lblLastCrash.Text = "lblLastCrash"
        Me.lblLastCrash.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServerStatus
        '
        Me.lblServerStatus.AutoSize = True
        Me.lblServerStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServerStatus.Location = New System.Drawing.Point(88, 4)
        Me.lblServerStatus.Name = "lblServerStatus"
        Me.lblServerStatus.Size = New System.Drawing.Size(92, 17)
        Me.lblServerStatus.TabIndex = 2
        Me.lblServerStatus.Text = "lblServerStatus"
        Me.lblServerStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label
        '
        Me.label.AutoSize = True
        Me.label.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label.Location = New System.Drawing.Point(8, 4)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(76, 16)
        Me.label.TabIndex = 1
        Me.label.Text = "Server Status:"
        Me.label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPlayers
        '
        Me.lblPlayers.AutoSize = True
        Me.lblPlayers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayers.Location = New System.Drawing.Point(544, 4)
        Me.lblPlayers.Name = "lblPlayers"
        Me.lblPlayers.Size = New System.Drawing.Size(60, 17)
        Me.lblPlayers.TabIndex = 6
        Me.lblPlayers.Text = "lblPlayers"
        Me.lblPlayers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip.SetToolTip(Me.lblPlayers, "Players/Max Players [Joining][Reserved Slots]")
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label20.Location = New System.Drawing.Point(12, 25)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(72, 16)
        Me.label20.TabIndex = 12
        Me.label20.Text = "Mod && Mode:"
        Me.label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageListFlags
        '
        Me.ImageListFlags.ImageSize = New System.Drawing.Size(26, 16)
        Me.ImageListFlags.ImageStream = CType(resources.GetObject("ImageListFlags.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListFlags.TransparentColor = System.Drawing.Color.Transparent
        '
        'ctlServerStatus
        '
        Me.AutoScrollMargin = New System.Drawing.Size(5, 5)
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Controls.Add(Me.Panel)
        Me.Name = "ctlServerStatus"
        Me.Size = New System.Drawing.Size(796, 44)
        Me.Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
