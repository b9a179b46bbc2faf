' Shows a server's ban history in a grid and lets the operator refresh, clear, add, edit and
' remove bans. Loading runs through shared methods that work on the one form instance held in
' cls_Globals.Forms.frmBanlist. The ban text is fetched through Comm, written to banlist.xml, read
' back into a DataSet and bound to the grid. Dates are then rewritten to local time and the
' headers renamed. The grid layout is saved to an XML file on refresh and on closing, and
' reapplied after each load. The ban count sits in a shared field that removals decrease without
' reloading.
Imports Infragistics.Win.UltraWinGrid
Imports System.Xml

Public Class frmBanlist

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Opening the form runs the full fetch, bind and format path once.
    ''' </summary>
    Private Sub frmBanlist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadBanList()
    End Sub

    ''' <summary>
    ''' Layout file kept in the XML folder beside the executable; the refresh button and closing
    ''' write it, and LoadBanListFormat reads it.
    ''' </summary>
    Private Const _BanlistGridFileName As String = "BanlistGridFormat2293.xml"
    ''' <summary>
    ''' Ban count shown in the label; each load sets it from the row count, and each successful
    ''' unban lowers it by one.
    ''' </summary>
    Private Shared _NumBans As Int16

    ''' <summary>
    ''' Data is bound before the saved layout is loaded, so the layout is applied to columns that
    ''' already exist; the grid update is then ended.
    ''' </summary>
    Public Shared Sub LoadBanList()
        GetBanlistDataTable()
        LoadBanListFormat()
        cls_Globals.Forms.frmBanlist.grdBanlist.EndUpdate()
    End Sub

    ''' <summary>
    ''' A missing layout file is not an error, and the grid keeps its default layout; other failures
    ''' are logged rather than raised.
    ''' </summary>
    Private Shared Sub LoadBanListFormat()
        Try
            Dim sFullPath As String = Application.StartupPath & "\XML\" & _BanlistGridFileName
            If System.IO.File.Exists(sFullPath) = True Then
                cls_Globals.Forms.frmBanlist.grdBanlist.DisplayLayout.LoadFromXml(sFullPath)
            End If
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmBanlist.LoadBanListFormat - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' The refresh button is disabled and grid painting suspended while loading; the Finally block
    ''' restores both on every path, including the early Return for an empty reply and any logged
    ''' exception.
    ''' </summary>
    Public Shared Sub GetBanlistDataTable()
        Try
            With cls_Globals.Forms.frmBanlist
                .btnBanlistRefresh.Enabled = False
                .Cursor = Cursors.WaitCursor
                .grdBanlist.BeginUpdate()
                .grdBanlist.DataSource = Nothing

                ' The server reply is parsed as XML; it replaces any earlier banlist.xml, so rows
                ' from an older fetch are never read back.
                Dim sBanText As String = Comm.Player.GetBanHistory(Comm.Token)
                If System.IO.File.Exists(Application.StartupPath & "\banlist.xml") Then
                    System.IO.File.Delete(Application.StartupPath & "\banlist.xml")
                End If
                cls_Globals.SaveTextToFile(sBanText, Application.StartupPath & "\banlist.xml", "")

                Dim fs As New System.IO.FileStream(Application.StartupPath & "\banlist.xml", System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.ReadWrite)
                Dim ds As New DataSet
                Try
                    ' With XmlResolver set to Nothing, external references in the reply are not
                    ' resolved while the DataSet reads it.
                    Dim reader As New XmlTextReader(fs)
                    reader.XmlResolver = Nothing
                    ds.ReadXml(reader)
                Finally
                    fs.Close()
                End Try

                ' An empty reply produces no tables, so the form's template dataset is bound to
                ' keep the columns visible; the count label keeps its old value because
                ' ShowNumBans is skipped.
                If ds.Tables.Count = 0 Then
                    .grdBanlist.DataSource = .DsBanlistTemplate
                    Return
                End If

                .grdBanlist.DataSource = ds

                ' FormatDates walks the grid rows, so it must run after the DataSet is bound.
                FormatDates()

                'Format the grid
                With .grdBanlist.DisplayLayout
                    ' These column keys come from the reply's element names; if one is absent, the
                    ' lookup throws, the error is logged, and the count is not updated.
                    .Bands(0).Columns("datetime").Header.Caption = "Date/Time"
                    .Bands(0).Columns("nick").Header.Caption = "Player Name"
                    .Bands(0).Columns("period").Header.Caption = "Ban Expires"
                    .Bands(0).Columns("address").Header.Caption = "IP Address"
                    .Bands(0).Columns("cdkeyhash").Header.Caption = "CD Key Hash"
                    .Bands(0).Columns("profileid").Header.Caption = "ProfileID"
                    .Bands(0).Columns("by").Header.Caption = "Banned By"
                    .Bands(0).Columns("reason").Header.Caption = "Reason"
                    .Bands(0).Columns("method").Header.Caption = "Ban Method"
                End With

                With .grdBanlist
                    .DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.WithinGroup
                    .DisplayLayout.Bands(0).Override.AllowColSizing = AllowColSizing.Free
                    .DisplayLayout.Override.MinRowHeight = 18
                End With

                ' The count is taken from the first table, the same one shown in band 0.
                _NumBans = CType(ds.Tables(0).Rows.Count, Int16)

                ShowNumBans()

            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmBanlist.GetBanlistDataTable - " & ex.Message, LogType.App_Errors)
        Finally
            cls_Globals.Forms.frmBanlist.grdBanlist.EndUpdate()
            cls_Globals.Forms.frmBanlist.btnBanlistRefresh.Enabled = True
            cls_Globals.Forms.frmBanlist.Cursor = Cursors.Default
        End Try

    End Sub

    Private Shared Sub ShowNumBans()
        cls_Globals.Forms.frmBanlist.lblBans.Text = "Bans: " & _NumBans.ToString
    End Sub

    ''' <summary>
    ''' Treats the value as UTC, converts it to local time, and appends the standard or daylight
    ''' zone name depending on which applies at that local moment; "hh" with "tt" gives a 12-hour
    ''' clock with AM/PM.
    ''' </summary>
    Private Shared Function FormatLocal(ByVal utc As Date) As String
        Dim local As Date = TimeZone.CurrentTimeZone.ToLocalTime(utc)
        Dim zone As String = TimeZone.CurrentTimeZone.StandardName
        If TimeZone.CurrentTimeZone.IsDaylightSavingTime(local) Then zone = TimeZone.CurrentTimeZone.DaylightName
        Return Format(local, "yyyy/MM/dd hh:mm:ss tt ") & zone
    End Function

    Private Shared Function FormatDates()
        Try
            Dim provider As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
            ' Each value is shifted by the offset in effect at that moment. The server
            ' time is treated as UTC, so at -5:00 "Mon Jan 05 14:30:00 2009" shows as "2009/01/05
            ' 09:30:00 AM" plus the zone name.

            For Each ugr As UltraGridRow In cls_Globals.Forms.frmBanlist.grdBanlist.Rows
                Dim olddt As Date
                ' The en-US culture lets day and month names such as "Mon Jan" parse on any system
                ' culture; a value that does not match throws into the outer Catch, which stops
                ' the loop and leaves later rows unformatted.
                olddt = Date.ParseExact(CStr(ugr.Cells("datetime").Value), "ddd MMM dd HH:mm:ss yyyy", provider)

                ugr.Cells("datetime").Value = FormatLocal(olddt)

                Try
                    ' "perm" in any case marks a permanent ban. Any other value is a number of
                    ' seconds counted from the ban time: 3600 with a ban at 14:30:00 UTC gives an
                    ' expiry of 15:30:00 UTC, which is then shown in local time.
                    If (ugr.Cells("period").Value).ToString.ToLower = "perm" Then
                        ugr.Cells("period").Value = "never"
                    Else
                        Dim seconds As Double
                        seconds = Convert.ToDouble(ugr.Cells("period").Value)
                        ugr.Cells("period").Value = FormatLocal(olddt.AddSeconds(seconds))
                    End If
                Catch ex As Exception
                    ' A period that cannot be read affects only this row; the loop goes on with
                    ' the next one.
                    ugr.Cells("period").Value = "unkown"
                End Try


            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmBanlist.FormatDates - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    Private Sub btnBanlistRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBanlistRefresh.Click
        'Refresh button - to save/reload layout of the grid
        Try
            ' The layout is saved only when the grid has rows; a failed save is silently ignored
            ' so that the reload still runs.
            If grdBanlist.Rows.Count > 0 Then cls_Globals.Forms.frmBanlist.grdBanlist.DisplayLayout.SaveAsXml(Application.StartupPath & "\XML\" & _BanlistGridFileName)
        Catch ex As Exception
        End Try

        LoadBanList()
    End Sub

    Private Sub btnBanlistClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBanlistClear.Click
        ' Cancel is the default button, so only an explicit Yes clears the list.
        Dim dr As DialogResult = MessageBox.Show("Are you sure you want to Clear the Ban List?", cls_Globals.AppName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
        If dr <> DialogResult.Yes Then Return

        Try
            Comm.Player.ClearBanList(Comm.Token)

            LoadBanList()

            Dim s As String = "Ban List Cleared"

            cls_Globals.SetStatusText(s, False, 0)
            cls_Globals.Log(s, LogType.Admin_Messages)

            ' The label is set to zero directly after the reload.
            lblBans.Text = "Bans: 0"

        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmBanlist.btnBanlistClear_Click - " & ex.Message, LogType.App_Errors)
        Finally
            ' Repeats EndUpdate so that painting is restored even when the clear or the reload
            ' throws.
            grdBanlist.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' In daemon mode the whole list is fetched again; otherwise a row is appended holding the
    ''' given text and "Perm".
    ''' </summary>
    Private Sub AddBantoGrid(ByVal s As String)
        'Had to overide the Build in the DataSet, because the Ban Seconds was being ignored in the xml doc (Seconds are different length for some reason)

        If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
            GetBanlistDataTable()
            Return
        End If

        Try
            grdBanlist.BeginUpdate()

            Dim dt As DataTable = grdBanlist.DataSource
            ' Values fill the first three columns by position: the current row count minus one,
            ' the text, and "Perm".
            dt.Rows.Add(grdBanlist.Rows.Count - 1, s, "Perm")

            grdBanlist.EndUpdate()

        Catch ex As Exception
            cls_Globals.Log(String.Concat("ERROR in 2142CC.frmBanlist.AddBantoGrid - ", ex.Message), LogType.App_Errors)
        End Try
    End Sub

    Private Sub btnBanlistRemovePlayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBanlistRemovePlayer.Click
        Dim sMsg As String, sNick As String, sResult As String, i As Integer, sHash As String

        Try
            With grdBanlist
                ' Visits every row and acts only on selected ones; each successful unban hides its
                ' row instead of removing it.
                For i = .Rows.Count - 1 To 0 Step -1
                    If .Rows(i).Selected = True Then
                        ' A ban made by "Key" is identified by its CD key hash; any other method
                        ' uses the IP address. btnEditBan_Click applies the same rule.
                        If .Rows(i).Cells("method").Value = "Key" Then
                            sHash = CStr(.Rows(i).Cells("cdkeyhash").Value)
                        Else
                            sHash = CStr(.Rows(i).Cells("address").Value)
                        End If

                        'Send request to BF2 Server to remove the ban
                        sResult = Comm.Player.UnBanPlayer(Comm.Token, sHash)

                        'Get the players name
                        sNick = ""

                        'Remove Ban from List and Server Banlist
                        If sResult.StartsWith("Unban successful") Then
                            ' The nick is read only after the server confirms the unban; the
                            ' message includes the name only when it is not empty.
                            sNick = CStr(.Rows(i).Cells("nick").Value)

                            sMsg = "UnBanned Hash: " & sHash
                            If sNick <> "" Then sMsg = "Unbanned: " & Chr(34) & sNick & Chr(34) & " Hash: " & sHash

                            cls_Globals.SetStatusText(sMsg, True, 3000)
                            cls_Globals.Log(sMsg, LogType.Admin_Messages)

                            'Remove Line from Player Grid
                            .Rows(i).Hidden = True

                            ' The count is adjusted locally because the list is not reloaded after
                            ' an unban.
                            _NumBans -= 1
                            ShowNumBans()

                            ' In daemon mode the removal is also written to the server-side log.
                            If cls_Globals.cfg.ConnectionType = ConnectionType.Daemon Then
                                Comm.Log.WriteLogEntry(Comm.Token, "Removed Ban for Player: " & sNick & " Hash: " & sHash)
                            End If

                        Else
                            ' The failure message reuses sHash; the nick is still empty at this
                            ' point.
                            sHash = "Error Trying to Remove Ban for Player: " & sNick & " Hash: " & sHash
                            cls_Globals.Log(sHash, LogType.App_Errors)
                            cls_Globals.SetStatusText(sHash, True, 3000)
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmBanlist.btnBanlistRemovePlayer_Click - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub frmBanlist_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clears the global reference through which every shared method in this class reaches the
        ' form.
        cls_Globals.Forms.frmBanlist = Nothing
    End Sub

    Private Sub frmBanlist_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' The layout is saved on closing under the same rule as on refresh: only when rows
            ' exist. Here a failure is logged.
            If grdBanlist.Rows.Count > 0 Then cls_Globals.Forms.frmBanlist.grdBanlist.DisplayLayout.SaveAsXml(Application.StartupPath & "\XML\" & _BanlistGridFileName)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmBanlist.frmBanlist_Closing - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    Private Sub btnEditBan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditBan.Click
        Try
            ' Editing needs exactly one selected row, so zero rows and several rows are each
            ' refused with their own message.
            If grdBanlist.Selected.Rows.Count < 1 Then
                MessageBox.Show("You must select a Row to Edit.", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            If grdBanlist.Selected.Rows.Count > 1 Then
                MessageBox.Show("You must select ONLY 1 Row to Edit.", cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If

            Dim f As New frmAddBan
            f.EditingBan = True
            ' The hash of the selected ban is chosen as in removal and passed to frmAddBan in edit
            ' mode, which is shown modally over the main form.
            If grdBanlist.Selected.Rows(0).Cells("method").Value = "Key" Then
                f.OriginalHash = CStr(grdBanlist.Selected.Rows(0).Cells("cdkeyhash").Value)
            Else
                f.OriginalHash = CStr(grdBanlist.Selected.Rows(0).Cells("address").Value)
            End If

            f.ShowDialog(cls_Globals.Forms.Form1)
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.frmBanlist.btnEditBan_Click - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    Private Sub btnAddBan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBan.Click
        Dim f As Form
        ' Opens the add-ban dialog modally over the main form; this form does not reload
        ' afterwards.
        f = New frmAddBan
        f.ShowDialog(cls_Globals.Forms.Form1)
    End Sub
End Class
