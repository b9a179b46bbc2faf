''' <summary>
''' About dialog: on load it copies the main form's icon and shows the first three parts of the
''' product version, and OK closes it.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reuses the main form's icon so the dialog matches it.
        Me.Icon = cls_Globals.Forms.Form1.Icon
        Try
            Dim v_strVersion As String = Application.ProductVersion
            Dim v_strVerArray() As String = v_strVersion.Split("."c)
            lblVersion.Text = v_strVerArray(0) & "." & v_strVerArray(1) & "." & v_strVerArray(2)
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
