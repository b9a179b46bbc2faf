' Edits the permission set of one user group: a row of check boxes plus a maximum ban time box,
' hosted by a parent users form whose toolbar combo names the group being edited. Every change to
' a box or to the ban time raises EnableSaveButton so the host can react, passing whether the
' selected group is Administrators. The ValidateCheckState handlers read the same combo and, for
' Administrators, force each box back to checked and explain why, while the ban time is pinned to
' 0. The host must set MyParentForm before the group check can succeed, and while
' IsGroupProfileLoading is True the Administrators check reports False, so loading a profile
' triggers neither the forcing nor the message boxes.
#Region "Imports"

Imports Infragistics.Win.UltraWinToolbars
Imports System.ComponentModel

#End Region

Public Class ctlUserProfiles

#Region "Declarations"

    ''' <summary>
    ''' Parent form whose toolbars manager holds the "User Profiles" combo read by
    ''' IsGroupAdministrators; until MyParentForm is set this is Nothing and that check falls into
    ''' its Catch and reports False.
    ''' </summary>
    Private _frmUsers As frmUsers

    ''' <summary>
    ''' While True, IsGroupAdministrators returns False without looking at the combo, so the
    ''' Administrators guards do not fire and EnableSaveButton is raised with False.
    ''' </summary>
    Private _boolLoadingGroupProfile As Boolean

#End Region

#Region "Events"

    ''' <summary>
    ''' The argument is IsGroupAdministrators at the moment of the change, so it is False during
    ''' profile loading or whenever the combo cannot be read.
    ''' </summary>
    Public Event EnableSaveButton(ByVal IsGroupAdministrators As Boolean)

#End Region

#Region "Properties"

    ''' <summary>
    ''' The setter converts the value to frmUsers at runtime when storing it, so the value must be a
    ''' frmUsers or Nothing.
    ''' </summary>
    Public Property MyParentForm()
        Set(ByVal Value)
            _frmUsers = Value
        End Set
        Get

        End Get
    End Property

    ''' <summary>
    ''' The Administrators guards stay off until the host sets this back to False.
    ''' </summary>
    Public Property IsGroupProfileLoading()
        Get
            Return _boolLoadingGroupProfile
        End Get
        Set(ByVal value)
            _boolLoadingGroupProfile = value
        End Set
    End Property

#End Region

