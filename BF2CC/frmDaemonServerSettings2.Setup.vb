' Prepares the daemon server settings form when it loads. It sets slider tick spacing and tooltips
' on seven tab pages, then fills the GameInfo data either from the running server or from the
' master profile. Next it binds the controls and applies restrictions taken from the configuration
' and from the daemon's launch arguments. Each stage has its own Try block, so a failure is logged
' and the later stages still run. The helper routines look at each tab page's direct children and
' one level into group boxes.
Imports Infragistics.Win

Partial Public Class frmDaemonServerSettings2
    Inherits System.Windows.Forms.Form

    Private Sub frmDaemonServerSettings2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every slider found on the seven pages gets this same tick frequency of 10.
        Dim int As Int16 = 10
        SetTickFrequencies(int, Me.UltraTabPageControl1)
        SetTickFrequencies(int, Me.UltraTabPageControl2)
        SetTickFrequencies(int, Me.UltraTabPageControl3)
        SetTickFrequencies(int, Me.UltraTabPageControl4)
        SetTickFrequencies(int, Me.UltraTabPageControl5)
        SetTickFrequencies(int, Me.UltraTabPageControl6)
        SetTickFrequencies(int, Me.UltraTabPageControl7)

        SetToolTipsOnTabPageControls(Me.UltraTabPageControl1)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl2)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl3)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl4)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl5)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl6)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl7)

        ' Build the Master clsProfiles.MasterProfile Profiles
        Try
            ' A running server supplies fresh GameInfo through Comm; otherwise the form's own
            ' dataset is merged from the GameInfo table already held in the master profile.
            If cls_Globals.svr.IsRunning = True Then
                ' Clearing first stops the table from piling up rows from earlier loads, since
                ' Merge adds any row it cannot match by key.
                clsProfiles.MasterProfile.Tables("GameInfo").Clear()
                clsProfiles.MasterProfile.Merge(Comm.Game.GetGameInfo(Comm.Token), False, MissingSchemaAction.Ignore)
                ' Records when the settings were fetched, formatted like "3:07:45", and shows it
                ' as the viewing text.
                clsProfiles.View.SettingsView = Format(Date.Now, "h:mm:ss")
                cls_Globals.SetViewingText(clsProfiles.View.SettingsView)

                clsProfiles.dsGameInfo.Clear()
                clsProfiles.dsGameInfo.Merge(clsProfiles.MasterProfile.Tables("GameInfo"), False, MissingSchemaAction.Ignore)
                ' Reads row 0 directly, so an empty GameInfo table throws here and jumps to the
                ' catch below, skipping the rest of this block.
                _OriginalPassword = clsProfiles.dsGameInfo.GameInfo.Rows(0)("ServerPassword")
                _OriginalMaxPlayers = clsProfiles.dsGameInfo.GameInfo.Rows(0)("MaxPlayers")
                cls_Globals.SetProfileAsterisk(True)
                Console.Write(vbNewLine & clsProfiles.dsGameInfo.GameInfo.Rows(0)("ServerName"))
            Else
                'Merge the data set with the information in the master profile
                Me.dsGameInfo.GameInfo.DataSet.Merge(clsProfiles.MasterProfile.Tables("GameInfo"), False, MissingSchemaAction.Ignore)
            End If

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmDaemonServerSettings2.frmDaemonServerSettings2_Load - 0 - " & ex.Message, LogType.App_Errors)
        End Try

        Try
            ' The team-kill drop-down gets its list before BindControls runs, so the list is in
            ' place when binding happens.
            InitializeDropDowns()
            'Make Sure the Controls are visible
            Me.Visible = True
            ' The tab control stays disabled while binding; the Finally block turns it back on and
            ' resets the cursor even if binding or the custom-commands read fails.
            Me.UltraTabControl1.Enabled = False
            Call BindControls() 'Bind SettingProfile Info to the profile dataset

            ' A null CustomCommands field is shown as an empty box, because a DBNull value cannot
            ' be assigned to Text directly.
            If IsDBNull(clsProfiles.dsGameInfo.GameInfo.Rows(0)("CustomCommands")) Then
                Me.txtCustomCommands.Text = ""
            Else
                Me.txtCustomCommands.Text = clsProfiles.dsGameInfo.GameInfo.Rows(0)("CustomCommands")
            End If
        Catch exc As Exception
            cls_Globals.Log("ERROR in 2142CC.frmDaemonServerSettings2.frmDaemonServerSettings2_Load - 1 - " & exc.Message, LogType.App_Errors)
        Finally
            Call Me.SetButtonState(False)
            Me.Cursor = Cursors.Default
            Me.UltraTabControl1.Enabled = True
        End Try

        Try
            ' When demo recording is locked in the configuration, the checkbox is forced off,
            ' disabled and marked with a lock image.
            If cls_Globals.cfg.DemoRecordingLocked = True Then
                'If setting locked then remove the check
                Me.chkAutoRecordDemo.Checked = False

                'Disable the Setting
                Me.chkAutoRecordDemo.Enabled = False

                'Add the lock image to the left of the disable control
                Dim imgLock As New PictureBox
                With Me.chkAutoRecordDemo
                    ' The lock picture sits 6 px left of the checkbox and 4 px below its top, and
                    ' the checkbox moves 10 px right to make room; the image is entry 0 of
                    ' ImageList.
                    imgLock.Left = .Left - 6
                    imgLock.Top = .Top + 4
                    imgLock.Image = Me.ImageList.Images(0)
                    imgLock.SizeMode = PictureBoxSizeMode.AutoSize
                    .Left = .Left + 10
                End With

                ' The picture's coordinates come from the checkbox but are applied inside
                ' UltraGroupBox2's client area.
                Me.UltraGroupBox2.Controls.Add(imgLock)
                imgLock.Visible = True
            End If
        Catch exc As Exception
            cls_Globals.Log("ERROR in 2142CC.frmDaemonServerSettings2.frmDaemonServerSettings2_Load - 2 " & exc.Message, LogType.App_Errors)
        End Try

        Try
            ' IndexOf > 0 counts only a match after the first character; for example, "+ranked"
            ' gives index 1 and shows the options, while arguments that start with "ranked" give 0
            ' and hide them.
            If cls_Globals.dsDaemonInfo.DaemonInfo.Rows(0)("DaemonArgsPassed").ToString.ToLower.IndexOf("ranked") > 0 Then
                Me.chkRanked.Visible = True
                Me.chkNoVehicles.Visible = True
            Else
                Me.chkRanked.Visible = False
                Me.chkRanked.Checked = False
                Me.chkNoVehicles.Visible = False
                ' With both options hidden, No Vehicles moves to the Ranked checkbox's position so
                ' no gap is left if it is shown later.
                Me.chkNoVehicles.Left = Me.chkRanked.Left
            End If
        Catch exc As Exception
            cls_Globals.Log("ERROR in 2142CC.frmDaemonServerSettings2.frmDaemonServerSettings2_Load - 3 " & exc.Message, LogType.App_Errors)
        End Try
        Try
            'Check for PlayerLimit. Make sure it is lower than Max Value of 64
            'If yes then adjust the MaxValue so players can't set MaxPlayers to high.
            If cls_Globals.dsDaemonInfo.DaemonInfo.Rows(0)("DaemonArgsPassed").ToString.ToLower.IndexOf("playerlimit") > 0 Then
                ' If the slider is above the daemon's PlayerLimit, the bound MaxPlayers value is
                ' lowered to that limit; for example, 64 with a limit of 32 writes 32.
                If Me.sldMaxPlayers.Value > cls_Globals.dsDaemonInfo.DaemonInfo.Rows(0)("PlayerLimit") Then
                    clsProfiles.dsGameInfo.GameInfo.Rows(0)("MaxPlayers") = cls_Globals.dsDaemonInfo.DaemonInfo.Rows(0)("PlayerLimit")
                End If
                ' Caps the slider so the user cannot choose more players than PlayerLimit.
                Me.sldMaxPlayers.Max = cls_Globals.dsDaemonInfo.DaemonInfo.Rows(0)("PlayerLimit")
                'ReBind so the player limit shows up
                If Me.sldMaxPlayers.Value > 2 Then
                    ' Stepping down and back up changes Value twice and so makes the slider
                    ' redisplay after its Max changed; the net value is unchanged.
                    Me.sldMaxPlayers.Value = Me.sldMaxPlayers.Value - 1
                    Me.sldMaxPlayers.Value = Me.sldMaxPlayers.Value + 1
                Else
                    ' At values of 2 or less the nudge goes up first instead, for example 2 to 3
                    ' and back to 2.
                    Me.sldMaxPlayers.Value = Me.sldMaxPlayers.Value + 1
                    Me.sldMaxPlayers.Value = Me.sldMaxPlayers.Value - 1
                End If
            End If

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmDaemonServerSettings2.frmDaemonServerSettings2_Load - PlayerLimit Error - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub


    ''' <summary>
    ''' Visits the page's direct children and the children of any UltraGroupBox among them; controls
    ''' nested deeper are not reached.
    ''' </summary>
    Private Sub SetToolTipsOnTabPageControls(ByVal tpc As Infragistics.Win.UltraWinTabControl.UltraTabPageControl)

        Try

            For Each c As Control In tpc.Controls
                If TypeOf c Is ctlSlider Then SetSliderToolTips(c)

                If TypeOf c Is Infragistics.Win.UltraWinEditors.UltraCheckEditor Then SetCheckBoxToolTips(c)

                If TypeOf c Is Infragistics.Win.Misc.UltraGroupBox Then
                    For Each c2 As Control In c.Controls
                        If TypeOf c2 Is ctlSlider Then SetSliderToolTips(c2)

                        If TypeOf c2 Is Infragistics.Win.UltraWinEditors.UltraCheckEditor Then SetCheckBoxToolTips(c2)
                    Next c2
                End If

            Next c
        Catch ex As Exception
            Call cls_Globals.Log("ERROR in 2142CC.ctlServerSettings.SetToolTipsOnTabPageControls - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub SetSliderToolTips(ByVal c As Control)
        Try
            Dim sld As ctlSlider = c
            Dim ti As New UltraWinToolTip.UltraToolTipInfo
            ti.ToolTipText = Me.ToolTip.GetToolTip(c)
            ' Copies the text set on the standard ToolTip component into the slider's
            ' ToolTipOnToolTip2 property.
            sld.ToolTipOnToolTip2 = Me.ToolTip.GetToolTip(c)

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmDaemonServerSettings2.SetSliderToolTips - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub SetCheckBoxToolTips(ByVal c As Control)
        ' Set the tooltips for Check boxes
        Try
            Dim chk As Infragistics.Win.UltraWinEditors.UltraCheckEditor = c
            ' Fetches the checkbox's existing Ultra tooltip, gives it the checkbox caption as its
            ' title and stores it back, so any tooltip text already set is kept.
            Dim ti As UltraWinToolTip.UltraToolTipInfo = Me.UltraToolTipManager.GetUltraToolTip(chk)
            ti.ToolTipTitle = chk.Text
            Me.UltraToolTipManager.SetUltraToolTip(chk, ti)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmDaemonServerSettings2.SetCheckBoxToolTips - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Builds an in-memory two-column table for the team-kill punishment list, with each entry's
    ''' value equal to its position in the comma-separated string.
    ''' </summary>
    Private Sub InitializeDropDowns()

        'Create Two DataColumns and a DataTable for our Team Kill Punishment Drop Down
        Dim tblTKType As New DataTable
        Dim dcTeamKill As New DataColumn("TK Punish Announcements", GetType(String))
        Dim dcTeamKillValue As New DataColumn("Value", GetType(Integer))
        tblTKType.Columns.Add(dcTeamKill)
        tblTKType.Columns.Add(dcTeamKillValue)
        Dim i As Int16
        Dim TeamKillString As String = "No Announcements,Announce Punishes Only,Announce Punishes and Forgives"

        Dim strArray() As String = TeamKillString.Split(","c)

        For i = 0 To strArray.GetUpperBound(0)
            Dim drType As DataRow
            drType = tblTKType.NewRow
            drType(0) = strArray(i)
            ' Values run 0, 1, 2 in list order; for example, "Announce Punishes Only" has the
            ' value 1.
            drType(1) = i
            tblTKType.Rows.Add(drType)
        Next
        With Me.cboTKPunish
            ' BeginUpdate and EndUpdate group the layout changes; the Value column is hidden so
            ' only the text shows, sized to the combo's width.
            .BeginUpdate()
            .DataSource = tblTKType
            .ValueMember = "Value"
            .DisplayMember = "TK Punish Announcements"
            .DisplayLayout.Bands(0).Columns("Value").Hidden = True
            .DisplayLayout.Bands(0).Columns("TK Punish Announcements").Width = Me.cboTKPunish.Width
            .EndUpdate()
        End With

    End Sub
    ''' <summary>
    ''' Walks controls the same way as SetToolTipsOnTabPageControls, calling SetTickFrequency on
    ''' each ctlSlider found at either level.
    ''' </summary>
    Private Sub SetTickFrequencies(ByVal Freq As Int16, ByVal TabPage As Infragistics.Win.UltraWinTabControl.UltraTabPageControl)

        Try
            ' One failing slider ends the loop through the catch, so the sliders after it on that
            ' page keep their old tick frequency.
            For Each c As Control In TabPage.Controls
                If TypeOf c Is ctlSlider Then
                    Dim sld As ctlSlider = c
                    sld.SetTickFrequency(Freq)
                End If

                If TypeOf c Is Infragistics.Win.Misc.UltraGroupBox Then
                    For Each c2 As Control In c.Controls
                        If TypeOf c2 Is ctlSlider Then
                            Dim sld As ctlSlider = c2
                            sld.SetTickFrequency(Freq)
                        End If
                    Next c2
                End If

            Next c
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmGameProfiles.SetTickFrequencies - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub


End Class
