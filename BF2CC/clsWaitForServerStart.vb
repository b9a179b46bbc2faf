''' <summary>
''' Waits for the game server to come up after a start request and reports the result only through
''' its two events. Callers read IsRunning to see whether the wait is active and set Abort to end it
''' early; an abort or an exception ends the wait without raising either event.
''' </summary>
Public Class clsWaitForServerStart
    Private _SecondCounter As Long

    Public Event ServerHasStartedSuccessfully(ByVal DontLoadPlayersForm As Boolean)
    Public Event ServerFailedToStart()
    Private _IsRunning, _Abort As Boolean

    ReadOnly Property IsRunning()
        Get
            Return Me._IsRunning
        End Get
    End Property
    WriteOnly Property Abort()
        Set(ByVal ab)
            Me._Abort = ab
        End Set
    End Property

    ''' <summary>
    ''' Polls the daemon once a second until the game server reports a status other than
    ''' Starting, then raises ServerHasStartedSuccessfully; gives up after three minutes.
    ''' </summary>
    Public Sub WaitForServer()
        _IsRunning = True
        _SecondCounter = 0
        Try
            ' _Abort is never cleared here, so after an abort every later call returns at once.
            Do While Not _Abort
                If Comm.Process.IsRunning(Comm.Token) AndAlso Comm.Server.GetLastGameStatus(Comm.Token) <> cls_Globals.GameStatus.Starting Then
                    RaiseEvent ServerHasStartedSuccessfully(False)
                    Exit Do
                End If
                _SecondCounter += 1
                If _SecondCounter > 180 Then
                    RaiseEvent ServerFailedToStart()
                    Exit Do
                End If
                Threading.Thread.Sleep(1000)
            Loop
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.clsWaitForServerStart.WaitForServer - " & ex.Message, LogType.App_Errors)
        Finally
            ' Runs even when the loop throws, so IsRunning does not stay True after the method
            ' ends.
            _IsRunning = False
        End Try
    End Sub


End Class
