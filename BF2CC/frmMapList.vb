''' <summary>
''' Loads and keeps in step the map-list window: the running-map grid, the grid of all available
''' maps, and the mod and game-mode drop-downs. On first activation the form turns off the mod
''' combo's change event and calls GetMapLists to fill both grids. It then fills the drop-downs from
''' the all-maps grid and picks the current mod and mode, either from the live configuration or from
''' the stored game and map data. GetMapLists picks its data sources by connection type, and the
''' drop-down fillers read grid rows, so they must run after the grids are filled. The shared
''' helpers reach the form through Forms.frmMapList, not through Me.
''' </summary>
Public Class frmMapList

    ''' <summary>
    ''' Set at the end of the first Activated run, so later activations return at once and the load
    ''' work runs once per form instance.
    ''' </summary>
    Private _IsActivated As Boolean


    Private Sub frmMapList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If _IsActivated Then
            Exit Sub
        End If
        ' Setting the combo values below can change the dashboard's save-button state. If the
        ' button was disabled before loading, the Finally block disables it again.
        Dim origDashBoardState As Boolean = _ctlDashboard.btnSaveChanges.Enabled

        'Before anything else, stop the modvalue change event from firing
        Me.ctlMapList.AllowCboModValueChangedEvent = False

        ' Runs with the mod change event off, so refilling the grids and the game-mode combo does
        ' not fire the control's mod handler.
        GetMapLists()

        ' Start event again
        Me.ctlMapList.AllowCboModValueChangedEvent = True
        Try
            ' Fill mods drop down if it is blank
            If Forms.frmMapList.ctlMapList.cboMods.Value = Nothing Then
                FillModDropDown()
            End If
            ' FillGPMDropDown both lists the modes and selects one, so it is skipped when a mode
            ' is already chosen.
            If Forms.frmMapList.ctlMapList.cboGPM.Value = Nothing Then
                FillGPMDropDown()
            End If


            ' Only daemon connections choose mod and mode here. For other connections
            ' FillGPMDropDown has already set the mode, and FillModDropDown returns at once.
            If cfg.ConnectionType = ConnectionType.Daemon Then

                If svr.IsRunning Then
                    If cfg.ModName Is Nothing Then
                        Dim x As Integer = 0
                        ' Polls every 250 ms until the running server reports its mod. x counts
                        ' the elapsed milliseconds: after 28 polls x is 7000, which is not yet
                        ' greater than 7000, so the 29th poll (x = 7250) ends the wait.
                        Do Until cfg.ModName IsNot Nothing
                            System.Threading.Thread.Sleep(250)
                            x += 250
                            If x > 7000 Then ' only wait to 7 secs
                                Exit Do
                            End If
                        Loop
                    End If
                    Me.ctlMapList.cboMods.Value = cfg.ModName.ToLower
                    Me.ctlMapList.cboGPM.Value = cfg.GPM
                Else
                    ' With the server stopped, the mod and mode come from the first rows of the
                    ' stored game-info and running-map data. The change event is suppressed around
                    ' these assignments, and an empty mode falls back to gpm_cq. A missing row
                    ' throws and lands in the Catch.
                    Me.ctlMapList.AllowCboModValueChangedEvent = False
                    Me.ctlMapList.cboMods.Value = dsGameInfo.GameInfo.Rows(0).Item("Mod")
                    Dim mode As String = ""
                    mode = dsMaps.RunningMaps.Rows(0).Item("GameMode")
                    If mode = "" Then mode = "gpm_cq"
                    Me.ctlMapList.cboGPM.Value = mode
                    Me.ctlMapList.AllowCboModValueChangedEvent = True
                End If
                ' Called only after both the mod and the game mode have been assigned.
                Forms.frmMapList.ctlMapList.SetMod()
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmMapList.frmMapList_Activated - " & ex.Message, LogType.App_Errors)
        Finally
            ' Turns the mod change event back on even when an exception skipped the inner
            ' re-enable.
            Me.ctlMapList.AllowCboModValueChangedEvent = True
            If origDashBoardState = False Then _ctlDashboard.SetButtonState(False)
        End Try

        _IsActivated = True
    End Sub

#Region " Methods / Helper Functions "
    ''' <summary>
    ''' Rebuilds both grids. It disables the control, shows wait cursors and suspends grid painting.
    ''' It then loads the running maps, binds or refreshes grdMaps, converts names, and refills the
    ''' all-maps data and the game-mode combo. Each stage has its own Try, so a failure is logged
    ''' and the next stage still runs. The Finally ends the grid updates and restores the cursors
    ''' and the enabled state.
    ''' </summary>
    Public Shared Sub GetMapLists()
        Try
            ' Starts empty, so if loading fails the grid is refreshed with no running maps rather
            ' than keeping stale rows.
            Dim curMaps As New LorlaLio.BF2.Server.Data.dsdMapInfo
            Forms.frmMapList.ctlMapList.Enabled = False
            Forms.frmMapList.Cursor = Cursors.WaitCursor
            Forms.Form1.Cursor = Cursors.WaitCursor
            Forms.frmMapList.ctlMapList.grdMaps.BeginUpdate()
            Forms.frmMapList.ctlMapList.grdMapsAll.BeginUpdate()
            If cfg.ConnectionType = ConnectionType.Daemon Then

                Try
                    ' Fill Running Maps
                    If svr.IsRunning Then
                        ' == Get Data Directly From The Server ==
                        Forms.frmMapList.ctlMapList.grdMaps.Text = "Current Map List from Server"
                        curMaps = Comm.Map.GetMapList(Comm.Token)
                        SetProfileAsterisk(True)
                        ' Primary keys are removed from the returned tables, so later merges
                        ' append rows instead of matching existing ones by key.
                        curMaps.RunningMaps.PrimaryKey = Nothing
                        curMaps.AvailMapList.PrimaryKey = Nothing
                    Else
                        ' == Use The Loaded Profile Information ==
                        Forms.frmMapList.ctlMapList.grdMaps.Text = "Map List from Profile: " & _ctlDashboard.cboProfiles.Value
                        ' Copies the profile's RunningMaps rows into the empty dataset and ignores
                        ' columns outside its schema. AcceptChanges then marks the rows unchanged
                        ' so they do not count as pending edits.
                        curMaps.Merge(MasterProfile.Tables("RunningMaps"), False, MissingSchemaAction.Ignore)
                        curMaps.AcceptChanges()
                    End If
                Catch ex As Exception
                    Log("ERROR in 2142CC.frmMapList.GetMapLists - Unable to Merge Running Maps - " & ex.Message, LogType.App_Errors)
                End Try
            Else
                Try

                    'Run daemon command to get maps
                    curMaps = Comm.Map.GetMapList(Comm.Token)
                    curMaps.RunningMaps.PrimaryKey = Nothing
                    curMaps.AvailMapList.PrimaryKey = Nothing
                Catch ex As Exception
                    Log("ERROR in 2142CC.frmMapList.GetMapLists - Unable to work with Map List - " & ex.Message, LogType.App_Errors)
                End Try
            End If

            ' Fill Running Maps Grid
            Try
                ' The first call binds the grid straight to the new table. Later calls clear the
                ' bound table and merge through its DataSet, so the grid stays bound to the same
                ' table object.
                If Forms.frmMapList.ctlMapList.grdMaps.DataSource Is Nothing Then
                    Forms.frmMapList.ctlMapList.grdMaps.DataSource = curMaps.Tables("RunningMaps")
                Else
                    With DirectCast(Forms.frmMapList.ctlMapList.grdMaps.DataSource, LorlaLio.BF2.Server.Data.dsdMapInfo.RunningMapsDataTable)
                        .Clear()
                        .DataSet.Merge(curMaps.Tables("RunningMaps"))
                    End With
                End If
            Catch ex As Exception
                Log("ERROR in 2142CC.frmMapList.GetMapLists - Unable to Fill Map Control - " & ex.Message, LogType.App_Errors)
            End Try

            ' Convert Map Names Into Friendly Names
            ConvertMapNamesInGrid(Forms.frmMapList.ctlMapList.grdMaps)

            BF2CC.ctlMapList.grdMapsInEditMode(True)

            Try
                ' The all-maps data is cleared and merged into the control's DsMapInfo rather than
                ' replaced, so anything bound to that dataset keeps its reference.
                If cfg.ConnectionType = ConnectionType.Daemon Then
                    ' Fill Entirely Available Maps Grid From Daemon
                    Forms.frmMapList.ctlMapList.DsMapInfo.Clear()
                    Forms.frmMapList.ctlMapList.DsMapInfo.Merge(GetAvailableMapsDataTable_Daemon2())
                Else
                    ' Check if maps.xml exists
                    If Not IO.File.Exists(Application.StartupPath & "\Maps.xml") Then
                        ' Create it
                        CreateEmbeddedFile("Maps.xml")
                    End If
                    ' == Fill Entirely Available Maps Grid From Current File ==
                    Forms.frmMapList.ctlMapList.DsMapInfo.Clear()
                    Dim mapInfo As New LorlaLio.BF2.Server.Data.dsdMapInfo
                    ' Reads the file into a typed dataset with the same schema before merging it
                    ' into the control's data.
                    mapInfo.ReadXml(Application.StartupPath & "\Maps.xml")
                    Forms.frmMapList.ctlMapList.DsMapInfo.Merge(mapInfo)

                End If
            Catch ex As Exception
                Log("ERROR in 2142CC.frmMapList.GetMapLists - Unable to Get ALL Maps - " & ex.Message, LogType.App_Errors)
            End Try

            ' Convert Map Names Into Friendly Names
            ConvertMapNamesInGrid(Forms.frmMapList.ctlMapList.grdMapsAll)

            ' Convert Game Mode(s) Into Drop Down
            FillGPMDropDown()
        Catch ex As Exception
            Log("ERROR in 2142CC.frmMapList.GetMapLists - " & ex.Message, LogType.App_Errors)
        Finally
            Try
                Forms.frmMapList.ctlMapList.grdMaps.EndUpdate()
                Forms.frmMapList.ctlMapList.grdMapsAll.EndUpdate()
                Forms.Form1.Cursor = Cursors.Default
                Forms.frmMapList.Cursor = Cursors.Default
                Forms.frmMapList.ctlMapList.Enabled = True
            Catch ex As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Writes a resource embedded in the entry assembly, named as the assembly name, a dot and
    ''' fname, to the application folder, replacing any existing file. When no such resource exists,
    ''' nothing is deleted or written. Errors are logged, and the function returns no value.
    ''' </summary>
    Private Shared Function CreateEmbeddedFile(ByVal fname As String)
        Try
            Dim thisAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly
            Dim asmName As String = thisAssembly.GetName.Name.ToString
            Using s As System.IO.Stream = thisAssembly.GetManifestResourceStream(asmName & "." & fname)
                If Not s Is Nothing Then
                    If IO.File.Exists(Application.StartupPath & "\" & fname) Then
                        IO.File.Delete(Application.StartupPath & "\" & fname)
                    End If
                    Dim sOut As String
                    Using sr As New System.IO.StreamReader(s)
                        sOut = sr.ReadToEnd
                        SaveTextToFile(sOut, Application.StartupPath & "\" & fname, "")
                    End Using
                End If
            End Using
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Config.CreateDefaultConfigFile - " & ex.Message, LogType.App_Errors)
        End Try
    End Function


    ''' <summary>
    ''' Collects each distinct gpm_ token from the GameModesSupported cells of the all-maps grid. It
    ''' binds them to cboGPM as a one-column table in first-seen order, then selects a mode. For
    ''' example, cells "gpm_cq,gpm_ti" and "gpm_cq" give two rows: gpm_cq and gpm_ti.
    ''' </summary>
    Public Shared Sub FillGPMDropDown()
        ' First populate a string collection with all the gamemodes supported from the server
        Dim orig As New Collections.Specialized.NameValueCollection
        Dim mtch As System.Text.RegularExpressions.Match
        Dim regex As String = "gpm_\w*"
        Dim reg As New System.Text.RegularExpressions.Regex(regex, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Try
            For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In Forms.frmMapList.ctlMapList.grdMapsAll.Rows
                ' The pattern matches gpm_ followed by word characters, so tokens can be separated
                ' by any non-word character. Each NextMatch continues after the previous token.
                mtch = reg.Match(CStr(row.Cells("GameModesSupported").Value))
                Do Until mtch.Success = False
                    ' NameValueCollection keys compare case-insensitively, so GPM_CQ and gpm_cq
                    ' count as one entry and the first spelling is kept.
                    If orig.Get(mtch.Value) Is Nothing Then
                        orig.Add(mtch.Value, mtch.Value)
                    End If
                    mtch = mtch.NextMatch
                Loop
            Next

            ' Now, populate the data table for the combo
            Dim u As New DataTable
            Dim col As New DataColumn("GPM", GetType(System.String))
            u.Columns.Add(col)
            Dim x As Int16
            For x = 0 To orig.Count - 1
                Dim dr As DataRow = u.NewRow
                ' Indexing by position returns the value stored under the x-th key, which keeps
                ' insertion order.
                dr("GPM") = orig(x)
                u.Rows.Add(dr)
            Next
            Forms.frmMapList.ctlMapList.cboGPM.BeginUpdate() : Forms.frmMapList.ctlMapList.cboGPM.DataSource = u : Forms.frmMapList.ctlMapList.cboGPM.EndUpdate()
            ' Set Drop Down to GPM_CQ (if no maps are loaded)
            Try
                ' The mode comes from the live configuration when the server runs, otherwise from
                ' the first running-map row. If that lookup throws, for example because there are
                ' no rows, the Catch selects gpm_cq.
                Dim sGameMode As String = "gpm_cq"
                If svr.IsRunning Then
                    sGameMode = cfg.GPM
                Else
                    sGameMode = dsMaps.RunningMaps.Rows(0).Item("GameMode")
                End If

                ' Only non-daemon connections select a mode here. Daemon connections get their
                ' selection from the Activated handler.
                If cfg.ConnectionType <> ConnectionType.Daemon Then Forms.frmMapList.ctlMapList.cboGPM.Value = sGameMode
            Catch ex As Exception
                Forms.frmMapList.ctlMapList.cboGPM.Value = "gpm_cq"
            Finally
                ' Runs after each fill, whether or not a mode was selected.
                _ctlDashboard.SetButtonState(False)
            End Try
        Catch ex As Exception
            Log("ERROR in 2142CC.frmMapList.FillGPMDropDown - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only for daemon connections. It builds a distinct list of ModName values from the
    ''' all-maps grid, binds it to cboMods, and selects the daemon's reported mod or a fixed
    ''' default.
    ''' </summary>
    Public Shared Sub FillModDropDown()
        If cfg.ConnectionType <> ConnectionType.Daemon Then Exit Sub
        ' Try to populate mods from the daemon
        Dim orig As New Collections.Specialized.NameValueCollection

        Try
            ' First populate a string collection with all the mods supported from the server
            For Each row As Infragistics.Win.UltraWinGrid.UltraGridRow In Forms.frmMapList.ctlMapList.grdMapsAll.Rows
                ' Get returns Nothing for a key not yet seen, so each mod name is added once.
                If orig.Get(row.Cells("ModName").Value) Is Nothing Then
                    orig.Add(row.Cells("ModName").Value, row.Cells("ModName").Value)
                End If
            Next

            ' Now, populate the data table for the combo
            Dim u As New DataTable
            Dim col As New DataColumn("Mod", GetType(System.String))
            u.Columns.Add(col)
            Dim x As Int16
            For x = 0 To orig.Count - 1
                Dim dr As DataRow = u.NewRow
                dr("Mod") = orig(x)
                u.Rows.Add(dr)
            Next
            Forms.frmMapList.ctlMapList.cboMods.BeginUpdate() : Forms.frmMapList.ctlMapList.cboMods.DataSource = u : Forms.frmMapList.ctlMapList.cboMods.EndUpdate()
            Try
                ' Reads ModName from the first DaemonInfo row. An empty name and a failed lookup
                ' both select the same fixed default.
                Dim Modd As String = CStr(dsDaemonInfo.DaemonInfo.Rows(0).Item("ModName"))
                If Modd = "" Then
                    Forms.frmMapList.ctlMapList.cboMods.Value = "bf2142"
                Else
                    Forms.frmMapList.ctlMapList.cboMods.Value = Modd
                End If
            Catch ex As Exception
                Forms.frmMapList.ctlMapList.cboMods.Value = "bf2142"
            Finally
                _ctlDashboard.SetButtonState(False)
            End Try
            Try
                ' If the selection is still empty, falls back to the first listed mod. With an
                ' empty list, the row access throws and a message box is shown instead.
                If Forms.frmMapList.ctlMapList.cboMods.Value = "" Then Forms.frmMapList.ctlMapList.cboMods.Value = Forms.frmMapList.ctlMapList.cboMods.Rows(0).Cells(0).Value
            Catch ex As Exception
                MessageBox.Show("Mod Drop Down Error")
            End Try
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Globals.FillModDropDown - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Writes mode into the GameMode cell of every row of the given grid. The default is the
    ''' uppercase GPM_CQ.
    ''' </summary>
    Public Shared Sub SetConquestMode(ByVal grd As Infragistics.Win.UltraWinGrid.UltraGrid, Optional ByVal mode As String = "GPM_CQ")
        With grd
            Dim i As Int16
            For i = 0 To .Rows.Count - 1
                .Rows(i).Cells("GameMode").Value = mode
            Next
        End With
    End Sub
#End Region

    Private Sub frmMapList_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clears the shared reference that the shared helpers use to reach this form.
        Forms.frmMapList = Nothing
    End Sub

    Private Sub frmMapList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Runs while the form is closing, before Closed clears the shared form reference.
        ReorderRunningMapIDs()
    End Sub

End Class
