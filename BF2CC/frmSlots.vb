''' <summary>
''' Lets the user view and edit the reserved-slot name list held by Comm.ReservedSlots, keeping
''' lstNames in step with each server call made with Comm.Token. RefreshSlots pulls the names from
''' the server and rebuilds the list. Add, delete and clear call the server first and only then
''' change the list, so an exception from the server leaves the list as it was and is only logged.
''' Import sends each non-empty line of a text file to the server and adds it to the list, and
''' export writes the list's current items one per line. RefreshSlots is Shared and reaches the form
''' through Forms.frmSlots, so it needs that reference to point at an open instance.
''' </summary>
Public Class frmSlots

    Private Sub frmSlots_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Once the form closes, the shared reference no longer points at it, and a later
        ' RefreshSlots call fails inside its Try and is only logged.
        Forms.frmSlots = Nothing
    End Sub

    Private Sub frmSlots_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The refresh goes through Forms.frmSlots rather than Me, so it fills this form only if
        ' that reference already holds this instance.
        RefreshSlots()

    End Sub

    Public Shared Sub RefreshSlots()

        Try

            ' The names are fetched before the list is cleared, so a failing server call keeps the
            ' old contents on screen.
            Dim ReservedNames() As String = Comm.ReservedSlots.GetNames(Comm.Token)

            Forms.frmSlots.lstNames.Items.Clear()

            For Each Name As String In ReservedNames
                ' Empty entries from the server are skipped, so no blank line appears in the list.
                If Not (Name.Length = 0) Then
                    Forms.frmSlots.lstNames.Items.Add(Name)
                End If
            Next

        Catch ex As Exception
            Log("ERROR in 2142CC.frmSlots.frmSlots_Load - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub btnClearList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearList.Click
        Try
            ' If ClearNames throws, the list is not cleared.
            Comm.ReservedSlots.ClearNames(Comm.Token)
            Me.lstNames.Items.Clear()
        Catch ex As Exception
            Log("ERROR in 2142CC.frmSlots.btnClearList_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub btnDeleteNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNames.Click

        Try

            Dim i As Short

            ' Walking from the last index down keeps RemoveAt from shifting items not yet visited;
            ' for example, with items 0 to 3 and items 1 and 3 selected, item 3 goes first and
            ' item 1 is still at index 1.
            For i = CShort(lstNames.Items.Count - 1) To 0 Step -1
                If lstNames.GetSelected(i) Then
                    ' The server call comes before RemoveAt, so a failing RemoveName leaves that
                    ' name and every lower selected name in the list and ends the loop.
                    Comm.ReservedSlots.RemoveName(Comm.Token, CStr(lstNames.Items(i)))
                    lstNames.Items.RemoveAt(i)
                End If
            Next

        Catch ex As Exception
            Log("ERROR in 2142CC.frmSlots.btnDeleteNames_Click - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub btnAddName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddName.Click

        ' Add a name to the list and on the server

        Try

            ' Whitespace-only input is ignored; the trimmed text is what goes to the server and
            ' the list, and the box is cleared only after both succeed.
            If Me.txtName.Text.Trim = "" Then
                Exit Sub
            End If

            Comm.ReservedSlots.AddName(Comm.Token, Me.txtName.Text.Trim)
            Me.lstNames.Items.Add(Me.txtName.Text.Trim)
            Me.txtName.Text = ""

        Catch ex As Exception
            Log("ERROR in 2142CC.frmSlots.btnAddName_Click - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        RefreshSlots()
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Dim ImportFile As String

        Try

            Dim fileDIA As New OpenFileDialog
            fileDIA.CheckFileExists = True
            fileDIA.DefaultExt = "txt"
            fileDIA.Multiselect = False
            fileDIA.Filter = ".txt Files (*.txt)|*.txt"
            fileDIA.ShowDialog(Forms.Form1)
            ' A cancelled dialog leaves FileName empty, which takes the Exit Sub.
            If fileDIA.FileName.Length > 0 Then
                ImportFile = fileDIA.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.frmSlots.btnImport_Click - " & ex.Message, LogType.App_Errors)
        End Try

        Try

            Dim fs As New IO.StreamReader(ImportFile)
            Dim sIn As String = fs.ReadToEnd
            fs.Close()
            ' Split on CR and on LF, so files with either line end (Export writes the system's)
            ' import. For example, "a" CR LF "b" CR LF gives "a", "", "b", "" and "", and the
            ' empty lines are skipped.
            Dim sLines() As String = sIn.Split(New [Char]() {ControlChars.Cr, ControlChars.Lf})
            Dim Line As String

            For Each Line In sLines
                Line = Line.Replace(ControlChars.Lf, "")
                Line = Line.Replace(ControlChars.Cr, "")
                If Not (Line.Length = 0) Then
                    ' No duplicate check is made, so a line already in the list is sent again and
                    ' shows twice.
                    Comm.ReservedSlots.AddName(Comm.Token, Line)
                    Me.lstNames.Items.Add(Line)
                    ' Lets the form repaint and respond while each name goes to the server in
                    ' turn, so a long file does not freeze the window.
                    Application.DoEvents()
                End If
            Next

        Catch ex As Exception
            Log("ERROR in 2142CC.frmSlots.btnImport_Click - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Dim ExportFile As String

        Try

            Dim MyDIA As New SaveFileDialog
            MyDIA.DefaultExt = "txt"
            MyDIA.Filter = ".txt Files (*.txt)|*.txt"
            MyDIA.ShowDialog(Forms.Form1)
            If MyDIA.FileName.Length > 0 Then
                ExportFile = MyDIA.FileName
            Else
                Exit Sub
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.frmSlots.btnExport_Click - " & ex.Message, LogType.App_Errors)
        End Try

        Try

            Dim sw As New IO.StreamWriter(ExportFile)
            Dim i As Short
            With Me.lstNames
                ' Items are written in display order; with an empty list the loop runs from 0 to
                ' -1, does nothing, and an empty file is created.
                For i = 0 To CShort(.Items.Count - 1)
                    sw.WriteLine(.Items.Item(i))
                Next
            End With
            sw.Close()
            ' Shown only after Close, so the message appears once the file is fully written.
            MessageBox.Show("'" & ExportFile & "' Successfully Exported!", AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            Log("ERROR in 2142CC.frmSlots.btnExport_Click - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

End Class
