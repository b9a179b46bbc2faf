Imports LorlaLio.BF2.Server.Util
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

''' <summary>
''' Form for editing the user accounts and user groups held in the dsUsers dataset. The data is
''' fetched with Comm.User.GetUsers and sent back whole with Comm.User.SaveUsers. Its Shared methods
''' reach the live instance through Forms.frmUsers rather than Me, so they need that global
''' reference to be set.
''' </summary>
Public Class frmUsers
    ''' <summary>
    ''' True only while LoadRolesForGroup is filling the profile checkboxes.
    ''' SetSaveAndCancelButtonState and ctlUserProfiles_EnableSaveButton return early while it is
    ''' set, so change events raised by the load itself do not mark the group as edited.
    ''' </summary>
    Private _boolLoadingGroupSettings As Boolean
    ''' <summary>
    ''' Marks unsaved role edits for the group shown in ctlUserProfiles. Only
    ''' SetSaveAndCancelButtonState(True) sets it. SaveRolesForGroup, LoadRolesForGroup and
    ''' LoadUsersForm clear it. ApplyChanges and the group combo close-up handler read it to decide
    ''' whether roles must be written before moving on.
    ''' </summary>
    Private _boolGroupHasBeenChanged As Boolean
    ''' <summary>
    ''' Name of the group whose roles are currently in the checkboxes. It is set by
    ''' LoadRolesForGroup and SaveRolesForGroup, and compared with the combo text after a close-up
    ''' to tell when the user picked a different group.
    ''' </summary>
    Private _strLoadedGroup As String

    ''' <summary>
    ''' Pairs a username with the Hash cell value captured when that user's row was deleted.
    ''' ApplyChanges can then find the matching UserProperties row by both values.
    ''' </summary>
    Private Structure _HashesToDelete
        Dim Name As String
        Dim Hash As String
    End Structure

    ''' <summary>
    ''' Queue of _HashesToDelete entries filled by btnDeleteUser_Click and consumed by ApplyChanges.
    ''' LoadUsersForm and CancelChanges clear it.
    ''' </summary>
    Private _alHashesToDelete As New ArrayList

    ''' <summary>
    ''' One value list object shared by the "User Profiles" toolbar combo and the grid's GroupName
    ''' column. Adding or removing an item here changes the choices in both places.
    ''' </summary>
    Private _ValueListGroups As New Infragistics.Win.ValueList

    ''' <summary>
    ''' Redraws the grid from the dataset already in memory without contacting the daemon: it resets
    ''' the password button captions, rebuilds the group lists and copies hashes back into the grid.
    ''' </summary>
    Public Shared Sub RefreshUsersGrid()
        Try
            ReplaceHashesWithAsterisks()

            ' Called with no argument, LoadGroups selects the first group and reloads its roles.
            ' Any unsaved checkbox edits are overwritten.
            LoadGroups()
            LoadHashes()
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.RefreshUsersGrid - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Sub frmUsers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadUsersForm()
    End Sub
    ''' <summary>
    ''' Fetches accounts from the daemon only when LoadUserAccountsFromDaemon is True. In that case
    ''' the dataset and pending hash deletions are cleared before the fresh copy is merged, so no
    ''' local edits survive. The Finally block runs even when no fetch happened: it ends the grid
    ''' update, restores the cursor, clears the group-changed flag and disables Apply and Cancel.
    ''' </summary>
    Public Shared Sub LoadUsersForm(Optional ByVal formAlreadyExists As Boolean = False)
        ' Set True on every load here; btnApplyChanges_Click sets it False before saving.
        cfg.AllowUsersRefresh = True

        ' One-time wiring of the profile control's parent form and the grid's add-button captions.
        ' Callers re-running the load on an existing form pass True to skip it.
        If formAlreadyExists = False Then
            Forms.frmUsers.ctlUserProfiles.MyParentForm = Forms.frmUsers
            Forms.frmUsers.grdUsers.DisplayLayout.Bands(0).AddButtonCaption = "Add User"
            Forms.frmUsers.grdUsers.DisplayLayout.Bands(0).AddButtonToolTipText = "Click Here to ADD a new user"
        End If

        Try
            If Forms.frmUsers.LoadUserAccountsFromDaemon Then
                Forms.frmUsers.Cursor = Cursors.WaitCursor
                ' Grid painting is suspended while the dataset is cleared and refilled. EndUpdate
                ' in the Finally block pairs with it even if the merge throws.
                Forms.frmUsers.grdUsers.BeginUpdate()
                Forms.frmUsers.dsUsers.Clear()
                Forms.frmUsers._alHashesToDelete.Clear()
                ' Merge with preserveChanges False so the incoming rows overwrite the just-cleared
                ' tables as they are.
                Forms.frmUsers.dsUsers.Merge(Comm.User.GetUsers(Comm.Token), False)

                ' The order matters: captions first, then LoadGroups binds the GroupName
                ' drop-down, then LoadHashes fills the Hash cells from UserProperties, then
                ' sessions are fetched.
                ReplaceHashesWithAsterisks()

                LoadGroups()
                LoadHashes()
                GetSessions()

            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.frmUsers_Load - " & ex.Message, LogType.App_Errors)
        Finally
            Forms.frmUsers.grdUsers.EndUpdate()
            Forms.frmUsers.Cursor = Cursors.Default
            Forms.frmUsers._boolGroupHasBeenChanged = False
            Forms.frmUsers.SetButtonState(False)
        End Try
    End Sub
    ''' <summary>
    ''' Drops the global reference that every Shared method in this class uses to reach the form.
    ''' Those methods fall into their Catch blocks if called after the form has closed.
    ''' </summary>
    Private Sub frmUsers_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Forms.frmUsers = Nothing
    End Sub

    ''' <summary>
    ''' Enables or disables the account Apply and Cancel buttons together. frmUsers_Closing treats
    ''' an enabled Apply button as "there are unapplied changes".
    ''' </summary>
    Private Sub SetButtonState(ByVal isEnabled As Boolean)
        btnCancelChanges.Enabled = isEnabled
        btnApplyChanges.Enabled = isEnabled
    End Sub
    ''' <summary>
    ''' If the accounts were loaded from the daemon, edits are rolled back in memory. Otherwise the
    ''' flag is set and the whole form is reloaded from the daemon.
    ''' </summary>
    Private Sub btnCancelChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelChanges.Click
        If LoadUserAccountsFromDaemon Then
            CancelChanges()
        Else
            LoadUserAccountsFromDaemon = True
            LoadUsersForm()
        End If
    End Sub
    Private Sub btnApplyChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyChanges.Click
        ' Set False before the save; only LoadUsersForm sets it back to True.
        cfg.AllowUsersRefresh = False
        ApplyChanges()
        ' Set to True whatever ApplyChanges did, so a later Cancel takes the in-memory rollback
        ' path.
        LoadUserAccountsFromDaemon = True
    End Sub
    ''' <summary>
    ''' Runs, in order: the self-disable guard, pending group-role save, account validation, the
    ''' administrator check, password hashing, hash property sync, removal of queued hash rows,
    ''' AcceptChanges and SaveUsers. Every early exit leaves Apply enabled, which frmUsers_Closing
    ''' relies on to keep the form open.
    ''' </summary>
    Private Sub ApplyChanges()
        Try
            For Each row As UltraGridRow In Forms.frmUsers.grdUsers.Rows
                ' OriginalValue is compared so the logged-in account (SvrParams.User) is still
                ' recognised if its username cell was edited. Only a change from enabled to
                ' disabled on that row is blocked.
                If row.Cells("Username").OriginalValue = SvrParams.User AndAlso row.Cells("IsEnabled").OriginalValue = True AndAlso row.Cells("IsEnabled").Value = False Then
                    MessageBox.Show("You can't Disable your own User Account.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            ' An exception in the guard loop is only logged, and the save continues below.
            Log("ERROR in 2142CC.frmUsers.ApplyChanges - 1 - " & ex.Message, LogType.App_Errors)
        End Try
        Dim Msg As String

        Try
            Dim GroupName As Infragistics.Win.UltraWinToolbars.ComboBoxTool

            ' Role edits for the group shown in the combo are written into GroupProperties before
            ' the dataset is sent. Without this they would be lost when the dataset is reloaded.
            If _boolGroupHasBeenChanged = True Then
                GroupName = CType(UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
                SaveRolesForGroup(GroupName.Value)
            End If

            ' Each check shows its own message and returns False to abort before anything is sent.
            ' If either throws, its Catch lets the function return the default False, which also
            ' aborts.
            If ValidateUsers() = False Then Exit Sub
            If DoestLeastOneAdministratorExists() = False Then Exit Sub

            ' Must run before SaveHashes and AcceptChanges so plaintext passwords typed into new
            ' or edited rows are replaced by MD5 digests before the dataset leaves the client.
            UpdatePasswords()

            SaveHashes()

            'Delete any deleted rows
            If _alHashesToDelete.Count > 0 Then
                ' For each queued deletion, only the first UserProperties row whose Username and
                ' PropValue both match is removed. Queued entries with no match are skipped.
                For i As Int16 = 0 To _alHashesToDelete.Count - 1
                    Dim hashToDelete As _HashesToDelete = _alHashesToDelete(i)
                    ' Quotes are doubled for the DataTable.Select filter syntax. For example, the
                    ' name O'Neil becomes 'O''Neil' inside the expression.
                    Dim drArray() As DataRow = dsUsers.UserProperties.Select("Username = '" & hashToDelete.Name.Replace("'", "''") & "' AND PropValue = '" & hashToDelete.Hash.Replace("'", "''") & "'")
                    If drArray.Length <> 0 Then
                        ' RemoveUserPropertiesRow takes the row out of the table entirely, instead
                        ' of leaving it in the Deleted state.
                        dsUsers.UserProperties.RemoveUserPropertiesRow(drArray(0))
                    End If
                Next
            End If

            'Always pass these parameters to the User.SaveUsers method no matter what!
            dsUsers.AcceptChanges()
            ' Because AcceptChanges has just run, every row reaches SaveUsers in the Unchanged
            ' state. The whole dataset is sent, not a diff.
            Comm.User.SaveUsers(Comm.Token, dsUsers)
            Msg = "User Accounts have been Successfully Updated"
            SetStatusText(Msg, True, 3000)
            Log(Msg, LogType.Admin_Messages)
            ' The only place in ApplyChanges that disables Apply, and it is reached only after
            ' SaveUsers returns without throwing.
            SetButtonState(False)
            MessageBox.Show(Msg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.ApplyChanges - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' RejectChanges restores the dataset to its last AcceptChanges point. Edits already committed
    ''' by SaveGroupPropertiesRow, AddNewUserProfile, DeleteCurrentUserProfile or UpdatePasswords
    ''' are therefore not undone here.
    ''' </summary>
    Public Sub CancelChanges()
        Try
            dsUsers.RejectChanges()
            _alHashesToDelete.Clear()

            ' After the rollback, the grid's Hash cells, the current group's checkboxes and the
            ' password button captions are refreshed from the restored data.
            LoadHashes()
            SetButtonState(False)

            Dim GroupName As Infragistics.Win.UltraWinToolbars.ComboBoxTool
            GroupName = CType(UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)

            LoadRolesForGroup(GroupName.Value)

            ReplaceHashesWithAsterisks()

            SetSaveAndCancelButtonState(False)
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.CancelChanges - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' New users need a non-blank trimmed username and password. They default to enabled and to the
    ''' "Administrators" group. The password is kept as plain text in the row until UpdatePasswords
    ''' hashes it at apply time.
    ''' </summary>
    Private Sub btnAddUser_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddUser.Click
        Dim Msg As String
        If txtUser.Text.Trim.Length = 0 Then
            Msg = "Please input a Username!"
            MessageBox.Show(Msg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtUser.Text = ""
            txtUser.Focus()
            Exit Sub
        End If
        If txtPass.Text.Trim.Length = 0 Then
            Msg = "Please input a Password!"
            MessageBox.Show(Msg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtPass.Text = ""
            txtPass.Focus()
            Exit Sub
        End If
        Try
            Dim drNewUser As LorlaLio.BF2.Server.Data.dsdUsers.UsersRow
            ' Exact-match lookup on the trimmed name. GetUpperBound(0) of an empty result is -1,
            ' meaning the name is free.
            Dim drArray() As DataRow = dsUsers.Users.Select(String.Format("Username = '{0}'", txtUser.Text.Trim.Replace("'", "''")))
            If drArray.GetUpperBound(0) = -1 Then
                drNewUser = dsUsers.Users.NewUsersRow
                drNewUser.Username = txtUser.Text.Trim
                drNewUser.Password = txtPass.Text.Trim
                drNewUser.IsEnabled = True
                drNewUser.GroupName = "Administrators"
                dsUsers.Users.AddUsersRow(drNewUser)

                txtUser.Text = ""
                txtPass.Text = ""

                ' Gives the new grid row its "Change Password" button caption like the others.
                ReplaceHashesWithAsterisks()

                SetButtonState(True)
            Else
                Msg = "That Username exists already. Choose a different Username."
                txtUser.Text = ""
                MessageBox.Show(Msg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.btnAddProfile_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' The DisplayPassword column is the change-password button. Its click opens frmChangePassword
    ''' modally, bound to the clicked grid row.
    ''' </summary>
    Private Sub grdUsers_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdUsers.ClickCellButton
        If e.Cell.Column.Key = "DisplayPassword" Then
            Dim frm As New frmChangePassword
            frm.AdminRow = e.Cell.Row
            frm.ShowDialog(Me)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Fires when the group combo's drop-down closes. If edits are pending and a different group
    ''' was chosen, the user is asked whether to save the previously shown group (_strLoadedGroup).
    ''' The newly selected group's roles are then loaded whatever the answer, so choosing No
    ''' discards the edits.
    ''' </summary>
    Private Sub UltraToolbarsManager_AfterToolCloseup(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolDropdownEventArgs) Handles UltraToolbarsManager.AfterToolCloseup
        Dim cboGroups As Infragistics.Win.UltraWinToolbars.ComboBoxTool
        Dim Key As String = CType(e, Infragistics.Win.UltraWinToolbars.ToolEventArgs).Tool.Key

        Select Case Key
            Case "User Profiles"
                cboGroups = CType(UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
                If _boolGroupHasBeenChanged = True AndAlso _strLoadedGroup IsNot Nothing AndAlso cboGroups.Text <> _strLoadedGroup Then
                    If MessageBox.Show("The group """ & _strLoadedGroup & """ has been modified." & vbNewLine & "Do you want to save the changes?", AppName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        SaveRolesForGroup(_strLoadedGroup)
                    End If
                End If
                LoadRolesForGroup(cboGroups.Text)
        End Select
    End Sub
    ''' <summary>
    ''' Dispatches toolbar clicks by tool key. "KickAdmin" matches but does nothing.
    ''' </summary>
    Private Sub UltraToolbarsManager_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager.ToolClick
        Dim Key As String = CType(e, Infragistics.Win.UltraWinToolbars.ToolEventArgs).Tool.Key

        Select Case Key
            Case "Add New User Profile"
                AddNewUserProfile()
            Case "Delete Current User Profile"
                DeleteCurrentUserProfile()
            Case "Save Changes to User Profile"
                SaveChangestoUserProfile()
            Case "Cancel Changes to User Profile"
                CancelChangestoUserProfile()
            Case "KickAdmin"

        End Select
    End Sub
    ''' <summary>
    ''' Toggles the group Save and Cancel buttons on Toolbars(0). Passing True also raises
    ''' _boolGroupHasBeenChanged, but passing False does not clear it; callers clear it themselves.
    ''' Nothing happens while a group is being loaded.
    ''' </summary>
    Private Sub SetSaveAndCancelButtonState(ByVal IsEnabled As Boolean)
        Try
            If _boolLoadingGroupSettings = True Then Exit Sub

            Dim btn As Infragistics.Win.UltraWinToolbars.ButtonTool

            btn = CType(UltraToolbarsManager.Toolbars(0).Tools("Save Changes to User Profile"), Infragistics.Win.UltraWinToolbars.ButtonTool)
            btn.SharedProps.Enabled = IsEnabled
            btn = CType(UltraToolbarsManager.Toolbars(0).Tools("Cancel Changes to User Profile"), Infragistics.Win.UltraWinToolbars.ButtonTool)
            btn.SharedProps.Enabled = IsEnabled

            If IsEnabled = True Then _boolGroupHasBeenChanged = True

        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.SetGroupSaveCancel - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Raised by the profile control when a role setting changes. Load-time events are ignored, and
    ''' so are events for the Administrators group, so that group's roles never become dirty this
    ''' way. Otherwise both the group buttons and the account Apply/Cancel buttons are enabled.
    ''' </summary>
    Private Sub ctlUserProfiles_EnableSaveButton(ByVal IsGroupAdministrators As Boolean) Handles ctlUserProfiles.EnableSaveButton
        If _boolLoadingGroupSettings = True Then Exit Sub

        If IsGroupAdministrators = True Then Exit Sub

        SetSaveAndCancelButtonState(True)
        SetButtonState(True)
    End Sub
    ''' <summary>
    ''' Rebuilds the shared value list from the Groups table and binds it to the combo and the
    ''' grid's GroupName column. An empty argument selects the first item and loads its roles. A
    ''' named group is only selected, and no roles are loaded here.
    ''' </summary>
    Private Shared Sub LoadGroups(Optional ByVal GroupToSelectAfterLoad As String = "")
        Dim cboGroups As Infragistics.Win.UltraWinToolbars.ComboBoxTool
        Try
            cboGroups = CType(Forms.frmUsers.UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)

            Forms.frmUsers._ValueListGroups.ValueListItems.Clear()
            For Each dr As LorlaLio.BF2.Server.Data.dsdUsers.GroupsRow In Forms.frmUsers.dsUsers.Groups.Rows
                Dim vl As New Infragistics.Win.ValueListItem
                vl.DisplayText = dr.GroupName
                vl.DataValue = dr.GroupName
                Forms.frmUsers._ValueListGroups.ValueListItems.Add(vl)
            Next
            cboGroups.ValueList = Forms.frmUsers._ValueListGroups
            If GroupToSelectAfterLoad = "" Then
                ' With an empty Groups table this assignment throws, and the exception is logged
                ' by the Catch below.
                cboGroups.SelectedIndex = 0
                LoadRolesForGroup(cboGroups.Value)
            Else
                cboGroups.Value = GroupToSelectAfterLoad
            End If

            Forms.frmUsers.grdUsers.DisplayLayout.Bands("Users").Columns("GroupName").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            ' Each call appends _ValueListGroups to the grid's ValueLists collection again. The
            ' column is then bound to the collection's first entry.
            Forms.frmUsers.grdUsers.DisplayLayout.ValueLists.Add(Forms.frmUsers._ValueListGroups)
            Forms.frmUsers.grdUsers.DisplayLayout.Bands("Users").Columns("GroupName").ValueList = Forms.frmUsers.grdUsers.DisplayLayout.ValueLists(0)
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.LoadGroups - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Writes every role checkbox into GroupProperties as "1" or "0" and the maximum ban time as
    ''' raw text. Both r_CreateProfiles and r_EditProfiles come from the single chkManageProfiles
    ''' box. The Finally block clears the changed flag and disables the group buttons even if a
    ''' write fails.
    ''' </summary>
    Private Sub SaveRolesForGroup(ByVal Groupname As String)
        Try
            _strLoadedGroup = Groupname
            With Me.ctlUserProfiles
                ' Convert.ToInt16 maps True to 1 and False to 0, so a checked Kick box is stored
                ' as "1".
                SaveGroupPropertiesRow(Groupname, "r_Kick", Convert.ToString(Convert.ToInt16(.chkKick.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_Ban", Convert.ToString(Convert.ToInt16(.chkBan.Checked)))
                SaveGroupPropertiesRow(Groupname, "p_MaxBanTime", .txtMaxBanTime.Text)
                SaveGroupPropertiesRow(Groupname, "r_ManageBanList", Convert.ToString(Convert.ToInt16(.chkManageBanList.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_EditBF2Settings", Convert.ToString(Convert.ToInt16(.chkEditBF2Settings.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_ShutdownServer", Convert.ToString(Convert.ToInt16(.chkShutDownBF2Server.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_RestartServer", Convert.ToString(Convert.ToInt16(.chkRestartBF2Server.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_ChangeMap", Convert.ToString(Convert.ToInt16(.chkChangeSetNextMap.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_EditMapList", Convert.ToString(Convert.ToInt16(.chkEditMapList.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_EditAutoAdminSettings", Convert.ToString(Convert.ToInt16(.chkEditAutoAdminSettings.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_EditAutoMessages", Convert.ToString(Convert.ToInt16(.chkEditAutoMessages.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_DaemonOptions", Convert.ToString(Convert.ToInt16(.chkDaemonConfiguration.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_EditVOIPSettings", Convert.ToString(Convert.ToInt16(.chkEditVOIP.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_CreateProfiles", Convert.ToString(Convert.ToInt16(.chkManageProfiles.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_EditProfiles", Convert.ToString(Convert.ToInt16(.chkManageProfiles.Checked)))
                SaveGroupPropertiesRow(Groupname, "r_LoadProfiles", Convert.ToString(Convert.ToInt16(.chkLoadProfiles.Checked)))
                ' ToUInt16 gives the same "1"/"0" text as the ToInt16 calls above.
                SaveGroupPropertiesRow(Groupname, "r_CustomCommands", Convert.ToString(Convert.ToUInt16(.chkRconCommands.Checked)))
            End With
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.SaveRolesForGroup - " & ex.Message, LogType.App_Errors)
        Finally
            _boolGroupHasBeenChanged = False
            SetSaveAndCancelButtonState(False)
        End Try
    End Sub
    ''' <summary>
    ''' Upserts one (GroupName, PropName) property: it updates the first match or adds a new row.
    ''' GroupProperties.AcceptChanges then commits at once, so CancelChanges cannot roll the value
    ''' back. PropName is not quote-escaped; every caller passes a fixed name without quotes.
    ''' </summary>
    Private Sub SaveGroupPropertiesRow(ByVal GroupName As String, ByVal PropName As String, ByVal PropValue As String)
        Try
            Dim drNewProp As DataRow
            Dim drArray() As DataRow = dsUsers.GroupProperties.Select(String.Format("GroupName='{0}' AND PropName = '{1}'", GroupName.Replace("'", "''"), PropName))
            If drArray.GetUpperBound(0) = -1 Then
                drNewProp = dsUsers.GroupProperties.NewGroupPropertiesRow()
                drNewProp("GroupName") = GroupName
                drNewProp("PropName") = PropName
                drNewProp("PropValue") = PropValue
                dsUsers.GroupProperties.AddGroupPropertiesRow(drNewProp)
            Else
                drArray(0)("PropValue") = PropValue
            End If
            dsUsers.GroupProperties.AcceptChanges()
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.SaveGroupPropertiesRow - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the profile checkboxes from the group's property rows. The loading flags stop the
    ''' resulting change events from marking the group dirty. Only properties present for the group
    ''' are applied; a missing one leaves its control as it was. "1" checks a box and any other
    ''' value unchecks it.
    ''' </summary>
    Private Shared Sub LoadRolesForGroup(ByVal Groupname As String)
        Try
            Forms.frmUsers._boolLoadingGroupSettings = True
            Forms.frmUsers.ctlUserProfiles.IsGroupProfileLoading = True
            Forms.frmUsers._strLoadedGroup = Groupname

            ' For example, the group Mods gives the filter GroupName='Mods', with any apostrophe
            ' in the name doubled.
            Dim GroupProperties() As LorlaLio.BF2.Server.Data.dsdUsers.GroupPropertiesRow = Forms.frmUsers.dsUsers.GroupProperties.Select(String.Format("GroupName='{0}'", Groupname.Replace("'", "''")))

            With Forms.frmUsers.ctlUserProfiles
                For Each gp As LorlaLio.BF2.Server.Data.dsdUsers.GroupPropertiesRow In GroupProperties
                    Select Case gp.PropName
                        Case "r_Kick"
                            .chkKick.Checked = gp.PropValue = "1"
                        Case "r_Ban"
                            .chkBan.Checked = gp.PropValue = "1"
                        Case "p_MaxBanTime"
                            .txtMaxBanTime.Text = gp.PropValue
                        Case "r_EditBF2Settings"
                            .chkEditBF2Settings.Checked = gp.PropValue = "1"
                        Case "r_ManageBanList"
                            .chkManageBanList.Checked = gp.PropValue = "1"
                        Case "r_ShutdownServer"
                            .chkShutDownBF2Server.Checked = gp.PropValue = "1"
                        Case "r_RestartServer"
                            .chkRestartBF2Server.Checked = gp.PropValue = "1"
                        Case "r_ChangeMap"
                            .chkChangeSetNextMap.Checked = gp.PropValue = "1"
                        Case "r_EditMapList"
                            .chkEditMapList.Checked = gp.PropValue = "1"
                        Case "r_EditAutoAdminSettings"
                            .chkEditAutoAdminSettings.Checked = gp.PropValue = "1"
                        Case "r_EditAutoMessages"
                            .chkEditAutoMessages.Checked = gp.PropValue = "1"
                        Case "r_DaemonOptions"
                            .chkDaemonConfiguration.Checked = gp.PropValue = "1"
                        ' r_CreateProfiles and r_EditProfiles both drive chkManageProfiles, so
                        ' whichever row comes later in the table decides its state.
                        Case "r_CreateProfiles"
                            .chkManageProfiles.Checked = gp.PropValue = "1"
                        Case "r_EditProfiles"
                            .chkManageProfiles.Checked = gp.PropValue = "1"
                        Case "r_LoadProfiles"
                            .chkLoadProfiles.Checked = gp.PropValue = "1"
                        Case "r_EditVOIPSettings"
                            .chkEditVOIP.Checked = gp.PropValue = "1"
                        Case "r_CustomCommands"
                            .chkRconCommands.Checked = gp.PropValue = "1"
                    End Select
                Next
            End With
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.FormatTree - " & ex.Message, LogType.App_Errors)
        Finally
            ' Cleared in Finally so a failed load cannot leave change tracking suppressed.
            Forms.frmUsers._boolLoadingGroupSettings = False
            Forms.frmUsers._boolGroupHasBeenChanged = False
            Forms.frmUsers.ctlUserProfiles.IsGroupProfileLoading = False
        End Try
    End Sub
    ''' <summary>
    ''' If the group Save button is enabled, offers to save the current group first. It then prompts
    ''' for a name until a new one is added or the input is empty. InputBox returns an empty string
    ''' on Cancel, which ends the loop. The new group is saved with whatever role checkboxes are
    ''' showing, so it starts as a copy of them.
    ''' </summary>
    Private Sub AddNewUserProfile()
        Dim btn As Infragistics.Win.UltraWinToolbars.ButtonTool
        Dim cboGroups As Infragistics.Win.UltraWinToolbars.ComboBoxTool
        cboGroups = CType(UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
        ' Reads the tool from the manager's root Tools collection, whose SharedProps are shared
        ' with the toolbar instance SetSaveAndCancelButtonState changes.
        btn = CType(UltraToolbarsManager.Tools("Save Changes to User Profile"), Infragistics.Win.UltraWinToolbars.ButtonTool)

        If btn.SharedProps.Enabled = True Then
            If DoesUserWantToSaveChangesToGroups() = True Then
                SaveRolesForGroup(cboGroups.Value)
            End If
        End If

        Dim boolDone As Boolean
        Try
            Do Until boolDone = True
                Dim strProfileName As String = InputBox("Enter the name for the new User Group:", "Add a new User Group")
                ' Apostrophes and double quotes are stripped, so the Select filter below needs no
                ' escaping. For example, Bob's Admins becomes Bobs Admins.
                strProfileName = strProfileName.Replace("'", "")
                strProfileName = strProfileName.Replace("""", "")
                If strProfileName.Length <> 0 Then
                    Dim drArray() As DataRow = dsUsers.Groups.Select(String.Format("GroupName='{0}'", strProfileName))
                    ' An existing name shows a message and the loop prompts again.
                    If drArray.GetUpperBound(0) = -1 Then
                        Dim drNewGroup As DataRow = dsUsers.Groups.NewGroupsRow()
                        drNewGroup("GroupName") = strProfileName
                        dsUsers.Groups.AddGroupsRow(drNewGroup)
                        ' Committed at once, so CancelChanges does not remove the new group.
                        dsUsers.AcceptChanges()
                        Dim vl As New Infragistics.Win.ValueListItem
                        vl.DisplayText = strProfileName
                        vl.DataValue = strProfileName
                        _ValueListGroups.ValueListItems.Add(vl)
                        cboGroups.Value = strProfileName
                        SaveRolesForGroup(strProfileName)
                        SetButtonState(True)
                        boolDone = True
                    Else
                        MessageBox.Show("A group exists with that name already.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    boolDone = True
                End If
            Loop
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.AddNewUserProfile - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' The Administrators group cannot be deleted. Anything but Yes at the prompt aborts, and a
    ''' failure while prompting is silently ignored. The group row is deleted and committed, then
    ''' removed from the shared value list. The combo moves to the neighbouring group, and that
    ''' group's roles are loaded.
    ''' </summary>
    Private Sub DeleteCurrentUserProfile()
        Dim cboGroups As Infragistics.Win.UltraWinToolbars.ComboBoxTool = _
        CType(UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)

        If cboGroups.Value = "Administrators" Then
            Dim Msg As String = "You can Not Delete the group ""Administrators""!"
            MessageBox.Show(Msg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            Dim ans As DialogResult
            Dim Msg As String = "Are you sure you want to delete the group """ & cboGroups.Value & """?"
            ans = MessageBox.Show(Msg, AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If ans <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Catch
        End Try
        Try
            Dim SelectedIndex As Integer
            Dim drArray() As DataRow
            Dim drFilter As String = String.Format("GroupName = '{0}'", cboGroups.Value.Replace("'", "''"))
            drArray = dsUsers.Groups.Select(drFilter)
            ' Throws if no Groups row has that name; the exception is logged by the Catch.
            drArray(0).Delete()
            dsUsers.AcceptChanges()
            ' Picks the item before the deleted one. Deleting index 3 selects index 2. Deleting
            ' index 0 keeps index 0, which after the removal is the former second item.
            SelectedIndex = cboGroups.SelectedIndex
            If SelectedIndex <> 0 Then SelectedIndex -= 1

            ' Because the value list is shared, the group also disappears from the grid's
            ' GroupName drop-down.
            _ValueListGroups.ValueListItems.Remove(cboGroups.SelectedItem)

            cboGroups.SelectedIndex = SelectedIndex

            LoadRolesForGroup(cboGroups.Value)
            SetButtonState(True)
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.DeleteCurrentUserProfile - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the checkbox state into GroupProperties for the group in the combo. Nothing reaches
    ''' the daemon until ApplyChanges sends the dataset.
    ''' </summary>
    Private Sub SaveChangestoUserProfile()
        Dim cboGroups As Infragistics.Win.UltraWinToolbars.ComboBoxTool
        Try
            cboGroups = CType(UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
            SaveRolesForGroup(cboGroups.Value)
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.SaveChangestoUserProfile - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Discards checkbox edits by reloading them from GroupProperties, then disables the group
    ''' buttons.
    ''' </summary>
    Private Sub CancelChangestoUserProfile()
        Dim cboGroups As Infragistics.Win.UltraWinToolbars.ComboBoxTool
        Try
            cboGroups = CType(UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)
            LoadRolesForGroup(cboGroups.Value)
            SetSaveAndCancelButtonState(False)
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.CancelChangestoUserProfile - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the caption "Change Password" into every DisplayPassword cell. That column is the
    ''' button that opens frmChangePassword.
    ''' </summary>
    Private Shared Sub ReplaceHashesWithAsterisks()
        Try
            For Each row As UltraGridRow In cls_Globals.Forms.frmUsers.grdUsers.Rows
                row.Cells("DisplayPassword").Value = "Change Password"
            Next
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.ReplaceHash - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' A Password value of exactly 32 characters is taken as an already stored MD5 digest and left
    ''' alone. Any other length is replaced by Password.GenerateMD5Hash of the value, so "secret" (6
    ''' characters) gets hashed. AcceptChanges in Finally commits whatever was converted, even after
    ''' a failure.
    ''' </summary>
    Private Sub UpdatePasswords()
        Try
            For Each row As UltraGridRow In grdUsers.Rows
                If row.Cells("Password").Value.ToString.Length <> 32 Then
                    ' Finds the dataset row by the grid row's current username, with apostrophes
                    ' doubled for the filter.
                    Dim drArray() As DataRow = dsUsers.Users.Select(String.Format("Username='{0}'", row.Cells("Username").Value.Replace("'", "''")))
                    drArray(0)("Password") = Password.GenerateMD5Hash(CStr(row.Cells("Password").Value))
                End If
            Next
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.UpdatePasswords - " & ex.Message, LogType.App_Errors)
        Finally
            dsUsers.AcceptChanges()
        End Try
    End Sub

    ''' <summary>
    ''' Merges a fresh daemon copy into the existing dataset. Unlike LoadUsersForm, it neither
    ''' clears the tables or pending hash deletions first nor refreshes groups, hashes or captions
    ''' afterwards.
    ''' </summary>
    Public Shared Sub RefreshUsers()
        Try
            Forms.frmUsers.grdUsers.BeginUpdate()
            Forms.frmUsers.Cursor = Cursors.WaitCursor
            Forms.frmUsers.dsUsers.Merge(Comm.User.GetUsers(Comm.Token))
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.RefreshUsers - " & ex.Message, LogType.App_Errors)
        Finally
            Forms.frmUsers.grdUsers.EndUpdate()
            Forms.frmUsers.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Returns True at the first grid row whose group is exactly "Administrators". Otherwise it
    ''' warns and returns False. If an exception occurs, it returns the default False without the
    ''' warning.
    ''' </summary>
    Private Function DoestLeastOneAdministratorExists() As Boolean
        Try
            Dim row As UltraGridRow
            For Each row In grdUsers.Rows
                If row.Cells("Groupname").Value = "Administrators" Then Return True
            Next

            MessageBox.Show("You must have at least 1 ""Administrators"" user account.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Return False

        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.EnsureAtLeastOneAdministratorExists - " & ex.Message, LogType.App_Errors)
        End Try
    End Function
    ''' <summary>
    ''' Checks every grid row for an empty username, password caption or group, and stops at the
    ''' first failure. It shows a message, activates the cell, focuses the grid and performs the
    ''' BelowCell action before returning False. DBNull.ToString gives an empty string, so null
    ''' cells count as empty.
    ''' </summary>
    Private Function ValidateUsers() As Boolean
        Dim Msg As String = AppName
        Try
            Dim cellNext As UltraGridCell
            Dim row As UltraGridRow
            For Each row In grdUsers.Rows
                '--------------------------------------------------------------------------------------------------
                '  Validate UserName have value
                '--------------------------------------------------------------------------------------------------
                If row.Cells("Username").Value.ToString.Length = 0 Then
                    MessageBox.Show("You must specify a Username!", Msg, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cellNext = row.Cells("Username")
                    grdUsers.ActiveCell = cellNext
                    grdUsers.Focus()
                    grdUsers.PerformAction(UltraGridAction.BelowCell, False, False)
                    Return False
                End If
                If row.Cells("DisplayPassword").Value.ToString.Length = 0 Then
                    MessageBox.Show("You must specify a Password!", Msg, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The check reads DisplayPassword, but the Password cell is the one activated.
                    cellNext = row.Cells("Password")
                    grdUsers.ActiveCell = cellNext
                    grdUsers.Focus()
                    grdUsers.PerformAction(UltraGridAction.BelowCell, False, False)
                    Return False
                End If
                If row.Cells("GroupName").Value.ToString.Length = 0 Then
                    MessageBox.Show("You must specify a Group!", Msg, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cellNext = row.Cells("GroupName")
                    grdUsers.ActiveCell = cellNext
                    grdUsers.Focus()
                    grdUsers.PerformAction(UltraGridAction.BelowCell, False, False)
                    Return False
                End If
            Next
            Return True

        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.ValidateUsers - " & ex.Message, LogType.App_Errors)
        End Try
    End Function
    ''' <summary>
    ''' Copies each user's 'Hash' property from UserProperties into the grid's Hash cell. Rows whose
    ''' user has no such property keep whatever the cell already held.
    ''' </summary>
    Private Shared Function LoadHashes()
        Try
            Dim udRow As LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesRow()
            Dim uName As String
            Dim uMd5 As String
            For Each row As UltraGridRow In cls_Globals.Forms.frmUsers.grdUsers.Rows
                uName = CStr(row.Cells("Username").Value)
                uMd5 = ""
                udRow = CType(cls_Globals.Forms.frmUsers.dsUsers.UserProperties.Select("Username = '" & uName.Replace("'", "''") & "' AND PropName = 'Hash'"), LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesRow())
                If udRow.Length > 0 Then
                    row.Cells("Hash").Value = udRow(0).PropValue
                End If
            Next
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.LoadHashes - " & ex.Message, LogType.App_Errors)
        End Try
    End Function
    ''' <summary>
    ''' Reverse of LoadHashes: writes each grid Hash cell into the user's 'Hash' property, creating
    ''' the row when absent. A Nothing cell is stored as an empty string. Users deleted from the
    ''' grid are not visited; ApplyChanges removes their rows through the _alHashesToDelete queue.
    ''' </summary>
    Private Shared Function SaveHashes()
        Try
            Dim udRow As LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesRow()
            Dim uName As String
            Dim uMd5 As String
            Dim um As LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesRow
            For Each row As UltraGridRow In cls_Globals.Forms.frmUsers.grdUsers.Rows
                uName = CStr(row.Cells("Username").Value)
                uMd5 = ""
                uMd5 = CStr(row.Cells("Hash").Value)
                If uMd5 Is Nothing Then uMd5 = ""
                udRow = CType(cls_Globals.Forms.frmUsers.dsUsers.UserProperties.Select("Username = '" & uName.Replace("'", "''") & "' AND PropName = 'Hash'"), LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesRow())

                If udRow.Length > 0 Then
                    udRow(0).PropValue = uMd5
                Else
                    um = cls_Globals.Forms.frmUsers.dsUsers.UserProperties.NewUserPropertiesRow
                    um.Username = uName
                    um.PropName = "Hash"
                    um.PropValue = uMd5
                    cls_Globals.Forms.frmUsers.dsUsers.UserProperties.AddUserPropertiesRow(um)
                End If
            Next
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.SaveHashes - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    ''' <summary>
    ''' Any committed cell edit counts as an unapplied change.
    ''' </summary>
    Private Sub grdUsers_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdUsers.AfterCellUpdate
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' If any row being deleted originally belonged to the logged-in account, the whole deletion is
    ''' cancelled, not only that row.
    ''' </summary>
    Private Sub grdUsers_BeforeRowsDeleted(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeRowsDeletedEventArgs) Handles grdUsers.BeforeRowsDeleted
        For Each row As UltraGridRow In e.Rows
            If row.Cells("Username").OriginalValue = SvrParams.User Then
                MessageBox.Show("You can't Delete your own User Account.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns True only for Yes. No, Cancel or an exception give the default False, so
    ''' AddNewUserProfile treats Cancel like No and still goes on to add a group.
    ''' </summary>
    Private Function DoesUserWantToSaveChangesToGroups() As Boolean
        Dim Msg As String
        Dim ans As DialogResult
        Try
            Dim cboGroups As Infragistics.Win.UltraWinToolbars.ComboBoxTool = _
            CType(UltraToolbarsManager.Toolbars("toolbarUserProfiles").Tools("User Profiles"), Infragistics.Win.UltraWinToolbars.ComboBoxTool)

            Msg = "The group """ & cboGroups.Value & """ has been modified." & vbNewLine & _
            "Do you want to save the changes?"
            ans = MessageBox.Show(Msg, AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If ans = Windows.Forms.DialogResult.Yes Then Return True

        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.DoesUserWantToSaveChangesToGroups - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    ''' <summary>
    ''' Picking a value from a cell drop-down, such as GroupName, also enables Apply and Cancel.
    ''' </summary>
    Private Sub grdUsers_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdUsers.AfterCellListCloseUp
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Bolds the first row whose username matches case-insensitively; both sides are lowercased, so
    ''' "Admin" matches "admin". Bold text is the connected-user marker that btnDisconnectUser_Click
    ''' checks.
    ''' </summary>
    Public Sub HighLightActiveSession(ByVal name As String)
        Try
            For Each row As UltraGridRow In grdUsers.Rows
                If (row.Cells("Username").Value.ToString.ToLower = name.ToLower) Then
                    row.Appearance.FontData.Bold = DefaultableBoolean.True
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.HighLightActiveSession - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Deleting rows enables Apply and Cancel; the deletion reaches the daemon only when
    ''' ApplyChanges sends the dataset.
    ''' </summary>
    Private Sub grdUsers_AfterRowsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdUsers.AfterRowsDeleted
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Username and hash are read from the active row only, even when several rows are selected, so
    ''' only that user's hash is queued. A missing active row throws and is logged.
    ''' DeleteSelectedRows(False) skips the grid's own prompt, since this handler has already asked.
    ''' </summary>
    Private Sub btnDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteUser.Click
        Try

            grdUsers.ActiveRow.Selected = True

            Dim strUsername As String = Convert.ToString(grdUsers.ActiveRow.Cells("UserName").Value)
            Dim strHash As String = Convert.ToString(grdUsers.ActiveRow.Cells("Hash").Value)
            Dim ans As DialogResult

            Dim Msg As String = "Are you sure you want to delete the"

            If grdUsers.Selected.Rows.Count = 1 Then
                Msg = Msg & " User Account: " & strUsername & " ?"
            Else
                Msg = Msg & " Selected User Accounts?"
            End If

            ans = MessageBox.Show(Msg, AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If ans <> Windows.Forms.DialogResult.Yes Then Exit Sub

            grdUsers.DeleteSelectedRows(False)
            ' If BeforeRowsDeleted cancelled the deletion, the user is still in Users, and the
            ' hash cleanup is skipped.
            If dsUsers.Users.Select("Username = '" & strUsername.Replace("'", "''") & "'").Length <> 0 Then Exit Sub

            Dim drArray() As DataRow = dsUsers.UserProperties.Select("Username = '" & strUsername.Replace("'", "''") & "' AND PropName = 'Hash'")
            If drArray.Length <> 0 Then
                ' Marks the user's 'Hash' property row as deleted in the dataset.
                drArray(0).Delete()
            End If

            Dim hashToDelete As New _HashesToDelete
            hashToDelete.Name = strUsername
            hashToDelete.Hash = strHash

            ' The user is queued for hash-row removal only when both the username and the captured
            ' hash are non-empty.
            If strUsername.Length <> 0 AndAlso strHash.Length <> 0 Then _alHashesToDelete.Add(hashToDelete)

        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.DeleteUser - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' An enabled Apply button means unapplied changes, so the user is asked whether to apply them.
    ''' Yes applies and cancels the close if Apply is still enabled afterwards, meaning ApplyChanges
    ''' exited early or failed. No closes and discards the changes, and Cancel keeps the form open.
    ''' </summary>
    Private Sub frmUsers_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If btnApplyChanges.Enabled = True Then
            Dim ans As DialogResult
            Dim Msg As String = "Changes have been made to the User Accounts." & vbNewLine & _
            "Do you want to Apply the Changes?"
            ans = MessageBox.Show(Msg, AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case ans
                Case Windows.Forms.DialogResult.Yes
                    ApplyChanges()
                    If btnApplyChanges.Enabled = True Then e.Cancel = True
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub grdUsers_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdUsers.CellChange
        SetButtonState(True)
    End Sub

    Private Sub grdUsers_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdUsers.MouseDown

    End Sub

    ''' <summary>
    ''' Shared backing field, so every instance of the form reads and writes the same value through
    ''' the instance property below.
    ''' </summary>
    Private Shared _boolLoadUserAccountsFromDaemon As Boolean
    ''' <summary>
    ''' Declared without a type, so the property is Object. Callers such as LoadUsersForm use it as
    ''' a Boolean.
    ''' </summary>
    Public Property LoadUserAccountsFromDaemon()
        Get
            Return _boolLoadUserAccountsFromDaemon
        End Get
        Set(ByVal Value)
            _boolLoadUserAccountsFromDaemon = Value
        End Set
    End Property

    ''' <summary>
    ''' Selects the active row, then requires exactly one selected row that is shown in bold (the
    ''' connected marker set by HighLightActiveSession). After confirmation it asks the daemon's
    ''' session service to disconnect that username. The grid is not refreshed here.
    ''' </summary>
    Private Sub btnDisconnectUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisconnectUser.Click
        Try
            grdUsers.ActiveRow.Selected = True

            If grdUsers.Selected.Rows.Count < 1 Then
                MessageBox.Show("Please select a User.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If grdUsers.Selected.Rows.Count > 1 Then
                MessageBox.Show("Please select only one User.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If grdUsers.Selected.Rows(0).Appearance.FontData.Bold = DefaultableBoolean.False Then
                MessageBox.Show("That user is NOT connected." & vbNewLine & "Please select a user who is connected." & vbNewLine & "Connected users show in Bold text.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim strUsername As String = CStr(grdUsers.Selected.Rows(0).Cells("Username").Value)
            Dim ans As DialogResult
            ans = MessageBox.Show("Are you sure you want to Disconnect user: " & strUsername & "?", AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If ans <> Windows.Forms.DialogResult.Yes Then Exit Sub

            ' Sends only the username and the current Comm.Token; the daemon call decides the
            ' outcome, and any exception is logged.
            Comm.Session.DisconnectAdmin(Comm.Token, strUsername)

        Catch ex As Exception
            Log("ERROR in 2142CC.frmUsers.btnDisconnectUser_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
End Class
