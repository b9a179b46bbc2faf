' Polls the server's player list and hands its first table to listeners through
' ReturnPlayersDataSet. StartPlayerRefresh loops forever, blocking its caller, and fetches every
' RefreshTime seconds while the keep-running and auto-refresh flags allow it. ManualRefresh
' fetches at once and zeroes the shared _Counter, so the next automatic fetch is a full interval
' away.
Imports System.Windows.Forms
Public Class cls_RefreshPlayers
    Private _Glo As cls_Globals
    Private _RefreshTime As Object, _Counter As Int16
    Public Event ReturnPlayersDataSet(ByVal dt As System.Data.DataTable)
    Property Glo() As cls_Globals
        Get
            Return _Glo
        End Get
        Set(ByVal Value As cls_Globals)
            _Glo = Value
        End Set
    End Property
    Property RefreshTime() As Int16
        Get
            Return _RefreshTime
        End Get
        Set(ByVal Value As Int16)
            _RefreshTime = Value
            _Counter = 0
        End Set
    End Property
    Public Sub ManualRefresh()
        _Counter = 0
        Me.Start()
    End Sub

    Public Sub StartPlayerRefresh()
        ' Starting the counter at RefreshTime makes the first pass refresh at once; with
        ' RefreshTime 5, each refresh is followed by five one-second sleeps.
        _Counter = RefreshTime
        While 1
            If _Counter = _RefreshTime Then

                If cls_Globals.cfg.T.PlayerSnapShotKeepRunning Then
                    If cls_Globals.cfg.AutoRefreshEnabled Then Me.Start()
                Else
                    Threading.Thread.Sleep(1000)
                End If
                _Counter = 0
            Else
                Threading.Thread.Sleep(1000)
                _Counter += 1
            End If
        End While
    End Sub
    Public Sub Start()
        Try
            ' No query is made while the main form is minimized.
            If cls_Globals.Forms.Form1.WindowState = FormWindowState.Minimized Then Exit Sub
            Dim ds As System.Data.DataSet = Comm.Player.GetPlayerList(Comm.Token)
            Dim dt As System.Data.DataTable = ds.Tables(0)
            'Call the Ret Event...
            RaiseEvent ReturnPlayersDataSet(dt)
        Catch ex As Threading.ThreadAbortException
            cls_Globals.Log("Players Snapshot Thread Successfully Aborted.", LogType.Debug_Messages)
        Catch ex As Exception
            cls_Globals.Log("Unable to Query Player Info - Server is either Starting or Changing Maps", LogType.Debug_Messages)
        End Try
    End Sub
End Class
