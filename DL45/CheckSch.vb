''' <summary>
''' Shows whether the scheduler process is running and whether its "Data Loader Scheduler" startup
''' value exists under the machine Run key. It also lets the user start the scheduler and, on close,
''' adds or removes that startup value through the DLSD.exe helper. The Load handler reads the
''' process list and the registry and sets both the checkbox and the stored startup flag. The close
''' handler compares the checkbox against that flag, so the helper is launched only when the user
''' changed the setting.
''' </summary>
Friend Class CheckSch
    ''' <summary>
    ''' Holds whether the Run registry value existed at load time, not whether the process was
    ''' running; the close handler depends on this to detect a change.
    ''' </summary>
    Dim SchedulerWasRunningAtStartup As Boolean
    Private Sub closebutt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles CloseButt.Click

        On Error GoTo er
        ' Checked with no entry at load sends SETKEY, and unchecked with an entry sends DELKEY; an
        ' unchanged checkbox launches nothing.
        If CheckBox1.Checked Then
            If Not SchedulerWasRunningAtStartup Then
                Dim proStart As ProcessStartInfo
                Dim proc As Process
                proStart = New ProcessStartInfo
                proc = New Process

                With proStart
                    .UseShellExecute = True
                    .FileName = My.Application.Info.DirectoryPath & "\DLSD.exe"
                    .WindowStyle = ProcessWindowStyle.Normal
                    ' The runas verb with shell execute asks Windows to run the helper elevated,
                    ' because writing under HKEY_LOCAL_MACHINE needs administrator rights.
                    .Verb = "runas"
                    .Arguments = "SETKEY"
                End With


                proc = Process.Start(proStart)
            End If
        Else
            If SchedulerWasRunningAtStartup Then
                Dim proStart As ProcessStartInfo
                Dim proc As Process
                proStart = New ProcessStartInfo
                proc = New Process

                With proStart
                    .UseShellExecute = True
                    .FileName = My.Application.Info.DirectoryPath & "\DLSD.exe"
                    .WindowStyle = ProcessWindowStyle.Normal
                    .Verb = "runas"
                    .Arguments = "DELKEY"
                End With


                proc = Process.Start(proStart)
            End If
        End If



        Me.Close()
        Exit Sub
' Any failure, such as the user declining the elevation prompt, shows the error text and still
' closes the form.
er:
        MsgBox(Err.Description)
        Me.Close()
    End Sub

    Private Sub CheckSch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Process names carry no ".exe", so this matches the scheduler executable's base name.
        If IsProcessRunning("DataLoaderScheduler") Then
            Label1.Text = "Data Loader Scheduler is Running"
            startit.Visible = False
        Else
            Label1.Text = "Data Loader Scheduler is Not Running"
            startit.Visible = True
        End If
        ' PROCESSOR_ARCHITEW6432 is set only for a 32-bit process on 64-bit Windows, for example
        ' "AMD64", which contains "64", so the WOW6432Node copy of the Run key is read.
        If InStr(Environment.GetEnvironmentVariable("PROCESSOR_ARCHITEW6432"), "64") > 0 Then
            'running 64 bit windows
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\WOW6432Node\Microsoft\Windows\CurrentVersion\Run", "Data Loader Scheduler", Nothing) Is Nothing Then
                CheckBox1.Checked = False
                SchedulerWasRunningAtStartup = False
            Else
                CheckBox1.Checked = True
                SchedulerWasRunningAtStartup = True
            End If
        Else
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Run", "Data Loader Scheduler", Nothing) Is Nothing Then
                CheckBox1.Checked = False
                SchedulerWasRunningAtStartup = False
            Else
                CheckBox1.Checked = True
                SchedulerWasRunningAtStartup = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Upper-cases both names so the match ignores case, returns True on the first hit, and returns
    ''' False when no process matches.
    ''' </summary>
    Public Function IsProcessRunning(ByVal name As String) As Boolean

        'get the running processes
        For Each clsProcess As Process In Process.GetProcesses()
            'look for the passed in name
            If UCase(clsProcess.ProcessName) = UCase(name) Then
                'if found, return true
                Return True
            End If
        Next
        ' if not found, return false
        Return False
    End Function

    Private Sub startit_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles startit.Click

        On Error GoTo er
        Dim rc
        ' On error the message shows but the form stays open.
        rc = Shell(My.Application.Info.DirectoryPath & "\DataLoaderScheduler.exe", AppWinStyle.MinimizedFocus)
        Label1.Text = "Data Loader is now Running"
        ' Disabling the button stops a second launch from this form.
        startit.Enabled = False
        Exit Sub
er:
        MsgBox((Err.Description))
    End Sub
End Class
