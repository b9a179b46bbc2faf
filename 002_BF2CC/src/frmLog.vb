Public Class frmLog

    Private Sub frmLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The log control is shared and only hosted here.
        If BF2CC._ctlLog IsNot Nothing Then
            Me.Controls.Add(BF2CC._ctlLog)
            BF2CC._ctlLog.Dock = DockStyle.Fill
            BF2CC._ctlLog.Visible = True
        End If

        ' RCON-only connections show just the text log, filling the control, with the scroll
        ' toggle hidden.
        If cfg.ConnectionType = ConnectionType.Rcon_Only Then
            Dim ctl As Control
            Dim t As Infragistics.Win.UltraWinToolbars.StateButtonTool

            ctl = BF2CC._ctlLog.grdLog
            BF2CC._ctlLog.Controls.Remove(ctl)

            ctl = BF2CC._ctlLog.Splitter
            BF2CC._ctlLog.Controls.Remove(ctl)

            ctl = BF2CC._ctlLog.txtLog
            ctl.Dock = DockStyle.Fill

            t = CType(BF2CC._ctlLog.UltraToolbarsManager1.Tools("Scroll"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
            t.SharedProps.Visible = False
        End If
    End Sub

    Private Sub frmLog_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Removed before disposal so the shared control survives for the next instance.
        Me.Controls.Remove(BF2CC._ctlLog)
        Forms.frmLog = Nothing

    End Sub
End Class
