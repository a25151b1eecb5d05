' Drives frmMain as a person does, on the stand-in cable of stubs/: the program's end of the
' cable is GARTENEX_PORT, the device's end GARTENEX_DEVICE (both set by stubs/serial-env.sh).
Module FormDriver
    Public ReadOnly ProgramEnd As String = Environment.GetEnvironmentVariable("GARTENEX_PORT")
    Public ReadOnly DeviceEnd As String = Environment.GetEnvironmentVariable("GARTENEX_DEVICE")
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>The device's end, open for the whole run so the cable always has both ends.</summary>
    Public ReadOnly Property device As SerialPort
        Get
            Static port As New SerialPort(DeviceEnd, 115200)
            If Not port.IsOpen Then port.Open()
            Return port
        End Get
    End Property

    ''' <summary>Handles the form's messages until done holds; False if it never did.</summary>
    Public Function WaitFor(done As Func(Of Boolean), Optional ms As Integer = 3000) As Boolean
        Dim deadline As Date = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            If done() Then Return True
            Thread.Sleep(5)
        Loop While Date.Now < deadline
        Return False
    End Function

    Public Sub Pump(ms As Integer)
        WaitFor(Function() False, ms)
    End Sub

    ''' <summary>Raises an event of a control or item the way it raises it itself, e.g. OnClick.</summary>
    Public Sub Raise(target As Object, onEvent As String, e As EventArgs)
        target.GetType().GetMethod(onEvent, Hidden, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>Double-clicks a status strip item through the strip's own mouse handling.</summary>
    Public Sub DoubleClick(item As ToolStripItem)
        Dim at As Point = item.Bounds.Location + New Size(item.Bounds.Width \ 2, item.Bounds.Height \ 2)
        Raise(item.Owner, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, at.X, at.Y, 0))
        Raise(item.Owner, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 2, at.X, at.Y, 0))
        Raise(item.Owner, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 2, at.X, at.Y, 0))
    End Sub

    ''' <summary>Runs action, closing the message box it opens; returns its text, Nothing if none.</summary>
    Public Function MessageOf(action As Action) As String
        Dim text As String = Nothing
        Using closer As New Windows.Forms.Timer With {.Interval = 20}
            AddHandler closer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms
                        If box.GetType().Name = "MessageBoxForm" Then
                            text = CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box))
                            box.Close()
                            Exit For
                        End If
                    Next
                End Sub
            closer.Start()
            action()
        End Using
        Return text
    End Function

    ''' <summary>
    ''' Once count bytes wait at the form's port, raises its DataReceived on a worker thread, as
    ''' .NET Framework does and Mono does not, and handles messages until the handler returns.
    ''' With windowWaits, the form's thread first waits for the handler, as closing the port does.
    ''' </summary>
    Public Sub Deliver(form As GarteNex.frmMain, count As Integer, Optional windowWaits As Boolean = False)
        Assert.True(WaitFor(Function() form.COM.BytesToRead >= count))
        Dim e As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), Hidden, Nothing, {SerialData.Chars}, Nothing)
        Dim raiser As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", Hidden, Nothing, {e.GetType()}, Nothing)
        Dim worker As New Thread(Sub() raiser.Invoke(form.COM, {e}))
        worker.Start()
        If windowWaits Then Assert.True(worker.Join(3000))
        Assert.True(WaitFor(Function() Not worker.IsAlive))
        Application.DoEvents()
    End Sub

    ''' <summary>The bytes that reach the device's end, once there are count of them.</summary>
    Public Function Received(device As SerialPort, count As Integer) As Byte()
        WaitFor(Function() device.BytesToRead >= count)
        Dim bytes(device.BytesToRead - 1) As Byte
        If bytes.Length > 0 Then device.Read(bytes, 0, bytes.Length)
        Return bytes
    End Function

    Public Function ReceivedText(device As SerialPort, count As Integer) As String
        Return Text.Encoding.ASCII.GetString(Received(device, count))
    End Function
End Module
