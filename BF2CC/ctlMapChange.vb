' Lets the operator pick a map from a grid by hovering over it, then either switch the server to
' it now or set it as the next map from a toolbar menu. MouseMove tracks the hovered row into
' _SelectedMapRow and highlights it. MouseDown copies that row's name, game mode and max players
' into fields and sets the menu captions. ToolClick then runs ChangeMap or NextMap on a background
' thread, which reads those fields, and waits for it with JoinPumping. While a menu is dropped
' down, _boolDontChangeRows freezes the hover selection; ShowNextMap and ShowCurrentMap mark rows
' with icons from ImageList.
Imports System.Threading
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid.ColumnStyle
Imports BF2CC.CommonCode
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars


Public Class ctlMapChange
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Row that currently carries the hover highlight, so it can be painted back to plain when the
    ''' pointer moves elsewhere.
    ''' </summary>
    Dim _oldMapRow As UltraGridRow
    ''' <summary>
    ''' Last row hovered; MouseDown and ToolClick act on it. It stays set when the pointer leaves
    ''' all rows, so the menu still targets the last hovered map.
    ''' </summary>
    Public _SelectedMapRow As UltraGridRow
    ''' <summary>
    ''' Order cell of the selected row, set in ToolClick before either worker starts and passed to
    ''' SetNextMap.
    ''' </summary>
    Dim _MapIndex As Integer
    ''' <summary>
    ''' True from BeforeToolDropdown until AfterToolCloseup; while set, MouseMove returns at once.
    ''' </summary>
    Dim _boolDontChangeRows As Boolean
    ''' <summary>
    ''' Filled by MouseDown on the UI thread so the ChangeMap worker reads plain strings instead of
    ''' grid cells.
    ''' </summary>
    Dim _MapNameToChangeTo As String
    Dim _GPMToChangeTo, _MaxPlayersToChangeTo As String


    Private Sub grdMaps_InitializeLayout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdMaps.InitializeLayout

    End Sub
    Private Sub ctlMapChange_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    End Sub
    ''' <summary>
    ''' With an empty grid, the toolbar is hidden and disabled and the captions say the server is
    ''' not running. Otherwise the captions name the hovered map. An exception here, such as no row
    ''' hovered yet, is logged.
    ''' </summary>
    Private Sub grdMaps_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdMaps.MouseDown
        Try
            If grdMaps.Rows.Count = 0 Then
                Dim tool As ButtonTool = UltraToolbarsManager.Tools.Item("ChangeMap")
                tool.SharedProps.Caption = "BF2 Server is NOT Running"
                tool = UltraToolbarsManager.Tools.Item("NextMap")
                tool.SharedProps.Caption = "No Maps"
                UltraToolbarsManager.Toolbars("MapControl").Visible = False
                UltraToolbarsManager.Enabled = False
                Exit Sub
            Else
                UltraToolbarsManager.Toolbars("MapControl").Visible = True
                UltraToolbarsManager.Enabled = True
            End If

            Dim tool2 As ButtonTool = UltraToolbarsManager.Tools.Item("ChangeMap")
            tool2.SharedProps.Caption = "Change to: " & _SelectedMapRow.Cells.Item("MapName").Text
            tool2 = UltraToolbarsManager.Tools.Item("NextMap")
            tool2.SharedProps.Caption = "Set Next Map to: " & _SelectedMapRow.Cells.Item("MapName").Text


            ' These values stay as captured here until the next MouseDown, even if the hover moves
            ' to another row.
            _MapNameToChangeTo = _SelectedMapRow.Cells.Item("MapName").Text
            _GPMToChangeTo = _SelectedMapRow.Cells.Item("GameMode").Text
            _MaxPlayersToChangeTo = _SelectedMapRow.Cells.Item("MaxPlayers").Text
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlMapChange.grdMaps_MouseDown (Unable to Set Captions) - " _
            & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Sub UltraToolbarsManager_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager.ToolClick
        Try
            ' Read before the Select so that NextMap, running on another thread, sees the index of
            ' the row chosen at click time.
            _MapIndex = CInt(_SelectedMapRow.Cells("Order").Value)
            Dim strMessage As String = _SelectedMapRow.Cells("MapName").Text
            Select Case e.Tool.Key
                Case "ChangeMap"
                    Dim runningMapID As Integer = Comm.Map.GetCurrentMap(Comm.Token)

                    ' The cell value minus one is compared with the server's current index, so a
                    ' RunningMapID of 3 matches a current map index of 2.
                    If ( _
                         _SelectedMapRow.Cells("RunningMapID").Value - 1 = _
                           runningMapID) Then
                        ' Cancel is the default button. Only Yes goes on to reload the running
                        ' map; No and Cancel both leave.
                        Dim YNC As DialogResult = MessageBox.Show("The Selected Map is already Running." & _
                            ControlChars.NewLine & ControlChars.NewLine & _
                            "Would you like to force the map to Reload on the server?", AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)

                        If YNC <> Windows.Forms.DialogResult.Yes Then
                            Exit Sub
                        End If
                    End If
                    SetStatusText("Changing Map To: " & strMessage, True, 3000)
                    ' Lets the status text paint before the blocking wait below.
                    Application.DoEvents()

                    ' The server call runs off the UI thread. IsBackground means a hung call will
                    ' not keep the process alive on exit.
                    Dim t As New System.Threading.Thread(AddressOf ChangeMap)
                    t.IsBackground = True
                    t.Start()

                    ' Waits up to cfg.Timeout. The worker is not stopped, so the change can still
                    ' take effect after this timeout message.
                    If Not cls_Threads.JoinPumping(t, cfg.Timeout) Then
                        SetStatusText("Unable to Change Maps!", True, 3000)
                        Application.DoEvents()
                        Log("ERROR in 2142CC.ctlMapChange.UltraToolbarsManager_ToolClick - TIMEOUT Error Changing Maps " _
                            , LogType.App_Errors)
                        Exit Sub
                    End If
                ' There is no already-running check for the next map. On timeout the handler only
                ' reports and logs.
                Case "NextMap"
                    SetStatusText("Setting Next Map To: " & strMessage, True, 3000)
                    Application.DoEvents()

                    Dim t As New System.Threading.Thread(AddressOf NextMap)
                    t.IsBackground = True
                    t.Start()

                    ' Same bounded wait as ChangeMap. A late-finishing worker can still succeed
                    ' and queue ShowNextMap afterwards.
                    If Not cls_Threads.JoinPumping(t, cfg.Timeout) Then
                        SetStatusText("Unable to Set Next Map!", True, 3000)
                        Application.DoEvents()
                        Log("ERROR in 2142CC.ctlMapChange.UltraToolbarsManager_ToolClick - TIMEOUT Error Setting Next Map" _
                            , LogType.App_Errors)
                    End If
            End Select
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlMapChange.UltraToolbarsManager_ToolClick - " _
            & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. The fields are copied to locals first, so all three values passed
    ''' to the server are read at one moment.
    ''' </summary>
    Private Sub ChangeMap()
        Dim mapname As String = _MapNameToChangeTo
        Dim gpm As String = _GPMToChangeTo
        Dim maxplayers As String = _MaxPlayersToChangeTo

        Dim msg As String = "Changed map to: " & _MapNameToChangeTo
        Try
            Comm.Map.ChangeMapByName(Comm.Token, mapname, gpm, maxplayers)
            SetStatusText(msg, True, 3000)
            Log(msg, LogType.Admin_Messages)
        Catch ex As Exception
            msg = "Unable to Change Maps!"
            SetStatusText(msg, True, 3000)
            Log(msg, LogType.Admin_Messages)
            Log("ERROR in 2142CC.ctlMapChange.ChangeMap - " _
            & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread and sends the index, not the name, of the chosen map.
    ''' </summary>
    Private Sub NextMap()
        Dim msg As String = "Next Map Set to: " & _MapNameToChangeTo
        Try
            Comm.Map.SetNextMap(Comm.Token, _MapIndex)
            SetStatusText(msg, True, 3000)
            Log(msg, LogType.Admin_Messages)
            ' The grid belongs to the UI thread, so the icon refresh is queued there with
            ' BeginInvoke. JoinPumping keeps that thread processing messages, so it can run while
            ' the click handler waits.
            Me.BeginInvoke(New MethodInvoker(AddressOf ShowNextMap))
        Catch ex As Exception
            msg = "Unable to Set Next Map!"
            SetStatusText(msg, True, 3000)
            Log(msg, LogType.Admin_Messages)
            Log("ERROR in 2142CC.ctlMapChange.NextMap - " _
            & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Hover tracking. The row under the pointer becomes the selection and gets a gradient and bold
    ''' text, and the previous row is reset.
    ''' </summary>
    Private Sub grdMaps_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdMaps.MouseMove
        If _boolDontChangeRows Then Exit Sub
        Try
            ' The element under the pointer is resolved to its row or header through GetContext.
            ' Either can be Nothing, for example over empty grid space.
            Dim uielem As Infragistics.Win.UIElement = grdMaps.DisplayLayout.UIElement.ElementFromPoint(New Point(e.X, e.Y))
            Dim MapRow As Infragistics.Win.UltraWinGrid.UltraGridRow = CType(uielem.GetContext(GetType(Infragistics.Win.UltraWinGrid.UltraGridRow)), Infragistics.Win.UltraWinGrid.UltraGridRow)
            ' Over a column header, the highlight is removed and _oldMapRow is cleared, but
            ' _SelectedMapRow keeps its row.
            Dim cH As System.Windows.Forms.ColumnHeader = CType(uielem.GetContext(GetType(System.Windows.Forms.ColumnHeader)), System.Windows.Forms.ColumnHeader)
            If cH Is Nothing = False Then
                If _oldMapRow Is Nothing = False Then
                    _oldMapRow.Appearance.BackColor = Color.Transparent
                    _oldMapRow.Appearance.BackColor2 = Color.Transparent
                    _oldMapRow.Appearance.ForeColor = Color.Black
                    _oldMapRow.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                    _oldMapRow = Nothing
                End If
                Exit Sub
            End If
            Try
                ' Still on the same row, so nothing needs repainting. Comparing by Index avoids
                ' redoing the highlight on every mouse move within a row.
                If (MapRow Is Nothing = False) And (_oldMapRow Is Nothing = False) Then
                    If MapRow.Index = _oldMapRow.Index Then Exit Sub
                End If
            Catch ex As Exception

            End Try

            Try
                If _oldMapRow Is Nothing = False Then
                    _oldMapRow.Appearance.BackColor = Color.Transparent
                    _oldMapRow.Appearance.BackColor2 = Color.Transparent
                    _oldMapRow.Appearance.ForeColor = Color.Black
                    _oldMapRow.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.False
                End If
            Catch ex As Exception
            End Try

            ' With no row under the pointer, only the highlight reference is dropped.
            If MapRow Is Nothing = False Then
                _SelectedMapRow = MapRow
                Console.WriteLine("MapRow = " & MapRow.Cells("MapName").Text)
                MapRow.Appearance.BackColor = Drawing.Color.FromKnownColor(KnownColor.InactiveCaption)
                MapRow.Appearance.BackColor2 = Drawing.Color.FromKnownColor(KnownColor.ActiveCaption)
                MapRow.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
                MapRow.Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
                MapRow.Appearance.ForeColor = Drawing.Color.FromKnownColor(KnownColor.ControlText)
                MapRow.Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True

                _oldMapRow = MapRow
            Else
                _oldMapRow = Nothing
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.ctlMapChange.grdMaps_MouseMove - " _
            & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub ctlMapChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' In Daemon mode nothing is shown unless the server is running. Every row's icon is cleared,
    ''' Images(0) goes on the next map, and ShowCurrentMap then adds Images(1).
    ''' </summary>
    Public Sub ShowNextMap()
        If cfg.ConnectionType = ConnectionType.Daemon Then
            If svr.IsRunning = False Then Exit Sub
        End If
        Dim idx As Short
        Try
            With grdMaps
                For idx = 0 To .Rows.Count - 1
                    .Rows(idx).Cells("MapName").Appearance.Image = Nothing
                Next
                ' The server's index is used directly as a grid row position, so the grid rows
                ' must be in the server's map order. If next and current are the same index, the
                ' current-map icon overwrites the next-map one.
                idx = Comm.Map.GetNextMap(Comm.Token)
                .Rows(idx).Cells("MapName").Appearance.Image = ImageList.Images(0)
            End With
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlMapChange.ShowNextMap - " _
            & ex.Message, LogType.App_Errors)
        End Try

        ShowCurrentMap()
    End Sub
    ''' <summary>
    ''' Does not clear earlier icons itself; it relies on ShowNextMap having cleared them first.
    ''' </summary>
    Public Sub ShowCurrentMap()
        If cfg.ConnectionType = ConnectionType.Daemon Then
            If svr.IsRunning = False Then Exit Sub
        End If
        Try
            Dim idx As Integer = Comm.Map.GetCurrentMap(Comm.Token)

            ' A negative index from the server means no current map, so no row is marked.
            If idx < 0 Then Exit Sub
            grdMaps.Rows(idx).Cells("MapName").Appearance.Image = ImageList.Images(1)
        Catch ex As Exception
            Log("ERROR in 2142CC.ctlMapChange.ShowCurrentMap - " _
            & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes only the current-map icon.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowCurrentMap()
    End Sub

    Private Sub UltraToolbarsManager_BeforeToolDropdown(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.BeforeToolDropdownEventArgs) Handles UltraToolbarsManager.BeforeToolDropdown
        ' This is so when the action menu drops down the rows don't change as you go down it
        _boolDontChangeRows = True
    End Sub

    ''' <summary>
    ''' Lets hover tracking resume once the menu has closed.
    ''' </summary>
    Private Sub UltraToolbarsManager_AfterToolCloseup(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolDropdownEventArgs) Handles UltraToolbarsManager.AfterToolCloseup
        _boolDontChangeRows = False
    End Sub
End Class
