''' <summary>
''' Lets the user pick daemon or chat logs from the server, lists the available files, and downloads
''' the selected one beside the application to open it. Choosing a log type through optLog fills the
''' list box via the matching list method. Viewing a file first removes the copy fetched last time,
''' tracked in CurrentLog, so only one downloaded log sits on disk at a time; closing the form
''' removes it too. LocalLogPath is the single place where a list entry becomes a local path.
''' </summary>
Public Class frmGetLogs

    Private CurrentLog As String


    Private Sub frmGetLogs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Console.Write("Form 1 Left = " & cls_Globals.Forms.Form1.Left.ToString)
        Console.Write("Form 1 Top = " & cls_Globals.Forms.Form1.Top.ToString)

        ' Centres this form over Form1: with Form1 at Left 100 and Width 800 and this form 400
        ' wide, Left becomes 100 + (400 - 200) = 300.
        Me.Left = cls_Globals.Forms.Form1.Left + ((cls_Globals.Forms.Form1.Width / 2) - (Me.Width / 2))
        Me.Top = cls_Globals.Forms.Form1.Top + ((cls_Globals.Forms.Form1.Height / 2) - (Me.Height / 2))
        Me.Icon = cls_Globals.Forms.Form1.Icon
        ' When this changes the value, optLog_ValueChanged runs and fills the list with daemon
        ' logs.
        Me.optLog.Value = "Daemon"

    End Sub

    Private Sub GetDaemonLogFilesList()
        Dim list() As String

        Try
            Me.Cursor = Cursors.WaitCursor
            list = BF2CC.Comm.Log.GetListLogFiles(BF2CC.Comm.Token)
            Me.ListBox.Items.Clear()
            For Each file As String In list
                Me.ListBox.Items.Add(file)
            Next
            ' An empty array has upper bound -1, so the message appears only when the server
            ' returned no files; a Nothing result instead fails in the loop and is logged.
            If list.GetUpperBound(0) = -1 Then
                MessageBox.Show("No Old Daemon Logs are available.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmGetLogs.GetDaemonLogFiles - " & ex.Message, LogType.App_Errors)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub GetChatLogFilesList()
        Dim list() As String

        Try
            Me.Cursor = Cursors.WaitCursor
            list = BF2CC.Comm.Log.GetListChatFiles(BF2CC.Comm.Token)
            Me.ListBox.Items.Clear()
            For Each file As String In list
                Me.ListBox.Items.Add(file)
            Next
            If list.GetUpperBound(0) = -1 Then
                MessageBox.Show("No Old Chat Logs are available.", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            Log("ERROR in 2142CC.frmGetLogs.GetChatLogFiles - " & ex.Message, LogType.App_Errors)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnViewLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLog.Click
        Try
            Dim FileName As String
            Dim data() As Byte
            Dim fs As IO.FileStream

            ' Removes the previously viewed log before fetching another; on the first click
            ' CurrentLog is unset and LocalLogPath gives Nothing, so no file is deleted.
            FileName = LocalLogPath(CurrentLog)
            DeleteCurrentLog(FileName)

            Me.Cursor = Cursors.WaitCursor

            ' Returning here still runs the Finally block, so the wait cursor is reset.
            If Me.ListBox.SelectedItem Is Nothing Then Return
            FileName = LocalLogPath(Me.ListBox.SelectedItem.ToString)
            If FileName Is Nothing Then Return
            ' Recorded only after the path check passes, so a later delete targets a file this
            ' form wrote.
            CurrentLog = Me.ListBox.SelectedItem.ToString
            If Me.optLog.Value = "Daemon" Then
                data = BF2CC.Comm.Log.GetLogFile(BF2CC.Comm.Token, Me.ListBox.SelectedItem.ToString)
            Else
                data = BF2CC.Comm.Log.GetChatFile(BF2CC.Comm.Token, Me.ListBox.SelectedItem.ToString)
            End If
            ' FileMode.Create overwrites any existing file of that name.
            fs = New IO.FileStream(FileName, IO.FileMode.Create, IO.FileAccess.Write)
            fs.Write(data, 0, data.Length)
            fs.Close()
            ' Opened with the system's viewer for the file, which is notepad on Windows.
            Process.Start(FileName)

        Catch ex As Exception
            Log("ERROR in 2142CC.frmGetLogs.btnViewLog_Click - " & ex.Message, LogType.App_Errors)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DeleteCurrentLog(ByVal f As String)
        If IO.File.Exists(f) Then
            IO.File.Delete(f)
        End If
    End Sub

    ''' <summary>
    ''' Returns a full path inside the startup folder, or Nothing for an empty name, a name that
    ''' cannot be resolved, or one that resolves to the folder itself or outside it; for example
    ''' "..\a.log" resolves to the parent folder and fails the StartsWith test.
    ''' </summary>
    Private Function LocalLogPath(ByVal name As String) As String
        If String.IsNullOrEmpty(name) Then Return Nothing
        ' The trailing separator makes the prefix test match whole folder names, so a sibling such
        ' as "BinOld" does not pass as inside "Bin".
        Dim baseDir As String = IO.Path.GetFullPath(Application.StartupPath).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        Dim full As String
        Try
            full = IO.Path.GetFullPath(baseDir & name)
        Catch ex As Exception
            Return Nothing
        End Try
        If full.Length <= baseDir.Length OrElse Not full.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then Return Nothing
        Return full
    End Function

    Private Sub frmGetLogs_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        DeleteCurrentLog(LocalLogPath(CurrentLog))
        Forms.frmGetLogs = Nothing

    End Sub

    ''' <summary>
    ''' Values other than "Daemon" and "Chat" leave the list unchanged.
    ''' </summary>
    Private Sub optLog_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optLog.ValueChanged
        Select Case optLog.Value
            Case "Daemon"
                GetDaemonLogFilesList()
            Case "Chat"
                GetChatLogFilesList()

        End Select
    End Sub
End Class
