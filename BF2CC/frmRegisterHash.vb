' Attaches a player's hash to a server user account that an administrator picks from a list. The
' caller sets AdminName and Hash before the form loads, because Load shows both in a label. OK
' reads the full user dataset, adds or updates that user's "Hash" property, prefixes the user's
' notes with the player name, and saves the whole dataset back. If the users window is open, it is
' then reloaded so it shows the new data.
Imports LorlaLio.BF2.Server

Public Class frmRegisterHash
    ''' <summary>
    ''' Holds the player's name, not the account's username; it is shown as "Player" and written
    ''' into the chosen account's notes.
    ''' </summary>
    Private _AdminName As String
    Public Property AdminName() As String
        Get
            Return _AdminName
        End Get
        Set(ByVal Value As String)
            _AdminName = Value
        End Set
    End Property

    Private _Hash As String
    Public Property Hash() As String
        Get
            Return _Hash
        End Get
        Set(ByVal Value As String)
            _Hash = Value
        End Set
    End Property

    Private Sub frmRegisterHash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only users with the Administrator role may use this form; anyone else gets a message and
        ' the form is closed.
        If HasRole(Roles.Administrator) = False Then
            Dim strError As String = "You don't have Permission to Access this Feature!"
            System.Windows.Forms.MessageBox.Show(strError, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If

        FillAdminList()

        ' Shows the player name on one line and the hash on the next.
        lblPlayer.Text = _AdminName & vbNewLine & _Hash
    End Sub

    Private Sub FillAdminList()
        Try
            ' Clearing first keeps the list from holding duplicates if it is filled more than
            ' once.
            lstAdmins.Items.Clear()
            Dim dsdUsers As LorlaLio.BF2.Server.Data.dsdUsers = Comm.User.GetUsers(Comm.Token)
            Dim U As LorlaLio.BF2.Server.Data.dsdUsers.UsersRow
            For Each U In dsdUsers.Users.Rows
                lstAdmins.Items.Add(U.Username)
            Next
        Catch ex As Exception
            Log("ERROR in 2142CC.frmRegisterHash.FillAdminList - " & ex.Message, LogType.App_Errors)
        Finally

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A SelectedIndex of -1 means no account is chosen, so nothing is sent to the server.
        If lstAdmins.SelectedIndex = -1 Then
            System.Windows.Forms.MessageBox.Show("Select an Admin!", AppName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If

        Try
            'get selected admin
            Dim strAdmin As String = lstAdmins.SelectedItem.ToString
            'read users from server
            Dim dsdUsers As LorlaLio.BF2.Server.Data.dsdUsers = Comm.User.GetUsers(Comm.Token)
            Dim dtbUserProperties As LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesDataTable = dsdUsers.UserProperties
            ' Doubling single quotes keeps a username such as ab'c (which becomes ab''c) a valid
            ' literal inside the filter expression.
            Dim dtrUserProperties() As LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesRow = dtbUserProperties.Select("Username = '" & strAdmin.Replace("'", "''") & "' AND PropName = 'Hash'")
            'if user hash doesnt exists
            If dtrUserProperties.Length = 0 Then
                Dim dtrUserProperty As LorlaLio.BF2.Server.Data.dsdUsers.UserPropertiesRow = dsdUsers.UserProperties.NewUserPropertiesRow()
                dtrUserProperty.Username = strAdmin
                dtrUserProperty.PropName = "Hash"
                dtrUserProperty.PropValue = _Hash
                dtbUserProperties.Rows.Add(dtrUserProperty)
                'update value
            Else
                dtrUserProperties(0).PropValue = Hash
            End If

            ' AcceptChanges marks the property rows as unchanged in the local dataset.
            dtbUserProperties.AcceptChanges()

            Dim dtrUsers() As LorlaLio.BF2.Server.Data.dsdUsers.UsersRow = dsdUsers.Users.Select("Username = '" & strAdmin.Replace("'", "''") & "'")
            If dtrUsers.Length > 0 Then
                ' In a typed dataset, reading a null Notes column throws, so it is set to empty
                ' first. For example, notes "main" become "(Player) main".
                If dtrUsers(0).IsNotesNull Then dtrUsers(0).Notes = ""
                dtrUsers(0).Notes = "(" & _AdminName & ") " & dtrUsers(0).Notes
            End If

            'accept dataset changes
            dsdUsers.AcceptChanges()
            'save changes in server
            Comm.User.SaveUsers(Comm.Token, dsdUsers)
            Dim strText As String = "Player: " & _AdminName & vbNewLine & _
                "Hash: " & _Hash & vbNewLine & vbNewLine & _
                "Successfully Registered to admin: " & strAdmin
            ' The form closes first; the users list is then refreshed, and only after that is the
            ' confirmation shown.
            Me.Close()
            If Not cls_Globals.Forms.frmUsers Is Nothing Then
                frmUsers.LoadUsersForm(True)
            End If
            System.Windows.Forms.MessageBox.Show(strText, AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' A failure is only logged, and the form stays open without any message to the user.
            Log("ERROR in 2142CC.frmRegisterHash.btnOK_Click - " & ex.Message, LogType.App_Errors)
        Finally

        End Try
    End Sub

End Class
