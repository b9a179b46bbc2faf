' Shows application and chat messages in a rich text box, each colored by message type, with
' filter buttons and automatic scrolling, plus a toolbar with warn, kick and ban actions for a
' player named in the chat text. Log and ChatLog are the entry points. A call from another thread
' is re-run on the UI thread through Form1.Invoke. Then, under a lock on the class type that all
' instances share, the line is filtered, appended after a line break, colored and optionally
' scrolled to the bottom. StoreLogBit packs the four filter buttons' checked states into an
' integer and SetLogBit restores them. A right click in the chat instance reads the word under the
' cursor, looks it up in the players grid and sets the action buttons' captions.
Imports Infragistics.Win.UltraWinToolbars
Imports BF2CC.cls_Globals
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinGrid

Public Class ctlLog

#Region "Defaults"

    ''' <summary>
    ''' Passed as the bar argument of GetScrollRange and SetScrollPos, where the value 1 selects the
    ''' control's vertical scroll bar.
    ''' </summary>
    Const SBS_VERT = &H1
    Const WM_VSCROLL = &H115
    Const SB_THUMBPOSITION = 4

#End Region

#Region "Properties"

    ''' <summary>
    ''' Bitmask of the checked filter buttons, rebuilt by StoreLogBit each time one of them is
    ''' clicked.
    ''' </summary>
    Public _LogBit As Integer

    Private _Glo As cls_Globals
    Private _IsChatForm As Boolean = False

    ''' <summary>
    ''' Scratch field reused by Log, StoreLogBit and SetLogBit to hold whichever filter button is
    ''' being read or set.
    ''' </summary>
    Friend WithEvents btn1 As Infragistics.Win.UltraWinToolbars.StateButtonTool

    Public Property Glo() As cls_Globals
        Get
            Return _Glo
        End Get
        Set(ByVal value As cls_Globals)
            _Glo = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so it is an Object property, and the set converts the value to
    ''' Boolean when storing it.
    ''' </summary>
    Public Property IsChatForm()
        Get
            Return _IsChatForm
        End Get
        Set(ByVal value)
            _IsChatForm = value
        End Set
    End Property

#End Region

#Region "Private Members"

#Region "Constructors"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub ctlLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'View logs
        With Me.grdLog
            ' Locks the same grid object as the Scroll toolbar case, so binding and scrolling
            ' cannot overlap; BeginUpdate and EndUpdate keep the grid from repainting during the
            ' bind.
            SyncLock (Me.grdLog)
                .BeginUpdate()

                .DataSource = clsProfiles.dsLogs.Logs

                .EndUpdate()
            End SyncLock
        End With
    End Sub

#End Region

#Region "Methods"

    Private Declare Function PostMessageA Lib "user32.dll" ( _
           ByVal hwnd As IntPtr, _
           ByVal wMsg As Int32, _
           ByVal wParam As Int32, _
           ByVal lParam As Int32) As Boolean

    <DllImport("User32")> _
        Private Shared Function GetScrollRange(ByVal hWnd As IntPtr, _
          ByVal nBar As Integer, _
          ByRef lpMinPos As Integer, _
          ByRef lpMaxPos As Integer) As Boolean
    End Function

    <DllImport("user32.dll")> _
        Private Shared Function SetScrollPos(ByVal hWnd As IntPtr, _
          ByVal nBar As Integer, _
          ByVal nPos As Integer, _
          ByVal bRedraw As Boolean) As Integer
    End Function


