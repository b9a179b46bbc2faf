''' <summary>
''' Public class whose code here declares no members, fields or methods.
''' </summary>
Public Class frmScoringProfiles

End Class
