''' <summary>
''' Shows the shared log control cls_Globals._ctlLog filling this form. For Rcon_Only connections it
''' removes the grid and splitter so the text box fills the control and hides the Scroll toolbar
''' button. On close the control is detached, so it survives the form.
''' </summary>
Public Class frmLog

    Private Sub frmLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cls_Globals._ctlLog IsNot Nothing Then
            Me.Controls.Add(cls_Globals._ctlLog)
            cls_Globals._ctlLog.Dock = DockStyle.Fill
            cls_Globals._ctlLog.Visible = True
        End If

        If cfg.ConnectionType = ConnectionType.Rcon_Only Then
            Dim ctl As Control
            Dim t As Infragistics.Win.UltraWinToolbars.StateButtonTool

            ctl = cls_Globals._ctlLog.grdLog
            ' These removals change the shared control itself, so they persist for later openings
            ' of this form.
            cls_Globals._ctlLog.Controls.Remove(ctl)

            ctl = cls_Globals._ctlLog.Splitter
            cls_Globals._ctlLog.Controls.Remove(ctl)

            ctl = cls_Globals._ctlLog.txtLog
            ctl.Dock = DockStyle.Fill

            t = CType(cls_Globals._ctlLog.UltraToolbarsManager1.Tools("Scroll"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
            t.SharedProps.Visible = False
        End If
    End Sub

    Private Sub frmLog_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Detaching first keeps the shared control from being disposed along with the form's own
        ' controls.
        Me.Controls.Remove(cls_Globals._ctlLog)
        Forms.frmLog = Nothing

    End Sub
End Class
