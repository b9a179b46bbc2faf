' Shows one tip from Tips.xml in the startup folder and records whether it should appear again.
' Tip2Load must be set before the form loads, because Load uses it to read the element Tips/<name>
' into the label. Closing writes the inverse of the checkbox into the sibling element
' Tips/Show<name> and then saves the whole document back to the same path. For the EULA tip, the
' OK button also asks the user to agree.
Imports System.IO
Public Class frmTip
    Dim _TipFile As New Xml.XmlDocument
    Dim _Tip2Load As String
    Dim _Path As String
    ''' <summary>
    ''' Element name under Tips; for example "EULA" reads Tips/EULA and writes Tips/ShowEULA.
    ''' </summary>
    Public Property Tip2Load() As String
        Get
            Return _Tip2Load
        End Get
        Set(ByVal Value As String)
            Me._Tip2Load = Value
        End Set
    End Property
    Private Sub frmTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cls_Globals.Forms.frmTip = Me

        Try
            _Path = Application.StartupPath & "\Tips.xml"
            ' A missing file leaves the document empty, so the lookup below finds no node and its
            ' InnerText access throws; that exception is caught and logged.
            If File.Exists(_Path) Then
                _TipFile.Load(_Path)
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmTip.frmTip_Load - Unable to Load Tips.xml - " & ex.Message, LogType.App_Errors)
        End Try

        Try
            lblTip.Text = _TipFile.SelectSingleNode("Tips/" & _Tip2Load).InnerText

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmTip.frmTip_Load - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Sub frmTip_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Checked becomes "False" and unchecked becomes "True". If the Show node is missing,
            ' the assignment throws, but Finally still saves.
            _TipFile.SelectSingleNode("Tips/Show" & _Tip2Load).InnerText = CStr(Not chkDontShowTip.Checked)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmTip.frmTip_Closing - " & ex.Message, LogType.App_Errors)
        Finally
            Try
                _TipFile.Save(_Path)
            Catch exx As Exception
                cls_Globals.Log("ERROR in 2142CC.frmTip.frmTip_Closing - Unable to Save Tips.xml - " & exx.Message, LogType.App_Errors)
            End Try
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If _Tip2Load = "EULA" Then
            Dim userResponse As DialogResult = MessageBox.Show("Do you agree to the terms set forth in this EULA?", cls_Globals.AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            ' Cancel keeps the form open for another choice, and No ends the application.
            If userResponse = DialogResult.Cancel Then
                Exit Sub
            End If
            If userResponse <> DialogResult.Yes Then
                MessageBox.Show("You must Agree to EA's EULA to use this program." & vbCrLf & vbCrLf & "2142cc will now Terminate!", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Application.Exit()
            End If
        End If
        Me.Close()
    End Sub
End Class
