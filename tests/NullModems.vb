''' <summary>
''' Two socat null-modem pairs in the working folder, where Mono opens the program's COM1 and COM2:
''' the tests' ends Far1 and Far2 stand for the device and the application on either side. Starts
''' the receive-event stand-in in this domain.
''' </summary>
Public Class NullModems
    Implements IDisposable

    Private ReadOnly Pairs As New List(Of Process)
    Public ReadOnly Far1, Far2 As SerialPort

    Shared Sub New()
        Call New ReceiveEvents.ReceiveEvents().Start()
    End Sub

    Public Sub New()
        Try
            Pairs.Add(Pair(1))
            Pairs.Add(Pair(2))
            Far1 = Open("COM1-far")
            Far2 = Open("COM2-far")
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    Private Shared Function Pair(n As Integer) As Process
        IO.File.Delete($"COM{n}")
        IO.File.Delete($"COM{n}-far")
        Return Process.Start("socat", $"pty,link=COM{n},raw,echo=0 pty,link=COM{n}-far,raw,echo=0")
    End Function

    Private Shared Function Open(name As String) As SerialPort
        Dim watch = Stopwatch.StartNew()
        Do Until IO.File.Exists(name) OrElse watch.ElapsedMilliseconds > 5000
            Thread.Sleep(20)
        Loop
        ' With no timeout, Mono's ReadExisting waits for data when there is none. Latin-1 writes
        ' and reads each character as one byte.
        Dim port As New SerialPort(name) With {.ReadTimeout = 1000, .Encoding = Text.Encoding.GetEncoding(28591)}
        port.Open()
        Return port
    End Function

    ''' <summary>Waits for count bytes at a far end, pumping the UI meanwhile, and returns them.</summary>
    Public Shared Function Receive(port As SerialPort, count As Integer) As String
        Ui.WaitUntil(Function() port.BytesToRead >= count)
        Return port.ReadExisting()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Far1?.Close()
        Far2?.Close()
        For Each p In Pairs
            ' SIGTERM, so that socat removes its links
            Process.Start("kill", p.Id.ToString()).WaitForExit()
        Next
    End Sub

End Class
