Imports BF2CC.ClsConstants

Public Class frmProfileManager

  ''' <summary>
  ''' InitializeComponent creates every control; touch them only after it has run.
  ''' </summary>
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

End Class
