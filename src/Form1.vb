' Drives a serial-connected laser module from UI-thread timers, with the multiline box Text3
' serving as the receive buffer. Scan_ports probes COM ports for a reply containing "Match", then
' enables Timer2. Timer2 sends one read request per tick and re-enables Timer3, which parses
' whatever Timer1 has appended to Text3 into lblr (readings) and txts (settings) and pushes them
' to the controls. Timer4 derives the laser-on indicator from lblr(6). Buttons and Enter keys send
' setpoints and raw commands through SerialPrint, which closes the port on a write failure so the
' next Timer2 tick shows the disconnected state.
Imports System.Threading
Imports System.IO
Imports System.Text

Public Class Form1
    Private GetReadings As Boolean
    ''' <summary>
    ''' Set by the scan, the read-settings button and menu, and txts_KeyUp. Timer2 clears it when it
    ''' sends "r s", so several sets before one tick still produce a single request.
    ''' </summary>
    Private GetSettings As Boolean
    ''' <summary>
    ''' Timer2 checks this flag first, then the ICTRL and IMON flags. Each set flag replaces one
    ''' readings poll with its own one-off request.
    ''' </summary>
    Private GetPolynomOpPow As Boolean
    Private ChangeAccessLevel As Boolean
    Private GetPolynomICTRL As Boolean
    Private GetPolynomIMON As Boolean

    ''' <summary>
    ''' Set only by TimeOutTimer_Tick, which runs on a 400 ms interval set in the designer.
    ''' Scan_ports clears it before each probe and abandons the port once it turns true.
    ''' </summary>
    Private TimeOut As Boolean
    Private Timer As Object
    ''' <summary>
    ''' Readings tokens 0..8 from the last "Readings" block. Index 6 is also searched by Timer4 for
    ''' the laser state, and index 7 is shown on Form3.
    ''' </summary>
    Private lblr(8) As String
    ''' <summary>
    ''' Settings tokens 0..8 from the last "Settings" block. Indices 0 and 1 are stored already
    ''' divided by 100.
    ''' </summary>
    Public txts(8) As String
    ''' <summary>
    ''' COM number where the next scan starts. It is set one past a found device so a later scan
    ''' continues from there, and reset to 1 when nothing is found.
    ''' </summary>
    Dim adr As Integer

 
    Private Sub Scan_ports(ByVal NextDevice As Boolean)

        Dim i As Integer

        Debug.Print("****************************")
        Label13.Text = "Port scan..."
        ' Probes COM adr through COM50 in order. Errors from naming or opening a port are
        ' swallowed and detected through Err.Number instead.
        For i = adr To 50
            On Error Resume Next
            MS.PortName = "COM" & i
            On Error Resume Next
            If Not MS.IsOpen Then MS.Open()
            Label13.Text = "Port scan.  COM" & i
            If Err.Number = 0 Then
                If MS.IsOpen Then
                    Debug.Print("Found COM" & i)
                    TimeOutTimer.Enabled = True
                    Text3.Text = ""

                    ' The reply only arrives through Timer1_Tick appending to Text3, so the loop
                    ' below must pump messages with DoEvents. Without it, neither the buffer nor
                    ' the TimeOut flag could ever change.
                    SerialPrint("r i")
                    TimeOut = False
                    TimeOutTimer.Enabled = True
                    While InStr(1, Text3.Text, "Match", CompareMethod.Binary) <= 0
                        System.Windows.Forms.Application.DoEvents()
                        If TimeOut Then GoTo ProbeDone
                    End While
                    Debug.Print("Device found at " + MS.PortName)
                    Label13.Text = "Device found at " + MS.PortName
                    ' Leaving adr one past this port lets a later scan resume after it. For
                    ' example, a device on COM4 makes the next scan start at COM5.
                    adr = i + 1

                    ' Sends the same "c u" command form that Button8 uses, queues a settings read,
                    ' then starts polling every 500 ms and the status indicator.
                    SerialPrint("c u 1 1234")
                    GetSettings = True

                    Timer2.Enabled = True
                    Timer4.Enabled = True
                    Timer2.Interval = 500


                    Exit Sub
