' One test a job of ../shared/JOBS.md, through Form1 with the device stand-in.
Imports System.IO

Public Class JobTests

    <Fact>
    Public Sub FindsTheDeviceAtStart()
        Run(Sub(form)
                Assert.Equal("Device found at COM3", form.Label13.Text)
                Assert.True(WaitFor(Function() form.Label12.Text.EndsWith("times" & vbCr)), form.Label12.Text)
                Assert.Contains("Serial: 000001", form.Label12.Text)
            End Sub, Device(3))
    End Sub

    <Fact>
    Public Sub ShowsLiveReadings()
        Run(Sub(form)
                Assert.True(WaitFor(Function() form.Label7.Text = "OFF"), form.Label7.Text)
                Assert.Equal("N.A.", form.Label2.Text)
                Assert.Equal("0", form.Label4.Text)
                Dim first As String = form.Label1.Text
                ' Tec1 starts at 22 and moves a fifth of the way to 2500 / 100 = 25 on each "r r",
                ' giving 22.60 and then 23.08, so successive polls change Label1.
                Assert.True(WaitFor(Function() form.Label1.Text <> first), "TEC1 did not move")
            End Sub, Device(4))
        ' A module whose readings header arrives 0.45 s before the rest, after Timer3's tick.
        Dim slow As Process = Device(26, command:="socat - PTY\,link=SLOW26\,raw\,echo=0")
        ' With a command, Device returns without its "r i" check, so the test waits for the SLOW26
        ' link itself.
        Assert.True(WaitFor(Function() File.Exists(Path.Combine(WorkDirectory, "SLOW26"))))
        Dim answering As New Threading.Thread(
            Sub()
                Using port As New IO.Ports.SerialPort(Path.Combine(WorkDirectory, "SLOW26"), 115200)
                    port.Open()
                    ' The thread answers by hand until Run stops the socat process after the form
                    ' has closed: "r i" gets "Match", and "r r" gets a readings block split by a
                    ' 450 ms gap, after which Label1 must still come to show the TEC1 value 21.50.
                    Do Until slow.HasExited
                        Dim request As String = port.ReadExisting()
                        If request.Contains("r i") Then port.Write("Match" & vbCrLf)
                        If request.Contains("r r") Then
                            port.Write("Readings")
                            Threading.Thread.Sleep(450)
                            port.Write(vbCrLf & "21.50 -45.00 24.00 0 0 10 OFF 7 000" & vbCrLf)
                        End If
                        Threading.Thread.Sleep(10)
                    Loop
                End Using
            End Sub)
        answering.Start()
        Run(Sub(form) Assert.True(WaitFor(Function() form.Label1.Text = "21.50"), form.Label1.Text), slow)
        answering.Join()
    End Sub

    <Fact>
    Public Sub ShowsTheLaserIndicatorFromTheReadings()
        Run(Sub(form)
                ' "LASER OFF" with PictureBox1 hidden is expected while the readings carry OFF as
                ' their mode.
                Assert.True(WaitFor(Function() form.Label24.Text = "LASER OFF"), form.Label24.Text)
                Assert.False(form.PictureBox1.Visible)
            End Sub, Device(5))
    End Sub

    <Fact>
    Public Sub StartsAndStopsTheLaser()
        Run(Sub(form)
                Click(form.Button1)
                Assert.True(WaitFor(Function() form.Label24.Text = "LASER ON" And form.Label7.Text = "ACC"), form.Label24.Text)
                Assert.True(form.PictureBox1.Visible)
                Assert.NotEqual("0", form.Label4.Text)
                form.Button2.PerformClick()
                Assert.True(WaitFor(Function() form.Label24.Text = "LASER OFF"), form.Label24.Text)
            End Sub, Device(6))
    End Sub

    <Fact>
    Public Sub ReadsTheSettings()
        Run(Sub(form)
                ' "r s" sends 2500 first and MaxCurrent 500 sixth; the test expects them shown as
                ' 25 and "(max.500mA)".
                Assert.True(WaitFor(Function() form.TextBox3.Text = "100"), form.TextBox3.Text)
                Assert.Equal("25", form.TextBox1.Text)
                Assert.Equal("I    (max.500mA)", form.Label9.Text)
                Enter(form.TextBox5, "c 3 150")
                ' ReadSettings clears TextBox1 first, so its wait ends only on a fresh "r s"
                ' answer; both the menu and Button4 are checked.
                ReadSettings(form)
                Assert.Equal("150", form.TextBox3.Text)
                Enter(form.TextBox5, "c 3 160")
                ReadSettings(form, form.Button4)
                Assert.Equal("160", form.TextBox3.Text)
            End Sub, Device(7))
    End Sub

    <Fact>
    Public Sub SendsTheSetpointsOnEnter()
        Run(Sub(form)
                Assert.True(WaitFor(Function() form.TextBox3.Text = "100"))
                Enter(form.TextBox1, "30.5")
                Enter(form.TextBox2, "20")
                Enter(form.TextBox3, "120")
                Enter(form.TextBox4, "2000")
                ReadSettings(form)
                Assert.Equal({"30.5", "20", "120", "2000"}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text, form.TextBox4.Text})
            End Sub, Device(8))
    End Sub

    <Fact>
    Public Sub SetsAutostart()
        Run(Sub(form)
                Assert.True(WaitFor(Function() form.TextBox3.Text = "100"))
                form.CheckBox1.Checked = True
                ' Pause lets the checkbox's write go out alone before ReadSettings sends its own.
                Pause()
                ReadSettings(form)
                Assert.True(form.CheckBox1.Checked)
                form.Button6.PerformClick()
                Assert.True(WaitFor(Function() Saved(9).Contains("a=1")), Saved(9))
            End Sub, Device(9))
    End Sub

    <Fact>
    Public Sub ShowsTheCommandStatus()
        Run(Sub(form)
                Enter(form.TextBox5, "e 0")
                Assert.True(WaitFor(Function() form.Label32.Text = "Command OK"), form.Label32.Text)
                Assert.Equal(Color.Green, form.Label32.ForeColor)
                Enter(form.TextBox5, "x 9")
                Assert.True(WaitFor(Function() form.Label32.Text = "Command error"), form.Label32.Text)
                Assert.Equal(Color.Red, form.Label32.ForeColor)
            End Sub, Device(10))
    End Sub

    <Fact>
    Public Sub SavesTheSettingsInTheDevice()
        Run(Sub(form)
                Enter(form.TextBox5, "c 3 140")
                form.SaveSettingsToolStripMenuItem.PerformClick()
                Assert.True(WaitFor(Function() Saved(11).Contains("3=140")), Saved(11))
                Enter(form.TextBox5, "c 3 130")
                form.Button6.PerformClick()
                Assert.True(WaitFor(Function() Saved(11).Contains("3=130")), Saved(11))
            End Sub, Device(11))
        Run(Sub(form) Assert.True(WaitFor(Function() form.TextBox3.Text = "130"), form.TextBox3.Text), Device(11, fresh:=False))
    End Sub

    <Fact>
    Public Sub FindsAndClosesThePort()
        Run(Sub(form)
                Assert.Equal("Device found at COM12", form.Label13.Text)
                form.FindNextDeviceToolStripMenuItem.PerformClick()
                Assert.Equal("Device found at COM13", form.Label13.Text)
                form.ClosePortToolStripMenuItem.PerformClick()
                Assert.True(WaitFor(Function() form.Label24.Text = "Port Closed" And form.Label12.Text = "Device information"), form.Label24.Text)
                Assert.Equal({"-", "-", "-", "-"}, {form.Label1.Text, form.Label7.Text, form.TextBox1.Text, form.Label28.Text})
                ' The Timer2 intervals of 5000 after closing and 500 after a find are asserted as
                ' they stand.
                Assert.Equal(5000, form.Timer2.Interval)
                form.FindDeviceToolStripMenuItem.PerformClick()
                Assert.Equal("Device found at COM12", form.Label13.Text)
                Assert.Equal(500, form.Timer2.Interval)
                form.ClosePortToolStripMenuItem.PerformClick()
                ' After COM12 is closed, Button3 is expected to go on past it to COM13 rather than
                ' return to COM12.
                form.Button3.PerformClick()
                Assert.Equal("Device found at COM13", form.Label13.Text)
            End Sub, Device(12), Device(13))
    End Sub

    <Fact>
    Public Sub KeepsTheWindowOnTop()
        Run(Sub(form)
                form.AlwaysOnTopToolStripMenuItem.PerformClick()
                Assert.True(form.TopMost And form.AlwaysOnTopToolStripMenuItem.Checked)
                form.AlwaysOnTopToolStripMenuItem.PerformClick()
                Assert.False(form.TopMost Or form.AlwaysOnTopToolStripMenuItem.Checked)
            End Sub, Device(14))
    End Sub

    <Fact>
    Public Sub ShowsReadingSevenInOtherSettings()
        Run(Sub(form)
                For Each time As Integer In {1, 2}
                    form.OtherSettingsToolStripMenuItem.PerformClick()
                    ' The default instance is read after each click; on the second pass the form
                    ' has been closed and opened again and must still fill TextBox2.
                    Dim other As Form3 = Global.WindowsApplication1.My.MyProject.Forms.Form3
                    Assert.True(other.Visible)
                    Assert.True(WaitFor(Function() IsNumeric(other.TextBox2.Text)), other.TextBox2.Text)
                    Dim first As String = other.TextBox2.Text
                    Assert.True(WaitFor(Function() other.TextBox2.Text <> first), "reading 7 did not change")
                    other.Close()
                Next
            End Sub, Device(15))
    End Sub

    <Fact>
    Public Sub WritesTheFirmwareUpdate()
        Run(Sub(form)
                ' File.ReadAllText throws if update.bat is absent, so deleting it first makes the
                ' batch that is read the one this click wrote, in the directory Run set.
                File.Delete("update.bat")
                form.UpdateFirmwareToolStripMenuItem.PerformClick()
                Dim update As Form2 = Global.WindowsApplication1.My.MyProject.Forms.Form2
                Assert.True(update.Visible)
                Assert.Contains("-PCOM16 ", UpdateBatch(update.Button1))
                ' After the click, the port is expected to be closed and Timer2 stopped.
                Assert.False(form.MS.IsOpen Or form.Timer2.Enabled)
            End Sub, Device(16))
    End Sub

    <Fact>
    Public Sub SendsServiceCommands()
        Run(Sub(form)
                Enter(form.TextBox6, "654321")
                Enter(form.TextBox7, "Module7")
                Click(form.Button8)
                form.TextBox12.Text = "33"
                Click(form.Button10)
                Click(form.Button7)
                form.TextBox5.Text = "f s"
                Click(form.Button5)
                ' "f i" and "f n" save on their own but "f t" does not, so t=33 appears only after
                ' the "f s" sent through Button5.
                Assert.True(WaitFor(Function() Saved(17).Contains("t=33")), Saved(17))
                Assert.Contains("5=2000", Saved(17))
                Assert.Contains("i=654321", Saved(17))
                Assert.Contains("n=Module7", Saved(17))
                ReadSettings(form)
                Assert.True(WaitFor(Function() form.Label28.Text = "4"), form.Label28.Text)
            End Sub, Device(17))
    End Sub
End Class
