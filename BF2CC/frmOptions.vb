' Options dialog that loads application settings from the shared cls_Config into sliders, check
' boxes, option sets and grids, and writes them back only when Save is clicked. Load reads each
' setting inside its own Try with a fallback value, fills the kick-reason grid from a delimited
' string, binds user profiles and, for administrators, the in-game admin dataset. Several GUI
' controls apply their value to the running application as soon as it changes. When the form
' closes without Save, Closing reads the stored config again and reapplies it, which undoes those
' previews. Each reason row has an Order column: the move buttons swap it, deletes renumber it,
' and SaveReasons follows it when it builds the saved string.
Imports Infragistics.Win
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars

Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reason cell whose text was blanked by the last edit. BeforeCellDeactivate, KeyUp and MouseUp
    ''' each return focus to this cell and then clear the field, so the user is sent back once for
    ''' each blank edit.
    ''' </summary>
    Private c_cellBadCell As UltraWinGrid.UltraGridCell

    ''' <summary>
    ''' Unused toolbar buttons value read from the config in Load. Closing without Save writes it
    ''' back.
    ''' </summary>
    Private _StoredUnusedToolbarButtons As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Backing field for Glo. Nothing else in this form reads it, because the form works through
    ''' the shared members of cls_Globals.
    ''' </summary>
    Private _Glo As cls_Globals
    Public Property Glo() As cls_Globals
        Get
            Return _Glo
        End Get
        Set(ByVal Value As cls_Globals)
            _Glo = Value
        End Set
    End Property

#Region "Properties"
    ''' <summary>
    ''' Key of the tab to select when Load runs. It is stored untyped and is passed to
    ''' tabOptions.Tabs as the key.
    ''' </summary>
    Private _StartTab As String
    Public WriteOnly Property StartTab()
        Set(ByVal Value)
            _StartTab = Value
        End Set
    End Property
    ''' <summary>
    ''' Set at the start of btnSave_Click, before Me.Close runs, so that Closing knows the previews
    ''' are to be kept rather than reverted.
    ''' </summary>
    Private _SaveButtonClicked As Boolean = False
    Public Property SaveButtonClicked()
        Get
            Return _SaveButtonClicked
        End Get
        Set(ByVal Value)
            _SaveButtonClicked = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Runs on RowDeleted of the Reasons table. It renumbers Order and ReasonsID on the remaining
    ''' rows so that SaveReasons, which looks up rows by Order values 0 to Count-1, finds every row
    ''' after a delete.
    ''' </summary>
    Private Sub testit(ByVal sender As System.Object, ByVal e As System.Data.DataRowChangeEventArgs)
        UpdateOrders()
        dsReasons.AcceptChanges()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim t As DataTable
            t = dsReasons.Reasons
            ' The handler is attached before the grid is filled, so it also sees any deletes made
            ' during the rest of the form's life.
            AddHandler t.RowDeleted, AddressOf testit
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.frmOptions_Load - " & ex.Message, LogType.App_Errors)
        End Try

        Dim cfg_value As String

        ' These text boxes take only numeric input. No code in this form reads or writes their
        ' values.
        txtMMHeight.NumericInputOnly = True
        txtMMWidth.NumericInputOnly = True
        txtMMXPct.NumericInputOnly = True
        txtMMYPct.NumericInputOnly = True
        txtMMSrate.NumericInputOnly = True
        txtCHeight.NumericInputOnly = True
        txtCWidth.NumericInputOnly = True
        txtCXPct.NumericInputOnly = True
        txtCYPct.NumericInputOnly = True
        txtCSRate.NumericInputOnly = True

        Try
            ' Matches the first tab page's background to the slider, so the slider does not show a
            ' different colour box on the page.
            UltraTabPageControl1.BackColor = sldRefresh.BackColor

            '****************************************************
            'Get Config settings
            Dim cm As cls_Config = cls_Globals._Config

            'Get Player Refresh Rate
            Try
                cfg_value = cm.GetCfgSetting("PlayerRefreshRate")
                ' Any missing or non-numeric value makes Convert.ToInt16 throw, and the catch sets
                ' the default of 10.
                sldRefresh.Value = Convert.ToInt16(cfg_value)
            Catch ex As Exception
                sldRefresh.Value = "10"
            End Try

            Try
                cfg_value = cm.GetCfgSetting("ServerRefreshRate")
                ' Enforces a floor of 5. For example, a stored "3" is shown as 5, and an
                ' unparsable value also lands on 5 through the catch.
                If Convert.ToInt16(cfg_value) < 5 Then cfg_value = "5"
                sldRefreshServer.Value = Convert.ToInt16(cfg_value)
            Catch ex As Exception
                sldRefreshServer.Value = "5"
            End Try

            'Get Kick Delay
            Try
                cfg_value = cm.GetCfgSetting("KickDelay")
                sldKickDelay.Value = Convert.ToInt16(cfg_value)
            Catch ex As Exception
                sldKickDelay.Value = "10"
            End Try

            Try
                cfg_value = cm.GetCfgSetting("RememberForms")
                chkRememberForms.Checked = Convert.ToBoolean(cfg_value)
            Catch ex As exception
                chkRememberForms.Checked = True
            End Try

            Try
                cfg_value = cm.GetCfgSetting("PromptBF2Stop")
                ' The string is converted to Boolean implicitly. "True" or "False" work; any other
                ' text throws, and the catch falls back to True.
                chkPromptBF2DedServerStop.Checked = cfg_value
            Catch ex As Exception
                chkPromptBF2DedServerStop.Checked = True
            End Try


            'Get PromptEndGame
            Try
                cfg_value = cm.GetCfgSetting("PromptEndGame")
                chkPromptEndGame.Checked = cfg_value
            Catch ex As Exception
                chkPromptEndGame.Checked = True
            End Try

            'Auto-Connect mode
            Try
                cfg_value = cm.GetCfgSetting("Auto-Connect_On_Start")
                chkStartinAutoConnectMode.Checked = cfg_value
            Catch ex As Exception
                chkStartinAutoConnectMode.Checked = False
            End Try

            'Use PBKicks 
            Try
                cfg_value = cm.GetCfgSetting("UsePBKicks")
                ' When GetCfgSetting returns "-999", the setting is added with the default "True"
                ' and the check box keeps its designer state. Any other value goes through CBool.
                If cfg_value = "-999" Then
                    cm.AddSetting("UsePBKicks", "True")
                Else
                    chkUsePBKicks.Checked = CBool(cfg_value)
                End If
            Catch ex As Exception
                chkUsePBKicks.Checked = True
            End Try


            'Path to BF2.exe
            Try
                cfg_value = cm.GetCfgSetting("BF2exePath")
                ' The same "-999" test adds an empty path setting and leaves the text box
                ' untouched.
                If cfg_value = "-999" Then
                    cm.AddSetting("BF2exePath", "")
                Else
                    txtBF2Path.Text = cfg_value
                End If
            Catch ex As Exception

            End Try

            Try
                ' The key is spelled "MinmizeToTray" here and in btnSave_Click. Both places must
                ' keep the same spelling or the value will not round-trip.
                cfg_value = cm.GetCfgSetting("MinmizeToTray")
                If cfg_value = "-999" Then
                    cm.AddSetting("MinmizeToTray", "False")
                Else
                    chkMinimizeToTray.Checked = CBool(cfg_value)
                End If
            Catch ex As Exception
                chkMinimizeToTray.Checked = False
            End Try

            ' =================================================================================
            ' GUI OPTIONS TAB
            ' =================================================================================

            'Fill the Reasons Grid
            FillReasonsGrid(cm.GetReasons)

            Try
                ' Assigning Checked raises CheckedChanged, which applies the tab setting to the
                ' main window immediately, so Load itself triggers a preview.
                chkEnableMDITabs.Checked = cm.GetCfgSetting("GUI_Options/EnableMDITabs")
            Catch ex As Exception
                chkEnableMDITabs.Checked = True
            End Try

            Try
                ' The raw config value is kept before it is assigned. Setting
                ' optUnusedToolbarButtons.Value raises ValueChanged, which writes the value back
                ' to config, and Closing needs this original copy to restore it.
                _StoredUnusedToolbarButtons = cm.GetCfgSetting("GUI_Options/ShowUnusedToolbarButtons")
                optUnusedToolbarButtons.Value = _StoredUnusedToolbarButtons
            Catch ex As Exception
            End Try


            Try
                optScreenNavigationButtonSize.Value = cm.GetCfgSetting("GUI_Options/ScreenNavigationButtonSize")
            Catch ex As Exception
            End Try

            Try
                optScreenNavigationButtonStyle.Value = cm.GetCfgSetting("GUI_Options/ScreenNavigationButtonStyle")
            Catch ex As Exception
            End Try

            ' The style comes from the in-memory cls_Globals.cfg.Style, not from the "Form/Style"
            ' key that Save and Closing use.
            optStyle.Value = cls_Globals.cfg.Style

            '****************************************************
            'Set starting tab if necessary
            If Not _StartTab Is Nothing Then
                ' An unknown key throws here. The outer catch then skips everything after this
                ' step, including profile loading and the IGA step.
                tabOptions.SelectedTab = tabOptions.Tabs(_StartTab)
            End If

            '****************************************************
            'Load Profiles

            Dim ds As dsdUserProfiles
            ds = cm.GetProfilesDataSet
            ' Binds the grid straight to the profiles table returned by the config, so edits in
            ' the grid land in that dataset.
            grdUserProfiles.DataSource = ds.UserProfiles
            ' Must run after the grid is bound, because it walks grdUserProfiles.Rows. With no
            ' rows, the loop simply does nothing.
            SetPasswordButtonText()

            '****************************************************
            'Load IGA

            If cls_Globals.HasRole(Roles.Administrator) Then
                ' Only administrators get the in-game admin data. For everyone else the tab is
                ' hidden, and btnSave_Click checks the same role before saving.
                dsIGA.Merge(Comm.InGameAdmin.GetIGA)
            Else
                tabOptions.Tabs("In Game Admin").Visible = False
            End If


            cm = Nothing


        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.frmOptions_Load - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

