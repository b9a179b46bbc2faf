' Windows Forms dialog built from Infragistics tab pages, labels, check editors and toolbar dock
' areas, plus the project's own slider and text box controls, all declared as designer fields
' here. The constructor builds the controls through InitializeComponent. Dispose releases the
' component container before handing off to the base Form. The class is partial, so other members
' of the same form can live in other files.
Partial Public Class frmDaemonServerSettings2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A class-level Dim is Private, so this flag is reachable only inside the form; it starts as
    ''' False.
    ''' </summary>
    Dim _boolBindingControls As Boolean
    ''' <summary>
    ''' Stays Nothing until some code assigns it.
    ''' </summary>
    Private _OriginalPassword As String

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events, and assigning a
    ''' new control to the field rewires those handlers.
    ''' </summary>
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblUnlockLevel As System.Windows.Forms.Label
    Friend WithEvents sldUnlockLevelMax As BF2CC.ctlSlider
    Friend WithEvents chkUnlockMin As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    ''' <summary>
    ''' Holds 0 until some code assigns it.
    ''' </summary>
    Private _OriginalMaxPlayers As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UltraToolbarsManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmServerSettings_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmServerSettings_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmServerSettings_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmServerSettings_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents Tab1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UpDownRoundsPerLevel As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtWelcomeMessage As BF2CC.ccTextBox
    Friend WithEvents sldScoreLimit As BF2CC.ctlSlider
    Friend WithEvents sldTimeLimit As BF2CC.ctlSlider
    Friend WithEvents sldNumPlayers2Start As BF2CC.ctlSlider
    Friend WithEvents sldTicketRatio As BF2CC.ctlSlider
    Friend WithEvents txtPassword As BF2CC.ccTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtServerName As BF2CC.ccTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents sldVehicleSplashFF As BF2CC.ctlSlider
    Friend WithEvents sldCoopBotDifficulty As BF2CC.ctlSlider
    Friend WithEvents sldCoopBotRatio As BF2CC.ctlSlider
    Friend WithEvents sldCoopBotCount As BF2CC.ctlSlider
    Friend WithEvents chkNoVehicles As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    Public Sub New()
        ' Runs the Form base constructor first, so the window object exists before
        ' InitializeComponent adds child controls to it.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The flag is True on an explicit Dispose call and False from the finalizer; managed
        ' components are released only in the True case.
        If disposing Then
            ' The container can be Nothing when no designer component needed it, so the check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called on both paths so the base Form still frees its own handle and child controls.
        MyBase.Dispose(disposing)
    End Sub
End Class
