''' <summary>
''' Offers one public method that accepts an exception to report.
''' </summary>
Public Class clsEmail_Error


    Public Sub SendErrorEmail(ByVal ex As System.Exception)

    End Sub
End Class
