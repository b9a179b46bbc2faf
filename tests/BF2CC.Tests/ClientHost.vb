''' <summary>
''' Runs the client's own Main (BF2CC.exe) in an AppDomain of its own, so that every test starts
''' a fresh client with its shared state new. Steps run inside that domain through Run.
''' </summary>
Public Class ClientHost
    Implements IDisposable

    Public Shared ReadOnly BaseDir As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>Where the client keeps its files: beside the program the process runs (the test host).</summary>
    Public Shared ReadOnly ClientDir As String = Application.StartupPath
    Private ReadOnly _domain As AppDomain
    Private ReadOnly _thread As Thread

    ''' <summary>
    ''' Removes what the client writes beside itself, so it starts as on a first run, unless
    ''' firstRun is False; then starts it.
    ''' </summary>
    Public Sub New(Optional ByVal firstRun As Boolean = True)
        If firstRun Then
            For Each f In {"Tips.xml", "EULA.txt", "BF2CC_Config.xml", "Maps.xml", "banlist.xml"}
                File.Delete(Path.Combine(ClientDir, f))
            Next
            If Directory.Exists(Path.Combine(ClientDir, "XML")) Then Directory.Delete(Path.Combine(ClientDir, "XML"), True)
        End If
        _domain = AppDomain.CreateDomain("client" & Guid.NewGuid.ToString("N"), Nothing, New AppDomainSetup With {.ApplicationBase = BaseDir})
        _domain.DoCallBack(AddressOf Driver.StartAnswering)
        _thread = New Thread(AddressOf RunClient)
        _thread.SetApartmentState(ApartmentState.STA)
        _thread.IsBackground = True
        _thread.Start()
    End Sub

    Private Sub RunClient()
        Try
            _domain.ExecuteAssembly(Path.Combine(BaseDir, "BF2CC.exe"))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>True once the client's Main has returned.</summary>
    Public Function Exited(ByVal seconds As Integer) As Boolean
        Return _thread.Join(seconds * 1000)
    End Function

    Public Sub SetData(ByVal name As String, ByVal value As Object)
        _domain.SetData(name, value)
    End Sub

    Public Function GetData(ByVal name As String) As Object
        Return _domain.GetData(name)
    End Function

    ''' <summary>Runs a step inside the client's domain; a failure there fails the test here.</summary>
    Public Sub Run(ByVal [step] As CrossAppDomainDelegate)
        _domain.SetData("step", [step])
        _domain.SetData("error", Nothing)
        _domain.DoCallBack(AddressOf Driver.RunStep)
        Dim err As String = CStr(_domain.GetData("error"))
        If err IsNot Nothing Then Throw New Xunit.Sdk.XunitException(err)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            _domain.DoCallBack(AddressOf Driver.Quit)
        Catch ex As Exception
        End Try
        _thread.Join(10000)
        Dim unload As New Thread(Sub()
                                     Try
                                         AppDomain.Unload(_domain)
                                     Catch ex As Exception
                                     End Try
                                 End Sub)
        unload.IsBackground = True
        unload.Start()
        If Not unload.Join(60000) Then Throw New TimeoutException("Timed out waiting for the client's domain to unload")
    End Sub
End Class

''' <summary>
''' Test-side helpers that run inside the client's domain: waiting for forms, running code on the
''' UI thread, and answering message boxes as a user would.
''' </summary>
Public Module Driver
    ''' <summary>Message box texts in the order shown.</summary>
    Public ReadOnly Shown As New List(Of String)
    ''' <summary>Answers by a part of the text; any other box gets OK, or Cancel where it has one.</summary>
    Public ReadOnly Answers As New Dictionary(Of String, DialogResult)

    Public Sub RunStep()
        Try
            CType(AppDomain.CurrentDomain.GetData("step"), CrossAppDomainDelegate).Invoke()
        Catch ex As Exception
            AppDomain.CurrentDomain.SetData("error", ex.ToString)
        End Try
    End Sub

    Public Sub StartAnswering()
        Dim t As New Thread(AddressOf Answer)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Answer()
        Dim done As New HashSet(Of Form)
        Do
            Thread.Sleep(100)
            For Each f In OpenForms()
                If f.GetType.Name <> "MessageBoxForm" OrElse done.Contains(f) OrElse Not f.IsHandleCreated Then Continue For
                done.Add(f)
                Dim text As String = CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                Dim buttons As MessageBoxButtons = CType(f.GetType.GetField("msgbox_buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                Dim res As DialogResult = If(buttons = MessageBoxButtons.OK, DialogResult.OK, DialogResult.Cancel)
                SyncLock Shown
                    Shown.Add(text)
                    For Each a In Answers
                        If text.Contains(a.Key) Then res = a.Value
                    Next
                End SyncLock
                f.BeginInvoke(New MethodInvoker(Sub() f.DialogResult = res))
            Next
        Loop
    End Sub

    Public Function OpenForms() As List(Of Form)
        Try
            Return Application.OpenForms.Cast(Of Form).ToList
        Catch ex As InvalidOperationException
            Return New List(Of Form)
        End Try
    End Function

    ''' <summary>Waits for an open form of type T, shown and loaded (Mono's Form sets shown_raised after Load).</summary>
    Public Function WaitForForm(Of T As Form)(Optional ByVal seconds As Integer = 30) As T
        Dim shown = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return WaitFor(Function() OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso CBool(shown.GetValue(f))), seconds, GetType(T).Name)
    End Function

    Public Function WaitFor(Of T)(ByVal value As Func(Of T), Optional ByVal seconds As Integer = 30, Optional ByVal what As String = "condition") As T
        Dim until As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            Dim v As T = value()
            If v IsNot Nothing AndAlso Not (TypeOf v Is Boolean AndAlso Not CBool(CObj(v))) Then Return v
            If DateTime.Now > until Then Throw New TimeoutException("Timed out waiting for " & what & Seen())
            Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>The message boxes shown and the end of the client's log, to tell why a wait failed.</summary>
    Private Function Seen() As String
        Dim log As String = ""
        Try
            log = LogText()
        Catch ex As Exception
        End Try
        SyncLock Shown
            Return vbCrLf & "Boxes: " & String.Join(" | ", Shown) & vbCrLf & "Log: " & log.Substring(Math.Max(0, log.Length - 2000))
        End SyncLock
    End Function

    ''' <summary>Runs an action on the thread that owns the control, and waits for it (a minute at most).</summary>
    Public Sub UI(ByVal owner As Control, ByVal action As MethodInvoker)
        If Not owner.InvokeRequired Then
            action()
            Return
        End If
        Dim r = owner.BeginInvoke(action)
        If Not r.AsyncWaitHandle.WaitOne(60000) Then
            SyncLock Shown
                Throw New TimeoutException("Timed out waiting for the UI thread to run a step" & vbCrLf & "Boxes: " & String.Join(" | ", Shown))
            End SyncLock
        End If
        owner.EndInvoke(r)
    End Sub

    Public Function ShownText(ByVal part As String) As Boolean
        SyncLock Shown
            Return Shown.Any(Function(s) s.Contains(part))
        End SyncLock
    End Function

    Public Sub Quit()
        Dim f = OpenForms.FirstOrDefault
        If f IsNot Nothing Then f.BeginInvoke(New MethodInvoker(AddressOf Application.Exit))
    End Sub
End Module

Public Module Dialogs
    ''' <summary>Answers a VB InputBox (a plain form titled as asked) with the given text and OK.</summary>
    Public Sub AnswerInputBox(ByVal title As String, ByVal text As String)
        Dim f As Form = WaitFor(Function() OpenForms.FirstOrDefault(Function(x) x.Text = title AndAlso x.Visible), 30, "input box " & title)
        UI(f, Sub()
                  f.Controls.OfType(Of TextBox).First.Text = text
                  f.DialogResult = DialogResult.OK
              End Sub)
    End Sub
End Module
