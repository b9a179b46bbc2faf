''' <summary>
''' A labelled slider control that keeps a trackbar, a numeric text box and min/max labels in step,
''' and raises ValueChanged when the user drags the slider or enters a valid number. Min and Max
''' write both the label text and the trackbar bounds, but their getters read the labels back, so
''' the labels are what txtValue_Validated checks against. Setting Max also resizes the text box's
''' character limit through SetMaxLength. Locking, the ranked marker and tooltips are one-way
''' switches applied to the child controls.
''' </summary>
Public Class ctlSlider

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Event ValueChanged(ByVal val As Integer)

    ''' <summary>
    ''' Only user scrolling reaches this handler, so values set through Value or sValue update the
    ''' text box without raising ValueChanged.
    ''' </summary>
    Private Sub Slider_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Slider.Scroll
        txtValue.Text = Slider.Value
        RaiseEvent ValueChanged(Slider.Value)
    End Sub

    Public Property SettingText() As String
        Get
            Return lblText.Text
        End Get
        Set(ByVal Value As String)
            lblText.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Set the slider as a string, sets the textbox and visualValue
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property sValue() As String
        Get
            Return Slider.Value.ToString
        End Get
        Set(ByVal Value As String)
            Try
                ' A Nothing value leaves both the text box and the slider unchanged.
                If Value Is Nothing Then Exit Property
                ' The text box is written before the slider, so a non-numeric or out-of-range
                ' string is already shown when the slider assignment throws; the message box then
                ' reports the setting label and the range.
                txtValue.Text = Value
                Slider.Value = Value
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbNewLine & "SettingsText = " & SettingText & " Min =" & Slider.Minimum.ToString & " Max = " & Slider.Maximum.ToString)
            End Try
        End Set
    End Property

    Public Property Value() As Int16
        Get
            ' Narrowing to Int16 assumes the slider range fits within Int16.
            Return CType(Slider.Value, Int16)
        End Get
        Set(ByVal Value As Int16)
            ' The slider is set first, so a value outside Minimum..Maximum throws before the text
            ' box changes.
            Slider.Value = Value
            txtValue.Text = CStr(Value)
        End Set
    End Property

    Public Property Min() As Int16
        Get
            ' The range is read back from the label text, so if the label does not hold a number
            ' this conversion throws.
            Return Convert.ToInt16(lblMin.Text)
        End Get
        Set(ByVal Value As Int16)
            Try
                lblMin.Text = CStr(Value)
                Slider.Minimum = Value
            Catch ex As Exception
                ' Failures here are only logged, not shown to the user.
                cls_Globals.Log("ERROR in 2142CC.ctlSlider.Min.Set - " & ex.Message, LogType.App_Errors)
            End Try
        End Set
    End Property

    Public Property Max() As Int16
        Get
            Return Convert.ToInt16(lblMax.Text)
        End Get
        Set(ByVal Value As Int16)
            Try
                lblMax.Text = CStr(Value)
                Slider.Maximum = Value
                ' This runs after the label is written, because SetMaxLength reads Max back from
                ' lblMax.
                SetMaxLength()
            Catch ex As Exception
                cls_Globals.Log("ERROR in 2142CC.ctlSlider.Max.Set - " & ex.Message, LogType.App_Errors)
            End Try
        End Set
    End Property

    Public Property LargeChange() As Int16
        Get
            Return Slider.LargeChange
        End Get
        Set(ByVal Value As Int16)
            Slider.LargeChange = Value
        End Set
    End Property

    Public Property SmallChange() As Int16
        Get
            Return Slider.SmallChange
        End Get
        Set(ByVal Value As Int16)
            Slider.SmallChange = Value
        End Set
    End Property

    Public Function SetMaxLength() As Int16
        'Sets the maxlength of the text property 
        'so that it will not allow more charachters than is acceptable
        If Max = 0 Then
            ' A zero Max falls back to three characters; otherwise Max 250 gives "250", a limit of
            ' 3.
            txtValue.MaxLength = 3
        Else
            txtValue.MaxLength = Max.ToString.Length
        End If
    End Function

    ''' <summary>
    ''' Set the tooltip for the object
    ''' </summary>
    ''' <value>tootip text</value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ToolTipOnToolTip2() As String
        Get
        End Get
        Set(ByVal Value As String)
            SetToolTip(Value)
        End Set
    End Property

    ''' <summary>
    ''' Locks the control from user input
    ''' </summary>
    ''' <value>true/false</value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IsLocked() As Boolean
        Set(ByVal Value As Boolean)
            ' Only True acts, so once locked the control cannot be unlocked through this property.
            If Value = True Then

                'Position the pct bigger than control so tooltip works correclty
                pctLocked.Visible = True
                pctLocked.Left = lblText.Left
                ' The picture takes the label's old left edge and the label moves right by the
                ' picture's width.
                lblText.Left = pctLocked.Left + pctLocked.Width

                lblText.Enabled = False
                lblMax.Enabled = False
                lblMin.Enabled = False
                txtValue.Enabled = False
                Slider.Enabled = False
            End If
        End Set
        Get
        End Get
    End Property

    Dim _IsRankedSetting As Boolean
    Public Property IsRankedSetting()
        Get
            Return _IsRankedSetting
        End Get
        Set(ByVal Value)
            ' Like IsLocked, only True acts; False leaves an earlier True in place.
            If Value = True Then
                _IsRankedSetting = True
                lblRankedSetting.Visible = True
            End If
        End Set
    End Property

    ' ===================================================================
    ' The following section allows the use of ToolTips in a pleasant way
    ' think of this section as set once, for the whole control.
    ' ===================================================================

    Private Sub SetToolTip(ByVal s As String)
        Try
            Dim ctl As Control
            ' Each child gets its own tooltip object, and the title is taken from the label at
            ' call time, so a later SettingText change does not update it.
            For Each ctl In Panel.Controls
                Try
                    Dim t As New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo
                    t.ToolTipText = s
                    t.ToolTipTitle = lblText.Text
                    UltraToolTipManager.SetUltraToolTip(ctl, t)
                    UltraToolTipManager.SetUltraToolTip(Panel, t)
                Catch ex As Exception
                    Console.Write("Error Setting Tooltip")
                End Try
            Next
        Catch ex As Exception
            cls_Globals.Log("ERROR in 2142CC.ctlSlider.SetToolTip - " & ex.Message, LogType.App_Errors)
        End Try
    End Sub


    Public Function SetTickFrequency(ByVal I As Integer)
        'Sets the frequency of tickstop ticks based on the number 
        'dor example if you have a max of 20 make it 0-19 or 0-24 (or 0-99)
        Dim T As Int16 = Slider.Maximum - Slider.Minimum
        Slider.TickFrequency = (T / I)
    End Function

    Private Sub txtValue_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValue.Enter
        ' Selecting everything lets typing replace the value rather than append within MaxLength.
        txtValue.SelectAll()
    End Sub

    Private Sub ctlSlider_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtValue.NumericInputOnly = True
        ' The caption comes from Tag on load, replacing any SettingText assigned before the
        ' control loaded.
        lblText.Text = Me.Tag
    End Sub

    Private Sub txtValue_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValue.Validated
        ' Empty text is ignored and the slider keeps its previous value.
        If txtValue.Text = "" Then Exit Sub
        Dim v As Int16
        Dim s As String
        Try
            ' The message is built before conversion so that the catch block can show it too.
            s = "Please enter a value between " & Me.Min & " and " & Me.Max & "."
            v = Convert.ToInt16(txtValue.Text)
            ' Example with Min 0 and Max 50: "60" fails this test and the text is reset to "0",
            ' while "40000" overflows Int16 in the conversion and lands in the catch without a
            ' reset.
            If v >= Me.Min And v <= Me.Max Then
                Slider.Value = v
                RaiseEvent ValueChanged(Slider.Value)
            Else
                MessageBox.Show(s, "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Only the text is reset; the slider keeps its earlier value.
                txtValue.Text = CStr(Me.Min)
                txtValue.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(s)
        End Try
    End Sub
End Class
