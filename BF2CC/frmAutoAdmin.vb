' Loads the server's auto-admin settings into this form's controls, lets the user edit them, and
' sends them back. On load, Comm.AutoAdmin.GetAutoAdminInfo fills _dsAA. LoadControlValues copies
' the first AutoAdmin row into the controls and binds the AutoMessages table to grdMessages. Every
' edit handler calls SetButtonState(True), which enables Apply and Cancel. Apply runs
' SaveControlValues to copy the controls back into that same row, then passes the whole dataset to
' SetAutoAdminInfo. Cancel rolls back message edits and reloads the controls; the banned-words
' list box is stored in the row as one comma-joined string.
#Region "imports"

Imports LorlaLio.BF2.Server.Data
Imports Infragistics.Win.UltraWinGrid

#End Region

Public Class frmAutoAdmin

#Region "Vars"

    ''' <summary>
    ''' Dataset shared by load, save, cancel and the row-deleted handler. Only row 0 of AutoAdmin is
    ''' read or written. If the fetch in Load fails this stays Nothing, and later uses throw into
    ''' their own Try blocks, where the error is logged.
    ''' </summary>
    Private _dsAA As DSdAA

#End Region

#Region "Control Functions"

    ''' <summary>
    ''' Setting control values fires their change handlers, which turn the buttons on.
    ''' SetButtonState(False) must therefore run after LoadControlValues so the form opens with
    ''' nothing marked as changed.
    ''' </summary>
    Private Sub frmAutoAdmin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Load the settings from the server
        Try

            sldIdleTime.SetTickFrequency(10)
            sldHighPing.SetTickFrequency(10)
            sldSmartBalanceThreshold.SetTickFrequency(10)
            txtAutoMessageDelay.NumericInputOnly = True

            _dsAA = Comm.AutoAdmin.GetAutoAdminInfo(Comm.Token)

            LoadControlValues()
            SetButtonState(False)


        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.frmAutoAdmin_Load - " & ex.Message, LogType.App_Errors)

        End Try

        ' Kept in its own Try so that a failed fetch, which leaves _dsAA as Nothing, is logged
        ' separately and does not stop the form from opening.
        Try

            ' Any message row deleted from the table, for example through btnDeleteUser, triggers
            ' a renumber of the remaining rows.
            AddHandler _dsAA.AutoMessages.RowDeleted, AddressOf testit

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.frmAutoAdmin_Load - " & ex.Message, LogType.App_Errors)

        End Try

    End Sub

    ''' <summary>
    ''' Runs after a message row is deleted. It renumbers the rest, then AcceptChanges removes the
    ''' deleted row from the table for good. From then on, Cancel's RejectChanges cannot bring that
    ''' row back.
    ''' </summary>
    Private Sub testit(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        Call UpdateOrders()
        _dsAA.AcceptChanges()
        Call SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Renumbers AutoMessageID to match grid order, in two passes. Example: IDs 0,2,3 left after a
    ''' delete become 1000,1001,1002 and then 0,1,2. Because the first pass moves every ID out of
    ''' the low range, the second pass never gives a row a value that another row still holds.
    ''' </summary>
    Private Sub UpdateOrders()

        Try 'Set the current ones so this is easier

            Dim i As Int16 = 1000

            For Each r As UltraGridRow In grdMessages.Rows
                r.Cells("AutoMessageID").Value = i
                i += 1
            Next

        Catch ex As Exception
            Log("ERROR in 2142CC.frmOptions.UpdateOrders - 2 " & ex.Message, LogType.App_Errors)
        End Try

        Try 'Set the current ones so this is easier

            For Each r As UltraGridRow In grdMessages.Rows
                r.Cells("AutoMessageID").Value = r.Index
            Next

        Catch ex As Exception
            Log("ERROR in 2142CC.frmOptions.UpdateOrders - 3 " & ex.Message, LogType.App_Errors)
        End Try

        ' Commits the renumbering, so a later Cancel keeps the new IDs.
        _dsAA.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Copies row 0 of AutoAdmin into the controls. Nullable columns fall back to fixed values:
    ''' idle 5, ping 350, TK counts 0, negative score -10, and unchecked boxes. If the table has no
    ''' row or a read throws, the error is logged and the controls not yet reached keep their
    ''' previous values.
    ''' </summary>
    Private Sub LoadControlValues()

        Try
            Dim Row As DSdAA.AutoAdminRow = _dsAA.AutoAdmin(0)
            With Me

                .chkSmartBalanceEnabled.Checked = Row.SmartBalanceEnabled
                .sldSmartBalanceThreshold.Value = Row.SmartBalanceThreshold

                If Not Row.IsSmartBalanceClanTagsNull Then
                    .txtClanTag.Text = Row.SmartBalanceClanTags
                Else
                    .txtClanTag.Text = ""
                End If

                .chkIdlePlayerKick.Checked = Row.IdleKickEnabled

                If Not Row.IsIdleKickMinutesNull Then
                    .sldIdleTime.Value = Row.IdleKickMinutes
                Else
                    .sldIdleTime.Value = 5
                End If

                .chkSwitchTeams.Checked = Row.EORTeamSwap

                .chkHighPingEnabled.Checked = Row.HighPingEnabled
                .chkHighPingWarnings.Checked = Row.HighPingWarnings

                If Not Row.IsHighPingThresholdNull Then
                    .sldHighPing.Value = Row.HighPingThreshold
                Else
                    .sldHighPing.Value = 350
                End If

                .chkAutoMessagesEnabled.Checked = Row.AutoMessagesEnabled

                ' AcceptChanges right after binding makes the freshly loaded messages the baseline
                ' that btnCancelChanges rolls back to.
                .grdMessages.DataSource = _dsAA.AutoMessages
                _dsAA.AcceptChanges()

                .chkBannedWordsEnabled.Checked = Row.LanguageFilterEnabled
                .UpDownWarnsBeforeKick.Value = Row.LanguageFilterWarns
                .UpDownKicksBeforeBan.Value = Row.LanguageFilterKicks
                ' A null word list counts as empty and clears the list box.
                If Not Row.IsLanguageFilterWordsNull Then : FillBannedWordsList(Row.LanguageFilterWords) : Else : FillBannedWordsList("") : End If

                ' The null check covers only TKPunishEnabled; the kick and ban counts are read
                ' whenever that flag is present.
                If Not Row.IsTKPunishEnabledNull Then
                    .chkTKPunish.Checked = Row.TKPunishEnabled
                    .UpDownTKsBeforeKick.Value = Row.TKsBeforeKick
                    .UpDownTKsBeforeBan.Value = Row.TKsBeforeBan
                Else
                    .chkTKPunish.Checked = False
                    .UpDownTKsBeforeBan.Value = 0
                    .UpDownTKsBeforeKick.Value = 0
                End If

                If Not Row.IsNegativeScoreKickEnabledNull Then
                    .chkNegativeScoreKick.Checked = Row.NegativeScoreKickEnabled
                    .sldNegativeScoreKick.Value = Row.NegativeScoreKickThreshold
                Else
                    .chkNegativeScoreKick.Checked = False
                    .sldNegativeScoreKick.Value = -10
                End If

                If Not Row.IsRandomizeTeamsNull Then
                    .chkRandomizeTeams.Checked = Row.RandomizeTeams
                Else
                    .chkRandomizeTeams.Checked = False
                End If

            End With

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.LoadControls - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    ''' <summary>
    ''' Writes every control back into row 0 of AutoAdmin; AutoAdminID is always set to 1. The row
    ''' goes to the server only when btnApplyChanges follows this with SetAutoAdminInfo.
    ''' </summary>
    Private Sub SaveControlValues()

        Try
            Dim Row As DSdAA.AutoAdminRow = _dsAA.AutoAdmin(0)
            With Me

                Row.AutoAdminID = 1

                Row.SmartBalanceEnabled = .chkSmartBalanceEnabled.Checked
                Row.SmartBalanceThreshold = .sldSmartBalanceThreshold.Value
                Row.SmartBalanceClanTags = .txtClanTag.Text

                Row.IdleKickEnabled = .chkIdlePlayerKick.Checked
                Row.IdleKickMinutes = .sldIdleTime.Value
                Row.EORTeamSwap = .chkSwitchTeams.Checked
                Row.RandomizeTeams = .chkRandomizeTeams.Checked

                Row.HighPingEnabled = .chkHighPingEnabled.Checked
                Row.HighPingWarnings = .chkHighPingWarnings.Checked
                Row.HighPingThreshold = .sldHighPing.Value

                Row.AutoMessagesEnabled = .chkAutoMessagesEnabled.Checked
                ' Commits the grid's message edits into the baseline, so after an Apply, Cancel
                ' restores the messages as they were at that Apply.
                _dsAA.AutoMessages.AcceptChanges()
                Row.LanguageFilterEnabled = .chkBannedWordsEnabled.Checked
                Row.LanguageFilterWarns = .UpDownWarnsBeforeKick.Value
                Row.LanguageFilterKicks = .UpDownKicksBeforeBan.Value
                ' Example: list items "a" and "b" are stored as "a,b,", and FillBannedWordsList
                ' reads that back as the same two items.
                Row.LanguageFilterWords = MakeBannedWordsList()

                Row.TKPunishEnabled = .chkTKPunish.Checked
                Row.TKsBeforeKick = .UpDownTKsBeforeKick.Value
                Row.TKsBeforeBan = .UpDownTKsBeforeBan.Value

                Row.NegativeScoreKickEnabled = .chkNegativeScoreKick.Checked
                Row.NegativeScoreKickThreshold = .sldNegativeScoreKick.Value

            End With

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.SaveControlValues - " & ex.Message, LogType.App_Errors)
            ' The rethrow sends control to btnApplyChanges' Catch, so SetAutoAdminInfo is skipped
            ' and the error message is shown.
            Throw
        End Try

    End Sub

