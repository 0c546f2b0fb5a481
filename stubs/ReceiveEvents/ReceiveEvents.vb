' Stand-in for the serial driver's receive events, which Mono never raises on Linux: on Windows the
' driver's event thread raises SerialPort.DataReceived when data arrives.
' Usage: ReceiveEvents.exe path/to/SerialPortRelay.exe [arguments]
' Starts the program in an application domain of its own, with its own folder and .exe.config, and
' in that domain raises DataReceived on the open serial ports of the open forms.

Module Program

    <STAThread>
    Function Main(args As String()) As Integer
        Dim exe = Path.GetFullPath(args(0))
        Dim setup As New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(exe), .ConfigurationFile = exe & ".config"}
        Dim domain = AppDomain.CreateDomain(Path.GetFileNameWithoutExtension(exe), Nothing, setup)
        Dim events = CType(domain.CreateInstanceFromAndUnwrap(GetType(ReceiveEvents).Assembly.Location, GetType(ReceiveEvents).FullName), ReceiveEvents)
        events.Start()
        Return domain.ExecuteAssembly(exe, args.Skip(1).ToArray())
    End Function

End Module

''' <summary>
''' Raises DataReceived, from one background thread so that a port's events never overlap, on each
''' open SerialPort field of the open forms of this domain while the port has bytes to read.
''' </summary>
Public Class ReceiveEvents
    Inherits MarshalByRefObject

    Public Sub Start()
        Dim raiser As New Thread(AddressOf Raise) With {.IsBackground = True}
        raiser.Start()
    End Sub

    Private Sub Raise()
        Dim instance = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
        Dim onDataReceived = GetType(SerialPort).GetMethod("OnDataReceived", instance, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim chars = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), instance, Nothing, {SerialData.Chars}, Nothing)
        Do
            Try
                For Each form In Application.OpenForms.Cast(Of Form)().ToArray()
                    For Each field In form.GetType().GetFields(instance).Where(Function(f) f.FieldType Is GetType(SerialPort))
                        Dim port = CType(field.GetValue(form), SerialPort)
                        If port IsNot Nothing AndAlso port.IsOpen AndAlso port.BytesToRead > 0 Then
                            onDataReceived.Invoke(port, {chars})
                        End If
                    Next
                Next
            Catch ex As Exception When TypeOf ex IsNot TargetInvocationException
                ' A form or port closed while it was looked at: look again. A handler's exception
                ' is left unhandled, as on the driver's event thread, and ends the program.
            End Try
            Thread.Sleep(10)
        Loop
    End Sub

End Class
