' Polls the server snapshot and raises ReturnServerDataTable with its first table.
' StartServerRefresh loops until its thread is aborted, and ManualRefresh fetches immediately and
' zeroes _Counter to restart the interval. Unlike the player refresher, it ignores both the
' minimized state and the auto-refresh setting.
Imports System.Windows.Forms
Public Class cls_RefreshServer
    Private _Glo As cls_Globals
    Private _RefreshTime As Object, _Counter As Int16
    Public Event ReturnServerDataTable(ByVal dt As System.Data.DataTable)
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
        Me.StartServerSnapshot()
    End Sub

    Public Sub StartServerRefresh()
        _Counter = RefreshTime
        Try
            ' The sleep runs on every pass, refresh passes included, so with RefreshTime 5 the gap
            ' between snapshots is six seconds plus the query time.
            While 1
                If _Counter = _RefreshTime Then
                    If cls_Globals.cfg.T.ServerSnapShotKeepRunning Then Me.StartServerSnapshot()
                    _Counter = 0
                Else
                    _Counter += 1
                End If
                Threading.Thread.Sleep(1000)
            End While
        Catch ex As Threading.ThreadAbortException

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.cls_RefreshServer.StartServerRefresh - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub
    Public Sub StartServerSnapshot()
        Try
            Dim ds As System.Data.DataSet = Comm.Server.GetServerSnapshot(Comm.Token)
            Dim dt As System.Data.DataTable = ds.Tables(0)

            'Call the Ret Event...
            RaiseEvent ReturnServerDataTable(dt)

        Catch ex As Threading.ThreadAbortException

        Catch ex As System.Data.VersionNotFoundException
            ' A VersionNotFoundException is both logged and shown in a message box, while other
            ' failures are logged quietly as debug messages.
            cls_Globals.Log(ex.Message, LogType.App_Errors)
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            cls_Globals.Log("Unable to Query Server Info - Server is either Starting or Changing Maps", LogType.Debug_Messages)
        End Try
    End Sub
End Class
