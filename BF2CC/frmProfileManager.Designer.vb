Partial Class frmProfileManager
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraTabbedMdiManager As Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager
    Friend WithEvents UltraToolbarsManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmProfileManager_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmProfileManager_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmProfileManager_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmProfileManager_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmProfileManager_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UltraTabbedMdiManager = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
        Me.UltraToolbarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmProfileManager_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmProfileManager_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmProfileManager_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmProfileManager_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmProfileManager_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.UltraTabbedMdiManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabbedMdiManager
        '
        Me.UltraTabbedMdiManager.MdiParent = Me
        '
        'UltraToolbarsManager
        '
        Me.UltraToolbarsManager.DesignerFlags = 1
        Me.UltraToolbarsManager.DockWithinContainer = Me
        '
        'frmProfileManager_Fill_Panel
        '
        Me.frmProfileManager_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmProfileManager_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmProfileManager_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmProfileManager_Fill_Panel.Name = "frmProfileManager_Fill_Panel"
        Me.frmProfileManager_Fill_Panel.Size = New System.Drawing.Size(952, 438)
        Me.frmProfileManager_Fill_Panel.TabIndex = 0
        '
        '_frmProfileManager_Toolbars_Dock_Area_Left
        '
        Me._frmProfileManager_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProfileManager_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmProfileManager_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmProfileManager_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProfileManager_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmProfileManager_Toolbars_Dock_Area_Left.Name = "_frmProfileManager_Toolbars_Dock_Area_Left"
        Me._frmProfileManager_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 438)
        Me._frmProfileManager_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_frmProfileManager_Toolbars_Dock_Area_Right
        '
        Me._frmProfileManager_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProfileManager_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmProfileManager_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmProfileManager_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProfileManager_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(952, 0)
        Me._frmProfileManager_Toolbars_Dock_Area_Right.Name = "_frmProfileManager_Toolbars_Dock_Area_Right"
        Me._frmProfileManager_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 438)
        Me._frmProfileManager_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_frmProfileManager_Toolbars_Dock_Area_Top
        '
        Me._frmProfileManager_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProfileManager_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmProfileManager_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmProfileManager_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProfileManager_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmProfileManager_Toolbars_Dock_Area_Top.Name = "_frmProfileManager_Toolbars_Dock_Area_Top"
        Me._frmProfileManager_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(952, 0)
        Me._frmProfileManager_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager
        '
        '_frmProfileManager_Toolbars_Dock_Area_Bottom
        '
        Me._frmProfileManager_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProfileManager_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmProfileManager_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmProfileManager_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProfileManager_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 438)
        Me._frmProfileManager_Toolbars_Dock_Area_Bottom.Name = "_frmProfileManager_Toolbars_Dock_Area_Bottom"
        Me._frmProfileManager_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(952, 0)
        Me._frmProfileManager_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager
        '
        'frmProfileManager
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(952, 438)
        Me.Controls.Add(Me.frmProfileManager_Fill_Panel)
        Me.Controls.Add(Me._frmProfileManager_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmProfileManager_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmProfileManager_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmProfileManager_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmProfileManager"
        Me.Text = "frmProfileManager"
        CType(Me.UltraTabbedMdiManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
