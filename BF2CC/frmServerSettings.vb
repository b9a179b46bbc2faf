''' <summary>
''' A window that shows the game server's settings and sends edits back. On load it fills the
''' dsGameInfo dataset from the server and binds the embedded settings control to it. Apply ends any
''' pending edit, sends the whole dataset, accepts its changes and disables the buttons. Cancel
''' reverts through the control. Closing clears the shared form reference held in cls_Globals.Forms.
''' </summary>
Public Class frmServerSettings

    Private _Glo As cls_Globals

    Public Property Glo() As cls_Globals
        Get
            Return _Glo
        End Get
        Set(ByVal value As cls_Globals)
            _Glo = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmServerSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The control gets the globals before any binding, since the later binding and tick calls
        ' run on that control.
        Me.ctlServerSettings.Glo = cls_Globals._Config.Glo

        ' The tabs stay disabled while data loads. The Finally block turns them back on even when
        ' the fetch fails, so the form stays usable with whatever the dataset already holds.
        Me.ctlServerSettings.UltraTabControl1.Enabled = False
        ' Any style other than the listed values leaves the tab view style as it is.
        Select Case cls_Globals.cfg.Style
            Case "XP", "2000"
                Me.ctlServerSettings.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Standard
            Case "2003"
                Me.ctlServerSettings.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2003
            Case "2005"
                Me.ctlServerSettings.UltraTabControl1.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        End Select

        Try
            'Use Merge Instead of Clear/Merge because Clear/Merge causes the DataGridView Controls to "loose" their databinding to the ColectionEdit
            Me.dsGameInfo.Merge(Comm.Game.GetGameInfo(Comm.Token))
            ' Binding comes after the merge so the control binds to the rows just loaded.
            Me.ctlServerSettings.BindControlsToServerSettings()
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmServerSettings.frmServerSettings_Load - " + ex.Message, LogType.App_Errors)
        Finally
            ' Errors from re-enabling the tabs are swallowed so that SetTicks below still runs.
            Try
                Me.ctlServerSettings.UltraTabControl1.Enabled = True
            Catch ex As Exception

            End Try
        End Try
        Me.ctlServerSettings.SetTicks()
    End Sub

    Private Sub btnApplyChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyChanges.Click
        Try
            'Wait for UI Thread -not Same thread as Me.Comm
            If Not cls_Globals._tElapsedTime Is Nothing Then
                ' A failed abort is only logged, and applying the settings still goes ahead.
                cls_Globals._tElapsedTime.Abort()
                cls_Globals._tElapsedTime = Nothing
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmServerSettings.btnApplyChanges_Click - Error Aborting Elapsed Timer Thread - " + ex.Message, LogType.App_Errors)
        End Try

        Try
            Dim StatusMsg As String
            Me.Cursor = Cursors.WaitCursor

            'End Binding Before Change - To keep databound controls in sync
            Me.BindingContext.Item(Me.dsGameInfo).EndCurrentEdit()

            'Apply Changes
            Comm.Game.SetGameInfo(Comm.Token, Me.dsGameInfo) 'Pass the whole DataSet Not Just .GameInfo Datatable

            'Reset Dataset Changed State
            Me.dsGameInfo.AcceptChanges()
            ' Once the changes are accepted the dataset matches what was sent, so the apply and
            ' cancel buttons are disabled.
            cls_Globals.Forms.frmServerSettings.ctlServerSettings.SetButtonState(False)

            StatusMsg = "Successfully Updated Server Settings!"
            cls_Globals.SetStatusText(StatusMsg, True, 3000)
            cls_Globals.Log(StatusMsg, LogType.Admin_Messages)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmServerSettings.btnApplyChanges_Click (Unable to Apply New Server Settings!) - " + ex.Message, LogType.App_Errors)
            ' On failure AcceptChanges is skipped, so the edits remain in the dataset and can be
            ' applied again.
            MessageBox.Show("Unable to Apply New Server Settings! - " + ex.Message, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and on failure, so the cursor is restored either way.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancelChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelChanges.Click
        ' The control reverts the edits, and then the buttons are disabled because nothing is
        ' pending.
        Me.ctlServerSettings.CancelChanges()
        Me.ctlServerSettings.SetButtonState(False)
    End Sub

    Private Sub frmServerSettings_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The main window's shared Refresh button is re-labelled whenever this form becomes
        ' active.
        Dim Tools_Action_Refresh As Infragistics.Win.UltraWinToolbars.ButtonTool = cls_Globals.Forms.Form1.Toolbar_Actions.Tools("Refresh")
        Tools_Action_Refresh.SharedProps.ToolTipText = "Refresh Server Settings"
    End Sub

    Private Sub frmServerSettings_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' The shared reference is cleared so it no longer points at the closed form.
        cls_Globals.Forms.frmServerSettings = Nothing
    End Sub
End Class
