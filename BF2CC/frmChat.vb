''' <summary>
''' Chat window that shows server chat in an embedded log control and keeps a background refresh
''' thread running. On load it reduces the log control to a full-size text box, may replay the
''' server's chat buffer, and starts cls_Threads._tChatThread on cls_Globals.StartChatRefresh if no
''' live thread exists. The shared AppendChat parses tab-separated chat entries, strips in-game
''' markers and routes each message to a log type by channel and team faction. It writes through
''' cls_Globals.Forms.frmChat, which Closed sets to Nothing, while Closing clears ChatKeepRunning.
''' </summary>
Public Class frmChat
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub frmChat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Removing the grid and splitter leaves only the text box, which then fills the
            ' control.
            Me.ctlLog.Controls.Remove(Me.ctlLog.grdLog)
            Me.ctlLog.Controls.Remove(Me.ctlLog.Splitter)
            Me.ctlLog.txtLog.Dock = DockStyle.Fill


            cls_Globals.cfg.T.ChatKeepRunning = True


            ' This goes through the global form reference rather than Me, so that reference must
            ' already point to this instance when Load runs.
            CType(CType(cls_Globals.Forms.frmChat.ctlLog.UltraToolbarsManager1.Tools, _
                Infragistics.Win.UltraWinToolbars.ToolsCollectionBase)("Scroll"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = True


            _ctlLog = Me.ctlLog
            Me.ctlLog.IsChatForm = True
            Me.ctlLog.Modtoolbar()

            ' No thread has been created yet. In daemon mode the buffer is replayed only while the
            ' server is running; for other connection types it is replayed unconditionally.
            If cls_Threads._tChatThread Is Nothing Then

                'tx chat history from daemon 
                If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
                    If cls_Globals.svr.IsRunning Then
                        If Not Comm.Chat Is Nothing Then AppendChat(Comm.Chat.GetServerChatBuffer(Comm.Token), True)
                    End If
                Else
                    If Not Comm.Chat Is Nothing Then AppendChat(Comm.Chat.GetServerChatBuffer(Comm.Token), True)
                End If
                cls_Threads._tChatThread = New Threading.Thread(AddressOf cls_Globals.StartChatRefresh)
                ' A background thread does not keep the process alive after the last form closes.
                cls_Threads._tChatThread.IsBackground = True
                cls_Globals.cfg.T.ChatKeepRunning = True
                cls_Threads._tChatThread.Start()
            Else
                ' If a thread exists, nothing happens unless the server is running. In that case
                ' the buffer is replayed and the thread is recreated only if the old one has
                ' ended.
                If cls_Globals.svr.IsRunning Then
                    If Not Comm.Chat Is Nothing Then AppendChat(Comm.Chat.GetServerChatBuffer(Comm.Token), True)
                    If cls_Threads._tChatThread.IsAlive = False Then
                        cls_Threads._tChatThread = New Threading.Thread(AddressOf cls_Globals.StartChatRefresh)
                        cls_Threads._tChatThread.IsBackground = True
                        cls_Globals.cfg.T.ChatKeepRunning = True
                        cls_Threads._tChatThread.Start()
                    End If
                End If

            End If


        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmChat.frmChat_Load - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Public Enum ChatChannel
        Server = 0
        American_Blue = 1
        MEC_Ch_Red = 2
    End Enum

    ''' <summary>
    ''' Each entry is handled in its own Try, so a bad entry is logged and the rest of the batch
    ''' still appears. IsServerChatHistory is passed through for channel messages, but console
    ''' output always passes False and True.
    ''' </summary>
    Public Shared Sub AppendChat(ByVal txt() As String, Optional ByVal IsServerChatHistory As Boolean = False)
        For Each ch As String In txt
            Try
                ' Very short entries, such as blank lines, are dropped without logging.
                If ch.Length < 3 Then Continue For
                ' Field 0 is ignored: 1 is player, 2 team, 3 channel, 4 channel group and 5
                ' message. Extra fields are ignored.
                Dim command() As String = ch.Split(Chr(9))
                Dim Player As String
                Dim Team As String
                Dim ChannelName As String
                Dim ChannelGroup As String
                Dim Message As String
                ' An entry with fewer than 6 fields goes to the console unformatted and the
                ' loop moves on to the next entry in the same batch.
                If command.Length < 6 Then
                    cls_Globals.Forms.frmChat.ctlLog.ChatLog(ch, LogType.Console, False, True)
                    Continue For
                Else
                    Player = command(1)
                    Team = command(2)
                    ChannelName = command(3)
                    ChannelGroup = command(4)
                    Message = command(5)

                    ' Start 1 and count 1 remove only the first occurrence of each marker; for
                    ' example, "HUD_TEXT_CHAT_TEAMhi" becomes "hi".
                    Message = Replace(Message, "HUD_TEXT_CHAT_TEAM", "", 1, 1)
                    Message = Replace(Message, "HUD_CHAT_DEADPREFIX", "", 1, 1)
                    Message = Replace(Message, "HUD_TEXT_CHAT_SQUAD", "", 1, 1)
                    Message = Replace(Message, "HUD_TEXT_CHAT_COMMANDER", "", 1, 1)

                    Message = Replace(Message, "*§1DEAD§0*", "", 1, 1)

                    Select Case ChannelName
                        Case "Team", "Squad"
                            ' Example: player Bob, team 1, channel Team, group [Alpha], message hi
                            ' becomes "[Alpha] Bob -> hi", colored by team 1's faction.
                            Message = ChannelGroup & " " & Player & " -> " & Message
                            Try
                                ' A team value other than 1 or 2, or a faction in neither list,
                                ' matches no case and nothing is logged.
                                If Team = "1" Then

                                    Select Case cls_Globals.svr.Team1.ToLower
                                        Case "mec", "ch", "chinsurgent", "meinsurgent", "pac"
                                            cls_Globals.Forms.frmChat.ctlLog.ChatLog(Message, LogType.Chat_Team_Red, IsServerChatHistory, False)
                                        Case "us", "sas", "seal", "spetz", "eu"
                                            cls_Globals.Forms.frmChat.ctlLog.ChatLog(Message, LogType.Chat_Team_Blue, IsServerChatHistory, False)
                                    End Select
                                ElseIf Team = "2" Then

                                    Select Case cls_Globals.svr.Team2.ToLower
                                        Case "mec", "ch", "chinsurgent", "meinsurgent", "pac"
                                            cls_Globals.Forms.frmChat.ctlLog.ChatLog(Message, LogType.Chat_Team_Red, IsServerChatHistory, False)
                                        Case "us", "sas", "seal", "spetz", "eu"
                                            cls_Globals.Forms.frmChat.ctlLog.ChatLog(Message, LogType.Chat_Team_Blue, IsServerChatHistory, False)
                                    End Select

                                End If
                            Catch ex As Exception
                                ' If reading the faction throws, for example because the team name
                                ' is Nothing, the message falls back to the global channel.
                                cls_Globals.Forms.frmChat.ctlLog.ChatLog(Message, LogType.Chat_Global, IsServerChatHistory, False)
                            End Try
                        Case "Global"
                            Message = ChannelGroup & " " & Player & " -> " & Message
                            cls_Globals.Forms.frmChat.ctlLog.ChatLog(Message, LogType.Chat_Global, IsServerChatHistory, False)
                        Case "ServerMessage"
                            ' The daemon's own advertising line must match exactly to be dropped.
                            If Message = "**** Server powered by BF2 Command and Control daemon - www.serverdaemon.example" Then Continue For
                            ' Messages from Admin are shown bare; others get the group and player
                            ' prefix.
                            If Player <> "Admin" Then
                                Message = ChannelGroup & " " & Player & "-> " & Message
                            End If
                            cls_Globals.Forms.frmChat.ctlLog.ChatLog(Message, LogType.Chat_ServerMessage, IsServerChatHistory, False)
                        Case Else
                            ' For unknown channels only the message field, not the whole entry,
                            ' goes to the console.
                            cls_Globals.Forms.frmChat.ctlLog.ChatLog(Message, LogType.Console, False, True)
                    End Select
                End If
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.frmChat.AppendChat - " & ex.Message, LogType.App_Errors)
            End Try
        Next
    End Sub

    Private Sub frmChat_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clears the global reference that AppendChat and Load use to reach this form.
        cls_Globals.Forms.frmChat = Nothing
    End Sub

    Private Sub frmChat_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Clears the flag that Load sets before starting the refresh thread.
        cls_Globals.cfg.T.ChatKeepRunning = False
    End Sub

End Class
