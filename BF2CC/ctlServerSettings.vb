' Edits a game server's settings through a user control whose editors are data-bound to the
' GameInfo table held by the server settings form. BindControlsToServerSettings must run once that
' table is filled. It wires each text box, checkbox, up-down and slider to a column, fills blank
' coop and team-voting values with defaults, then accepts the changes so the row starts
' unmodified. After that, nearly every editor's change handler calls SetButtonState(True), which
' enables the form's apply and cancel buttons, while CancelChanges rolls the current edit back.
' Load and SetTicks only adjust presentation: tooltips, tick spacing, and locking five sliders on
' trusted rcon connections.
Imports BF2CC.Utility_Module
Imports BF2CC.cls_Globals
Imports LorlaLio.BF2.Server


Public Class ctlServerSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' True only while BindControlsToServerSettings runs. SetButtonState ignores calls while it is
    ''' set, because adding bindings pushes values into the editors and fires their change handlers.
    ''' </summary>
    Private _boolBindingControls As Boolean
    ''' <summary>
    ''' Within this control Glo is only used as a gate: SetButtonState does nothing until it has
    ''' been assigned.
    ''' </summary>
    Private _Glo As cls_Globals

    Public Property Glo() As cls_Globals
        Get
            Return Me._Glo
        End Get
        Set(ByVal Value As cls_Globals)
            Me._Glo = Value
        End Set
    End Property

    ''' <summary>
    ''' Discards uncommitted edits on the GameInfo row by cancelling the current edit of its binding
    ''' manager, so the bound editors show the stored values again. It returns Nothing; failures are
    ''' logged, not raised.
    ''' </summary>
    Public Function CancelChanges()

        Try
            Me.BindingContext(Forms.frmServerSettings.dsGameInfo.GameInfo).CancelCurrentEdit()

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlServerSettings.CancelChanges - " & ex.Message, LogType.App_Errors)
        End Try

    End Function

    ''' <summary>
    ''' Runs when the control loads, after the designer has built the six tab pages, so tooltips can
    ''' be copied from the controls on each of them.
    ''' </summary>
    Private Sub ctlServerSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl1)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl2)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl3)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl4)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl5)
        SetToolTipsOnTabPageControls(Me.UltraTabPageControl6)

        ' On a trusted rcon connection these five sliders get IsLocked set; other connection types
        ' leave them as the designer set them.
        If cls_Globals.cfg.ConnectionType = ConnectionType.Rcon_Trusted Then
            Me.sldNumPlayers2Start.IsLocked = True
            Me.sldSpawnTime.IsLocked = True
            Me.sldManDownTime.IsLocked = True
            Me.sldTicketRatio.IsLocked = True
            Me.sldScoreLimit.IsLocked = True
        End If
    End Sub

    ''' <summary>
    ''' Visits the page's direct children and the children of any group box sitting directly on the
    ''' page. Controls nested deeper, or inside other container types, get no tooltip treatment. One
    ''' exception stops the rest of the page and is logged.
    ''' </summary>
    Private Sub SetToolTipsOnTabPageControls(ByVal tpc As Infragistics.Win.UltraWinTabControl.UltraTabPageControl)
        Try
            For Each c As Control In tpc.Controls
                If TypeOf c Is ctlSlider Then
                    SetSliderToolTips(c)
                End If
                If TypeOf c Is Infragistics.Win.UltraWinEditors.UltraCheckEditor Then
                    SetCheckBoxToolTips(c)
                End If
                If TypeOf c Is Infragistics.Win.Misc.UltraGroupBox Then
                    For Each c2 As Control In c.Controls
                        If TypeOf c2 Is ctlSlider Then
                            SetSliderToolTips(c2)
                        End If
                        If TypeOf c2 Is Infragistics.Win.UltraWinEditors.UltraCheckEditor Then
                            SetCheckBoxToolTips(c2)
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlServerSettings.SetToolTipsOnTabPageControls - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text that the form's standard ToolTip holds for this control into the slider's
    ''' ToolTipOnToolTip2 property. If c is not a ctlSlider, the cast fails and the error is logged.
    ''' </summary>
    Private Sub SetSliderToolTips(ByVal c As Control)
        Try
            Dim ctlS As ctlSlider = CType(c, ctlSlider)
            Dim o As New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
            o.ToolTipText = ToolTip.GetToolTip(c)
            ctlS.ToolTipOnToolTip2 = ToolTip.GetToolTip(c)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlServerSettings.SetSliderToolTips - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub SetCheckBoxToolTips(ByVal c As Control)
        Try
            Dim chk As Infragistics.Win.UltraWinEditors.UltraCheckEditor = CType(c, Infragistics.Win.UltraWinEditors.UltraCheckEditor)
            ' Reads the Infragistics tooltip already assigned to the checkbox, sets its title to
            ' the checkbox caption and stores it back, so each checkbox tooltip is headed by its
            ' own label.
            Dim tts As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = UltraToolTipManager.GetUltraToolTip(chk)
            tts.ToolTipTitle = chk.Text
            UltraToolTipManager.SetUltraToolTip(chk, tts)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlServerSettings.SetCheckBoxToolTips - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables the form's apply and cancel buttons together. Both conditions are
    ''' evaluated, and nothing happens while controls are being bound or before Glo is assigned.
    ''' Because of this, a value pushed in by data binding never counts as a user change.
    ''' </summary>
    Public Sub SetButtonState(ByVal IsEnabled As Boolean)

        If Me._boolBindingControls Or Glo Is Nothing = True Then Exit Sub

        Forms.frmServerSettings.btnApplyChanges.Enabled = IsEnabled
        Forms.frmServerSettings.btnCancelChanges.Enabled = IsEnabled
    End Sub

    ''' <summary>
    ''' Gives every slider on the six pages, including those one level inside group boxes, a tick
    ''' frequency of 10.
    ''' </summary>
    Public Sub SetTicks()
        Dim TickFreq As Int16 = 10
        SetTickFrequencies(TickFreq, Me.UltraTabPageControl1)
        SetTickFrequencies(TickFreq, Me.UltraTabPageControl2)
        SetTickFrequencies(TickFreq, Me.UltraTabPageControl3)
        SetTickFrequencies(TickFreq, Me.UltraTabPageControl4)
        SetTickFrequencies(TickFreq, Me.UltraTabPageControl5)
        SetTickFrequencies(TickFreq, Me.UltraTabPageControl6)

        ' These three sliders are set directly as well. If they already received 10 from the page
        ' pass, this only repeats the same value.
        Me.sldTKPunishesToKick.SetTickFrequency(10)
        Me.sldVotingTime.SetTickFrequency(10)
        Me.sldMinimumPlayersForVoting.SetTickFrequency(10)


        ' Page five is processed a second time with the same frequency, which leaves its sliders
        ' as they were.
        SetTickFrequencies(TickFreq, Me.UltraTabPageControl5)
    End Sub

    ''' <summary>
    ''' Uses the same traversal as the tooltip setup: the page's direct children and one level
    ''' inside group boxes. An exception on one slider stops the remaining ones on that page and is
    ''' logged.
    ''' </summary>
    Private Sub SetTickFrequencies(ByVal Freq As Int16, ByVal TabPage As Infragistics.Win.UltraWinTabControl.UltraTabPageControl)
        Try
            For Each c As Control In TabPage.Controls
                Dim curSlider As ctlSlider

                If TypeOf c Is ctlSlider Then
                    curSlider = CType(c, ctlSlider)
                    curSlider.SetTickFrequency(Freq)
                End If
                If TypeOf c Is Infragistics.Win.Misc.UltraGroupBox Then
                    For Each c2 As Control In c.Controls
                        If TypeOf c2 Is ctlSlider Then
                            curSlider = CType(c2, ctlSlider)
                            curSlider.SetTickFrequency(Freq)
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlServerSettings.SetTickFrequencies - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a bandwidth choice into Kbps. 'No Limit' gives 0, and '512 Kbps' becomes '512' and
    ''' then 512. Text that does not convert is logged, and the function then falls through,
    ''' returning Integer's default of 0, the same result as no limit.
    ''' </summary>
    Private Function GetBandwidthChokeValue(ByVal str As String) As Integer
        Try
            If str = "No Limit" Then
                Return 0
            Else
                str = Replace(str, " Kbps", "")
                Return CType(str, Integer)
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlServerSettings.GetBandwidthChokeValue - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    ''' <summary>
    ''' Needs the GameInfo table to hold at least one row: the defaults and slider limits read row
    ''' 0, and the bindings follow the table's current row. Each control property can be bound only
    ''' once. A second call therefore raises inside the second Try and is logged, while Finally
    ''' still accepts changes and clears the flag.
    ''' </summary>
    Public Sub BindControlsToServerSettings()
        ' Set before any binding is added, so the change handlers fired while values are pushed
        ' into the editors cannot enable the apply and cancel buttons.
        Me._boolBindingControls = True
        Dim ds As LorlaLio.BF2.Server.Data.dsdGameInfo.GameInfoDataTable
        ds = cls_Globals.Forms.frmServerSettings.dsGameInfo.GameInfo
        Try
            With Me
                ' Caps both player-count sliders at the row's MaxPlayers before their values are
                ' bound. With no row, Item(0) throws; that is logged as (1) and binding is still
                ' attempted.
                .sldNumPlayers2Start.Max = CType(ds.Item(0).MaxPlayers, Int16)
                .sldMinimumPlayersForVoting.Max = CType(ds.Item(0).MaxPlayers, Int16)
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlServerSettings.BindControlsToServerSettings(1) - " & ex.Message, LogType.App_Errors)
        End Try

        Try
            With Me
                ' Each binding links a control property to a GameInfo column of the same row.
                ' Sliders bind through their sValue property and checkboxes through Checked.
                .txtServerName.DataBindings.Add("Text", ds, "ServerName")
                .txtPassword.DataBindings.Add("Text", ds, "ServerPassword")
                .txtWelcomeMessage.DataBindings.Add("Text", ds, "WelcomeMessage")
                .UpDownRoundsPerLevel.DataBindings.Add("Value", ds, "RoundsPerMap")
                .sldNumPlayers2Start.DataBindings.Add("sValue", ds, "PlayersToStart")
                .sldTimeLimit.DataBindings.Add("sValue", ds, "TimeLimit")
                .sldScoreLimit.DataBindings.Add("sValue", ds, "ScoreLimit")
                .sldTicketRatio.DataBindings.Add("sValue", ds, "TicketRatio")
                .sldSpawnTime.DataBindings.Add("sValue", ds, "SpawnTime")
                .sldManDownTime.DataBindings.Add("sValue", ds, "ManDownTime")
                .sldStartDelay.DataBindings.Add("sValue", ds, "StartDelay")
                .sldEndDelay.DataBindings.Add("sValue", ds, "EndDelay")
                .sldRestartMapDelay.DataBindings.Add("sValue", ds, "RestartMapDelay")
                .sldEndOfRoundDelay.DataBindings.Add("sValue", ds, "EndOfRoundDelay")
                .sldSoldierFF.DataBindings.Add("sValue", ds, "SoldierFF")
                .sldVehicleFF.DataBindings.Add("sValue", ds, "VehicleFF")
                .sldSoldierSplashFF.DataBindings.Add("sValue", ds, "SoldierFFSplash")
                .sldVehicleSplashFF.DataBindings.Add("sValue", ds, "VehicleFFSplash")
                .chkMinesFF.DataBindings.Add("Checked", ds, "MinesFF")
                ' Blank coop values get defaults before their slider is bound: 16 bots, ratio 50
                ' and difficulty 50. If reading the column raises, the empty Catch skips the
                ' default and the binding is still added.
                Try
                    If ds.Item(0).CoopBotCount.ToString = "" Then
                        ds.Item(0).CoopBotCount = 16
                    End If
                Catch ex As Exception
                End Try
                .sldCoopBotCount.DataBindings.Add("sValue", ds, "CoopBotCount")
                Try
                    If ds.Item(0).CoopBotRatio.ToString = "" Then
                        ds.Item(0).CoopBotRatio = 50
                    End If
                Catch ex As Exception
                End Try
                .sldCoopBotRatio.DataBindings.Add("sValue", ds, "CoopBotRatio")
                Try
                    If ds.Item(0).CoopBotDifficulty.ToString = "" Then
                        ds.Item(0).CoopBotDifficulty = 50
                    End If
                Catch ex As Exception
                End Try
                .sldCoopBotDifficulty.DataBindings.Add("sValue", ds, "CoopBotDifficulty")
                .chkAllowFreeCamera.DataBindings.Add("Checked", ds, "AllowFreeCam")
                .chkAllowExternalViews.DataBindings.Add("Checked", ds, "AllowExternalViews")
                .chkAllowNoseCamera.DataBindings.Add("Checked", ds, "AllowNoseCam")
                .chkAutoBalanceTeams.DataBindings.Add("Checked", ds, "AutoBalanceEnabled")
                .chkHitIndicator.DataBindings.Add("Checked", ds, "ShowHitIndicator")

                .chkEnableVoting.DataBindings.Add("Checked", ds, "VotingEnabled")
                .sldVotingTime.DataBindings.Add("sValue", ds, "VoteTime")
                .sldMinimumPlayersForVoting.DataBindings.Add("sValue", ds, "MinPlayersVote")

                .chkTKPunishEnabled.DataBindings.Add("Checked", ds, "TKPunishEnabled")
                .chkTKPunishByDefault.DataBindings.Add("Checked", ds, "TKPunishByDefault")
                .sldTKPunishesToKick.DataBindings.Add("sValue", ds, "TKsToKick")

                ' Team-only voting defaults to False when blank, following the same pattern as the
                ' coop values.
                Try
                    If ds.Item(0).VotingEnableTeamOnly.ToString = "" Then
                        ds.Item(0).VotingEnableTeamOnly = False
                    End If
                Catch ex As Exception
                End Try
                .chkTeamVotingOnly.DataBindings.Add("Checked", ds, "VotingEnableTeamOnly")

                .chkAutoRecordDemo.DataBindings.Add("Checked", ds, "AutoRecordDemo")
                .txtDemoIndexURL.DataBindings.Add("Text", ds, "DemoIndexURL")
                .txtDemoDownloadURL.DataBindings.Add("Text", ds, "DemoDownloadURL")
                .txtAutoDemoHook.DataBindings.Add("Text", ds, "AutoDemoHook")

                .txtSponsorText.DataBindings.Add("Text", ds, "SponsorText")
                .txtSponsorLogoURL.DataBindings.Add("Text", ds, "SponsorLogoURL")
                .txtCommunityLogoURL.DataBindings.Add("Text", ds, "CommunityLogoURL")
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlServerSettings.BindControlsToServerSettings(2) - " & ex.Message, LogType.App_Errors)
        Finally
            'We just changed the values in the DS to display them so fix the has changed flag
            ds.AcceptChanges()
            ' Cleared in Finally, so the change handlers work again even when a binding failed.
            Me._boolBindingControls = False
        End Try
    End Sub

    ''' <summary>
    ''' From here on, most handlers only report a user edit. They have no effect during binding
    ''' because of the guard in SetButtonState.
    ''' </summary>
    Private Sub txtServerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServerName.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        SetButtonState(True)
    End Sub


    Private Sub cboBandwidthChoke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetButtonState(True)
    End Sub


    Private Sub sldNumPlayers2Start_ValueChanged(ByVal val As Integer) Handles sldNumPlayers2Start.ValueChanged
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

    Private Sub sldStartDelay_ValueChanged(ByVal val As Integer) Handles sldStartDelay.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldEndDelay_ValueChanged(ByVal val As Integer) Handles sldEndDelay.ValueChanged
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

    ''' <summary>
    ''' Turns every '|' that is typed or pasted into a line break and keeps the caret after the same
    ''' character. Assigning Text raises this handler again, but the new text has no '|', so only
    ''' SetButtonState runs.
    ''' </summary>
    Private Sub txtWelcomeMessage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWelcomeMessage.TextChanged
        If Me.txtWelcomeMessage.Text.IndexOf("|") >= 0 Then
            Dim caret As Integer = Me.txtWelcomeMessage.SelectionStart
            ' Each '|' before the caret grows into a two-character CR LF, so the caret moves one
            ' place per pipe. Example: 'ab|c|' with the caret at 5 splits into three pieces, so
            ' shift is 2. The caret lands at 7, the end of the seven-character result.
            Dim shift As Integer = Me.txtWelcomeMessage.Text.Substring(0, caret).Split("|"c).Length - 1
            Me.txtWelcomeMessage.Text = Me.txtWelcomeMessage.Text.Replace("|", ControlChars.NewLine)
            Me.txtWelcomeMessage.SelectionStart = caret + shift
        End If
        SetButtonState(True)
    End Sub


    Private Sub sldTicketRatio_ValueChanged1(ByVal val As Integer) Handles sldTicketRatio.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub cboDeathCamera_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDeathCamera.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub chkAllowExternalViews_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllowExternalViews.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkAllowFreeCamera_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllowFreeCamera.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkAllowNoseCamera_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllowNoseCamera.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkAutoBalanceTeams_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoBalanceTeams.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkHitIndicator_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHitIndicator.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkUseGlobalRankings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseGlobalRankings.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkUseGlobalUnlocks_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseGlobalUnlocks.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkTKPunishByDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTKPunishByDefault.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkTKPunishEnabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTKPunishEnabled.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub sldTKPunishesToKick_ValueChanged(ByVal val As Integer) Handles sldTKPunishesToKick.ValueChanged
        SetButtonState(True)
    End Sub


    Private Sub sldVotingTime_ValueChanged(ByVal val As Integer) Handles sldVotingTime.ValueChanged
        SetButtonState(True)
    End Sub


    Private Sub sldMinimumPlayersForVoting_ValueChanged(ByVal val As Integer) Handles sldMinimumPlayersForVoting.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub chkEnableVoting_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableVoting.CheckedChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Keeps the three demo fields editable only while automatic recording is checked. Their bound
    ''' values stay as they are either way.
    ''' </summary>
    Private Sub chkAutoRecordDemo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoRecordDemo.CheckedChanged
        SetButtonState(True)
        If chkAutoRecordDemo.Checked Then
            Me.txtAutoDemoHook.Enabled = True
            Me.txtDemoDownloadURL.Enabled = True
            Me.txtDemoIndexURL.Enabled = True
        Else
            Me.txtAutoDemoHook.Enabled = False
            Me.txtDemoDownloadURL.Enabled = False
            Me.txtDemoIndexURL.Enabled = False
        End If
    End Sub

    Private Sub txtAutoDemoHook_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoDemoHook.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtDemoDownloadURL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDemoDownloadURL.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtDemoIndexURL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDemoIndexURL.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtSponsorLogoURL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSponsorLogoURL.TextChanged
        SetButtonState(True)
    End Sub

    Private Sub txtCommunityLogoURL_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCommunityLogoURL.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub txtSponsorText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSponsorText.TextChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Handles both the restart-map and the end-of-round delay sliders.
    ''' </summary>
    Private Sub sldRestartMapDelay_ValueChanged(ByVal val As Integer) Handles sldRestartMapDelay.ValueChanged, sldEndOfRoundDelay.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub UpDownRoundsPerLevel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownRoundsPerLevel.ValueChanged
        SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Runs before the key reaches the text, so the count reflects the line breaks already present.
    ''' An Enter or '|' key is refused once the text holds six CRs. '|' is counted as well because
    ''' TextChanged turns it into a line break.
    ''' </summary>
    Private Sub txtWelcomeMessage_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWelcomeMessage.KeyPress
        Console.Write(ControlChars.NewLine & "kechar = " & AscW(e.KeyChar.ToString))
        Select Case e.KeyChar
            Case ControlChars.Cr, "|"c
                Dim CarriageReturns() As String
                CarriageReturns = Me.txtWelcomeMessage.Text.Split(ControlChars.Cr)
                If Not CarriageReturns Is Nothing Then
                    Try
                        ' An upper bound above 5 means at least seven pieces. Example: six CRs
                        ' split into seven pieces with upper bound 6, so a further break is
                        ' blocked. With five CRs the bound is 5 and the key goes through, giving a
                        ' seventh line. Handled = True drops the keystroke.
                        If CarriageReturns.GetUpperBound(0) > 5 Then
                            MessageBox.Show("The Welcome Message is Limited to 7 lines." & ControlChars.NewLine & ControlChars.NewLine & "There are already 7 carriage returns in your message.", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            e.Handled = True
                            Exit Sub
                        End If
                    Catch ex As Exception

                    End Try
                    Console.Write("CRs = " & CarriageReturns.GetUpperBound(0).ToString)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Strips double quotes from the server name when the box is validated. If any were removed,
    ''' the resulting TextChanged enables the buttons.
    ''' </summary>
    Private Sub txtServerName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtServerName.Validating
        Me.txtServerName.Text = Me.txtServerName.Text.Replace("""", "")
    End Sub

    ''' <summary>
    ''' The community logo box has both a ValueChanged and a TextChanged handler, and either one
    ''' reports the edit.
    ''' </summary>
    Private Sub txtCommunityLogoURL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCommunityLogoURL.TextChanged
        SetButtonState(True)
    End Sub


    Private Sub chkMinesFF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMinesFF.CheckedChanged
        SetButtonState(True)
    End Sub

    Private Sub chkTeamVotingOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTeamVotingOnly.CheckedChanged
        SetButtonState(True)
    End Sub



    ''' <summary>
    ''' The coop bot sliders report edits like the others. Their blank defaults are written during
    ''' binding while the guard is active, so those writes do not enable the buttons.
    ''' </summary>
    Private Sub sldCoopBotCount_ValueChanged(ByVal val As Integer) Handles sldCoopBotCount.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldCoopBotDifficulty_ValueChanged(ByVal val As Integer) Handles sldCoopBotDifficulty.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub sldCoopBotRatio_ValueChanged(ByVal val As Integer) Handles sldCoopBotRatio.ValueChanged
        SetButtonState(True)
    End Sub

End Class
