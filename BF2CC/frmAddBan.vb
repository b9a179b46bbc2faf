' A dialog that adds a new ban or edits an existing one, sending a key hash or IP address,
' nickname, profile ID, reason and duration through Comm.Player. The caller sets EditingBan (and
' OriginalHash when editing) before the form loads. Load then fills the fields either from the row
' selected in the ban list grid or from clipboard text. The OK button calls EditBan or AddBan;
' each checks the server, checks the hash when needed and converts the duration with GetBanTime
' before sending. After a successful add the form clears itself and starts a background thread
' that polls the clipboard to refill it; closing the form aborts that thread.
Imports System
Imports System.Globalization
Imports System.Data


Public Class frmAddBan

    ''' <summary>
    ''' Read once in Load, and again on every OK click and combo text change, to choose the edit
    ''' path over the add path.
    ''' </summary>
    Private _EditingBan As Boolean = False
    ''' <summary>
    ''' Only EditBan reads this; Load sets it from the selected row's method cell, while AddBan uses
    ''' the optBanBy choice instead.
    ''' </summary>
    Private _BanByHash As Boolean = True

#Region "Properties"

    ''' <summary>
    ''' Hash of the ban being edited, never set inside this form; it goes to MMEditBan next to the
    ''' current txtHash text, so the hash itself can be changed.
    ''' </summary>
    Public Property OriginalHash() As String
        Get
            Return _OriginalHash
        End Get
        Set(ByVal Value As String)
            _OriginalHash = Value
        End Set
    End Property
    Private _OriginalHash As String

    Public Property EditingBan() As Boolean
        Get
            Return _EditingBan
        End Get
        Set(ByVal Value As Boolean)
            _EditingBan = Value
        End Set
    End Property

#End Region

