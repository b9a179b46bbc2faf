Public Class clsStartup

    Private Shared _fSplash As New frmSplash

    Private Shared Sub PerformDotNetCheck()
        Dim dotnetErrMsg As String
        dotnetErrMsg = "You *MUST* install the .NET Framework v1.1 (with Service Pack)" + _
						vbCrLf + "from http://windowsupdate.microsoft.com before you can continue." + _
						vbCrLf + vbCrLf + "2142cc will NOT work with the .NET v2.0 BETA framework." + _
						vbCrLf + vbCrLf + "Go to www.servercontrol.example and click on the FAQ section to learn more" + _
						vbCrLf + "and get direct links to the .NET framework installations."

		Dim oldSP As Integer = -1
		Try
            ' If the key is missing, OpenSubKey returns Nothing and the call throws into the Catch
            ' below. If only the SP value is missing, Nothing becomes 0 and reads as "no service
            ' pack".
            oldSP = Microsoft.Win32.Registry.LocalMachine.OpenSubKey( _
                "Software\Microsoft\NET Framework Setup\NDP\v1.1.4322").GetValue("SP")

			If (oldSP = 0) Then
                MessageBox.Show("You are missing the service pack for the .NET Framework v1.1" + _
								vbCrLf + dotnetErrMsg, _
                                cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
			ElseIf (oldSP < 0) Then 'it doesnt even have v1.1 installed?
                MessageBox.Show(dotnetErrMsg, _
                                cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
			' We catch any exception, because the error means the RegKey does not exist, which
			' basiclly means .net 1.1 is not installed, or you have .NET v2 (beta)
            MessageBox.Show(dotnetErrMsg, _
                            cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Return
    End Sub

    <STAThread()> Public Shared Sub Main()
		Dim args As String = Command()

		cls_Globals.cfg.SkipDotNetCheck = False
        ' Matched case-insensitively anywhere in the command line, so any argument containing this
        ' word skips the check.
        If args.ToLower.IndexOf("skipdotnetcheck") > -1 Then
            cls_Globals.cfg.SkipDotNetCheck = True
        End If

        If cls_Globals.cfg.SkipDotNetCheck = False Then
            PerformDotNetCheck()
        End If

		Dim fMain As Form1
		Dim frmLog As ctlLog

		Dim gl As New cls_Globals

        cls_Globals.AppName = "2142cc Client"


        ' Shown and repainted before Form1 is constructed, so the splash stays visible while the
        ' main form is built.
        _fSplash.Show()
        _fSplash.Refresh()
        ' Declining the EULA (shown from the splash) calls Application.Exit before any message
        ' loop runs, which closes the splash but would not stop Application.Run below.
        If _fSplash.IsDisposed Then Return

		fMain = New Form1
		fMain.Glo = gl
        ' The splash and the log control are stored in cls_Globals before Application.Run, so both
        ' are set by the time the main form loads.
        cls_Globals.Forms.frmSplash = _fSplash

		' Create our logwindow object
        frmLog = New ctlLog
        cls_Globals._ctlLog = frmLog
        cls_Globals._ctlLog.Glo = gl
        ' The daemon log polling posts to the log grid (BeginInvoke) before the Log screen hosts
        ' this control, so it gets its window handle here.
        Dim logHandle As IntPtr = frmLog.Handle

        ' Start our application...
        Try
            Application.Run(fMain)
        Catch ex As Exception When Not TypeOf ex Is Threading.ThreadAbortException
            MessageBox.Show(ex.ToString(), _
                            cls_Globals.AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
