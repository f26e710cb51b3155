' Stand-in for two pieces of Mono's Windows Forms that the program relies on. This start loads
' the program given as its first argument and runs it; while it runs, a worker thread looks at
' the fields of its open forms:
' - Mono's SerialPort never raises DataReceived: for each open SerialPort with bytes waiting the
'   thread raises it, as .NET does, on the worker thread.
' - Mono's print preview leaves its own print controller on the PrintDocument it showed, so any
'   later Print or Preview of that document fails: as .NET does, the document's own controller is
'   put back after each print job.
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Reflection
Imports System.Windows.Forms

Module Start
    Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
    ReadOnly Documents As New HashSet(Of PrintDocument)

    <STAThread>
    Function Main(args As String()) As Integer
        Dim folder = IO.Path.GetDirectoryName(IO.Path.GetFullPath(args(0)))
        ' The program's own libraries lie beside it, not beside this start.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(sender, e)
                Dim file = IO.Path.Combine(folder, New AssemblyName(e.Name).Name & ".dll")
                Return If(IO.File.Exists(file), Assembly.LoadFrom(file), Nothing)
            End Function
        Dim entry = Assembly.LoadFrom(args(0)).EntryPoint
        Dim watcher As New Threading.Thread(AddressOf Watch) With {.IsBackground = True}
        watcher.Start()
        Return entry.Invoke(Nothing, If(entry.GetParameters().Length = 0, Nothing, {args.Skip(1).ToArray()}))
    End Function

    Sub Watch()
        Dim argsType = GetType(SerialDataReceivedEventArgs)
        Dim raise = GetType(SerialPort).GetMethod("OnDataReceived", Members, Nothing, {argsType}, Nothing)
        Dim chars = Activator.CreateInstance(argsType, Members, Nothing, {SerialData.Chars}, Nothing)
        Do
            Threading.Thread.Sleep(5)
            Try
                For Each form In Application.OpenForms.Cast(Of Form)().ToArray()
                    For Each field In form.GetType().GetFields(Members)
                        Dim value = field.GetValue(form)
                        Dim port = TryCast(value, SerialPort)
                        If port IsNot Nothing AndAlso port.IsOpen AndAlso port.BytesToRead > 0 Then raise.Invoke(port, {chars})
                        Dim document = TryCast(value, PrintDocument)
                        If document IsNot Nothing AndAlso Documents.Add(document) Then
                            Dim own = document.PrintController
                            ' Put back once the job is over, not inside it, where the controller still has work.
                            AddHandler document.EndPrint, Sub() form.BeginInvoke(Sub() document.PrintController = own)
                        End If
                    Next
                Next
            Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is TargetInvocationException OrElse TypeOf ex Is IO.IOException
                ' A form or port that closed while it was being looked at: the next round sees it as it is.
            End Try
        Loop
    End Sub
End Module
