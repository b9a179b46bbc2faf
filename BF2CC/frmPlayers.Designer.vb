Partial Class frmPlayers
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolBar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmPlayers_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPlayers_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPlayers_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmPlayers_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ImageListFlags As System.Windows.Forms.ImageList
    Friend WithEvents ImageListKits As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ImageListRanks As System.Windows.Forms.ImageList
    Friend WithEvents grdPlayers As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DsPlayerList As LorlaLio.BF2.Server.Data.dsdPlayerList

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPlayers))
        Dim OptionSet1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("Columns")
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("tlb")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Action")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Columns")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PlayersGridColumns")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Action")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Player")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Copy Hash")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Warn")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Kick")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Ban")
        Dim TextBoxTool1 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("Ban Time")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Get PB Screenshot")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Kill")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Switch to")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Punish")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Fling")
        Dim PopupMenuTool10 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Message")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddSlot")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Register Hash")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Admin Account")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Stats")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Player")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Warn")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool12 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Kick")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool13 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Ban")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool14 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Punish")
        Dim PopupMenuTool15 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Message")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Stats")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ColumnCaption", "Columns")
        Dim PopupMenuTool16 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PlayersGridColumns")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Kill")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Switch to")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool17 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Fling")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("3 Second Freefall")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("10 Second Freefall")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("20 Second Freefall")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("30 Second Freefall")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("3 Second Freefall")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("10 Second Freefall")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("20 Second Freefall")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("30 Second Freefall")
        Dim TextBoxTool2 As Infragistics.Win.UltraWinToolbars.TextBoxTool = New Infragistics.Win.UltraWinToolbars.TextBoxTool("Ban Time")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool18 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Get PB Screenshot")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mini-Map Screenshot")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Center Screenshot")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Mini-Map Screenshot")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Center Screenshot")
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("AddSlot")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Register Hash")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Copy Hash")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Admin Account")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("PlayerList", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PlayerID")
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Name")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Team")
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsConnected")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsValid")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsRemote")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsAIPlayer")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsAlive")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsManDown")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ProfileID")
        Dim UltraGridColumn11 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsFlagHolder")
        Dim UltraGridColumn12 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsSuicide")
        Dim UltraGridColumn13 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TimeToSpawn")
        Dim UltraGridColumn14 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SquadID")
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn15 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsSquadLeader")
        Dim UltraGridColumn16 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IsCommander")
        Dim UltraGridColumn17 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("SpawnGroup")
        Dim UltraGridColumn18 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IPAddress")
        Dim UltraGridColumn19 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Ping")
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn20 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kills")
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn21 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Deaths")
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn22 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Score")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn23 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TKs")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn24 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DamageAssists")
        Dim UltraGridColumn25 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PassengerAssists")
        Dim UltraGridColumn26 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TargetAssists")
        Dim UltraGridColumn27 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Revives")
        Dim UltraGridColumn28 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TeamDamages")
        Dim UltraGridColumn29 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TeamVehicleDamages")
        Dim UltraGridColumn30 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cpCaptures")
        Dim UltraGridColumn31 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cpDefends")
        Dim UltraGridColumn32 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cpAssists")
        Dim UltraGridColumn33 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cpNeutralizes")
        Dim UltraGridColumn34 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("cpNeutralizeAssists")
        Dim UltraGridColumn35 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Suicides")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn36 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VehicleType")
        Dim UltraGridColumn37 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Kit")
        Dim UltraGridColumn38 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("ConnectedAt")
        Dim UltraGridColumn39 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VehicleName")
        Dim UltraGridColumn40 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("PlayerRank")
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn41 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MapPosition")
        Dim UltraGridColumn42 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("IdleTime", -1, Nothing, 0, Infragistics.Win.UltraWinGrid.SortIndicator.Ascending, False)
        Dim UltraGridColumn43 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Hash")
        Dim UltraGridColumn44 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TKsPunished")
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn45 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TimesPunished")
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn46 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TimesForgiven")
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn47 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Idle", 0)
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridColumn48 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Time", 1)
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim RowLayout1 As Infragistics.Win.UltraWinGrid.RowLayout = New Infragistics.Win.UltraWinGrid.RowLayout("New Players Grid")
        Dim RowLayoutColumnInfo1 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("PlayerID", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo2 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Name", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo3 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Team", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo4 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsConnected", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo5 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsValid", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo6 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsRemote", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo7 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsAIPlayer", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo8 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsAlive", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo9 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsManDown", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo10 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("ProfileID", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo11 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsFlagHolder", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo12 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsSuicide", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo13 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("TimeToSpawn", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo14 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("SquadID", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo15 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsSquadLeader", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo16 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IsCommander", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo17 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("SpawnGroup", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo18 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IPAddress", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo19 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Ping", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo20 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Kills", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo21 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Deaths", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo22 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Score", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo23 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("TKs", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo24 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("DamageAssists", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo25 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("PassengerAssists", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo26 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("TargetAssists", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo27 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Revives", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo28 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("TeamDamages", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo29 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("TeamVehicleDamages", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo30 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("cpCaptures", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo31 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("cpDefends", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo32 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("cpAssists", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo33 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("cpNeutralizes", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo34 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("cpNeutralizeAssists", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo35 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Suicides", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo36 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("VehicleType", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo37 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Kit", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo38 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("ConnectedAt", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo39 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("VehicleName", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo40 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("PlayerRank", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo41 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("MapPosition", -1, Infragistics.Win.DefaultableBoolean.True)
        Dim RowLayoutColumnInfo42 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("IdleTime", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo43 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Hash", -1, Infragistics.Win.DefaultableBoolean.False)
        Dim RowLayoutColumnInfo44 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("TKsPunished", -1, Infragistics.Win.DefaultableBoolean.Default)
        Dim RowLayoutColumnInfo45 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("TimesPunished", -1, Infragistics.Win.DefaultableBoolean.Default)
        Dim RowLayoutColumnInfo46 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("TimesForgiven", -1, Infragistics.Win.DefaultableBoolean.Default)
        Dim RowLayoutColumnInfo47 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Idle", 0, Infragistics.Win.DefaultableBoolean.Default)
        Dim RowLayoutColumnInfo48 As Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo = New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo("Time", 1, Infragistics.Win.DefaultableBoolean.Default)
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.ImageListFlags = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.grdPlayers = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.DsPlayerList = New LorlaLio.BF2.Server.Data.dsdPlayerList()
        Me._frmPlayers_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmPlayers_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmPlayers_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmPlayers_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ImageListKits = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListRanks = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPlayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsPlayerList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageListFlags
        '
        Me.ImageListFlags.ImageSize = New System.Drawing.Size(18, 12)
        Me.ImageListFlags.ImageStream = CType(resources.GetObject("ImageListFlags.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListFlags.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBar
        '
        Me.ToolBar.DesignerFlags = 1
        Me.ToolBar.DockWithinContainer = Me
        Me.ToolBar.OptionSets.Add(OptionSet1)
        Me.ToolBar.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.Text = "tlb"
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        UltraToolbar1.Visible = False
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.Text = "Columns"
        UltraToolbar2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2})
        UltraToolbar2.Visible = False
        Me.ToolBar.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        PopupMenuTool3.SharedProps.Caption = "Action"
        PopupMenuTool3.SharedProps.Visible = False
        PopupMenuTool4.InstanceProps.IsFirstInGroup = True
        PopupMenuTool7.InstanceProps.IsFirstInGroup = True
        ButtonTool5.InstanceProps.IsFirstInGroup = True
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, PopupMenuTool4, PopupMenuTool5, PopupMenuTool6, TextBoxTool1, PopupMenuTool7, ButtonTool3, ButtonTool4, PopupMenuTool8, PopupMenuTool9, PopupMenuTool10, ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8})
        Appearance1.Image = resources.GetObject("Appearance1.Image")
        ButtonTool9.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool9.SharedProps.Caption = "Player"
        Appearance2.Image = resources.GetObject("Appearance2.Image")
        PopupMenuTool11.SharedProps.AppearancesSmall.Appearance = Appearance2
        PopupMenuTool11.SharedProps.Caption = "Warn"
        Appearance3.Image = resources.GetObject("Appearance3.Image")
        PopupMenuTool12.SharedProps.AppearancesSmall.Appearance = Appearance3
        PopupMenuTool12.SharedProps.Caption = "Kick"
        Appearance4.Image = resources.GetObject("Appearance4.Image")
        PopupMenuTool13.SharedProps.AppearancesSmall.Appearance = Appearance4
        PopupMenuTool13.SharedProps.Caption = "Ban"
        PopupMenuTool14.SharedProps.Caption = "Punish"
        PopupMenuTool14.SharedProps.Visible = False
        PopupMenuTool15.SharedProps.Caption = "Message"
        PopupMenuTool15.SharedProps.Visible = False
        Appearance5.Image = resources.GetObject("Appearance5.Image")
        ButtonTool10.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool10.SharedProps.Caption = "Stats"
        ButtonTool10.SharedProps.Visible = False
        StateButtonTool1.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayToolImage
        StateButtonTool1.OptionSetKey = "Columns"
        StateButtonTool1.SharedProps.Caption = "ColumnCaption"
        StateButtonTool1.SharedProps.CustomizerCaption = "customizer caption"
        StateButtonTool1.SharedProps.CustomizerDescription = "customizer description"
        PopupMenuTool16.SharedProps.Caption = "Player's Grid Columns"
        Appearance6.Image = resources.GetObject("Appearance6.Image")
        ButtonTool11.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool11.SharedProps.Caption = "Kill"
        ButtonTool11.SharedProps.Enabled = False
        ButtonTool11.SharedProps.Visible = False
        Appearance7.Image = resources.GetObject("Appearance7.Image")
        ButtonTool12.SharedProps.AppearancesSmall.Appearance = Appearance7
        ButtonTool12.SharedProps.Caption = "Switch to"
        ButtonTool12.SharedProps.Enabled = False
        PopupMenuTool17.SharedProps.Caption = "Fling"
        PopupMenuTool17.SharedProps.Visible = False
        PopupMenuTool17.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16})
        ButtonTool17.SharedProps.Caption = "3 Second Freefall"
        ButtonTool18.SharedProps.Caption = "10 Second Freefall"
        ButtonTool19.SharedProps.Caption = "20 Second Freefall"
        ButtonTool20.SharedProps.Caption = "30 Second Freefall"
        Appearance8.Image = resources.GetObject("Appearance8.Image")
        TextBoxTool2.SharedProps.AppearancesSmall.Appearance = Appearance8
        TextBoxTool2.SharedProps.Caption = "Ban Time (min)(0 = Perm):"
        TextBoxTool2.SharedProps.ToolTipText = "Enter the Ban Time in Minutes. 0 = Perm, 60= 1 Hour, 1440 = 1 Day, 10080 = 1 Week"
        TextBoxTool2.Text = "0"
        Appearance9.Image = resources.GetObject("Appearance9.Image")
        PopupMenuTool18.SharedProps.AppearancesSmall.Appearance = Appearance9
        PopupMenuTool18.SharedProps.Caption = "Get PB Screenshot"
        PopupMenuTool18.SharedProps.Visible = False
        PopupMenuTool18.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool21, ButtonTool22})
        Appearance10.Image = resources.GetObject("Appearance10.Image")
        ButtonTool23.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool23.SharedProps.Caption = "Mini-Map Screenshot"
        Appearance11.Image = resources.GetObject("Appearance11.Image")
        ButtonTool24.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool24.SharedProps.Caption = "Center Screenshot"
        Appearance12.Image = resources.GetObject("Appearance12.Image")
        ButtonTool25.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool25.SharedProps.Caption = "AddSlot"
        Appearance13.Image = resources.GetObject("Appearance13.Image")
        ButtonTool26.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool26.SharedProps.Caption = "Register Hash for In-Game Admin"
        ButtonTool27.SharedProps.Caption = "Copy Hash"
        Appearance14.Image = resources.GetObject("Appearance14.Image")
        ButtonTool28.SharedProps.AppearancesSmall.Appearance = Appearance14
        ButtonTool28.SharedProps.Caption = "Create a New Admin Account for this Player"
        Me.ToolBar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool3, ButtonTool9, PopupMenuTool11, PopupMenuTool12, PopupMenuTool13, PopupMenuTool14, PopupMenuTool15, ButtonTool10, StateButtonTool1, PopupMenuTool16, ButtonTool11, ButtonTool12, PopupMenuTool17, ButtonTool17, ButtonTool18, ButtonTool19, ButtonTool20, TextBoxTool2, PopupMenuTool18, ButtonTool23, ButtonTool24, ButtonTool25, ButtonTool26, ButtonTool27, ButtonTool28})
        Me.ToolBar.SetContextMenuUltra(Me.grdPlayers, "Action")
        '
        'grdPlayers
        '
        Me.grdPlayers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.grdPlayers.DataSource = Me.DsPlayerList.PlayerList
        Appearance15.BackColor = System.Drawing.SystemColors.Control
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientAlignment = Infragistics.Win.GradientAlignment.Client
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.grdPlayers.DisplayLayout.Appearance = Appearance15
        Me.grdPlayers.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Appearance16.TextHAlign = Infragistics.Win.HAlign.Left
        UltraGridColumn1.CellAppearance = Appearance16
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginX = 0
        UltraGridColumn1.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn1.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(19, 0)
        UltraGridColumn1.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn1.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn1.Width = 8
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn2.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn2.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(157, 0)
        UltraGridColumn2.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn2.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn2.Width = 8
        Appearance17.ForeColor = System.Drawing.Color.Transparent
        Appearance17.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn3.CellAppearance = Appearance17
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginX = 2
        UltraGridColumn3.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn3.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(25, 0)
        UltraGridColumn3.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn3.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn3.Width = 14
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Hidden = True
        UltraGridColumn4.Width = 22
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Hidden = True
        UltraGridColumn5.Width = 17
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Hidden = True
        UltraGridColumn6.Width = 18
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Hidden = True
        UltraGridColumn7.Width = 18
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Hidden = True
        UltraGridColumn8.Width = 17
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Hidden = True
        UltraGridColumn9.Width = 21
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Hidden = True
        UltraGridColumn10.Width = 16
        UltraGridColumn11.Header.VisiblePosition = 10
        UltraGridColumn11.Hidden = True
        UltraGridColumn11.Width = 22
        UltraGridColumn12.Header.VisiblePosition = 11
        UltraGridColumn12.Hidden = True
        UltraGridColumn12.Width = 17
        UltraGridColumn13.Header.VisiblePosition = 12
        UltraGridColumn13.Hidden = True
        UltraGridColumn13.Width = 24
        Appearance18.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn14.CellAppearance = Appearance18
        UltraGridColumn14.Header.VisiblePosition = 13
        UltraGridColumn14.RowLayoutColumnInfo.OriginX = 4
        UltraGridColumn14.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn14.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(28, 0)
        UltraGridColumn14.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn14.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn14.Width = 16
        UltraGridColumn15.Header.VisiblePosition = 14
        UltraGridColumn15.Hidden = True
        UltraGridColumn15.RowLayoutColumnInfo.OriginX = 8
        UltraGridColumn15.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn15.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn15.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn15.Width = 25
        UltraGridColumn16.Header.VisiblePosition = 15
        UltraGridColumn16.Hidden = True
        UltraGridColumn16.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn16.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn16.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn16.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn16.Width = 23
        UltraGridColumn17.Header.VisiblePosition = 16
        UltraGridColumn17.Hidden = True
        UltraGridColumn17.Width = 22
        UltraGridColumn18.Header.VisiblePosition = 17
        UltraGridColumn18.RowLayoutColumnInfo.OriginX = 32
        UltraGridColumn18.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn18.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(103, 0)
        UltraGridColumn18.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn18.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn18.Width = 27
        Appearance19.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn19.CellAppearance = Appearance19
        UltraGridColumn19.Header.VisiblePosition = 18
        UltraGridColumn19.RowLayoutColumnInfo.OriginX = 26
        UltraGridColumn19.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn19.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(33, 0)
        UltraGridColumn19.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn19.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn19.Width = 16
        Appearance20.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn20.CellAppearance = Appearance20
        UltraGridColumn20.Header.VisiblePosition = 19
        UltraGridColumn20.RowLayoutColumnInfo.OriginX = 12
        UltraGridColumn20.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn20.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(24, 0)
        UltraGridColumn20.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn20.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn20.Width = 16
        Appearance21.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn21.CellAppearance = Appearance21
        UltraGridColumn21.Header.VisiblePosition = 20
        UltraGridColumn21.RowLayoutColumnInfo.OriginX = 14
        UltraGridColumn21.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn21.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(26, 0)
        UltraGridColumn21.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn21.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn21.Width = 16
        Appearance22.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn22.CellAppearance = Appearance22
        UltraGridColumn22.Header.VisiblePosition = 21
        UltraGridColumn22.RowLayoutColumnInfo.OriginX = 10
        UltraGridColumn22.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn22.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(25, 0)
        UltraGridColumn22.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn22.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn22.Width = 16
        Appearance23.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn23.CellAppearance = Appearance23
        UltraGridColumn23.Header.VisiblePosition = 22
        UltraGridColumn23.RowLayoutColumnInfo.OriginX = 16
        UltraGridColumn23.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn23.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(32, 0)
        UltraGridColumn23.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn23.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn23.Width = 16
        UltraGridColumn24.Header.VisiblePosition = 23
        UltraGridColumn24.Hidden = True
        UltraGridColumn24.Width = 26
        UltraGridColumn25.Header.VisiblePosition = 24
        UltraGridColumn25.Hidden = True
        UltraGridColumn25.Width = 28
        UltraGridColumn26.Header.VisiblePosition = 25
        UltraGridColumn26.Hidden = True
        UltraGridColumn26.Width = 23
        UltraGridColumn27.Header.VisiblePosition = 26
        UltraGridColumn27.Hidden = True
        UltraGridColumn27.Width = 16
        UltraGridColumn28.Header.VisiblePosition = 27
        UltraGridColumn28.Hidden = True
        UltraGridColumn28.Width = 25
        UltraGridColumn29.Header.VisiblePosition = 28
        UltraGridColumn29.Hidden = True
        UltraGridColumn29.Width = 35
        UltraGridColumn30.Header.VisiblePosition = 29
        UltraGridColumn30.Hidden = True
        UltraGridColumn30.Width = 20
        UltraGridColumn31.Header.VisiblePosition = 30
        UltraGridColumn31.Hidden = True
        UltraGridColumn31.Width = 19
        UltraGridColumn32.Header.VisiblePosition = 31
        UltraGridColumn32.Hidden = True
        UltraGridColumn32.Width = 17
        UltraGridColumn33.Header.VisiblePosition = 32
        UltraGridColumn33.Hidden = True
        UltraGridColumn33.Width = 23
        UltraGridColumn34.Header.VisiblePosition = 33
        UltraGridColumn34.Hidden = True
        UltraGridColumn34.Width = 31
        Appearance24.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn35.CellAppearance = Appearance24
        UltraGridColumn35.Header.VisiblePosition = 34
        UltraGridColumn35.RowLayoutColumnInfo.OriginX = 24
        UltraGridColumn35.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn35.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(26, 0)
        UltraGridColumn35.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn35.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn35.Width = 16
        UltraGridColumn36.Header.VisiblePosition = 35
        UltraGridColumn36.Hidden = True
        UltraGridColumn36.Width = 27
        UltraGridColumn37.Header.VisiblePosition = 36
        UltraGridColumn37.Hidden = True
        UltraGridColumn37.RowLayoutColumnInfo.OriginX = 24
        UltraGridColumn37.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn37.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn37.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn37.Width = 27
        UltraGridColumn38.Header.VisiblePosition = 37
        UltraGridColumn38.Hidden = True
        UltraGridColumn38.RowLayoutColumnInfo.OriginX = 24
        UltraGridColumn38.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn38.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn38.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn38.Width = 22
        UltraGridColumn39.Header.VisiblePosition = 38
        UltraGridColumn39.RowLayoutColumnInfo.OriginX = 34
        UltraGridColumn39.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn39.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(188, 0)
        UltraGridColumn39.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn39.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn39.Width = 27
        Appearance25.ForeColor = System.Drawing.Color.Transparent
        Appearance25.ImageHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn40.CellAppearance = Appearance25
        UltraGridColumn40.Header.VisiblePosition = 39
        UltraGridColumn40.RowLayoutColumnInfo.OriginX = 6
        UltraGridColumn40.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn40.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(26, 0)
        UltraGridColumn40.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn40.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn40.Width = 27
        UltraGridColumn41.Header.VisiblePosition = 40
        UltraGridColumn41.Hidden = True
        UltraGridColumn41.Width = 27
        UltraGridColumn42.Header.VisiblePosition = 41
        UltraGridColumn42.Hidden = True
        UltraGridColumn42.RowLayoutColumnInfo.OriginX = 26
        UltraGridColumn42.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn42.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn42.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn42.Width = 16
        UltraGridColumn43.Header.VisiblePosition = 42
        UltraGridColumn43.RowLayoutColumnInfo.OriginX = 36
        UltraGridColumn43.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn43.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(209, 0)
        UltraGridColumn43.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn43.RowLayoutColumnInfo.SpanY = 2
        UltraGridColumn43.Width = 27
        Appearance26.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn44.CellAppearance = Appearance26
        UltraGridColumn44.Header.Caption = "TKp"
        UltraGridColumn44.Header.VisiblePosition = 43
        UltraGridColumn44.RowLayoutColumnInfo.OriginX = 18
        UltraGridColumn44.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn44.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(33, 0)
        UltraGridColumn44.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn44.RowLayoutColumnInfo.SpanY = 2
        Appearance27.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn45.CellAppearance = Appearance27
        UltraGridColumn45.Header.Caption = "#P"
        UltraGridColumn45.Header.VisiblePosition = 46
        UltraGridColumn45.RowLayoutColumnInfo.OriginX = 20
        UltraGridColumn45.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn45.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(27, 0)
        UltraGridColumn45.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn45.RowLayoutColumnInfo.SpanY = 2
        Appearance28.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn46.CellAppearance = Appearance28
        UltraGridColumn46.Header.Caption = "#F"
        UltraGridColumn46.Header.VisiblePosition = 47
        UltraGridColumn46.RowLayoutColumnInfo.OriginX = 22
        UltraGridColumn46.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn46.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(27, 0)
        UltraGridColumn46.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn46.RowLayoutColumnInfo.SpanY = 2
        Appearance29.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn47.CellAppearance = Appearance29
        UltraGridColumn47.Header.VisiblePosition = 44
        UltraGridColumn47.RowLayoutColumnInfo.OriginX = 30
        UltraGridColumn47.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn47.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(39, 0)
        UltraGridColumn47.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn47.RowLayoutColumnInfo.SpanY = 2
        Appearance30.TextHAlign = Infragistics.Win.HAlign.Center
        UltraGridColumn48.CellAppearance = Appearance30
        UltraGridColumn48.Header.VisiblePosition = 45
        UltraGridColumn48.RowLayoutColumnInfo.OriginX = 28
        UltraGridColumn48.RowLayoutColumnInfo.OriginY = 0
        UltraGridColumn48.RowLayoutColumnInfo.PreferredCellSize = New System.Drawing.Size(36, 0)
        UltraGridColumn48.RowLayoutColumnInfo.SpanX = 2
        UltraGridColumn48.RowLayoutColumnInfo.SpanY = 2
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10, UltraGridColumn11, UltraGridColumn12, UltraGridColumn13, UltraGridColumn14, UltraGridColumn15, UltraGridColumn16, UltraGridColumn17, UltraGridColumn18, UltraGridColumn19, UltraGridColumn20, UltraGridColumn21, UltraGridColumn22, UltraGridColumn23, UltraGridColumn24, UltraGridColumn25, UltraGridColumn26, UltraGridColumn27, UltraGridColumn28, UltraGridColumn29, UltraGridColumn30, UltraGridColumn31, UltraGridColumn32, UltraGridColumn33, UltraGridColumn34, UltraGridColumn35, UltraGridColumn36, UltraGridColumn37, UltraGridColumn38, UltraGridColumn39, UltraGridColumn40, UltraGridColumn41, UltraGridColumn42, UltraGridColumn43, UltraGridColumn44, UltraGridColumn45, UltraGridColumn46, UltraGridColumn47, UltraGridColumn48})
        RowLayoutColumnInfo1.OriginX = 0
        RowLayoutColumnInfo1.OriginY = 0
        RowLayoutColumnInfo1.PreferredCellSize = New System.Drawing.Size(19, 0)
        RowLayoutColumnInfo1.SpanX = 2
        RowLayoutColumnInfo1.SpanY = 2
        RowLayoutColumnInfo2.OriginX = 8
        RowLayoutColumnInfo2.OriginY = 0
        RowLayoutColumnInfo2.PreferredCellSize = New System.Drawing.Size(149, 0)
        RowLayoutColumnInfo2.SpanX = 2
        RowLayoutColumnInfo2.SpanY = 2
        RowLayoutColumnInfo3.OriginX = 2
        RowLayoutColumnInfo3.OriginY = 0
        RowLayoutColumnInfo3.PreferredCellSize = New System.Drawing.Size(25, 0)
        RowLayoutColumnInfo3.SpanX = 2
        RowLayoutColumnInfo3.SpanY = 2
        RowLayoutColumnInfo14.OriginX = 4
        RowLayoutColumnInfo14.OriginY = 0
        RowLayoutColumnInfo14.SpanX = 2
        RowLayoutColumnInfo14.SpanY = 2
        RowLayoutColumnInfo15.OriginX = 8
        RowLayoutColumnInfo15.OriginY = 0
        RowLayoutColumnInfo15.SpanX = 2
        RowLayoutColumnInfo15.SpanY = 2
        RowLayoutColumnInfo16.OriginX = 10
        RowLayoutColumnInfo16.OriginY = 0
        RowLayoutColumnInfo16.SpanX = 2
        RowLayoutColumnInfo16.SpanY = 2
        RowLayoutColumnInfo18.OriginX = 26
        RowLayoutColumnInfo18.OriginY = 0
        RowLayoutColumnInfo18.PreferredCellSize = New System.Drawing.Size(76, 0)
        RowLayoutColumnInfo18.SpanX = 2
        RowLayoutColumnInfo18.SpanY = 2
        RowLayoutColumnInfo19.OriginX = 20
        RowLayoutColumnInfo19.OriginY = 0
        RowLayoutColumnInfo19.PreferredCellSize = New System.Drawing.Size(16, 0)
        RowLayoutColumnInfo19.SpanX = 2
        RowLayoutColumnInfo19.SpanY = 2
        RowLayoutColumnInfo20.OriginX = 12
        RowLayoutColumnInfo20.OriginY = 0
        RowLayoutColumnInfo20.PreferredCellSize = New System.Drawing.Size(16, 0)
        RowLayoutColumnInfo20.SpanX = 2
        RowLayoutColumnInfo20.SpanY = 2
        RowLayoutColumnInfo21.OriginX = 14
        RowLayoutColumnInfo21.OriginY = 0
        RowLayoutColumnInfo21.PreferredCellSize = New System.Drawing.Size(16, 0)
        RowLayoutColumnInfo21.SpanX = 2
        RowLayoutColumnInfo21.SpanY = 2
        RowLayoutColumnInfo22.OriginX = 10
        RowLayoutColumnInfo22.OriginY = 0
        RowLayoutColumnInfo22.PreferredCellSize = New System.Drawing.Size(16, 0)
        RowLayoutColumnInfo22.SpanX = 2
        RowLayoutColumnInfo22.SpanY = 2
        RowLayoutColumnInfo23.OriginX = 16
        RowLayoutColumnInfo23.OriginY = 0
        RowLayoutColumnInfo23.PreferredCellSize = New System.Drawing.Size(16, 0)
        RowLayoutColumnInfo23.SpanX = 2
        RowLayoutColumnInfo23.SpanY = 2
        RowLayoutColumnInfo35.OriginX = 18
        RowLayoutColumnInfo35.OriginY = 0
        RowLayoutColumnInfo35.PreferredCellSize = New System.Drawing.Size(16, 0)
        RowLayoutColumnInfo35.SpanX = 2
        RowLayoutColumnInfo35.SpanY = 2
        RowLayoutColumnInfo37.OriginX = 24
        RowLayoutColumnInfo37.OriginY = 0
        RowLayoutColumnInfo37.SpanX = 2
        RowLayoutColumnInfo37.SpanY = 2
        RowLayoutColumnInfo38.OriginX = 22
        RowLayoutColumnInfo38.OriginY = 0
        RowLayoutColumnInfo38.SpanX = 2
        RowLayoutColumnInfo38.SpanY = 2
        RowLayoutColumnInfo39.OriginX = 28
        RowLayoutColumnInfo39.OriginY = 0
        RowLayoutColumnInfo39.PreferredCellSize = New System.Drawing.Size(74, 0)
        RowLayoutColumnInfo39.SpanX = 2
        RowLayoutColumnInfo39.SpanY = 2
        RowLayoutColumnInfo40.OriginX = 6
        RowLayoutColumnInfo40.OriginY = 0
        RowLayoutColumnInfo40.PreferredCellSize = New System.Drawing.Size(26, 0)
        RowLayoutColumnInfo40.SpanX = 2
        RowLayoutColumnInfo40.SpanY = 2
        RowLayoutColumnInfo42.OriginX = 24
        RowLayoutColumnInfo42.OriginY = 0
        RowLayoutColumnInfo42.SpanX = 2
        RowLayoutColumnInfo42.SpanY = 2
        RowLayoutColumnInfo43.OriginX = 30
        RowLayoutColumnInfo43.OriginY = 0
        RowLayoutColumnInfo43.SpanX = 2
        RowLayoutColumnInfo43.SpanY = 2
        RowLayout1.ColumnInfos.AddRange(New Infragistics.Win.UltraWinGrid.RowLayoutColumnInfo() {RowLayoutColumnInfo1, RowLayoutColumnInfo2, RowLayoutColumnInfo3, RowLayoutColumnInfo4, RowLayoutColumnInfo5, RowLayoutColumnInfo6, RowLayoutColumnInfo7, RowLayoutColumnInfo8, RowLayoutColumnInfo9, RowLayoutColumnInfo10, RowLayoutColumnInfo11, RowLayoutColumnInfo12, RowLayoutColumnInfo13, RowLayoutColumnInfo14, RowLayoutColumnInfo15, RowLayoutColumnInfo16, RowLayoutColumnInfo17, RowLayoutColumnInfo18, RowLayoutColumnInfo19, RowLayoutColumnInfo20, RowLayoutColumnInfo21, RowLayoutColumnInfo22, RowLayoutColumnInfo23, RowLayoutColumnInfo24, RowLayoutColumnInfo25, RowLayoutColumnInfo26, RowLayoutColumnInfo27, RowLayoutColumnInfo28, RowLayoutColumnInfo29, RowLayoutColumnInfo30, RowLayoutColumnInfo31, RowLayoutColumnInfo32, RowLayoutColumnInfo33, RowLayoutColumnInfo34, RowLayoutColumnInfo35, RowLayoutColumnInfo36, RowLayoutColumnInfo37, RowLayoutColumnInfo38, RowLayoutColumnInfo39, RowLayoutColumnInfo40, RowLayoutColumnInfo41, RowLayoutColumnInfo42, RowLayoutColumnInfo43, RowLayoutColumnInfo44, RowLayoutColumnInfo45, RowLayoutColumnInfo46, RowLayoutColumnInfo47, RowLayoutColumnInfo48})
        UltraGridBand1.RowLayouts.AddRange(New Infragistics.Win.UltraWinGrid.RowLayout() {RowLayout1})
        UltraGridBand1.UseRowLayout = True
        Me.grdPlayers.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.grdPlayers.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.grdPlayers.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinBand
        Me.grdPlayers.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.Free
        Me.grdPlayers.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.grdPlayers.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.False
        Me.grdPlayers.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.False
        Me.grdPlayers.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False
        Me.grdPlayers.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.grdPlayers.DisplayLayout.Override.FilterEvaluationTrigger = Infragistics.Win.UltraWinGrid.FilterEvaluationTrigger.OnCellValueChange
        Me.grdPlayers.DisplayLayout.Override.FilterOperatorDefaultValue = Infragistics.Win.UltraWinGrid.FilterOperatorDefaultValue.Contains
        Me.grdPlayers.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Appearance31.BackColor = System.Drawing.SystemColors.InactiveCaption
        Appearance31.BackColor2 = System.Drawing.SystemColors.ActiveCaption
        Appearance31.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance31.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance31.FontData.BoldAsString = "True"
        Me.grdPlayers.DisplayLayout.Override.HotTrackRowAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.Color.Transparent
        Me.grdPlayers.DisplayLayout.Override.RowAppearance = Appearance32
        Me.grdPlayers.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False
        Me.grdPlayers.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Me.grdPlayers.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdPlayers.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdPlayers.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.grdPlayers.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdPlayers.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdPlayers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPlayers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPlayers.Location = New System.Drawing.Point(0, 0)
        Me.grdPlayers.Name = "grdPlayers"
        Me.grdPlayers.Size = New System.Drawing.Size(896, 454)
        Me.grdPlayers.TabIndex = 0
        '
        'DsPlayerList
        '
        Me.DsPlayerList.DataSetName = "dsdPlayerList"
        Me.DsPlayerList.Locale = New System.Globalization.CultureInfo("en-US")
        '
        '_frmPlayers_Toolbars_Dock_Area_Left
        '
        Me._frmPlayers_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPlayers_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmPlayers_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmPlayers_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPlayers_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmPlayers_Toolbars_Dock_Area_Left.Name = "_frmPlayers_Toolbars_Dock_Area_Left"
        Me._frmPlayers_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 454)
        Me._frmPlayers_Toolbars_Dock_Area_Left.ToolbarsManager = Me.ToolBar
        '
        '_frmPlayers_Toolbars_Dock_Area_Right
        '
        Me._frmPlayers_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPlayers_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmPlayers_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmPlayers_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPlayers_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(896, 0)
        Me._frmPlayers_Toolbars_Dock_Area_Right.Name = "_frmPlayers_Toolbars_Dock_Area_Right"
        Me._frmPlayers_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 454)
        Me._frmPlayers_Toolbars_Dock_Area_Right.ToolbarsManager = Me.ToolBar
        '
        '_frmPlayers_Toolbars_Dock_Area_Top
        '
        Me._frmPlayers_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPlayers_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmPlayers_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmPlayers_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPlayers_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmPlayers_Toolbars_Dock_Area_Top.Name = "_frmPlayers_Toolbars_Dock_Area_Top"
        Me._frmPlayers_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(896, 0)
        Me._frmPlayers_Toolbars_Dock_Area_Top.ToolbarsManager = Me.ToolBar
        '
        '_frmPlayers_Toolbars_Dock_Area_Bottom
        '
        Me._frmPlayers_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmPlayers_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmPlayers_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmPlayers_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmPlayers_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 454)
        Me._frmPlayers_Toolbars_Dock_Area_Bottom.Name = "_frmPlayers_Toolbars_Dock_Area_Bottom"
        Me._frmPlayers_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(896, 0)
        Me._frmPlayers_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.ToolBar
        '
        'ImageListKits
        '
        Me.ImageListKits.ImageSize = New System.Drawing.Size(15, 15)
        Me.ImageListKits.ImageStream = CType(resources.GetObject("ImageListKits.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListKits.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageList
        '
        Me.ImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ImageListRanks
        '
        Me.ImageListRanks.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageListRanks.ImageStream = CType(resources.GetObject("ImageListRanks.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListRanks.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmPlayers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(896, 454)
        Me.Controls.Add(Me.grdPlayers)
        Me.Controls.Add(Me._frmPlayers_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmPlayers_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmPlayers_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmPlayers_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmPlayers"
        Me.Text = "Players"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPlayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsPlayerList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
