' Relays bytes both ways between two serial ports: whatever SerialPort1 receives is written to
' SerialPort2 and the reverse. On load each port's baud rate, parity, handshake, DTR, RTS and COM
' choice come from My.Settings; the change handlers push them to the ports, and closing saves them
' unless the user declined at Exit. Start opens both ports and Timer1, which compares per-side
' event counters to flash the activity labels. While the monitor is on, receive handlers append to
' DataIn and DataOut under SyncLock Me, and TimerMonitor drains them into the monitor form's text
' box.
Imports System.IO.Ports
Imports System.Management

Public Class FormMain

    Public Version As String = "V2.0"
    Public Vdate As String = "23-Jul-2021"

    Dim CountSC1, CountSC2, CountAP1, CountAP2 As Integer

    ''' <summary>
    ''' Filled once, when the form is created, so a port attached afterwards is missing from the
    ''' unmatched-port fallback in ButtonGetCom_Click.
    ''' </summary>
    Dim Ports As String() = SerialPort.GetPortNames()
    ''' <summary>
    ''' Shared with ButtonGetCom_Click, which uses it as its loop variable.
    ''' </summary>
    Dim Port As String
    ''' <summary>
    ''' Holds the labels' designer background colour, so Timer1 can restore it when a side goes
    ''' idle.
    ''' </summary>
    Dim ColorOff As Color
    Dim ColorRx As Color = Color.Lime
    Dim ColorTx As Color = Color.Red

    ''' <summary>
    ''' Cleared only when the user answers No at Exit; FormClosing reads it to decide whether to
    ''' save.
    ''' </summary>
    Dim SaveOnExit As Boolean = True

    ''' <summary>
    ''' Monitor buffers: DataIn collects what SerialPort1 receives and DataOut what SerialPort2
    ''' receives, until TimerMonitor empties them.
    ''' </summary>
    Dim DataIn, DataOut As String

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Auto update settings between version
        If My.Settings.NeedUpgrade Then
            ' NeedUpgrade is written False on every save, so settings are copied forward only
            ' while the current version's settings have never been saved.
            My.Settings.Upgrade()
        End If

        LabelVersion.Text = Version & vbNewLine & Vdate

        ColorOff = LabelS1.BackColor

        ' Latin-1 reads each byte as one character and writes it back as the same byte, so data
        ' above 127 is relayed unchanged.
        SerialPort1.Encoding = System.Text.Encoding.GetEncoding(28591)
        SerialPort2.Encoding = SerialPort1.Encoding

        ' Create list of COM ports
        Dim i As Integer
        ' Item i-1 is always "COMi", so a saved index maps straight to a name (index 2 is COM3).
        ' Ports that do not exist are listed too; opening one fails in ButtonStart_Click.
        For i = 1 To 255
            ComboBoxSC.Items.Add("COM" & i)
            ComboBoxAP.Items.Add("COM" & i)
        Next

        ' Get saved states from settings
        CheckBoxTop.Checked = My.Settings.TopMost

        ' The items must already be in place when SelectedIndex is set, because ButtonStart_Click
        ' reads the name back from Items.
        ComboBoxSC.SelectedIndex = My.Settings.SCcom
        ComboBoxAP.SelectedIndex = My.Settings.APcom

        ' Fill baud rate list
        ComboBoxBaud.Items.Add("50")
        ' Each item is converted to an Integer when ComboBoxBaud_SelectedIndexChanged assigns it
        ' to BaudRate. Setting SelectedIndex below fires that handler, so the port gets the saved
        ' rate before it is opened.
        ComboBoxBaud.Items.Add("75")
        ComboBoxBaud.Items.Add("110")
        ComboBoxBaud.Items.Add("134")
        ComboBoxBaud.Items.Add("150")
        ComboBoxBaud.Items.Add("300")
        ComboBoxBaud.Items.Add("600")
        ComboBoxBaud.Items.Add("1200")
        ComboBoxBaud.Items.Add("1800")
        ComboBoxBaud.Items.Add("2000")
        ComboBoxBaud.Items.Add("2400")
        ComboBoxBaud.Items.Add("3600")
        ComboBoxBaud.Items.Add("4800")
        ComboBoxBaud.Items.Add("7200")
        ComboBoxBaud.Items.Add("9600")
        ComboBoxBaud.Items.Add("14400")
        ComboBoxBaud.Items.Add("19200")
        ComboBoxBaud.Items.Add("38400")
        ComboBoxBaud.Items.Add("57600")
        ComboBoxBaud.Items.Add("115200")

        ' Get saved state from settings
        ComboBoxBaud.SelectedIndex = My.Settings.APbaud

        ' Fill baud rate list
        ComboBoxBaud1.Items.Add("50")
        ComboBoxBaud1.Items.Add("75")
        ComboBoxBaud1.Items.Add("110")
        ComboBoxBaud1.Items.Add("134")
        ComboBoxBaud1.Items.Add("150")
        ComboBoxBaud1.Items.Add("300")
        ComboBoxBaud1.Items.Add("600")
        ComboBoxBaud1.Items.Add("1200")
        ComboBoxBaud1.Items.Add("1800")
        ComboBoxBaud1.Items.Add("2000")
        ComboBoxBaud1.Items.Add("2400")
        ComboBoxBaud1.Items.Add("3600")
        ComboBoxBaud1.Items.Add("4800")
        ComboBoxBaud1.Items.Add("7200")
        ComboBoxBaud1.Items.Add("9600")
        ComboBoxBaud1.Items.Add("14400")
        ComboBoxBaud1.Items.Add("19200")
        ComboBoxBaud1.Items.Add("38400")
        ComboBoxBaud1.Items.Add("57600")
        ComboBoxBaud1.Items.Add("115200")

        ' Get saved state from settings
        ComboBoxBaud1.SelectedIndex = My.Settings.SCbaud

        ' The order matches the Parity enum (None=0 through Space=4), so the parity handlers
        ' assign SelectedIndex directly.
        ComboBoxParity.Items.Add("None")
        ComboBoxParity.Items.Add("Odd")
        ComboBoxParity.Items.Add("Even")
        ComboBoxParity.Items.Add("Mark")
        ComboBoxParity.Items.Add("Space")

        ' Get saved state from settings
        ComboBoxParity.SelectedIndex = My.Settings.APparity

        ComboBoxParity1.Items.Add("None")
        ComboBoxParity1.Items.Add("Odd")
        ComboBoxParity1.Items.Add("Even")
        ComboBoxParity1.Items.Add("Mark")
        ComboBoxParity1.Items.Add("Space")

        ' Get saved state from settings
        ComboBoxParity1.SelectedIndex = My.Settings.SCparity

        ' The index is cast to the Handshake enum, so "Xon/Xoff" is XOnXOff (1) and "Hardware" is
        ' RequestToSend (2).
        ComboBoxFlow.Items.Add("None")
        ComboBoxFlow.Items.Add("Xon/Xoff")
        ComboBoxFlow.Items.Add("Hardware")

        ' Get saved state from settings
        ComboBoxFlow.SelectedIndex = My.Settings.APflow

        ComboBoxFlow1.Items.Add("None")
        ComboBoxFlow1.Items.Add("Xon/Xoff")
        ComboBoxFlow1.Items.Add("Hardware")

        ' Get saved state from settings
        ComboBoxFlow1.SelectedIndex = My.Settings.SCflow

        ' Get saved states from settings
        CheckBoxDTR.Checked = My.Settings.APdtr
        ' CheckedChanged fires only when the value changes, so a saved False leaves the port at
        ' its own default.
        CheckBoxRTS.Checked = My.Settings.APrts
        CheckBoxDTR1.Checked = My.Settings.SCdtr
        CheckBoxRTS1.Checked = My.Settings.SCrts

        ' Hide indicator labels initially
        LabelS1.Visible = False
        LabelS2.Visible = False
        LabelS3.Visible = False
        LabelS4.Visible = False

    End Sub

    ''' <summary>
    ''' Ports are closed before saving, which stops further relaying during shutdown.
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Close ports if open
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
        End If

        If SerialPort2.IsOpen Then
            SerialPort2.Close()
        End If

        ' Save to settings
        If SaveOnExit = True Then
            ' Only indexes are stored, matching how FormMain_Load restores them into the same
            ' fixed lists.
            My.Settings.SCcom = ComboBoxSC.SelectedIndex
            My.Settings.APcom = ComboBoxAP.SelectedIndex

            My.Settings.APbaud = ComboBoxBaud.SelectedIndex
            My.Settings.SCbaud = ComboBoxBaud1.SelectedIndex

            My.Settings.APflow = ComboBoxFlow.SelectedIndex
            My.Settings.SCflow = ComboBoxFlow1.SelectedIndex

            My.Settings.APparity = ComboBoxParity.SelectedIndex
            My.Settings.SCparity = ComboBoxParity1.SelectedIndex

            My.Settings.APdtr = CheckBoxDTR.Checked
            My.Settings.SCdtr = CheckBoxDTR1.Checked
            My.Settings.APrts = CheckBoxRTS.Checked
            My.Settings.SCrts = CheckBoxRTS1.Checked
            My.Settings.TopMost = CheckBoxTop.Checked

            ' Marks the settings as belonging to this version, so FormMain_Load does not upgrade
            ' them again.
            My.Settings.NeedUpgrade = False

            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Application.Exit raises FormClosing, which does the saving, so SaveOnExit must be set before
    ''' it.
    ''' </summary>
    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click

        ' Do you want to save the settings before you exit question
        Dim Answer As MsgBoxResult
        Answer = MsgBox("Save settings", vbYesNo, "Serial Port Relay")
        If Answer = vbNo Then SaveOnExit = False
        Application.Exit()

    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        ' This runs on the port's event thread, not the UI thread. Data is forwarded at once, and
        ' the monitor buffer gets a copy only while the monitor's timer runs to empty it. The other
        ' port is closed while a failed Start shows its error, and during Stop.
        Dim DataTemp As String = SerialPort1.ReadExisting
        If SerialPort2.IsOpen Then SerialPort2.Write(DataTemp)

        ' The lock keeps a monitor tick from emptying the buffer in the middle of this append.
        SyncLock Me
            If TimerMonitor.Enabled Then DataIn = DataIn & DataTemp
        End SyncLock
        ' Counts receive events, not bytes. Timer1 compares it with CountSC2 to tell whether
        ' anything arrived since the last tick.
        CountSC1 += 1
    End Sub

    ''' <summary>
    ''' Mirrors SerialPort1_DataReceived: SerialPort2 data goes out on SerialPort1 and into DataOut.
    ''' </summary>
    Private Sub SerialPort2_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort2.DataReceived

        Dim DataTemp As String = SerialPort2.ReadExisting
        If SerialPort1.IsOpen Then SerialPort1.Write(DataTemp)

        SyncLock Me
            If TimerMonitor.Enabled Then DataOut = DataOut & DataTemp
        End SyncLock
        ' On this side the roles are swapped: CountAP2 is the live counter and CountAP1 stays 0 as
        ' the baseline, which Timer1 copies back into CountAP2.
        CountAP2 += 1
    End Sub

    ''' <summary>
    ''' The button toggles on SerialPort1.IsOpen, so SerialPort1 alone decides whether this click is
    ''' a Start or a Stop.
    ''' </summary>
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        Try
            ' Start relay function
            If SerialPort1.IsOpen = False Then
                ' Port names come from the combo items, so the names are always of the form
                ' "COMn".
                SerialPort1.PortName = ComboBoxSC.Items(ComboBoxSC.SelectedIndex)
                SerialPort2.PortName = ComboBoxAP.Items(ComboBoxAP.SelectedIndex)

                CountSC1 = 0
                CountAP1 = 0

                ' Zeroing all four counters means Timer1's first tick shows activity only for data
                ' that arrived after Start.
                CountSC2 = 0
                CountAP2 = 0

                ' Start communications and disable combo for changes
                SerialPort1.Open()
                ComboBoxSC.Enabled = False

                ' Each combo is disabled only after its own port opens. If this Open throws (for
                ' example both combos on the same COM), the Catch closes SerialPort1, re-enables
                ' its combo, and the button still reads Start.
                SerialPort2.Open()
                ComboBoxAP.Enabled = False

                ButtonStart.Text = "Stop"
                Timer1.Enabled = True

                LabelS1.Visible = True
                LabelS2.Visible = True
                LabelS3.Visible = True
                LabelS4.Visible = True

            Else

                ' Stop relay function
                SerialPort1.Close()
                ' Timer1 is stopped and the labels hidden, so the indicators freeze until the next
                ' Start.
                SerialPort2.Close()
                ComboBoxSC.Enabled = True
                ComboBoxAP.Enabled = True
                ButtonStart.Text = "Start"
                Timer1.Enabled = False

                LabelS1.Visible = False
                LabelS2.Visible = False
                LabelS3.Visible = False
                LabelS4.Visible = False

            End If

        Catch ex As Exception
            ' SerialPort2 never needs closing here: either its Open was what failed, or the error
            ' came from Stop after both Close calls.
            MsgBox(ex.Message, vbOKOnly, "Serail port error")
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
                ComboBoxSC.Enabled = True
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Lights a side's labels when its live counter moved since the last tick, then resets the
    ''' baseline. Example: three SerialPort1 events give CountSC1=3 and CountSC2=0, so LabelS1 turns
    ''' lime and LabelS3 red. CountSC2 becomes 3, and the next tick without data turns both off.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If CountAP1 <> CountAP2 Then
            LabelS2.BackColor = ColorTx
            LabelS4.BackColor = ColorRx
        Else
            LabelS2.BackColor = ColorOff
            LabelS4.BackColor = ColorOff
        End If

        ' Copies 0 back into the live counter, so the next tick lights only if new SerialPort2
        ' events arrived.
        CountAP2 = CountAP1

        If CountSC1 <> CountSC2 Then
            LabelS1.BackColor = ColorRx
            LabelS3.BackColor = ColorTx
        Else
            LabelS1.BackColor = ColorOff
            LabelS3.BackColor = ColorOff
        End If

        CountSC2 = CountSC1

    End Sub

    Private Sub CheckBoxTop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxTop.CheckedChanged

        If CheckBoxTop.Checked Then
            TopMost = True
        Else
            TopMost = False
        End If

    End Sub

    Private Sub ComboBoxBaud_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxBaud.SelectedIndexChanged
        ' Applies even while the port is open, so the rate can change during a relay.
        SerialPort2.BaudRate = ComboBoxBaud.SelectedItem
    End Sub

    Private Sub ComboBoxParity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxParity.SelectedIndexChanged
        ' A direct cast to Parity; it relies on the list order set in FormMain_Load.
        SerialPort2.Parity = ComboBoxParity.SelectedIndex
    End Sub

    Private Sub ComboBoxFlow_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFlow.SelectedIndexChanged
        ' A direct cast to Handshake; the three items cover enum values 0 to 2.
        SerialPort2.Handshake = ComboBoxFlow.SelectedIndex
    End Sub

    Private Sub CheckBoxDTR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxDTR.CheckedChanged

        If CheckBoxDTR.Checked Then
            SerialPort2.DtrEnable = True
        Else
            SerialPort2.DtrEnable = False
        End If

    End Sub

    Private Sub CheckBoxRTS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxRTS.CheckedChanged

        If CheckBoxRTS.Checked Then
            SerialPort2.RtsEnable = True
        Else
            SerialPort2.RtsEnable = False
        End If

    End Sub

    Private Sub ComboBoxBaud1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxBaud1.SelectedIndexChanged
        ' The same handlers follow for SerialPort1, driven by the combos and checkboxes with the 1
        ' suffix.
        SerialPort1.BaudRate = ComboBoxBaud1.SelectedItem
    End Sub

    Private Sub ComboBoxParity1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxParity1.SelectedIndexChanged
        SerialPort1.Parity = ComboBoxParity1.SelectedIndex
    End Sub

    Private Sub ComboBoxFlow1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxFlow1.SelectedIndexChanged
        SerialPort1.Handshake = ComboBoxFlow1.SelectedIndex
    End Sub

    Private Sub CheckBoxDTR1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxDTR1.CheckedChanged

        If CheckBoxDTR1.Checked Then
            SerialPort1.DtrEnable = True
        Else
            SerialPort1.DtrEnable = False
        End If

    End Sub

    Private Sub CheckBoxRTS1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxRTS1.CheckedChanged
        If CheckBoxRTS1.Checked Then
            SerialPort1.RtsEnable = True
        Else
            SerialPort1.RtsEnable = False
        End If

    End Sub

    Private Sub LabelHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelHelp.Click
        ' Show help form
        Form_Help.Show()

    End Sub

    ''' <summary>
    ''' Builds a port list from Plug and Play device names through WMI, then adds any port
    ''' SerialPort.GetPortNames reported that no WMI entry matched.
    ''' </summary>
    Private Sub ButtonGetCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGetCom.Click

        Dim found As Boolean
        Dim p1, p2 As Integer

        Form_Ports.ListBox1.Items.Clear()

        Dim names As New List(Of String) 'Get listing of ports with name attacthed from system
        Try
            ' Any WMI failure falls into the empty Catch, and the fallback loop below still runs
            ' with whatever names were collected.
            Dim query = New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity")
            For Each _moReturn As ManagementObject In query.Get
                Dim name As String = _moReturn.GetPropertyValue("Name")
                ' InStr is 1-based and returns 0 when "(COM" is absent, so devices that are not
                ' COM ports are skipped.
                p1 = InStr(name, "(COM")

                If _moReturn.GetPropertyValue("Status") <> "OK" Then
                    p1 = 0 'can appear in list but not show in device manager
                End If

                If p1 > 0 Then
                    ' Example: "USB Serial Port (COM4)" gives p1=17 and p2=22. Mid(name,18,4) is
                    ' "COM4", and Mid(name,1,15) is "USB Serial Port", leaving out the space
                    ' before the parenthesis.
                    p2 = InStr(p1, name, ")")

                    names.Add(Mid(name, p1 + 1, p2 - p1 - 1) & "     " & Mid(name, 1, p1 - 2))
                End If
            Next
            Dim index As Integer
            ' This is an ordinal string sort, so COM10 comes before COM2.
            names.Sort() 'display name and port sorted acen
            For index = 0 To names.Count - 1
                Form_Ports.ListBox1.Items.Add(names.Item(index))
            Next
        Catch
        End Try

        found = False

        ' The found flag is reset after each port, so every GetPortNames entry is judged on its
        ' own.
        For Each Port In Ports
            For i = 0 To names.Count - 1
                Dim words As String() = Split(names.Item(i), " ")
                ' Drops one trailing non-digit character, so a reported name such as "COM3" plus
                ' an extra character still matches "COM3".
                If Char.IsDigit(Microsoft.VisualBasic.Right(Port, 1)) = False Then
                    Port = Mid(Port, 1, Port.Length - 1)
                End If

                ' Splitting on a space makes words(0) the COM name written first in each WMI
                ' entry.
                If words(0) = Port Then
                    found = True
                End If
            Next

            ' An unmatched port is listed by bare name, so ports without a Plug and Play entry
            ' still appear.
            If found = False Then
                Form_Ports.ListBox1.Items.Add(Port)
            Else
                found = False
            End If
        Next

        Form_Ports.Show()

    End Sub

    Private Sub CheckMonitor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckMonitor.CheckedChanged

        If CheckMonitor.Checked = True Then
            ' The buffers are cleared before the timer starts, so old data collected during an
            ' earlier monitor session is not shown. Receive handlers append only while
            ' TimerMonitor is enabled.
            DataIn = ""
            DataOut = ""
            TimerMonitor.Enabled = True
            Form_Monitor.Show()
        Else
            TimerMonitor.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each tick writes whatever arrived as one coloured chunk: green for SerialPort1 input, red
    ''' for SerialPort2 input, each followed by CRLF.
    ''' </summary>
    Private Sub TimerMonitor_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerMonitor.Tick


        ' The length check runs outside the lock; data that arrives after it just waits for the
        ' next tick.
        If DataIn.Length > 0 Then
            ' The colour is set first, because SelectionColor applies to text inserted next
            ' through SelectedText.
            Form_Monitor.RichTextBox1.SelectionColor = Color.DarkGreen ' The color you want the next text to be
            SyncLock Me
                ' Appending and clearing together inside the lock means a receive handler cannot
                ' add data between them that would then be lost.
                Form_Monitor.RichTextBox1.SelectedText = DataIn & vbCrLf
                DataIn = ""
            End SyncLock
        End If

        If DataOut.Length > 0 Then
            Form_Monitor.RichTextBox1.SelectionColor = Color.DarkRed ' The color you want the next text to be
            SyncLock Me
                Form_Monitor.RichTextBox1.SelectedText = DataOut & vbCrLf
                DataOut = ""
            End SyncLock
        End If


    End Sub

End Class
