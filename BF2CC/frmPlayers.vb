' Shows the server's player list in a grid and runs admin actions on the player picked by
' right-click. A refresh calls UpdatePlayersGrid, which merges the shared player table into the
' form's dataset, removes players that have left, and then re-decorates each row with kit, team,
' rank and commander images. The grid is used as a lock object by the refresh, by the formatting
' pass and by the right-click handler. The right-click handler records the chosen row and sets
' _boolDontChangeRow, which pauses refreshes until the Action menu closes. Kill and switch
' commands hand their target to a worker thread through instance fields, then wait up to the
' configured timeout.
Imports LorlaLio.BF2.Server
Imports System.Threading

Partial Public Class frmPlayers
    Inherits System.Windows.Forms.Form

#Region "Constructors / Deconstructors"
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region "Variables"
    ''' <summary>
    ''' Grid row picked by the last right-click on a player row; every toolbar action reads its
    ''' PlayerID, Name, Team and Hash cells.
    ''' </summary>
    Public _SelectedPlayerRow As Infragistics.Win.UltraWinGrid.UltraGridRow
    ''' <summary>
    ''' Together with _playerID and _playerTeam, carries a command's target from KillPlayer or
    ''' SwitchPlayer to the worker thread each one starts, because the thread procedures take no
    ''' parameters.
    ''' </summary>
    Private _playerName As String
    Private _playerID As String
    Private _playerTeam As Integer
    ''' <summary>
    ''' Layout file under the XML folder beside the executable. Load reads it only if it exists, and
    ''' Closing writes it, so the user's column layout carries over between sessions.
    ''' </summary>
    Private Const _PlayersGridFileName As String = "PlayersGridFormat2293.xml"
#End Region

#Region "Enumerators"
    ''' <summary>
    ''' Each value is an index into ImageListKits, so the members must stay in step with the image
    ''' order. Index 9, used below for the commander icon, has no member here.
    ''' </summary>
    Private Enum PlayerKits
        AntiTank = 0
        Commander = 1
        Engineer = 2
        HeavyAssault = 3
        LightAssault = 4
        Medic = 5
        Sniper = 6
        SpecOps = 7
        Dead = 8

    End Enum


#End Region

#Region "Properties"
    ''' <summary>
    ''' Set when a player row is right-clicked and cleared when the Action menu closes. While it is
    ''' True, UpdatePlayersGrid returns without merging, so rows cannot shift or vanish under an
    ''' open menu.
    ''' </summary>
    Public _boolDontChangeRow As Boolean        'If True, dont change the _SelectedPlayerRow when right clicking a row

    ''' <summary>
    ''' Maps raw vehicle keys from the server to display names; SetVehicleName reads it for every
    ''' row. It is built once in Load.
    ''' </summary>
    Private _htVehicle As Hashtable
#End Region

