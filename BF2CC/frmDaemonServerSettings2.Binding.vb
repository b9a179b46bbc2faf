' Loads the settings of a single game-server profile into this form and tells the dashboard when
' the user edits any of them. BindControls binds each control to a column of the shared
' clsProfiles.dsGameInfo.GameInfo table and fills blank columns with defaults first. The many
' change handlers all go through SetButtonState. SetButtonState uses the _boolBindingControls flag
' to ignore the change events that binding itself raises. A few handlers also keep related
' controls consistent: slider limits follow the player count, ranked mode locks the global rank
' and unlock options, and the unlock description follows the unlock settings.
Option Strict On
Option Explicit On
Imports BF2CC.cls_Globals

Partial Public Class frmDaemonServerSettings2
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

    ''' <summary>
    ''' Binds every settings control to the GameInfo table, which must already be loaded before this
    ''' runs. Each DataBindings.Add reads the column at once through the table's currency manager,
    ''' which normally points at row 0, so any default for a blank column has to be written before
    ''' that column is bound. Adding a second binding for the same control property throws, so this
    ''' is meant to run once per form instance.
    ''' </summary>
    Private Sub BindControls()

        ' While this flag is True, SetButtonState ignores the change events that binding raises as
        ' it pushes loaded values into the controls, so only real user edits reach the dashboard.
        _boolBindingControls = True
        ' binding
        Try
            With Me
                .chkRanked.DataBindings.Add("Checked", BF2CC.clsProfiles.dsGameInfo.GameInfo, "Ranked")
                .txtAdminScript.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "AdminScript")
                .txtServerName.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "ServerName")
                .txtPassword.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "ServerPassword")
                .txtWelcomeMessage.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "WelcomeMessage")
                .UpDownRoundsPerLevel.DataBindings.Add("Value", clsProfiles.dsGameInfo.GameInfo, "RoundsPerMap")

                ' Sliders bind through their sValue property rather than Value, so loaded values
                ' reach the slider's own value through that property.
                .sldNumPlayers2Start.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "PlayersToStart")
                .sldTimeLimit.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "TimeLimit")
                .sldScoreLimit.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "ScoreLimit")
                .sldTicketRatio.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "TicketRatio")
                .sldMaxPlayers.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "MaxPlayers")
                ' DBNull.ToString returns an empty string, so a null or empty ReservedSlots cell
                ' becomes 0 before binding, and the slider gets a number instead of a null. If the
                ' table has no rows, Rows(0) throws here; the error is logged and the next Add
                ' still runs.
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("ReservedSlots").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("ReservedSlots") = 0
                Catch exReservedSlots As Exception
                    Log("ERROR in 2142CC.frmDaemonServerSettings2.BindControls - ReservedSlots Error - " & exReservedSlots.Message, LogType.App_Errors)
                End Try
                ' Binding after the default above means the slider sees the patched 0, not the
                ' blank value.
                .sldReservedSlots.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "ReservedSlots")
                .txtCustomCommands.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "CustomCommands")


                .sldSpawnTime.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "SpawnTime")
                .sldManDownTime.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "ManDownTime")
                .sldStartDelay.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "StartDelay")
                .sldEndDelay.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "EndDelay")
                .sldRestartMapDelay.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "RestartMapDelay")
                .sldEndOfRoundDelay.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "EndOfRoundDelay")

                .sldSoldierFF.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "SoldierFF")
                .sldVehicleFF.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "VehicleFF")
                .sldSoldierSplashFF.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "SoldierFFSplash")
                .sldVehicleSplashFF.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "VehicleFFSplash")
                ' Same blank-to-default patch as ReservedSlots, here setting MinesFF to 0 before
                ' it is bound to a checkbox's Checked property.
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("MinesFF").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("MinesFF") = 0
                Catch exMinesFF As Exception
                    Log("ERROR in 2142CC.frmDaemonServerSettings2.BindControls - MinesFF Error - " & exMinesFF.Message, LogType.App_Errors)
                End Try
                .chkMinesFF.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "MinesFF")

                ' The three co-op bot columns get defaults of 16, 50 and 50 when blank. Unlike the
                ' other patches, failures in these blocks are swallowed without a log entry.
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("CoopBotCount").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("CoopBotCount") = 16
                Catch
                End Try
                .sldCoopBotCount.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "CoopBotCount")
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("CoopBotRatio").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("CoopBotRatio") = 50
                Catch
                End Try
                .sldCoopBotRatio.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "CoopBotRatio")
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("CoopBotDifficulty").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("CoopBotDifficulty") = 50
                Catch
                End Try
                .sldCoopBotDifficulty.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "CoopBotDifficulty")

                ' This binding and the later ones run inside the same outer Try. If any Add
                ' throws, for example because a column name is not in the table, every binding
                ' after it is skipped and only one error is logged.
                .chkAllowFreeCamera.DataBindings.Add("Checked", BF2CC.clsProfiles.dsGameInfo.GameInfo, "AllowFreeCam")
                .chkAllowExternalViews.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "AllowExternalViews")
                .chkAllowNoseCamera.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "AllowNoseCam")
                .chkAutoBalanceTeams.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "AutoBalanceEnabled")
                .chkHitIndicator.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "ShowHitIndicator")

                .chkUseGlobalRankings.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "UseGlobalRank")
                .chkUseGlobalUnlocks.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "UseGlobalUnlocks")
                .chkEnableVoting.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "VotingEnabled")
                .sldVotingTime.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "VoteTime")
                .sldMinimumPlayersForVoting.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "MinPlayersVote")
                .chkTKPunishEnabled.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "TKPunishEnabled")
                ' A blank ShowTKPunishAnnouncements becomes True before cboTKPunish is bound. That
                ' binding fires cboTKPunish_ValueChanged, which copies the value into the global
                ' setting.
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("ShowTKPunishAnnouncements").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("ShowTKPunishAnnouncements") = True
                Catch exTKPA As Exception
                    Log("ERROR in 2142CC.frmDaemonServerSettings2.BindControls - TK Punish Announcements ERROR - " & exTKPA.Message, LogType.App_Errors)
                End Try
                ' The combo binds through its Value property, not Text or SelectedIndex, so the
                ' stored column value is what the combo selects.
                .cboTKPunish.DataBindings.Add("Value", clsProfiles.dsGameInfo.GameInfo, "ShowTKPunishAnnouncements")

                .chkTKPunishByDefault.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "TKPunishByDefault")
                .sldTKPunishesToKick.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "TKsToKick")
                ' A blank VotingEnableTeamOnly becomes False so the team-voting checkbox binds to
                ' a real Boolean.
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("VotingEnableTeamOnly").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("VotingEnableTeamOnly") = False
                Catch
                End Try
                .chkTeamVotingOnly.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "VotingEnableTeamOnly")
                ' The MaxRank column backs chkNoVehicles. A blank value is set to False before
                ' binding so that the checkbox's Checked property can accept it.
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("MaxRank").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("MaxRank") = False
                Catch
                End Try
                .chkNoVehicles.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "MaxRank")


                ' Binding AutoRecordDemo can raise chkAutoRecordDemo_CheckedChanged, which also
                ' enables or disables the demo fields bound just below.
                .chkAutoRecordDemo.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "AutoRecordDemo")
                .sldDemoQuality.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "DemoQuality")
                .txtDemoIndexURL.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "DemoIndexURL")
                .txtDemoDownloadURL.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "DemoDownloadURL")
                .txtAutoDemoHook.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "AutoDemoHook")
                .txtSponsorText.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "SponsorText")
                .txtSponsorLogoURL.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "SponsorLogoURL")
                .txtCommunityLogoURL.DataBindings.Add("Text", clsProfiles.dsGameInfo.GameInfo, "CommunityLogoURL")

                ' A blank UnlockLevelMin becomes False and a blank UnlockLevelMax becomes 0 before
                ' their controls are bound. Binding these two raises the handlers that rebuild
                ' lblUnlockLevel, so the label matches the loaded profile.
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("UnlockLevelMin").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("UnlockLevelMin") = False
                Catch
                End Try
                .chkUnlockMin.DataBindings.Add("Checked", clsProfiles.dsGameInfo.GameInfo, "UnlockLevelMin")
                Try
                    If clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("UnlockLevelMax").ToString = "" Then clsProfiles.dsGameInfo.GameInfo.Rows(0).Item("UnlockLevelMax") = 0
                Catch
                End Try
                .sldUnlockLevelMax.DataBindings.Add("sValue", clsProfiles.dsGameInfo.GameInfo, "UnlockLevelMax")

            End With
        Catch ex As Exception
            ' Reports any binding failure not handled by the inner blocks; bindings added before
            ' the failure stay in place.
            Log("ERROR in 2142CC.frmDaemonServerSettings2.BindControls - " & ex.Message, LogType.App_Errors)
        End Try
        ' Cleared after the Try/Catch rather than inside it, so the flag is reset even when
        ' binding fails. Otherwise every later edit would be ignored.
        _boolBindingControls = False
    End Sub
    ''' <summary>
    ''' Every shared change handler calls this, and every call in this class passes True. It
    ''' forwards the state to the dashboard's SetButtonState only outside BindControls and only when
    ''' the global dashboard reference is set, so opening the form by itself never marks it as
    ''' changed.
    ''' </summary>
    Private Sub SetButtonState(ByVal IsEnabled As Boolean)
        If Not _boolBindingControls Then


            ' With no dashboard open, the change is not reported anywhere; the edit still reaches
            ' the bound table through data binding.
            If cls_Globals._ctlDashboard IsNot Nothing Then


                cls_Globals._ctlDashboard.SetButtonState(IsEnabled)
            Else
            End If

            If Not IsEnabled Then

            Else

            End If
        Else
        End If

    End Sub

    Private Sub txtServerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServerName.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Most handlers below do nothing except report an edit. Slider handlers take the slider's new
    ''' integer and ignore it, while standard controls use the usual sender/EventArgs signature.
    ''' </summary>
    Private Sub sldNumPlayers2Start_ValueChanged(ByVal val As Integer) Handles sldNumPlayers2Start.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldTicketRatio_ValueChanged(ByVal val As Integer) Handles sldTicketRatio.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub txtWelcomeMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWelcomeMessage.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub UpDownRoundsPerLevel_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpDownRoundsPerLevel.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldTimeLimit_ValueChanged(ByVal val As Integer) Handles sldTimeLimit.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldScoreLimit_ValueChanged(ByVal val As Integer) Handles sldScoreLimit.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldSpawnTime_ValueChanged(ByVal val As Integer) Handles sldSpawnTime.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldManDownTime_ValueChanged(ByVal val As Integer) Handles sldManDownTime.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldRestartMapDelay_ValueChanged(ByVal val As Integer) Handles sldRestartMapDelay.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldStartDelay_ValueChanged(ByVal val As Integer) Handles sldStartDelay.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldEndDelay_ValueChanged(ByVal val As Integer) Handles sldEndDelay.ValueChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Runs on the slider's Load event rather than a value change, so simply loading the control
    ''' reports a change. That report is suppressed only if the load happens while BindControls is
    ''' running.
    ''' </summary>
    Private Sub sldEndOfRoundDelay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldEndOfRoundDelay.Load
        SetButtonState(True)
    End Sub

    Private Sub sldSoldierFF_ValueChanged(ByVal val As Integer) Handles sldSoldierFF.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldVehicleFF_ValueChanged(ByVal val As Integer) Handles sldVehicleFF.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldSoldierSplashFF_ValueChanged(ByVal val As Integer) Handles sldSoldierSplashFF.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldVehicleSplashFF_ValueChanged(ByVal val As Integer) Handles sldVehicleSplashFF.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub chkAllowFreeCamera_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowFreeCamera.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkAllowExternalViews_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowExternalViews.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkTKPunishEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTKPunishEnabled.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkTKPunishByDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTKPunishByDefault.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub sldTKPunishesToKick_ValueChanged(ByVal val As Integer) Handles sldTKPunishesToKick.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub chkAutoBalanceTeams_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoBalanceTeams.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkHitIndicator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHitIndicator.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkUseGlobalRankings_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseGlobalRankings.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkUseGlobalUnlocks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseGlobalUnlocks.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkEnableVoting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableVoting.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub sldVotingTime_ValueChanged(ByVal val As Integer) Handles sldVotingTime.ValueChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Like sldEndOfRoundDelay_Load, this reports a change when the control loads, not when its
    ''' value changes.
    ''' </summary>
    Private Sub sldTKPunishesToKick_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldTKPunishesToKick.Load
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' The demo hook, URLs and quality slider are usable only while auto-record is checked. The
    ''' sponsor and community logo fields are not tied to this checkbox. Because binding can raise
    ''' this event, the fields are also set up from the loaded profile.
    ''' </summary>
    Private Sub chkAutoRecordDemo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoRecordDemo.CheckedChanged
        SetButtonState(True)
        txtAutoDemoHook.Enabled = chkAutoRecordDemo.Checked
        txtDemoDownloadURL.Enabled = chkAutoRecordDemo.Checked
        txtDemoIndexURL.Enabled = chkAutoRecordDemo.Checked
        sldDemoQuality.Enabled = chkAutoRecordDemo.Checked
    End Sub

    Private Sub txtDemoIndexURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDemoIndexURL.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtDemoDownloadURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDemoDownloadURL.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtAutoDemoHook_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAutoDemoHook.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtSponsorLogoURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSponsorLogoURL.TextChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Keeps the dependent sliders inside the new player count. The players-to-start maximum equals
    ''' the player count, and reserved slots are capped at half of it.
    ''' </summary>
    Private Sub sldMaxPlayers_ValueChanged(ByVal val As Integer) Handles sldMaxPlayers.ValueChanged
        SetButtonState(True)
        Try
            sldNumPlayers2Start.Max = sldMaxPlayers.Value
            ' Convert.ToInt16 rounds halves to even. For example, 64 players gives 32, 3 gives 2
            ' (1.5 rounds up), 5 gives 2 (2.5 rounds down), and 1 gives 0 (0.5 rounds down).
            sldReservedSlots.Max = Convert.ToInt16(sldMaxPlayers.Value * 0.5)
            ' A maximum of 0, which happens with 0 or 1 players, is raised to 1 so the
            ' reserved-slots slider always keeps a non-zero range.
            If sldReservedSlots.Max = 0 Then
                sldReservedSlots.Max = 1
            End If
            sldReservedSlots.SetTickFrequency(10)
        Catch ex As Exception
            ' Any error from the slider limits or the Int16 conversion is logged, and the bound
            ' MaxPlayers value stays as set.
            cls_Globals.Log("ERROR in 2142CC.frmDaemonServerSettings2.sldMaxPlayers_ValueChanged - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub txtCommunityLogoURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCommunityLogoURL.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub chkAllowNoseCamera_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllowNoseCamera.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub sldMinimumPlayersForVoting_ValueChanged(ByVal val As Integer) Handles sldMinimumPlayersForVoting.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldDemoQuality_ValueChanged(ByVal val As Integer) Handles sldDemoQuality.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldEndOfRoundDelay_ValueChanged(ByVal val As Integer) Handles sldEndOfRoundDelay.ValueChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' In ranked mode, global rankings and unlocks are forced on and locked, and the no-vehicles
    ''' option becomes available. Setting Checked on the two global boxes raises their own
    ''' CheckedChanged handlers and writes True into their bound columns.
    ''' </summary>
    Private Sub chkRanked_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRanked.CheckedChanged
        SetButtonState(True)


        If Me.chkRanked.Checked Then
            chkNoVehicles.Enabled = True
            chkUseGlobalRankings.Enabled = False
            chkUseGlobalUnlocks.Enabled = False
            chkUseGlobalRankings.Checked = True
            chkUseGlobalUnlocks.Checked = True
        Else
            chkNoVehicles.Enabled = False
            chkUseGlobalRankings.Enabled = True
            chkUseGlobalUnlocks.Enabled = True
        End If
    End Sub

    Private Sub sldReservedSlots_ValueChanged(ByVal val As Integer) Handles sldReservedSlots.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub txtSponsorText_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSponsorText.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub chkMinesFF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMinesFF.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkTeamVotingOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTeamVotingOnly.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub sldCoopBotCount_ValueChanged(ByVal val As Integer) Handles sldCoopBotCount.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldCoopBotDifficulty_ValueChanged(ByVal val As Integer) Handles sldCoopBotDifficulty.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldCoopBotRatio_ValueChanged(ByVal val As Integer) Handles sldCoopBotRatio.ValueChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Clears the global reference to this form when it closes, so code holding
    ''' cls_Globals.Forms.frmDaemonServerSettings does not keep using a closed instance.
    ''' </summary>
    Private Sub frmDaemonServerSettings2_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed
        cls_Globals.Forms.frmDaemonServerSettings = Nothing

    End Sub


    Private Sub btnCancelChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnApplyChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnDelProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnAddProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LoadFile(ByVal FileName As String)

    End Sub

    ''' <summary>
    ''' Removes every double-quote character from the server name. Validating runs before the
    ''' binding's default on-validation write-back, so the value stored in ServerName has no quotes.
    ''' Changing Text here also raises TextChanged, which reports an edit.
    ''' </summary>
    Private Sub txtServerName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtServerName.Validating
        txtServerName.Text = txtServerName.Text.Replace("""", "")
    End Sub

    Private Sub txtCustomCommands_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustomCommands.TextChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Copies the selected value into the global ShowTKPunishAnnouncements setting as a Short. This
    ''' runs even while binding, because only SetButtonState checks the binding flag, so the global
    ''' gets the loaded value as soon as the combo is bound.
    ''' </summary>
    Private Sub cboTKPunish_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTKPunish.ValueChanged
        cls_Globals.ShowTKPunishAnnouncements = CShort(cboTKPunish.Value)
        SetButtonState(True)
    End Sub

    Private Sub chkNoVehicles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoVehicles.CheckedChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Changing the maximum unlock level or the minimum-unlock checkbox rebuilds the description
    ''' text, and these two handlers are the only places that call SetUnlockDescription.
    ''' </summary>
    Private Sub sldUnlockLevelMax_ValueChanged(ByVal val As Integer) Handles sldUnlockLevelMax.ValueChanged
        SetButtonState(True)
        SetUnlockDescription()
    End Sub

    Private Sub chkUnlockMin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnlockMin.CheckedChanged
        SetButtonState(True)
        SetUnlockDescription()
    End Sub
    ''' <summary>
    ''' Builds the unlock explanation shown in lblUnlockLevel from the maximum level slider and the
    ''' minimum-unlock checkbox. For -1 and 0, a checked minimum box replaces the base text. For 1
    ''' to 5, it puts the minimum sentence in front of the level sentence.
    ''' </summary>
    Private Sub SetUnlockDescription()
        Dim strMin As String = "ALL Players have access to Tier 1 Unlocks regardless of whether they have earned them or not. "
        Dim strTemp As String
        ' The [level] marker is replaced with an ordinal. For example, level 3 with the minimum
        ' box checked gives the minimum sentence followed by "Players are LIMITED to their EARNED
        ' 3rd tier kit, ability, and squad leader unlocks."
        Dim strDescription As String = "Players are LIMITED to their EARNED [level] tier kit, ability, and squad leader unlocks."

        ' Only -1 through 5 have a case. For any other slider value, strTemp stays Nothing, and
        ' assigning Nothing to the label's Text leaves the label empty.
        Select Case sldUnlockLevelMax.Value
            ' -1 means the maximum-unlock limit is off: players keep all earned unlocks unless the
            ' minimum box is checked, in which case only the minimum sentence is shown.
            Case -1
                If chkUnlockMin.Checked Then
                    strTemp = strMin
                Else
                    strTemp = "Max Unlock Feature is Disabled. Players have access to ALL EARNED Unlocks."
                End If
            ' 0 means no unlocks at all. A checked minimum box again shows only the minimum
            ' sentence in place of the no-unlocks text.
            Case 0
                If chkUnlockMin.Checked Then
                    strTemp = strMin
                Else
                    strTemp = "Players have NO UNLOCKS regardless of how many they have earned on ranked servers."
                End If
            ' Levels 1 to 5 share one pattern: fill the ordinal into the level sentence, then
            ' prepend the minimum sentence when its box is checked.
            Case 1
                strTemp = strDescription.Replace("[level]", "1st")
                If chkUnlockMin.Checked Then
                    strTemp = strMin & strTemp
                End If
            Case 2
                strTemp = strDescription.Replace("[level]", "2nd")
                If chkUnlockMin.Checked Then
                    strTemp = strMin & strTemp
                End If
            Case 3
                strTemp = strDescription.Replace("[level]", "3rd")
                If chkUnlockMin.Checked Then
                    strTemp = strMin & strTemp
                End If
            Case 4
                strTemp = strDescription.Replace("[level]", "4th")
                If chkUnlockMin.Checked Then
                    strTemp = strMin & strTemp
                End If
            Case 5
                strTemp = strDescription.Replace("[level]", "5th")
                If chkUnlockMin.Checked Then
                    strTemp = strMin & strTemp
                End If
        End Select
        ' Runs after every case so the label always reflects the latest slider and checkbox state,
        ' including during binding.
        lblUnlockLevel.Text = strTemp


    End Sub
End Class
