''' <summary>
''' Relays data between the program's COM1 and COM2 and the far ends of the NullModems fixture,
''' which xUnit creates once for the class and shares among its tests. Far1 writes as the device
''' into the input port and Far2 as the application into the output port. Each test checks what
''' reaches the other far end, the lights and monitor that follow the traffic, and the ports'
''' settings. It also checks that Stop or a failed Start leaves both ports closed.
''' </summary>
Public Class RelayTests
    Inherits FormTests
    Implements IClassFixture(Of NullModems)

    Private ReadOnly Far1, Far2 As SerialPort

    Public Sub New(modems As NullModems)
        Far1 = modems.Far1
        Far2 = modems.Far2
    End Sub

    ''' <summary>Chooses COM1 as input and COM2 as output and clicks Start.</summary>
    Private Shared Function StartRelay() As Serial_Port_Relay.FormMain
        ' ShowMain returns the form's default instance, so a test that already showed it keeps its
        ' earlier choices here.
        Dim main = Ui.ShowMain()
        ' Index 0 is COM1 and index 1 COM2, the two ports NullModems links, so Start opens both
        ' without a message box.
        main.ComboBoxSC.SelectedIndex = 0
        main.ComboBoxAP.SelectedIndex = 1
        Assert.Null(Ui.AnswerMessageBox(DialogResult.OK, AddressOf main.ButtonStart.PerformClick))
        Assert.Equal("Stop", main.ButtonStart.Text)
        Return main
    End Function

    <Fact>
    Public Sub RelaysBothWaysWithLightsAndStopClosesPorts()
        Ui.Run(Sub()
                   Dim main = StartRelay()
                   Dim off = main.LabelS1.BackColor
                   ' ChrW(&H80) and ChrW(&HFF) check that bytes above 127 pass unchanged, as the
                   ' far ends' Latin-1 writes each as one byte; 12 characters of text plus these 2
                   ' make the 14 awaited.
                   Far1.Write("from device " & ChrW(&H80) & ChrW(&HFF))
                   Assert.Equal("from device " & ChrW(&H80) & ChrW(&HFF), NullModems.Receive(Far2, 14))
                   ' Polled, as the lights change while the relay handles the data: S1 turns lime
                   ' and S3 red, then both return to the colour captured before the write.
                   Assert.True(Ui.WaitUntil(Function() main.LabelS1.BackColor = Color.Lime AndAlso main.LabelS3.BackColor = Color.Red))
                   Assert.True(Ui.WaitUntil(Function() main.LabelS1.BackColor = off AndAlso main.LabelS3.BackColor = off))

                   Far2.Write("from application")
                   Assert.Equal("from application", NullModems.Receive(Far1, 16))
                   Assert.True(Ui.WaitUntil(Function() main.LabelS4.BackColor = Color.Lime AndAlso main.LabelS2.BackColor = Color.Red))
                   Assert.True(Ui.WaitUntil(Function() main.LabelS4.BackColor = off AndAlso main.LabelS2.BackColor = off))

                   main.ButtonStart.PerformClick()
                   Assert.False(main.SerialPort1.IsOpen Or main.SerialPort2.IsOpen)
                   Assert.True(main.ComboBoxSC.Enabled And main.ComboBoxAP.Enabled)
                   Assert.Equal("Start", main.ButtonStart.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MonitorShowsInputGreenAndOutputRedAndClearEmptiesIt()
        Ui.Run(Sub()
                   Dim main = StartRelay()
                   main.CheckMonitor.Checked = True
                   Dim monitor = App.Forms.Form_Monitor
                   Assert.True(monitor.Visible)
                   Far1.Write("input")
                   NullModems.Receive(Far2, 5)
                   Far2.Write("output")
                   NullModems.Receive(Far1, 6)
                   Dim box = monitor.RichTextBox1
                   Assert.True(Ui.WaitUntil(Function() box.Text.Contains("input") AndAlso box.Text.Contains("output")))
                   ' Each word is selected so that SelectionColor reports the colour the monitor
                   ' wrote it in.
                   box.Select(box.Text.IndexOf("input"), 5)
                   Assert.Equal(Color.DarkGreen, box.SelectionColor)
                   box.Select(box.Text.IndexOf("output"), 6)
                   Assert.Equal(Color.DarkRed, box.SelectionColor)
                   Ui.Click(monitor.LabelClear)
                   Assert.Equal("", box.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EachBoxsChoicesReachItsOwnPort()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain()
                   ' Boxes without the 1 suffix set SerialPort2 and those with it set SerialPort1:
                   ' baud index 15 gives 14400 and 5 gives 300, parity 1 Odd and 2 Even, flow 2
                   ' RequestToSend and 1 XOnXOff.
                   main.ComboBoxBaud.SelectedIndex = 15
                   main.ComboBoxParity.SelectedIndex = 1
                   main.ComboBoxFlow.SelectedIndex = 2
                   main.ComboBoxBaud1.SelectedIndex = 5
                   main.ComboBoxParity1.SelectedIndex = 2
                   main.ComboBoxFlow1.SelectedIndex = 1
                   Assert.Equal({14400, Parity.Odd, Handshake.RequestToSend}, {main.SerialPort2.BaudRate, main.SerialPort2.Parity, main.SerialPort2.Handshake})
                   Assert.Equal({300, Parity.Even, Handshake.XOnXOff}, {main.SerialPort1.BaudRate, main.SerialPort1.Parity, main.SerialPort1.Handshake})
                   main.CheckBoxDTR.Checked = True
                   main.CheckBoxRTS1.Checked = True
                   Assert.Equal({True, False}, {main.SerialPort2.DtrEnable, main.SerialPort2.RtsEnable})
                   Assert.Equal({False, True}, {main.SerialPort1.DtrEnable, main.SerialPort1.RtsEnable})
                   main.CheckBoxRTS.Checked = True
                   main.CheckBoxDTR1.Checked = True
                   Assert.Equal({True, True, True, True}, {main.SerialPort2.DtrEnable, main.SerialPort2.RtsEnable, main.SerialPort1.DtrEnable, main.SerialPort1.RtsEnable})
                   ' Run on the form already shown, so the data below must pass with the choices
                   ' made above still on the ports.
                   StartRelay()
                   Far1.Write("odd")
                   Assert.Equal("odd", NullModems.Receive(Far2, 3))
                   Far2.Write("even")
                   Assert.Equal("even", NullModems.Receive(Far1, 4))
                   main.ButtonStart.PerformClick()
                   Assert.False(main.SerialPort1.IsOpen Or main.SerialPort2.IsOpen)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartWithMissingOutputPortShowsErrorAndLeavesBothClosed()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain()
                   main.ComboBoxSC.SelectedIndex = 0
                   ' Index 2 is COM3, which NullModems does not link, so opening the output port
                   ' fails.
                   main.ComboBoxAP.SelectedIndex = 2
                   ' Data that reaches the input port while the error shows has nowhere to go.
                   Far1.Write("meanwhile")
                   ' The box is answered only once the input port has no bytes waiting, so the
                   ' text written meanwhile is taken off it while the error still shows.
                   Assert.Equal("Serail port error", Ui.AnswerMessageBox(DialogResult.OK, AddressOf main.ButtonStart.PerformClick, Function() main.SerialPort1.BytesToRead = 0))
                   Assert.False(main.SerialPort1.IsOpen Or main.SerialPort2.IsOpen)
                   Assert.True(main.ComboBoxSC.Enabled)
                   Assert.Equal("Start", main.ButtonStart.Text)
               End Sub)
    End Sub

End Class
