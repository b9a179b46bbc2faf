<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMapList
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ctlMapList As BF2CC.ctlMapList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ctlMapList = New BF2CC.ctlMapList
        Me.SuspendLayout()
        '
        'ctlMapList
        '
        Me.ctlMapList.AllowCboModValueChangedEvent = False
        Me.ctlMapList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlMapList.Glo = Nothing
        Me.ctlMapList.Location = New System.Drawing.Point(0, 0)
        Me.ctlMapList.Name = "ctlMapList"
        Me.ctlMapList.Size = New System.Drawing.Size(648, 362)
        Me.ctlMapList.TabIndex = 0
        '
        'frmMapList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(648, 362)
        Me.Controls.Add(Me.ctlMapList)
        Me.Name = "frmMapList"
        Me.Text = "frmMapList"
        Me.ResumeLayout(False)

    End Sub

End Class