#Region "Events"
    ''' <summary>
    ''' Do Form Load Stuff
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Private Sub frmPlayers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The vehicle table is built before the first refresh is requested, because FormatColumns
        ' looks up every row's vehicle in it.
        Dim clsgui As cls_GUI
        Dim FileName As String

        clsgui = New cls_GUI
        clsgui.SetupMenus("")

        _htVehicle = CreateVehicleHashTable()

        Try
            ' A missing or unreadable layout file is not fatal: the grid keeps its designer
            ' layout, and any error is only logged.
            FileName = System.Windows.Forms.Application.StartupPath & "\XML\" & _PlayersGridFileName

            If IO.File.Exists(FileName) = True Then
                Me.grdPlayers.DisplayLayout.LoadFromXml(FileName)
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.frmPlayers_Load - " & ex.Message, LogType.App_Errors)
        End Try

        ' Requests an immediate refresh so the grid fills without waiting for the next scheduled
        ' update.
        cls_Globals._clsRefreshPlayers.ManualRefresh()

    End Sub

    ''' <summary>
    ''' Update the DsPlayers Dataset, and then run the sub in charge of formatting
    ''' the columns to our liking :)
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Public Sub UpdatePlayersGrid()
        'Quick fix in case we close the form while a refresh is taking place
        If (cls_Globals.Forms.frmPlayers Is Nothing) Then Exit Sub

        ' Locks the grid, then the dataset. FormatColumns takes the grid lock again on the same
        ' thread, which Monitor allows because it is reentrant.
        Try
            SyncLock cls_Globals.Forms.frmPlayers.grdPlayers
                Try
                    ' The global reference is checked again inside the lock because Closing clears
                    ' it, possibly while this thread was waiting for the lock.
                    If cls_Globals.Forms.frmPlayers Is Nothing Then Exit Sub                 'incase user closes form prematurely
                    ' Skipping the merge keeps _SelectedPlayerRow pointing at the row the open
                    ' menu was built for. The Finally block still runs on this early exit.
                    If _boolDontChangeRow = True Then
                        Exit Sub
                    End If


                    If cls_Globals._dtPlayers IsNot Nothing Then
                        SyncLock cls_Globals.Forms.frmPlayers.DsPlayerList
                            cls_Globals.Forms.frmPlayers.grdPlayers.BeginUpdate()
                            cls_Globals.Forms.frmPlayers.grdPlayers.SuspendLayout()

                            ' Merge updates existing rows that share a primary key (ProfileID,
                            ' judging by the Rows.Find calls on that value) and appends new ones.
                            ' Players who have left stay in the table until the deletion step
                            ' below.
                            cls_Globals.Forms.frmPlayers.DsPlayerList.Merge(cls_Globals._dtPlayers)

                            'Check for Players that no longer exist :)
                            Dim al As ArrayList = PlayersToDelete()
                            ' For example, if the local table holds ProfileIDs 10, 11 and 12 and
                            ' the server table holds only 10 and 12, the list is {11} and only
                            ' that row is removed.
                            If al.Count > 0 Then
                                DeletePlayers(al)
                            End If

                            ' Marks the merged and removed rows as unchanged so the next merge
                            ' starts from a clean row state.
                            DsPlayerList.AcceptChanges()

                            'Format the Columns to our liking
                            FormatColumns()

                        End SyncLock

                    End If
                Catch threadEx As System.Threading.ThreadAbortException
                    ' Swallowed on purpose: aborting the refresh thread is a normal shutdown path,
                    ' and the Finally block still restores the cursors and layout.
                    Exit Sub                                        'normal, we are terminating the thread
                Catch ex As Exception
                    cls_Globals.Log("ERROR in 2142CC.frmPlayers.UpdatePlayersGrid - 1 " & ex.Message, LogType.App_Errors)
                Finally
                    ' Runs on every exit path, including the early Exit Subs above, so the wait
                    ' cursor set elsewhere is always cleared.
                    cls_Globals.Forms.Form1.Cursor = Cursors.Default
                    If cls_Globals.Forms.frmPlayers IsNot Nothing Then
                        cls_Globals.Forms.frmPlayers.Cursor = Cursors.Default
                        cls_Globals.Forms.frmPlayers.grdPlayers.ResumeLayout()
                        cls_Globals.Forms.frmPlayers.grdPlayers.EndUpdate()
                    End If

                End Try
            End SyncLock
        Catch ex As Exception
            ' Catches failures outside the inner block, such as a failure while taking the locks.
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.UpdatePlayersGrid - 2 " & ex.Message, LogType.App_Errors)

        End Try
    End Sub



    ''' <summary>
    ''' Return an array that lists the PlayerIDs that no longer exist
    ''' on the server and need to be removed from our local dataset
    ''' 
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Private Function PlayersToDelete() As ArrayList
        ' Makes a single pass over the local rows with one Select per row on the server table, so
        ' the cost grows with local rows times server rows.
        Try
            Dim alNonExistantPlayers As New ArrayList
            Dim dr As LorlaLio.BF2.Server.Data.dsdPlayerList.PlayerListRow
            Dim drows() As DataRow
            For Each dr In DsPlayerList.PlayerList.Rows
                ' ProfileID is put into the filter unquoted, which treats it as a number in the
                ' DataTable expression.
                drows = (cls_Globals._dtPlayers.Select("ProfileID = " & dr.ProfileID))
                If drows.Length = 0 Then
                    ' Only ProfileIDs are collected here; DeletePlayers resolves each one back to
                    ' a row through the primary key.
                    alNonExistantPlayers.Add(dr.ProfileID)
                End If
            Next
            Return alNonExistantPlayers
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.PlayersToDelete - " & ex.Message, LogType.App_Errors)
        End Try
    End Function


    ''' <summary>
    ''' Remove the Locally stored Player Rows that no longer exist on the server
    ''' 
    ''' </summary>
    ''' <param name="al"></param>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Private Sub DeletePlayers(ByVal al As ArrayList)
        ' Any exception, for example from Remove when Find returns no row, is logged and ends the
        ' loop, so later IDs in the list are not removed in that pass.
        Try
            Dim i As Int16
            Dim dr As LorlaLio.BF2.Server.Data.dsdPlayerList.PlayerListRow

            For i = 0 To al.Count - 1
                ' Rows.Find looks up by primary key, the same ProfileID values that
                ' PlayersToDelete collected.
                dr = CType(Me.DsPlayerList.PlayerList.Rows.Find(al(i)), LorlaLio.BF2.Server.Data.dsdPlayerList.PlayerListRow)
                Me.DsPlayerList.PlayerList.Rows.Remove(dr)
            Next


        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.DeletePlayers - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    ''' <summary>
    ''' Format all the Players Grid Columns to our liking :)
    ''' 
    ''' </summary>
    ''' <remarks>
    ''' 
    ''' </remarks>
    Private Sub FormatColumns()

        ' Takes the grid lock so that a right-click cannot read cell images or values in the
        ' middle of a formatting pass.
        SyncLock Me.grdPlayers
            Try
                Dim Kit As String
                Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow

                ' Every visible row is re-decorated on each refresh because the merge can change
                ' kit, team, rank or vehicle at any time.
                For Each r In grdPlayers.Rows
                    ' Dead players get the dead icon whatever their kit.
                    If r.Cells("IsAlive").Value = False Then
                        r.Cells("Name").Appearance.Image = Me.ImageListKits.Images(PlayerKits.Dead)
                    Else
                        'Set Appearance Image in Name Cell for Kit Type

                        If InStr(r.Cells("Kit").Value, "_") Then            'Is Valid Kit Infantry Player
                            ' Only the second segment is used. "xx_medic" splits into {"xx",
                            ' "medic"}, so Kit becomes "medic" and the Medic image is chosen.
                            Dim strKits() As String = Split(r.Cells("Kit").Text, "_")

                            If strKits(1) IsNot Nothing Then
                                Kit = strKits(1)


                                ' Several server spellings share one icon, for example "sniper"
                                ' and "recon". An unknown kit name matches no case and leaves the
                                ' previous image in place.
                                Select Case Kit.ToLower
                                    Case "specops"
                                        r.Cells("name").Appearance.Image = Me.ImageListKits.Images(PlayerKits.SpecOps)

                                    Case "sniper", "recon"
                                        r.Cells("name").Appearance.Image = Me.ImageListKits.Images(PlayerKits.Sniper)

                                    Case "antitank", "at", "anti-vehicle"
                                        r.Cells("name").Appearance.Image = Me.ImageListKits.Images(PlayerKits.AntiTank)

                                    Case "engineer"
                                        r.Cells("name").Appearance.Image = Me.ImageListKits.Images(PlayerKits.Engineer)

                                    Case "heavyassault", "support"
                                        r.Cells("name").Appearance.Image = Me.ImageListKits.Images(PlayerKits.HeavyAssault)

                                    Case "lightassault", "assault"
                                        r.Cells("name").Appearance.Image = Me.ImageListKits.Images(PlayerKits.LightAssault)

                                    Case "medic"
                                        r.Cells("name").Appearance.Image = Me.ImageListKits.Images(PlayerKits.Medic)

                                End Select
                            End If
                        Else
                            r.Cells("Name").Appearance.Image = Me.ImageListKits.Images(PlayerKits.Dead)

                        End If
                    End If

                    'Set Appearance Image in Team Cell for Team
                    If r.Cells("Team").Value = 1 Then
                        ' Passes the team's name string, not its number; SetTeamFlag picks the
                        ' flag from that name.
                        SetTeamFlag(r.Cells("Team"), cls_Globals.svr.Team1)
                    ElseIf r.Cells("Team").Value = 2 Then
                        SetTeamFlag(r.Cells("Team"), cls_Globals.svr.Team2)
                    End If

                    'Set Appearance Image in PlayerRank Cell for PlayerRank
                    SetRank(r.Cells("PlayerRank"))

                    'Set Vehicle Name
                    SetVehicleName(r.Cells("VehicleName"))


                    'Set Appearance Image in ID Cell for IsCommander
                    Try
                        If r.Cells("IsCommander").Value = True Then
                            ' Index 9 of the kit image list is the commander marker, one past the
                            ' last PlayerKits value.
                            r.Cells("PlayerID").Appearance.Image = Me.ImageListKits.Images(9)
                        Else
                            r.Cells("PlayerID").Appearance.Image = Nothing
                        End If
                    Catch ex As Exception
                        'If it throws an error, then it is not a Player Row (repeated Squad Headers)
                        'Ignore and let other code run (format other columns)
                    End Try

                    'Convert Secs into "01min 15sec" format for Connected Time and Idle Time
                    Try
                        ' IdleTime holds seconds. The formatted text goes into a separate Idle
                        ' column, so the raw value is kept for the next pass.
                        r.Cells("Idle").Value = cls_Globals.Secs2Mins(CType(r.Cells("IdleTime").Value, Integer), False, "##", "#0", "00")
                    Catch ex As Exception
                        cls_Globals.Log("ERROR in 2142CC.frmPlayers.FormatColumns - Idle Error - " & ex.Message, LogType.App_Errors)
                    End Try

                    Try
                        ' Connected time is the server wall timer minus the player's ConnectedAt
                        ' value. For example, a timer of 5000 and ConnectedAt of 4925 give 75
                        ' seconds.
                        r.Cells("Time").Value = cls_Globals.Secs2Mins(CInt(cls_Globals.svr.WallTimer - r.Cells("ConnectedAt").Value), False, "00", "00", "00")
                    Catch ex As Exception
                        cls_Globals.Log("ERROR in 2142CC.frmPlayers.FormatColumns - Time Error - " & ex.Message, LogType.App_Errors)
                    End Try


                    'Set Appearance Image in SquadID Cell for IsSquadLeader
                    Try
                        If r.Cells("IsSquadLeader").Value = False Then
                            ' Squad leaders are shown by bolding their squad ID rather than with
                            ' an image.
                            r.Cells("SquadID").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                        Else
                            r.Cells("SquadID").Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                        End If
                    Catch ex As Exception
                        cls_Globals.Log("ERROR in 2142CC.frmPlayers.FormatColumns - Squad Error - " & ex.Message, LogType.App_Errors)
                    End Try
                Next
            Catch ex As Exception

            End Try
        End SyncLock

    End Sub

    Private Sub SetRank(ByVal c As Infragistics.Win.UltraWinGrid.UltraGridCell)
        Try
            ' The rank value itself is used as the image index. Rank 5 shows image 5, so the rank
            ' image list must be ordered by rank number.
            c.Appearance.Image = Me.ImageListRanks.Images.Item(c.Value)
        Catch ex As Exception
            ' Any index that fails, such as a null or out-of-range rank, falls back to image 22.
            c.Appearance.Image = Me.ImageListRanks.Images.Item(22)      'Unknown Rank
        End Try
    End Sub

    Private Sub SetVehicleName(ByVal c As Infragistics.Win.UltraWinGrid.UltraGridCell)
        Try
            ' Overwrites the raw key with its display name. A Hashtable returns Nothing for a
            ' missing key, so an unlisted vehicle shows as blank. A null key throws and is logged.
            c.Value = Me._htVehicle(c.Value)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.SetVehicleName - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the flag by the team's lower-cased name, so "US" and "us" give the same image.
    ''' </summary>
    Private Sub SetTeamFlag(ByVal c As Infragistics.Win.UltraWinGrid.UltraGridCell, ByVal Team As String)
        Dim i As System.Drawing.Image
        Try
            ' A name that matches no case leaves i as Nothing, which clears the cell's image.
            Select Case LCase(Team)
                Case "us", "seal"
                    i = Me.ImageListFlags.Images.Item(0)
                Case "mec", "mecsf"
                    i = Me.ImageListFlags.Images.Item(1)
                Case "ch"
                    i = Me.ImageListFlags.Images.Item(2)
                Case "spetz"
                    i = Me.ImageListFlags.Images.Item(3)
                Case "sas"
                    i = Me.ImageListFlags.Images.Item(4)
                Case "chinsurgent"
                    i = Me.ImageListFlags.Images.Item(5)
                Case "meinsurgent"
                    i = Me.ImageListFlags.Images.Item(6)
                Case "eu"
                    i = Me.ImageListFlags.Images.Item(8)
                Case "pac"
                    i = Me.ImageListFlags.Images.Item(9)
            End Select


            c.Appearance.Image = i
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.SetTeamFlag - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Edit the Player's Grid Layout
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdPlayers_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdPlayers.InitializeLayout
        ' Captions are applied by column key. If any key is missing from the data source, the
        ' exception skips every caption after it.
        Try
            e.Layout.Bands(0).Columns("PlayerID").Header.Caption = "ID"
            e.Layout.Bands(0).Columns("Name").Header.Caption = "Name"
            e.Layout.Bands(0).Columns("Team").Header.Caption = "T"
            e.Layout.Bands(0).Columns("IsConnected").Header.Caption = "Connected"
            e.Layout.Bands(0).Columns("IsValid").Header.Caption = "Valid"
            e.Layout.Bands(0).Columns("IsRemote").Header.Caption = "Remote"
            e.Layout.Bands(0).Columns("IsAIPlayer").Header.Caption = "Bot"
            e.Layout.Bands(0).Columns("IsAlive").Header.Caption = "Alive"
            e.Layout.Bands(0).Columns("IsManDown").Header.Caption = "ManDown"
            e.Layout.Bands(0).Columns("ProfileID").Header.Caption = "ProID"
            e.Layout.Bands(0).Columns("IsFlagHolder").Header.Caption = "Flag Holder"
            e.Layout.Bands(0).Columns("IsSuicide").Header.Caption = "Suicide"
            e.Layout.Bands(0).Columns("TimeToSpawn").Header.Caption = "TTS"
            e.Layout.Bands(0).Columns("SquadID").Header.Caption = "SqID"
            e.Layout.Bands(0).Columns("IsSquadLeader").Header.Caption = "SqLdr"
            e.Layout.Bands(0).Columns("IsCommander").Header.Caption = "CMDR"
            e.Layout.Bands(0).Columns("SpawnGroup").Header.Caption = "SGrp"
            e.Layout.Bands(0).Columns("IPAddress").Header.Caption = "IP"
            e.Layout.Bands(0).Columns("Ping").Header.Caption = "Ping"
            e.Layout.Bands(0).Columns("Kills").Header.Caption = "K"
            e.Layout.Bands(0).Columns("Deaths").Header.Caption = "D"
            e.Layout.Bands(0).Columns("Score").Header.Caption = "S"
            e.Layout.Bands(0).Columns("TKs").Header.Caption = "TKs"
            e.Layout.Bands(0).Columns("DamageAssists").Header.Caption = "aD"
            e.Layout.Bands(0).Columns("PassengerAssists").Header.Caption = "aP"
            e.Layout.Bands(0).Columns("TargetAssists").Header.Caption = "aT"
            e.Layout.Bands(0).Columns("Revives").Header.Caption = "Re"
            e.Layout.Bands(0).Columns("TeamDamages").Header.Caption = "TD"
            e.Layout.Bands(0).Columns("TeamVehicleDamages").Header.Caption = "TVD"
            e.Layout.Bands(0).Columns("cpCaptures").Header.Caption = "cpC"
            e.Layout.Bands(0).Columns("cpDefends").Header.Caption = "cpD"
            e.Layout.Bands(0).Columns("cpAssists").Header.Caption = "cpA"
            e.Layout.Bands(0).Columns("cpNeutralizes").Header.Caption = "cpN"
            e.Layout.Bands(0).Columns("cpNeutralizeAssists").Header.Caption = "cpNA"
            e.Layout.Bands(0).Columns("Suicides").Header.Caption = "Sui"
            e.Layout.Bands(0).Columns("VehicleType").Header.Caption = "VT"
            e.Layout.Bands(0).Columns("Kit").Header.Caption = "Kit"
            e.Layout.Bands(0).Columns("ConnectedAt").Header.Caption = "Time"
            e.Layout.Bands(0).Columns("VehicleName").Header.Caption = "Vehicle"
            e.Layout.Bands(0).Columns("PlayerRank").Header.Caption = "R"
            ' SquadID was captioned above; this later assignment is the one that takes effect.
            e.Layout.Bands(0).Columns("SquadID").Header.Caption = "Sq"

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.grdPlayers_InitializeLayout - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub grdPlayers_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdPlayers.MouseDown
        ' Takes the grid lock so the selected row cannot change while a refresh is merging or
        ' formatting.
        SyncLock grdPlayers
            Try
                Dim sID As String
                Dim sName As String

                'Ensure all selections are evaluated in ToolClick method
                Dim KickMenu As Infragistics.Win.UltraWinToolbars.PopupMenuTool = CType(Me.ToolBar.Tools.Item("Warn"), Infragistics.Win.UltraWinToolbars.PopupMenuTool)
                KickMenu.SharedProps.Enabled = False

                Dim BanMenu As Infragistics.Win.UltraWinToolbars.PopupMenuTool = CType(Me.ToolBar.Tools.Item("Kick"), Infragistics.Win.UltraWinToolbars.PopupMenuTool)
                BanMenu.SharedProps.Enabled = False

                Dim WarnMenu As Infragistics.Win.UltraWinToolbars.PopupMenuTool = CType(Me.ToolBar.Tools.Item("Ban"), Infragistics.Win.UltraWinToolbars.PopupMenuTool)
                WarnMenu.SharedProps.Enabled = False

                Me.ToolBar.Tools.Item("Switch to").SharedProps.Enabled = False
                Me.ToolBar.Tools.Item("Ban Time").SharedProps.Enabled = False
                Me.ToolBar.Tools.Item("Get PB Screenshot").SharedProps.Enabled = False
                Me.ToolBar.Tools.Item("AddSlot").SharedProps.Enabled = False
                Me.ToolBar.Tools.Item("Player").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                Me.ToolBar.Tools.Item("Player").SharedProps.Caption = "Right Click a Player"
                Me.ToolBar.Tools.Item("Register Hash").SharedProps.Enabled = False
                Me.ToolBar.Tools.Item("Create Admin Account").SharedProps.Enabled = False

                Me.ToolBar.Tools.Item("Copy Hash").SharedProps.Visible = False

                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' Hit-tests the click point to find the grid element under the mouse, then
                    ' asks that element for its row and header context.
                    Dim uie As Infragistics.Win.UIElement = Me.grdPlayers.DisplayLayout.UIElement.ElementFromPoint(New Point(e.X, e.Y))
                    Dim r As Infragistics.Win.UltraWinGrid.UltraGridRow = CType(uie.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridRow)), Infragistics.Win.UltraWinGrid.UltraGridRow)
                    Dim h As Infragistics.Win.UltraWinGrid.ColumnHeader = CType(uie.GetContext(GetType(Infragistics.Win.UltraWinGrid.ColumnHeader)), Infragistics.Win.UltraWinGrid.ColumnHeader)


                    ' A header click also carries a row context, so the header check keeps
                    ' right-clicks on column headers from selecting a player.
                    If h Is Nothing AndAlso r IsNot Nothing Then
                        'Get the Name of the Selected Player
                        Me._SelectedPlayerRow = r
                        Me._boolDontChangeRow = True

                        sName = r.Cells("Name").Text
                        sID = CType(r.Cells("ProfileID").Value, String)
                        ' The global selection is resolved by ProfileID from the form's dataset,
                        ' so other forms can use the same player row.
                        cls_Globals._SelectedPlayerRow = DsPlayerList.PlayerList.Rows.Find(sID)

                        Me.ToolBar.Tools.Item("Player").SharedProps.Caption = sName
                        Me.ToolBar.Tools.Item("AddSlot").SharedProps.Caption = "Add " & sName & " to the Reserved Slots List"
                        Me.ToolBar.Tools.Item("Player").SharedProps.AppearancesSmall.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                        Me.ToolBar.Tools.Item("Player").SharedProps.Visible = True

                        ' The hash shown in the menu caption is the same value that Copy Hash
                        ' places on the clipboard.
                        Me.ToolBar.Tools.Item("Copy Hash").SharedProps.Caption = "Copy Hash: " & r.Cells("Hash").Value
                        Me.ToolBar.Tools.Item("Copy Hash").SharedProps.Visible = True

                        ' Hash registration and account creation are offered only to
                        ' administrators on a daemon connection. In every other case both tools
                        ' are hidden, not just disabled.
                        If cls_Globals.HasRole(Roles.Administrator) = True AndAlso cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
                            Me.ToolBar.Tools.Item("Register Hash").SharedProps.Enabled = True
                            Me.ToolBar.Tools.Item("Create Admin Account").SharedProps.Enabled = True
                        Else
                            Me.ToolBar.Tools.Item("Register Hash").SharedProps.Visible = False
                            Me.ToolBar.Tools.Item("Create Admin Account").SharedProps.Visible = False
                        End If

                        'If Selected Player is Team 1 then Switch to Team 2
                        'Else Switch to Team 1

                        Dim Team As String

                        ' The caption names the team the player would move to: team 1 shows Team2,
                        ' and any other value shows Team1. SwitchPlayerThread applies the same
                        ' rule for its log text.
                        If Me._SelectedPlayerRow.Cells("Team").Value = 1 Then
                            Team = cls_Globals.svr.Team2
                        Else
                            Team = cls_Globals.svr.Team1
                        End If


                        Me.ToolBar.Tools.Item("Switch to").SharedProps.Caption = "Switch to " & Team & " (On Next Death)"


                        'Enable Commands
                        Me.ToolBar.Tools.Item("Switch to").SharedProps.Enabled = True
                        Me.ToolBar.Tools.Item("Kill").SharedProps.Enabled = True
                        Me.ToolBar.Tools.Item("Get PB Screenshot").SharedProps.Enabled = True
                        Me.ToolBar.Tools.Item("AddSlot").SharedProps.Enabled = True

                        ' The tool keyed "Warn" is enabled for any selected player, with no role
                        ' check.
                        KickMenu.SharedProps.Enabled = True

                        ' The tool keyed "Kick" requires the Kick role. Without it, the tool gets
                        ' the first ImageList image and stays disabled.
                        If cls_Globals.HasRole(Roles.Kick) = False Then
                            BanMenu.SharedProps.AppearancesSmall.Appearance.Image = Me.ImageList.Images(0)
                            BanMenu.SharedProps.Enabled = False
                        Else
                            BanMenu.SharedProps.Enabled = True
                        End If

                        ' The tool keyed "Ban" and the Ban Time box require the Ban role.
                        If cls_Globals.HasRole(Roles.Ban) = False Then
                            WarnMenu.SharedProps.AppearancesSmall.Appearance.Image = Me.ImageList.Images(0)
                            WarnMenu.SharedProps.Enabled = False
                        Else
                            Me.ToolBar.Tools.Item("Ban Time").SharedProps.Enabled = True
                            WarnMenu.SharedProps.Enabled = True
                        End If


                    End If

                End If
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.frmPlayers.grdPlayers_MouseDown () - " & ex.Message, LogType.App_Errors)
            End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' Keys are the raw names the server reports. Hashtable keys are case-sensitive by default, so
    ''' a key spelled with different casing will not match. Hashtable.Add throws on a duplicate key,
    ''' so each key must appear once.
    ''' </summary>
    Private Function CreateVehicleHashTable() As Hashtable
        Dim sht As New Hashtable

        'Infantry Vehicle NameS
        sht.Add("unknown", "unknown")
        sht.Add("parachute", "Parachute")
        sht.Add("MultiPlayerFreeCamera", "Free Camera")

        'Vehicle Names
        sht.Add("as_ag", "Type 4 Doragon")
        sht.Add("as_secondposition", "Doragon Gunner")

        sht.Add("as_apc", "BTR-4 Romanov")
        sht.Add("as_apc_second_turret", "BTR-4 Romanov Gunner")
        sht.Add("as_apc_podcannon1_base", "BTR-4 Romanov Pod 1")
        sht.Add("as_apc_podcannon2_base", "BTR-4 Romanov Pod 2")
        sht.Add("as_apc_podcannon3_base", "BTR-4 Romanov Pod 3")
        sht.Add("as_apc_podcannon4_base", "BTR-4 Romanov Pod 4")

        ' Every seat of this vehicle, including its spawn variants, maps to one display name, so
        ' passengers show the vehicle rather than their seat.
        sht.Add("as_at_spawn", "BTR-20 Yastreb")
        sht.Add("as_at_second_pos_spawn", "BTR-20 Yastreb")
        sht.Add("as_at_Passenger3_Left_spawn", "BTR-20 Yastreb")
        sht.Add("as_at_Passenger3_Right_spawn", "BTR-20 Yastreb")
        sht.Add("as_at_third_pos_spawn", "BTR-20 Yastreb")
        sht.Add("as_at_passenger2_left_spawn", "BTR-20 Yastreb")
        sht.Add("as_at_passenger2_right_spawn", "BTR-20 Yastreb")

        sht.Add("as_at", "BTR-20 Yastreb")
        sht.Add("as_at_second_pos", "BTR-20 Yastreb")
        sht.Add("as_at_Passenger3_Left", "BTR-20 Yastreb")
        sht.Add("as_at_Passenger3_Right", "BTR-20 Yastreb")
        sht.Add("as_at_third_pos", "BTR-20 Yastreb")
        sht.Add("as_at_passenger2_left", "BTR-20 Yastreb")
        sht.Add("as_at_passenger2_right", "BTR-20 Yastreb")

        sht.Add("as_fav", "UAZ-8 Ocelat")
        sht.Add("as_fav_secondposition", "UAZ-8 Ocelat Gunner")
        sht.Add("as_fav_openposition", "UAZ-8 Ocelat Rear")

        sht.Add("as_heavy_mech", "T-39 Bogatyr")
        sht.Add("as_heavy_mech_secondaryposition", "T-39 Bogatyr Gunner")

        sht.Add("as_tank", "Type 32 Nekomata")
        sht.Add("as_tank__secondpos", "Type 32 Nekomata Gunner")

        sht.Add("eu_at_spawn", "UD-12 Shepherd")
        sht.Add("eu_at_l_gunner_spawn", "UD-12 Shepherd")
        sht.Add("eu_at_r_gunner_spawn", "UD-12 Shepherd")
        sht.Add("eu_at_passenger3_left_spawn", "UD-12 Shepherd")
        sht.Add("eu_at_passenger3_right_spawn", "UD-12 Shepherd")
        sht.Add("eu_at_passenger2_left_spawn", "UD-12 Shepherd")
        sht.Add("eu_at_passenger2_right_spawn", "UD-12 Shepherd")

        sht.Add("eu_at", "UD-12 Shepherd")
        sht.Add("eu_at_l_gunner", "UD-12 Shepherd")
        sht.Add("eu_at_r_gunner", "UD-12 Shepherd")
        sht.Add("eu_at_passenger3_left", "UD-12 Shepherd")
        sht.Add("eu_at_passenger3_right", "UD-12 Shepherd")
        sht.Add("eu_at_passenger2_left", "UD-12 Shepherd")
        sht.Add("eu_at_passenger2_right", "UD-12 Shepherd")

        sht.Add("eu_apc", "AMV-2 Groundhog")
        sht.Add("eu_apc_second_turret", "AMV-2 Groundhog Gunner")
        sht.Add("eu_apc_podcannon1", "AMV-2 Groundhog Pod 1")
        sht.Add("eu_apc_podcannon2", "AMV-2 Groundhog Pod 2")
        sht.Add("eu_apc_podcannon3", "AMV-2 Groundhog Pod 3")
        sht.Add("eu_apc_podcannon4", "AMV-2 Groundhog Pod 4")

        sht.Add("eu_fav", "MK-15 Bandit")
        sht.Add("eu_fav_secondposition", "MK-15 Bandit Gunner")
        sht.Add("eu_fav_openposition", "MK-15 Bandit Rear")

        sht.Add("eu_tank", "A-8 Tiger")
        sht.Add("eu_tank_cupolabase", "A-8 Tiger Gunner")

        sht.Add("us_ag", "UD-6 Talon")
        sht.Add("us_ag_tad", "UD-6 Talon Gunner")

        sht.Add("us_heavy_mech", "L5 Riesig")
        sht.Add("us_heavy_mech_secondaryposition", "L5 Riesig Gunner")

        'Titan Vehicles
        sht.Add("eu_groundcanone3_hub", "Titan Ground Cannon")
        sht.Add("eu_groundcanone3_01_hub", "Titan Ground Cannon")
        sht.Add("eu_groundcanone3_02_hub", "Titan Ground Cannon")
        sht.Add("eu_groundcanone3_03_hub", "Titan Ground Cannon")
        sht.Add("eu_aacannon_01_hub", "Titan AA Cannon")
        sht.Add("eu_aacannon_hub", "Titan AA Cannon")
        sht.Add("as_aacannon_00_hub", "Titan Ground Cannon")
        sht.Add("as_aacannon_01_hub", "Titan Ground Cannon")
        sht.Add("as_groundcanone3_00_hub", "Titan Ground Cannon")
        sht.Add("as_groundcanone3_01_hub", "Titan Ground Cannon")
        sht.Add("as_groundcanone3_02_hub", "Titan AA Cannon")
        sht.Add("as_groundcanone3_03_hub", "Titan AA Cannon")

        ' Debug
        sht.Add("us_soldier", "")
        sht.Add("us_heavy_soldier", "")
        sht.Add("us_light_soldier", "")
        sht.Add("mec_soldier", "")
        sht.Add("mec_light_soldier", "")
        sht.Add("mec_heavy_soldier", "")
        sht.Add("ch_soldier", "")
        sht.Add("ch_light_soldier", "")
        sht.Add("ch_heavy_soldier", "")

        Return sht
    End Function

    Private Sub ToolBar_AfterToolCloseup(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolDropdownEventArgs) Handles ToolBar.AfterToolCloseup
        Try
            ' Closing the Action menu ends the selection hold that the right-click started, so
            ' refreshes resume.
            If e.Tool.Key = "Action" Then
                Me._boolDontChangeRow = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolBar_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles ToolBar.ToolClick
        ' Player commands in the first block all act on _SelectedPlayerRow, so they use the row
        ' captured at the last right-click even if the grid has changed since.
        Try
            Select Case e.Tool.Key
                Case "Kill"
                    ' Runs through KillPlayer, which waits on a worker thread up to the configured
                    ' timeout before it returns.
                    KillPlayer(CInt(_SelectedPlayerRow.Cells("PlayerID").Value), _SelectedPlayerRow.Cells("Name").Value)

                Case "Switch to"
                    SwitchPlayer(CInt(_SelectedPlayerRow.Cells("PlayerID").Value), CInt(_SelectedPlayerRow.Cells("Team").Value), _SelectedPlayerRow.Cells("Name").Value)

                Case "Stats"
                    MessageBox.Show("Do Stats Here. [Not Supported Yet]")

                Case "3 Second Freefall"
                    ' The last argument is passed straight to FlingPlayer and differs for each
                    ' freefall length.
                    Comm.Player.FlingPlayer(Comm.Token, CInt(_SelectedPlayerRow.Cells("PlayerID").Value), 100)

                Case "10 Second Freefall"
                    Comm.Player.FlingPlayer(Comm.Token, CInt(_SelectedPlayerRow.Cells("PlayerID").Value), 333)

                Case "20 Second Freefall"
                    Comm.Player.FlingPlayer(Comm.Token, CInt(_SelectedPlayerRow.Cells("PlayerID").Value), 667)

                Case "30 Second Freefall"
                    Comm.Player.FlingPlayer(Comm.Token, CInt(_SelectedPlayerRow.Cells("PlayerID").Value), 1000)

                Case "AddSlot"
                    Try
                        Comm.ReservedSlots.AddName(Comm.Token, _SelectedPlayerRow.Cells("Name").Value)
                        cls_Globals.Log(_SelectedPlayerRow.Cells("Name").Value & " added to the Reserved Slots List.", LogType.Admin_Messages)

                        If cls_Globals.Forms.frmSlots IsNot Nothing Then
                            ' Refreshes the reserved-slot form only when it is open.
                            frmSlots.RefreshSlots()
                        End If
                    Catch ex As Exception
                        cls_Globals.Log("ERROR adding " & _SelectedPlayerRow.Cells("Name").Value & " to the Reserved Slots List.", LogType.App_Errors)
                    End Try

                Case "Mini-Map Screenshot"
                    Dim s As String
                    s = Comm.PunkBuster.RequestScreenshot(Comm.Token, _SelectedPlayerRow.Cells("Name").Value, 320, 240, 95, 5, 1)
                    cls_Globals.Log(s, LogType.App_Errors)

                Case "Center Screenshot"

                Case "Copy Hash"
                    Clipboard.SetDataObject(_SelectedPlayerRow.Cells("Hash").Value, True)

                Case "Register Hash"
                    ' Registration is refused while the admin accounts form holds unapplied edits,
                    ' judged by its Apply button being enabled. The Exit Sub also skips the warn,
                    ' kick and ban handling below.
                    If Not cls_Globals.Forms.frmUsers Is Nothing AndAlso cls_Globals.Forms.frmUsers.btnApplyChanges.Enabled Then
                        Dim msg As String
                        Dim ret As DialogResult
                        msg = "You have UNAPPLIED CHANGES in your Admin Accounts Form." & vbNewLine & _
                        "You can only register an admin's hash once you APPLY or CANCEL" & vbNewLine & _
                        "these changes. Please go to the Admin Accounts form and click" & vbNewLine & _
                        "Apply or Cancel Changes and then retry registering this admin's hash."

                        ret = MessageBox.Show(msg, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Question)
                        cls_Globals.Forms.frmUsers.BringToFront()
                        Exit Sub
                    Else

                        Dim f As New frmRegisterHash
                        f.AdminName = _SelectedPlayerRow.Cells("Name").Value
                        f.Hash = _SelectedPlayerRow.Cells("Hash").Value
                        ' Opened modally over the main form; frmRegisterHash receives the selected
                        ' player's name and hash.
                        f.ShowDialog(cls_Globals.Forms.Form1)
                    End If

                Case "Create Admin Account"
                    AddNewAdmin(_SelectedPlayerRow.Cells("Name").Value, _SelectedPlayerRow.Cells("Hash").Value)

            End Select
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.ToolBar_ToolClick - " & ex.Message, LogType.App_Errors)
        End Try


        ' Runs after the first block for every tool click. Only tools whose Tag is warn, kick or
        ' ban do anything here.
        Try
            If e.Tool.Key = "Custom" Then
                Dim t As Infragistics.Win.UltraWinToolbars.TextBoxTool = CType(e.Tool, Infragistics.Win.UltraWinToolbars.TextBoxTool)
                ' Free-text reasons are prefixed with placeholder tokens. With "camping" typed,
                ' the reason sent is "<Action> <Player> camping".
                Dim s As String = "<Action> <Player> "

                Select Case e.Tool.InstanceProps.Tag
                    Case "warn"
                        cls_Globals.PerformPlayerAction(cls_PlayerAction.PlayerAction.Warn, s & t.Text, 0)

                    Case "kick"
                        cls_Globals.PerformPlayerAction(cls_PlayerAction.PlayerAction.kick, s & t.Text, 0)

                    Case "ban"
                        ' Ban length comes from GetBanTime, which returns seconds, while warn and
                        ' kick pass 0.
                        cls_Globals.PerformPlayerAction(cls_PlayerAction.PlayerAction.Ban, s & t.Text, GetBanTime)

                End Select

                ' Clears the typed reason after it is used.
                t.Text = ""

            Else
                Select Case e.Tool.InstanceProps.Tag
                    Case "warn"
                        ' Preset reasons are looked up by the clicked tool's key, so each preset
                        ' tool's key must exist in the reason table.
                        cls_Globals.PerformPlayerAction(cls_PlayerAction.PlayerAction.Warn, cls_Globals._KickReasonsHashTable(e.Tool.Key), 0)

                    Case "kick"
                        cls_Globals.PerformPlayerAction(cls_PlayerAction.PlayerAction.kick, cls_Globals._KickReasonsHashTable(e.Tool.Key), 0)

                    Case "ban"
                        cls_Globals.PerformPlayerAction(cls_PlayerAction.PlayerAction.Ban, cls_Globals._KickReasonsHashTable(e.Tool.Key), GetBanTime)

                End Select
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.ToolBar_ToolClick - Unable to perform: '" & e.Tool.InstanceProps.Tag & "' - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub AddNewAdmin(ByVal username As String, ByVal hash As String)
        Try
            ' Refused while the accounts form has unsaved edits, judged by its Cancel button being
            ' enabled.
            If cls_Globals.Forms.frmUsers IsNot Nothing AndAlso cls_Globals.Forms.frmUsers.btnCancelChanges.Enabled Then
                Dim msg As String
                msg = "You have made changes to your user accounts form." & vbNewLine & _
                        "You must Save or Cancel these changes before you can" & vbNewLine & _
                        "use this feature to add a new user account."

                MessageBox.Show(msg, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                cls_Globals.Forms.frmUsers.BringToFront()

                Exit Sub
            End If

            Dim ds As LorlaLio.BF2.Server.Data.dsdUsers
            Dim r1 As LorlaLio.BF2.Server.Data.dsdUsers.UsersRow
            Dim r2() As LorlaLio.BF2.Server.Data.dsdUsers.UsersRow
            Dim r3() As LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesRow
            Dim r4 As LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesRow
            Dim msg2 As String = "ERROR: Unable to create a new user account."
            Dim password As String

            ' InputBox returns an empty string on Cancel, so cancelling and entering a blank
            ' password both stop here.
            password = InputBox("Enter a PW for this user account:", "Create a New User Account")

            If password.Trim.Length = 0 Then Exit Sub

            ' The role check comes after the password prompt, so a user without the role is told
            ' only after entering a password.
            If cls_Globals.HasRole(Roles.Administrator) = False Then
                msg2 = "You do not have permission to Add User accounts!" & vbNewLine & _
                "Only top level Administrators can create user accounts."
                MessageBox.Show(msg2, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Works on a fresh copy of the user data fetched from the server, not on the accounts
            ' form's data.
            ds = Comm.User.GetUsers(Comm.Token)

            'Create a blank UserAccount Row
            r1 = ds.Users.NewUsersRow

            'See if a user account already exists
            r2 = ds.Users.Select("Username = '" & username.Replace("'", "''") & "'")      'Play it safe if name has single quotes inside
            If r2.Length > 0 Then
                msg2 = msg2 & vbNewLine & "A user account already exists for: " & username
                MessageBox.Show(msg2, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                cls_Globals.Log(msg2.Replace(vbNewLine, ""), LogType.App_Errors)
                Exit Sub
            End If

            r4 = ds.UserProperties.NewUserPropertiesRow

            ' The hash must be unique across all accounts, not only among accounts with this
            ' username.
            r3 = ds.UserProperties.Select("PropName = 'Hash' AND PropValue = '" & hash.Replace("'", "''") & "'")
            If r3.Length > 0 Then
                msg2 = msg2 & vbNewLine & "An account already exists with the same CD-Key Hash"
                MessageBox.Show(msg2, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                cls_Globals.Log(msg2.Replace(vbNewLine, ""), LogType.App_Errors)
                Exit Sub
            End If

            r1.Username = username
            ' The stored password is trimmed, while the message and the log mask below use the
            ' password as typed.
            r1.Password = password.Trim
            r1.Notes = "(" & username & ")"
            r1.GroupName = "Administrators"
            r1.IsEnabled = True

            ds.Users.AddUsersRow(r1)

            r4.Username = username
            r4.PropName = "Hash"
            r4.PropValue = hash

            ds.UserProperties.AddUserPropertiesRow(r4)


            ' Accepting changes marks the new rows as unchanged before the dataset is sent to the
            ' server.
            ds.AcceptChanges()

            ' Save to server
            Comm.User.SaveUsers(Comm.Token, ds)

            msg2 = "Successfully Created a New User Account!" & vbNewLine & vbNewLine & _
            "Username: " & username & vbNewLine & _
            "Password: " & password & vbNewLine & _
            "Hash: " & hash & vbNewLine & _
            "User Group: Administrators" & vbNewLine & vbNewLine & _
            username & " is also registered to utilize In-Game Admin commands."

            If cls_Globals.Forms.frmUsers IsNot Nothing Then
                ' Makes the open accounts form reload from the server so it shows the new account.
                cls_Globals.Forms.frmUsers.LoadUserAccountsFromDaemon = True
                frmUsers.LoadUsersForm(False)
            End If

            MessageBox.Show(msg2, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' The password line is replaced by asterisks before logging. The replacement uses the
            ' same untrimmed text that built msg2, so the match holds.
            cls_Globals.Log(msg2.Replace("Password: " & password & vbNewLine, "Password: ********" & vbNewLine), LogType.Admin_Messages)

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.AddNewAdmin - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the ban length in seconds. The minutes are clamped to the server's maximum ban time,
    ''' and 0 stands for a permanent ban.
    ''' </summary>
    Private Function GetBanTime() As Integer
        Dim intMinutes As Integer

        Try
            'If we haven't already got it the MaxBanTime from the current session's props... get it now :)
            If cls_Globals.cfg.MaxBanTime = -1 Then              'Has not yet been initialized
                Dim ds As DataSet = Comm.Session.GetProperties(Comm.Token)
                Dim dr As DataRow

                'Get the Max Ban Time
                For Each dr In ds.Tables(0).Rows
                    If dr.Item("PropName") = "p_MaxBanTime" Then
                        ' Converted through Int16, so the maximum must fit in that range.
                        cls_Globals.cfg.MaxBanTime = CType(dr.Item("PropValue"), Int16)

                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.GetBanTime - Unable to Get Max Ban Time - " & ex.Message, LogType.App_Errors)
        End Try

        Try
            Dim t As Infragistics.Win.UltraWinToolbars.TextBoxTool = CType(Me.ToolBar.Tools.Item("Ban Time"), Infragistics.Win.UltraWinToolbars.TextBoxTool)

            If IsNumeric(t.Text.Trim) Then
                'Enforce MaxBanTime here

                If cls_Globals.cfg.MaxBanTime > 0 Then
                    If cls_Globals.cfg.MaxBanTime < CInt(t.Text.Trim) Then           'if maxban time is less than requested ban time...set to max ban time
                        intMinutes = cls_Globals.cfg.MaxBanTime
                    Else
                        intMinutes = CInt(t.Text.Trim)
                    End If
                Else                'Set to 0 (Perm) - No Limits
                    intMinutes = CInt(t.Text)
                End If


                ' A request for a permanent ban (0) is turned into the maximum whenever a positive
                ' cap exists, so capped users cannot ban permanently.
                If intMinutes = 0 Then
                    If cls_Globals.cfg.MaxBanTime > 0 Then
                        intMinutes = cls_Globals.cfg.MaxBanTime
                    End If
                End If
            Else
                'The user has entered a non-Numeric Value :(
                'Yes - Initialize the last set/applied MaxBanTime setting
                intMinutes = cls_Globals.cfg.MaxBanTime
                ' An unread cap of -1 is treated as 0, which is permanent.
                If intMinutes < 0 Then intMinutes = 0

                Dim s As String

                ' A non-numeric entry falls back to the cap (Perm when there is none or it is
                ' unknown), and the fallback is written back into the box.
                If intMinutes = 0 Then
                    s = "Perm"
                Else
                    s = intMinutes.ToString() & " Minutes"
                End If

                MessageBox.Show("You Must Enter a Numeric Number!" & vbNewLine & _
                                "Ban Time Being set to : " & s, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Writes the fallback back into the Ban Time box so the next ban uses it without
                ' another prompt.
                t.Text = intMinutes.ToString
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.GetBanTime - " & ex.Message, LogType.App_Errors)
        End Try

        ' For example, 60 minutes returns 3600.
        Return intMinutes * 60
    End Function

    Private Sub KillPlayer(ByVal ID As Integer, ByVal Name As String)
        Try
            Dim th As Thread

            ' The target is stored in fields first, because KillPlayerThread reads them once it
            ' starts.
            Me._playerName = Name
            Me._playerID = CStr(ID)

            th = New Thread(AddressOf KillPlayerThread)

            th.IsBackground = True
            th.Start()
            ' Join blocks the calling thread for up to the configured timeout. On timeout only a
            ' status message and a log entry are produced; the background thread is left running.
            If Not th.Join(cls_Globals.cfg.Timeout) Then
                Dim sErrorMesg As String = "Unable to Kill " & Name & " - Command Timed Out"
                cls_Globals.SetStatusText(sErrorMesg, True, 3000)
                cls_Globals.Log(sErrorMesg, LogType.App_Errors)

            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.KillPlayer - " & ex.Message, LogType.App_Errors)

        End Try
    End Sub


    Private Sub KillPlayerThread()
        Try
            ' Copies the shared fields into locals at once, so a later command that overwrites
            ' them does not change this call's target.
            Dim sPlayername As String = Me._playerName
            Dim iPlayerID As Integer = CInt(Me._playerID)

            Comm.Player.KillPlayer(Comm.Token, iPlayerID)
            Dim s As String = "Killed """ & sPlayername & """"

            cls_Globals.SetStatusText(s, True, 3000)
            cls_Globals.Log(s, LogType.Admin_Messages)


        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.KillPlayerThread - " & ex.Message, LogType.App_Errors)

        End Try
    End Sub

    ''' <summary>
    ''' Same hand-off pattern as KillPlayer, with the player's current team added so the worker can
    ''' name the destination team.
    ''' </summary>
    Private Sub SwitchPlayer(ByVal ID As Integer, ByVal Team As Integer, ByVal Name As String)

        Try
            Dim th As Thread

            Me._playerTeam = Team
            Me._playerID = CStr(ID)
            Me._playerName = Name

            th = New Thread(AddressOf SwitchPlayerThread)

            th.IsBackground = True
            th.Start()
            ' The wait pumps messages: the thread logs through Form1.Invoke.
            If Not cls_Threads.JoinPumping(th, cls_Globals.cfg.Timeout) Then
                Dim sErrorMesg As String = "Unable to Switch """ & Name & """ Command Timed Out"
                cls_Globals.SetStatusText(sErrorMesg, True, 3000)

            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.SwitchPlayer - " & ex.Message, LogType.App_Errors)

        End Try

    End Sub

    Private Sub SwitchPlayerThread()
        Try
            Dim sName As String
            Dim sTeam As String
            Dim iTeam As Integer
            Dim iPlayerID As Integer


            sName = Me._playerName
            iTeam = Me._playerTeam
            iPlayerID = CInt(Me._playerID)

            ' Team 1 goes to Team2, and any other value goes to Team1, matching the menu caption
            ' built on right-click.
            If iTeam = 1 Then sTeam = cls_Globals.svr.Team2 Else sTeam = cls_Globals.svr.Team1

            ' The call sends only the player ID; the team chosen above is used only for the status
            ' and log text.
            Comm.Player.SwitchPlayer(Comm.Token, iPlayerID)

            Dim s As String = "Switched """ & sName & """ to " & sTeam
            cls_Globals.SetStatusText(s, True, 3000)
            cls_Globals.Log(s, LogType.Admin_Messages)

            'Force an Update
            cls_Globals._clsRefreshPlayers.ManualRefresh()

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.SwitchPlayerThread - " & ex.Message, LogType.App_Errors)

        End Try

    End Sub


    ''' <summary>
    ''' Save our Layout and Exit
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmPlayers_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Cleared first so a refresh running on another thread sees Nothing and returns early
            ' instead of touching a closing form.
            cls_Globals.Forms.frmPlayers = Nothing

            'Save Layout
            Me.grdPlayers.DisplayLayout.SaveAsXml(System.Windows.Forms.Application.StartupPath & "\XML\" & _PlayersGridFileName)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPlayers.frmPlayers_Closing - " & ex.Message, LogType.App_Errors)

        End Try
    End Sub


    Private Sub grdPlayers_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPlayers.MouseLeave
    End Sub
#End Region


End Class
