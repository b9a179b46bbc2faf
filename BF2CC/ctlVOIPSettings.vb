''' <summary>
''' Displays the VOIP settings of one VOIPInfo row and tracks whether the user has unsaved edits.
''' BindVOIPDataToControls picks the table by connection type and binds each control to a column.
''' While it binds, _boolBindingControls is set, so the change events that binding raises leave the
''' buttons alone. After that, any edit runs a change handler that calls SetButtonState(True), which
''' enables Apply and Cancel on the VOIP form and on the dashboard. CancelChanges rolls back the
''' pending edit through the binding context.
''' </summary>
Public Class ctlVOIPSettings
    Inherits System.Windows.Forms.UserControl

    Public _dtVOIPSettings As System.Data.DataTable
    ''' <summary>
    ''' True only while BindVOIPDataToControls runs; SetButtonState checks it to ignore change
    ''' events raised by data binding.
    ''' </summary>
    Private _boolBindingControls As Boolean

    ''' <summary>
    ''' Enables the settings group box only when VOIP is checked, and marks the settings as changed.
    ''' </summary>
    Private Sub chkVOIPEnabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVOIPEnabled.CheckedChanged
        If chkVOIPEnabled.Checked Then
            UltraGroupBoxVOIPSettings.Enabled = True
        Else
            UltraGroupBoxVOIPSettings.Enabled = False

        End If
        SetButtonState(True)
    End Sub

    Public Sub BindVOIPDataToControls()
        ' Adding a binding pushes the column value into the control, which raises its change
        ' event. Setting the flag first keeps loading from looking like a user edit.
        _boolBindingControls = True

        Dim t As LorlaLio.BF2.Server.Data.dsdVOIP.VOIPInfoDataTable

        ' With a daemon connection the table comes from clsProfiles.dsVOIP; otherwise the control
        ' reads the VOIPInfo table of dsVOIP.
        If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
            t = clsProfiles.dsVOIP.VOIPInfo
        Else
            t = dsVOIP.Tables("VOIPInfo")
        End If

        ' Each binding has its own Try, so a missing column or bad value only leaves that control
        ' unbound and is logged. The remaining bindings still go ahead.
        Try
            chkVOIPEnabled.DataBindings.Add("Checked", t, "IsEnabled")
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlVOIPSettings.BindVOIPDataToControls - Error on chkVOIPEnabled " & ex.Message, LogType.App_Errors)
        End Try

        Try
            chkVOIPExternalServer.DataBindings.Add("Checked", t, "IsRemote")
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlVOIPSettings.BindVOIPDataToControls - Error on chkVOIPExternalServer " & ex.Message, LogType.App_Errors)
        End Try

        Try
            txtClientPort.DataBindings.Add("Text", t, "BFClientPort")
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlVOIPSettings.BindVOIPDataToControls - Error on txtClientPort " & ex.Message, LogType.App_Errors)
        End Try

        Try
            txtServerPort.DataBindings.Add("Text", t, "BFServerPort")
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlVOIPSettings.BindVOIPDataToControls - Error on txtServerPort " & ex.Message, LogType.App_Errors)
        End Try

        Try
            txtSharedPassword.DataBindings.Add("Text", t, "SharedPassword")
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlVOIPSettings.BindVOIPDataToControls - Error on txtSharedPassword " & ex.Message, LogType.App_Errors)
        End Try

        Try
            ' The slider is bound through its sValue property rather than a standard Value
            ' property.
            sldVOIPQuality.DataBindings.Add("sValue", t, "Quality")
            ' Sets the tick frequency to 10, replacing the 4 set in Load if Load has already run.
            sldVOIPQuality.SetTickFrequency(10)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlVOIPSettings.BindVOIPDataToControls - Error on sldVOIPQuality " & ex.Message, LogType.App_Errors)
        End Try

        Try
            txtRemoteIP.DataBindings.Add("Text", t, "ServerRemoteIP")
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlVOIPSettings.BindVOIPDataToControls - Error on txtRemoteIP " & ex.Message, LogType.App_Errors)
        End Try

        Try
            txtRemotePort.DataBindings.Add("Text", t, "ServerPort")
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlVOIPSettings.BindVOIPDataToControls - Error on txtRemotePort " & ex.Message, LogType.App_Errors)
        End Try

        _boolBindingControls = False
    End Sub

    Public Sub CancelChanges()
        ' Drops uncommitted edits on the current VOIPInfo row of dsVOIP and restores the bound
        ' controls from it. The buttons are not disabled here.
        Me.BindingContext(dsVOIP.Tables("VOIPInfo")).CancelCurrentEdit()
    End Sub

    Public Sub SetButtonState(ByVal IsEnabled As Boolean)
        ' Skips all button changes while bindings are being added.
        If _boolBindingControls = True Then Exit Sub

        cls_Globals.Forms.frmVOIP.btnApplyChanges.Enabled = IsEnabled
        cls_Globals.Forms.frmVOIP.btnCancelChanges.Enabled = IsEnabled
        ' Passes the same state to the dashboard so it stays in step with the VOIP form.
        cls_Globals._ctlDashboard.SetButtonState(IsEnabled)
    End Sub

    Private Sub chkVOIPExternalServer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVOIPExternalServer.CheckedChanged
        ' The remote IP, remote port and shared password boxes can only be edited when an external
        ' server is chosen.
        SetButtonState(True)
        If chkVOIPExternalServer.Checked Then
            txtRemoteIP.Enabled = True
            txtRemotePort.Enabled = True
            txtSharedPassword.Enabled = True
        Else
            txtRemoteIP.Enabled = False
            txtRemotePort.Enabled = False
            txtSharedPassword.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Any slider move counts as a pending change.
    ''' </summary>
    Private Sub sldVOIPQuality_ValueChanged(ByVal val As Integer) Handles sldVOIPQuality.ValueChanged
        SetButtonState(True)
    End Sub


    ''' <summary>
    ''' Each port, password and address text box handler only marks the settings as changed.
    ''' </summary>
    Private Sub txtClientPort_TextChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClientPort.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtServerPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtServerPort.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtSharedPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSharedPassword.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtRemoteIP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemoteIP.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtRemotePort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemotePort.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub ctlVOIPSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A SmallChange and LargeChange of 1 make every keyboard or click step move the quality by
        ' exactly one unit.
        sldVOIPQuality.SmallChange = 1
        sldVOIPQuality.LargeChange = 1
        sldVOIPQuality.SetTickFrequency(4)

        ' Turns on NumericInputOnly for the three port boxes.
        txtClientPort.NumericInputOnly = True
        txtRemotePort.NumericInputOnly = True
        txtServerPort.NumericInputOnly = True
    End Sub

End Class
