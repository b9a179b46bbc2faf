Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports System.IO
Imports System.Drawing.Drawing2D

Public Class cls_GUI
	''' <summary>
	''' Order matters here: the size is applied first so the centering below uses it, and the
	''' maximized state is applied last so it does not affect that centering.
	''' </summary>
	Public Sub RestoreGUIState()
		Dim sFile As String
		Dim bounds As Rectangle
		Dim sz As Size
		Dim item As String
		Dim stb As Infragistics.Win.UltraWinToolbars.StateButtonTool


		With cls_Globals.Forms.Form1
			' Dimension the form based on the saved state...
			.Height = CType(_Config.GetCfgSetting("Form/Height"), Long)
			.Width = CType(_Config.GetCfgSetting("Form/Width"), Long)

			' Now center the form on whatever display it will be opening on...
			bounds = Screen.GetWorkingArea(cls_Globals.Forms.Form1)
			sz = cls_Globals.Forms.Form1.Size

			' Centers within the working area, which need not start at (0, 0). Example: a 1920x1040
			' area at (0, 40) and a 1000x700 form give a location of (460, 210).
			.Location = New System.Drawing.Point( _
				bounds.X + bounds.Width / 2 - sz.Width / 2, _
				 bounds.Y + bounds.Height / 2 - sz.Height / 2)

			' If the form was maximized when it was last closed, make sure that it will open the same way
			If Convert.ToBoolean(_Config.GetCfgSetting("Form/IsMaximized")) = True Then
				.WindowState = FormWindowState.Maximized
			End If

			' Set the "style" for the screen (ie., office, default, VS, etc)...
			item = _Config.GetCfgSetting("Form/Style")
			cfg.Style = item

			' Copy it into our form...
			' (Sets the StateButtonTool to be checked that corresponds to the desired style)...
			If cls_Globals.Forms.Form1 Is Nothing = False Then
				With cls_Globals.Forms.Form1
					stb = CType(.toolbar_Main.Tools(item), StateButtonTool)
					stb.Checked = True
					item = _Config.GetCfgSetting("GUI_Options/ScreenNavigationButtonStyle")
					SetScreenToolbarButtonStyle(item)
					item = _Config.GetCfgSetting("GUI_Options/ScreenNavigationButtonSize")
					SetScreenNavigationButtonSize(item)
				End With
			End If

			' Load the "Docking" information
			sFile = System.Windows.Forms.Application.StartupPath & "\XML\DockManager.xml"
			' On the first run there is no saved layout file, so the designer's docking layout is
			' kept.
			If File.Exists(sFile) = True Then
				cls_Globals.Forms.Form1.UltraDockManager.LoadFromXML(sFile)
			End If
		End With
	End Sub

	Public Sub SaveGUIState()
		Dim FilePath As String
		Dim comboTool As ComboBoxTool

		With _Config
			.SetCfgSetting("Form/Height", cls_Globals.Forms.Form1.Height.ToString)
			.SetCfgSetting("Form/Width", cls_Globals.Forms.Form1.Width.ToString)
			If cls_Globals.Forms.Form1.WindowState = FormWindowState.Maximized Then
				' Stored as a Boolean so that RestoreGUIState can read it back with
				' Convert.ToBoolean.
				.SetCfgSetting("Form/IsMaximized", True)
			Else
				.SetCfgSetting("Form/IsMaximized", False)
			End If

			' Save the "docking" status of all panels to xml
			FilePath = System.Windows.Forms.Application.StartupPath & "\XML\DockManager.xml"
			cls_Globals.Forms.Form1.UltraDockManager.SaveAsXML(FilePath)

			' Save the state of the "Tabs" (if visible)
			FilePath = System.Windows.Forms.Application.StartupPath & "\XML\TabLayout.xml"
			cls_Globals.Forms.Form1.UltraTabbedMdiManager.SaveAsXml(FilePath)

			' Save the last chosen join profile...
			comboTool = CType(cls_Globals.Forms.Form1.Toolbar_Actions.Tools("Profile"), ComboBoxTool)
			' With no profile selected, any JoinProfile saved earlier is left as it was.
			If comboTool.Value Is Nothing = False Then
				.SetCfgSetting("JoinProfile", comboTool.Value.ToString)
			End If
		End With

		' Every setting above is only staged in _Config until this call writes the file.
		cls_Globals._Config.SaveCfgFile()
	End Sub

	Public Sub SetFormStyle(ByVal style As Infragistics.Win.UltraWinToolbars.ToolbarStyle)
		Dim sc As System.Drawing.Color
		Dim ec As System.Drawing.Color
		Dim g As LinearGradientMode

		' Set the buttonstyle for the toolbars...
		Forms.Form1.toolbar_Main.Style = style
		Forms.Form1.Toolbar_Screens.Style = style
		Forms.Form1.Toolbar_Actions.Style = style

		' These colours are used only for the "Status Bar" which appears as a panel that is part of
		' the Undockable toolbar. Since the toolbar does not have a "2003" style, we need to set "the panel"
		' separately

		Select Case style
			Case ToolbarStyle.Default, ToolbarStyle.Office2000
				Forms.Form1.UltraTabbedMdiManager.ViewStyle = Infragistics.Win.UltraWinTabbedMdi.ViewStyle.Default

				ec = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
				sc = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)
				g = LinearGradientMode.None
				Forms.Form1.UltraDockManager.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.Default

				' The settings form may not be open, so its tab style is only set when it exists.
				If cls_Globals.Forms.frmServerSettings Is Nothing = False Then
					cls_Globals.Forms.frmServerSettings.ctlServerSettings.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Default

				End If


			Case ToolbarStyle.Office2003
				Forms.Form1.UltraTabbedMdiManager.ViewStyle = Infragistics.Win.UltraWinTabbedMdi.ViewStyle.Office2003

				ec = Infragistics.Win.Office2003Colors.MenuExpandButtonGradientLight
				sc = Infragistics.Win.Office2003Colors.MenuExpandButtonGradientDark
				g = LinearGradientMode.Vertical
				Forms.Form1.UltraDockManager.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.Office2003


				If cls_Globals.Forms.frmServerSettings Is Nothing = False Then
					cls_Globals.Forms.frmServerSettings.ctlServerSettings.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003

				End If


			Case ToolbarStyle.VisualStudio2005
				Forms.Form1.UltraTabbedMdiManager.ViewStyle = Infragistics.Win.UltraWinTabbedMdi.ViewStyle.VisualStudio2005
				ec = Infragistics.Win.VisualStudio2005ColorTable.Colors.DockAreaGradientLight
				sc = Infragistics.Win.VisualStudio2005ColorTable.Colors.DockAreaGradientDark
				g = LinearGradientMode.BackwardDiagonal
				Forms.Form1.UltraDockManager.WindowStyle = Infragistics.Win.UltraWinDock.WindowStyle.VisualStudio2005

				If cls_Globals.Forms.frmServerSettings Is Nothing = False Then
					cls_Globals.Forms.frmServerSettings.ctlServerSettings.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005

				End If
		End Select

		Forms.Form1.CtlServerStatus.Panel.BackColor = ec
		Forms.Form1.CtlServerStatus.Panel.BackColor2 = sc
		Forms.Form1.CtlServerStatus.Panel.GradientMode = g
		Forms.Form1.CtlServerStatus.Panel.Refresh()
	End Sub

	' Build/update the Kick/Ban context menu...

	Public Sub SetupMenus(Optional ByVal data As String = Nothing)
		Dim tloc As PopupMenuTool			' Location on the main toolbar 
		Dim i As Integer
		Dim items() As String
		Dim ItemCount As Integer
		Dim ban As PopupMenuTool
		Dim menuArray() As ButtonTool
		Dim t As TextBoxTool
		Dim kick As PopupMenuTool
		Dim parts() As String
		Dim key() As String
		Dim value() As String
		Dim reasons As String

		' The "Reasons" string gets passed from some functions - but it's easier to just
		' initialize it here then it is to pass it as an parameter in ALL calls to this function...

		If data = Nothing Then
			reasons = _Config.GetReasons
		Else
			reasons = data
		End If

		Try
			' Existing ban items...
			If Forms.frmPlayers Is Nothing = False Then
				tloc = CType(Forms.frmPlayers.ToolBar.Tools("Warn"), PopupMenuTool)
				tloc.Tools.Clear()
				kick = CType(Forms.frmPlayers.ToolBar.Tools("Kick"), PopupMenuTool)
				kick.Tools.Clear()
				ban = CType(Forms.frmPlayers.ToolBar.Tools("Ban"), PopupMenuTool)
				ban.Tools.Clear()

				ItemCount = 0
				' Each tab-separated entry is a key and a value joined by Chr(255). Example:
				' "Spam" & Chr(255) & "No spamming" & vbTab & "TK" & Chr(255) & "Teamkilling"
				' gives the menu captions "Spam" and "TK".
				items = Split(reasons, vbTab)
				ReDim key(items.GetUpperBound(0))
				ReDim value(items.GetUpperBound(0))
				ReDim menuArray(items.GetUpperBound(0))

				' Cleared first so that the hashtable holds exactly the reasons in the rebuilt
				' menus.
				cls_Globals._KickReasonsHashTable.Clear()

				For i = 0 To items.GetUpperBound(0)
					' Entries of one character or less are skipped, which covers the empty piece
					' left by a trailing tab.
					If items(i).Length > 1 Then
						parts = items(i).Split(Chr(255))
						key(i) = parts(0)
						' An entry without Chr(255), or a key seen twice (Hashtable.Add), throws.
						' The empty Catch below then leaves the menus only partly rebuilt.
						value(i) = parts(1)

						' Add the item to the hashtable
						cls_Globals._KickReasonsHashTable.Add(key(i), value(i))


						ItemCount = ItemCount + 1


						menuArray(i) = New ButtonTool(key(i))
						With menuArray(i)
							.SharedProps.Caption = key(i)
						End With

						' Add a button set to the collection... (need to check to see if it exists already...
						If Forms.frmPlayers.ToolBar.Tools.Exists(menuArray(i).Key) = False Then
							Forms.frmPlayers.ToolBar.Tools.Add(menuArray(i))
						End If

						tloc.Tools.InsertTool(ItemCount - 1, menuArray(i).SharedProps.Caption)
						' All three menus share the same tool by key, so only this instance Tag
						' tells warn, kick and ban apart.
						tloc.Tools(ItemCount - 1).InstanceProps.Tag = "warn"
						' Kick
						kick.Tools.InsertTool(ItemCount - 1, menuArray(i).SharedProps.Caption)
						kick.Tools(ItemCount - 1).InstanceProps.Tag = "kick"
						' Ban
						ban.Tools.InsertTool(ItemCount - 1, menuArray(i).SharedProps.Caption)
						ban.Tools(ItemCount - 1).InstanceProps.Tag = "ban"
					End If
				Next

				t = New TextBoxTool("Custom")
				t.SharedProps.Caption = "Custom"
				t.Key = "Custom"

				If Forms.frmPlayers Is Nothing = False Then
					If Forms.frmPlayers.ToolBar.Tools.Exists("Custom") = False Then
						Forms.frmPlayers.ToolBar.Tools.Add(t)
					End If

					' Custom is always inserted at the end of each menu, after every reason.
					tloc.Tools.InsertTool(tloc.Tools.Count, "Custom")
					tloc.Tools("Custom").InstanceProps.Tag = "warn"
					kick.Tools.InsertTool(kick.Tools.Count, "Custom")
					kick.Tools("Custom").InstanceProps.Tag = "kick"
					ban.Tools.InsertTool(ban.Tools.Count, "Custom")
					ban.Tools("Custom").InstanceProps.Tag = "ban"
				End If


			End If

		Catch ex As Exception

		End Try

	End Sub

	Public Sub AdjustGUIForConnectionType()

		' Different things are enabled/view based on the connection type...

		Select Case cls_Globals.cfg.ConnectionType
			Case ConnectionType.Rcon_Only, ConnectionType.Rcon_Trusted
				' The status bar "CtlServerStatus" control has different labels to represent the different panes. 
				' So for now, we need to adjust based on which kind of connection we are using...
				Forms.Form1.CtlServerStatus.label20.Text = "Mod && Mode"
				With Forms.Form1.CtlServerStatus
					' Right-aligns label20 with label. Example: a label at Left 10 with Width 100
					' and a label20 Width of 60 gives Left 50.
					.label20.Left = .label.Left + (.label.Width - .label20.Width)
				End With

				' Hide this panel...
				Forms.Form1.StatusBar.Panels("Profile").Visible = False

				Forms.Form1.toolbar_Main.Tools("ServerSettings.con").SharedProps.Visible = True
				Forms.Form1.toolbar_Main.Tools("MapList.con").SharedProps.Visible = True

				Forms.Form1.toolbar_Main.Tools("ServerSettings.con").SharedProps.Enabled = True
				Forms.Form1.toolbar_Main.Tools("MapList.con").SharedProps.Enabled = True

				Forms.Form1.toolbar_Main.Tools("Save Changes to Profile").SharedProps.Visible = False
				Forms.Form1.toolbar_Main.Tools("Cancel Changes to Profile").SharedProps.Visible = False
				Forms.Form1.toolbar_Main.Tools("Apply Profile to Server").SharedProps.Visible = False
				Forms.Form1.toolbar_Main.Tools("RequestProfiles").SharedProps.Visible = False
				Forms.Form1.toolbar_Main.Tools("Retrieve Logs").SharedProps.Visible = False


				Forms.Form1.toolbar_Main.Tools("RestoreProfile").SharedProps.Visible = False


				Forms.Form1.toolbar_Main.Tools("Import").SharedProps.Visible = False
				Forms.Form1.toolbar_Main.Tools("Export").SharedProps.Visible = False


				Forms.Form1.StatusBar.Panels("Viewing").Visible = False

				Forms.Form1.StatusBar.Panels("Profile").Visible = False
				Forms.Form1.StatusBar.Panels("Admins").Visible = False


			Case ConnectionType.Daemon
				Forms.Form1.StatusBar.Panels("Profile").Visible = True
				Forms.Form1.StatusBar.Panels("Admins").Visible = True

				Forms.Form1.toolbar_Main.Tools("ServerSettings.con").SharedProps.Visible = False
				Forms.Form1.toolbar_Main.Tools("MapList.con").SharedProps.Visible = False

				Forms.Form1.toolbar_Main.Tools("Save Changes to Profile").SharedProps.Visible = True
				Forms.Form1.toolbar_Main.Tools("Cancel Changes to Profile").SharedProps.Visible = True
				Forms.Form1.toolbar_Main.Tools("Apply Profile to Server").SharedProps.Visible = True
				Forms.Form1.toolbar_Main.Tools("RequestProfiles").SharedProps.Visible = True
				Forms.Form1.toolbar_Main.Tools("Retrieve Logs").SharedProps.Visible = True

				Forms.Form1.toolbar_Main.Tools("RestoreProfile").SharedProps.Visible = True

				Forms.Form1.toolbar_Main.Tools("Import").SharedProps.Visible = True
				Forms.Form1.toolbar_Main.Tools("Export").SharedProps.Visible = True

				' If we are connected to a server, check our roles first and then proceed...
				Forms.Form1.toolbar_Main.Tools("Export User Accounts").SharedProps.Visible = True
				' The import and export tools stay visible, but only the matching role enables
				' them.
				If HasRole(Roles.Administrator) = True Then
					Forms.Form1.toolbar_Main.Tools("Export User Accounts").SharedProps.Enabled = True
					Forms.Form1.toolbar_Main.Tools("Import User Accounts").SharedProps.Enabled = True
				Else
					Forms.Form1.toolbar_Main.Tools("Export User Accounts").SharedProps.Enabled = False
					Forms.Form1.toolbar_Main.Tools("Import User Accounts").SharedProps.Enabled = False
				End If

				Forms.Form1.toolbar_Main.Tools("Export Ban List").SharedProps.Visible = True
				If HasRole(Roles.ManageBanList) = True Then
					Forms.Form1.toolbar_Main.Tools("Export Ban List").SharedProps.Enabled = True
					Forms.Form1.toolbar_Main.Tools("Import Ban List").SharedProps.Enabled = True
				Else
					Forms.Form1.toolbar_Main.Tools("Export Ban List").SharedProps.Enabled = False
					Forms.Form1.toolbar_Main.Tools("Import Ban List").SharedProps.Enabled = False
				End If


				Forms.Form1.StatusBar.Panels("Profile").Visible = True


		End Select

	End Sub
End Class
