' The rules and error paths that the jobs rest on, grouped by the part of Form1 that holds them.

Public Class RuleTests

    <Fact>
    Public Sub ScanLeavesSilentPortsRestartsAtComOneAndFindsTheNext()
        ' COM20 runs sleep behind socat, so it never answers and the scan must move past it;
        ' Device skips its readiness check for such a command.
        Dim silent As Process = Device(20, command:="sleep 600"), first As Process = Device(21)
        Run(Sub(form)
                Assert.Equal("Device found at COM21", form.Label13.Text)
                [Stop](first)
                ' With COM21 stopped no port answers, so the scan ends in "Device not found";
                ' after that, a new COM21 is expected to be found again, past the silent COM20.
                form.Button3.PerformClick()
                Assert.Equal("Device not found", form.Label13.Text)
                Dim again As Process = Device(21)
                form.Button3.PerformClick()
                Assert.Equal("Device found at COM21", form.Label13.Text)
                ' first and again are stopped in the body, so only silent is handed to Run.
                [Stop](again)
            End Sub, silent)
    End Sub

    <Fact>
    Public Sub DecodingShowsCommandErrorOverOkAndTurnsAutostart()
        Run(Sub(form)
                Assert.True(WaitFor(Function() form.TextBox1.Text = "25"), form.TextBox1.Text)
                Assert.False(form.CheckBox1.Checked)
                ' Label32 is expected to hold a single space until a command reply is decoded.
                Assert.True(WaitFor(Function() form.Label32.Text = " "), form.Label32.Text)
                form.SerialPrint("e 0")
                Threading.Thread.Sleep(200)
                form.SerialPrint("x 9")
                Threading.Thread.Sleep(200)
                Assert.True(WaitFor(Function() form.Label32.Text <> " "), form.Label32.Text)
                Assert.Equal("Command error", form.Label32.Text)
                Enter(form.TextBox5, "c a 1")
                ReadSettings(form)
                ' After "c a 1", the "r s" answer carries Autostart:ON.
                Assert.True(form.CheckBox1.Checked)
            End Sub, Device(22))
    End Sub

    <Fact>
    Public Sub EntryRulesDecideWhatIsSent()
        Run(Sub(form)
                Assert.True(WaitFor(Function() form.TextBox4.Text = "1000"))
                Enter(form.TextBox3, "abc")
                ' A non-numeric setpoint such as "abc" must not bring an ERR within 1.5 s.
                Assert.False(WaitFor(Function() form.Label32.Text = "Command error", 1.5))
                form.TextBox1.Text = "25"
                Press(form.TextBox1, Keys.Up)
                Press(form.TextBox1, Keys.Up)
                ' Two Up presses take 25 to 25.2 and one Down takes 25 to 24.9, a step of 0.1;
                ' TextBox4 steps by 1, from 1000 to 999.
                Assert.Equal(25.2, CDbl(form.TextBox1.Text), 6)
                form.TextBox2.Text = "25"
                Press(form.TextBox2, Keys.Down)
                Assert.Equal(24.9, CDbl(form.TextBox2.Text), 6)
                Press(form.TextBox4, Keys.Down)
                Assert.Equal("999", form.TextBox4.Text)
                form.RadioButton2.Checked = True
                Enter(form.TextBox4, "7")
                ' Neither serial, of five and seven digits, nor either name is expected to reach
                ' the saved file.
                Enter(form.TextBox6, "12345")
                Enter(form.TextBox6, "1234567")
                Enter(form.TextBox7, "Short")
                Enter(form.TextBox7, "Longer999")
                Enter(form.TextBox5, "f s")
                Assert.True(WaitFor(Function() Saved(23) <> ""))
                Assert.Contains("4=7", Saved(23))
                Assert.Contains("m=APC", Saved(23))
                Assert.Contains("6=1000", Saved(23))
                Assert.Contains("i=000001", Saved(23))
                Assert.Contains("n=LM-1", Saved(23))
                ReadSettings(form)
                ' With APC chosen, TextBox4 is expected to show setting 4, which "r s" sends
                ' fifth.
                Assert.Equal("7", form.TextBox4.Text)
            End Sub, Device(23))
    End Sub

    <Fact>
    Public Sub AWriteThatFailsShowsConnectionLost()
        Dim module1 As Process = Device(24)
        Run(Sub(form)
                Assert.True(WaitFor(Function() form.Label7.Text = "OFF"))
                ' module1 is stopped in the body rather than handed to Run; the form is expected
                ' to report "Connection lost", close MS and then show "Port Closed".
                [Stop](module1)
                Assert.True(WaitFor(Function() form.Label24.Text = "Connection lost"), form.Label24.Text)
                Assert.False(form.MS.IsOpen)
                Assert.True(WaitFor(Function() form.Label24.Text = "Port Closed"), form.Label24.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub FirmwareUpdateTakesTheTypedPortOnlyWhenItIsDigits()
        Run(Sub(form)
                form.CheckBox2.Checked = True
                For Each typed As String In {"1a", "12"}
                    form.TextBox11.Text = typed
                    ' "1a" is not all digits, so the batch is expected to keep the found port
                    ' COM25, while "12" replaces it.
                    Assert.Contains(If(typed = "12", "-PCOM12 ", "-PCOM25 "), UpdateBatch(form.Button9))
                Next
            End Sub, Device(25))
    End Sub
End Class
