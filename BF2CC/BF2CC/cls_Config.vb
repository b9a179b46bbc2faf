Imports BF2CC
#Region " Imports "
Imports System.Xml
Imports System.IO
Imports System.Runtime.InteropServices
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Shared
Imports LorlaLio.Security.Cryptography
Imports System.Reflection
Imports System.Windows.Forms
#End Region

Namespace Global.BF2CC
Public Class cls_Config

#Region " API Declarations "

#End Region

#Region " Constant "

#End Region

#Region " Declarations "
    ' ConfigFile As XMLDocument
    Private _ConfigFile As New XmlDocument
    Private _ProfilesFile As New XmlDocument
    Private _ProfileFilename As String
    ' Tools file to save the state of the application
    Private _xmlFilename As String

    'Class Instances
    Private _Globals As cls_Globals
    Private _ReloadingDefaultConfig As Boolean

#End Region

    Public Function GetProfilesDataSet() As dsdUserProfiles
        Dim ds As New dsdUserProfiles
        Try

            ' The profile list is cached in BF2Profiles.xml in the startup folder, and an existing
            ' cache is returned as is. The profile folders are scanned only when that file is
            ' missing, so new game profiles do not show up until the file is deleted. On any
            ' exception the error is logged and the function returns Nothing.
            Dim ProfilesDSfile As String = Application.StartupPath & "\BF2Profiles.xml"
            If File.Exists(ProfilesDSfile) Then
                ds.ReadXml(ProfilesDSfile)
                Return ds
            End If

            Dim names() As String = GetProfileNames()

            ' x advances in step with the loop, so names(x) is the same value as name.
            Dim x As Short = 0

            For Each name As String In names
                Dim row As dsdUserProfiles.UserProfilesRow = ds.UserProfiles.NewUserProfilesRow
                row.Username = names(x) : x += 1
                ' New profiles start with an empty password; ChangePassword later stores the
                ' encrypted value in this column.
                row.Password = ""

                ds.UserProfiles.Rows.Add(row)
            Next

            ' AcceptChanges marks the new rows as unchanged before they are written out as the
            ' baseline cache.
            ds.AcceptChanges()

            ' The schema is left out of the file because dsdUserProfiles is a typed data set that
            ' already defines it, so ReadXml above can map the rows back into the UserProfiles
            ' table.
            ds.WriteXml(ProfilesDSfile, XmlWriteMode.IgnoreSchema)
            Return ds

        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.GetProfilesDataSet - " & Ex.Message, LogType.App_Errors)
        End Try
    End Function

    Private Function CreateProfilesXMLFile()
        Dim ProfilesFile As String = Application.StartupPath & "\"

    End Function

    ''' <summary>
    ''' The password is encrypted with clsDES, keyed by the first 8 characters of
    ''' cls_Globals.AppName, and stored on the user's row; the whole data set is then rewritten to
    ''' BF2Profiles.xml. An unknown username makes FindByUsername return Nothing, so setting
    ''' Password throws; the error is logged and nothing is written.
    ''' </summary>
    Public Function ChangePassword(ByVal Username As String, ByVal PW As String)
        Try
            Dim des As New clsDES

            ' Substring(0, 8) throws when AppName is shorter than 8 characters, and the Catch
            ' below then logs the error.
            des.Key = cls_Globals.AppName.Substring(0, 8)

            PW = des.StringEncrypt(PW)
            Dim ds As New dsdUserProfiles
            ds = cls_Globals._Config.GetProfilesDataSet

            Dim row As dsdUserProfiles.UserProfilesRow = ds.UserProfiles.FindByUsername(Username)
            row.Password = PW

            ' This path must match the one GetProfilesDataSet reads, or the changed password would
            ' not be seen on the next load.
            Dim ProfilesDSfile As String = Application.StartupPath & "\BF2Profiles.xml"
            ds.WriteXml(ProfilesDSfile, XmlWriteMode.IgnoreSchema)

        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.ChangePassword - " & Ex.Message, LogType.App_Errors)
        End Try
    End Function
    ''' <summary>
    ''' Returns one nickname per profile folder whose name starts with "00" under the Profiles
    ''' subfolder of My Documents. Folders without a Profile.con file, or without the nick line, add
    ''' nothing. A missing Profiles folder or any read error is logged and gives an empty array.
    ''' </summary>
    Public Function GetProfileNames() As String()
        Try
            Dim sProfiles As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            sProfiles &= "\Battlefield 2\Profiles\"

            Dim dirs() As String = Directory.GetDirectories(sProfiles, "00*")
            ' The array is sized for the worst case of one name per folder and trimmed at the end.
            ' With no folders, GetUpperBound(0) is -1, so this declares an empty array.
            Dim names(dirs.GetUpperBound(0)) As String
            Dim x As Short = 0
            For Each dir As String In dirs
                If Not File.Exists(dir & "\Profile.con") Then Continue For
                Dim fr As StreamReader = New StreamReader(dir & "\Profile.con")
                Dim line As String
                Do
                    line = fr.ReadLine
                    If line IsNot Nothing AndAlso line.StartsWith("LocalProfile.setGamespyNick") Then
                        ' A Nothing separator splits on whitespace, and the limit of 2 keeps a
                        ' nick with spaces in one piece. For example, LocalProfile.setGamespyNick
                        ' "Big Dog" gives s(1) = "Big Dog" with the quotes, which the next line
                        ' strips to Big Dog. A line with no whitespace has no s(1), and the
                        ' resulting exception ends the whole method with an empty array.
                        Dim s() As String = line.Split(CType(Nothing, Char()), 2)
                        names(x) = s(1).Trim.Replace(Chr(34), "") : x += 1
                        Exit Do
                    End If

                Loop Until line Is Nothing

                fr.Close()
                fr = Nothing
            Next

            ' This shrinks the array to the x names actually found; when x is 0 it becomes
            ' names(-1), an empty array.
            ReDim Preserve names(x - 1)
            Return names

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.GetProfileNames - " & ex.Message, LogType.App_Errors)
            Return New String() {}
        End Try
    End Function

    ''' <summary>
    ''' LoadOptions sets _Globals.IsConfigInitialized, so this instance must be assigned before
    ''' LoadOptions is called. Otherwise that line throws and the default-config recovery path runs.
    ''' </summary>
    Public Property Glo() As cls_Globals
        Get
            Return _Globals
        End Get
        Set(ByVal Value As cls_Globals)
            _Globals = Value
        End Set
    End Property

    ''' <summary>
    ''' Used by the setting accessors below; messages are dropped silently while cls_Globals._ctlLog
    ''' is Nothing.
    ''' </summary>
    Private Function Log(ByVal msg As String, ByVal lt As LogType)
        If cls_Globals._ctlLog IsNot Nothing Then
            cls_Globals._ctlLog.Log(msg, lt)
        End If
    End Function

    ' Create a new config file from resource stream.
    Private Function CreateDefaultConfigFile()
        Try
            ' The default file is an embedded resource named after the entry assembly, for example
            ' MyApp.BF2CC_Config.xml.
            Dim assy As Assembly = Assembly.GetEntryAssembly()
            Dim AssemblyName As String = assy.GetName.Name.ToString()
            Dim manifestPath As String = AssemblyName + ".BF2CC_Config.xml"
            Dim cfgFileStream As Stream = assy.GetManifestResourceStream(manifestPath)
            ' When the resource is missing, nothing is deleted or written, so any existing config
            ' file stays as it is.
            If Not cfgFileStream Is Nothing Then
                Dim ConfigFile As String = Application.StartupPath & "\BF2CC_Config.xml"
                If File.Exists(ConfigFile) Then
                    File.Delete(ConfigFile)
                End If
                Using infile As StreamReader = New StreamReader(cfgFileStream)
                    Dim str As String = infile.ReadToEnd()
                    cls_Globals.SaveTextToFile(str, ConfigFile, "")
                End Using
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.CreateDefaultConfigFile - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    ''' <summary>
    ''' Regenerates the config from the embedded default and loads it again. LoadOptions calls back
    ''' into this method on failure, so the flag lets the nested call return at once, which allows
    ''' one regeneration attempt per failure.
    ''' </summary>
    Private Sub ErrorLoadingConfig()
        If _ReloadingDefaultConfig Then Return
        _ReloadingDefaultConfig = True
        Try
            MessageBox.Show("ERROR Reading BF2CC_Config.xml File." & vbCrLf & "2142cc will generate a default BF2CC_Config.xml file.", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ' Create a default config file from resource stream.
            CreateDefaultConfigFile()
            ' Force reloading default config file.
            LoadOptions(Application.StartupPath & "\BF2CC_Config.xml")
        Catch Ex As Exception
        End Try
        ' The flag is cleared after the retry so that a later failure can regenerate the file
        ' again; exceptions from the retry itself are swallowed.
        _ReloadingDefaultConfig = False
    End Sub
    ''' <summary>
    ''' The order matters: first make sure the file exists, then load the XML, mark the config as
    ''' initialized and restore the GUI state; only then read the settings. Each setting sits in its
    ''' own Try, so one bad value falls back to its default without stopping the others. Required
    ''' settings throw when they are missing. Optional settings check the "-999" marker and write
    ''' their default back through AddSetting.
    ''' </summary>
    Public Sub LoadOptions(ByVal xmlFile As String)
        Try
            If Not File.Exists(xmlFile) Then
                CreateDefaultConfigFile()
            End If

            ' The filename is stored before Load so that SaveCfgFile writes back to the same path.
            _xmlFilename = xmlFile
            _ConfigFile.Load(xmlFile)
            _Globals.IsConfigInitialized = True

            'Load R Form State
            Dim GUI As New cls_GUI
            GUI.RestoreGUIState()

        Catch Ex As Exception
            ' If the file cannot be parsed, this call returns. The settings are then read by the
            ' nested LoadOptions call that ErrorLoadingConfig makes.
            ErrorLoadingConfig()
            Return
        End Try

        Dim str As String

        Try
            ' VB converts the string to Boolean implicitly, so only text such as "True" or "False"
            ' works; anything else throws and the default applies.
            cls_Globals.cfg.ConnectToLastServer = GetRequiredCfgSetting("Auto-Connect_On_Start")
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions - Unable to get 'Auto-Connect_On_Start'" & Ex.Message, LogType.App_Errors)
            cls_Globals.cfg.ConnectToLastServer = False
        End Try

        Try
            cls_Globals.cfg.Refresh_Players = GetRequiredCfgSetting("PlayerRefreshRate")
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions (Unable to get 'Player Refresh Rate' - Setting to 10 Seconds) - " & Ex.Message, LogType.App_Errors)
            cls_Globals.cfg.Refresh_Players = 10
        End Try

        Try
            cls_Globals.cfg.Refresh_Server = GetRequiredCfgSetting("ServerRefreshRate")
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions (Unable to get 'Server Refresh Rate' - Setting to 4 Seconds) - " & Ex.Message, LogType.App_Errors)
            cls_Globals.cfg.Refresh_Server = 4
        End Try

        Try
            cls_Globals.cfg.PromptBF2DedServerStop = GetRequiredCfgSetting("PromptBF2Stop")
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions (Unable to get 'Promt on Stop Server' Setting to True) - " & Ex.Message, LogType.App_Errors)
            cls_Globals.cfg.PromptBF2DedServerStop = True
        End Try

        Try
            cls_Globals.cfg.PromptEndGame = GetRequiredCfgSetting("PromptEndGame")
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions (Unable to get 'Prompt on End Game') - " & Ex.Message, LogType.App_Errors)
            cls_Globals.cfg.PromptEndGame = True
        End Try

        Try
            ' CShort turns "15" into 15; text that is not a number, or a value above 32767, throws
            ' and the delay falls back to 10.
            cls_Globals.cfg.KickDelay = CShort(GetRequiredCfgSetting("KickDelay"))
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions (Unable to get 'Kick Delay' Setting to 10 Seconds) - " & Ex.Message, LogType.App_Errors)
            cls_Globals.cfg.KickDelay = 10
        End Try

        Try
            cls_Globals.cfg.ConnectToLastServer = GetRequiredCfgSetting("Auto-Connect_On_Start")
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions (Unable to get 'Auto-Connect to Last Server') - " & Ex.Message, LogType.App_Errors)
        End Try

        Try
            str = GetCfgSetting("UsePBKicks")
            ' "-999" is what GetCfgSetting returns for a missing element. The default is appended
            ' to the file, so the next load finds a real value.
            If str = "-999" Then
                cls_Globals.cfg.UsePBKicks = True
                AddSetting("UsePBKicks", "True")
            Else
                cls_Globals.cfg.UsePBKicks = Convert.ToBoolean(str)
            End If
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions (Unable to get 'UsePBKicks' Setting UsePBKicks to TRUE) - " & Ex.Message, LogType.App_Errors)
            cls_Globals.cfg.UsePBKicks = True
        End Try

        Try
            str = GetCfgSetting("BF2exePath")
            If str = "-999" Then
                cls_Globals.cfg.BF2exePath = ""
                AddSetting("BF2exePath", "")
            Else
                cls_Globals.cfg.BF2exePath = str
            End If
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions (Unable to get 'BF2exePath') - " & Ex.Message, LogType.App_Errors)
        End Try
        ' An empty or wrong path makes File.Exists return False. That hides the Profile and Join
        ' tools below and skips loading the profiles.
        cls_Globals.cfg.IsBF2Installed = File.Exists(cls_Globals.cfg.BF2exePath)

        Try
            ' This setting has no "-999" branch: a missing element makes Convert.ToBoolean throw,
            ' and the tab manager is then left as it was.
            cls_Globals.cfg.EnableMDITabs = Convert.ToBoolean(GetCfgSetting("GUI_Options/EnableMDITabs"))
            cls_Globals.SetTabbedMDIManager(cls_Globals.cfg.EnableMDITabs)
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions - Unable to get 'EnableMDITabs' - " & Ex.Message, LogType.App_Errors)
        End Try

        Try
            str = GetCfgSetting("MinmizeToTray")
            If str = "-999" Then
                cls_Globals.cfg.MinimizeToTray = False
                AddSetting("MinmizeToTray", "False")
            Else
                cls_Globals.cfg.MinimizeToTray = Convert.ToBoolean(str)
            End If
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions - Unable to get 'MinmizeToTray' Setting it to FALSE " & Ex.Message, LogType.App_Errors)
        End Try

        Try
            str = GetCfgSetting("AutoRefreshEnabled")
            If str = "-999" Then
                cls_Globals.cfg.AutoRefreshEnabled = True
                AddSetting("AutoRefreshEnabled", "True")
            Else
                cls_Globals.cfg.AutoRefreshEnabled = Convert.ToBoolean(str)
            End If
        Catch Ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions - (Unable to get 'AutoRefreshEnabled' Setting to TRUE) - " & Ex.Message, LogType.App_Errors)
        End Try

        ' These toolbar lookups sit outside any Try, so an error here goes back to the caller of
        ' LoadOptions.
        Dim cb As ComboBoxTool = CType(cls_Globals.Forms.Form1.Toolbar_Actions.Tools("Profile"), ComboBoxTool)
        Dim btn As ButtonTool = CType(cls_Globals.Forms.Form1.Toolbar_Actions.Tools("Join"), ButtonTool)
        cb.SharedProps.Visible = cls_Globals.cfg.IsBF2Installed
        btn.SharedProps.Visible = cls_Globals.cfg.IsBF2Installed

        Try
            If cls_Globals.cfg.IsBF2Installed Then
                Dim names() As String = GetProfileNames()

                Dim name As String
                ' Each item uses the nick as both its display text and its data value, so
                ' assigning cb.Value = str below selects an item by name.
                Dim vl As New Infragistics.Win.ValueList
                For Each name In names
                    Dim vli As New Infragistics.Win.ValueListItem
                    vli.DisplayText = name
                    vli.DataValue = name
                    vl.ValueListItems.Add(vli)
                Next
                cb.ValueList = vl
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions - Error Fetching Profiles - " & ex.Message, LogType.App_Errors)
            cb.InstanceProps.Visible = DefaultableBoolean.False
        End Try

        Try

            If cls_Globals.cfg.IsBF2Installed Then
                str = GetCfgSetting("JoinProfile")
                If str = "-999" Then

                    ' With no stored profile, the first item is saved and selected. When no
                    ' profiles were found, Item(0) throws, the error is logged and JoinProfile
                    ' stays unset.
                    AddSetting("JoinProfile", cb.ValueList.ValueListItems.Item(0).DisplayText)
                    cb.SelectedIndex = 0
                    cls_Globals.cfg.JoinProfile = cb.ValueList.ValueListItems.Item(0).DisplayText

                Else
                    cb.Value = str
                End If
            End If

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.LoadOptions - Error Setting Player Profile - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    'Retrieve value of cfg setting
    Public Function GetCfgSetting(ByVal SettingElement As String) As String

        Try
            ' SettingElement can be a nested path such as "GUI_Options/EnableMDITabs". A missing
            ' node makes SelectSingleNode return Nothing, so reading InnerText raises
            ' NullReferenceException, which is mapped to "-999". This also happens when no config
            ' has been loaded yet.
            Return _ConfigFile.SelectSingleNode("BF2CCconfig/settings/" & SettingElement).InnerText
        Catch ex As NullReferenceException

            Return "-999"
        Catch e As Exception
            ' Other failures, such as an invalid XPath built from SettingElement, are logged and
            ' return an empty string rather than "-999".
            Log("Error in GetCFGSetting - Error Retrieving ''" & SettingElement & "'' - " & e.Message, LogType.App_Errors)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Turns the "-999" marker into an exception so that the Catch blocks in LoadOptions apply
    ''' their defaults.
    ''' </summary>
    Private Function GetRequiredCfgSetting(ByVal SettingElement As String) As String
        Dim value As String = GetCfgSetting(SettingElement)
        If value = "-999" Then Throw New Exception("Setting '" & SettingElement & "' not found")
        Return value
    End Function

    'Add CFG setting settings
    Public Function AddSetting(ByVal SettingElement As String, ByVal Value As String) As Boolean
        Try
            ' The element is always appended and the whole file is saved right away. Calling this
            ' for a name that already exists adds a second element, and GetCfgSetting reads the
            ' first one. A name that is not a valid XML element name throws and is logged.
            Dim node As XmlNode = _ConfigFile.CreateNode(XmlNodeType.Element, SettingElement, "")
            node.InnerText = Value
            Dim ParentNode As XmlElement = CType(_ConfigFile.SelectSingleNode("BF2CCconfig/settings"), XmlElement)
            ParentNode.AppendChild(node)
            SaveCfgFile()

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.AddSetting - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    'Set value of cfg setting
    Public Function SetCfgSetting(ByVal SettingElement As String, ByVal value As String) As Boolean

        Try
            ' This changes only the in-memory document; the file changes only when SaveCfgFile
            ' runs. A missing element is not created (AddSetting does that); the
            ' NullReferenceException is logged instead.
            _ConfigFile.SelectSingleNode("BF2CCconfig/settings/" & SettingElement).InnerText = value
        Catch ex As Exception
            Log("Error writing config value: " & ex.ToString, LogType.App_Errors)
        End Try
    End Function

    'Save Config File
    Public Sub SaveCfgFile()
        Try
            ' Before LoadOptions has run, _xmlFilename is Nothing, so Save fails and the error is
            ' only logged.
            _ConfigFile.Save(_xmlFilename)
        Catch ex As Exception
            Log("ERROR in SaveCfgFile - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Public Function GetReasons() As String
        ' Each Reason element becomes: menu attribute, Chr(255), reason text, vbTab. For example,
        ' <Reason menu="Spam">Stop</Reason> becomes "Spam" & Chr(255) & "Stop" & vbTab.
        ' SaveReasons parses the same format.
        Dim Reasons As XmlNodeList = _ConfigFile.SelectNodes("BF2CCconfig/settings/Reasons/Reason")

        Dim data As String = ""


        Try
            If Reasons Is Nothing Then
                data = ""
            Else
                Dim atr As XmlAttribute
                For Each Reason As XmlNode In Reasons
                    atr = Nothing
                    If Reason.Attributes IsNot Nothing Then
                        atr = Reason.Attributes("menu")
                    End If

                    ' A Reason without a menu attribute leaves atr as Nothing. The exception stops
                    ' the loop, and the text built so far is still returned.
                    data &= atr.InnerText & Chr(255) & Reason.InnerText & vbTab    'Split value with vbTab, will use split when reading. 
                Next
            End If

        Catch ex As Exception
            Log("ERROR in GetReasons - Error Getting Reasons from XML File - " & ex.Message, LogType.App_Errors)
        End Try
        Return data
    End Function

    ''' <summary>
    ''' This is the inverse of GetReasons. The Reasons node is cleared and then rebuilt from the
    ''' tab-separated records. The change is only in memory until SaveCfgFile is called. A missing
    ''' Reasons node throws at RemoveAll and leaves the document unchanged.
    ''' </summary>
    Public Function SaveReasons(ByVal data As String) As Boolean

        Try
            Dim ReasonsNode As XmlNode = _ConfigFile.SelectSingleNode("BF2CCconfig/settings/Reasons")
            ReasonsNode.RemoveAll()

            Dim Reasons() As String = Split(data, vbTab)    'For some reason split value with vbTab, will use split when reading. 
            Dim reason As XmlNode
            Dim i As Integer

            For i = 0 To Reasons.GetUpperBound(0)
                ' A non-zero Length counts as True, so the empty piece after the trailing tab is
                ' skipped.
                If Reasons(i).Length Then
                    Dim Fields() As String = Split(Reasons(i), Chr(255))
                    'Chr() and Vbtab dont seem to work when putting data in DataGrid, VbTab did not work in XMLParameters file. 
                    If Fields.GetUpperBound(0) = 1 Then
                        reason = (_ConfigFile.CreateElement("Reason"))
                        reason.InnerText = Fields(1)
                        Dim Attribute As XmlAttribute = _ConfigFile.CreateAttribute("menu")
                        Attribute.InnerText = Fields(0)
                        reason.Attributes.Append(Attribute)
                        ReasonsNode.AppendChild(reason)
                    Else
                        Log("ERROR in SaveReasons - Need 2 Values (Menu & Reason)", LogType.App_Errors)
                    End If
                End If
            Next
        Catch e As Exception
            Log("ERROR in SaveReasons - " & e.Message, LogType.App_Errors)
        End Try
    End Function


    ''' <summary>
    ''' Rewrites PlayersGridColumns in memory with one Key element per column of band 0, in the
    ''' order of the Columns collection. Each element records the caption, column index, visible
    ''' position as DisplayIndex, visibility and width.
    ''' </summary>
    Public Sub SavePlayerGridColumns()

		' Ignore when forms.frmPlayers is NOTHING.
		If cls_Globals.Forms.frmPlayers Is Nothing Then Return

		Try
			Dim GridColumnsNode As XmlNode = _ConfigFile.SelectSingleNode("BF2CCconfig/settings/PlayersGridColumns")
			GridColumnsNode.RemoveAll()

			Dim col As UltraGridColumn
			Dim node As XmlNode
			Dim att As XmlAttribute

			For Each col In cls_Globals.Forms.frmPlayers.grdPlayers.DisplayLayout.Bands(0).Columns
				node = _ConfigFile.CreateElement("Key")
				node.InnerText = col.Key		' Key is also the DS Column name
				att = _ConfigFile.CreateAttribute("Caption")
				att.InnerText = col.Header.Caption
				node.Attributes.Append(att)
				att = _ConfigFile.CreateAttribute("ColumnIndex")
				att.InnerText = col.Index.ToString
				node.Attributes.Append(att)
				att = _ConfigFile.CreateAttribute("DisplayIndex")
				att.InnerText = col.Header.VisiblePosition.ToString
				node.Attributes.Append(att)
				att = _ConfigFile.CreateAttribute("Visible")
				' Boolean.ToString writes "True" or "False", which is the exact text that
				' CreatePlayerGridColumnsMenuItems compares against.
				att.InnerText = (Not col.Hidden).ToString
				node.Attributes.Append(att)
				att = _ConfigFile.CreateAttribute("Width")
				att.InnerText = col.Width.ToString
				node.Attributes.Append(att)

				GridColumnsNode.AppendChild(node)

			Next col

		Catch ex As Exception
			cls_Globals.Log("ERROR in 2142CC.cls_Config.SavePlayerGridColumns - " & ex.Message, LogType.App_Errors)
		End Try
	End Sub

	''' <summary>
	''' Rebuilds the PlayersGridColumns popup menu from the saved Key elements, with one checkmark
	''' item per column. The checkmark comes from the Visible attribute. The menu position follows
	''' document order, not DisplayIndex.
	''' </summary>
	Public Sub CreatePlayerGridColumnsMenuItems()

        Dim GridColumns As XmlNodeList = _ConfigFile.SelectNodes("BF2CCconfig/settings/PlayersGridColumns/Key")

        Dim node As XmlNode
        Dim atr1 As XmlAttribute
        Dim atr2 As XmlAttribute
        Dim atr3 As XmlAttribute

		Dim ColumnOrder As Integer = 0

	' Ignore when forms.frmPlayers is NOTHING.
	If cls_Globals.Forms.frmPlayers Is Nothing Then Return

		Try
			' If the players form exists but the saved nodes are missing, the method returns
			' before the menu is cleared.
			If GridColumns Is Nothing Then Return
			Dim ptMnu As PopupMenuTool = CType(cls_Globals.Forms.frmPlayers.ToolBar.Tools("PlayersGridColumns"), PopupMenuTool)
            ptMnu.Tools.Clear()

            For Each node In GridColumns
                atr1 = Nothing : atr2 = Nothing : atr3 = Nothing
                If node.Attributes IsNot Nothing Then
                    atr1 = node.Attributes("Caption")
                    atr2 = node.Attributes("Order")
                    atr3 = node.Attributes("Visible")
                    ' A Key element without a Caption or Visible attribute throws here. The Catch
                    ' below then ends the loop, so the remaining items are not created.
                    CreatePlayerColumnCheckedMenuItem(node.InnerText, atr1.InnerText, (atr3.InnerText = "True"), ColumnOrder)
                    ColumnOrder += 1
                End If
            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.CreatePlayerGridColumnsMenuItems - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' The tool key is the column key, which ties each menu item to its grid column. The tool is
    ''' added to the toolbar's collection and inserted into the menu at toolindex only when that key
    ''' is not already in the collection; otherwise neither step runs.
    ''' </summary>
    Private Sub CreatePlayerColumnCheckedMenuItem(ByVal key As String, ByVal Caption As String, ByVal Checked As Boolean, ByVal toolindex As Integer)
        Try
            Dim tool As StateButtonTool
            Dim ptMnu As PopupMenuTool = CType(cls_Globals.Forms.frmPlayers.ToolBar.Tools("PlayersGridColumns"), PopupMenuTool)
            tool = New StateButtonTool(key)
            tool.MenuDisplayStyle = StateButtonMenuDisplayStyle.DisplayCheckmark
            tool.Checked = Checked
            tool.SharedProps.Caption = Caption
            If Not cls_Globals.Forms.frmPlayers.ToolBar.Tools.Exists(tool.Key) Then
                cls_Globals.Forms.frmPlayers.ToolBar.Tools.Add(tool)
                ptMnu.Tools.InsertTool(toolindex, key)
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.CreatePlayerColumnCheckedMenuItem - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' An exact, case-sensitive match on "BF2142" selects AvailableMaps; any other value reads
    ''' SFAvailableMaps.
    ''' </summary>
    Public Function GetAvailableMaps(ByVal modification As String) As String
        Dim Maps As XmlNodeList

        If modification = "BF2142" Then
            Maps = _ConfigFile.SelectNodes("BF2CCconfig/settings/AvailableMaps/Name")
        Else
            Maps = _ConfigFile.SelectNodes("BF2CCconfig/settings/SFAvailableMaps/Name")
        End If


        Dim data As String = ""

        Try
            If Maps Is Nothing Then
                data = ""
            Else
                For Each Map As Xml.XmlNode In Maps
                    ' Every name ends in a tab, so "a" and "b" give "a" & vbTab & "b" & vbTab, and
                    ' splitting on vbTab leaves an empty last entry.
                    data &= Map.InnerText & vbTab
                Next
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_Config.GetAvailableMaps - " & ex.Message, LogType.App_Errors)
        End Try

        Return data

    End Function

End Class : End Namespace