#Region "Cdkey Listener Thread"

    Private _ClipboardThread As Threading.Thread
    ''' <summary>
    ''' The hash or address just banned; the polling thread skips clipboard text equal to it, so the
    ''' value still on the clipboard is not put back into the cleared form.
    ''' </summary>
    Private _OrigCBtext As String

    ''' <summary>
    ''' Only one polling thread runs at a time, so repeated adds do not stack threads. Windows Forms
    ''' clipboard access needs an STA thread, and a background thread does not keep the process
    ''' alive.
    ''' </summary>
    Private Sub StartClipBoardChecker()
        Try
            If Not (_ClipboardThread Is Nothing) Then
                If _ClipboardThread.IsAlive = True Then Exit Sub
            End If
            _ClipboardThread = New Threading.Thread(AddressOf ClipboardChecker)
            _ClipboardThread.SetApartmentState(Threading.ApartmentState.STA)
            _ClipboardThread.IsBackground = True
            _ClipboardThread.Start()
        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.StartClipBoardChecker - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Every 750 ms reads the clipboard and stops as soon as there is no text, or the read failed
    ''' and gave Nothing, because Nothing equals "" in VB. Because the previous value is not
    ''' remembered, matching text is written into the form again on every tick while it stays on the
    ''' clipboard.
    ''' </summary>
    Private Sub ClipboardChecker()
        Try
            Do
                Threading.Thread.Sleep(750)
                Dim sCdkey As String = GetClipBoardText

                If sCdkey = "" Then Exit Sub

                ' Controls belong to the UI thread, so the update is marshalled with Invoke, which
                ' blocks this thread until the delegate has run.
                Me.Invoke(New MethodInvoker(Sub()
                    If optBanBy.Value = "CD-Key Hash" Then
                        If sCdkey.Length = 32 Then
                            'Verify that it's not the current clipboard text
                            If sCdkey <> _OrigCBtext Then
                                txtHash.Text = sCdkey
                            End If
                        End If
                    Else
                        If IsIPAddress(sCdkey) = True Then
                            If sCdkey <> _OrigCBtext Then
                                Me.IPAddress.IPAddress = sCdkey
                            End If
                        End If
                    End If
                End Sub))
            Loop

        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.ClipboardChecker - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

#End Region


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The method comes from how the ban was originally made (_BanByHash), because optBanBy is
    ''' hidden in edit mode. Each failed check shows its own message and returns without sending; on
    ''' success the form closes, but the ban list grid is not refreshed.
    ''' </summary>
    Private Sub EditBan()
        Try
            If Not Me.IsServerRunning Then Exit Sub

            Dim method As String

            If _BanByHash = True Then

                If Not Me.VerifyHashLength() Then Exit Sub
                method = "Key"
            Else
                method = "Address"
            End If

            Dim bantime As String = GetBanTime()
            ' Nothing means GetBanTime has already told the user the time is invalid.
            If bantime Is Nothing Then Exit Sub


            If Comm.Player.MMEditBan(Comm.Token, Me._OriginalHash, Me.txtHash.Text.Trim, Me.txtUsername.Text.Trim,
                                Me.IPAddress.IPAddress, svrParams.User, Me.txtReason.Text.Trim, _
                                Me.txtProfileID.Text.Trim, bantime, method) = True Then

                MessageBox.Show("Ban Successfully Updated." & vbCrLf & vbCrLf & _
                    "You must manually refresh the ban list to see the changes.", AppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.Close()

            Else
                MessageBox.Show("ERROR: Unable to Edit Ban!" & vbCrLf & _
                "Make sure the BF2 server is running.", AppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If


        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.EditBan - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    ''' <summary>
    ''' The method comes from the visible optBanBy choice. On success the form stays open, ready for
    ''' the next ban.
    ''' </summary>
    Private Sub AddBan()

        Try

            If Not Me.IsServerRunning Then Exit Sub

            Dim method As String

            If Me.optBanBy.Value = "CD-Key Hash" Then

                If Not Me.VerifyHashLength() Then Exit Sub
                method = "Key"
            Else
                method = "Address"
            End If

            Dim bantime As String = GetBanTime()
            If bantime Is Nothing Then Exit Sub

            If Comm.Player.MMAddBan(Comm.Token, Me.txtHash.Text.Trim, Me.txtUsername.Text.Trim, Me.IPAddress.IPAddress, _
                               svrParams.User, Me.txtReason.Text.Trim, Me.txtProfileID.Text.Trim, bantime, method) = True Then

                MessageBox.Show("Ban Successfully Updated." & vbCrLf & vbCrLf & _
                    "You must manually refresh the ban list to see newly added bans.", AppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                'clear the form
                Me.txtReason.Text = ""
                Me.txtProfileID.Text = ""
                Me.txtUsername.Text = ""
                txtHash.Focus()

                'Set the Clipboard checker flag
                If Me.optBanBy.Value = "CD-Key Hash" Then
                    ' This must be recorded before the hash and address are cleared below,
                    ' otherwise the checker would compare against an empty value and put the
                    ' just-banned value straight back.
                    _OrigCBtext = txtHash.Text
                Else
                    _OrigCBtext = IPAddress.IPAddress
                End If

                Me.txtHash.Text = ""
                IPAddress.IPAddress = "0.0.0.0"

                ' The polling thread exists only after the first successful add.
                StartClipBoardChecker()

            Else
                MessageBox.Show("ERROR: Unable to Add a Ban!" & vbCrLf & _
                    "Make sure the BF2 server is running.", AppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If


        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.AddBan - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    ''' <summary>
    ''' If the check throws, the function falls off the end after logging and returns False, the
    ''' Boolean default, so the ban is not sent.
    ''' </summary>
    Private Function IsServerRunning() As Boolean
        Try
            If Not svr.IsRunning Then
                MessageBox.Show("The BF2 server MUST be running to Add/Edit Bans.", AppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Return True
        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.IsServerRunning - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    ''' <summary>
    ''' As in IsServerRunning, an exception leads to the default return of False.
    ''' </summary>
    Private Function VerifyHashLength() As Boolean
        Try

            ' The hash is trimmed before the length check, and the trimmed txtHash.Text is what
            ' gets sent.
            If txtHash.Text.Trim.Length <> 32 Then
                MessageBox.Show("You must enter a 32 Character CD-Key Hash!", AppName, _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtHash.Focus()
                Return False
            End If

            Return True

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.VerifyHashLength - " & ex.Message, LogType.App_Errors)
        End Try
    End Function


    ''' <summary>
    ''' The OK button; it dispatches on _EditingBan.
    ''' </summary>
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click

        Try

            If _EditingBan Then
                Call EditBan()
            Else
                Call AddBan()
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.btnOK_Click - " & ex.Message, LogType.App_Errors)
        End Try

    End Sub

    ''' <summary>
    ''' Returns "perm", a number of seconds as text, or Nothing on failure. Preset names are matched
    ''' case-insensitively through ToLower. In edit mode Load puts plain minutes such as "1440" into
    ''' the combo text, which takes the typed branch and gives the same 86400 as the "24 Hours"
    ''' preset.
    ''' </summary>
    Private Function GetBanTime() As String
        Try

            Dim s As String = Me.cboBanTime.Text.ToLower
            Dim duration As String

            ' Blank combo text is treated as a permanent ban.
            If s = "perm" OrElse s = "" Then
                Return "perm"
            ElseIf s = "24 hours" _
            OrElse s = "48 hours" _
            OrElse s = "72 hours" _
            OrElse s = "1 week" _
            OrElse s = "1 month" Then
                ' A preset's bound Value is in minutes, so "1 Week" gives 10080 * 60 = 604800.
                duration = (Convert.ToInt32(Me.cboBanTime.Value) * 60).ToString
            Else
                ' Typed text is taken as minutes and multiplied by 60. Integer overflow above
                ' 35791394 minutes, or text that is not a number, is caught below and returns
                ' Nothing.
                Dim _Time As Integer = Convert.ToInt32(cboBanTime.Text) * 60
                duration = _Time.ToString
            End If

            Return duration
        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.GetBanTime - " & ex.Message, LogType.App_Errors)
            ' Nothing is returned on any failure, so the click is dropped instead of a ban being
            ' sent with the wrong length.
            MessageBox.Show("The ban time is not valid.", AppName, _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Cuts off whatever follows " AM " or " PM ", then parses the rest with a fixed 12-hour en-US
    ''' pattern, so the grid's timestamps parse the same on any system culture.
    ''' </summary>
    Private Function GetDateTime(ByVal s As String) As DateTime

        Try

            Dim provider As New System.Globalization.CultureInfo("en-US")
            Dim tmp() As String

            If s.IndexOf(" AM ") > -1 Then
                tmp = Split(s, " AM ")
                s = tmp(0).Trim & " AM"
            ElseIf s.IndexOf(" PM ") > -1 Then
                tmp = Split(s, " PM ")
                s = tmp(0).Trim & " PM"
            End If

            ' ParseExact returns an Unspecified kind, which ToUniversalTime in Load treats as
            ' local time.
            Return System.DateTime.ParseExact(s, "yyyy/MM/dd hh:mm:ss tt", provider)
        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.GetDateTime - " & ex.Message, LogType.App_Errors)
            ' A timestamp that does not parse counts as now.
            Return System.DateTime.Now
        End Try
    End Function


    ''' <summary>
    ''' InitializeCombo runs first because both branches below set Text or Value on the bound combo.
    ''' The edit branch needs a selected row in the ban list grid; without one, Rows(0) throws and
    ''' the rest of the prefill is skipped after logging.
    ''' </summary>
    Private Sub frmAddBan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            InitializeCombo()
            'Default to hash
            _BanByHash = True

            If _EditingBan Then

                'set text
                Me.Text = "Edit Ban"

                ' The ban method cannot change while editing, so the choice is hidden and the
                ' label shows it instead.
                optBanBy.Visible = False
                'Check to see if the player was banned by hash or ip address
                If cls_Globals.Forms.frmBanlist.grdBanlist.Selected.Rows(0).Cells("method").Value = "Address" Then
                    Me.lblBanBy.Text = "This Player was Banned by IP Address."
                    _BanByHash = False
                Else
                    lblBanBy.Text = "This Player was Banned by CD-Key Hash."
                End If

                'Fill in the form with the information based
                'on the selected row
                With cls_Globals.Forms.frmBanlist.grdBanlist.Selected.Rows(0)

                    txtHash.Text = .Cells("cdkeyhash").Value
                    txtUsername.Text = .Cells("nick").Value

                    Try
                        IPAddress.IPAddress = .Cells("address").Value
                    Catch ex As Exception
                        IPAddress.IPAddress = "0.0.0.0"
                    End Try

                    txtProfileID.Text = .Cells("profileid").Value
                    txtReason.Text = .Cells("reason").Value

                    Dim BanTime As String
                    ' An end time of "never" marks a permanent ban.
                    If .Cells("period").Value.ToString.ToLower = "never" Then
                        BanTime = "perm"
                    Else
                        Dim banEnd As Date = Me.GetDateTime(.Cells("period").Value)
                        Dim span As TimeSpan = banEnd.ToUniversalTime.Subtract(Me.GetDateTime(.Cells("datetime").Value).ToUniversalTime)


                        ' Convert.ToInt32 rounds the double, so a creation time of 10:00 AM and an
                        ' end time of 11:30 AM on the same day give 90, and the combo shows "90".
                        Dim timepassed As Integer = Convert.ToInt32(span.TotalMinutes)
                        ' Minutes between the "datetime" (creation) and "period" (end) timestamps,
                        ' both taken back to UTC so a daylight-saving change in between does not
                        ' count, and taken as absolute, so the combo shows the ban's full length.
                        BanTime = Math.Abs(timepassed).ToString

                    End If

                    ' Setting Text fires cboBanTime_TextChanged, which fills the expiry label.
                    cboBanTime.Text = BanTime

                End With
            Else
                'Make sure cbo is set to zero (or larger) and not negative
                cboBanTime.Value = 0

                ' Text that looks like an IP address switches the form to ban by address; exactly
                ' 32 characters goes into the hash field; any other text is ignored. If the
                ' clipboard read failed and returned Nothing, reading Length throws, and the empty
                ' catch swallows it.
                Try
                    'try to auto-detect cdkey in clipboard
                    Dim clipboardtext As String = GetClipBoardText()

                    If IsIPAddress(clipboardtext) = True Then
                        Me.IPAddress.IPAddress = clipboardtext
                        Me.optBanBy.Value = "IP Address"
                    Else
                        If clipboardtext.Length = 32 Then
                            txtHash.Text = clipboardtext
                        End If
                    End If
                Catch ex As Exception
                End Try

            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.frmAddBan_Load - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" when there is no text, and Nothing after an exception, the String default. An
    ''' abort of the polling thread during the read is swallowed without logging.
    ''' </summary>
    Private Function GetClipBoardText() As String

        Try
            Dim iData As IDataObject = Clipboard.GetDataObject()

            ' Determines whether the data is in a format you can use. Mono gives Nothing for an
            ' empty clipboard.
            If iData IsNot Nothing AndAlso iData.GetDataPresent(DataFormats.Text) Then

                Return iData.GetData(DataFormats.Text).ToString

            Else

                Return ""

            End If
        Catch ex As Threading.ThreadAbortException
        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.GetClipBoardText - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

    Private Function IsIPAddress(ByVal sIP As String) As Boolean
        Dim position As Integer
        Try
            Dim startPos As Integer = 0
            Dim sBit As String

            Do
                ' position starts at the Integer default of 0.
                position = sIP.IndexOf(".", position)

                If position = -1 Then
                    sBit = sIP.Substring(startPos, sIP.Length - startPos)

                Else
                    sBit = sIP.Substring(startPos, position - startPos)

                End If

                Try
                    Dim Val As Integer = Integer.Parse(sBit)

                    If (Val < 0 Or Val > 255) Then
                        'Invalid IP
                        Return False
                    End If

                Catch ex As Exception
                    'not a valid number
                    Return False
                End Try

                ' After the last piece IndexOf gave -1, so adding 1 makes position 0 and ends the
                ' loop.
                position += 1

                'move to the char after "." and continue
                startPos = position

            Loop Until position = 0

            Return sIP.Split("."c).Length = 4

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.CheckIP - " & ex.Message, LogType.App_Errors)
        End Try
    End Function

#Region "Combobox"

    ''' <summary>
    ''' Binds the combo to a two-column table of display names and minute values; the combo shows
    ''' the name and reports the hidden minutes as Value. Perm maps to 0, which
    ''' cboBanTime_TextChanged shows as never.
    ''' </summary>
    Private Sub InitializeCombo()
        Try

            Dim dt As DataTable = New DataTable
            Dim DisplayCol As DataColumn = New DataColumn("Ban Time", GetType(String))
            Dim DataCol As DataColumn = New DataColumn("Value", GetType(Integer))

            dt.Columns.Add(DisplayCol)
            dt.Columns.Add(DataCol)

            Dim sDisplayList As String = "Perm,24 Hours,48 Hours,72 Hours,1 Week,1 Month"
            Dim sValueList As String = "0,1440,2880,4320,10080,43200"
            Dim names() As String = sDisplayList.Split(",")
            Dim Values() As String = sValueList.Split(",")
            Dim i As Int16
            For i = 0 To names.GetUpperBound(0)
                ' Create new row.
                Dim newRow As DataRow = dt.NewRow()
                ' Put some data in that row.

                newRow(0) = names(i)
                ' The string is converted to Integer by the column's type when it is stored.
                newRow(1) = Values(i)

                ' Add row to the table.
                dt.Rows.Add(newRow)
            Next

            With Me.cboBanTime


                .BeginUpdate()
                .DataSource = dt
                .ValueMember = "Value"
                .DisplayMember = "Ban Time"
                .DisplayLayout.Bands(0).Columns("Value").Hidden = True
                .DisplayLayout.Bands(0).Columns("Ban Time").Width = .Width
                .EndUpdate()

            End With

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.InitializeCombo - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Only digit keys and Backspace get through, so typed durations are whole minutes; preset
    ''' names arrive only by picking from the list.
    ''' </summary>
    Private Sub cboBanTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBanTime.KeyPress
        If Not Char.IsNumber(e.KeyChar.ToString) And Not e.KeyChar = vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows when the ban would expire. When editing, the start is the selected ban's creation
    ''' time; for a new ban it is now. Value is Nothing when the text matches no list row, and then
    ''' the typed minutes are used: for a new ban, "90" gives now plus 90 minutes. Any parse or
    ''' range failure shows "Unknown".
    ''' </summary>
    Private Sub cboBanTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBanTime.TextChanged


        Try

            Dim provider As New System.Globalization.CultureInfo("en-US")

            Dim old_date As Date = System.DateTime.Now
            Dim banAmount As Double
            If EditingBan Then

                'get the old date (the ban's creation time)

                'ban has to expire
                If cls_Globals.Forms.frmBanlist.grdBanlist.Selected.Rows(0).Cells("datetime").Value.ToString.ToLower = "never" Then
                    Me.lblBanTimeExpire.Text = "never"
                    Exit Sub
                End If

                If cboBanTime.Text.ToLower = "perm" Then
                    Me.lblBanTimeExpire.Text = "never"
                    Exit Sub
                End If

                Dim s As String = cls_Globals.Forms.frmBanlist.grdBanlist.Selected.Rows(0).Cells("datetime").Value
                Dim tmp() As String

                If s.IndexOf(" AM ") > -1 Then
                    tmp = Split(s, " AM ")
                    s = tmp(0).Trim & " AM"
                ElseIf s.IndexOf(" PM ") > -1 Then
                    tmp = Split(s, " PM ")
                    s = tmp(0).Trim & " PM"
                End If

                ' Unlike GetDateTime, a failure here does not fall back to now; it reaches the
                ' catch and shows "Unknown".
                old_date = System.DateTime.ParseExact(s, "yyyy/MM/dd hh:mm:ss tt", provider)

                Dim banTime As String = cboBanTime.Value

                If banTime Is Nothing Then
                    banTime = cboBanTime.Text.Trim
                    If banTime.Length = 0 Then
                        Me.lblBanTimeExpire.Text = "Unknown"
                        Exit Sub
                    End If
                End If

                ' A blank combo with no selected row has already shown "Unknown" above, so this
                ' conversion only sees typed or bound minutes.
                banAmount = Convert.ToDouble(banTime)

                Me.lblBanTimeExpire.Text = old_date.AddMinutes(banAmount).ToString

                Exit Sub
            End If

            Dim banTime2 As String = cboBanTime.Value

            If banTime2 Is Nothing Then
                banTime2 = cboBanTime.Text.Trim
                banAmount = Convert.ToDouble(banTime2)
                Me.lblBanTimeExpire.Text = old_date.AddMinutes(banAmount).ToString
            Else
                ' "0" is the Perm row's Value.
                If banTime2 = "0" Then
                    Me.lblBanTimeExpire.Text = "never"
                Else
                    banAmount = Convert.ToDouble(banTime2)
                    Me.lblBanTimeExpire.Text = old_date.AddMinutes(banAmount).ToString
                End If
            End If

        Catch ex As System.ArgumentOutOfRangeException
            Me.lblBanTimeExpire.Text = "Unknown"
        Catch ex As Exception
            Me.lblBanTimeExpire.Text = "Unknown"
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Aborts the polling thread if it is running; the ThreadAbortException this raises is caught
    ''' without logging in ClipboardChecker and in GetClipBoardText, so closing the form writes no
    ''' error.
    ''' </summary>
    Private Sub frmAddBan_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            If Not (_ClipboardThread Is Nothing) Then
                If _ClipboardThread.IsAlive = True Then _ClipboardThread.Abort()
            End If

        Catch ex As Exception
            Log("ERROR in 2142CC.frmAddBan.frmAddBan_Closing - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


End Class
