''' <summary>
''' Dialog that collects a new password twice for the user in AdminRow, which the caller must set
''' before showing the form because Load reads its Username cell for the title. On OK, mismatched
''' entries clear both boxes and keep the dialog open. Matching entries are saved according to Tag:
''' with no tag, into the Password cell of the users grid; with "userprofile", through the
''' configuration's ChangePassword.
''' </summary>
Public Class frmChangePassword
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private _AdminRow As Infragistics.Win.UltraWinGrid.UltraGridRow
    Public Property AdminRow() As Infragistics.Win.UltraWinGrid.UltraGridRow
        Get
            Return _AdminRow
        End Get
        Set(ByVal Value As Infragistics.Win.UltraWinGrid.UltraGridRow)
            _AdminRow = Value
        End Set
    End Property

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.txtPW1.Text <> Me.txtPW2.Text Then
            Me.txtPW1.Text = ""
            Me.txtPW2.Text = ""
            Dim Str As String = "The passwords you typed do not match." & ControlChars.NewLine & "Please retype the new password in both boxes."
            MessageBox.Show(Str, cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtPW1.Focus()
            Exit Sub
        End If

        If Me.Tag = "" Then
            ' The row is found in the users form grid by AdminRow's index, so AdminRow must index
            ' that grid's rows.
            cls_Globals.Forms.frmUsers.grdUsers.Rows(_AdminRow.Index).Cells("Password").Value = Me.txtPW1.Text
        ElseIf Me.Tag = "userprofile" Then
            cls_Globals._Config.ChangePassword(_AdminRow.Cells("Username").Value, Me.txtPW1.Text)
        End If
        Me.Close()
    End Sub

    Private Sub frmChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' If AdminRow is unset, the exception is logged and the designer title stays.
            Me.Text = "Change Password for: " & _AdminRow.Cells("Username").Value
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmChangePassword.frmChangePassword_Load - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
End Class
