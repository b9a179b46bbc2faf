' Enumerations shared by the global helper class: team flag image positions, server game status
' codes and the kinds of profile.
Option Explicit On
Option Strict On

Partial Public Class cls_Globals
    ''' <summary>
    ''' Values are used as image positions in the flag image list that SetTeamFlag reads.
    ''' </summary>
    Public Enum TeamFlags
        USA = 0
        MEC
        Chinese
        Spetz
        SAS
        Rebel
        MEC_SF
        Euro
    End Enum
    ''' <summary>
    ''' Compared with the integer status that DoServerRefresh reads from each server snapshot.
    ''' </summary>
    Public Enum GameStatus
        Starting = -1
        Stopped = 0
        Playing = 1
        EndGame = 2
        PreGame = 3
        Paused = 4
    End Enum

    Public Enum ProfileType
        GameSettings = 0
        MapList = 1
        VOIP = 2
        Scoring = 3
    End Enum
End Class
