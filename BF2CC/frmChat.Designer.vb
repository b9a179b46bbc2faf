Partial Class frmChat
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
    Friend WithEvents ctlLog As ctlLog
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ctlLog = New BF2CC.ctlLog
        Me.SuspendLayout()
        '
        'ctlLog
        '
        Me.ctlLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlLog.Location = New System.Drawing.Point(0, 0)
        Me.ctlLog.Name = "ctlLog"
        Me.ctlLog.Size = New System.Drawing.Size(700, 238)
        Me.ctlLog.TabIndex = 0
        '
        'frmChat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(700, 238)
        Me.Controls.Add(Me.ctlLog)
        Me.Name = "frmChat"
        Me.Text = "In Game Chat"
        Me.ResumeLayout(False)

    End Sub
End Class
