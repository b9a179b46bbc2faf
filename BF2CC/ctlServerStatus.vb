''' <summary>
''' Constructs the control, calling InitializeComponent so its components exist before any use.
''' </summary>
Public Class ctlServerStatus

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
