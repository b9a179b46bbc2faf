Imports System.Windows.Forms
Imports System.Threading
Partial Public Class cls_Threads
    ''' <summary>
    ''' Delegate types used with Form1.Invoke so that the worker thread in FillMapControl can hand
    ''' each grid step to the UI thread; each signature matches the method it wraps.
    ''' </summary>
    Private Delegate Sub dSetCursor()
    Private Delegate Sub dMergeMapControlDataset(ByVal ds As LorlaLio.BF2.Server.Data.dsdMapInfo)
    Private Delegate Sub dConvertMapNames()
    ''' <summary>
    ''' Selects the path GetCurrentMaplist takes: MapControl starts a background fill of the main
    ''' window's map grid, and MapListForm opens or refreshes the Map List child form.
    ''' </summary>
    Public Enum SendMapListToWhatControl
        MapControl
        MapListForm
    End Enum
    ''' <summary>
    ''' Shared Thread slots; none of them is assigned or started by the code here.
    ''' </summary>
    Public Shared _tPlayersSnapShot As Thread
    Public Shared _tServerSnapShot As Thread
    Public Shared _tWaitingForServerToStart As Thread
    Public Shared _tLoggingThread As Thread
    Public Shared _tChatThread As Thread


    ''' <summary>
    ''' Opens the VOIP settings child of Form1 only when both ManageProfiles and EditVOIPSettings
    ''' are held, and registers it in Forms.frmVOIP with a wait cursor. An already open "VOIP" form
    ''' is brought to the front instead of creating a second one.
    ''' </summary>
    Public Sub GetVOIPSettings()

        If HasRole(Roles.ManageProfiles) AndAlso HasRole(Roles.EditVOIPSettings) Then
            Dim frm As frmVOIPSettings
            Dim frmName As String = "VOIP"

            If DoesFormExist(frmName) Then
                Dim f As Form = GetFormPointer(frmName)
                f.BringToFront()
            Else
                frm = New frmVOIPSettings
                Forms.frmVOIP = frm
                frm.MdiParent = Forms.Form1

                ' The caption is the same string that DoesFormExist and GetFormPointer receive
                ' above.
                frm.Text = frmName
                frm.Cursor = Cursors.WaitCursor
                frm.Show()
            End If
        Else
            Log("You don't have Permission to Edit VOIP Settings!", LogType.Admin_Messages)
        End If
    End Sub

    ''' <summary>
    ''' Set once ShowGameInfoDataTable has bound the settings controls; nothing here resets it, so
    ''' later calls only merge data and refresh ticks.
    ''' </summary>
    Private Shared _boolControlsAreBoundtoServerSettingsAlready As Boolean

    ''' <summary>
    ''' Requires EditBF2GameSettings. A Daemon connection gets frmDaemonServerSettings2 and any
    ''' other connection gets frmServerSettings, each shown maximized as a child of Form1 with a
    ''' wait cursor. ForceRefresh is not read.
    ''' </summary>
    Public Shared Sub GetServerSettings(Optional ByVal ForceRefresh As Boolean = False)
        If Not HasRole(Roles.EditBF2GameSettings) Then
            Log("Unable to open the Settings form. You DO NOT HAVE ACCESS to this feature!", LogType.Admin_Messages)
            Return
        End If

        Dim frmName As String = "Settings"
        Try
            If DoesFormExist(frmName) Then
                Dim frm As Form = GetFormPointer(frmName)
                frm.BringToFront()
            Else
                If cfg.ConnectionType = ConnectionType.Daemon Then

                    Dim _frm As New frmDaemonServerSettings2()
                    Forms.frmDaemonServerSettings = _frm
                    _frm.MdiParent = Forms.Form1
                    _frm.Cursor = Cursors.WaitCursor
                    _frm.WindowState = FormWindowState.Maximized
                    _frm.Show()
                Else
                    Dim _frm As New frmServerSettings()
                    Forms.frmServerSettings = _frm
                    _frm.MdiParent = Forms.Form1
                    _frm.Cursor = Cursors.WaitCursor
                    _frm.WindowState = FormWindowState.Maximized
                    _frm.Show()
                End If

            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Threads.GetServerSettings - Daemon Error Loading Settings " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches game info with the current Comm token and merges it into
    ''' frmServerSettings.dsGameInfo. It binds the settings controls only on the first call, then
    ''' refreshes ticks, enables the tab control and clears the wait cursors set when the form
    ''' opened. It dereferences Forms.frmServerSettings, so the non-Daemon branch of
    ''' GetServerSettings must have run first. On an exception it only logs, which leaves both
    ''' cursors unchanged.
    ''' </summary>
    Public Shared Sub ShowGameInfoDataTable()
        Dim tmpTable As DataSet
        Try
            Dim strToken As String = Comm.Token

            tmpTable = Comm.Game.GetGameInfo(strToken)
            Forms.frmServerSettings.dsGameInfo.Merge(tmpTable)

            If Not _boolControlsAreBoundtoServerSettingsAlready Then

                Forms.frmServerSettings.Visible = True
                Forms.frmServerSettings.ctlServerSettings.BindControlsToServerSettings()
                _boolControlsAreBoundtoServerSettingsAlready = True
            End If
            Forms.frmServerSettings.ctlServerSettings.SetTicks()
            Forms.frmServerSettings.ctlServerSettings.UltraTabControl1.Enabled = True
            Forms.frmServerSettings.Cursor = Cursors.Default
            Forms.Form1.Cursor = Cursors.Default
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Threads.GetGameInfoDataTable" & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' For a Daemon connection, the grid fill is skipped while svr.IsRunning is false; the Map List
    ''' form path is not affected by this check.
    ''' </summary>
    Public Shared Sub GetCurrentMaplist(ByVal SendToWhatControl As SendMapListToWhatControl)
        If cfg.ConnectionType = ConnectionType.Daemon AndAlso SendToWhatControl = SendMapListToWhatControl.MapControl AndAlso Not svr.IsRunning Then
            Return
        End If
        Try

            If SendToWhatControl = SendMapListToWhatControl.MapControl Then

                ' The fetch runs off the UI thread, and IsBackground keeps this thread from
                ' holding the process open at exit.
                Dim t As New Thread(AddressOf FillMapControl)
                t.IsBackground = True
                t.Start()

            Else

                If HasRole(Roles.EditMapList) Then
                    ' An existing form is brought forward and its lists are reloaded through
                    ' GetMapLists; a newly created form gets no GetMapLists call here.
                    If Forms.frmMapList Is Nothing Then
                        Dim frm As New frmMapList
                        frm.Text = "Map List"
                        frm.MdiParent = Forms.Form1
                        Forms.frmMapList = frm
                        frm.Show()
                    Else
                        Dim frm As Form = GetFormPointer("Map List")
                        frm.BringToFront()
                        Forms.frmMapList.GetMapLists()
                    End If
                Else
                    Log("Unable to open the Map List. You do NOT HAVE ACCESS to the Map List!", LogType.Admin_Messages)

                End If
            End If


        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Threads.GetCurrentMaplist - " & ex.Message, LogType.App_Errors)
        End Try


    End Sub
    ''' <summary>
    ''' Empties the RunningMaps table that is the grid's data source, then merges the fetched
    ''' RunningMaps table into that table's parent DataSet. The grid therefore keeps its binding and
    ''' shows only the new rows.
    ''' </summary>
    Private Shared Sub MergeMapControlDataset(ByVal ds As LorlaLio.BF2.Server.Data.dsdMapInfo)
        Dim tmp As LorlaLio.BF2.Server.Data.dsdMapInfo.RunningMapsDataTable
        tmp = Forms.Form1.ctlMapChange.grdMaps.DataSource
        tmp.Clear()
        tmp.DataSet.Merge(ds.Tables("RunningMaps"))
    End Sub
    Private Shared Sub SetCursor()
        Forms.Form1.Cursor = Cursors.Default

    End Sub
    Private Shared Sub ConvertMapNames()
        ConvertMapNamesInGrid(_ctlMap.grdMaps)

    End Sub
    ''' <summary>
    ''' Replaces a MaxPlayers value of -1 with GetMapSize(), which is read once before the loop. For
    ''' example, if GetMapSize returns 64, a row holding -1 becomes 64 while a row holding 32 stays
    ''' 32. Because x is a Short, the loop suits fewer than 32768 rows.
    ''' </summary>
    Private Shared Sub SetMaxPlayers(ByVal grd As Infragistics.Win.UltraWinGrid.UltraGrid)
        Dim x As Short
        With grd
            Dim intSize As Short = GetMapSize()
            For x = 0 To .Rows.Count - 1
                If .Rows(x).Cells("MaxPlayers").Value = -1 Then
                    .Rows(x).Cells("MaxPlayers").Value = intSize
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Worker: fetches the running map list, then fills the map control on the UI thread.
    ''' </summary>
    Private Shared Sub FillMapControl()
        Try
            Dim ds As LorlaLio.BF2.Server.Data.dsdMapInfo = Comm.Map.GetMapList(Comm.Token)
            ' A fresh, empty typed table is bound on first use so that MergeMapControlDataset has
            ' a RunningMaps table to clear and fill.
            If Forms.Form1.ctlMapChange.grdMaps.DataSource Is Nothing Then
                Forms.Form1.Invoke(New dSetDataSource(AddressOf SetMapControlDataSource))
            End If
            ' Invoke waits for each call to finish, so the steps run in this order on the UI
            ' thread: merge, convert names, fill max players, show next map, restore the cursor.
            ' Name conversion and max players act on the rows the merge just placed.
            Forms.Form1.Invoke(New dMergeMapControlDataset(AddressOf MergeMapControlDataset), New Object() {ds})
            Forms.Form1.Invoke(New dConvertMapNames(AddressOf ConvertMapNames))
            Forms.Form1.Invoke(New dSetMaxPlayers(AddressOf SetMaxPlayers), New Object() {_ctlMap.grdMaps})
            Forms.Form1.Invoke(New dSetDataSource(AddressOf _ctlMap.ShowNextMap))
            Forms.Form1.Invoke(New dSetCursor(AddressOf SetCursor))
        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Threads.FillMapControl - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Waits like Thread.Join on the UI thread but keeps its messages flowing, so that the
    ''' worker's Form1.Invoke calls (log, status) run instead of blocking until the timeout.
    ''' </summary>
    Public Shared Function JoinPumping(ByVal t As Thread, ByVal ms As Integer) As Boolean
        ' The loop joins in 20 ms slices and pumps messages between them until a fixed deadline.
        ' With ms = 5000 it returns False after about five seconds, even if the thread is still
        ' running; True means the thread ended.
        Dim until As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do Until t.Join(20)
            If DateTime.Now > until Then Return False
            Application.DoEvents()
        Loop
        Return True
    End Function
    Private Delegate Sub dSetDataSource()
    Private Delegate Sub dSetMaxPlayers(ByVal grd As Infragistics.Win.UltraWinGrid.UltraGrid)
    Private Shared Sub SetMapControlDataSource()
        ' Binds the RunningMaps table of a new dsdMapInfo, and MergeMapControlDataset later
        ' reaches the dataset through that table's DataSet property.
        Forms.Form1.ctlMapChange.grdMaps.DataSource = New LorlaLio.BF2.Server.Data.dsdMapInfo().RunningMaps
    End Sub
    Private Shared Sub FillMapListControl()


    End Sub

    ''' <summary>
    ''' Requires ManageBanList. It keeps a single Ban List form in Forms.frmBanlist: the form is
    ''' created on the first call, and afterwards the form captioned "Ban List" is brought forward.
    ''' </summary>
    Public Shared Sub GetBanlist()
        If Not HasRole(Roles.ManageBanList) Then
            Log("Unable to Open the Ban List. You DO NOT HAVE ACCESS to the Ban List!", LogType.Admin_Messages)
            Exit Sub
        End If
        If Forms.frmBanlist Is Nothing Then
            Dim frm As New frmBanlist

            frm.Text = "Ban List"
            frm.MdiParent = Forms.Form1
            Forms.frmBanlist = frm
            frm.Show()
        Else
            Dim frm As Form = GetFormPointer("Ban List")
            frm.BringToFront()
        End If


    End Sub
    ''' <summary>
    ''' Uses the same single-instance pattern as the ban list, keyed on Forms.frmChat and the
    ''' caption "Chat", but with no role check.
    ''' </summary>
    Public Shared Sub GetChat()

        If Forms.frmChat Is Nothing Then
            Dim frm As New frmChat

            frm.Text = "Chat"
            frm.MdiParent = Forms.Form1
            Forms.frmChat = frm
            frm.Show()
        Else
            Dim frm As Form = GetFormPointer("Chat")
            frm.BringToFront()
        End If


    End Sub
End Class
