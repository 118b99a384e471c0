' Runs a test as the program runs: the device stand-in on a pseudo-terminal started by
' stubs/device in a working directory of its own, and Form1 loaded as the default instance on an
' STA thread, driven by clicks and keys while messages are pumped so that its timers run.
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports WindowsApplication1

Public Module Rig
    ReadOnly Stubs As String = FindStubs(AppDomain.CurrentDomain.BaseDirectory)
    Public ReadOnly WorkDirectory As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "laser-tests")).FullName

    Function FindStubs(ByVal folder As String) As String
        Return If(Directory.Exists(Path.Combine(folder, "stubs")), Path.Combine(folder, "stubs"), FindStubs(Path.GetDirectoryName(folder.TrimEnd("/"c))))
    End Function

    ''' <summary>Starts stubs/device n, by default with a new device, or `command` behind COMn.</summary>
    Function Device(ByVal n As Integer, Optional ByVal fresh As Boolean = True, Optional ByVal command As String = Nothing) As Process
        If fresh Then File.Delete(Path.Combine(WorkDirectory, "COM" & n & ".eeprom"))
        File.Delete(Path.Combine(WorkDirectory, "COM" & n))
        Dim info As New ProcessStartInfo("bash", Path.Combine(Stubs, "device") & " " & n)
        If command IsNot Nothing Then info = New ProcessStartInfo("socat", "PTY,link=COM" & n & ",raw,echo=0 EXEC:'" & command & "'")
        info.WorkingDirectory = WorkDirectory
        info.UseShellExecute = False
        Dim started As Process = Process.Start(info)
        Assert.True(WaitFor(Function() File.Exists(Path.Combine(WorkDirectory, "COM" & n))), "COM" & n & " did not appear")
        If command IsNot Nothing Then Return started
        ' The stand-in is ready once it answers, as the scan's 400 ms time-out needs.
        Directory.SetCurrentDirectory(WorkDirectory)
        Using port As New IO.Ports.SerialPort("COM" & n, 115200)
            port.Open()
            port.Write("r i")
            Dim answer As String = ""
            Assert.True(WaitFor(Function()
                                    answer &= port.ReadExisting()
                                    Return answer.Contains("times")
                                End Function), "COM" & n & " did not answer")
        End Using
        Return started
    End Function

    Sub [Stop](ByVal device As Process)
        Process.Start("kill", device.Id.ToString()).WaitForExit()
        device.WaitForExit()
    End Sub

    ''' <summary>What the device stand-in saved on COMn.</summary>
    Function Saved(ByVal n As Integer) As String
        Dim file As String = Path.Combine(WorkDirectory, "COM" & n & ".eeprom")
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function

    ''' <summary>Runs body with Form1 loaded, then closes the forms and stops the devices.</summary>
    Sub Run(ByVal body As Action(Of Form1), ParamArray ByVal devices() As Process)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(
            Sub()
                Directory.SetCurrentDirectory(WorkDirectory)
                Dim form As Form1 = Global.WindowsApplication1.My.MyProject.Forms.Form1
                Try
                    form.Show()
                    Pause()
                    body(form)
                Catch e As Exception
                    failure = e
                Finally
                    For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        open.Close()
                    Next
                    form.Dispose()
                End Try
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        For Each started As Process In devices
            [Stop](started)
        Next
        For Each link As String In Directory.GetFiles(WorkDirectory, "COM*").Where(Function(file) Not file.EndsWith(".eeprom"))
            File.Delete(link)
        Next
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Pumps messages until condition holds; False when it does not within the time.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 5) As Boolean
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Presses and releases a key in a box, through the box's own key events.</summary>
    Sub Press(ByVal box As Control, ByVal key As Keys)
        For Each handler As String In {"OnKeyDown", "OnKeyUp"}
            GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(key)})
        Next
    End Sub

    ''' <summary>Types text into a box and presses Enter, then waits so that the next write is a command of its own.</summary>
    Sub Enter(ByVal box As Control, ByVal text As String)
        box.Text = text
        Press(box, Keys.Return)
        Pause()
    End Sub

    ''' <summary>Clicks a button, then waits so that the next write is a command of its own.</summary>
    Sub Click(ByVal button As Button)
        button.PerformClick()
        Pause()
    End Sub

    Sub Pause()
        WaitFor(Function() False, 0.2)
    End Sub

    ''' <summary>Reads the settings through the menu, or the button, and waits for them to be shown.</summary>
    Sub ReadSettings(ByVal form As Form1, Optional ByVal button As Button = Nothing)
        form.TextBox1.Text = ""
        If button Is Nothing Then form.ReadSettingsToolStripMenuItem.PerformClick() Else button.PerformClick()
        Assert.True(WaitFor(Function() form.TextBox1.Text <> ""), "settings not read")
    End Sub

    ''' <summary>Clicks a button that runs Form1's firmware update and returns the batch it wrote.</summary>
    Function UpdateBatch(ByVal button As Button) As String
        Try
            button.PerformClick()
        Catch e As ComponentModel.Win32Exception
            ' Mono has no shell that runs a batch file; the batch is written before.
        End Try
        Return File.ReadAllText("update.bat")
    End Function
End Module