#Region "Password Button func/subs"

    Private Sub SetPasswordButtonText()
        Dim r As UltraWinGrid.UltraGridRow
        Try
            ' Writes the caption into each row's Password cell, so that column shows a button
            ' label. grdUserProfiles_ClickCellButton then opens the change dialog from that
            ' column.
            For Each r In grdUserProfiles.Rows
                r.Cells("Password").Value = "Change Password"
            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.SetPasswordButtonText - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Entries are separated by tabs, and each entry is Menu and Reason split on Chr(&amp;HFF).
    ''' Empty entries are skipped and use up no number, so ReasonsID and Order run contiguously
    ''' from 0. For "a&lt;FF&gt;b&lt;tab&gt;c&lt;FF&gt;d&lt;tab&gt;", the rows get
    ''' IDs 0 and 1, and the empty third element is ignored. An entry without Chr(&amp;HFF) throws
    ''' on reason(1), and the catch stops the loading of every later entry.
    ''' </summary>
    Private Sub FillReasonsGrid(ByVal data As String)
        'Fill in the reasons info

        Try
            Dim X As Integer
            Dim reason() As String
            Dim arrReasons() As String
            arrReasons = Split(data, vbTab)
            Dim DSreason As dsdReasons.ReasonsRow
            Dim nOrder As Integer = 0

            For X = 0 To arrReasons.GetUpperBound(0)
                If arrReasons(X).Length <> 0 Then
                    reason = Split(arrReasons(X), Chr(&HFF))
                    DSreason = dsReasons.Reasons.NewReasonsRow
                    DSreason.ReasonsID = nOrder
                    DSreason.Menu = reason(0)
                    DSreason.Reason = reason(1)
                    DSreason.Order = nOrder
                    dsReasons.Reasons.Rows.Add(DSreason)
                    nOrder += 1
                End If
            Next

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.FillReasonsGrid () - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub SaveReasons()
        Try
            'Save Kick Reasons
            Dim cfg_string As String
            Dim num_rows As Int16

            Dim dtReasons As DataTable
            dtReasons = dsReasons.Reasons
            Dim foundRows() As dsdReasons.ReasonsRow
            ' num_rows is the last valid Order value, assuming Order runs from 0 to Count-1.
            ' UpdateOrders and AfterRowInsert keep it that way.
            num_rows = dtReasons.Rows.Count - 1

            Dim i As Int16
            For i = 0 To num_rows
                ' Rows are fetched by Order value, not by grid position, so the saved sequence
                ' follows Order. For example, rows with Orders 2, 0, 1 are written in the sequence
                ' 0, 1, 2. Only the first row with a given Order is used.
                foundRows = dsReasons.Reasons.Select("Order = " & i.ToString)
                If Not foundRows Is Nothing AndAlso foundRows.Length > 0 Then
                    If Not foundRows(0).IsMenuNull AndAlso Not foundRows(0).IsReasonNull Then
                        ' Rows whose Menu or Reason is null or only whitespace are dropped from
                        ' the string. The string format is the one FillReasonsGrid reads back.
                        If foundRows(0).Menu.Trim.Length > 0 AndAlso foundRows(0).Reason.Trim.Length > 0 Then
                            cfg_string &= foundRows(0).Menu & Chr(&HFF) & foundRows(0).Reason & vbTab
                        End If
                    End If
                End If
            Next

            ' The reasons string is handed to the config before SetupMenus runs, so the menus are
            ' set up after the new reasons are in place.
            cls_Globals._Config.SaveReasons(cfg_string)

            Dim GUI As New cls_GUI

            GUI.SetupMenus("")

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.SaveReasons () - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Set first so that the Close at the end does not revert previews. If a later step
            ' throws, the flag is already true while the form stays open.
            SaveButtonClicked = True
            Dim cm As cls_Config
            cm = cls_Globals._Config
            'Set Player Refresh Rate
            cm.SetCfgSetting("PlayerRefreshRate", sldRefresh.Value.ToString)

            cm.SetCfgSetting("ServerRefreshRate", sldRefreshServer.Value.ToString)

            'Set Kick Delay
            cm.SetCfgSetting("KickDelay", sldKickDelay.Value.ToString)

            'set PromptBF2STop
            cm.SetCfgSetting("PromptBF2Stop", chkPromptBF2DedServerStop.Checked.ToString)
            ' Each setting is written both to the config store and to the in-memory
            ' cls_Globals.cfg, so the running session uses the new value without reloading.
            cls_Globals.cfg.PromptBF2DedServerStop = chkPromptBF2DedServerStop.Checked

            'set promptendgame
            cm.SetCfgSetting("PromptEndGame", chkPromptEndGame.Checked.ToString)
            cls_Globals.cfg.PromptEndGame = chkPromptEndGame.Checked

            'Auto-Connect mmode
            cm.SetCfgSetting("Auto-Connect_On_Start", chkStartinAutoConnectMode.Checked.ToString)
            cls_Globals.cfg.ConnectToLastServer = chkStartinAutoConnectMode.Checked

            'Path to BF2.exe
            cm.SetCfgSetting("BF2exePath", txtBF2Path.Text)

            'Use PBKicks 
            cm.SetCfgSetting("UsePBKicks", chkUsePBKicks.Checked.ToString)
            cls_Globals.cfg.UsePBKicks = chkUsePBKicks.Checked

            'Minmize To TRay 
            cm.SetCfgSetting("MinmizeToTray", chkMinimizeToTray.Checked.ToString)
            cls_Globals.cfg.MinimizeToTray = chkMinimizeToTray.Checked

            'Remember and reopen forms 
            cm.SetCfgSetting("RememberForms", chkRememberForms.Checked)

            cm.SetCfgSetting("GUI_Options/EnableMDITabs", chkEnableMDITabs.Checked)
            ' These GUI values were already applied live by their change handlers. Writing them
            ' here makes them part of the saved file.
            cm.SetCfgSetting("GUI_Options/ShowUnusedToolbarButtons", optUnusedToolbarButtons.Value)
            cm.SetCfgSetting("GUI_Options/ScreenNavigationButtonSize", optScreenNavigationButtonSize.Value)
            cm.SetCfgSetting("GUI_Options/ScreenNavigationButtonStyle", optScreenNavigationButtonStyle.Value)
            cm.SetCfgSetting("Form/Style", optStyle.Value)
            cls_Globals.cfg.Style = optStyle.Value

            ' Reasons are saved before SaveCfgFile, so they are included in the single file write
            ' below.
            SaveReasons()

            'Save IGA
            If cls_Globals.HasRole(Roles.Administrator) Then
                If dsIGA.HasChanges Then
                    ' AcceptChanges runs before SaveIGA. SaveIGA therefore receives the rows with
                    ' Unchanged state, and HasChanges is false afterwards.
                    dsIGA.AcceptChanges()
                    Comm.InGameAdmin.SaveIGA(dsIGA)
                End If
            End If

            ' All SetCfgSetting calls above only update the config in memory. This call is the one
            ' that persists them, so an exception earlier skips the write and the Close.
            cm.SaveCfgFile()

            Me.Close()

            cm = Nothing
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.btnSave_Click () - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub grdReasons_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdReasons.InitializeLayout

    End Sub

    Private Sub MoveUp()
        Try
            ' Only the first selected row moves, and nothing happens when no row is selected or
            ' the row is already at index 0.
            If grdReasons.Selected.Rows.Count > 0 Then
                If grdReasons.Selected.Rows(0).Index > 0 Then
                    'Swap the Order Value for the rows
                    Dim i As Integer = grdReasons.Rows(grdReasons.Selected.Rows(0).Index - 1).Cells("Order").Value
                    ' Swaps Order values with the row above. For example, selected row at index 2
                    ' with Order 2 and the row above with Order 1: the selected row gets 1 and the
                    ' other gets 2. The sort then shows the selected row at index 1.
                    grdReasons.Rows(grdReasons.Selected.Rows(0).Index - 1).Cells("Order").Value = CInt(grdReasons.Selected.Rows(0).Cells("Order").Value)
                    grdReasons.Selected.Rows(0).Cells("Order").Value = i

                    ' Re-applying the Order sort moves the rows on screen. UpdateData then commits
                    ' the swapped cell values to dsReasons.
                    SortMe(False)

                    grdReasons.UpdateData()
                End If
            End If

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.MoveUp - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub MoveDown()
        Try
            If grdReasons.Selected.Rows.Count > 0 Then
                ' The last row cannot move down. Otherwise the Order values are swapped with the
                ' next row, in the same way as MoveUp.
                If grdReasons.Selected.Rows(0).Index < grdReasons.Rows.Count - 1 Then
                    'Swap the Order Value for the rows
                    Dim i As Integer = grdReasons.Rows(grdReasons.Selected.Rows(0).Index + 1).Cells("Order").Value
                    grdReasons.Rows(grdReasons.Selected.Rows(0).Index + 1).Cells("Order").Value = CInt(grdReasons.Selected.Rows(0).Cells("Order").Value)
                    grdReasons.Selected.Rows(0).Cells("Order").Value = i

                    SortMe(False)

                    grdReasons.UpdateData()

                End If
            End If

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlMapList.MoveDown - " & ex.Message, LogType.App_Errors)

        End Try

    End Sub

    ''' <summary>
    ''' Clears every sort column and then sorts only on Order, ascending when Desc is False, so the
    ''' display matches the sequence SaveReasons writes.
    ''' </summary>
    Private Sub SortMe(ByVal Desc As Boolean)
        'Retain the Sorting
        grdReasons.DisplayLayout.Bands(0).SortedColumns.Clear()
        grdReasons.DisplayLayout.Bands(0).SortedColumns.Add("Order", Desc)
    End Sub

    Private Sub btnMoveUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUP.Click
        MoveUp()
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        MoveDown()
    End Sub

    Private Sub grdReasons_BeforeCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.BeforeCellUpdateEventArgs) Handles grdReasons.BeforeCellUpdate
        Try
            ' The flag is set while AfterRowInsert seeds a new row, so those programmatic values
            ' are not checked.
            If _IgnoreCellValidationEvent = True Then
                Exit Sub
            End If

            ' Order and ReasonsID are maintained by code and are never checked for blank text.
            If e.Cell.Column.Key = "Order" Or e.Cell.Column.Key = "ReasonsID" Then
                Exit Sub
            End If

            ' Text that is only whitespace counts as blank. The update is not cancelled; the cell
            ' is only marked, and the deactivate, key and mouse handlers return the user to it.
            If e.Cell.Text.Trim = "" Then
                c_cellBadCell = e.Cell  'Mark the cell as having some error
                Dim S As String
                If e.Cell.Column.Key = "Reason" Then
                    S = "Reason"
                Else
                    S = "Menu Caption"
                End If
            End If

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.grdReasons_BeforeCellUpdate - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub grdReasons_BeforeCellDeactivate(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdReasons.BeforeCellDeactivate
        Try
            If Me.c_cellBadCell IsNot Nothing Then
                ' Cancelling the deactivate keeps the cell from losing focus. The cell is then
                ' reactivated and put back into edit mode.
                e.Cancel = True
                Me.grdReasons.ActiveCell = Me.c_cellBadCell
                Me.grdReasons.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
                ' Clearing the mark here lets the next attempt to leave the cell go through, even
                ' if it is still blank.
                c_cellBadCell = Nothing
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.grdReasons_BeforeCellDeactivate - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub grdReasons_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdReasons.KeyUp
        'If the user presses Enter/Tab to validate a bad cell change then use the
        'keyup event to keep the cell in edit mode
        If Me.c_cellBadCell IsNot Nothing Then
            ' Covers Enter or Tab, which may commit the edit without a deactivate that this form
            ' sees.
            e.Handled = True
            Me.grdReasons.ActiveCell = c_cellBadCell
            Me.grdReasons.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            Me.c_cellBadCell = Nothing
        End If
    End Sub

    Private Sub grdReasons_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdReasons.MouseUp
        ' Covers a mouse click elsewhere in the grid after a blank edit, with the same
        ' return-to-cell behaviour.
        If Me.c_cellBadCell IsNot Nothing Then
            Me.grdReasons.ActiveCell = c_cellBadCell
            Me.grdReasons.PerformAction(UltraWinGrid.UltraGridAction.EnterEditMode, False, False)
            c_cellBadCell = Nothing
        End If
    End Sub


    Private Sub tabOptions_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles tabOptions.SelectedTabChanged
        ' The move buttons are only shown on the tab keyed "Reasons", because they act only on
        ' grdReasons.
        If e.Tab.Key = "Reasons" Then
            btnMoveUP.Visible = True
            btnMoveDown.Visible = True
        Else
            btnMoveDown.Visible = False
            btnMoveUP.Visible = False
        End If
    End Sub

    Private Sub optScreenNavigationButtonSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optScreenNavigationButtonSize.ValueChanged
        ' Live preview. The size is applied at once, and Closing restores the stored value if Save
        ' is not clicked.
        cls_Globals.SetScreenNavigationButtonSize(optScreenNavigationButtonSize.Value)
    End Sub

    Private Sub optScreenNavigationButtonStyle_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optScreenNavigationButtonStyle.ValueChanged
        cls_Globals.SetScreenToolbarButtonStyle(optScreenNavigationButtonStyle.Value)
    End Sub

    Private Sub chkEnableMDITabs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableMDITabs.CheckedChanged
        cls_Globals.SetTabbedMDIManager(chkEnableMDITabs.Checked)
    End Sub

    Private Sub optUnusedToolbarButtons_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUnusedToolbarButtons.ValueChanged
        ' Unlike the other previews, this handler writes the new value into config before
        ' SetToolBarButtons. Closing therefore restores _StoredUnusedToolbarButtons instead of
        ' reading the config back.
        cls_Globals._Config.SetCfgSetting("GUI_Options/ShowUnusedToolbarButtons", CStr(optUnusedToolbarButtons.Value))
        cls_Globals.SetToolBarButtons()
    End Sub

    Private Sub optStyle_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStyle.ValueChanged
        cls_Globals.SetGUIStyle(optStyle.Value)
    End Sub

    Private Sub frmOptions_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Only runs when Save was not clicked. Each preview is restored in its own Try, so a
        ' failure in one does not stop the others.
        If SaveButtonClicked = False Then
            Try
                ' If Load never read the value, _StoredUnusedToolbarButtons is Nothing and the
                ' config is left as the handler last set it.
                If _StoredUnusedToolbarButtons IsNot Nothing Then cls_Globals._Config.SetCfgSetting("GUI_Options/ShowUnusedToolbarButtons", _StoredUnusedToolbarButtons)
                cls_Globals.SetToolBarButtons()
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.frmOptions.frmOptions_Closing - Setting Buttons - " & ex.Message, LogType.App_Errors)
            End Try
            Try
                Dim s As String
                ' The config still holds the values from before this dialog, because only Save
                ' writes these keys. Reapplying them undoes the style and size previews.
                s = cls_Globals._Config.GetCfgSetting("GUI_Options/ScreenNavigationButtonStyle")
                cls_Globals.SetScreenToolbarButtonStyle(s)
                s = cls_Globals._Config.GetCfgSetting("GUI_Options/ScreenNavigationButtonSize")
                cls_Globals.SetScreenNavigationButtonSize(s)
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.frmOptions.frmOptions_Closing - Unable to Set Button Styles - " & ex.Message, LogType.App_Errors)
            End Try

            Try
                ' Reads the stored MDI tab setting back onto the main window, undoing the change
                ' made by chkEnableMDITabs_CheckedChanged.
                cls_Globals.Forms.Form1.UltraTabbedMdiManager.Enabled = CBool(cls_Globals._Config.GetCfgSetting("GUI_Options/EnableMDITabs"))
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.frmOptions.frmOptions_Closing - EnableMDITabs -" & ex.Message, LogType.App_Errors)
            End Try
            Try
                Dim s As String = cls_Globals._Config.GetCfgSetting("Form/Style")
                cls_Globals.SetGUIStyle(s)
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.frmOptions.frmOptions_Closing - Unable to set Style - " & ex.Message, LogType.App_Errors)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Renumbers Order to grid row positions 0 to n-1, then sets ReasonsID to match. For example,
    ''' deleting the middle of three rows with Orders 0, 1 and 2 leaves Orders 0 and 2. After this
    ''' method they are 0 and 1, with IDs 1000 and 1001 in between and 0 and 1 at the end.
    ''' </summary>
    Private Sub UpdateOrders()
        'In the TESTIT routine (handles the deleted row) we end up with a combination of 
        'rows with identical Indexes. We have to get the indexes updated before we can save.

        Dim nIndex As Short = 0
        'First, update Row indexes
        Try
            Dim r As UltraWinGrid.UltraGridRow
            With grdReasons
                For Each r In .Rows()
                    r.Cells("Order").Value = nIndex
                    nIndex += 1
                Next
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.UpdateOrders - 1 " & ex.Message, LogType.App_Errors)
        End Try

        'Then, update Row IDs
        Try
            ' Because every row first takes an ID from 1000 upward, the final pass never gives a
            ' row an ID another row still holds, as long as the existing IDs are below 1000.
            nIndex = 1000           'an ID higher than any subscript index. Prevents a duplicate from trying to be created
            Dim r As UltraWinGrid.UltraGridRow
            With grdReasons
                For Each r In .Rows()
                    r.Cells("ReasonsID").Value = nIndex
                    nIndex += 1
                Next
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.UpdateOrders - 2 " & ex.Message, LogType.App_Errors)
        End Try

        Try
            Dim r As UltraWinGrid.UltraGridRow
            With grdReasons
                For Each r In .Rows()
                    ' ReasonsID ends equal to Order, which matches how FillReasonsGrid and
                    ' AfterRowInsert number rows.
                    r.Cells("ReasonsID").Value = r.Cells("Order").Value
                Next
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.UpdateOrders - 3 " & ex.Message, LogType.App_Errors)
        End Try
        'accept the changes we just made. PreventsRowStatus = Deleted (causing double Deletions)
        dsReasons.AcceptChanges()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            Dim ofD As New OpenFileDialog
            ' The filter only shows files named BF2142.exe. If the dialog is cancelled, FileName
            ' is empty and the path text stays as it was.
            ofD.CheckFileExists = True
            ofD.DefaultExt = "exe"
            ofD.Multiselect = False
            ofD.Filter = "BF2142.exe|BF2142.exe"
            ofD.ShowDialog(cls_Globals.Forms.Form1)
            If ofD.FileName.Length > 0 Then
                txtBF2Path.Text = ofD.FileName
            End If

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmOptions.btnBrowse_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private _IgnoreCellValidationEvent As Boolean

    Private Sub grdReasons_AfterRowInsert(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdReasons.AfterRowInsert
        Try
            ' Suppresses grdReasons_BeforeCellUpdate while the new row is seeded. The flag is
            ' reset outside the Try, so it is always cleared, even when a cell assignment throws.
            _IgnoreCellValidationEvent = True
            ' The new row takes the next Order and ID at the end. For example, with 4 existing
            ' rows the count is 5 after the insert, so both values become 4. This keeps Order
            ' contiguous for SaveReasons.
            e.Row.Cells("order").Value = grdReasons.Rows.Count - 1
            e.Row.Cells("reasonsid").Value = grdReasons.Rows.Count - 1
            ' Seeds Reason with placeholder text, so the row is not dropped by SaveReasons as
            ' blank if the user only edits the Menu.
            e.Row.Cells("reason").Value = "<Action> <Player>"
        Catch ex As Exception

        End Try

        _IgnoreCellValidationEvent = False

    End Sub

    Private Sub btnRestoreDefaultLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreDefaultLayout.Click

    End Sub

    Private Sub grdUserProfiles_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdUserProfiles.ClickCellButton
        ' Only the Password column's button opens the dialog. The row being edited is passed in,
        ' the dialog is shown modally over this form, and it is disposed once it closes.
        If e.Cell.Column.Key = "Password" Then
            Dim ofrm As New frmChangePassword
            ofrm.Tag = "userprofile"
            ofrm.AdminRow = e.Cell.Row
            ofrm.ShowDialog(Me)
            ofrm.Dispose()
        End If
    End Sub

End Class
