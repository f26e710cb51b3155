' Stand-in for the AVR oscilloscope, which is not rebuilt here. stubs/device.sh joins it to the
' program's serial port through a pseudo-terminal pair (socat). It reads Form1's commands from
' standard input, each ending in CR, keeps each setting, writes each command on a line of standard
' error (its log), and answers GET with one frame of 513 sample bytes on standard output, computed
' from its settings: a 1 kHz sine test signal around the level OFFSET sets, sampled at the rate
' DIV sets, starting where it crosses the TRIGOFF level on the slope TRIGFL (pos.) or TRIGFH
' (neg.) chose, TRIGDEL samples later; AC takes away the DC part that DC keeps.
Module Device
    Const FrameLength As Integer = 513
    Const SignalHz As Double = 1000
    Const Amplitude As Double = 60
    Const DcPart As Double = 30

    Dim Offset As Integer = 128
    Dim TriggerLevel As Integer = 128
    Dim RisingSlope As Boolean = True
    Dim TriggerDelay As Integer = 0
    Dim AcCoupled As Boolean = False
    ' DIV a,b: one sample every b + 1 ticks of a timer at 16 MHz with prescaler 1, 8 or 64 (a = 0, 1, 2).
    Dim SampleMicroseconds As Double = SampleTime(2, 32)
    Dim Phase As New Random()

    Sub Main()
        Dim input = Console.OpenStandardInput()
        Dim output = Console.OpenStandardOutput()
        Dim command As New Text.StringBuilder()
        Do
            Dim b = input.ReadByte()
            If b < 0 Then Exit Do
            If b = 13 Then
                Dim frame = Execute(command.ToString())
                command.Clear()
                If frame IsNot Nothing Then
                    output.Write(frame, 0, frame.Length)
                    output.Flush()
                End If
            Else
                command.Append(ChrW(b))
            End If
        Loop
    End Sub

    Function SampleTime(a As Integer, b As Integer) As Double
        Return 0.0625 * 8 ^ a * (b + 1)
    End Function

    Function Execute(command As String) As Byte()
        Console.Error.WriteLine(command)
        Dim parts = command.Split(New Char() {" "c}, 2)
        Dim args = If(parts.Length > 1, parts(1), "").Split(","c).Select(Function(a) CInt(Val(a))).ToArray()
        Select Case parts(0)
            Case "GET" : Return Frame()
            Case "DIV" : SampleMicroseconds = SampleTime(args(0), args(1))
            Case "AC" : AcCoupled = True
            Case "DC" : AcCoupled = False
            Case "OFFSET" : Offset = args(0)
            Case "TRIGOFF" : TriggerLevel = args(0)
            Case "TRIGFL" : RisingSlope = True
            Case "TRIGFH" : RisingSlope = False
            Case "TRIGDEL" : TriggerDelay = args(0)
        End Select
        Return Nothing
    End Function

    ' The input level, in the 0..255 of a sample, n samples after the start of the capture.
    Function Level(n As Double) As Double
        Return Offset + If(AcCoupled, 0, DcPart) +
            Amplitude * Math.Sin(2 * Math.PI * SignalHz * n * SampleMicroseconds / 1000000.0)
    End Function

    Function Frame() As Byte()
        Dim period = 1000000.0 / (SignalHz * SampleMicroseconds)
        Dim first = Phase.NextDouble() * period
        ' The first crossing within two periods; with none the capture runs free from where it began.
        For n = first + 1 To first + Math.Min(2 * period + 2, 200000)
            Dim before = Level(n - 1), now = Level(n)
            If If(RisingSlope, before < TriggerLevel And now >= TriggerLevel,
                  before > TriggerLevel And now <= TriggerLevel) Then
                first = n
                Exit For
            End If
        Next
        Dim samples(FrameLength - 1) As Byte
        For i = 0 To FrameLength - 1
            samples(i) = CByte(Math.Max(0, Math.Min(255, Math.Round(Level(first + TriggerDelay + i)))))
        Next
        Return samples
    End Function
End Module
