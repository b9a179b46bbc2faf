' Edits VOIP settings through the ctlVOIPSettings control, loading data on open and sending it
' back on Apply. The form reaches itself through the global cls_Globals.Forms.frmVOIP, and closing
' the form clears that reference, so the global must point to this instance while the form is
' open. In Daemon mode the Apply and Cancel buttons are hidden and the control fills the form.
Option Strict On
Option Explicit On 

Public Class frmVOIPSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnCancelChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelChanges.Click
        ctlVOIPSettings.CancelChanges()
        Me.ctlVOIPSettings.SetButtonState(False)
    End Sub

    Private Sub btnApplyChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyChanges.Click
        ' Both buttons stay disabled after a successful apply and are re-enabled only when the
        ' update fails.
        btnApplyChanges.Enabled = False
        btnCancelChanges.Enabled = False

        Try
            Me.Cursor = Cursors.WaitCursor

            ' Commits any edit still pending in a bound control to the dataset, so the value being
            ' typed is included in the data sent.
            BindingContext.Item(Me.ctlVOIPSettings.dsVOIP).EndCurrentEdit()
            Comm.VOIP.SetVOIPInfo(Comm.Token, Me.ctlVOIPSettings.dsVOIP)
            ' Marks the sent rows as unchanged, so the dataset records no pending edits once the
            ' server has accepted them.
            Me.ctlVOIPSettings.dsVOIP.AcceptChanges()
            cls_Globals.Forms.frmVOIP.ctlVOIPSettings.SetButtonState(False)
            cls_Globals.SetStatusText("Successfully Updated VOIP Settings!", True, 3000)
            If (cls_Globals.cfg.ConnectionType = ConnectionType.Daemon) Then
                cls_Globals.SetProfileAsterisk(True)
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmVOIPSettings.btnApplyChanges_Click - " & ex.Message, LogType.App_Errors)
            btnApplyChanges.Enabled = True
            btnCancelChanges.Enabled = True
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmVOIPSettings_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        cls_Globals.Forms.frmVOIP = Nothing
    End Sub

    Private Sub frmVOIPSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (cls_Globals.cfg.ConnectionType = ConnectionType.Daemon) Then
            Me.ctlVOIPSettings.Dock = DockStyle.Fill
            Me.btnApplyChanges.Visible = False
            Me.btnCancelChanges.Visible = False
        End If

        Try
            ' There are three sources. Daemon mode with the server stopped binds the shared
            ' profile dataset. Daemon mode with the server running refreshes the profile from the
            ' server. Any other connection type reads straight from the server.
            If (cls_Globals.cfg.ConnectionType = ConnectionType.Daemon) AndAlso Not (cls_Globals.svr.IsRunning) Then
                cls_Globals.Forms.frmVOIP.ctlVOIPSettings.dsVOIP = clsProfiles.dsVOIP
            ElseIf (cls_Globals.cfg.ConnectionType = ConnectionType.Daemon) Then
                ' The table is cleared before the merge so rows the server no longer returns are
                ' removed. The merge also overwrites local values and ignores tables or columns
                ' not already in the schema.
                clsProfiles.MasterProfile.Tables("VOIPInfo").Clear()
                clsProfiles.MasterProfile.Merge(Comm.VOIP.GetVOIPInfo(Comm.Token), False, Data.MissingSchemaAction.Ignore)

                ' Rebuilds the shared dsVOIP from the refreshed master table. This branch does not
                ' reassign the control's dataset.
                clsProfiles.dsVOIP.Clear()
                clsProfiles.dsVOIP.Merge(clsProfiles.MasterProfile.Tables("VOIPInfo"), False, Data.MissingSchemaAction.Ignore)
            Else
                cls_Globals.Forms.frmVOIP.ctlVOIPSettings.dsVOIP = Comm.VOIP.GetVOIPInfo(Comm.Token)
            End If

            cls_Globals.Forms.frmVOIP.ctlVOIPSettings.BindVOIPDataToControls()

            cls_Globals.Forms.frmVOIP.Cursor = Cursors.Default
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmVOIPSettings.frmVOIPSettings_Load - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
End Class
