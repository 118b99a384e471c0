' Stand-in for the laser module, which is not here. It reads the program's commands from stdin and
' answers on stdout; stubs/device joins both to a pseudo-terminal linked as COMn. It keeps the
' module's state, computes each answer from it and saves its settings in the file named by its
' argument on "f s", "f i" and "f n".
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Threading

Module Device
    ' Settings by the letter that sets them: "c 1".."c 6", "c a" (autostart), "c g" (periodic data),
    ' "f t", "f n" (name), "f i" (serial number); "o" is the laser-on count and "m" the mode that
    ' the last of "c 6" (ACC) and "c 4" (APC) chose.
    ReadOnly Settings As New Dictionary(Of String, String) From {
        {"1", "2500"}, {"2", "2500"}, {"3", "100"}, {"4", "5"}, {"5", "0"}, {"6", "1000"}, {"a", "0"},
        {"g", "1"}, {"t", "0"}, {"n", "LM-1"}, {"i", "000001"}, {"o", "0"}, {"m", "ACC"}}
    ' Lowest and highest value that each numeric setting takes.
    ReadOnly Ranges As New Dictionary(Of String, Double()) From {
        {"1", {500, 4500}}, {"2", {500, 4500}}, {"3", {0, MaxCurrent}}, {"4", {0, 100}}, {"5", {0, 65535}},
        {"6", {0, 4095}}, {"a", {0, 1}}, {"g", {0, 1}}, {"t", {0, 65535}}}
    Const MaxCurrent As Integer = 500
    Dim StateFile As String
    Dim LaserOn As Boolean
    Dim AccessLevel As Integer
    Dim Tec1 As Double = 22
    Dim CountersZeroed As Date = Now

    Sub Main(ByVal args() As String)
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        StateFile = args(0)
        If File.Exists(StateFile) Then
            For Each line As String In File.ReadAllLines(StateFile)
                Settings(Strings.Left(line, 1)) = Mid(line, 3)
            Next
        End If
        If Settings("a") = "1" Then Answer("e 1")

        ' A command is what arrives before 30 ms of silence.
        Dim input As Stream = Console.OpenStandardInput(), output As Stream = Console.OpenStandardOutput()
        Dim buffer(255) As Byte, received As New StringBuilder
        Dim reading = input.ReadAsync(buffer, 0, buffer.Length)
        Do
            If reading.Wait(If(received.Length = 0, Timeout.Infinite, 30)) Then
                If reading.Result = 0 Then Exit Do
                received.Append(Encoding.ASCII.GetString(buffer, 0, reading.Result))
                reading = input.ReadAsync(buffer, 0, buffer.Length)
            Else
                Dim reply As String = Answer(received.ToString())
                received.Clear()
                output.Write(Encoding.ASCII.GetBytes(reply), 0, reply.Length)
                output.Flush()
            End If
        Loop
    End Sub

    Function Answer(ByVal command As String) As String
        ' A timer's read request can be written right before or after another command; a read
        ' request run onto either end of another command is answered as a command of its own.
        If Len(command) > 3 AndAlso command Like "r [irs]*" Then Return Answer(Strings.Left(command, 3)) & Answer(Mid(command, 4))
        If Len(command) > 3 AndAlso command Like "*r [irs]" Then Return Answer(Strings.Left(command, Len(command) - 3)) & Answer(Strings.Right(command, 3))
        Dim part() As String = command.Split(" "c)
        Dim value As Double
        Select Case If(part.Length < 2, command, part(0) & " " & part(1))
            Case "r i"
                Return "Match laser module" & vbCrLf & "Name: " & Settings("n") & vbCrLf & "Serial: " & Settings("i") & vbCrLf & "Laser on " & Settings("o") & " times" & vbCrLf
            Case "r r"
                ' TEC2 is not fitted and reads -45. Reading 7 is the operating time in seconds and
                ' reading 8 the LD current in percent of the maximum.
                Tec1 += (Settings("1") / 100 - Tec1) * 0.2
                Dim current As Double = 0
                If LaserOn Then current = Math.Min(CDbl(Settings("3")), If(Settings("m") = "APC", Settings("4") * 5, Settings("6") / 10))
                Return "Readings" & vbCrLf & String.Join(" ", Tec1.ToString("0.00"), "-45.00", (24 + current / 100).ToString("0.00"), Math.Round(current),
                    0, Math.Round(Math.Min(100, Math.Abs(Settings("1") / 100 - Tec1) * 50)), If(LaserOn, Settings("m"), "OFF"),
                    Math.Floor((Now - CountersZeroed).TotalSeconds), (current * 100 / MaxCurrent).ToString("000")) & vbCrLf
            Case "r s"
                Return "Settings" & vbCrLf & String.Join(" ", Settings("1"), Settings("2"), Settings("3"), Settings("6"), Settings("4"), MaxCurrent,
                    "Autostart:" & If(Settings("a") = "1", "ON", "OFF"), AccessLevel, Settings("5")) & vbCrLf
            Case "e 1"
                If Not LaserOn Then Settings("o") += 1
                LaserOn = True
            Case "e 0"
                LaserOn = False
            Case "c u"
                If command = "c u 1 1234" Or command = "c u 4 55465" Then AccessLevel = part(2) Else Return "ERR" & vbCrLf
            Case "c 1", "c 2", "c 3", "c 4", "c 5", "c 6", "c a", "c g", "f t"
                If part.Length <> 3 OrElse Not Double.TryParse(part(2), value) OrElse value < Ranges(part(1))(0) OrElse value > Ranges(part(1))(1) Then Return "ERR" & vbCrLf
                Settings(part(1)) = Math.Round(value)
                If part(1) = "4" Then Settings("m") = "APC"
                If part(1) = "6" Then Settings("m") = "ACC"
            Case "f i"
                If Not command Like "f i ######" Then Return "ERR" & vbCrLf
                Settings("i") = part(2)
                Answer("f s")
            Case "f n"
                If Len(command) < 5 Or Len(command) > 12 Then Return "ERR" & vbCrLf
                Settings("n") = Mid(command, 5)
                Answer("f s")
            Case "f s"
                File.WriteAllLines(StateFile, Settings.Select(Function(setting) setting.Key & "=" & setting.Value))
            Case "t z"
                Settings("o") = 0
                CountersZeroed = Now
            Case "f v"
            Case Else
                Return "ERR" & vbCrLf
        End Select
        Return "ACK" & vbCrLf
    End Function
End Module