#Region "Functions"

    ''' <summary>
    ''' Each CheckedChanged handler only forwards the change to the host; none of them looks at
    ''' which box changed or at its new state.
    ''' </summary>
    Private Sub chkBan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBan.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkRconCommands_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRconCommands.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkManageBanList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkManageBanList.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkEditVOIPSettings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEditVOIP.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkChangeSetNextMap_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkChangeSetNextMap.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkEditMapList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEditMapList.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkShutDownBF2Server_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShutDownBF2Server.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkRestartBF2Server_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRestartBF2Server.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkEditAutoAdminSettings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEditAutoAdminSettings.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkEditAutoMessages_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEditAutoMessages.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkManageProfiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkManageProfiles.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkSessionControl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkDaemonConfiguration_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDaemonConfiguration.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkKick_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKick.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    Private Sub chkLoadProfiles_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLoadProfiles.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    ''' <summary>
    ''' Each ValidateCheckState handler follows this pattern: when Administrators is selected it
    ''' overrides the requested state with Checked, so clicking to uncheck leaves the box checked,
    ''' then shows the explanation; for any other group the requested state passes through
    ''' unchanged.
    ''' </summary>
    Private Sub chkKick_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkKick.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkBan_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkBan.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkChangeSetNextMap_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkChangeSetNextMap.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkDaemonConfiguration_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkDaemonConfiguration.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkEditAutoAdminSettings_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkEditAutoAdminSettings.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkEditAutoMessages_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkEditAutoMessages.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name this handler guards chkEditVOIP; chkEditBF2Settings has its own guard
    ''' further down.
    ''' </summary>
    Private Sub chkEditBF2Settings_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkEditVOIP.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkEditMapList_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkEditMapList.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    ''' <summary>
    ''' Besides the shared guard, for other groups this enables the BF2 settings, VOIP and map list
    ''' boxes only while Manage Profiles is unchecked, reading Checked as it stands when the handler
    ''' runs.
    ''' </summary>
    Private Sub chkManageProfiles_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkManageProfiles.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        Else
            chkEditBF2Settings.Enabled = Not chkManageProfiles.Checked
            chkEditVOIP.Enabled = Not chkManageProfiles.Checked
            chkEditMapList.Enabled = Not chkManageProfiles.Checked

        End If


    End Sub

    Private Sub chkManageBanList_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkManageBanList.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkRestartBF2Server_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkRestartBF2Server.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkSessionControl_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs)
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkShutDownBF2Server_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkShutDownBF2Server.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkLoadProfiles_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkLoadProfiles.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    ''' <summary>
    ''' Returns False in three cases: while a profile is loading (Exit Function leaves the default
    ''' False), when the combo cannot be reached or read (the Catch), and when its value is anything
    ''' other than "Administrators". Example: a combo value of "Moderators" gives False,
    ''' "Administrators" gives True.
    ''' </summary>
    Private Function IsGroupAdministrators() As Boolean

        If _boolLoadingGroupProfile Then Exit Function

        Try
            Dim combo As ComboBoxTool

            ' The lookup is by toolbar key and tool key and the result is converted to
            ' ComboBoxTool, so a missing key or a different tool type throws and ends in the
            ' Catch.
            combo = _frmUsers.UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles")

            ' Value is an Object, so the comparison with the string happens at runtime; an empty
            ' selection does not match.
            If combo.Value = "Administrators" Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Shared by every check box guard; the caption comes from cls_Globals.AppName.
    ''' </summary>
    Private Sub showAdministratorMessageBox()
        Dim strMsg As String = String.Concat("The group ""Administrators"" always has ALL Permissions by definition.", vbNewLine, vbNewLine, "Please create a new group and set the new groups permissions.")
        MessageBox.Show(strMsg, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Restricts the ban time box to numeric input once the control has loaded.
    ''' </summary>
    Private Sub ctlUserProfiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtMaxBanTime.NumericInputOnly = True
    End Sub

    ''' <summary>
    ''' For Administrators, any text other than exactly "0" is replaced with "0" and validation is
    ''' cancelled, which keeps focus in the box, and the method exits before raising
    ''' EnableSaveButton. Example: typing 30 for Administrators shows the message and resets to 0;
    ''' typing 30 for another group passes and raises EnableSaveButton(False).
    ''' </summary>
    Private Sub txtMaxBanTime_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMaxBanTime.Validating
        If IsGroupAdministrators() Then
            ' The test is on text, not number, so "00" or a blank box also counts as not 0 and is
            ' reset.
            If Not txtMaxBanTime.Text = "0" Then
                Dim strMsg As String = String.Concat("The group ""Administrators"" always has a Permanent Max Ban Time.", vbNewLine, vbNewLine, "Permanent Max Ban time = 0")
                MessageBox.Show(strMsg, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtMaxBanTime.Text = "0"
                e.Cancel = True
                Exit Sub
            End If
        End If
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

    ''' <summary>
    ''' Guards chkEditBF2Settings itself, alongside the misnamed handler above that is wired to
    ''' chkEditVOIP.
    ''' </summary>
    Private Sub chkEditBF2Settings_ValidateCheckState1(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkEditBF2Settings.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    Private Sub chkRconCommands_ValidateCheckState(ByVal sender As Object, ByVal e As Infragistics.Win.ValidateCheckStateEventArgs) Handles chkRconCommands.ValidateCheckState
        If IsGroupAdministrators() Then
            e.NewCheckState = CheckState.Checked
            showAdministratorMessageBox()
        End If
    End Sub

    ''' <summary>
    ''' Fires on every text change, including single keystrokes, so the host hears about edits
    ''' before Validating runs.
    ''' </summary>
    Private Sub txtMaxBanTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxBanTime.TextChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub

#End Region

    ''' <summary>
    ''' Sits outside the Functions region but behaves like the other CheckedChanged forwarders.
    ''' </summary>
    Private Sub chkEditBF2Settings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEditBF2Settings.CheckedChanged
        RaiseEvent EnableSaveButton(IsGroupAdministrators)
    End Sub


End Class
