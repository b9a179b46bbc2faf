<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetLogs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ListBox As System.Windows.Forms.ListBox
    Friend WithEvents btnViewLog As System.Windows.Forms.Button
    Friend WithEvents optLog As Infragistics.Win.UltraWinEditors.UltraOptionSet

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Me.ListBox = New System.Windows.Forms.ListBox
        Me.btnViewLog = New System.Windows.Forms.Button
        Me.optLog = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        CType(Me.optLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListBox
        '
        Me.ListBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox.Location = New System.Drawing.Point(4, 52)
        Me.ListBox.Name = "ListBox"
        Me.ListBox.Size = New System.Drawing.Size(246, 212)
        Me.ListBox.TabIndex = 1
        '
        'btnViewLog
        '
        Me.btnViewLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewLog.Location = New System.Drawing.Point(76, 280)
        Me.btnViewLog.Name = "btnViewLog"
        Me.btnViewLog.Size = New System.Drawing.Size(96, 28)
        Me.btnViewLog.TabIndex = 2
        Me.btnViewLog.Text = "View Log"
        '
        'optLog
        '
        Me.optLog.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optLog.ItemAppearance = Appearance1
        Me.optLog.ItemOrigin = New System.Drawing.Point(5, 5)
        ValueListItem1.DataValue = "Daemon"
        ValueListItem1.DisplayText = "Daemon Logs"
        ValueListItem2.DataValue = "Chat"
        ValueListItem2.DisplayText = "Chat Logs"
        Me.optLog.Items.Add(ValueListItem1)
        Me.optLog.Items.Add(ValueListItem2)
        Me.optLog.ItemSpacingVertical = 3
        Me.optLog.Location = New System.Drawing.Point(5, 5)
        Me.optLog.Name = "optLog"
        Me.optLog.Size = New System.Drawing.Size(246, 47)
        Me.optLog.TabIndex = 0
        '
        'frmGetLogs
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(256, 318)
        Me.Controls.Add(Me.optLog)
        Me.Controls.Add(Me.btnViewLog)
        Me.Controls.Add(Me.ListBox)
        Me.MinimumSize = New System.Drawing.Size(264, 352)
        Me.Name = "frmGetLogs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Retrieve Logs:"
        CType(Me.optLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