#Region "Log"

    ''' <summary>
    ''' The delegates below let Log and ChatLog reach the text box through Form1.Invoke.
    ''' </summary>
    Public Delegate Sub dAppendText(ByVal str As String)
    Public Delegate Function dChatLog(ByVal str As String, ByVal LogType As LogType, ByVal IsServerChatHistory As Boolean, ByVal ShowTimeStamp As Boolean) As Boolean
    Public Delegate Function dLog(ByVal str As String, ByVal LogType As LogType) As Boolean
    Private Delegate Sub dRemoveText()
    Private Delegate Function dGetTextBoxLength() As Integer
    Private Delegate Sub dColortext(ByVal startPos As Int64, ByVal l As Int64, ByVal clr As Color)
    Private Delegate Sub dSendScrollBartoBottom()

    ''' <summary>
    ''' Runs Log or ChatLog on the UI thread, so that the UI thread never waits for their lock
    ''' while its holder waits for the UI thread. False when that fails.
    ''' </summary>
    Private Function OnUIThread(ByVal d As [Delegate], ByVal args As Object()) As Boolean
        Try
            ' Invoke blocks until the delegate returns on the UI thread, and CBool unboxes its
            ' Boolean result. Any exception raised by the call is turned into False.
            Return CBool(Forms.Form1.Invoke(d, args))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Log(ByVal str As String, ByVal LogType As LogType) As Boolean

        ' Returns False until the global log control exists, because the Scroll check below reads
        ' that instance's toolbar.
        If cls_Globals._ctlLog Is Nothing Then
            Return False
        End If

        ' Re-enters this same method on the UI thread with the same arguments and returns its
        ' result.
        If Forms.Form1.InvokeRequired Then Return OnUIThread(New dLog(AddressOf Log), New Object() {str, LogType})

        ' A line containing this fixed banner text is never shown.
        If str.IndexOf("*** Server Powered By 2142cc Daemon - www.daemon-site.example ***") > -1 Then
            Return False
        End If

        ' The lock is on the type object, not the instance, so Log and ChatLog are serialized
        ' across the main log and the chat log alike.
        SyncLock (GetType(BF2CC.ctlLog))
            If str Is Nothing Then
                Return True
            End If

            ' When EvaluateDisconnect returns True, the line is suppressed and the caller gets
            ' False.
            If EvaluateDisconnect(str) = True Then
                Return False
            End If

            Try
                btn1 = Nothing
                ' Only these four types have a filter button. Any other type (chat or console) is
                ' shown whatever the buttons' states.
                Select Case LogType
                    Case LogType.Admin_Messages
                        btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("A"), StateButtonTool)
                    Case LogType.App_Errors
                        btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("E"), StateButtonTool)
                    Case LogType.Auto_Admin
                        btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("AU"), StateButtonTool)
                    Case LogType.Debug_Messages
                        btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("D"), StateButtonTool)
                End Select
                If Not btn1 Is Nothing Then
                    If btn1.Checked = False Then Return False
                End If

                ' The auto-scroll choice always comes from the global log control's Scroll button,
                ' whichever instance is writing.
                Dim btn2 As StateButtonTool = CType(cls_Globals._ctlLog.UltraToolbarsManager1.Tools("Scroll"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
                Dim ScrollBotton As Boolean = False
                If btn2.Checked = True Then ScrollBotton = True
                Try
                    Dim tempStr As String = "[" & Date.Now.ToLongTimeString & "]"

                    'Update screen
                    Dim d As New dGetTextBoxLength(AddressOf GetTextBoxLength)
                    ' Length before this entry; used only to decide whether a separating line
                    ' break is needed.
                    Dim loc As Int64 = Forms.Form1.Invoke(d)

                    Dim Color As Color
                    ' A type not listed leaves Color at its default value.
                    Select Case LogType
                        Case LogType.Auto_Admin, LogType.Chat_Team_Blue
                            Color = System.Drawing.Color.Blue
                        Case LogType.Debug_Messages, LogType.Chat_ServerMessage
                            Color = System.Drawing.Color.Green
                        Case LogType.Admin_Messages, LogType.Chat_Global
                            Color = System.Drawing.Color.Black
                        Case LogType.App_Errors, LogType.Chat_Team_Red
                            Color = System.Drawing.Color.Red
                        Case LogType.Console
                            Color = System.Drawing.Color.Fuchsia
                    End Select

                    ' No line break is written before the first entry, so an empty box does not
                    ' start with a blank line.
                    If loc > 0 Then
                        Dim d2 As New dAppendText(AddressOf AppendText)
                        Forms.Form1.Invoke(d2, New Object() {vbCrLf})
                    Else
                        loc = loc - 1
                    End If
                    ' Re-read after the line break, so loc is the offset where the new entry's
                    ' text begins.
                    loc = Forms.Form1.Invoke(d)

                    ' Past 200000 characters, one call drops the oldest 5000, so the box is
                    ' trimmed a little on each append until it is back under the limit.
                    If loc > 200000 Then
                        Dim d3 As New dRemoveText(AddressOf RemoveText)
                        Forms.Form1.Invoke(d3)
                    End If

                    If LogType <> LogType.Console Then

                        Dim strAppend As String = tempStr & " " & str

                        'Add Time Stamp (if not console)
                        Dim d4 As New dAppendText(AddressOf AppendText)
                        Forms.Form1.Invoke(d4, New Object() {strAppend.Trim})


                        'Color Time Stamp
                        Dim d5 As New dColortext(AddressOf Colortext)
                        ' Colortext subtracts 1 again, so the span starts at loc. Example: a
                        ' 10-character timestamp and the message "hello" give a span of 10 + 1 + 5
                        ' = 16 characters, covering the timestamp, the space and the message.
                        Forms.Form1.Invoke(d5, New Object() {loc + 1, tempStr.Length + 1 + str.Length, Color})

                    Else
                        'Add RAW String if console
                        Dim d4 As New dAppendText(AddressOf AppendText)
                        ' Console output is written as given (trimmed), without a timestamp.
                        Forms.Form1.Invoke(d4, New Object() {str.Trim})


                        'Color Time Stamp
                        Dim d5 As New dColortext(AddressOf Colortext)
                        Forms.Form1.Invoke(d5, New Object() {loc + 1, str.Length, Color})

                    End If

                    ' Decided before appending from the Scroll button state, then applied after
                    ' the text and color are in place.
                    If ScrollBotton = True Then
                        Dim d6 As New dSendScrollBartoBottom(AddressOf SendScrollBartoBottom)
                        Forms.Form1.Invoke(d6)
                    End If

                Catch ex As Exception
                    ' A failure while writing returns False. A failure earlier, in the button
                    ' lookups, falls through to the True below.
                    Return False
                End Try
            Catch ex2 As Exception
                'Internal error
            End Try

            Return True

        End SyncLock
    End Function

    ''' <summary>
    ''' Same path as Log, but there are no filter buttons. The Scroll button is read from the chat
    ''' form's log control, and the prefix depends on whether the line comes from the server's chat
    ''' history.
    ''' </summary>
    Public Function ChatLog(ByVal str As String, ByVal LogType As LogType, ByVal IsServerChatHistory As Boolean, ByVal ShowTimeStamp As Boolean) As Boolean

        If cls_Globals._ctlLog Is Nothing Then
            Return False
        End If

        If Forms.Form1.InvokeRequired Then Return OnUIThread(New dChatLog(AddressOf ChatLog), New Object() {str, LogType, IsServerChatHistory, ShowTimeStamp})

        If str.IndexOf("*** Server Powered By 2142cc Daemon - www.daemon-site.example ***") > -1 Then
            Return False
        End If

        SyncLock (GetType(BF2CC.ctlLog))
            If str Is Nothing Then
                Return True
            End If

            If EvaluateDisconnect(str) = True Then
                Return False
            End If

            Try
                Dim btn2 As StateButtonTool = CType(cls_Globals.Forms.frmChat.ctlLog.UltraToolbarsManager1.Tools("Scroll"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
                Dim ScrollBotton As Boolean = False
                If btn2.Checked = True Then ScrollBotton = True
                Try
                    Dim tempStr As String
                    ' History lines get "[Buffer]" instead of a time. With no timestamp, the
                    ' prefix is empty, and Trim removes the leading space added below.
                    If IsServerChatHistory = True Then
                        tempStr = "[Buffer]"
                    Else
                        If ShowTimeStamp = True Then
                            tempStr = "[" & Date.Now.ToLongTimeString & "]"
                        Else
                            tempStr = ""
                        End If
                    End If


                    'Update screen
                    Dim d As New dGetTextBoxLength(AddressOf GetTextBoxLength)
                    Dim loc As Int64 = Forms.Form1.Invoke(d)

                    Dim Color As Color
                    Select Case LogType
                        Case LogType.Auto_Admin, LogType.Chat_Team_Blue
                            Color = System.Drawing.Color.Blue
                        Case LogType.Debug_Messages, LogType.Chat_ServerMessage
                            Color = System.Drawing.Color.Green
                        Case LogType.Admin_Messages, LogType.Chat_Global
                            Color = System.Drawing.Color.Black
                        Case LogType.App_Errors, LogType.Chat_Team_Red
                            Color = System.Drawing.Color.Red
                        Case LogType.Console
                            Color = System.Drawing.Color.Fuchsia
                    End Select

                    If loc > 0 Then
                        Dim d2 As New dAppendText(AddressOf AppendText)
                        Forms.Form1.Invoke(d2, New Object() {vbCrLf})
                    Else
                        loc = loc - 1
                    End If

                    loc = Forms.Form1.Invoke(d)

                    If loc > 200000 Then
                        Dim d3 As New dRemoveText(AddressOf RemoveText)
                        Forms.Form1.Invoke(d3)
                    End If

                    If LogType <> LogType.Console Then

                        Dim strAppend As String = tempStr & " " & str

                        'Add Time Stamp (if not console)
                        Dim d4 As New dAppendText(AddressOf AppendText)
                        Forms.Form1.Invoke(d4, New Object() {strAppend.Trim})


                        'Color Time Stamp
                        Dim d5 As New dColortext(AddressOf Colortext)
                        ' Example: the 8-character "[Buffer]" and the message "hi" give a colored
                        ' span of 8 + 1 + 2 = 11 characters starting at loc.
                        Forms.Form1.Invoke(d5, New Object() {loc + 1, tempStr.Length + 1 + str.Length, Color})

                    Else
                        'Add RAW String if console
                        Dim d4 As New dAppendText(AddressOf AppendText)
                        Forms.Form1.Invoke(d4, New Object() {str.Trim})


                        'Color Time Stamp
                        Dim d5 As New dColortext(AddressOf Colortext)
                        Forms.Form1.Invoke(d5, New Object() {loc + 1, str.Length, Color})

                    End If

                    If ScrollBotton = True Then
                        Dim d6 As New dSendScrollBartoBottom(AddressOf SendScrollBartoBottom)
                        Forms.Form1.Invoke(d6)
                    End If

                Catch ex As Exception
                    Return False
                End Try
            Catch ex2 As Exception
                'Internal error
            End Try

            Return True

        End SyncLock
    End Function

    Private Sub SendScrollBartoBottom()
        Dim MaxVal As Integer = 0
        Dim minVal As Integer = 0

        Try
            ' Reads the vertical bar's range. A zero maximum means there is nothing to scroll, so
            ' the scroll steps are skipped.
            Dim rc As Integer = GetScrollRange(Me.txtLog.Handle, SBS_VERT, minVal, MaxVal)
            If MaxVal > 0 Then
                rc = SetScrollPos(Me.txtLog.Handle, SBS_VERT, MaxVal, True)
                If rc <> -1 Then
                    ' Packs the request code into the low word and the position into the high
                    ' word: a maximum of 300 gives 4 + (300 << 16) = 19660804. Posting the message
                    ' makes the control move its view, not just its scroll thumb.
                    PostMessageA(txtLog.Handle, WM_VSCROLL, SB_THUMBPOSITION + (MaxVal << 16), 0)
                End If
            End If
        Catch ex As TypeLoadException
            ' No user32 (Mono on Linux: a missing library or entry point): scroll through the
            ' text box itself.
            txtLog.SelectionStart = txtLog.TextLength
            txtLog.ScrollToCaret()
        End Try
    End Sub

    Private Sub RemoveText()
        ' Drops the oldest 5000 characters. This replaces the whole Text, so colors set earlier
        ' through SelectionColor are not carried over.
        txtLog.Text = txtLog.Text.Remove(0, 5000)
    End Sub

    Private Sub Colortext(ByVal startPos As Int64, ByVal l As Int64, ByVal clr As Color)
        ' startPos is one-based here, because callers pass loc + 1.
        txtLog.Select(startPos - 1, l)
        txtLog.SelectionColor = clr
        ' Collapses the selection to the end so later appends are not made inside the colored
        ' span.
        txtLog.Select(Me.GetTextBoxLength, 0)
    End Sub

    Private Function GetTextBoxLength() As Integer
        Return txtLog.Text.Length
    End Function

    Private Sub AppendText(ByVal str As String)
        txtLog.AppendText(str)
    End Sub

#End Region

#End Region

#End Region

#Region "Public Members"

    ''' <summary>
    ''' Adds a power of two for each checked filter button: A = 8, E = 2, AU = 16, D = 4. Example: A
    ''' and D checked gives 12.
    ''' </summary>
    Public Function StoreLogBit() As Integer
        Dim Bit As Integer
        Me.btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("A"), StateButtonTool)
        If btn1.Checked = True Then
            Bit = Bit + 8
        Else
        End If
        Me.btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("E"), StateButtonTool)
        If btn1.Checked = True Then
            Bit = Bit + 2
        Else
        End If
        Me.btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("AU"), StateButtonTool)
        If btn1.Checked = True Then
            Bit = Bit + 16
        Else
        End If
        Me.btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("D"), StateButtonTool)
        If btn1.Checked = True Then
            Bit = Bit + 4
        Else
        End If
        Return Bit
    End Function

    ''' <summary>
    ''' Filter clicks refresh _LogBit; Warn, Kick and Ban apply the fixed violation reason. Errors
    ''' are written back to the log as App_Errors.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Dim ViolationReason As String = "<Action> <Player> for a Language Violation!"
        Try
            Select Case e.Tool.Key
                Case "E", "D", "A", "AU"
                    _LogBit = StoreLogBit()
                Case "Reset Error Count"
                    SetErrors(0)
                Case "Scroll" 'scroll to bottom
                    SyncLock (Me.grdLog)
                        With Me.grdLog
                            ' Scrolls the logs grid to its last row only when Scroll has just been
                            ' left checked, read from the global log control.
                            Dim btn2 As StateButtonTool = CType(cls_Globals._ctlLog.UltraToolbarsManager1.Tools("Scroll"), Infragistics.Win.UltraWinToolbars.StateButtonTool)
                            If btn2.Checked = True Then
                                .ActiveRowScrollRegion.Scroll(RowScrollAction.Bottom)
                            End If
                        End With
                    End SyncLock
                Case "Warn"
                    PerformPlayerAction(cls_PlayerAction.PlayerAction.Warn, ViolationReason, 0)
                Case "Kick"
                    PerformPlayerAction(cls_PlayerAction.PlayerAction.Kick, ViolationReason, 0)
                Case "Ban"
                    PerformPlayerAction(cls_PlayerAction.PlayerAction.Ban, ViolationReason, 0)
                Case "Copy"
                    Me.txtLog.Copy()
            End Select
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlLog.UltraToolbarsManager1_ToolClick - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Inverse of StoreLogBit: each button is checked when its bit is set. Example: 18 = 16 + 2
    ''' checks AU and E and clears A and D.
    ''' </summary>
    Public Sub SetLogBit(ByVal value As Integer)
        Me.btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("A"), StateButtonTool)
        If (8 And value) > 0 Then
            btn1.Checked = True
        Else
            btn1.Checked = False
        End If
        Me.btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("E"), StateButtonTool)
        If (2 And value) > 0 Then
            btn1.Checked = True
        Else
            btn1.Checked = False
        End If
        Me.btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("AU"), StateButtonTool)
        If (16 And value) > 0 Then
            btn1.Checked = True
        Else
            btn1.Checked = False
        End If
        Me.btn1 = CType(Me.UltraToolbarsManager1.Toolbars(0).Tools("D"), StateButtonTool)
        If (4 And value) > 0 Then
            btn1.Checked = True
        Else
            btn1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the four filter buttons and the error-count reset. Hiding does not change their
    ''' checked states, which Log still reads.
    ''' </summary>
    Public Sub Modtoolbar()
        With Me.UltraToolbarsManager1.Toolbars(0)
            .Tools.Item("E").SharedProps.Visible = False
            .Tools.Item("D").SharedProps.Visible = False
            .Tools.Item("A").SharedProps.Visible = False
            .Tools.Item("AU").SharedProps.Visible = False
            .Tools.Item("Reset Error Count").SharedProps.Visible = False
            .Tools.Item("Scroll").SharedProps.ToolTipText = "Keep Chat Log Scrolled to the Bottom"
        End With
    End Sub

    Private Sub txtLog_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLog.MouseDown
        Try
            ' Every mouse down first hides the player actions, so they reappear only when a right
            ' click below finds a player.
            Me.UltraToolbarsManager1.Tools("Warn").SharedProps.Visible = False
            Me.UltraToolbarsManager1.Tools("Kick").SharedProps.Visible = False
            Me.UltraToolbarsManager1.Tools("Ban").SharedProps.Visible = False

            If e.Button = MouseButtons.Right Then

                ' A right click keeps the context menu without player actions when text is
                ' selected, or when the parent form is the Log form or anything other than the
                ' Chat form.
                If Me.txtLog.SelectedText.Trim.Length > 0 Or Me.ParentForm.Text = "Log" Then
                    Exit Try
                End If

                If Me.ParentForm.Text <> "Chat" Then Exit Try

                Dim xCoord As Point
                xCoord.X = e.X
                xCoord.Y = e.Y

                Dim CharIndex As Integer
                CharIndex = Me.txtLog.GetCharIndexFromPosition(xCoord)

                ' The left part includes the character under the cursor and runs back to the
                ' previous space or line feed. The right part starts one character later and runs
                ' forward to the next.
                Dim LeftHalf As String = Me.GetStringFragment(CharIndex, False)
                Dim RightHalf As String = Me.GetStringFragment(CharIndex + 1, True)

                Dim p As String = LeftHalf & RightHalf
                ' Removes any line-break characters the walk picked up, so a name at the start or
                ' end of a line still compares equal.
                p = p.Replace(vbLf, "")
                p = p.Replace(vbCr, "")

                If Not Forms.frmPlayers Is Nothing Then

                    For Each loopRow As UltraGridRow In Forms.frmPlayers.grdPlayers.Rows

                        If loopRow.Cells("Name").Value = p Then
                            ' Doubling single quotes keeps a name with an apostrophe valid in the
                            ' DataTable filter: O'Neil becomes Name = 'O''Neil'.
                            Dim foundRows As DataRow() = CType(Forms.frmPlayers.DsPlayerList.PlayerList, DataTable).Select("Name = '" & p.Replace("'", "''") & "'")
                            If foundRows Is Nothing Then Exit Sub
                            ' Stores the matched row for the Warn, Kick and Ban actions, then
                            ' enables them with the player's name in their captions.
                            _SelectedPlayerRow = foundRows(0)

                            'Player found on server
                            Dim addMesg As String = " for a Language Violation"

                            Dim t As ButtonTool
                            t = CType(Me.UltraToolbarsManager1.Tools("Warn"), ButtonTool)
                            t.SharedProps.Caption = "Warn " & p & addMesg
                            t = CType(Me.UltraToolbarsManager1.Tools("Kick"), ButtonTool)
                            t.SharedProps.Caption = "Kick " & p & addMesg
                            t = CType(Me.UltraToolbarsManager1.Tools("Ban"), ButtonTool)
                            t.SharedProps.Caption = "Ban " & p & addMesg


                            Me.UltraToolbarsManager1.Tools("Warn").SharedProps.Enabled = True
                            Me.UltraToolbarsManager1.Tools("Kick").SharedProps.Enabled = True
                            Me.UltraToolbarsManager1.Tools("Ban").SharedProps.Enabled = True
                            Me.UltraToolbarsManager1.Tools("Warn").SharedProps.Visible = True
                            Me.UltraToolbarsManager1.Tools("Kick").SharedProps.Visible = True
                            Me.UltraToolbarsManager1.Tools("Ban").SharedProps.Visible = True
                            ' Stops at the first row whose Name matches.
                            Exit Sub
                        Else

                            'Player not on server
                            Dim t As ButtonTool
                            t = CType(Me.UltraToolbarsManager1.Tools("Warn"), ButtonTool)
                            t.SharedProps.Caption = "'" & p & "' not Found on the Server"
                            t = CType(Me.UltraToolbarsManager1.Tools("Kick"), ButtonTool)
                            t.SharedProps.Caption = "Right Click on a Player's Name"

                            Me.UltraToolbarsManager1.Tools("Warn").SharedProps.Enabled = False
                            Me.UltraToolbarsManager1.Tools("Kick").SharedProps.Enabled = False
                            Me.UltraToolbarsManager1.Tools("Ban").SharedProps.Enabled = False

                            Me.UltraToolbarsManager1.Tools("Ban").SharedProps.Visible = False
                        End If
                    Next

                End If

            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlLog.txtLog_MouseDown - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Collects one word by selecting each character in turn and reading it back, which moves the
    ''' text box selection as a side effect. The space or line feed that ends the walk is part of
    ''' the collected text until Trim strips it. On an exception it logs the error and returns
    ''' Nothing.
    ''' </summary>
    Private Function GetStringFragment(ByVal start As Integer, ByVal Forwards As Boolean) As String
        Try
            Dim position As Integer = start
            Dim nextChar As String
            Dim str As String
            With Me.txtLog
                Do Until nextChar = " " Or nextChar = vbLf
                    ' Leaving the text's bounds ends the walk with whatever was gathered so far.
                    If position > Me.txtLog.Text.Length Or position < 0 Then
                        Return str.Trim
                    End If
                    Me.txtLog.Select(position, 1)
                    nextChar = Me.txtLog.SelectedText
                    If Forwards = True Then
                        str = str & nextChar
                        position = position + 1
                    Else
                        str = nextChar & str
                        position = position - 1
                    End If
                Loop
            End With
            Return str.Trim
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlLog.GetStringFragment - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

#End Region

End Class
