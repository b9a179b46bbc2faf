' Collects a new join password typed twice and, once both entries match and are not empty, passes
' it with Username to _Config.ChangePassword and stores it in cls_Globals.cfg.JoinPassword. Cancel
' blanks JoinPassword instead.
Imports LorlaLio.Security

Public Class frmJoin

    Private _Username As String

    ''' <summary>
    ''' Set by the caller before OK is pressed; it names the account whose password changes.
    ''' </summary>
    Public Property Username() As String
        Get
            Return _Username
        End Get
        Set(ByVal Value As String)
            _Username = Value
        End Set
    End Property

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        cls_Globals.cfg.JoinPassword = ""
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim msg As String

        ' Mismatch is tested first, so two empty boxes pass here and are caught by the emptiness
        ' check below.
        If txtPW1.Text <> txtPW2.Text Then
            txtPW1.Text = ""
            txtPW2.Text = ""
            msg = "The passwords you typed do not match." + vbCrLf + "Please retype the new password in both boxes."
            MessageBox.Show(msg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtPW1.Focus()
            Exit Sub
        End If

        If txtPW1.Text = "" Then
            msg = "Please type a new password in both boxes."
            MessageBox.Show(msg, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtPW1.Focus()
            Exit Sub
        End If

        _Config.ChangePassword(Me._Username, Me.txtPW1.Text)
        cls_Globals.cfg.JoinPassword = Me.txtPW1.Text
        Me.Close()
    End Sub

End Class
