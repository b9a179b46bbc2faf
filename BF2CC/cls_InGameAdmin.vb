' Exchanges text files with the folder of the configured game executable: player rows are written
' to one file, and the first line of another is read and passed to a private step that shows it in
' a message box. Each method logs its own exceptions as application errors instead of raising
' them.
Option Strict Off
Imports System.IO
Imports LorlaLio
Imports LorlaLio.BF2
Imports LorlaLio.BF2.Server
Imports LorlaLio.BF2.Server.Data
Imports LorlaLio.BF2.Server.Responses
Imports LorlaLio.BF2.Network
Imports LorlaLio.BF2.Server.Responses.Events
Imports LorlaLio.BF2.Server.Responses.Events.ServerEvents

Public Class cls_InGameAdmin
	Public Sub WritePlayerListToFile()
		Try
			Dim dirPath As String
			Dim file As StreamWriter
			dirPath = Path.GetDirectoryName(cls_Globals.cfg.BF2exePath)


			file = New StreamWriter(dirPath & "\test.txt")
			Try
				Dim p As LorlaLio.BF2.Server.Data.dsdPlayerList.PlayerListRow
				' Each row becomes ID, score and name joined by tabs; the extra vbCrLf plus
				' WriteLine's own break leaves a blank line after every row.
				For Each p In _dtPlayers.Rows
					file.WriteLine(p.PlayerID.ToString & vbTab & p.Score.ToString & vbTab & p.Name & vbCrLf)
				Next
			Finally
				file.Close()
			End Try

		Catch ex As Exception
			Log("ERROR in 2142CC.InGameAdmin.WritePlayerListToFile - " & ex.Message, LogType.App_Errors)
		End Try
	End Sub

	Public Sub ReadOverlayFile()
		Try
			Dim dirPath As String
			Dim file As StreamReader
			Dim s As String

			dirPath = Path.GetDirectoryName(cls_Globals.cfg.BF2exePath)

			file = New StreamReader(dirPath & "\action.lst")
			Try
				' Only the first line is used; an empty file yields Nothing here.
				s = file.ReadLine()
			Finally
				file.Close()
			End Try

			PerformAction(s)

		Catch ex As Exception
			Log("ERROR in 2142CC.cls_InGameAdmin.ReadOverlayFile - " & ex.Message, LogType.App_Errors)
		End Try
	End Sub

	Private Sub PerformAction(ByVal s As String)
		Try

			MessageBox.Show(s)

		Catch ex As Exception
			Log("ERROR in 2142CC.cls_InGameAdmin.PerformAction - " & ex.Message, LogType.App_Errors)
		End Try
	End Sub

End Class
