Option Explicit On

Imports LorlaLio.BF2.Server.Data

''' <summary>
''' All state is Shared, so one profile at a time is loaded, edited, saved and applied.
''' </summary>
Public Class clsProfiles

    Public Structure ProfileValueLists
        Dim SettingsValueList As Infragistics.Win.ValueList
        Dim MapsValueList As Infragistics.Win.ValueList
        Dim VOIPValueList As Infragistics.Win.ValueList
        Dim ScoreValueList As Infragistics.Win.ValueList
    End Structure

    Public Structure Views
        Dim SettingsView As String
        Dim MapListView As String
        Dim VOIPView As String
    End Structure

    Public Shared CurrentProfileName As String
    Public Shared View As Views
    Public Shared ProfileLists As ProfileValueLists
    ''' <summary>
    ''' Holds the merged ServerInfo, GameInfo, RunningMaps, VOIPInfo and ScoreInfo tables.
    ''' GetProfile replaces the whole DataSet.
    ''' </summary>
    Public Shared MasterProfile As System.Data.DataSet = New DataSet
    Public Shared dsGameInfo As dsdGameInfo = New dsdGameInfo
    Public Shared dsMaps As New dsdMapInfo
    Public Shared dsVOIP As New dsdVOIP
    Public Shared dsScoreInfo As New dsdScoreInfo
    Public Shared dsServerInfo As New dsdServerInfo
    Public Shared dsAvailProfiles As New dsdProfileDropDowns
    Public Shared dsLogs As New dsdLog
    Private Shared _MasterProfileList As String()
    Private Shared _BindingControls As Boolean
    Friend Shared _SaveSucceeded As Boolean

    Public Shared Sub Initialize()
        Try
            'Reset MasterProfile. 
            MasterProfile.Clear()

            'get values from server
            CurrentProfileName = Comm.Profile.GetStartupProfileName(Comm.Token)
            ' Names come from the server and may include empty entries, which
            ' MakeAvailProfilesDataSet skips.
            _MasterProfileList = Comm.Profile.GetList(Comm.Token)

            'Make the dataset for Available Profiles (if any).
            MakeAvailProfilesDataSet()

            'if there is any stored profiles
            If _ctlDashboard.cboProfiles.IsItemInList(CurrentProfileName) Then

                ' Set the value of the dropDown to Current Profile.
                'if the value isn't found in the profile, it won't set.
                'this would happen if a user renames profile1 on disk then
                'tries to restart server, it won't find the file
                _ctlDashboard.cboProfiles.Value = CurrentProfileName

                'Set Profile as Current Profile
                GetProfile(CStr(_ctlDashboard.cboProfiles.Value))

                'bind the VOIP Control Server Info Tab and DashBoard(IP address, mod, Players) to the Server profile (default) we just loaded
                BindServerInfo()

                _ctlDashboard.SetButtonState()

            End If

            ' Runs whether or not the startup profile was found, so the dashboard is bound even
            ' when no stored profile matches.
            BindServerInfo()
            _ctlDashboard.SetButtonState()

            Exit Sub

        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.Initialize - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    Private Shared Sub MakeAvailProfilesDataSet()
        'Bind an Avail Profile DataSet to the available profiles ValueList

        Try
            dsAvailProfiles.Clear()

            Dim dr As dsdProfileDropDowns.ProfileDropDownRow
            ' Int16 limits the index to 32767. Beyond that the overflow is caught and logged, and
            ' the drop-down is not rebound.
            Dim Index As Int16 = 0

            For Each ProfileName As String In _MasterProfileList
                ' Empty names are skipped without using an index. For example, "a", "", "b" become
                ' rows with Index 0 and 1.
                If ProfileName.Length = 0 Then
                    Continue For
                End If

                dr = dsAvailProfiles.ProfileDropDown.NewProfileDropDownRow
                dr.Index = Index
                Index += 1

                dr.ProfileName = ProfileName

                dsAvailProfiles.ProfileDropDown.Rows.Add(dr)
            Next

            ' Rows are accepted before binding so the drop-down starts with no pending changes.
            dsAvailProfiles.AcceptChanges()

            With _ctlDashboard.cboProfiles
                .BeginUpdate()
                .DataSource = dsAvailProfiles
                ' Index only keys the rows. Only ProfileName is shown.
                .DisplayLayout.Bands(0).Columns("Index").Hidden = True
                .DisplayMember = "ProfileName"
                .EndUpdate()
            End With
        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.MakeAvailProfilesDataSet - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub


    ' MASTER PROFILE --------------------------------------------------
    Public Shared Sub MergeServerInfoIntoMaster()
        Try
            'add an datatable with only 1 row (the current profile settings) to the 
            'datatable.
            dsServerInfo.ServerInfo.Rows.Clear()
            Dim srvRow As dsdServerInfo.ServerInfoRow = dsServerInfo.ServerInfo.NewServerInfoRow

            With _ctlDashboard
                ' ID 1 is the only key BindServerInfo looks up through FindByServerInfoID(1), so
                ' any other value would leave the dashboard unbound.
                srvRow("ServerInfoID") = 1
                srvRow("GameIP") = .IPAddress.IPAddress
                srvRow("GamePort") = .txtBF2JoinPort.Text
                srvRow("GamespyPort") = .txtGamespyPort.Text

                srvRow("PunkbusterEnabled") = .chkPunkBuster.Checked
                srvRow("IsInternet") = .optInternetorLan.Value
                srvRow("AllowNATNegotiate") = .chkAllowNAT.Checked

                srvRow("RCONPort") = .txtRconPort.Text
                srvRow("RCONPassword") = .txtRconPass.Text
                srvRow("RCONIP") = .IpAddressRcon.IPAddress
            End With

            dsServerInfo.ServerInfo.Rows.Add(srvRow)


            'Add the ServerInfo dataset to the master dataset
            Dim masterdt As New DataTable
            ' Copy is needed because a DataTable can belong to only one DataSet, so adding
            ' dsServerInfo's own table to MasterProfile would throw. The copy keeps the name
            ' "ServerInfo", which the next line looks up.
            masterdt = dsServerInfo.ServerInfo.Copy
            MasterProfile.Tables.Add(masterdt)

            MasterProfile.Tables("ServerInfo").AcceptChanges()
        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.MergeServerInfoIntoMaster - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Public Shared Sub MergeGameInfoIntoMaster()
        Try
            'set the show tk announce flag from the bf2 to the daemon temporarily.
            'will be removed (overwritten by the bf2 file if that is more up to date)
            'in the future.
            If ShowTKPunishAnnouncements = 0 Then
                ShowTKPunishAnnouncements = 0
            End If

            ' Requires GameInfo to hold a row. Without one, the exception is logged and GameInfo
            ' is not added to the master.
            dsGameInfo.GameInfo.Rows(0).Item("ShowTKPunishAnnouncements") = ShowTKPunishAnnouncements
            dsGameInfo.AcceptChanges()

            'add an datatable with only 1 row (the current profile settings) to the 
            'datatable.
            Dim masterdt As New DataTable
            masterdt = dsGameInfo.GameInfo.Copy
            MasterProfile.Tables.Add(masterdt)

        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.MergeGameInfo - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Public Shared Sub MergeRunningMapsIntoMaster()
        'NOTE: The currently loaded list of maps is always copied into the 'RunningMaps' table.
        'there is no difference between a map list being loaded (profileLoaded or from server)
        'and a map list being managed. There is one table that always has the most recent list.
        'Common sense would dictate X/Y/RunningMapIDs being the same in a 'Loaded' list as long
        'as you don't change the base map.

        Try
            'grab the table off the grid and assign (copy since grid is still editable)
            'to the masterDataSet RunningMaps table

            Dim dt As New DataTable
            If Not (Forms.frmMapList Is Nothing) Then
                'make sure runningmapids are a incrementing lists for save
                ReorderRunningMapIDs()
                ' The grid's DataSource is the RunningMaps table that GetProfile binds. It is
                ' copied because the grid stays editable after the save.
                dt = Forms.frmMapList.ctlMapList.grdMaps.DataSource
                dt.AcceptChanges()
                MasterProfile.Tables.Add(dt.Copy)
                ' dsMaps takes the saved list too, for saves made after the form is closed.
                If dt IsNot dsMaps.RunningMaps Then
                    dsMaps.RunningMaps.Clear()
                    dsMaps.Merge(dt)
                End If
            Else
                'if there is no table, just copy from dsMaps.
                dsMaps.AcceptChanges()
                ' Used when the map list form is closed. dsMaps then holds the last loaded or saved list.
                dt = dsMaps.RunningMaps.Copy
                MasterProfile.Tables.Add(dt)
            End If
            ' The grid shows display names; the profile, and the server it is applied to, take
            ' file names.
            For Each r As DataRow In MasterProfile.Tables("RunningMaps").Rows
                r("MapName") = ConvertMapNameToFilename(r("MapName"))
            Next
        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.MergeRunningMapsIntoMaster - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Public Shared Sub ReorderRunningMapIDs()

        'go thru the table and set the runningMapID = row index
        Try
            If Forms.frmMapList Is Nothing Then
                Exit Sub
            End If

            With Forms.frmMapList.ctlMapList.grdMaps
                Dim maxIndex As Int16 = .Rows.Count

                Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
                For Each row In .Rows

                    ' row.Index is the zero-based position of the row in the grid.
                    row.Cells("RunningMapID").Value = row.Index

                Next

            End With

        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.ReorderRunningMapID - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Public Shared Sub MergeVOIPInfoIntoMaster()
        Try
            'add an datatable with only 1 row (the current profile settings) to the 
            'datatable.
            dsVOIP.AcceptChanges()
            Dim masterdt As New DataTable
            masterdt = dsVOIP.VOIPInfo.Copy
            MasterProfile.Tables.Add(masterdt)
        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.MergeVOIPInfoIntoMaster - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Public Shared Sub MergeScoreInfoIntoMaster()
        Try
            'add an datatable with only 1 row (the current profile settings) to the 
            'datatable.
            dsScoreInfo.AcceptChanges()
            Dim masterdt As New DataTable
            masterdt = dsScoreInfo.ScoreInfo.Copy
            MasterProfile.Tables.Add(masterdt)
        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.MergeScoreInfoIntoMaster - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    Public Shared Sub GetProfile(ByVal name As String)
        ' Returns before the Finally block, so a Nothing name leaves the flags and button state as
        ' they were.
        If name Is Nothing Then Exit Sub

        Try

            'Grab the Profile From the VB.COM Data class and load the MasterDataset
            'from the return value. 
            MasterProfile = Comm.Profile.GetProfile(Comm.Token, name)

            'mark the name as the current profile name
            CurrentProfileName = name

            'Update the status bar of the form
            Forms.Form1.StatusBar.Panels("Profile").Text = "Profile: " & CurrentProfileName


            'Even if dynamic binding is set, we need to re-bind these because 
            'there is an option to start a daemon server without a profile.
            'in this case the user may want to start with a default profile. if 
            'they load another server, these have to match.

            Try
                ' Every table gets its own Clear and Merge inside its own Try. A table missing
                ' from the profile then affects only itself, and no rows from the previous profile
                ' remain. Columns outside the typed schema are dropped by
                ' MissingSchemaAction.Ignore.
                dsServerInfo.Clear()
                dsServerInfo.Merge(MasterProfile.Tables("ServerInfo"), False, MissingSchemaAction.Ignore)
            Catch ex As Exception
                Log("ERROR in 2142CC.clsProfiles.GetMasterProfile - Unable to Merge ServerInfo " & ex.Message, LogType.App_Errors)
            End Try

            Try
                dsGameInfo.Clear()
                dsGameInfo.Merge(MasterProfile.Tables("GameInfo"), False, MissingSchemaAction.Ignore)
            Catch ex As Exception
                Log("ERROR in 2142CC.clsProfiles.GetMasterProfile - Unable to Merge GameInfo " & ex.Message, LogType.App_Errors)
            End Try

            Try
                dsMaps.Clear()
                dsMaps.Merge(MasterProfile.Tables("RunningMaps"), False, MissingSchemaAction.Ignore)

                If Not (Forms.frmMapList Is Nothing) Then
                    Forms.frmMapList.ctlMapList.grdMaps.Text = "Map List from Profile: " & _ctlDashboard.cboProfiles.Value
                    Forms.frmMapList.ctlMapList.grdMaps.BeginUpdate()
                    Forms.frmMapList.ctlMapList.grdMaps.DataSource = dsMaps.RunningMaps
                    ConvertMapNamesInGrid(Forms.frmMapList.ctlMapList.grdMaps)
                    Forms.frmMapList.ctlMapList.grdMaps.EndUpdate()
                    ' The mod-change event is suppressed while the combo is set from code. It is
                    ' turned back on after the game mode is set.
                    Forms.frmMapList.ctlMapList.AllowCboModValueChangedEvent = False
                    Forms.frmMapList.ctlMapList.cboMods.Value = dsGameInfo.GameInfo.Rows(0).Item("mod")

                    Dim gpm As String = ""
                    ' Needs at least one map row. An empty game mode falls back to "gpm_cq".
                    gpm = dsMaps.RunningMaps.Rows(0).Item("GameMode")
                    If gpm = "" Then gpm = "gpm_cq"

                    Forms.frmMapList.ctlMapList.cboGPM.Value = gpm
                    Forms.frmMapList.ctlMapList.AllowCboModValueChangedEvent = True
                End If
            Catch ex As Exception
                Log("ERROR in 2142CC.clsProfiles.GetMasterProfile - Unable to Merge RunningMaps " & ex.Message, LogType.App_Errors)
                If Not (Forms.frmMapList Is Nothing) Then Forms.frmMapList.ctlMapList.AllowCboModValueChangedEvent = True
            End Try


            Try
                dsVOIP.Clear()
                dsVOIP.Merge(MasterProfile.Tables("VOIPInfo"), False, MissingSchemaAction.Ignore)
                If Not (Forms.frmVOIP Is Nothing) Then
                    ' Pushes the loaded VOIP settings into the open form's own dataset, so the
                    ' form shows the new profile.
                    Forms.frmVOIP.ctlVOIPSettings.dsVOIP.Merge(dsVOIP.VOIPInfo)
                End If
            Catch ex As Exception
                Log("ERROR in 2142CC.clsProfiles.GetMasterProfile - Unable to Merge VOIPInfo " & ex.Message, LogType.App_Errors)
            End Try

            Try
                dsScoreInfo.Clear()
                dsScoreInfo.Merge(MasterProfile.Tables("ScoreInfo"), False, MissingSchemaAction.Ignore)
            Catch ex As Exception
                Log("ERROR in 2142CC.clsProfiles.GetMasterProfile - Unable to Merge ScoreInfo " & ex.Message, LogType.App_Errors)

            End Try


        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.GetProfile - " & ex.Message, LogType.App_Errors)
        Finally
            ' Runs even if loading failed, so a failed load still marks the profile as unchanged.
            cfg.ProfileHasChanged = False

            If Not Forms.frmMapList Is Nothing Then Forms.frmMapList.ctlMapList.grdMapsInEditMode(True)

            SetProfileAsterisk()
            _ctlDashboard.SetButtonState()
        End Try

    End Sub

    ''' <summary>
    ''' The order is: check for maps, default the mod, resolve unsaved changes by role, adjust
    ''' Ranked, check the mod, then load.
    ''' </summary>
    Shared Sub ApplyProfileToServer()
        'Loads the current profile (datatables) into the server.
        'VerifyAtLeast1MapExists will set the ctlMaplist grid as the master source if it is loaded
        'if ctlMapList isn't loaded, it will take the RunningMaps table (since Profiles and grid
        'tables (running maps tables) should be the same (copies) other than the 
        'Mod field needs to be set in the master game info to match the Mod in the maplist if the
        'maplist is loaded.
        If Not VerifyAtLeast1MapExists("apply") Then Exit Sub

        'make sure mod is set (in case of no profile load)
        If IsDBNull(dsGameInfo.GameInfo.Rows(0).Item("Mod")) OrElse dsGameInfo.GameInfo.Rows(0).Item("Mod") = "" Then
            ' Gives a profile with no mod the default "bf2142" before anything is saved or
            ' compared.
            dsGameInfo.GameInfo.Rows(0).Item("Mod") = "bf2142"
            dsGameInfo.AcceptChanges()
        End If


        ' The button stays disabled until every early exit, or the Finally block, re-enables it.
        _ctlDashboard.btnApply.Enabled = False
        'If the ProfileHasChanged flag is true we want to save changes.
        If HasRole(Roles.LoadProfiles) Or HasRole(Roles.ManageProfiles) Then
            ' Users with only LoadProfiles have their edits thrown away by a reload.
            ' ManageProfiles users must save first; any answer but Yes, or a failed save, cancels the apply.
            If cfg.ProfileHasChanged = True Then
                Dim str As String

                'if profiles are 'load only
                If HasRole(Roles.LoadProfiles) And Not HasRole(Roles.ManageProfiles) Then
                    str = "Settings have been Changed, but you do NOT have Access" & vbCrLf & _
                            "to save changes to Profiles." & vbCrLf & vbCrLf & _
                            "The current profile will be reloaded first and then" & vbCrLf & _
                            "applied to the BF2 server."

                    MessageBox.Show(str, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Reloading by name discards the unsaved edits, so what gets applied is the
                    ' stored version of the profile.
                    GetProfile(CurrentProfileName)
                ElseIf HasRole(Roles.ManageProfiles) Then
                    str = "The Current Profile's Settings have been changed. You MUST always " & vbCrLf & _
                            "apply a saved Profile." & vbCrLf & vbCrLf & _
                            "Do you want to Save Changes to the Current Profile and then Apply" & vbCrLf & _
                            "this profile to the BF2 Server?"

                    Dim answer As DialogResult = MessageBox.Show(str, AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                    If Not answer = Windows.Forms.DialogResult.Yes Then
                        _ctlDashboard.btnApply.Enabled = True

                        Exit Sub
                    End If

                    SaveProfileToDaemon()
                    If Not _SaveSucceeded Then
                        _ctlDashboard.btnApply.Enabled = True

                        Exit Sub
                    End If
                End If
            End If
        End If


        'We are about to apply the profile to the BF2 Server. If the daemon isn't started
        'with Ranked=True then it shouldn't apply - it won't actually break anything,
        'instead of it running a Ranked server it just won't and the Admin will wonder why.
        'also, the daemon should have no say in this. so we will turn Ranked = false instead
        'of --automatically replacing it during plugin call.
        If cls_Globals.dsDaemonInfo.DaemonInfo.Rows(0).Item("DaemonArgsPassed").ToString.ToLower.IndexOf("ranked") = -1 Then
            ' The match is a case-insensitive substring search on the daemon arguments. Without
            ' "ranked" anywhere in them, Ranked is forced off in the local GameInfo, after any
            ' save made above.
            dsGameInfo.GameInfo.Rows(0).Item("Ranked") = False
        End If

        'if svr is already running, make sure mods match before cycling
        If cls_Globals.svr.IsRunning Then
            ' Mods are compared case-insensitively. A running server cannot switch mods, so the
            ' apply is refused and the button is re-enabled.
            If Not cfg.ModName.ToUpper = dsGameInfo.GameInfo.Rows(0).Item("Mod").ToString.ToUpper Then
                Dim str As String
                str = "ERROR! Unable to Apply Profile!" & vbCrLf & vbCrLf & _
                "You are trying to Apply the Mod: " & dsGameInfo.GameInfo.Rows(0).Item("Mod").ToString.ToUpper & vbCrLf & _
                "Your Server is Currently Running the Mod: " & cfg.ModName & vbCrLf & _
                "You MUST Restart the BF2 server to switch Mods!"

                MessageBox.Show(str, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                _ctlDashboard.btnApply.Enabled = True

                Exit Sub
            End If
        End If

        Try
            Dim strErrors As String

            ' The server loads the profile by name, which is why unsaved changes had to be saved
            ' or discarded above.
            strErrors = Comm.Profile.LoadProfile(Comm.Token, CurrentProfileName, True)

            ' re-get a maplist.. (temporary until daemon does MapEvent)
            cls_Threads.GetCurrentMaplist(cls_Threads.SendMapListToWhatControl.MapControl)

            Dim msg As String = "Profile '" & CurrentProfileName & "' Successfully Applied!"

            ' A result of 3 characters or fewer counts as no errors. A Nothing result throws here
            ' and is only logged, with no success message.
            If strErrors.Length > 3 Then
                MessageBox.Show(msg & vbCrLf & strErrors, AppName, _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(msg, AppName, _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If


        Catch ex As Exception
            Log("ERROR in 2142CC.ctlDashboard.ApplyMapInfo - " & ex.Message, LogType.App_Errors)
        Finally
            _ctlDashboard.btnApply.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' str is the verb placed in the message, such as "apply" or "save". It returns False when no
    ''' map exists, and also after a logged exception, since the function then ends without a
    ''' Return.
    ''' </summary>
    Private Shared Function VerifyAtLeast1MapExists(ByVal str As String) As Boolean
        Dim SrvrMsg As String
        Dim maxindex As Int16
        Dim frmMaps As frmMapList

        'Make sure at least 1 map exists. 
        'if there is no map, throw messagebox.
        'Only 2 places where profiles can get loaded/saved/applied. Right here and when
        'ctlMaplist is 'edited' and pressed save - but it will follow this same procedure.
        'if applying to a daemon, check that the daemon has maps available. if saving to disk
        'check that there are maps available - We don't care about whether or not the disk
        'has maps available.
        Try
            SrvrMsg = "ERROR: Unable to " & str & " Profile!" & vbCrLf & "You must specify at least 1 Map to " & str & " a profile."
            If Not (Forms.frmMapList Is Nothing) Then
                maxindex = Forms.frmMapList.ctlMapList.grdMaps.Rows.Count
                If maxindex = 0 Then
                    Forms.frmMapList.BringToFront()
                    MessageBox.Show(SrvrMsg, AppName, _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            Else
                If dsMaps.RunningMaps.Rows.Count = 0 Then
                    ' With no maps and no open map form, a new map list is opened and registered,
                    ' so the user can add a map.
                    frmMaps = New frmMapList
                    frmMaps.Text = "Map List"
                    frmMaps.MdiParent = Forms.Form1
                    Forms.frmMapList = frmMaps
                    Forms.frmMapList.Show()

                    MessageBox.Show(SrvrMsg, AppName, _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False

                End If
            End If
            Return True
        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.VerifyAtLeast1MapExists - " & ex.Message, LogType.App_Errors)
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds MasterProfile from the category datasets and the open forms, then sends it to the
    ''' server under CurrentProfileName.
    ''' </summary>
    Public Shared Sub SaveProfileToDaemon()
        '****** always combine with map in gui
        _SaveSucceeded = False
        If Not VerifyAtLeast1MapExists("save") Then Exit Sub

        Try
            'category datasets are always the most current. validate saves any 
            'to the dataset even if they do not call 'SaveData'. if the form is closed, 
            'this value hasn't been put into the dataset.

            If Not Forms.frmDaemonServerSettings Is Nothing Then
                ' Validate commits a pending edit in the focused control to its bound dataset
                ' before the tables are copied.
                Forms.frmDaemonServerSettings.Validate()
            End If

            If Not Forms.frmVOIP Is Nothing Then
                Forms.frmVOIP.ctlVOIPSettings.Validate()
            End If

            'get the most recent game mod value (if any) because it can change
            'via the daemon monitor form or thru starting a daemon server. its
            'stored in the maplist control and is only read form there. if its
            'not loaded, the default is 'bf2142'.
            Try
                If Not Forms.frmMapList Is Nothing Then
                    ' When the map list form is open, its mod combo takes priority over the stored
                    ' value. The check below also covers the combo returning DBNull.
                    dsGameInfo.Tables(0).Rows(0).Item("mod") = Forms.frmMapList.ctlMapList.cboMods.Value
                Else
                    If IsDBNull(dsGameInfo.Tables(0).Rows(0).Item("mod")) Then
                        dsGameInfo.Tables(0).Rows(0).Item("mod") = "bf2142"
                    End If
                End If
                If IsDBNull(dsGameInfo.Tables(0).Rows(0).Item("mod")) Then
                    dsGameInfo.Tables(0).Rows(0).Item("mod") = "bf2142"
                End If
            Catch ex As Exception
                Log(ex.Message, LogType.App_Errors)
            End Try

            dsGameInfo.AcceptChanges()

            'clear the master dataset and then reload all the settings.
            'if we don't do this, require code has to be written to check for
            'each of the existing datatables (its simpler to just clear/load than
            'to find and update the ones that are there)
            'an Issue with this is it re-creates the primary and foreign key fields
            'which causes strangers serverID issue when moveing from daemon to disk
            '(becuase when saving to disk id=0, when going disk->Daemon, its not). 
            'we don't care because they're not used for anything.
            'UPDATE - CLEAR WIPES OUT CUSTOM COLUMNS AND CAUSES CRASH, DELETED INSTEAD.
            MasterProfile.Tables.Clear()

            ' The order sets the table order in MasterProfile. Each call logs and swallows its own
            ' errors, so a failed merge leaves that table out of the saved profile instead of
            ' stopping the save.
            MergeServerInfoIntoMaster()
            MergeGameInfoIntoMaster()
            MergeRunningMapsIntoMaster()
            MergeVOIPInfoIntoMaster()
            MergeScoreInfoIntoMaster()

            MasterProfile.AcceptChanges()

            'Always Save Profiles to the DaemonService
            Comm.Profile.SaveProfile(Comm.Token, CurrentProfileName, MasterProfile, True)
            _SaveSucceeded = True

            'reset flags (ProfileHasChanged and RequireFileRewrite)
            _ctlDashboard.SetButtonState()


            If Not Forms.frmMapList Is Nothing Then Forms.frmMapList.ctlMapList.grdMapsInEditMode(True)


            MessageBox.Show("Profile: '" & CurrentProfileName & "' Successfully Saved.", AppName, _
                     MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Log("ERROR in 2142CC.clsProfiles.SaveProfileToDaemon - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    'BIND FUNCTIONS ----------------------------------------------------------------------

    Public Shared Sub BindServerInfo()

        _BindingControls = True

        Try
            'this will show bf2 join port not rcon port. rcon port is stored
            'but a variable on the class. will have to fix daemon service to 
            'validate RCON port as well, not just Join port. for now if they
            'call from the CC it's validated. unvalidated values are only 
            'returned by SOAP call.
            Dim srvrow As dsdServerInfo.ServerInfoRow
            'if there is no IP, put a default value in to validate, youll change it later
            Dim strIP As String
            srvrow = dsServerInfo.ServerInfo.NewServerInfoRow
            ' Only the row with ID 1 is bound. If it is missing, nothing is bound, but the Finally
            ' block still updates the button state.
            srvrow = dsServerInfo.ServerInfo.FindByServerInfoID(1)
            If srvrow Is Nothing Then Exit Sub
            With _ctlDashboard
                strIP = srvrow.GameIP
                If strIP = "" Then strIP = "0.0.0.0"
                .IPAddress.IPAddress = strIP

                strIP = ""
                strIP = srvrow.RCONIP
                If strIP = "" Then strIP = "0.0.0.0"
                .IpAddressRcon.IPAddress = strIP

                .txtBF2JoinPort.Text = srvrow.GamePort
                .txtGamespyPort.Text = srvrow.GamespyPort

                .chkPunkBuster.Checked = srvrow.PunkbusterEnabled
                .optInternetorLan.Value = srvrow.IsInternet
                .chkAllowNAT.Checked = srvrow.AllowNATNegotiate

                .txtRconPass.Text = srvrow.RCONPassword
                .txtRconPort.Text = srvrow.RCONPort
            End With

            If Not (Forms.frmMapList Is Nothing) Then
                ' The mod is read from MasterProfile's GameInfo, not from dsGameInfo.
                Forms.frmMapList.ctlMapList.cboMods.Value = MasterProfile.Tables("GameInfo").Rows(0).Item("Mod")
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.frmDashBoard.BindServerInfo - " & ex.Message, LogType.App_Errors)
        Finally
            _ctlDashboard.SetButtonState()
        End Try

    End Sub

End Class
