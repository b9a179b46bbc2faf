''' <summary>
''' Creates two private data objects, one of each of two dataset types.
''' </summary>
Public Class clsData

    Private dsPlayers As New LorlaLio.BF2.Server.Data.dsdPlayerList
    Private dsServerSnap As New LorlaLio.BF2.Server.Data.dsdServerSnap
End Class
