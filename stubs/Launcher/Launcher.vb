' Stand-in for the event thread of .NET Framework's SerialPort, which Mono's SerialPort lacks: it
' never raises DataReceived. This launcher starts the unchanged GarteNex.exe beside it through its
' own entry point, in an application domain with GarteNex.exe.config, and there, while a form's
' SerialPort is open and bytes wait to be read, raises that port's DataReceived on a worker
' thread, one event at a time, as .NET Framework does.

Module Launcher

    Sub Main(args As String())
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GarteNex.exe")
        Dim setup As New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = exe & ".config"}
        Dim domain As AppDomain = AppDomain.CreateDomain("GarteNex", Nothing, setup)
        domain.DoCallBack(AddressOf StartEventThread)
        domain.ExecuteAssembly(exe, args)
    End Sub

    Private Sub StartEventThread()
        Dim events As New Thread(AddressOf RaiseDataReceived) With {.IsBackground = True}
        events.Start()
    End Sub

    Private Sub RaiseDataReceived()
        Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim raise As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", Hidden, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim chars As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), Hidden, Nothing, {SerialData.Chars}, Nothing)
        Do
            Thread.Sleep(10)
            Try
                For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    For Each field As FieldInfo In form.GetType().GetFields(Hidden)
                        Dim port As SerialPort = TryCast(field.GetValue(form), SerialPort)
                        If port IsNot Nothing AndAlso port.IsOpen AndAlso port.BytesToRead > 0 Then raise.Invoke(port, {chars})
                    Next
                Next
            Catch ex As Exception When TypeOf ex Is InvalidOperationException OrElse TypeOf ex Is IOException
                ' The form list changed, or the port closed, while it was being read: look again.
            End Try
        Loop
    End Sub
End Module
