' Declares the main window's Windows Forms class: its toolbar managers and dock areas, tabbed MDI
' and docking managers, custom status, map change and dashboard controls, and a tray icon with its
' context menu. The constructor builds these controls before it sets up labels, and Dispose
' releases the component container before the base form. Shared state is limited to a few flags,
' the last selected screen button and a globals object set from outside through Glo. Because the
' controls are declared WithEvents, handlers elsewhere in this partial class can attach to them
' with Handles clauses.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinStatusBar
Imports System.ComponentModel
Imports BF2CC.ctlServerStatus

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public OptionSetStyle As Infragistics.Win.UltraWinEditors.UltraOptionSet
    Private _Glo As cls_Globals
    Private _Shown As Boolean
    Private _isActivated As Boolean
    ''' <summary>
    ''' Public flags that other code can set directly; nothing in this part of the class reads or
    ''' writes them.
    ''' </summary>
    Public _boolDontFirePauseButtonClick As Boolean
    Public _boolDontFireAutoBalanceButtonClick As Boolean
    ''' <summary>
    ''' Remembers a screen toolbar button; it starts as Nothing until code assigns it.
    ''' </summary>
    Private _PreviousScreenButton As ButtonTool
    ''' <summary>
    ''' Declared WithEvents so that tray icon events such as clicks can be handled with Handles
    ''' clauses.
    ''' </summary>
    Public WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    ''' <summary>
    ''' Holds 36 characters, the digits followed by the uppercase letters, so index 0 is '0', index
    ''' 10 is 'A' and index 35 is 'Z'.
    ''' </summary>
    Private _Alphabet As Char() = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ".ToCharArray

    ''' <summary>
    ''' Plain pass-through to _Glo with no checks, so Nothing can be stored and is returned
    ''' unchanged.
    ''' </summary>
    Public Property Glo() As cls_Globals
        Get
            Return _Glo
        End Get
        Set(ByVal Value As cls_Globals)
            _Glo = Value
        End Set
    End Property

    ''' <summary>
    ''' Calls InitializeLabels(False) only after InitializeComponent, so it runs once the designer
    ''' controls exist.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        
        ' Initialize the Labels
        InitializeLabels(False)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is touched only on an explicit dispose and not during
        ' finalization. It is Nothing when the designer added no container components.
        If disposing Then
            If Not (components Is Nothing) Then
                ' Any exception from disposing the container is discarded, so disposal still goes
                ' on to the base form.
                Try
                    components.Dispose()

                Catch ex As Exception
                End Try
                
            End If
        End If

        ' The base Dispose call is wrapped in the same way, so an exception from it never leaves
        ' this method.
        Try
            MyBase.Dispose(disposing)
        Catch ex As Exception

        End Try



    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each toolbar manager docks its toolbars into a set of four dock areas (left, right, top,
    ''' bottom): this set belongs to the form, the next set to panel_Toolbar_Screens, and the one
    ''' after to Panel.
    ''' </summary>
    Friend WithEvents _Form1_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Form1_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Form1_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Form1_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ctlMapChange As BF2CC.ctlMapChange
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents toolbar_Main As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents panel_Toolbar_Screens As System.Windows.Forms.Panel
    Friend WithEvents Toolbar_Screens As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _panel_Toolbar_Screens_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _panel_Toolbar_Screens_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _panel_Toolbar_Screens_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _panel_Toolbar_Screens_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _Panel_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _Panel_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents CtlServerStatus As BF2CC.ctlServerStatus
    Friend WithEvents Toolbar_Actions As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents UltraTabbedMdiManager As Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager
    Friend WithEvents mnuTray As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem


    ''' <summary>
    ''' These are layout objects for UltraDockManager: each docking area hosts a dockable window,
    ''' and the unpinned tab areas and auto-hide control hold panes when they are unpinned.
    ''' </summary>
    Friend WithEvents WindowDockingArea1 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow2 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents WindowDockingArea2 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow3 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents UltraDockManager As Infragistics.Win.UltraWinDock.UltraDockManager
    Friend WithEvents _Form1UnpinnedTabAreaLeft As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _Form1UnpinnedTabAreaRight As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _Form1UnpinnedTabAreaTop As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _Form1UnpinnedTabAreaBottom As Infragistics.Win.UltraWinDock.UnpinnedTabArea
    Friend WithEvents _Form1AutoHideControl As Infragistics.Win.UltraWinDock.AutoHideControl
    Friend WithEvents WindowDockingArea3 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow1 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents ctlDashboard As BF2CC.ctlDashboard
    Friend WithEvents WindowDockingArea4 As Infragistics.Win.UltraWinDock.WindowDockingArea
    Friend WithEvents DockableWindow4 As Infragistics.Win.UltraWinDock.DockableWindow
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
End Class
