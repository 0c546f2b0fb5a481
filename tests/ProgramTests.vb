''' <summary>
''' Drives the main form on the test UI thread through Ui.Run. FormTests resets the settings before
''' each test and disposes every form after it. The tests check that saved choices reach the boxes
''' and ports when the form loads, that the top-most box, port list and help work, and that Exit
''' answered No leaves the choices unsaved while the close box saves them.
''' </summary>
Public Class ProgramTests
    Inherits FormTests

    <Fact>
    Public Sub LoadFillsListsAndCopiesSavedChoicesOntoPorts()
        Ui.Run(Sub()
                   ' Saved before the form shows, so its load reads them: SCbaud index 19 becomes
                   ' SerialPort1's 115200, APparity index 2 becomes SerialPort2's Even, and SCcom
                   ' index 4 shows COM5.
                   App.Settings.SCbaud = 19
                   App.Settings.APparity = 2
                   App.Settings.SCcom = 4
                   App.Settings.Save()
                   Dim main = Ui.ShowMain()
                   Assert.Equal(255, main.ComboBoxSC.Items.Count)
                   Assert.Equal("COM5", main.ComboBoxSC.Text)
                   Assert.Equal(20, main.ComboBoxBaud.Items.Count)
                   Assert.Equal(5, main.ComboBoxParity1.Items.Count)
                   Assert.Equal(3, main.ComboBoxFlow.Items.Count)
                   Assert.Equal(115200, main.SerialPort1.BaudRate)
                   Assert.Equal(Parity.Even, main.SerialPort2.Parity)
                   Assert.Equal("V2.0" & vbNewLine & "23-Jul-2021", main.LabelVersion.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TopMostFollowsItsCheckBox()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain()
                   main.CheckBoxTop.Checked = True
                   Assert.True(main.TopMost)
                   main.CheckBoxTop.Checked = False
                   Assert.False(main.TopMost)
               End Sub)
    End Sub

    <Fact>
    Public Sub ListComsShowsEachSystemPortOnce()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain()
                   main.ButtonGetCom.PerformClick()
                   ' Clicked twice so that a second listing that added the names again would fail
                   ' the comparison below.
                   main.ButtonGetCom.PerformClick()
                   Assert.True(App.Forms.Form_Ports.Visible)
                   Assert.Equal(SerialPort.GetPortNames(), App.Forms.Form_Ports.ListBox1.Items.Cast(Of String)())
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpAboutShowsPictureAndVersion()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain()
                   Ui.Click(main.LabelHelp)
                   Dim help = App.Forms.Form_Help
                   Assert.True(help.Visible)
                   Assert.Equal(New Size(567, 310), help.PictureBox1.Image.Size)
                   Assert.StartsWith("Serial Port Relay program   V2.0 23-Jul-2021" & vbCrLf, help.Label1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitAnsweredNoKeepsSettingsAndCloseBoxSavesThem()
        Ui.Run(Sub()
                   Dim main = Ui.ShowMain()
                   main.ComboBoxBaud1.SelectedIndex = 3
                   ' Answering No still closes and disposes the form, yet Reload finds SCbaud at
                   ' 14, the value Reset left, so index 3 was not saved.
                   Assert.Equal("Serial Port Relay", Ui.AnswerMessageBox(DialogResult.No, AddressOf main.ButtonExit.PerformClick))
                   Assert.True(main.IsDisposed)
                   App.Settings.Reload()
                   Assert.Equal(14, App.Settings.SCbaud)

                   main = Ui.ShowMain()
                   main.ComboBoxBaud1.SelectedIndex = 3
                   main.CheckBoxRTS.Checked = True
                   ' The close box saves instead, so both the baud index 3 and the RTS box come
                   ' back from the reloaded settings.
                   main.Close()
                   App.Settings.Reload()
                   Assert.Equal(3, App.Settings.SCbaud)
                   Assert.True(App.Settings.APrts)
               End Sub)
    End Sub

End Class
