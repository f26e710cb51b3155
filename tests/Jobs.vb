' One test a job of Form1 (and of scope), in the order Runner runs them, through the program's
' own handlers and the device stand-in.
Imports System.Drawing
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.Win32

''' <summary>
''' Every job runs on Runner's driver thread and reaches Form1 only through Ui, Ctl, Click, Scroll
''' and Drag. A job that needs the port calls OpenPort, which does nothing when the port is already
''' open, so a job does not depend on the one before it leaving the port open.
''' </summary>
Module Jobs
    ReadOnly Property All As Dictionary(Of String, Action)
        Get
            ' A new dictionary is built on each Get. Its keys are the names Runner prints after
            ' PASS or FAIL, so they must differ: a repeated key makes the collection initializer
            ' throw.
            Return New Dictionary(Of String, Action) From {
                {"the start shows the window, the ports found and the first frame", AddressOf StartShowsWindow},
                {"scope keeps values and colours in the registry", AddressOf RegistryEntries},
                {"OPEN sends the defaults and shows 1 ms; CLOSE frees the port list", AddressOf OpenAndClose},
                {"each tick sends GET and the frame received is drawn", AddressOf LiveTrace},
                {"time base steps send DIV, show their text and set the poll interval", AddressOf TimeBase},
                {"coupling, Y-POS and trigger controls send their commands", AddressOf ChannelAndTrigger},
                {"the first segment at or over the trigger level is red", AddressOf TriggerSegment},
                {"with the port closed the controls send nothing", AddressOf ClosedPort},
                {"the cursors measure time and frequency", AddressOf Cursors},
                {"Preview shows the page of the grid and the trace", AddressOf PreviewPage},
                {"Print, after a preview, prints that page", AddressOf PrintPage}}
        End Get
    End Property

    Sub StartShowsWindow()
        Expect(Ui(Function() Program.Text), "AVR - Digital Storage Oscilloscope", "title")
        Dim ports = SerialPort.GetPortNames()
        ' Port comes from SCOPE_PORT, so the pseudo-terminal link must be one of the names
        ' SerialPort.GetPortNames returns.
        Expect(ports.Contains(Port), True, "the stand-in's port listed by Mono")
        Dim listed As IEnumerable = Ui(Function() Ctl("ComboBox1").Items)
        Expect(String.Join(" ", listed.Cast(Of String)()), String.Join(" ", ports), "port list")
        Expect(Text("ComboBox1"), ports(0), "port shown")
        Expect(Ui(Function() Ctl("SerialPort1").PortName), ports(0), "port chosen")
        ' Shot copies the screen rather than the control, so the first paint must have reached the
        ' screen before the picture is taken.
        Thread.Sleep(500)
        Dim picture = Shot()
        ' The point (10, 10) lies in the 40 px margin outside the plot, so it tests only the
        ' background.
        Expect(picture.GetPixel(10, 10).ToArgb(), Color.ForestGreen.ToArgb(), "background")
        ExpectGrid(picture, Plot(), "screen")
        ' With 601 bytes of 128 and 100 samples shown, ExpectTrace checks samples 1 to 101. Each
        ' one sits at y = 40 + 127·h/255, just above the middle of the plot.
        ExpectTrace(picture, Plot(), Enumerable.Repeat(CByte(128), 601).ToArray(), 100, "flat line")
    End Sub

    Sub RegistryEntries()
        ' The class is reached by name and its methods are invoked with no instance, so they must
        ' be Shared.
        Dim scope = GetType(Analyzer.Form1).Assembly.GetType("Analyzer.scope")
        ' A new GUID key keeps this test away from the program's own values and from earlier runs.
        Dim key = "Test" & Guid.NewGuid().ToString("N")
        ' This reads the registry directly, not through scope, so it shows what ReadRegEntry wrote
        ' back.
        Dim stored = Function(name As String) Registry.GetValue("HKEY_CURRENT_USER\Software\myScope\" & key, name, Nothing)
        Try
            Expect(scope.GetMethod("ReadRegEntry").Invoke(Nothing, {key, "Port", "COM1"}), "COM1", "missing value")
            Expect(stored("Port"), "COM1", "default stored")
            ' A second read with another default still returns COM1, so the default is only used
            ' while nothing is stored.
            Expect(scope.GetMethod("ReadRegEntry").Invoke(Nothing, {key, "Port", "COM2"}), "COM1", "stored value")
            scope.GetMethod("WriteRegEntry").Invoke(Nothing, {key, "Port", "/dev/ttyUSB0"})
            Expect(scope.GetMethod("ReadRegEntry").Invoke(Nothing, {key, "Port", "COM1"}), "/dev/ttyUSB0", "written value")
            Expect(scope.GetMethod("ReadRegColor").Invoke(Nothing, {key, "Trace", Color.Yellow}).ToArgb(), Color.Yellow.ToArgb(), "missing colour")
            ' The colour is stored as its ToArgb integer.
            Expect(stored("Trace"), Color.Yellow.ToArgb(), "default colour stored")
            scope.GetMethod("WriteRegColor").Invoke(Nothing, {key, "Trace", Color.FromArgb(255, 10, 20, 30)})
            Expect(scope.GetMethod("ReadRegColor").Invoke(Nothing, {key, "Trace", Color.Yellow}).ToArgb(), Color.FromArgb(255, 10, 20, 30).ToArgb(), "written colour")
        Finally
            ' Passing False means no exception when the key was never created.
            Registry.CurrentUser.DeleteSubKeyTree("Software\myScope\" & key, False)
        End Try
    End Sub

    Sub OpenAndClose()
        ' The commands must arrive in exactly this order.
        Expect(Sent(AddressOf OpenPort), "DIV 2,32 | TRIGOFF 128 | TRIGFL | TRIGDEL 0 | OFFSET 128", "sent on OPEN")
        Expect(Ui(Function() Ctl("SerialPort1").PortName), Port, "port opened")
        Expect(Text("Button6"), "CLOSE", "button")
        Expect(Text("TextBox1"), "1 ms", "time base")
        Expect(Ui(Function() Ctl("ComboBox1").Enabled), False, "port list while open")
        Click("Button6")
        Expect(Ui(Function() Ctl("SerialPort1").IsOpen), False, "port after CLOSE")
        Expect(Text("Button6"), "OPEN", "button after CLOSE")
        Expect(Ui(Function() Ctl("ComboBox1").Enabled), True, "port list after CLOSE")
        ' A port that is not there (COM1 stays when no port is found): a message, and nothing opens.
        Ui(Sub() Ctl("SerialPort1").PortName = "COM1")
        ' BeginInvoke, not Invoke: the message box is modal, and Invoke would hold the driver
        ' until the box closed, so the driver could never close it.
        Program.BeginInvoke(Sub() Ctl("Button6").PerformClick())
        Try
            Dim message = Dialog()
            Ui(Sub() message.Close())
        Finally
            ' The port name is restored even if no message appeared, so later tests still open the
            ' device.
            Ui(Sub() Ctl("SerialPort1").PortName = Port)
        End Try
        ' The two values are joined so one Expect covers both: "OPEN" & True gives "OPENTrue".
        Expect(Text("Button6") & Ui(Function() Ctl("ComboBox1").Enabled), "OPENTrue", "button and port list after a failed OPEN")
    End Sub

    Sub LiveTrace()
        OpenPort()
        ' The log keeps every command since the device started, so only GETs added after this
        ' count are compared.
        Dim gets = Received().Count(Function(c) c = "GET")
        Thread.Sleep(2000)
        ' Two seconds at 250 ms a tick would give 8 GETs, and the limit of 5 leaves room for late
        ' ticks.
        If Received().Count(Function(c) c = "GET") - gets < 5 Then Throw New Exception("fewer than 5 GET in 2 s at 250 ms a tick")
        ClosePort()
        ' This leaves time for the last frame received to be drawn before the screen is compared.
        Thread.Sleep(600)
        ' The copy is taken on the UI thread, so it cannot change while it is checked.
        Dim data As Byte() = Ui(Function() Ctl("Data").Clone())
        Dim samples As Integer = Ui(Function() Ctl("Time_Bytes_Print"))
        ' The device's sine swings 60 on either side of its centre (for example 98 to 218 with
        ' OFFSET 128 and DC), so a real frame spans about 120. The flat 128 line spans 0.
        If data.Max() - data.Min() < 60 Then Throw New Exception("no frame from the device in Data")
        ExpectTrace(Shot(), Plot(), data, samples, "frame")
        ' A redraw, as on each tick or resize, frees what it drew with: 100 more take no memory.
        Dim before = Process.GetCurrentProcess().WorkingSet64
        Ui(Sub()
               For n = 1 To 100
                   ' OnSizeChanged is protected, so it is raised by reflection, all 100 times
                   ' inside one Ui call.
                   Raise(Program, "OnSizeChanged", EventArgs.Empty)
               Next
           End Sub)
        ' Integer division by 1048576 gives whole megabytes.
        Dim grown = (Process.GetCurrentProcess().WorkingSet64 - before) \ 1048576
        If grown > 50 Then Throw New Exception($"100 redraws took {grown} MB more memory")
        ' A device that goes away while open (a pty of socat's, ended): the port closes, with a message.
        Dim gone = Process.Start("socat", "pty,raw,echo=0,link=/tmp/scope-gone EXEC:cat")
        WaitFor(Function() File.Exists("/tmp/scope-gone"))
        Ui(Sub() Ctl("SerialPort1").PortName = "/tmp/scope-gone")
        ' Button6 opens the port here, because the port was closed just before.
        Click("Button6")
        ' The kill comes only after the port is open, so the device goes away under an open port.
        gone.Kill()
        Dim message = Dialog()
        Ui(Sub() message.Close())
        ' The link is removed so that a later run's WaitFor cannot find an old one.
        File.Delete("/tmp/scope-gone")
        Ui(Sub() Ctl("SerialPort1").PortName = Port)
        Expect(Text("Button6") & Ui(Function() Ctl("SerialPort1").IsOpen), "OPENFalse", "button and port after the device went away")
    End Sub

    ''' <summary>
    ''' Row k is time base step k. Column 0 is the TextBox1 text and column 1 the command sent. Rows
    ''' may share a command: steps 0 to 2 all send DIV 0,0. For "1 ms", the device takes one sample
    ''' every 0.0625·8²·33 = 132 µs.
    ''' </summary>
    ReadOnly Steps As String(,) = {
        {"100 ns", "DIV 0,0"}, {"250 ns", "DIV 0,0"}, {"500 ns", "DIV 0,0"}, {"1 µs", "DIV 0,1"},
        {"2.5 µs", "DIV 0,4"}, {"5 µs", "DIV 0,9"}, {"10 µs", "DIV 0,19"}, {"25 µs", "DIV 0,38"},
        {"50 µs", "DIV 1,4"}, {"100 µs", "DIV 1,4"}, {"250 µs", "DIV 1,14"}, {"500 µs", "DIV 1,21"},
        {"1 ms", "DIV 2,32"}, {"2.5 ms", "DIV 2,64"}, {"5 ms", "DIV 2,64"}}

    Sub TimeBase()
        OpenPort()
        ' From 1 ms down past the fastest step, up past the slowest, and one step down again.
        Dim presses = Enumerable.Repeat("Button2", 13).Concat(Enumerable.Repeat("Button1", 15)).Concat({"Button2"})
        ' expected(n) is the step after press n. The repeated 0 and 14 show that the ends hold.
        Dim expected = {11, 10, 9, 8, 7, 6, 5, 4, 3, 2, 1, 0, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 14, 13}
        Dim commands = Sent(Sub()
                                For Each press In presses.Select(Function(button, n) (button, n))
                                    Click(press.button)
                                    Dim wanted = expected(press.n)
                                    Expect(Text("TextBox1"), Steps(wanted, 0), $"text after press {press.n + 1}")
                                    ' Steps 12 to 14 (1 ms and slower) poll every 250 ms, and the
                                    ' faster steps every 150 ms.
                                    Expect(Ui(Function() Ctl("Timer1").Interval), If(wanted >= 12, 250, 150), $"poll interval at {Steps(wanted, 0)}")
                                Next
                            End Sub)
        ' One DIV is expected for each press, including presses at either end that leave the step
        ' unchanged.
        Expect(commands, String.Join(" | ", expected.Select(Function(n) Steps(n, 1))), "commands")
        ClosePort()
    End Sub

    Sub ChannelAndTrigger()
        OpenPort()
        Expect(Sent(Sub() Click("Button3")), "AC", "AC")
        Expect(Sent(Sub() Click("Button4")), "DC", "DC")
        ' Scroll sets Value and then raises OnScroll, as a drag by the user would.
        Expect(Sent(Sub() Scroll("TrackBar1", 100)), "OFFSET 100", "Y-POS")
        Expect(Sent(Sub() Scroll("TrackBar2", 200)), "TRIGOFF 200", "trigger level")
        Expect(Sent(Sub() Click("Button9")), "TRIGFH", "slope neg.")
        Expect(Sent(Sub() Click("Button8")), "TRIGFL", "slope pos.")
        Expect(Sent(Sub() Scroll("TrackBar3", 30)), "TRIGDEL 30", "trigger delay")
        ClosePort()
    End Sub

    Sub TriggerSegment()
        OpenPort()
        Scroll("TrackBar2", 200)
        ' With the port closed no new frame arrives, so the pattern written below stays in Data.
        ClosePort()
        ' Samples 1 to 20 below the level, 21 on at or over it.
        Ui(Sub()
               Dim data As Byte() = Ctl("Data")
               For i = 0 To data.Length - 1
                   data(i) = If(i <= 20, 100, 220)
               Next
           End Sub)
        Thread.Sleep(600)
        Dim picture = Shot(), area = Plot()
        Dim step_ = area.Width / Ui(Function() Ctl("Time_Bytes_Print"))
        ' Sample i is drawn at x = 40 + (i − 1)·step_, so segment k, from sample k to k + 1, has
        ' its middle at 40 + (k − 0.5)·step_. Segment 21 is the first that lies wholly at 220.
        Dim middle = Function(segment As Integer, level As Integer) Near(picture, 40 + (segment - 0.5) * step_, 40 + (255 - level) * area.Height / 255, AddressOf IsRed)
        Expect(middle(21, 220), True, "segment 21 red")
        Expect(middle(22, 220), False, "segment 22 red")
        Expect(middle(19, 100), False, "segment 19 red")
    End Sub

    Sub ClosedPort()
        ClosePort()
        ' Button1 and Button2 would change this text if the port were open.
        Dim shown = Text("TextBox1")
        Expect(Sent(Sub()
                        For Each button In {"Button1", "Button2", "Button3", "Button4", "Button8", "Button9"}
                            Click(button)
                        Next
                        For Each bar In {"TrackBar1", "TrackBar2", "TrackBar3"}
                            Scroll(bar, 50)
                        Next
                    End Sub), "", "commands")
        Expect(Text("TextBox1"), shown, "time base")
    End Sub

    ' The number and unit in a cursor text box, with the number within 2 % of value.
    Sub ExpectReading(box As String, value As Double, unit As String)
        Dim shown = Text(box)
        ' Val reads the leading number, so "2.000 ms" gives 2. For 500 Hz, any value from 490 to
        ' 510 is accepted.
        If Not shown.EndsWith(" " & unit) OrElse Math.Abs(Val(shown) - value) > value * 0.02 Then Throw New Exception($"{box}: expected about {value} {unit}, got <{shown}>")
    End Sub

    Sub Cursors()
        OpenPort()
        Click("Button10")
        Expect(Text("Button10"), "off", "button with cursors shown")
        ' One grid column is a tenth of the plot width.
        Dim division = Plot().Width / 10
        ' A drag from just inside the left edge across two divisions reads 2 ms at 1 ms per
        ' division, and the frequency is its inverse, 500 Hz.
        Drag(41, CInt(40 + 2 * division))
        ExpectReading("TextBox3", 2, "ms")
        ExpectReading("TextBox2", 500, "Hz")
        ' One step faster the same cursors read 1000 µs and 1 KHz without a new drag, so the
        ' readings follow the time base.
        Click("Button2")
        ExpectReading("TextBox3", 1000, "µs")
        ExpectReading("TextBox2", 1, "KHz")
        Drag(300, 500)
        ExpectReading("TextBox3", 1000, "µs")
        ' A drag from 3 px right of the second cursor to x = 0 puts both cursors on one spot. The
        ' time then reads 0 and the frequency box is left empty.
        Drag(CInt(40 + 2 * division) + 3, 0)
        Expect(Text("TextBox3"), "0.000 µs", "cursors on the same spot")
        Expect(Text("TextBox2"), "", "frequency of no time")
        Click("Button10")
        ' Hiding the cursors empties both boxes, so the joined text is just "on".
        Expect(Text("Button10") & Text("TextBox3") & Text("TextBox2"), "on", "cursors hidden")
        ClosePort()
    End Sub

    ' Puts a step into Data, off the grid lines: samples up to half of those shown at 80, the rest at 170.
    Function StepFrame() As Byte()
        ' The array is changed in place on the UI thread and a copy is returned for the check.
        ' With 100 samples shown, samples 0 to 50 are 80 and samples 51 to 100 are 170.
        Return Ui(Function()
                      Dim data As Byte() = Ctl("Data")
                      For i = 0 To data.Length - 1
                          data(i) = If(i <= Ctl("Time_Bytes_Print") \ 2, 80, 170)
                      Next
                      Return data.Clone()
                  End Function)
    End Function

    Sub PrintPage()
        ClosePort()
        Dim data = StepFrame(), samples As Integer = Ui(Function() Ctl("Time_Bytes_Print"))
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Starting a second early allows for the coarse timestamps on the file.
        Dim started = Date.Now.AddSeconds(-1)
        Program.BeginInvoke(Sub() Ctl("Button7").PerformClick())
        Dim printerDialog = Dialog()
        Ui(Sub() printerDialog.AcceptButton.PerformClick())
        ' This waits up to 60 s for a file in the folder written after the print started.
        Dim pdf = WaitFor(Function() If(Directory.Exists(folder), Directory.GetFiles(folder).FirstOrDefault(Function(f) File.GetLastWriteTime(f) > started), Nothing), 60)
        ' The file may still be being written when it first appears.
        Thread.Sleep(1000)
        Dim png = Path.Combine(Path.GetTempPath(), "scope-page")
        ' At 100 dpi one pixel is a hundredth of an inch, the unit of the page, and -singlefile
        ' makes the output name scope-page.png.
        Process.Start("pdftoppm", $"-r 100 -png -singlefile ""{pdf}"" {png}").WaitForExit()
        Using page As New Bitmap(png & ".png")
            ExpectGrid(page, New SizeF(570, 440), "printed page")
            ExpectTrace(page, New SizeF(570, 440), data, samples, "printed page")
        End Using
    End Sub

    Sub PreviewPage()
        ClosePort()
        Dim data = StepFrame(), samples As Integer = Ui(Function() Ctl("Time_Bytes_Print"))
        Program.BeginInvoke(Sub() Ctl("Button5").PerformClick())
        Dim control = WaitFor(Function() Ui(Function() If(Ctl("PrintPreviewDialog1").Visible, Ctl("PrintPreviewDialog1").PrintPreviewControl, Nothing)))
        ' The control's non-public page_infos field is read by reflection, and WaitFor returns
        ' once it holds a value.
        Dim pages = WaitFor(Function() Ui(Function() control.GetType().GetField("page_infos", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(control)))
        Expect(pages.Length, 1, "pages")
        Dim page As Bitmap = pages(0).Image
        ' The page is drawn in hundredths of an inch, one to a pixel, as the printed page at 100 dpi.
        ExpectGrid(page, New SizeF(570, 440), "preview")
        ExpectTrace(page, New SizeF(570, 440), data, samples, "preview")
        ' PrintPage comes next and prints this same document after the preview.
        Ui(Sub() Ctl("PrintPreviewDialog1").Close())
    End Sub
End Module
