''' <summary>
''' Carries out one moderation step against one player: the caller fills in Action, Message, Delay,
''' BanTime and PlayerRow, then calls Start, which picks Warn, Kick or Ban. Each step broadcasts
''' Message through SendMessage after SubstituteMessage fills in the player's name and an action
''' word, and Kick and Ban then count down Delay seconds on the calling thread before calling the
''' server. Name and ID are copied from the row when PlayerRow is assigned, so the row must be set
''' before Start. Failures are logged rather than thrown.
''' </summary>
Public Class cls_PlayerAction

    Enum PlayerAction
        Warn
        kick
        Ban
        Message
    End Enum
    Private _Action As PlayerAction
    Private _Message As String
    Private _Delay As Int32
    Private _PlayerRow As System.Data.DataRow
    Private _Name As String
    Private _BanTime As Integer
    ''' <summary>
    ''' Stays 0 unless PlayerRow supplies a PlayerID.
    ''' </summary>
    Private _ID As Int16


    Property Action() As PlayerAction
        Get
            Return Me._Action
        End Get
        Set(ByVal Value As PlayerAction)
            Me._Action = Value
        End Set
    End Property
    Property Message() As String
        Get
            Return Me._Message
        End Get
        Set(ByVal Value As String)
            Me._Message = Value
        End Set
    End Property
    Property Delay() As Int32
        Get
            Return Me._Delay
        End Get
        Set(ByVal Value As Int32)
            Me._Delay = Value
        End Set
    End Property
    Property BanTime() As Integer
        Get
            Return Me._BanTime
        End Get
        Set(ByVal Value As Integer)
            Me._BanTime = Value
        End Set
    End Property

    Public Property PlayerRow() As System.Data.DataRow
        Get
            Return Me._PlayerRow
        End Get
        Set(ByVal Value As System.Data.DataRow)
            Me._PlayerRow = Value
            ' Name and ID are read in separate Try blocks so that a missing or unconvertible
            ' column loses only that one value; a Nothing row logs both errors and leaves the
            ' earlier values in place.
            Try
                Me._Name = Value.Item("Name")
            Catch ex As Exception
                cls_Globals.Log("ERROR Unable to Get Player's Name in 2142cc.cls_PlayerAction.PlayerRow.Set - " & ex.Message, LogType.App_Errors)
            End Try
            Try
                Me._ID = Value.Item("PlayerID")
            Catch ex As Exception
                cls_Globals.Log("ERROR Unable to Get Player's ID in 2142cc.cls_PlayerAction.PlayerRow.Set - " & ex.Message, LogType.App_Errors)
            End Try
        End Set
    End Property

    Public Sub Start()
        Try
            ' PlayerAction.Message has no case here, so Start does nothing for it.
            Select Case Me._Action
                Case PlayerAction.Warn
                    Me.Warn()
                Case PlayerAction.kick
                    Me.Kick()
                Case PlayerAction.Ban
                    Me.Ban()
            End Select
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_PlayerAction.Start - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Sub Warn()
        Try
            Me.SendMessage(SubstituteMessage(Me.Message, "WARNING!!!"))
            Dim txt As String = "Warned: " & Me._Name
            cls_Globals.SetStatusText(txt, True, 3000)
            cls_Globals.Log(txt, LogType.Admin_Messages)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_PlayerAction.Warn - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Sub Kick()
        Try
            Dim stTmp As String = "Kicking: " & Me._Name & " in " & Me._Delay.ToString & " seconds"
            cls_Globals.SetStatusText(stTmp, True, 3000)
            cls_Globals.Log(stTmp, LogType.Admin_Messages)
            Me.SendMessage(SubstituteMessage(Me.Message, "KICKING!!!"))
            ' Countdown: with Delay 3, i runs 2, 1, 0 and sleeps one second each time, three
            ' seconds in all, and logs "in 2" and "in 1" but not "in 0". A Delay of 0 or less
            ' skips the wait.
            If Me._Delay > 0 Then

                Dim i As Int16 = Me._Delay - 1
                While i >= 0
                    Threading.Thread.Sleep(1000)
                    stTmp = "Kicking: " & Me._Name & " in " & i.ToString & " seconds"
                    If i > 0 Then cls_Globals.Log(stTmp, LogType.Admin_Messages)
                    i = i - 1
                End While
            End If
            ' The "-1" default matters only if reading _ID throws; the kick goes ahead for any
            ' cached ID other than -1, including the default 0.
            Dim sID As String = "-1"
            Try
                sID = Me._ID
            Catch ex As Exception

            End Try

            If sID <> "-1" Then
                If cls_Globals.cfg.UsePBKicks Then
                    ' The PBKickPlayer route passes the substituted message again and the ID plus
                    ' one as its last argument, while the other route kicks by the plain ID.
                    Comm.Player.PBKickPlayer(Comm.Token, Me._Name, 1, SubstituteMessage(Me.Message, "KICKING!!!"), "", Me._ID + 1)
                Else
                    Comm.Player.KickPlayerByID(Comm.Token, System.Convert.ToInt16(sID))
                End If

                stTmp = "Kicked: " & Me._Name
                cls_Globals.SetStatusText(stTmp, True, 3000)
                cls_Globals.Log(stTmp, LogType.Admin_Messages)
            Else
                cls_Globals.Log("Unable to Kick Player! PlayerID ERROR", LogType.App_Errors)
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_PlayerAction.Kick - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Sub Ban()
        Try
            Dim stTmp As String = "Banning: " & Me._Name & " in " & Me._Delay.ToString & " seconds"
            cls_Globals.SetStatusText(stTmp, True, 3000)
            cls_Globals.Log(stTmp, LogType.Admin_Messages)
            Me.SendMessage(SubstituteMessage(Me.Message, "BANNING!!!"))
            If Me._Delay > 0 Then

                Dim i As Int16 = Me._Delay - 1
                While i >= 0
                    Threading.Thread.Sleep(1000)
                    stTmp = "Banning: " & Me._Name & " in " & i.ToString & " seconds"
                    If i > 0 Then cls_Globals.Log(stTmp, LogType.Admin_Messages)
                    i = i - 1
                End While
            End If
            Dim sID As String = "-1"
            Try
                sID = Me._ID
            Catch ex As Exception

            End Try

            If sID <> "-1" Then
                Dim sTime As String
                ' Negative ban times are clamped to 0, and 0 is sent as "perm"; a BanTime of 60 is
                ' sent as "60".
                If Me._BanTime < 0 Then Me._BanTime = 0
                If Me._BanTime = 0 Then sTime = "perm" Else sTime = Me._BanTime.ToString
                Comm.Player.BanPlayerByKey(Comm.Token, Convert.ToInt16(sID), sTime, SubstituteMessage(Me.Message, "BANNING!!!"))
                stTmp = "Banned: " & Me._Name
                cls_Globals.SetStatusText(stTmp, False, 0)
                cls_Globals.Log(stTmp, LogType.Admin_Messages)
            Else
                cls_Globals.Log("Unable to Ban Player! PlayerID ERROR", LogType.App_Errors)
            End If

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_PlayerAction.Ban - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Private Sub SendMessage(ByVal msg As String)
        Try
            ' The text is trimmed before sending, and a failed send is only logged, so the calling
            ' action carries on.
            Comm.Game.Say(Comm.Token, msg.Trim)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_PlayerAction.SendMessage - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces only the exact forms &lt;Player&gt;/&lt;player&gt; and
    ''' &lt;Action&gt;/&lt;action&gt;, since Replace compares case-sensitively by default; for a
    ''' kick of player Alpha, "&lt;Player&gt;: &lt;action&gt;" becomes "Alpha: KICKING!!!".
    ''' </summary>
    Private Function SubstituteMessage(ByVal msg As String, ByVal action As String) As String
        Dim tMsg As String
        tMsg = Replace(msg, "<Player>", Me._Name)
        tMsg = Replace(tMsg, "<player>", Me._Name)
        tMsg = Replace(tMsg, "<Action>", action)
        tMsg = Replace(tMsg, "<action>", action)
        Return tMsg
    End Function
End Class
