' Edits a server's map rotation in a user control with two grids. The left grid, grdMapsAll, lists
' the available maps. The right grid, grdMaps, holds the rotation and is bound to a DataTable.
' Adding, removing, clearing and moving rows changes only that table. ReOrderMapIndexes then
' renumbers RunningMapID and Order from zero, and grdMapsInEditMode marks the grid caption and
' colours to flag unsaved edits. ApplyNewMapList clears the server's list through Comm.Map and
' appends each row in Order sequence. For daemon connections, the mod and game mode combos filter
' which available maps show, and SetMod and UpdateGPM keep the two combos and the filter in step,
' gated by AllowCboModValueChangedEvent.
Imports LorlaLio.BF2.Server.Data
Imports System.Windows.Forms.Control
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics
Public Class ctlMapList
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Held only for the Glo property; the methods shown use the shared cls_Globals members
    ''' instead.
    ''' </summary>
    Private _Glo As cls_Globals
    ''' <summary>
    ''' Value list of 16, 32 and 64, filled in CreateMaxPlayerValueList and attached to the
    ''' MaxPlayers column as its drop-down choices.
    ''' </summary>
    Private _ValueListMaxPlayers As New Infragistics.Win.ValueList
    ''' <summary>
    ''' When False, SetMod returns at once and cboMods_ValueChanged skips UpdateGPM.
    ''' btnMapsRefresh_Click clears it while frmMapList.GetMapLists reloads, so any ValueChanged
    ''' events raised during the reload do no filtering.
    ''' </summary>
    Private _AllowcboModValueChangedEvent As Boolean
    Private _Supports16 As Boolean
    Private _Supports32 As Boolean
    Private _Supports64 As Boolean
    ''' <summary>
    ''' Set from the active row's MaxPlayers cell just before that cell's drop-down opens.
    ''' </summary>
    Private _OrigMaxPlayerValue As Object

    ''' <summary>
    ''' SetButtonState(True) runs even when MoveUp changes nothing, for example when the first row
    ''' is selected or no row is selected.
    ''' </summary>
    Private Sub btnMapsMoveUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapsMoveUP.Click
        Me.MoveUp()
        cls_Globals._ctlDashboard.SetButtonState(True)
    End Sub

    Private Sub btnMapsMoveDOWN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapsMoveDOWN.Click
        Me.MoveDown()
        cls_Globals._ctlDashboard.SetButtonState(True)
    End Sub

    Public Property Glo As cls_Globals
        Get
            Return _Glo
        End Get
        Set(ByVal value As cls_Globals)
            _Glo = value
        End Set
    End Property

    Public Property AllowCboModValueChangedEvent As Boolean
        Get
            Return _AllowcboModValueChangedEvent
        End Get
        Set(ByVal value As Boolean)
            _AllowcboModValueChangedEvent = value
        End Set
    End Property

    Private Sub ctlMapList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.cboMods.DisplayLayout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
        Me.cboGPM.DisplayLayout.AutoFitStyle = AutoFitStyle.ExtendLastColumn

        ' Daemon connections hide the Apply button and show the mod combo; there grdMapsInEditMode
        ' enables the dashboard Save and Cancel buttons instead. Other connections hide Panel1.
        If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
            btnMapsApplyChanges.Visible = False
            lblMod.Visible = True
            cboMods.Visible = True
            grdMapsAll.Top = 2
        Else
            Panel1.Visible = False

        End If

        ' Needs the MaxPlayers column to exist on grdMaps already; if it is missing, the error is
        ' caught and logged inside.
        CreateMaxPlayerValueList()
    End Sub

    Private Sub ctlMapList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' set size of grids
        Try
            Dim ListWidth As Short
            ' Each grid gets half of the width left after 171 pixels are set aside, so a
            ' 771-pixel-wide control gives 300 per grid. The Double result of the division is
            ' rounded when stored in the Short.
            ListWidth = (Me.Width - 171) / 2

            With grdMapsAll
                .Width = ListWidth
            End With

            With grdMaps
                .Width = ListWidth
                ' grdMaps starts after the first grid, the add button's width and a 12-pixel gap.
                ' With 300-wide grids and a 75-wide button it sits at 387.
                .Left = grdMapsAll.Width + btnMapsAdd.Width + 12
            End With

            ' set size and position for buttons
            btnMapsAdd.Left = grdMapsAll.Width + 8
            btnMapsRemove.Left = btnMapsAdd.Left

            ' Centres a block two buttons tall plus 40 pixels on the control's middle. Add and Up
            ' sit at the block top; Remove and Down sit at the middle minus half a button. For a
            ' height of 400 and buttons 23 tall, the tops are 200 - 43 = 157 and 200 - 11.5 =
            ' 188.5, stored as 188.
            btnMapsAdd.Top = (Me.Height / 2) - ((btnMapsAdd.Height * 2) + 40) / 2
            btnMapsRemove.Top = (Me.Height / 2) - (btnMapsAdd.Height / 2)
            btnMapsMoveDOWN.Top = btnMapsRemove.Top
            btnMapsMoveUP.Top = btnMapsAdd.Top

            ' Panel1 and Panel2 each take half of grdMaps' width, with Panel2 placed at half the
            ' grid width.
            Panel1.Width = grdMaps.Width / 2
            Panel2.Width = grdMaps.Width / 2
            Panel2.Left = grdMaps.Width / 2
            ' The drop-down lists are kept as wide as their combos after the resize.
            cboGPM.DropDownWidth = cboGPM.Width
            cboMods.DropDownWidth = cboMods.Width
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.ctlMapList_Resize () - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub btnMapsClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapsClear.Click
        Try
            ' Empties the bound table in place. grdMapsInEditMode runs both inside and after the
            ' update block; because of its caption check, only the first call that finds no suffix
            ' changes anything.
            Dim dt As DataTable = CType(grdMaps.DataSource, DataTable)

            grdMaps.BeginUpdate()
            dt.Clear()
            grdMapsInEditMode()
            dt.AcceptChanges()
            ' After the clear there are no rows, so the renumbering loop runs zero times.
            ReOrderMapIndexes()
            grdMaps.EndUpdate()
            grdMapsInEditMode()
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.btnMapsClear_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub btnMapsAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapsAdd.Click
        Try
            ' Compares the row count before and after to tell whether any map was actually added.
            ' The grid is flagged as edited only then, so adding with nothing selected, or being
            ' refused for a missing game mode, leaves the flag alone.
            Dim MapsCount As Short = grdMaps.Rows.Count
            MaplistAddMaps()
            ReOrderMapIndexes()
            If MapsCount <> grdMaps.Rows.Count Then
                grdMapsInEditMode()
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.btnMapsAdd_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub btnMapsRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapsRemove.Click
        Try
            ' Same before/after count check as adding, so a remove with no rows selected does not
            ' set the edit flag.
            Dim MapsCount As Short = grdMaps.Rows.Count
            MaplistRemoveMaps()
            ReOrderMapIndexes()
            If MapsCount <> grdMaps.Rows.Count Then
                grdMapsInEditMode()
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.btnMapsRemove_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub btnMapsApplyChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapsApplyChanges.Click
        Dim str As String

        ' Pending edits are detected only from the " ** Edit Mode **" suffix that
        ' grdMapsInEditMode appends to the grid caption; without it nothing is sent to the server.
        If Not InStr(grdMaps.Text, "Edit Mode", CompareMethod.Text) > 0 Then
            MessageBox.Show("No Changes have been made to the Map List.", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            Try
                With grdMaps
                    ' An empty rotation is refused before anything is sent, because
                    ' ApplyNewMapList begins by clearing the server's list.
                    If .Rows.Count = 0 Then
                        MessageBox.Show("The Map List MUST contain At Least 1 Map!", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    ' ApplyNewMapList rethrows on failure, so a failed clear or append skips the
                    ' lines below: the edit flag stays, no success is logged, and the Catch
                    ' records the error.
                    ApplyNewMapList()
                    grdMapsInEditMode(True)
                    str = "Map List Successfully Updated!"
                    cls_Globals.Log(str, LogType.Admin_Messages)
                    cls_Globals.SetStatusText(str, True, 3000)
                    cls_Globals.SetProfileAsterisk(True)
                    ' Requests the server's current rotation for the map control once the update
                    ' has been sent.
                    cls_Threads.GetCurrentMaplist(cls_Threads.SendMapListToWhatControl.MapControl)
                End With
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.ctlMapList.btnMapsApplyChanges_Click - Error Building New Map List " & ex.Message, LogType.App_Errors)
            End Try
        Finally
            ' This runs on every exit from the Try, including the empty-list return above and
            ' after errors logged inside, so the cursor is always restored.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Sub btnMapsRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMapsRefresh.Click
        ' Saves the Save button's state first. SetMod always calls SetButtonState(True), so the
        ' Finally below can put the dashboard back to unchanged if Save was disabled before the
        ' refresh.
        Dim SaveButtonState As Boolean = cls_Globals._ctlDashboard.btnSaveChanges.Enabled

        If cls_Globals.cfg.ConnectionType <> ConnectionType.Daemon Then
            cls_Threads.GetCurrentMaplist(cls_Threads.SendMapListToWhatControl.MapListForm)
        Else
            AllowCboModValueChangedEvent = False
            frmMapList.GetMapLists()
            AllowCboModValueChangedEvent = True
            Try
                'to get the correct mod/GPM name, get it from the client's cfg XML instead from the server                
                If cls_Globals.svr.IsRunning Then
                    cboMods.Value = cls_Globals.cfg.ModName.ToLower()
                    cboGPM.Value = cls_Globals.cfg.GPM
                Else
                    ' With the server stopped, the mod comes from the first GameInfo row and the
                    ' game mode from the first RunningMaps row of the loaded profile. An empty
                    ' table throws here and the error is logged.
                    cboMods.Value = clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("Mod")
                    cboGPM.Value = clsProfiles.dsMaps.RunningMaps.Rows(0).Item("GameMode")
                End If
                ' SetMod filters the available maps for the chosen mod and game mode, then re-runs
                ' the rotation check and rebuilds the game mode list.
                SetMod()
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.ctlMapList.btnMapsRefresh_Click - " & ex.Message, LogType.App_Errors)
            Finally
                If Not SaveButtonState Then cls_Globals._ctlDashboard.SetButtonState(False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shared, so it always acts on the grid of cls_Globals.Forms.frmMapList.ctlMapList, not on the
    ''' instance it may be called from. It does nothing until that form exists.
    ''' </summary>
    Public Shared Sub grdMapsInEditMode(Optional ByVal RemoveEditMode As Boolean = False)
        If cls_Globals.Forms.frmMapList Is Nothing Then Exit Sub

        Try
            If RemoveEditMode Then
                ' Leaving edit mode strips the suffix and restores the transparent-to-white
                ' background.
                cls_Globals.Forms.frmMapList.ctlMapList.grdMaps.Text = Replace(cls_Globals.Forms.frmMapList.ctlMapList.grdMaps.Text, " ** Edit Mode **", "")
                cls_Globals.Forms.frmMapList.ctlMapList.grdMaps.DisplayLayout.Appearance.BackColor = System.Drawing.Color.FromKnownColor(Drawing.KnownColor.Transparent)
                cls_Globals.Forms.frmMapList.ctlMapList.grdMaps.DisplayLayout.Appearance.BackColor2 = System.Drawing.Color.White
            Else
                ' Testing for "Edit" in the caption means the suffix, yellow background and button
                ' changes are applied only once, however many times the flag is set before it is
                ' cleared.
                If Not InStr(cls_Globals.Forms.frmMapList.ctlMapList.grdMaps.Text, "Edit") > 0 Then
                    cls_Globals.Forms.frmMapList.ctlMapList.grdMaps.Text = cls_Globals.Forms.frmMapList.ctlMapList.grdMaps.Text & " ** Edit Mode **"
                    cls_Globals.Forms.frmMapList.ctlMapList.grdMaps.DisplayLayout.Appearance.BackColor = System.Drawing.Color.LightYellow
                    cls_Globals.Forms.frmMapList.ctlMapList.grdMaps.DisplayLayout.Appearance.BackColor2 = System.Drawing.Color.LightYellow
                    ' Only daemon connections enable the dashboard Save and Cancel buttons
                    ' directly; SetButtonState(True) runs for every connection type.
                    If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
                        cls_Globals._ctlDashboard.btnCancelChanges.Enabled = True
                        cls_Globals._ctlDashboard.btnSaveChanges.Enabled = True
                    End If
                    cls_Globals._ctlDashboard.SetButtonState(True)
                End If
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.grdMapsInEditMode - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the same caption suffix as the apply button. When it returns True the warning has
    ''' already been shown, so a caller only needs to abort.
    ''' </summary>
    Private Function IsgrdMapsInEditMode() As Boolean
        If InStr(grdMaps.Text, "Edit Mode", CompareMethod.Text) > 0 Then
            MessageBox.Show("You have Edited the Current Maplist." & vbNewLine & vbNewLine & _
            "You must either Apply these Changes" & vbNewLine & _
            "or refresh the Current Maplist prior" & vbNewLine & _
            "to Changing or Setting the Next Map!", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        End If
        Return False
    End Function

    Private Sub grdMapsAll_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdMapsAll.DoubleClick

        Dim uGrid As UltraGrid
        Dim element As UIElement
        Dim mPoint As Point

        uGrid = sender
        ' Takes the element under the last mouse position to trace the double click to a row.
        ' Clicks on headers or empty space find no row and exit.
        element = uGrid.DisplayLayout.UIElement.LastElementEntered

        Dim rowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        Dim gridRow As Infragistics.Win.UltraWinGrid.UltraGridRow

        If TypeOf element Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElement = element
        Else
            rowElement = element.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))
        End If

        If rowElement Is Nothing Then Exit Sub

        gridRow = rowElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridRow))

        If gridRow Is Nothing Then Exit Sub

        mPoint = uGrid.PointToClient(Control.MousePosition)

        ' A non-null adjustable element means the pointer is on a resize edge, so a double click
        ' made while resizing does not add maps.
        If Not element.AdjustableElementFromPoint(mPoint) Is Nothing Then Exit Sub

        ' Adds every selected available map, not just the clicked row, and sets edit mode without
        ' checking whether anything was added.
        MaplistAddMaps()
        ReOrderMapIndexes()
        grdMapsInEditMode()

    End Sub

    ''' <summary>
    ''' Uses the same row and resize-edge checks as the available-maps double click, but removes the
    ''' selected rotation rows.
    ''' </summary>
    Private Sub grdMaps_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdMaps.DoubleClick

        Dim uGrid As UltraGrid
        Dim element As UIElement
        Dim mPoint As Point

        uGrid = sender
        element = uGrid.DisplayLayout.UIElement.LastElementEntered

        Dim rowElement As Infragistics.Win.UltraWinGrid.RowUIElement
        Dim gridRow As Infragistics.Win.UltraWinGrid.UltraGridRow

        If TypeOf element Is Infragistics.Win.UltraWinGrid.RowUIElement Then
            rowElement = element
        Else
            rowElement = element.GetAncestor(GetType(Infragistics.Win.UltraWinGrid.RowUIElement))
        End If

        If rowElement Is Nothing Then Exit Sub

        gridRow = rowElement.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridRow))

        If gridRow Is Nothing Then Exit Sub

        mPoint = uGrid.PointToClient(Control.MousePosition)

        If Not element.AdjustableElementFromPoint(mPoint) Is Nothing Then Exit Sub

        MaplistRemoveMaps()
        ReOrderMapIndexes()
        grdMapsInEditMode()

    End Sub

    ''' <summary>
    ''' Any value picked from a cell drop-down, such as MaxPlayers, flags the rotation as edited,
    ''' whether or not the value changed.
    ''' </summary>
    Private Sub grdMaps_AfterCellListCloseUp(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdMaps.AfterCellListCloseUp
        If _OrigMaxPlayerValue Then
        End If
        grdMapsInEditMode()
    End Sub

    ''' <summary>
    ''' Renumbers every row from 0 in the current grid order, writing both RunningMapID and Order.
    ''' ApplyNewMapList needs Order to be exactly 0 to n-1 when it makes Order the primary key and
    ''' looks rows up by it, so this must run after each add, remove or clear.
    ''' </summary>
    Private Sub ReOrderMapIndexes()
        Dim i As Short

        Try
            With grdMaps
                For i = 0 To .Rows.Count - 1
                    .Rows(i).Cells("RunningMapID").Value = i
                    .Rows(i).Cells("Order").Value = i
                Next i
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.ReOrderMapIndexes - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub MaplistAddMaps()
        Dim dr As DataRow
        Dim dt As DataTable
        Dim i As Short

        ' holds data table of active maps
        dt = CType(grdMaps.DataSource, DataTable)

        If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
            If Me.cboGPM.Value = "" Or Me.cboGPM.Value = Nothing Then
                MessageBox.Show("You MUST select a Game Mode (GPM) prior to adding Maps!", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        Try
            ' Clears any primary key first, so the Rows.Add calls below cannot be refused because
            ' of a clashing key value.
            dt.PrimaryKey = Nothing

            grdMapsAll.BeginUpdate()
            grdMaps.BeginUpdate()

            With grdMapsAll
                For i = 0 To .Rows.Count - 1
                    If .Rows(i).Selected Then
                        With .Rows(i)
                            ' Values are given by column position: available-map id, order,
                            ' displayed map name, the selected game mode and
                            ' cls_Globals.GetMapSize(). The table's column order must match.
                            dt.Rows.Add(.Cells("AvailMapListID").Value, GetMapListOrder(), .Cells("MapName").Text, GetGameMode, cls_Globals.GetMapSize())
                        End With
                    End If
                Next i
            End With

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.MaplistAddMaps - " & ex.Message, LogType.App_Errors)
        Finally
            ' AcceptChanges and EndUpdate run in Finally, so rows added before an error are kept
            ' and both grids leave update mode.
            dt.AcceptChanges()
            grdMapsAll.EndUpdate()
            grdMaps.EndUpdate()
        End Try
    End Sub

    Private Sub MaplistRemoveMaps()
        Dim i As Short

        Dim dt As DataTable
        ' holds data table of active maps
        dt = CType(grdMaps.DataSource, DataTable)

        Try
            With grdMaps
                .BeginUpdate()

                ' Walks backwards so that deleting a row does not shift the indexes of rows still
                ' to be checked.
                For i = .Rows.Count - 1 To 0 Step -1
                    If grdMaps.Rows(i).Selected Then
                        With grdMaps.Rows(i)
                            ' False suppresses the grid's delete confirmation prompt.
                            .Delete(False)
                        End With
                    End If
                Next i
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.MaplistRemoveMaps - " & ex.Message, LogType.App_Errors)
        Finally
            ' AcceptChanges removes the deleted rows from the table for good, so later counts and
            ' key lookups no longer see them.
            dt.AcceptChanges()
            grdMaps.EndUpdate()
        End Try
    End Sub

    ' clears current map list (based on selected profile) and add currently displayed maps for the selected profile
    Private Sub ApplyNewMapList()
        Dim dt As DataTable
        Dim pk(0) As DataColumn
        Dim dr As DataRow
        Dim i As Short

        Try
            ' The server list is cleared first and each map is then appended in order; a failed
            ' clear is logged and rethrown, so no appends run.
            Comm.Map.ClearMaplist(Comm.Token)
            cls_Globals.Log("Cleared Map List", LogType.Debug_Messages)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.ApplyNewMapList - Error Clearing Map List " & ex.Message, LogType.App_Errors)
            Throw

        End Try

        Try
            dt = CType(grdMaps.DataSource, DataTable)
            ' Makes Order the key so rows are sent in Order sequence rather than table position.
            ' If MoveUp swapped the Order values of rows 1 and 2, Find(1) returns what was row 2
            ' and it is appended second. Setting the key throws if an Order value repeats; that
            ' error is logged and rethrown.
            pk(0) = dt.Columns("Order")
            dt.PrimaryKey = pk
            With dt
                For i = 0 To .Rows.Count - 1
                    dr = dt.Rows.Find(i)
                    If Not dr Is Nothing Then
                        ' MapName holds a display name that is converted to a file name;
                        ' MaxPlayers must convert to Short.
                        AppendMap(cls_Globals.ConvertMapNameToFilename(CStr(dr.Item("MapName"))), CShort(dr.Item("MaxPlayers")), CStr(dr.Item("GameMode")))
                    End If
                Next i
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.ApplyNewMapList - " & ex.Message, LogType.App_Errors)
            Throw
        Finally
            ' The key is dropped again, also after a failed append, because MaplistAddMaps adds
            ' rows whose Order can repeat an existing one until ReOrderMapIndexes renumbers them.
            If dt IsNot Nothing Then dt.PrimaryKey = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Sends one map to the server. A failure is logged with the map and game mode and rethrown, so
    ''' ApplyNewMapList stops at that map and the maps already appended stay on the server.
    ''' </summary>
    Private Sub AppendMap(ByVal map As String, ByVal MaxPlayers As Short, ByVal gpm As String)
        Try
            Comm.Map.AppendMap(Comm.Token, map, gpm, MaxPlayers)
            cls_Globals.Log("Appending Map: """ & map & """ " & gpm & " " & MaxPlayers.ToString(), LogType.Debug_Messages)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.AppendMap - """ & map & """ " & gpm & ex.Message, LogType.App_Errors)
            Throw

        End Try
    End Sub

    ' returns order of map (based on how many maps are in the map list)
    Private Function GetMapListOrder() As Short
        ' The current row count is the next free index: with 3 rows, a new map gets Order 3.
        With grdMaps
            Return .Rows.Count
        End With
    End Function

    ' returns the game mode selected in the game mode combo
    Private Function GetGameMode() As String

        With grdMaps
            ' Returns the combo value as text; the With block plays no part.
            Return CStr(Me.cboGPM.Value)
        End With

    End Function

    Private Sub MoveUp()
        Try
            If grdMaps.Selected.Rows.Count > 0 Then
                If grdMaps.Selected.Rows(0).Index > 0 Then
                    ' Swaps Order with the row just above, then sorts by Order so the grid shows
                    ' the new position. If the selected row at index 2 has Order 2 and the row
                    ' above has Order 1, they become 1 and 2. RunningMapID is left as it was.
                    Dim v As Integer = CInt(grdMaps.Rows(grdMaps.Selected.Rows(0).Index - 1).Cells("Order").Value)
                    grdMaps.Rows(grdMaps.Selected.Rows(0).Index - 1).Cells("Order").Value = CInt(grdMaps.Selected.Rows(0).Cells("Order").Value)
                    grdMaps.Selected.Rows(0).Cells("Order").Value = v
                    SortMe(False)
                    ' UpdateData commits the edited cells to the bound table, where
                    ' ApplyNewMapList reads Order.
                    grdMaps.UpdateData()
                    grdMapsInEditMode()
                End If
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.MoveUp - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub MoveDown()
        Try
            If grdMaps.Selected.Rows.Count > 0 Then
                ' Mirrors MoveUp for the row below. Only the first selected row moves, and the
                ' last row cannot move down.
                If grdMaps.Selected.Rows(0).Index < grdMaps.Rows.Count - 1 Then
                    Dim v As Integer = CInt(grdMaps.Rows(grdMaps.Selected.Rows(0).Index + 1).Cells("Order").Value)
                    grdMaps.Rows(grdMaps.Selected.Rows(0).Index + 1).Cells("Order").Value = CInt(grdMaps.Selected.Rows(0).Cells("Order").Value)
                    grdMaps.Selected.Rows(0).Cells("Order").Value = v
                    SortMe(False)
                    grdMaps.UpdateData()
                    grdMapsInEditMode()
                End If
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.MoveDown - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces any sort with a single sort on Order; passing False gives ascending order, matching
    ''' the rotation.
    ''' </summary>
    Private Sub SortMe(ByVal Desc As Boolean)
        'Clear any sort criteria currently in place
        grdMaps.DisplayLayout.Bands(0).SortedColumns.Clear()

        grdMaps.DisplayLayout.Bands(0).SortedColumns.Add("Order", Desc)
    End Sub

    Private Sub CreateMaxPlayerValueList()
        Try
            Dim ValueListMaxPlayersItem16 As New ValueListItem
            Dim ValueListMaxPlayersItem32 As New ValueListItem
            Dim ValueListMaxPlayersItem64 As New ValueListItem

            ' Emptied first, so repeated calls do not duplicate the three items.
            _ValueListMaxPlayers.ValueListItems.Clear()
            ValueListMaxPlayersItem16.DisplayText = "16"
            ValueListMaxPlayersItem16.DataValue = 16
            ValueListMaxPlayersItem32.DisplayText = "32"
            ValueListMaxPlayersItem32.DataValue = 32
            ValueListMaxPlayersItem64.DisplayText = "64"
            ValueListMaxPlayersItem64.DataValue = 64

            _ValueListMaxPlayers.ValueListItems.Add(ValueListMaxPlayersItem16)
            _ValueListMaxPlayers.ValueListItems.Add(ValueListMaxPlayersItem32)
            _ValueListMaxPlayers.ValueListItems.Add(ValueListMaxPlayersItem64)

            'Apply the list to the "MaxPlayers" column of the maplist grid
            Me.grdMaps.DisplayLayout.Bands(0).Columns("MaxPlayers").Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
            Me.grdMaps.DisplayLayout.Bands(0).Columns("MaxPlayers").ButtonDisplayStyle = Infragistics.Win.UltraWinGrid.ButtonDisplayStyle.Always
            Me.grdMaps.DisplayLayout.ValueLists.Add(_ValueListMaxPlayers)
            ' The column binds to ValueLists(0), which is this list only when no other value list
            ' was added to the grid earlier.
            Me.grdMaps.DisplayLayout.Bands(0).Columns("MaxPlayers").ValueList = Me.grdMaps.DisplayLayout.ValueLists(0)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.CreateMaxPlayerValueList - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' SetMod re-filters the available maps first. UpdateGPM then limits the game modes to those
    ''' the new mod's maps support, unless the flag is off, in which case SetMod has also returned
    ''' at once.
    ''' </summary>
    Private Sub cboMods_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMods.ValueChanged
        SetMod()
        If _AllowcboModValueChangedEvent Then UpdateGPM()
    End Sub

    Public Sub UpdateGPM()
        Dim bVisible As Boolean
        With cboGPM
            ' Hides every game mode, then unhides each mode found by substring search in the
            ' GameModesSupported text of any available map whose ModName equals the selected mod.
            ' If no available map is left visible, the first game mode row is selected.
            If cboGPM.Rows.Count = 0 Then Exit Sub

            cboGPM.BeginUpdate()

            For Each r As UltraGridRow In cboGPM.Rows
                r.Hidden = True
            Next

            For Each ar As UltraGridRow In Me.grdMapsAll.Rows
                For Each dr As UltraGridRow In cboGPM.Rows
                    If dr.Hidden Then
                        ' Rows already unhidden are skipped, so each mode is tested only until one
                        ' map supports it.
                        Dim strAllowed As String = ar.Cells("GameModesSupported").Value
                        Dim idx = strAllowed.IndexOf(dr.Cells("GPM").Value)

                        If idx > -1 _
                         And ar.Cells("ModName").Value = cboMods.Value Then
                            dr.Hidden = False
                        End If
                    End If
                Next
            Next

            bVisible = True

            For Each target As UltraGridRow In Me.grdMapsAll.Rows
                If target.Hidden = False Then
                    bVisible = False
                    Exit For
                End If
            Next

            If bVisible = True Then
                cboGPM.SelectedRow = cboGPM.Rows(0)
            End If

            cboGPM.EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' Changing the game mode re-runs SetMod, which filters the available maps for it.
    ''' </summary>
    Private Sub cboGPM_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGPM.ValueChanged
        SetMod()
        If Not (Convert.ToString(cboMods.Value).ToLower = "bf2142" OrElse Convert.ToString(cboMods.Value).ToLower = "xpack") Then Exit Sub
    End Sub

    Public Sub SetMod()

        If Not _AllowcboModValueChangedEvent Then Exit Sub

        ' For daemon connections, an empty mod or game mode stops it here, before the cursor
        ' changes.
        If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
            If cboMods.Value = "" Or cboGPM.Value = "" Then
                Exit Sub
            End If
        End If

        ' The wait cursor is reset at the end of the method; the Catch below covers only the
        ' filter loops.
        cls_Globals.Forms.frmMapList.Cursor = Cursors.WaitCursor

        Try
            If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
                ' hide map list
                For Each fil As UltraGridRow In Me.grdMapsAll.Rows
                    ' Daemon mode shows an available map only if its ModName equals the selected
                    ' mod and its GameModesSupported text contains the selected game mode. Other
                    ' connections filter on game mode alone.
                    If fil.Cells("ModName").Value = cboMods.Value Then
                        If fil.Cells("GameModesSupported").Value.IndexOf(cboGPM.Value) > -1 Then
                            fil.Hidden = False
                        Else
                            fil.Hidden = True
                        End If
                    Else
                        fil.Hidden = True
                    End If
                Next
            Else
                For Each fil As UltraGridRow In Me.grdMapsAll.Rows
                    If fil.Cells("GameModesSupported").Value.IndexOf(cboGPM.Value) > -1 Then
                        fil.Hidden = False
                    Else
                        fil.Hidden = True
                    End If
                Next
            End If

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.cboMods_ValueChanged - " & ex.Message, LogType.App_Errors)
        End Try

        If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
            ' VerifyMapsAreInMod removes nothing (its FoundMap is never set), so the rotation keeps
            ' maps of other mods and game modes; then the game mode choices are rebuilt.
            VerifyMapsAreInMod()
            UpdateGPM()
        End If

        ' Marks the dashboard as changed after every filter; btnMapsRefresh_Click puts it back
        ' afterwards if Save was off.
        cls_Globals._ctlDashboard.SetButtonState(True)

        cls_Globals.Forms.frmMapList.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Walks the rotation testing each map with MapIsInMod against the visible available maps. Rows
    ''' marked for removal would be deleted, counted and listed in a message, and indexes are
    ''' renumbered in Finally.
    ''' </summary>
    Private Sub VerifyMapsAreInMod()
        'Go through each map currently in the maplist,
        'if it's not in the modt anymore, remove it from the
        'maplist

        Dim i As Short
        Dim msg As String
        Dim mapcount As Short
        Dim FoundMap As Boolean = False
        Try
            grdMaps.BeginUpdate()
            ' Backwards, so that a deletion leaves the lower indexes still to be visited valid.
            For i = grdMaps.Rows.Count - 1 To 0 Step -1
                If Not MapIsInMod(CStr(grdMaps.Rows(i).Cells("MapName").Value), CStr(cboGPM.Value)) Then
                    'Map is not in MODs map list so delete it.
                    If FoundMap Then
                        mapcount += 1S
                        msg = msg + grdMaps.Rows(i).Cells("MapName").Value & vbNewLine
                        grdMaps.Rows(i).Delete(False)
                    End If
                End If
            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.VerifyMapsAreInMod - " & ex.Message, LogType.App_Errors)
        Finally
            ' Renumbering and EndUpdate run in Finally, so the grid leaves update mode even after
            ' an error.
            ReOrderMapIndexes()
            grdMaps.EndUpdate()
            If mapcount > 0 Then
                grdMapsAll.Focus()
                MessageBox.Show("The following map(s) were removed because they" & vbNewLine & _
                                     "do not support the selected Mod or GPM: " & cboGPM.Value & vbNewLine & vbNewLine & msg)
                ReOrderMapIndexes()
            End If
        End Try


    End Sub

    ''' <summary>
    ''' A map counts as in the mod when a visible available map has the same name, ignoring case,
    ''' and its lowercased GameModesSupported text contains gpm. The visible set is what SetMod has
    ''' just filtered, so the selected mod is reflected too. Any error, such as a null cell, returns
    ''' False.
    ''' </summary>
    Private Function MapIsInMod(ByVal mapname As String, ByVal gpm As String) As Boolean
        Try
            For Each dr As UltraGridRow In grdMapsAll.Rows
                If Not dr.Hidden AndAlso (dr.Cells("MapName").Value.ToString.ToLower = mapname.ToLower) AndAlso (dr.Cells("GameModesSupported").Value.ToString.ToLower.IndexOf(gpm) > -1) Then
                    Return True
                End If
            Next

            Return False

        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub grdMaps_BeforeCellListDropDown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CancelableCellEventArgs) Handles grdMaps.BeforeCellListDropDown
        ' Uses the active row; the cell whose list is opening belongs to it.
        _OrigMaxPlayerValue = grdMaps.ActiveRow.Cells("maxplayers").Value
    End Sub

    Private Sub cboMods_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cboMods.InitializeLayout

    End Sub
End Class
