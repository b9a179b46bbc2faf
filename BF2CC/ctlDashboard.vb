''' <summary>
''' Dashboard control for choosing, adding and deleting server profiles, editing a profile's
''' connection settings, and starting or stopping the server. Choosing a profile in cboProfiles
''' loads it through clsProfiles.GetProfile and BindServerInfo, then clears the changed state. Each
''' edit handler calls SetButtonState(True), which sets cfg.ProfileHasChanged and, for users with
''' the ManageProfiles role, enables Save and Cancel both here and on the main toolbar. Save sends
''' the profile to the daemon, Cancel and Refresh reload it, and Apply pushes it to the running
''' server. Adding and deleting a profile update the shared clsProfiles.dsAvailProfiles table and
''' the daemon together.
''' </summary>
Public Class ctlDashboard
    ''' <summary>
    ''' Read only by SetButtonState. While it is True, that method returns at once and leaves both
    ''' the buttons and cfg.ProfileHasChanged untouched.
    ''' </summary>
    Dim _InitializingComponent As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Makes the three port boxes numeric-only each time the profile combo lays out its grid. Any
    ''' failure is logged instead of raised.
    ''' </summary>
    Private Sub cboProfiles_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cboProfiles.InitializeLayout
        Try
            txtBF2JoinPort.NumericInputOnly = True
            txtGamespyPort.NumericInputOnly = True
            txtRconPort.NumericInputOnly = True
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.cboProfiles_InitializeLayout - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Start and Stop pass straight to StartBF2Server and StopBF2Server, with no role or state
    ''' checks here.
    ''' </summary>
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        StartBF2Server()
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        StopBF2Server()
    End Sub

    ''' <summary>
    ''' Prompts in a loop. An empty or cancelled entry ends the loop, and a duplicate name prompts
    ''' again. A new name is added locally, saved to the daemon and then selected.
    ''' </summary>
    Private Sub btnProfileGameSettingsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProfileGameSettingsAdd.Click
        Dim Done As Boolean
        Dim ProfileName As String
        Dim NewRow As dsdProfileDropDowns.ProfileDropDownRow


        Try
            Done = False
            Do Until Done
                ProfileName = InputBox("Enter the name for the new Profile:", "Add a new Profile")
                ' Single quotes are doubled, spaces become underscores and the listed punctuation
                ' is removed. For example, "My Server's (1)" becomes "My_Server''s_1".
                ProfileName = ProfileName.Replace("'", "''")
                ProfileName = ProfileName.Replace(" ", "_")
                ProfileName = ProfileName.Replace("\", "")
                ProfileName = ProfileName.Replace("/", "")
                ProfileName = ProfileName.Replace("!", "")
                ProfileName = ProfileName.Replace("?", "")
                ProfileName = ProfileName.Replace("}", "")
                ProfileName = ProfileName.Replace("{", "")
                ProfileName = ProfileName.Replace("[", "")
                ProfileName = ProfileName.Replace("]", "")
                ProfileName = ProfileName.Replace("@", "")
                ProfileName = ProfileName.Replace("#", "")
                ProfileName = ProfileName.Replace("$", "")
                ProfileName = ProfileName.Replace("%", "")
                ProfileName = ProfileName.Replace("^", "")
                ProfileName = ProfileName.Replace("&", "")
                ProfileName = ProfileName.Replace("*", "")
                ProfileName = ProfileName.Replace("(", "")
                ProfileName = ProfileName.Replace(")", "")

                ' The name is checked after cleanup, so an entry made only of stripped characters
                ' counts as empty. A cancelled InputBox returns an empty string and also ends
                ' here.
                If ProfileName.Length > 0 Then
                    ' The lookup uses the cleaned name, so "a b" and "a_b" are treated as the same
                    ' profile.
                    NewRow = clsProfiles.dsAvailProfiles.ProfileDropDown.FindByProfileName(ProfileName)

                    If NewRow Is Nothing Then

                        NewRow = clsProfiles.dsAvailProfiles.ProfileDropDown.NewProfileDropDownRow
                        ' Index is one past the current row count. For example, with 3 profiles
                        ' the new row gets Index 4.
                        NewRow.Index = clsProfiles.dsAvailProfiles.ProfileDropDown.Rows.Count + 1
                        NewRow.ProfileName = ProfileName

                        ' The row is added to the local table before the daemon save. If
                        ' SaveProfile throws, the row is removed from the table again and the
                        ' combo is not moved to it.
                        clsProfiles.dsAvailProfiles.ProfileDropDown.Rows.Add(NewRow)

                        ' SaveProfile gets the cleaned name and clsProfiles.MasterProfile. The
                        ' combo is switched to the new name only after that call returns, and the
                        ' switch raises cboProfiles_ValueChanged, which loads the profile.
                        Try
                            ' Update the database with the new Profile Name to prevent errors when updating profile settings.
                            Comm.Profile.SaveProfile(Comm.Token, ProfileName, clsProfiles.MasterProfile, True)

                            cboProfiles.Value = ProfileName
                            Done = True
                        Catch ex As Exception
                            ' Removing the row again keeps the drop-down list in line with the
                            ' daemon after a failed save. The loop then ends instead of prompting
                            ' again.
                            clsProfiles.dsAvailProfiles.ProfileDropDown.Rows.Remove(NewRow)
                            Log("ERROR in 2142CC.ctlDashboard.btnProfileGameSettingsAdd_Click - " & ex.Message, LogType.App_Errors)
                            MessageBox.Show("The Profile could not be saved." & vbCrLf & ex.Message, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Done = True
                        End Try
                    Else
                        ' Done stays False here, so the prompt reappears for another name.
                        MessageBox.Show("A Profile exists with that name already.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    Done = True
                End If
            Loop
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.btnProfileGameSettingsAdd_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to delete the only remaining profile. Otherwise it asks for confirmation, and No or
    ''' Cancel do nothing. After Yes it deletes the profile on the daemon, removes it from the local
    ''' table and selects a neighbouring row.
    ''' </summary>
    Private Sub btnProfileGameSettingsDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProfileGameSettingsDelete.Click
        Dim DDRow As dsdProfileDropDowns.ProfileDropDownRow
        Dim result As DialogResult
        Dim strProfile As String
        ' Grid position of the deleted profile, used afterwards to pick the row to select.
        Dim OrgProfile As Short

        Try
            If clsProfiles.dsAvailProfiles.ProfileDropDown.Rows.Count = 1 Then
                MessageBox.Show("You must always have at least 1 profile." & vbCrLf & "To delete this profile, create a new one first.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                strProfile = cboProfiles.Value
                result = MessageBox.Show("Are you sure you want to delete the profile """ & strProfile & """?", AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    ' Get the current selected row:
                    Dim SelRow As Infragistics.Win.UltraWinGrid.UltraGridRow = cboProfiles.SelectedRow
                    ' Get the Row Index of the current selected row
                    OrgProfile = SelRow.Index
                    DDRow = clsProfiles.dsAvailProfiles.ProfileDropDown.FindByProfileName(cboProfiles.Value)
                    ' The daemon delete runs before the local row is touched. If it throws, the
                    ' catch leaves the table and the selection as they were.
                    Comm.Profile.DeleteProfile(Comm.Token, strProfile)
                    ' Suspend drawing to improve speed.
                    cboProfiles.BeginUpdate()
                    ' Delete only marks the row. AcceptChanges then removes it from the table so
                    ' the drop-down stops listing it.
                    DDRow.Delete()
                    ' Accept any changes to allow the DropDown to update.
                    clsProfiles.dsAvailProfiles.AcceptChanges()
                    ' Select the previous row
                    If OrgProfile > 0 Then
                        ' Steps back one row, so deleting row 2 selects row 1. Deleting row 0
                        ' keeps index 0, which after the removal is the profile that followed it.
                        OrgProfile -= 1
                    End If
                    cboProfiles.SelectedRow = cboProfiles.Rows(OrgProfile)
                    ' If we disabled drawing for this control... turn it back on again.
                    cboProfiles.EndUpdate()
                End If
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmLogin.btnDelServer_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' The wait cursor is restored in Finally even when loading fails. SetButtonState(False) runs
    ''' after binding so a freshly loaded profile starts out marked unchanged.
    ''' </summary>
    Private Sub cboProfiles_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProfiles.ValueChanged
        Try
            Forms.Form1.Cursor = Cursors.WaitCursor
            clsProfiles.GetProfile(cboProfiles.Value)
            clsProfiles.BindServerInfo()
            ' Disable Save and Cancel Changes buttons and menus
            SetButtonState(False)
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.cboProfiles_ValueChanged - " & ex.Message, LogType.App_Errors)
        Finally
            Forms.Form1.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Save and Apply are both disabled while the daemon save runs, so neither can be clicked again
    ''' before it finishes.
    ''' </summary>
    Private Sub btnSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveChanges.Click
        Try
            btnApply.Enabled = False
            btnSaveChanges.Enabled = False
            clsProfiles.SaveProfileToDaemon()
            ' SaveProfileToDaemon logs its own errors, and only a successful save clears the changed
            ' flag and the map list's edit marker, so after a failed one Save stays on.
            If Not clsProfiles._SaveSucceeded Then SetButtonState(True)
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.btnSaveChanges_Click - " & ex.Message, LogType.App_Errors)
        Finally
            ' Apply is enabled again whether or not the save succeeded. After a successful save,
            ' Save stays disabled until the next edit.
            btnApply.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Central switch for the changed state. It first sets cfg.ProfileHasChanged to True, then sets
    ''' Save and Cancel on this control and the toolbar. Users without ManageProfiles always get
    ''' them disabled. With False, the default, the flag is cleared again at the end, so it stays
    ''' True only when IsEnabled is True.
    ''' </summary>
    Public Sub SetButtonState(Optional ByVal IsEnabled As Boolean = False)
        If _InitializingComponent = True Then
            Return
        End If
        cfg.ProfileHasChanged = True
        If HasRole(Roles.ManageProfiles) Then
            btnSaveChanges.Enabled = IsEnabled
            btnCancelChanges.Enabled = IsEnabled
            ' The main toolbar may not exist yet, so its tools are touched only when it is
            ' present. The tools are looked up by their caption keys.
            If Forms.Form1.toolbar_Main IsNot Nothing Then
                Forms.Form1.toolbar_Main.Tools("Save Changes to Profile").SharedProps.Enabled = IsEnabled
                Forms.Form1.toolbar_Main.Tools("Cancel Changes to Profile").SharedProps.Enabled = IsEnabled
            End If
        Else
            btnSaveChanges.Enabled = False
            btnCancelChanges.Enabled = False
            If Forms.Form1.toolbar_Main IsNot Nothing Then
                Forms.Form1.toolbar_Main.Tools("Save Changes to Profile").SharedProps.Enabled = False
                Forms.Form1.toolbar_Main.Tools("Cancel Changes to Profile").SharedProps.Enabled = False
            End If
        End If
        If IsEnabled = False Then
            cfg.ProfileHasChanged = False
        End If

    End Sub

    ''' <summary>
    ''' This and each edit handler below only mark the profile as changed and turn on Save and
    ''' Cancel.
    ''' </summary>
    Private Sub optInternetorLan_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optInternetorLan.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub IPAddress_IPChanged() Handles IPAddress.IPChanged
        SetButtonState(True)
    End Sub

    Private Sub txtBF2JoinPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBF2JoinPort.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtGamespyPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGamespyPort.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub chkPunkBuster_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPunkBuster.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub txtRconPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRconPort.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtRconPass_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRconPass.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub chkAllowNAT_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllowNAT.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkPunkBuster_CheckedChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPunkBuster.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub txtGamespyPort_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            ' The Text is compared with numbers through Visual Basic's implicit conversion, and Or
            ' evaluates both sides. For example, "70000" fails the upper bound, shows the message
            ' and keeps focus in the box. Non-numeric or empty text throws, and the catch logs it
            ' without cancelling.
            If txtGamespyPort.Text < 1 Or txtGamespyPort.Text > 65535 Then
                MessageBox.Show("The Gamespy Port must be set to a value" & vbCrLf & "in between 1 and 65535. (Default = 29900)", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.txtGamespyPort_Validating - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub txtBF2JoinPort_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            If txtBF2JoinPort.Text < 1 Or txtBF2JoinPort.Text > 65535 Then
                MessageBox.Show("The BF2 Client Join Port must be set to a value" & vbCrLf & "in between 1 and 65535. (Default = 16567)", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.txtBF2JoinPort_Validating - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub txtRconPort_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            If txtBF2JoinPort.Text < 1 Or txtBF2JoinPort.Text > 65535 Then
                MessageBox.Show("The R-Con Port must be set to a value" & vbCrLf & "in between 1 and 65535. (Default = 16567)", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.txtRconPort_Validating - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Discards edits by reloading the selected profile and clearing the changed state. If the map
    ''' list form is open, its grid edit mode is set and its refresh handler is called so that list
    ''' is reloaded as well.
    ''' </summary>
    Private Sub btnCancelChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelChanges.Click
        Try
            btnCancelChanges.Enabled = False
            clsProfiles.GetProfile(cboProfiles.Value)
            clsProfiles.BindServerInfo()
            SetButtonState(False)
            If Forms.frmMapList IsNot Nothing Then
                ctlMapList.grdMapsInEditMode(True)
                Forms.frmMapList.ctlMapList.btnMapsRefresh_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.btnCancelChanges_Click - " & ex.Message, LogType.App_Errors)
        Finally
            ' Cancel ends disabled even when the reload failed.
            btnCancelChanges.Enabled = False
        End Try

    End Sub

    ''' <summary>
    ''' Calls clsProfiles.ApplyProfileToServer only. Nothing is saved to the daemon first at this
    ''' point.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        clsProfiles.ApplyProfileToServer()
    End Sub

    Private Sub btnRefreshProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshProfile.Click
        RefreshProfile()
    End Sub

    Private Sub IpAddressRcon_IPChanged() Handles IpAddressRcon.IPChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Shared, so other code can call it without an instance. It works on the instance held in
    ''' _ctlDashboard, which must already be set, and reloads that control's selected profile the
    ''' same way a combo change does.
    ''' </summary>
    Public Shared Sub RefreshProfile()
        Try
            Forms.Form1.Cursor = Cursors.WaitCursor
            clsProfiles.GetProfile(_ctlDashboard.cboProfiles.Value)
            clsProfiles.BindServerInfo()
            _ctlDashboard.SetButtonState(False)
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.RefreshProfile - " & ex.Message, LogType.App_Errors)
        Finally
            Forms.Form1.Cursor = Cursors.Default
        End Try
    End Sub
End Class
