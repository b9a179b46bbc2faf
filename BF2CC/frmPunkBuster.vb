' Fetches a list of screenshot names from the server's PunkBuster service and shows them in a list
' box when the form opens. When the form closes, it clears its entry in the shared form registry
' so that entry no longer points at a closed window.
Imports LorlaLio.BF2.Server
Public Class frmPunkBuster

    Private Sub frmPunkBuster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim strScreen As String = ""
            ' The session token from Comm goes with the request along with a fixed file name
            ' argument. A failure here is only logged, so the form still opens with an empty list.
            Dim strScreens() As String = Comm.PunkBuster.GetListScreenshots(Comm.Token, "pb000000.png")
            For Each strScreen In strScreens
                lstScreens.Items.Add(strScreen)
            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmPunkBuster.frmPunkBuster_Load - Error Retrieving Screenshots " & ex.Message, LogType.App_Errors)
        Finally

        End Try
    End Sub

    Private Sub frmPunkBuster_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clearing the shared reference lets other code tell that this window is no longer open.
        BF2CC.cls_Globals.Forms.frmPB = Nothing
    End Sub

End Class
