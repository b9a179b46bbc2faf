' Plain settings holder for logging, startup checks and script revisions; rtbBackColor is the only
' field given a default, royal blue, in the constructor.
Imports System.Drawing

Public Class ClientConfig
	Public GameListSave As String

	Public ClearLogAtStart As Boolean
	Public AutoRecordLog As Boolean
	Public AutoRecordLogFilePattern As String

    Public SkipDotNetCheck As Boolean

	Public rtbBackColor As Color

	Public ScriptRevision As String
	Public ScriptRevisionExpected As String

	Public Sub New()
		rtbBackColor = Color.FromArgb(Drawing.Color.RoyalBlue.ToArgb())
	End Sub

End Class
