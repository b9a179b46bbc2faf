' Shows the licence agreement from EULA.txt and lets the user accept it or quit. Loading fills the
' text box, and the check box must be ticked before OK will continue. Accepting sets the ShowEULA
' flag in Tips.xml to False; declining, or any error while saving, ends the application.
Option Strict On
Option Explicit On 

Public Class frmEULA

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmEULA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If EULA.txt is missing, the text box is left as the designer set it and no error is
        ' logged.
        Dim strEUALFilePath As String = Application.StartupPath & "\EULA.txt"
        Dim strEULAText As String
        If System.IO.File.Exists(strEUALFilePath) Then
            Try
                Dim sr As New System.IO.StreamReader(strEUALFilePath)
                Dim Line As String

                ' Every line read is added after a line break, so the text starts with a line
                ' break.
                Do
                    Line = sr.ReadLine()
                    strEULAText &= vbNewLine & Line
                Loop Until Line Is Nothing

                Me.UltraTextEditor.Text = strEULAText
                Me.UltraCheckEditor.Focus()
                sr.Close()
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.frmEULA.frmEULA_Load - " & ex.Message, LogType.App_Errors)
            End Try
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not (Me.UltraCheckEditor.Checked) Then
            MessageBox.Show("You Must Agree to the End User License Agreement in order to use this Program!" & Chr(13) & Chr(10) & "2142cc Will Now Terminate!", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Application.Exit()
        Else
            Try
                Dim strTipsFilePath As String = Application.StartupPath & "\Tips.xml"
                Dim xmlTipsConfig As New Xml.XmlDocument
                ' Clearing the resolver stops the document from fetching any external resources it
                ' refers to while loading.
                xmlTipsConfig.XmlResolver = Nothing
                If System.IO.File.Exists(strTipsFilePath) Then
                    xmlTipsConfig.Load(strTipsFilePath)
                    ' If the Tips/ShowEULA node is absent, SelectSingleNode returns Nothing and
                    ' the exception goes to the handler below, which ends the application.
                    xmlTipsConfig.SelectSingleNode("Tips/ShowEULA").InnerText = "False"
                    xmlTipsConfig.Save(strTipsFilePath)
                End If
            Catch ex As Exception
                MessageBox.Show("Your 2142cc Files are corrupt or a file is missing." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Please visit http://www.servercommander.example to download a current version." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "2142cc will now Terminate!", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Application.Exit()
            End Try
            ' This runs when Tips.xml is missing, so the form still closes without saving the
            ' flag.
            Me.Close()
        End If
    End Sub

    Private Sub UltraCheckEditor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UltraCheckEditor.CheckedChanged
        ' Any change, including unticking, enables OK, so the tick state is checked again on
        ' click.
        Me.btnOK.Enabled = True
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Application.Exit()
    End Sub
End Class
