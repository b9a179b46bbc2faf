' Splash form that shows the product version, applies command-line switches and, on first display,
' copies embedded Tips.xml and EULA.txt into the startup folder when missing. Load sets cfg values
' and the version label. The first Activated or Shown event calls ShowEULA, which creates missing
' files through CreateEmbeddedFile before reading Tips.xml to decide whether to show the EULA
' dialog.
Imports System.IO
Imports System.Reflection
Public Class frmSplash

    ''' <summary>
    ''' Set on the first Activated or Shown event so ShowEULA runs at most once per form instance.
    ''' </summary>
    Private _FormHasBeenActivated As Boolean

    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Show the version on the label and apply the command line switches.

        Try

            ' Start off as if we are being run normally
            cfg.SkipDotNetCheck = False

            Dim sVer As String = Application.ProductVersion()
            Dim asVer() As String = sVer.Split(New [Char]() {"."c})

            Me.UltraLabel.Text = "Beta " & asVer(0) & "." & asVer(1) & "." & asVer(2)

            ' Split with no arguments splits on whitespace, so "-NoSplash +notray" yields both
            ' switches, and ToLower makes the match case-insensitive.
            Dim sCMDs() As String = Command().Split()
            Dim s As String
            For Each s In sCMDs
                Select Case s.ToLower
                    Case "-nosplash", "+nosplash"
                        ' The splash is moved off-screen and shrunk to zero size rather than
                        ' closed.
                        Me.Left = -10000
                        Me.Top = -10000
                        Me.Height = 0
                        Me.Width = 0
                        Me.Refresh()
                    Case "-notray", "+notray"
                        cfg.MinimizeToTray = False
                End Select
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the text resource named by the entry assembly name, a dot and fname into the startup
    ''' folder, replacing any existing file; when no such resource exists, nothing is written or
    ''' deleted.
    ''' </summary>
    Private Function CreateEmbeddedFile(ByVal fname As String)

        Try

            Dim asm As Assembly = Assembly.GetEntryAssembly()
            Dim asmName As String = asm.GetName().Name.ToString()
            Dim s As Stream = asm.GetManifestResourceStream(asmName & "." & fname)

            If Not s Is Nothing Then

                ' True only when the file exists, so only an existing file is deleted.
                If Not (File.Exists(Application.StartupPath & "\" & fname) = False) Then
                    File.Delete(Application.StartupPath & "\" & fname)
                End If

                Dim res As StreamReader = New StreamReader(s)

                Dim str As String = res.ReadToEnd
                res.Close()

                SaveTextToFile(str, Application.StartupPath & "\" & fname, "")

            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.cls_Config.CreateDefaultConfigFile - " & ex.Message, LogType.App_Errors)
        End Try

    End Function

    Private Sub ShowEULA()

        Try

            Dim TipsFile As String = Application.StartupPath & "\Tips.xml"

            If Not (System.IO.File.Exists(TipsFile) = True) Then
                CreateEmbeddedFile("Tips.xml")
            End If

        Catch ex As Exception
        End Try

        ' Each file has its own Try, so a failure creating Tips.xml still lets EULA.txt be
        ' created.
        Try

            Dim EULAFile As String = Application.StartupPath & "\EULA.txt"

            If Not (System.IO.File.Exists(EULAFile) = True) Then
                CreateEmbeddedFile("EULA.txt")
            End If

        Catch ex As Exception
        End Try

        Try

            Dim TipsFile As String = Application.StartupPath & "\Tips.xml"
            Dim TipDoc As New Xml.XmlDocument
            ' With no resolver, DTDs or external entities named in Tips.xml are not fetched while
            ' loading.
            TipDoc.XmlResolver = Nothing

            If Not (System.IO.File.Exists(TipsFile) = True) Then
                Exit Sub
            End If

            TipDoc.Load(TipsFile)

            ' A missing Tips/ShowEULA node makes InnerText throw, so no dialog is shown and the
            ' error is logged.
            If CBool(TipDoc.SelectSingleNode("Tips/ShowEULA").InnerText) = True Then
                Dim f As New bf2cc.frmEULA
                ' Modal with this form as owner, so the handler waits until the dialog closes.
                f.ShowDialog(Me)
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.Form1.ShowEULA - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub frmSplash_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Shown
        ' Activated fires every time the form regains focus; the flag limits the EULA check to the
        ' first time. Shown covers displays where activation comes late or not at all (Mono).
        If _FormHasBeenActivated Then
            Exit Sub
        End If

        ' The form is made visible before the EULA dialog that uses it as owner.
        Me.Visible = True
        _FormHasBeenActivated = True
        ShowEULA()
    End Sub

End Class
