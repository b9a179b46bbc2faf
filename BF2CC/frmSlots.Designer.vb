<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSlots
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
    Friend WithEvents lstNames As System.Windows.Forms.ListBox
    Friend WithEvents UltraPictureBox As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents txtName As BF2CC.ccTextBox
    Friend WithEvents btnAddName As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnDeleteNames As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnClearList As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnRefresh As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnExport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnImport As Infragistics.Win.Misc.UltraButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lstNames = New System.Windows.Forms.ListBox()
        Me.UltraPictureBox = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.txtName = New BF2CC.ccTextBox()
        Me.btnAddName = New Infragistics.Win.Misc.UltraButton()
        Me.btnDeleteNames = New Infragistics.Win.Misc.UltraButton()
        Me.btnClearList = New Infragistics.Win.Misc.UltraButton()
        Me.btnRefresh = New Infragistics.Win.Misc.UltraButton()
        Me.btnExport = New Infragistics.Win.Misc.UltraButton()
        Me.btnImport = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstNames
        '
        Me.lstNames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstNames.Location = New System.Drawing.Point(4, 4)
        Me.lstNames.Name = "lstNames"
        Me.lstNames.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstNames.Size = New System.Drawing.Size(156, 212)
        Me.lstNames.TabIndex = 1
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
        Me.UltraPictureBox.Size = New System.Drawing.Size(320, 234)
        Me.UltraPictureBox.TabIndex = 0
        '
        'txtName
        '
        Me.txtName.AllowNegativeNumbers = False
        Me.txtName.Location = New System.Drawing.Point(164, 40)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.NumericInputOnly = False
        Me.txtName.Size = New System.Drawing.Size(152, 21)
        Me.txtName.TabIndex = 3
        '
        'btnAddName
        '
        Me.btnAddName.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnAddName.Location = New System.Drawing.Point(164, 64)
        Me.btnAddName.Name = "btnAddName"
        Me.btnAddName.Size = New System.Drawing.Size(152, 28)
        Me.btnAddName.SupportThemes = False
        Me.btnAddName.TabIndex = 4
        Me.btnAddName.Text = "Add Name"
        '
        'btnDeleteNames
        '
        Me.btnDeleteNames.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteNames.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnDeleteNames.Location = New System.Drawing.Point(164, 164)
        Me.btnDeleteNames.Name = "btnDeleteNames"
        Me.btnDeleteNames.Size = New System.Drawing.Size(152, 28)
        Me.btnDeleteNames.SupportThemes = False
        Me.btnDeleteNames.TabIndex = 7
        Me.btnDeleteNames.Text = "Delete Selected Names"
        '
        'btnClearList
        '
        Me.btnClearList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearList.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnClearList.Location = New System.Drawing.Point(164, 196)
        Me.btnClearList.Name = "btnClearList"
        Me.btnClearList.Size = New System.Drawing.Size(152, 28)
        Me.btnClearList.SupportThemes = False
        Me.btnClearList.TabIndex = 8
        Me.btnClearList.Text = "Clear Names List"
        '
        'btnRefresh
        '
        Me.btnRefresh.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnRefresh.Location = New System.Drawing.Point(164, 8)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(152, 28)
        Me.btnRefresh.SupportThemes = False
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Refresh List"
        '
        'btnExport
        '
        Me.btnExport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnExport.Location = New System.Drawing.Point(164, 128)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(152, 28)
        Me.btnExport.SupportThemes = False
        Me.btnExport.TabIndex = 6
        Me.btnExport.Text = "Export to *.txt File"
        '
        'btnImport
        '
        Me.btnImport.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVista
        Me.btnImport.Location = New System.Drawing.Point(164, 96)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(152, 28)
        Me.btnImport.SupportThemes = False
        Me.btnImport.TabIndex = 5
        Me.btnImport.Text = "Import from *.txt File"
        '
        'frmSlots
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(320, 234)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnAddName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.btnClearList)
        Me.Controls.Add(Me.btnDeleteNames)
        Me.Controls.Add(Me.lstNames)
        Me.Controls.Add(Me.UltraPictureBox)
        Me.MinimumSize = New System.Drawing.Size(328, 200)
        Me.Name = "frmSlots"
        Me.Text = "Slots"
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