#End Region

#Region "Private Subs"

    ''' <summary>
    ''' Appends each item followed by a comma, so every entry, including the last, ends in a comma.
    ''' An empty list gives "".
    ''' </summary>
    Private Function MakeBannedWordsList() As String
        Try
            With lstBannedWords
                Dim s As String = ""
                For x As Int16 = 0 To .Items.Count - 1
                    s = s & .Items(x) & ","
                Next
                Return s
            End With
        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.MakeBannedWordsList - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    ''' <summary>
    ''' Empty pieces are skipped, so the trailing comma from MakeBannedWordsList adds no blank
    ''' entry. An empty string clears the current list and exits.
    ''' </summary>
    Private Sub FillBannedWordsList(ByVal str As String)

        Try

            If str = "" Then : lstBannedWords.Items.Clear() : Exit Sub : End If

            Dim sArr() As String = str.Split(","c)
            lstBannedWords.Items.Clear()

            For Each s As String In sArr
                If s.Length <> 0 Then : lstBannedWords.Items.Add(s) : End If
            Next

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.FillBannedWordsList - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub chkIdlePlayerKick_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sldIdleTime.Enabled = chkIdlePlayerKick.Checked
    End Sub

    ''' <summary>
    ''' The four add buttons share one shape. Each ignores blank or whitespace-only input and strips
    ''' any double quotes the user typed, then adds the text with its own wrapping. This one adds
    ''' the text bare; the literal button wraps it in quotes, e.g. foo becomes "foo". The text is
    ''' not trimmed.
    ''' </summary>
    Private Sub btnAddWild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWild.Click
        If txtBannedWords.Text.Trim = "" Then : Exit Sub : End If
        Dim s As String = txtBannedWords.Text
        s = s.Replace(Chr(34), "")
        lstBannedWords.Items.Add(s)
        SetButtonState(True)
        txtBannedWords.Text = ""
    End Sub

    Private Sub btnAddLiteral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLiteral.Click
        If txtBannedWords.Text.Trim = "" Then : Exit Sub : End If
        Dim s As String = txtBannedWords.Text
        s = s.Replace(Chr(34), "")
        s = Chr(34) & s & Chr(34)
        lstBannedWords.Items.Add(s)
        SetButtonState(True)
        txtBannedWords.Text = ""
    End Sub

    Private Sub btnBannedWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBannedWord.Click
        If txtBannedWords.Text.Trim = "" Then : Exit Sub : End If
        Dim s As String = txtBannedWords.Text
        s = s.Replace(Chr(34), "")
        ' Example: foo is added as *foo*.
        s = "*" & s & "*"
        lstBannedWords.Items.Add(s)
        SetButtonState(True)
        txtBannedWords.Text = ""
    End Sub

    Private Sub btnBannedWordLiteral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBannedWordLiteral.Click
        If txtBannedWords.Text.Trim = "" Then : Exit Sub : End If
        Dim s As String = txtBannedWords.Text
        s = s.Replace(Chr(34), "")
        ' Example: foo is added as **foo**.
        s = "**" & s & "**"
        lstBannedWords.Items.Add(s)
        SetButtonState(True)
        txtBannedWords.Text = ""
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Walks from the end so that removing an item does not shift the index of an item not
            ' yet visited. Several selected items can be removed in one pass.
            For i As Int16 = lstBannedWords.Items.Count - 1 To 0 Step -1
                If lstBannedWords.GetSelected(i) Then : lstBannedWords.Items.RemoveAt(i) : End If
            Next
            SetButtonState(True)
        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.btnClear_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        Dim r As DialogResult = MessageBox.Show("Are you sure you want to clear the Banned Words list?", AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

        ' Only Yes clears the list; No and Cancel both leave it unchanged.
        If r = Windows.Forms.DialogResult.Yes Then
            lstBannedWords.Items.Clear()
            Call SetButtonState(True)
        End If

    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Dim OpenFile As System.Windows.Forms.OpenFileDialog
        Dim PathName As String
        Try
            OpenFile = New System.Windows.Forms.OpenFileDialog()
            OpenFile.CheckFileExists = True
            OpenFile.DefaultExt = "txt"
            OpenFile.Multiselect = False
            OpenFile.Filter = ".txt Files (*.txt)|*.txt"
            OpenFile.ShowDialog(cls_Globals.Forms.Form1)

            ' A cancelled dialog leaves FileName empty and ends the import here. If the block
            ' above throws instead, PathName stays Nothing, and the reader below throws into the
            ' second Catch.
            If OpenFile.FileName.Length > 0 Then : PathName = OpenFile.FileName : Else : Exit Sub : End If

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.btnImport_Click - " & ex.Message, LogType.App_Errors)

        End Try

        Try

            Dim sr As New System.IO.StreamReader(PathName)
            Dim sIn As String = sr.ReadToEnd
            sr.Close()

            ' Splits on CR and LF, so CRLF, CR-only and LF-only files give one word per line.
            ' Lines are appended unchanged to the existing list.
            Dim sArr() As String = sIn.Split(New Char() {ControlChars.Cr, ControlChars.Lf})
            For Each c As String In sArr
                c = c.Replace(ControlChars.Lf, "")
                c = c.Replace(ControlChars.Cr, "")
                ' A CRLF pair splits into an empty piece between CR and LF; the length check drops
                ' it, as it drops blank lines.
                If c.Length <> 0 Then : lstBannedWords.Items.Add(c) : End If
            Next

            SetButtonState(True)

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.btnImport_Click - Error Adding Words - " & ex.Message, LogType.App_Errors)

        End Try

    End Sub

    Private Sub frmAutoAdmin_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Clears the global reference to this form once it closes.
        cls_Globals.Forms.frmAutoAdmin = Nothing
    End Sub

    Private Sub btnCancelChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelChanges.Click
        Try
            ' Message rows go back to the last AcceptChanges baseline. LoadControlValues then
            ' rebuilds every other control from the AutoAdmin row, and the buttons are switched
            ' off afterwards because that reload fires the change handlers.
            _dsAA.AutoMessages.RejectChanges()
            Call LoadControlValues()
            SetButtonState(False)

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmAutoAdmin.btnCancelChanges_Click - " & ex.Message, LogType.App_Errors)

        End Try

    End Sub

    ''' <summary>
    ''' Buttons are switched off before saving and turned back on only if the save or send fails, so
    ''' the user can retry.
    ''' </summary>
    Private Sub btnApplyChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplyChanges.Click
        SetButtonState(False)

        Dim ApplyMessage As String

        Try
            Call SaveControlValues()
            'Apply Settings
            Comm.AutoAdmin.SetAutoAdminInfo(Comm.Token, _dsAA)

            ApplyMessage = "Auto-Admin Settings Applied Successfully!"

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmAutoAdmin.btnApplyChanges_Click - " & ex.Message, LogType.App_Errors)
            ApplyMessage = "ERROR Applying Auto-Admin Settings!"
            SetButtonState(True)

        End Try

        Try

            ' When TK punishing is checked and the daemon settings form is open, this sets that
            ' form's TK slider to 50 and checks its TK box. Those assignments fire that form's
            ' change handlers. If the dashboard's cancel button was off beforehand, its buttons
            ' are switched back off afterwards. Any error in this block is ignored.
            If chkTKPunish.Checked AndAlso Not cls_Globals.Forms.frmDaemonServerSettings Is Nothing Then

                Dim OldValue As Boolean = _ctlDashboard.btnCancelChanges.Enabled

                cls_Globals.Forms.frmDaemonServerSettings.sldTKPunishesToKick.Value = 50
                cls_Globals.Forms.frmDaemonServerSettings.chkTKPunishEnabled.Checked = True

                If OldValue = False Then : _ctlDashboard.SetButtonState(False) : End If

            End If
        Catch ex As Exception
        End Try

        ' Shown after both success and failure; only the text differs.
        MessageBox.Show(ApplyMessage, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Each enable checkbox turns its group of controls on or off and marks the form as changed.
    ''' </summary>
    Private Sub chkHighPingEnabled_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHighPingEnabled.CheckedChanged
        grpHighPing.Enabled = chkHighPingEnabled.Checked
        Call SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Apply and Cancel are always switched together. True means there are edits not yet sent to
    ''' the server.
    ''' </summary>
    Private Sub SetButtonState(ByVal Enabled As Boolean)
        btnApplyChanges.Enabled = Enabled
        btnCancelChanges.Enabled = Enabled
    End Sub

    Private Sub txtClanTag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtClanTag.TextChanged
        Call SetButtonState(True)
    End Sub

    Private Sub sldSmartBalanceThreshold_ValueChanged(ByVal val As Integer) Handles sldSmartBalanceThreshold.ValueChanged
        Call SetButtonState(True)
    End Sub

    Private Sub txtIdle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call SetButtonState(True)
    End Sub

    Private Sub txtPingThreshold_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call SetButtonState(True)
    End Sub

    Private Sub chkHighPingWarnings_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHighPingWarnings.CheckedChanged
        Call SetButtonState(True)
    End Sub

    Private Sub chkSwitchTeams_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSwitchTeams.CheckedChanged
        Call SetButtonState(True)
        ' chkRandomizeTeams can only be changed while chkSwitchTeams is checked. Its value is
        ' still saved while it is disabled.
        If chkSwitchTeams.Checked Then : chkRandomizeTeams.Enabled = True : Else : chkRandomizeTeams.Enabled = False : End If
    End Sub

    Private Sub chkIdlePlayerKick_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIdlePlayerKick.CheckedChanged
        grpIdlePlayer.Enabled = chkIdlePlayerKick.Checked
        Call SetButtonState(True)
    End Sub

    Private Sub chkSmartBalanceEnabled_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSmartBalanceEnabled.CheckedChanged
        grpSmartBalance.Enabled = chkSmartBalanceEnabled.Checked
        Call SetButtonState(True)
    End Sub

    ''' <summary>
    ''' A new row gets an ID equal to its position, on the assumption that it was appended after
    ''' rows numbered 0..n-1. Example: with three rows 0,1,2, the count becomes 4 after the insert,
    ''' so the new ID is 3. New messages start enabled with a frequency of 120.
    ''' </summary>
    Private Sub grdMessages_AfterRowInsert(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.RowEventArgs) Handles grdMessages.AfterRowInsert
        Try
            e.Row.Cells("AutoMessageID").Value = grdMessages.Rows.Count - 1
            e.Row.Cells("Enabled").Value = True
            e.Row.Cells("FrequencyMinutes").Value = 120
        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.grdMessages_AfterRowInsert - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Dim OpenFile As System.Windows.Forms.SaveFileDialog
        Dim PathName As String
        Try
            OpenFile = New System.Windows.Forms.SaveFileDialog()
            OpenFile.DefaultExt = "txt"
            OpenFile.Filter = ".txt Files (*.txt)|*.txt"
            OpenFile.ShowDialog(cls_Globals.Forms.Form1)

            ' A cancelled dialog leaves FileName empty and the export ends without writing
            ' anything.
            If OpenFile.FileName.Length > 0 Then : PathName = OpenFile.FileName : Else : Exit Sub : End If

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.btnImport_Click - " & ex.Message, LogType.App_Errors)

        End Try

        Try

            ' WriteLine ends lines with CRLF, which the import's CR/LF split reads back one word per
            ' line. Words are written in the list's sorted order.
            Dim sr As New System.IO.StreamWriter(PathName)
            With lstBannedWords
                For i As Int16 = 0 To .Items.Count - 1
                    sr.WriteLine(.Items(i))
                Next
            End With
            sr.Close()

            ' The success message names the full path that was written.
            MessageBox.Show("'" & PathName & "' Successfully Exported!", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAutoAdmin.btnImport_Click - Error Adding Words - " & ex.Message, LogType.App_Errors)

        End Try

    End Sub


#End Region

    ''' <summary>
    ''' This and the handlers that follow only mark the form as changed. Programmatic value changes,
    ''' such as those made by LoadControlValues, reach them too.
    ''' </summary>
    Private Sub chkAutoMessagesEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoMessagesEnabled.CheckedChanged
        Call SetButtonState(True)
    End Sub

    Private Sub grdMessages_AfterCellUpdate(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdMessages.AfterCellUpdate
        Call SetButtonState(True)
    End Sub

    Private Sub chkBannedWordsEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBannedWordsEnabled.CheckedChanged
        Call SetButtonState(True)
    End Sub

    Private Sub UpDownWarnsBeforeKick_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownWarnsBeforeKick.ValueChanged
        Call SetButtonState(True)
    End Sub

    Private Sub UpDownKicksBeforeBan_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownKicksBeforeBan.ValueChanged
        Call SetButtonState(True)
    End Sub

    Private Sub txtIdle_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SetButtonState(True)
    End Sub

    Private Sub sldIdleTime_ValueChanged(ByVal val As Integer) Handles sldIdleTime.ValueChanged
        Call SetButtonState(True)
    End Sub

    Private Sub sldHighPing_ValueChanged(ByVal val As Integer) Handles sldHighPing.ValueChanged
        Call SetButtonState(True)
    End Sub

    Private Sub grdMessages_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles grdMessages.CellChange
        Call SetButtonState(True)
    End Sub

    ''' <summary>
    ''' Selects the active row so that DeleteSelectedRows removes at least the row the user is on.
    ''' With no active row, the exception is ignored and only rows already selected are deleted.
    ''' Each deletion reaches testit through the RowDeleted handler.
    ''' </summary>
    Private Sub btnDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteUser.Click

        Try
            grdMessages.ActiveRow.Selected = True
        Catch ex As Exception
        End Try

        grdMessages.DeleteSelectedRows()

    End Sub

    Private Sub chkTKPunish_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTKPunish.CheckedChanged
        grpTKPunish.Enabled = chkTKPunish.Checked
        Call SetButtonState(True)

        ' The tip runs on a background thread, so it does not keep the process alive on exit. It
        ' starts on every change to checked, including when LoadControlValues loads a true value.
        If chkTKPunish.Checked Then

            Dim thread_ As New System.Threading.Thread(AddressOf cls_Globals.ShowTKPunishTip)
            thread_.IsBackground = True
            thread_.Start()

        End If

    End Sub

    Private Sub UpDownTKsBeforeKick_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownTKsBeforeKick.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub UpDownTKsBeforeBan_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpDownTKsBeforeBan.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub chkNegativeScoreKick_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNegativeScoreKick.CheckedChanged
        grpNegativeScoreKick.Enabled = chkNegativeScoreKick.Checked
        Call SetButtonState(True)
    End Sub

    ''' <summary>
    ''' The slider's current value reaches SaveControlValues only when Apply is pressed; here it
    ''' only marks the form as changed.
    ''' </summary>
    Private Sub sldNegativeScoreKick_ValueChanged(ByVal val As Integer) Handles sldNegativeScoreKick.ValueChanged
        SetButtonState(True)
    End Sub

    Private Sub chkRandomizeTeams_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRandomizeTeams.CheckedChanged
        SetButtonState(True)
    End Sub

End Class
