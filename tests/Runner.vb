' The test runner, started like the program by stubs/Start beside the device stand-in (run.sh test).
' The program starts through its own start on this thread; a second thread drives Form1 through
' its controls and handlers, one test after another. The last line says how many passed and failed.
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

Module Runner
    Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
    Public ReadOnly Port As String = Environment.GetEnvironmentVariable("SCOPE_PORT")
    ReadOnly DeviceLog As String = Environment.GetEnvironmentVariable("SCOPE_DEVICE_LOG")
    Public Program As Analyzer.Form1
    Dim Passed, Failed As Integer

    <STAThread>
    Function Main() As Integer
        Dim driver As New Thread(AddressOf RunAll) With {.IsBackground = True}
        driver.Start()
        GetType(Analyzer.Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        driver.Join()
        Console.WriteLine($"{Passed} passed, {Failed} failed")
        Return If(Failed = 0, 0, 1)
    End Function

    Sub RunAll()
        Try
            Program = WaitFor(Function() Application.OpenForms.OfType(Of Analyzer.Form1)().FirstOrDefault(Function(f) f.Visible))
        Catch ex As TimeoutException
            Failed += 1
            Console.WriteLine("FAIL the program's start shows no Form1")
            Return
        End Try
        For Each test In Jobs.All
            Try
                test.Value.Invoke()
                Passed += 1
                Console.WriteLine("PASS " & test.Key)
            Catch ex As Exception
                Failed += 1
                Console.WriteLine("FAIL " & test.Key & ": " & If(ex.InnerException, ex).Message)
            End Try
            ' A dialog that a failed test left open is closed before the next test.
            Ui(Sub()
                   For Each form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Program).ToArray()
                       form.Close()
                   Next
               End Sub)
        Next
        Ui(Sub() Program.Close())
    End Sub

    Function WaitFor(Of T)(probe As Func(Of T), Optional seconds As Integer = 20) As T
        Dim deadline = Now.AddSeconds(seconds)
        Do
            Dim value = probe()
            If value IsNot Nothing AndAlso Not value.Equals(False) Then Return value
            If Now > deadline Then Throw New TimeoutException("waited " & seconds & " s in vain")
            Thread.Sleep(100)
        Loop
    End Function

    ' The dialog or message box that the program shows over Form1.
    Function Dialog() As Form
        Return WaitFor(Function() Ui(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot Program AndAlso f.Visible)))
    End Function

    ' Runs on the program's UI thread.
    Function Ui(Of T)(work As Func(Of T)) As T
        Return Program.Invoke(work)
    End Function
    Sub Ui(work As Action)
        Program.Invoke(work)
    End Sub

    ' A control or other member of Form1, by its name; used on the UI thread.
    Function Ctl(name As String) As Object
        Dim member = GetType(Analyzer.Form1).GetProperty(name, Members)
        Return If(member IsNot Nothing, member.GetValue(Program), GetType(Analyzer.Form1).GetField(name, Members).GetValue(Program))
    End Function
    Function Text(name As String) As String
        Return Ui(Function() Ctl(name).Text)
    End Function

    Sub Click(name As String)
        Ui(Sub() Ctl(name).PerformClick())
    End Sub
    Sub Scroll(name As String, value As Integer)
        Ui(Sub()
               Ctl(name).Value = value
               Raise(Ctl(name), "OnScroll", EventArgs.Empty)
           End Sub)
    End Sub
    ' Presses the left button at x on PictureBox1, moves to x2 and releases it there.
    Sub Drag(x As Integer, x2 As Integer)
        Ui(Sub()
               Raise(Ctl("PictureBox1"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, 200, 0))
               Raise(Ctl("PictureBox1"), "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x2, 210, 0))
               Raise(Ctl("PictureBox1"), "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x2, 210, 0))
           End Sub)
    End Sub
    Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, Members, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Sub OpenPort()
        If Ui(Function() Ctl("SerialPort1").IsOpen) Then Return
        Ui(Sub() Ctl("ComboBox1").SelectedItem = Port)
        Click("Button6")
        Thread.Sleep(500)
    End Sub
    Sub ClosePort()
        If Ui(Function() Ctl("SerialPort1").IsOpen) Then Click("Button6")
        Thread.Sleep(100) ' a read that was under way when the port closed has ended
    End Sub

    ' Every command that has reached the device stand-in, one a line of its log.
    Function Received() As String()
        Using reader As New StreamReader(New FileStream(DeviceLog, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return reader.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function
    ' The commands other than GET that reach the device while work runs.
    Function Sent(work As Action) As String
        Dim before = Received().Length
        work()
        Thread.Sleep(400)
        Return String.Join(" | ", Received().Skip(before).Where(Function(c) c <> "GET"))
    End Function

    Sub Expect(actual As Object, expected As Object, what As String)
        If Not Equals(actual, expected) Then Throw New Exception($"{what}: expected <{expected}>, got <{actual}>")
    End Sub

    ' What the screen shows of PictureBox1's client area.
    Function Shot() As Bitmap
        Dim area As Rectangle = Ui(Function() Ctl("PictureBox1").RectangleToScreen(Ctl("PictureBox1").ClientRectangle))
        Dim picture As New Bitmap(area.Width, area.Height)
        Using g = Graphics.FromImage(picture)
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
        End Using
        Return picture
    End Function
    ' The width and height of PictureBox1's plot, inside its 40 px margins.
    Function Plot() As SizeF
        Return Ui(Function() New SizeF(Ctl("PictureBox1").Width - 80, Ctl("PictureBox1").Height - 80))
    End Function

    Function IsGrid(c As Color) As Boolean
        Return Math.Abs(c.R - 169) < 40 AndAlso Math.Abs(c.G - 169) < 40 AndAlso Math.Abs(c.B - 169) < 40
    End Function
    Function IsTrace(c As Color) As Boolean
        Return c.G < 60 AndAlso c.B < 60
    End Function
    Function IsRed(c As Color) As Boolean
        Return c.R > 100 AndAlso c.G < 50
    End Function
    Function Near(picture As Bitmap, x As Double, y As Double, test As Func(Of Color, Boolean)) As Boolean
        For dx = -2 To 2
            For dy = -2 To 2
                Dim px = CInt(x) + dx, py = CInt(y) + dy
                If px >= 0 AndAlso py >= 0 AndAlso px < picture.Width AndAlso py < picture.Height AndAlso
                    test(picture.GetPixel(px, py)) Then Return True
            Next
        Next
        Return False
    End Function

    ' The 10 x 8 grid of a plot of size area with its top left corner at 40, 40.
    Sub ExpectGrid(picture As Bitmap, area As SizeF, what As String)
        For i = 0 To 10
            If Not Near(picture, 40 + i * area.Width / 10, 40 + area.Height / 16, AddressOf IsGrid) Then Throw New Exception($"{what}: no vertical grid line {i}")
        Next
        For i = 0 To 8
            If Not Near(picture, 40 + area.Width / 20, 40 + i * area.Height / 8, AddressOf IsGrid) Then Throw New Exception($"{what}: no horizontal grid line {i}")
        Next
    End Sub
    ' The trace of data(1 .. samples + 1) across the plot: each sample is a corner of the line.
    Sub ExpectTrace(picture As Bitmap, area As SizeF, data As Byte(), samples As Integer, what As String)
        For i = 1 To samples + 1
            Dim x = 40 + (i - 1) * area.Width / samples, y = 40 + (255 - data(i)) * area.Height / 255
            If Not Near(picture, x, y, AddressOf IsTrace) Then Throw New Exception($"{what}: sample {i} ({data(i)}) not drawn at {x:0}, {y:0}")
        Next
    End Sub
End Module