' Reached only by the timeout jump. The port is closed below and the loop moves on to the next
' number.
ProbeDone:
                    TimeOutTimer.Enabled = False
                    Debug.Print("TimeOut")
                End If
                Err.Clear()
            End If
            If MS.IsOpen Then
                MS.Close()
                TimeOutTimer.Enabled = False
            End If
        Next i
        ' A loop that runs to the end without finding a device leaves i at 51, so the message is
        ' shown and the next scan starts again at COM1.
        If i = 51 Then
            Label13.Text = "Device not found"
            TimeOutTimer.Enabled = False
            adr = 1
        Else
            GetSettings = True

        End If

    End Sub

    ''' <summary>
    ''' Copies txts to the settings controls. Entries 0-2 go to TextBox1-3, entry 5 into the
    ''' current-limit caption, entry 3 or 4 to TextBox4 depending on RadioButton1, and entry 6 to
    ''' the auto-start box.
    ''' </summary>
    Private Sub Update_textboxs()

        TextBox1.Text = txts(0)
        TextBox2.Text = txts(1)
        TextBox3.Text = txts(2)
        Label9.Text = "I    (max." + txts(5) + "mA)"
        If RadioButton1.Checked Then TextBox4.Text = txts(3) Else TextBox4.Text = txts(4)

        ' Anything but the exact text "Autostart:OFF" checks the box, including the "-"
        ' placeholder. A change of Checked raises CheckBox1_CheckedChanged, which sends "c a 1" or
        ' "c a 0".
        If txts(6) = "Autostart:OFF" Then CheckBox1.Checked = False Else CheckBox1.Checked = True

    End Sub

    ''' <summary>
    ''' Copies readings 0-6 to Label1-7 and reading 7 to Form3's text box. The access-level label
    ''' takes txts(7) from the settings, not a reading.
    ''' </summary>
    Private Sub Update_labels()

        Label1.Text = lblr(0)
        Label2.Text = lblr(1)
        Label3.Text = lblr(2)
        Label4.Text = lblr(3)
        Label5.Text = lblr(4)
        Label6.Text = lblr(5)
        Label7.Text = lblr(6)
        Form3.TextBox2.Text = lblr(7)
        Label28.Text = txts(7)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim ToolTip1 As New ToolTip()
        adr = 1
        ToolTip1.AutoPopDelay = 10000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500

        ToolTip1.ShowAlways = True

        ToolTip1.SetToolTip(Button1, "Start Laser")
        ToolTip1.SetToolTip(Button2, "Stop Laser")
        ToolTip1.SetToolTip(TextBox1, "Press ENTER to update value")
        ToolTip1.SetToolTip(TextBox2, "Press ENTER to update value")
        ToolTip1.SetToolTip(TextBox3, "Press ENTER to update value")
        ToolTip1.SetToolTip(TextBox4, "Press ENTER to update value")

        ' The raw-command box's tooltip shows the command list kept in TextBox8.
        ToolTip1.SetToolTip(TextBox5, TextBox8.Text)
        If AlwaysOnTopToolStripMenuItem.Checked Then TopMost = True Else TopMost = False

        ' Searching starts at COM1 as soon as the form loads, because adr was just set to 1.
        Scan_ports(False)

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub TimeOutTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeOutTimer.Tick
        TimeOutTimer.Enabled = False
        TimeOut = True
    End Sub


    ''' <summary>
    ''' Appends any received characters to Text3, the shared buffer that Scan_ports and Timer3_Tick
    ''' search. Errors, such as reading a closed port, are swallowed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next
        If Err.Number = 0 Then
            Text3.Text = Text3.Text & MS.ReadExisting
        Else : MS.Close()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        SerialPrint("e 1")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        SerialPrint("e 0")

    End Sub

    ''' <summary>
    ''' Sets the command status and device-info text, then decodes at most one "Readings" or
    ''' "Settings" block. It clears Text3 after decoding so later searches only see new data.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' This local adr shadows the scan field, so parsing never moves the next scan start.
        Dim adr As Long
        Dim i As Integer
        Dim fl As Double


        adr = InStr(1, Text3.Text, "ACK", CompareMethod.Binary)
        Label32.Text = " "
        If adr > 0 Then
            Label32.ForeColor = Color.Green
            Label32.Text = "Command OK"
        End If
        ' ERR is tested after ACK, so a buffer holding both shows an error.
        adr = InStr(1, Text3.Text, "ERR", CompareMethod.Binary)
        If adr > 0 Then
            Label32.ForeColor = Color.Red
            Label32.Text = "Command error"
        End If


        ' Label12 gets the buffer from its start through "times" plus one more character. With
        ' "times" at position 20, Left takes 25 characters.
        If InStr(1, Text3.Text, "Match", CompareMethod.Binary) > 0 Then
            adr = InStr(1, Text3.Text, "times", CompareMethod.Binary)
            If adr <> 0 Then
                Label12.Text = ""
                Label12.Text = Strings.Left(Text3.Text, adr + 5)
            Else
            End If

        End If

        If InStr(1, Text3.Text, "Readings", CompareMethod.Binary) > 0 Then
            adr = InStr(1, Text3.Text, "Readings", CompareMethod.Binary)
            ' Drops "Readings", everything before it, and the two characters after it. With
            ' "Readings" at position 1, the first 10 characters go. Until those two have arrived,
            ' parsing waits for the next tick.
            If Len(Text3.Text) < adr + 9 Then Exit Sub
            Text3.Text = Strings.Right(Text3.Text, Len(Text3.Text) - adr - 9)
            ' Parsing resumes only after Timer2 sends another request and re-enables this timer.
            Timer3.Enabled = False
            adr = InStr(1, Text3.Text, " ", CompareMethod.Binary)
            If adr > 0 Then
                For i = 0 To 8
                    If IsNumeric(Strings.Left(Text3.Text, adr - 1)) Then
                        fl = CDbl(Strings.Left(Text3.Text, adr - 1))
                        ' Numeric values below -30 are shown as "N.A.". For example, -40 becomes
                        ' "N.A." while -12.5 is kept as sent.
                        If fl < -30 Then lblr(i) = "N.A." Else lblr(i) = Strings.Left(Text3.Text, adr - 1)

                    Else
                        lblr(i) = Strings.Left(Text3.Text, adr - 1)

                    End If
                    Text3.Text = Strings.Right(Text3.Text, Len(Text3.Text) - adr)
                    If Len(Text3.Text) < 2 Then Exit For
                    ' The next token ends at the earlier of a space or CR. Because InStr returns 0
                    ' for an absent character, a missing space or a missing CR both give adr 0 and
                    ' take the fallback below.
                    If (InStr(1, Text3.Text, " ", CompareMethod.Binary) < InStr(1, Text3.Text, vbCr, CompareMethod.Binary)) Then
                        adr = InStr(1, Text3.Text, " ", CompareMethod.Binary)
                    Else
                        adr = InStr(1, Text3.Text, vbCr, CompareMethod.Binary)
                    End If

                    ' The fallback takes the rest, capped at three characters. "OFF" plus CR (4
                    ' characters) gives adr 4 and the token "OFF".
                    If adr = 0 Then
                        adr = Len(Text3.Text)
                        If adr > 3 Then adr = 4
                    End If
                Next i
            End If
            Text3.Text = ""
            Update_labels()

        End If


        If InStr(1, Text3.Text, "Settings", CompareMethod.Binary) > 0 Then
            adr = InStr(1, Text3.Text, "Settings", CompareMethod.Binary)
            Dim fs As String
            ' Same header skip and wait as for readings, but here tokens are split on spaces only.
            If Len(Text3.Text) < adr + 9 Then Exit Sub
            Text3.Text = Strings.Right(Text3.Text, Len(Text3.Text) - adr - 9)
            Timer3.Enabled = False
            adr = InStr(1, Text3.Text, " ", CompareMethod.Binary)
            If adr > 0 Then
                For i = 0 To 8
                    If i < 2 Then
                        fs = Strings.Left(Text3.Text, adr - 1)
                        If IsNumeric(fs) Then
                            ' The first two settings arrive scaled by 100 and are stored divided,
                            ' so "2550" becomes 25.5. A non-numeric token leaves the previous
                            ' value in place.
                            txts(i) = CDbl(fs) / 100
                        End If
                    Else
                        txts(i) = Strings.Left(Text3.Text, adr - 1)

                    End If
                    Text3.Text = Strings.Right(Text3.Text, Len(Text3.Text) - adr)
                    If Len(Text3.Text) < 2 Then Exit For
                    adr = InStr(1, Text3.Text, " ", CompareMethod.Binary)
                    ' Without another space, the last token is all but the final two characters. A
                    ' remainder of "5000" plus CR LF (6 characters) gives adr 5 and the token
                    ' "5000".
                    If adr = 0 Then adr = Len(Text3.Text) - 1

                Next i
            End If
            Update_textboxs()
            Text3.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' On Enter, sends txts(Index) as set command Index+1, multiplying entries 0 and
    ''' 1 by 100 first. For example, index 1 holding 25.5 sends "c 2 2550". It then queues a
    ''' settings read.
    ''' </summary>
    Private Sub txts_KeyUp(ByVal Index As Integer, ByVal KeyCode As Integer, ByVal Shift As Integer)

        If KeyCode = Keys.Return Then
            If IsNumeric(txts(Index)) Then
                If Index < 2 Then SerialPrint("c " + CStr(Index + 1) + " " + CStr(CDbl(txts(Index)) * 100)) Else SerialPrint("c " + CStr(Index + 1) + " " + txts(Index))
            End If
            GetSettings = True
        End If

    End Sub


    ''' <summary>
    ''' Sends exactly one request per tick and re-enables Timer3 to parse the answer. Pending
    ''' polynomial reads (p, a, k) come first, then a pending settings read, otherwise the "r r"
    ''' readings poll.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        Dim i As Integer
        On Error Resume Next
        If MS.IsOpen Then
            If GetPolynomOpPow Then
                GetPolynomOpPow = False
                SerialPrint("r p")
                Timer3.Enabled = True
            ElseIf GetPolynomICTRL Then
                GetPolynomICTRL = False
                SerialPrint("r a")
                Timer3.Enabled = True
            ElseIf GetPolynomIMON Then
                GetPolynomIMON = False
                SerialPrint("r k")
                Timer3.Enabled = True
            ElseIf GetSettings Then
                GetSettings = False
                SerialPrint("r s")
                Timer3.Enabled = True
            Else
                SerialPrint("r r")
                Timer3.Enabled = True
            End If
        Else
            ' With the port not open, every value is reset to "-", the indicator timer stops, and
            ' this timer slows to 5 s. Scan_ports restores 500 ms and Timer4 after it finds a
            ' device.
            Label24.ForeColor = Color.Orange
            Label24.Text = "Port Closed"
            Timer4.Enabled = False
            For i = 0 To 8
                lblr(i) = "-"
                txts(i) = "-"
            Next
            Update_labels()
            ' With txts(6) now "-", an unchecked CheckBox1 becomes checked. Its handler then tries
            ' "c a 1" and, with the port closed, only shows "Port Closed".
            Update_textboxs()
            Label12.Text = "Device information"
            Timer2.Interval = 5000

        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Scans from the stored adr without resetting it to 1. Polling and parsing pause during
        ' the probe, and polling resumes after it.
        Timer2.Enabled = False
        Timer3.Enabled = False
        Scan_ports(False)
        Timer2.Enabled = True

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        GetSettings = True

    End Sub

    ''' <summary>
    ''' Arrow keys nudge the shown value by 0.1 without sending anything. Enter, handled in KeyUp,
    ''' sends it.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = Keys.Up Then
            If IsNumeric(TextBox1.Text) Then TextBox1.Text = CDbl(TextBox1.Text) + 0.1

        End If
        If e.KeyCode = Keys.Down Then
            If IsNumeric(TextBox1.Text) Then TextBox1.Text = CDbl(TextBox1.Text) - 0.1
        End If

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp

        If e.KeyCode = Keys.Return Then
            ' Scaled by 100 to match the division applied when settings are parsed, so 25.5 goes
            ' out as "c 1 2550".
            If IsNumeric(TextBox1.Text) Then SerialPrint("c 1 " + CStr(CDbl(TextBox1.Text) * 100))
        End If

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox5_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp
        If e.KeyCode = Keys.Return Then
            ' Sends the raw text exactly as typed. SerialPrint adds no line ending.
            SerialPrint(TextBox5.Text)
        End If


    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        SerialPrint(TextBox5.Text)

    End Sub


    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        SerialPrint("f s")

    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown

        ' Same as TextBox1's arrow handling, but in whole steps of 1.
        If e.KeyCode = Keys.Up Then
            If IsNumeric(TextBox4.Text) Then TextBox4.Text = CDbl(TextBox4.Text) + 1

        End If
        If e.KeyCode = Keys.Down Then
            If IsNumeric(TextBox4.Text) Then TextBox4.Text = CDbl(TextBox4.Text) - 1
        End If

    End Sub

    Private Sub TextBox4_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyUp

        If e.KeyCode = Keys.Return Then
            If IsNumeric(TextBox4.Text) Then
                ' RadioButton1 selects command 6, otherwise command 4. Update_textboxs shows
                ' txts(3) or txts(4) for the same choice.
                If RadioButton1.Checked Then
                    SerialPrint("c 6 " + TextBox4.Text)
                Else
                    SerialPrint("c 4 " + TextBox4.Text)

                End If
            End If
        End If

    End Sub

    Private Sub TextBox3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp

        If e.KeyCode = Keys.Return Then
            ' Sent unscaled, unlike TextBox1 and TextBox2.
            If IsNumeric(TextBox3.Text) Then SerialPrint("c 3 " + TextBox3.Text)
        End If

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyCode = Keys.Up Then
            If IsNumeric(TextBox2.Text) Then TextBox2.Text = CDbl(TextBox2.Text) + 0.1

        End If
        If e.KeyCode = Keys.Down Then
            If IsNumeric(TextBox2.Text) Then TextBox2.Text = CDbl(TextBox2.Text) - 0.1
        End If

    End Sub


    Private Sub TextBox2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp
        If e.KeyCode = Keys.Return Then
            ' Scaled by 100 like TextBox1, but sent as command 2.
            If IsNumeric(TextBox2.Text) Then SerialPrint("c 2 " + CStr(CDbl(TextBox2.Text) * 100))
        End If

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SerialPrint("f v")

    End Sub

    Private Sub TextBox6_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyUp

        If e.KeyCode = Keys.Return Then
            If IsNumeric(TextBox6.Text) Then
                ' Only a numeric entry exactly 6 characters long is sent with "f i". "123456" is
                ' sent, while "12345" is ignored.
                If Len(TextBox6.Text) = 6 Then
                    SerialPrint("f i " + TextBox6.Text)
                End If

            End If
        End If

    End Sub

    Private Sub TextBox7_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyUp

        If e.KeyCode = Keys.Return Then
            ' Entries of 6 to 8 characters are sent with "f n". Shorter or longer ones are dropped
            ' without notice.
            If Len(TextBox7.Text) > 5 And Len(TextBox7.Text) < 9 Then
                SerialPrint("f n " + TextBox7.Text)
            End If

        End If

    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged

    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        My.Settings.Save()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        SerialPrint("c u 4 55465")

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        ' Writes update.bat to the current working directory and runs it. The batch calls avrdude
        ' with the chosen port and the hex file, then pauses so its output stays visible.
        Dim sFile As String = "update.bat"
        Dim fs As FileStream = File.Create(sFile)
        Dim info As Byte()
        Dim myP As Process
        Dim sport As String
        ' An explicit port is used only when CheckBox2 is checked and TextBox11 holds only digits,
        ' so "7" gives COM7. Otherwise the port currently assigned to MS is used.
        If CheckBox2.Checked AndAlso TextBox11.Text <> "" AndAlso TextBox11.Text.All(Function(ch) ch >= "0"c AndAlso ch <= "9"c) Then sport = "COM" + TextBox11.Text Else sport = MS.PortName

        info = New UTF8Encoding(True).GetBytes("avrdude.exe -Cavrdude.conf -v -patmega328p -carduino -P" + sport + " -b115200 -D -Uflash:w:LDD11_5_firmware.cpp.hex:i" + vbCrLf + "Pause")
        fs.Write(info, 0, info.Length)
        fs.Close()
        ' Polling stops and the port closes before launch so the batch can open that port. Timer2
        ' stays off until Scan_ports runs again.
        Timer2.Enabled = False
        MS.Close()
        myP = New Process
        myP.StartInfo.FileName = sFile

        myP.Start()

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Writes text unchanged to the open port. A write error closes the port and shows "Connection
    ''' lost", and a closed port only shows "Port Closed". Callers get neither an exception nor a
    ''' result.
    ''' </summary>
    Public Sub SerialPrint(ByVal text As String)

        If MS.IsOpen Then
            On Error Resume Next
            MS.Write(text)
            If Err.Number <> 0 Then
                MS.Close()
                Label24.ForeColor = Color.Orange
                Label24.Text = "Connection lost"
            End If

        Else
            Label24.ForeColor = Color.Orange
            Label24.Text = "Port Closed"

        End If

    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        ' "ACC" or "APC" in token 6 shows the image and "LASER ON", and any other text keeps the
        ' last state. "OFF" is tested afterwards, so it wins when both appear.
        If (InStr(1, lblr(6), "ACC", CompareMethod.Binary) > 0) Or (InStr(1, lblr(6), "APC", CompareMethod.Binary) > 0) Then

            PictureBox1.Visible = True
            Label24.ForeColor = Color.Red
            Label24.Text = "LASER ON"

        End If

        If (InStr(1, lblr(6), "OFF", CompareMethod.Binary) > 0) Then
            PictureBox1.Visible = False
            Label24.ForeColor = Color.Black
            Label24.Text = "LASER OFF"
        End If


    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs)


    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Also runs when Update_textboxs changes Checked, so a settings read that flips the box
        ' sends the matching command straight back.
        If CheckBox1.Checked Then SerialPrint("c a 1") Else SerialPrint("c a 0")

    End Sub

    Private Sub ApplicationSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplicationSettingsToolStripMenuItem.Click

    End Sub

    Private Sub AlwaysOnTopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click

        ' Toggles the check mark and TopMost together by hand, keeping them in step.
        If AlwaysOnTopToolStripMenuItem.Checked Then
            TopMost = False
            AlwaysOnTopToolStripMenuItem.Checked = False
        Else
            TopMost = True
            AlwaysOnTopToolStripMenuItem.Checked = True
        End If

    End Sub

    Private Sub SaveSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SaveSettingsToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSettingsToolStripMenuItem.Click

        SerialPrint("f s")

    End Sub

    Private Sub ReadSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadSettingsToolStripMenuItem.Click

        GetSettings = True

    End Sub

    Private Sub FindNextDeviceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindNextDeviceToolStripMenuItem.Click
        ' Stops polling and parsing and closes the port so no request is written mid-probe. adr is
        ' kept, so the search resumes one past the last found port.
        Timer2.Enabled = False
        Timer3.Enabled = False
        If MS.IsOpen Then
            MS.Close()
            TimeOutTimer.Enabled = False
        End If
        Scan_ports(True)


    End Sub

    Private Sub FindDeviceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindDeviceToolStripMenuItem.Click
        ' Resets adr so the search starts again at COM1, then scans as Button3 does.
        adr = 1
        Button3_Click(sender, e)


    End Sub

    Private Sub ClosePortToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClosePortToolStripMenuItem.Click
        ' Polling keeps running, so Timer2's next tick sees the closed port and clears the
        ' display.
        MS.Close()

    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged


    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        SerialPrint("c 5 2000")

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' Appends TextBox12's text as typed, with no numeric check.
        SerialPrint("f t " + TextBox12.Text)



    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    Private Sub UpdateFirmwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateFirmwareToolStripMenuItem.Click

        Form2.Show()

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

    End Sub

    Private Sub OtherSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherSettingsToolStripMenuItem.Click

        Form3.Show()

    End Sub
End Class
