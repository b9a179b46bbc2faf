Imports System.IO
Imports Infragistics.Win.UltraWinToolbars

Imports LorlaLio.BF2
Imports System.Xml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Methods"


    '================================================================================
    ' Import User Accounts
    '================================================================================
    Private Sub ImportUserAccounts()
        Try
            Dim OptionsFileDialog As New OpenFileDialog
            OptionsFileDialog.DefaultExt = "xml"
            OptionsFileDialog.CheckFileExists = True
            OptionsFileDialog.Title = "BF2CC - Import User Accounts"
            OptionsFileDialog.Filter = ".xml Files (*.xml)|*.xml"     'this puts the xml file in the select directory dialog window.

            OptionsFileDialog.ShowDialog(cls_Globals.Forms.Form1)
            If OptionsFileDialog.FileName.Length = 0 Then Exit Sub
            If isValidUserAccountFile(OptionsFileDialog.FileName) = False Then
                MessageBox.Show("ERROR: Invalid User Accounts File Format!" & ControlChars.CrLf & "Unable to Import User Accounts: " & OptionsFileDialog.FileName, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim Dataset As LorlaLio.BF2.Server.Data.dsdUsers
            Dim Dataset2 As LorlaLio.BF2.Server.Data.dsdUsers
            Dataset = Comm.User.GetUsers(Comm.Token)
            Dataset2 = New LorlaLio.BF2.Server.Data.dsdUsers
            Dataset2.ReadXml(OptionsFileDialog.FileName)

            Dim currentUserAccounts, newUserAccounts As Short
            currentUserAccounts = Dataset.Users.Rows.Count

            '-----------------------
            ' Set PrimaryKey
            Dim PrimaryKeyColumn(0) As System.Data.DataColumn
            PrimaryKeyColumn(0) = Dataset.Users.Columns("Username")
            Dataset.Users.PrimaryKey = PrimaryKeyColumn

            Dim PrimaryKeyColumn3(0) As System.Data.DataColumn
            PrimaryKeyColumn3(0) = Dataset.Groups.Columns("Groupname")
            Dataset.Groups.PrimaryKey = PrimaryKeyColumn3

            Dim PrimaryKeyColumn2(2) As System.Data.DataColumn
            PrimaryKeyColumn2(0) = Dataset.UserProperties.Columns("Username")
            PrimaryKeyColumn2(1) = Dataset.UserProperties.Columns("PropName")
            PrimaryKeyColumn2(2) = Dataset.UserProperties.Columns("PropValue")
            Dataset.UserProperties.PrimaryKey = PrimaryKeyColumn2

            Dim PrimaryKeyColumn4(1) As System.Data.DataColumn
            PrimaryKeyColumn4(0) = Dataset.GroupProperties.Columns("GroupName")
            PrimaryKeyColumn4(1) = Dataset.GroupProperties.Columns("PropName")
            Dataset.GroupProperties.PrimaryKey = PrimaryKeyColumn4
            '-----------------------

            Dataset.Merge(Dataset2, False, MissingSchemaAction.Add)

            '-----------------------
            ' Remove PrimaryKey
            Dataset.Users.PrimaryKey = Nothing
            Dataset.Groups.PrimaryKey = Nothing
            Dataset.UserProperties.PrimaryKey = Nothing
            Dataset.GroupProperties.PrimaryKey = Nothing
            '-----------------------

            Dataset.AcceptChanges()

            If cls_Globals.Forms.frmUsers Is Nothing Then
                Dim A As New frmUsers
                cls_Globals.Forms.frmUsers = A
                A.MdiParent = cls_Globals.Forms.Form1
                A.WindowState = FormWindowState.Maximized
                A.Show()
            End If
            cls_Globals.Forms.frmUsers.LoadUserAccountsFromDaemon = False
            cls_Globals.Forms.frmUsers.grdUsers.BeginUpdate()
            cls_Globals.Forms.frmUsers.dsUsers.Clear()

            '-----------------------
            ' RE-MERGE Dataset
            cls_Globals.Forms.frmUsers.dsUsers.Merge(Dataset)

            ' NOTE* Reference
            '   Merge - Merge all tables of this data set from the specified data set.
            '   Merge (DataSet) - Merge this data set and the specified data set.

            cls_Globals.Forms.frmUsers.dsUsers.AcceptChanges()
            frmUsers.RefreshUsersGrid()    'Call the frmUsers.RefreshUsersGrid()
            cls_Globals.Forms.frmUsers.grdUsers.EndUpdate()

            newUserAccounts = Dataset.Users.Rows.Count
            Dim startCount As Short
            startCount = newUserAccounts - currentUserAccounts

            Dim strMessage As String
            ' StartCount contains a value
            If startCount > 0 Then
                strMessage = "Successfully Imported " & startCount.ToString & " user(s)."
            Else
                ' StartCount contains no value
                strMessage = "Unable to Import any new Users. There were " & Dataset2.Users.Rows.Count.ToString & " users that were not able to be imported" & ControlChars.CrLf
                strMessage = strMessage & "because accounts with the same username already existed."
            End If
            strMessage = strMessage & ControlChars.CrLf & ControlChars.CrLf & "Make sure to click 'APPLY CHANGES' if you want to save the User Accounts."

            cls_Globals.Forms.frmUsers.btnApplyChanges.Enabled = True
            cls_Globals.Forms.frmUsers.btnCancelChanges.Enabled = True
            MessageBox.Show(strMessage, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.ImportUserAccounts - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Export User Accounts
    '================================================================================
    Private Sub ExportUserAccounts()
        Try
            Dim SaveFileDialog As New SaveFileDialog
            SaveFileDialog.DefaultExt = "xml"
            SaveFileDialog.Title = "BF2CC - Export User Accounts"
            SaveFileDialog.Filter = ".xml Files (*.xml)|*.xml"               ' this puts the xml file in the select directory dialog window.

            SaveFileDialog.ShowDialog(cls_Globals.Forms.Form1)
            If SaveFileDialog.FileName.Length = 0 Then Exit Sub

            Dim Dataset As LorlaLio.BF2.Server.Data.dsdUsers

            Dataset = Comm.User.GetUsers(Comm.Token)
            Dataset.WriteXml(SaveFileDialog.FileName)                        ' Writes the XmlDataset to this file

            MessageBox.Show(SaveFileDialog.FileName & " Successfully Saved!")
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.ExportUserAccounts - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Check for Banlist is valid
    '================================================================================
    Private Function IsValidBanlist(ByVal filename As String) As Boolean
        Try
            ' Does the banlist file have data within the files
            Dim fileToDataset As New DataSet
            fileToDataset.ReadXml(filename)

            ' exactly one table
            If fileToDataset.Tables.Count <> 1 Then
                Throw New Exception
            End If

            ' For Column names
            If fileToDataset.Tables(0).Columns.Count <> 9 Then
                Throw New Exception
            End If

            If fileToDataset.Tables(0).Columns.Item(0).ColumnName = "datetime" = False Then
                Throw New Exception
            End If

            If fileToDataset.Tables(0).Columns.Item(1).ColumnName = "nick" = False Then
                Throw New Exception
            End If

            If fileToDataset.Tables(0).Columns.Item(2).ColumnName = "method" = False Then
                Throw New Exception
            End If

            If fileToDataset.Tables(0).Columns.Item(3).ColumnName = "period" = False Then
                Throw New Exception
            End If

            If fileToDataset.Tables(0).Columns.Item(4).ColumnName = "address" = False Then
                Throw New Exception
            End If

            If fileToDataset.Tables(0).Columns.Item(5).ColumnName = "cdkeyhash" = False Then
                Throw New Exception
            End If

            If fileToDataset.Tables(0).Columns.Item(6).ColumnName = "profileid" = False Then
                Throw New Exception
            End If

            If fileToDataset.Tables(0).Columns.Item(7).ColumnName = "by" = False Then
                Throw New Exception
            End If

            If fileToDataset.Tables(0).Columns.Item(8).ColumnName = "reason" = False Then
                Throw New Exception
            End If

            Return True

        Catch ex As Exception
            cls_Globals.Log("ERROR: Invalid Ban List File Format. Unable to Import Ban List: " & filename, LogType.App_Errors)
            Return False
        End Try
    End Function


    '================================================================================
    ' Import Banlist File
    '================================================================================
    Private Sub ImportBanList()
        Dim BanListFileName As String = Nothing

        cls_Globals.Forms.Form1.Cursor = Cursors.WaitCursor

        Try
            ' Show File input dialog
            Dim InputDialog As New OpenFileDialog
            InputDialog.DefaultExt = "xml"
            InputDialog.Title = "BF2CC - Import Ban List"
            InputDialog.CheckFileExists = True
            InputDialog.Filter = ".xml Files (*.xml)|*.xml"    ' this puts the xml file in the select directory dialog window.

            InputDialog.ShowDialog(cls_Globals.Forms.Form1)

            ' User hit CANCEL
            If InputDialog.FileName.Length = 0 Then
                Exit Sub
            End If

            BanListFileName = InputDialog.FileName
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.ImportBanList - " & ex.Message, LogType.App_Errors)
        Finally
            cls_Globals.Forms.Form1.Cursor = Cursors.Default
        End Try

        ' Is the banlist file valid - raught with verification
        If IsValidBanlist(BanListFileName) = False Then
            MessageBox.Show("ERROR: Invalid Ban List File Format!" & ControlChars.CrLf & "Unable to Import Ban List: " & BanListFileName, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub    ' not a valid banlist file
        End If

        Try
            ' Do we have data in our daemons banlist.xml file
            Dim OldBanList As New DataSet
            Dim NewBanList As New DataSet
            OldBanList = Comm.Player.GetBanListXMLFile(Comm.Token)
            ' ... read in newly loaded banlist file
            NewBanList.ReadXml(BanListFileName)

            If OldBanList.Tables.Count > 0 Then
                '-----------------------
                ' Set PrimaryKey
                Dim PrimaryKeyColumn(0) As System.Data.DataColumn
                PrimaryKeyColumn(0) = OldBanList.Tables(0).Columns("cdkeyhash")
                OldBanList.Tables(0).PrimaryKey = PrimaryKeyColumn
                '-----------------------

                OldBanList.Merge(NewBanList)

                ' Remove Primary Key
                OldBanList.Tables(0).PrimaryKey = Nothing

                OldBanList.AcceptChanges()
                Comm.Player.SaveBanListXMLFile(Comm.Token, OldBanList)
            Else
                ' the old banlist file does not contain any bans (empty file)
                Comm.Player.SaveBanListXMLFile(Comm.Token, NewBanList)
            End If

            If cls_Globals.Forms.frmBanlist Is Nothing = False Then
                frmBanlist.LoadBanList()
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.ImportBanList - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Export Banlist - Save to disk
    '================================================================================
    Private Sub ExportBanList()
        Try
            Dim SaveFileDialog As New SaveFileDialog
            SaveFileDialog.DefaultExt = "xml"
            SaveFileDialog.Title = "BF2CC - Export Ban List"
            SaveFileDialog.Filter = ".xml Files (*.xml)|*.xml"    ' this puts the xml file in the select directory dialog window.

            SaveFileDialog.ShowDialog(cls_Globals.Forms.Form1)
            If SaveFileDialog.FileName.Length = 0 Then Exit Sub

            Dim s As String = Comm.Player.GetBanHistory(Comm.Token)
            SaveBanlistToFile(s, SaveFileDialog.FileName)
            MessageBox.Show(SaveFileDialog.FileName & " Successfully Saved!")
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.ExportBanList - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Save Banlist to File on Disk
    '================================================================================
    Private Sub SaveBanlistToFile(ByVal s As String, ByVal path As String)
        Try
            Using fs As New StreamWriter(path)
                fs.Write(s)
                fs.Close()
            End Using
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.SaveBanlistToFile - " & ex.Message, LogType.App_Errors)
            Throw
        End Try
    End Sub


    '================================================================================
    ' Restore Daemon Profiles
    '================================================================================
    Private Sub RestoreDaemonProfiles()
        Dim message, caption As String
        Dim result As DialogResult

        Try
            message = "Are you sure you want to restore the default profile on the Daemon?" & ControlChars.CrLf & ControlChars.CrLf
            message = message & "Doing so will delete ALL ""*.profile"" files and then create a new ""default.profile""" & ControlChars.CrLf
            message = message & "from the serversettings.con file. This option should be used to recover from corrupted profiles."
            caption = cls_Globals.AppName

            result = MessageBox.Show(message, caption, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)

            If result = DialogResult.Yes Then
                cls_Globals._ctlDashboard.cboProfiles.Value = "default"
                Comm.Daemon.RestoreProfiles(Comm.Token)
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.RestoreDaemonProfiles - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Raised by the Defaults Form (Form Options)
    '================================================================================
    Private Sub SaveButtonClicked(ByVal f As frmOptions)
        Try
            If Not IsNothing(cls_Globals._clsRefreshPlayers) Then
                cls_Globals._clsRefreshPlayers.RefreshTime = f.sldRefresh.Value
            End If

            If cls_Globals.cfg.Refresh_Players <> f.sldRefresh.Value Then
                cls_Globals._clsRefreshPlayers.ManualRefresh()
            End If


            If Not IsNothing(cls_Globals._clsRefreshServer) Then
                cls_Globals._clsRefreshServer.RefreshTime = f.sldRefreshServer.Value
            End If

            If cls_Globals.cfg.Refresh_Server <> f.sldRefreshServer.Value Then
                cls_Globals._clsRefreshServer.ManualRefresh()
            End If

            With cls_Globals._Config
                cls_Globals.cfg.KickDelay = f.sldKickDelay.Value
                cls_Globals.cfg.Refresh_Players = f.sldRefresh.Value
                cls_Globals.cfg.Refresh_Server = f.sldRefreshServer.Value
                cls_Globals.cfg.PromptEndGame = f.chkPromptEndGame.Checked
                cls_Globals.cfg.PromptBF2DedServerStop = f.chkPromptBF2DedServerStop.Checked
                cls_Globals.cfg.ConnectToLastServer = f.chkStartinAutoConnectMode.Checked
                cls_Globals.cfg.BF2exePath = f.txtBF2Path.Text
                cls_Globals.cfg.UsePBKicks = f.chkUsePBKicks.Checked                            'Added user preference to use PunkBuster or kick command when kicking players. Default is False.
                cls_Globals.cfg.MinimizeToTray = f.chkMinimizeToTray.Checked                    'Added user preference to minimize to tray instead of task bar.
                cls_Globals.cfg.EnableMDITabs = f.chkEnableMDITabs.Checked
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.SaveButtonClicked - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Writes ServerSettings.con to BF2.exe
    '================================================================================
    Private Sub WriteServerSettingsDotCon()
        Try
            Dim s As String = Comm.Custom.ExecCommand(Comm.Token, "exec sv.save")
            Dim str As String
            If s = "1" & vbLf Then
                str = "ServerSettings.con Written to Server"
            Else
                str = "Unable to write ServerSettings.con to Server"
            End If
            cls_Globals.SetStatusText(str, True, 3000)
            cls_Globals.Log(str, LogType.Admin_Messages)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.WriteServerSettingsDotCon - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Writes MapList.con to BF2.exe
    '================================================================================
    Private Sub WriteMapListDotCon()
        Try
            Dim s As String = Comm.Custom.ExecCommand(Comm.Token, "exec maplist.save")
            Dim str As String
            If s = "1" & vbLf Then
                str = "MapList.con Written to Server"
            Else
                str = "Unable to write MapList.con to Server"
            End If

            cls_Globals.SetStatusText(str, True, 3000)
            cls_Globals.Log(str, LogType.Admin_Messages)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.WriteMapListDotCon - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Launch battlefield 2 standalone client and join server
    '================================================================================
    Private Sub JoinBF2Server()

        Try
            'Determins if BF2142.exe is available to start, if not it will look for it.
            If System.IO.File.Exists(cls_Globals.cfg.BF2exePath) = False Then
                MessageBox.Show("BF2142.exe Not Found." & ControlChars.CrLf & "Please specify the path to your BF2142.exe file in the next window.", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Dim ofdAppPath As New OpenFileDialog
                ofdAppPath.CheckFileExists = True
                ofdAppPath.DefaultExt = "exe"
                ofdAppPath.Multiselect = False
                ofdAppPath.Filter = "BF2142.exe|BF2142.exe"

                ofdAppPath.ShowDialog(cls_Globals.Forms.Form1)
                If ofdAppPath.FileName.Length > 0 Then
                    cls_Globals.cfg.BF2exePath = ofdAppPath.FileName
                    cls_Globals._Config.SetCfgSetting("BF2exePath", ofdAppPath.FileName)
                    cls_Globals._Config.SaveCfgFile()
                Else
                    Exit Sub
                End If
            End If

            Dim desClass As New clsDES
            Dim cboUserName As Infragistics.Win.UltraWinToolbars.ComboBoxTool
            cboUserName = cls_Globals.Forms.Form1.Toolbar_Actions.Tools("Profile")

            Dim strProfileName As String
            Dim strPassword As String
            Try
                strProfileName = cboUserName.Value
                strPassword = GetPassword(strProfileName)
                If strPassword = "" Then
                    cls_Globals.cfg.JoinPassword = ""       ' clear the joinPassword variable before calling the login screen.

                    Dim A As New frmJoin
                    A.Username = strProfileName
                    A.ShowDialog(cls_Globals.Forms.Form1)
                    If cls_Globals.cfg.JoinPassword = "" Then Exit Sub

                    strPassword = GetPassword(strProfileName)
                End If

                desClass.Key = cls_Globals.AppName.Substring(0, 8)                  ' first 8 characters of the application name
                strPassword = desClass.StringDecrypt(strPassword)

            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.Form1.JoinBF2Server - Unable to get Profile Information - " & ex.Message, LogType.App_Errors)
                Exit Sub
            End Try

            Dim dsServerInfo As LorlaLio.BF2.Server.Data.dsdServerInfo
            dsServerInfo = Comm.Server.GetServerInfo(Comm.Token)
            Dim ServerInfoRow As LorlaLio.BF2.Server.Data.dsdServerInfo.ServerInfoRow
            ServerInfoRow = dsServerInfo.ServerInfo.Rows(0)                         ' first row of the server info

            Dim Port As Short
            Port = ServerInfoRow.GamePort


            Dim strModInformation As String
            strModInformation = "+modPath mods/" & cls_Globals.cfg.ModName & " "

            Dim BF2Process As New Process
            BF2Process.StartInfo.FileName = cls_Globals.cfg.BF2exePath
            BF2Process.StartInfo.Arguments = strModInformation & "+joinServer " & cls_Globals.SvrParams.IP & " +port " & Port & " +playerName " & strProfileName & " +playerPassword " & strPassword
            BF2Process.StartInfo.WorkingDirectory = System.IO.Path.GetDirectoryName(cls_Globals.cfg.BF2exePath)
            BF2Process.Start()

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.JoinBF2Server - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Gets Password based on the Username from the User_Profiles.config file
    '================================================================================
    Private Function GetPassword(ByVal Username As String) As String
        Try
            Dim ProfilesDataSet As dsdUserProfiles
            ProfilesDataSet = cls_Globals._Config.GetProfilesDataSet()
            Dim User As dsdUserProfiles.UserProfilesRow
            User = ProfilesDataSet.UserProfiles.FindByUsername(Username)
            Return User.Password
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.GetPassword - " & ex.Message, LogType.App_Errors)
            Return ""
        End Try

    End Function


    '================================================================================
    ' Restart the Current Map
    '================================================================================
    Private Sub RestartMap()
        Dim message As String
        If cls_Globals.cfg.PromptEndGame = True Then
            Dim result As DialogResult

            message = "Are you sure you want to Restart the Map?"
            result = MessageBox.Show(message, cls_Globals.AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If result <> DialogResult.Yes Then Exit Sub
        End If

        Try
            Comm.Map.RestartMap(Comm.Token)

            message = "Map Restarted"
            cls_Globals.SetStatusText(message, True, 3000)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.RestartMap - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Hidden test button: lists the server's banned keys and addresses in the log
    '================================================================================
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            For Each s As String In Comm.Player.GetBannedKeys(Comm.Token)
                cls_Globals.Log("Banned Key: " & s, LogType.Debug_Messages)
            Next
            For Each s As String In Comm.Player.GetBannedAddresses(Comm.Token)
                cls_Globals.Log("Banned Address: " & s, LogType.Debug_Messages)
            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.Button2_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Hidden test button: lists the PunkBuster screenshots in the log
    '================================================================================
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            For Each s As String In Comm.PunkBuster.GetListScreenshots(Comm.Token, "pb000000.png")
                cls_Globals.Log("PB Screenshot: " & s, LogType.Debug_Messages)
            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.Form1.Button4_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    '================================================================================
    ' Stores the persisted info of each MDI tab
    '================================================================================
    Private Sub UltraTabbedMdiManager_StoreTab(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabbedMdi.StoreTabEventArgs) Handles UltraTabbedMdiManager.StoreTab
        ' Store the Log Forms visible property instead of the title of the form.
        If e.Tab.Form.Text = "Log" Then
            e.Tab.PersistedInfo = e.Tab.Form.Visible.ToString()
        Else
            e.Tab.PersistedInfo = e.Tab.Form.Text
        End If
    End Sub
    '================================================================================
    ' Reopens the form of each stored MDI tab
    '================================================================================
    Private Sub UltraTabbedMdiManager_RestoreTab(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabbedMdi.RestoreTabEventArgs) Handles UltraTabbedMdiManager.RestoreTab
        ' The Log tab stored its Visible flag; every other tab stored its form's caption.
        Select Case e.Tab.PersistedInfo
            Case "True", "False"
                If cls_Globals.Forms.frmLog IsNot Nothing Then cls_Globals.Forms.frmLog.Visible = CBool(e.Tab.PersistedInfo)
            Case "Chat"
                cls_Threads.GetChat()
            Case "Ban List"
                cls_Threads.GetBanlist()
            Case "Map List"
                cls_Threads.GetCurrentMaplist(cls_Threads.SendMapListToWhatControl.MapListForm)
            Case "Settings"
                cls_Threads.GetServerSettings()
            Case "VOIP"
                cls_Globals.Forms.Form1.Glo.Threads.GetVOIPSettings()
            Case "Slots"
                If cls_Globals.Forms.frmSlots Is Nothing Then
                    Dim frm As New frmSlots
                    frm.MdiParent = cls_Globals.Forms.Form1
                    cls_Globals.Forms.frmSlots = frm
                    frm.Show()
                End If
        End Select
    End Sub
#End Region


End Class
