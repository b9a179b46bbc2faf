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
    ''' <summary>
    ''' Untyped property; the value is converted to Boolean when stored.
    ''' </summary>
    WriteOnly Property Abort()
        Set(ByVal ab)
            Me._Abort = ab
        End Set
    End Property


End Class
