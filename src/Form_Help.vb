''' <summary>
''' Shows the program's about text, which fills Label1 when the form loads with FormMain's version
''' and date and a fixed description of relaying data between two serial ports.
''' </summary>
Public Class Form_Help

    ''' <summary>
    ''' Runs on each load, so the label shows FormMain's version and date as they are at that
    ''' moment, not as they were at design time.
    ''' </summary>
    Private Sub Form_Help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Builds the about text at load time, replacing the designer placeholder.
        Label1.Text = "Serial Port Relay program   " & FormMain.Version & " " & FormMain.Vdate & vbCrLf & _
                      "Written by: Jane Doe" & vbCrLf & _
                      "Northgate Lab  http://northgate.example" & vbCrLf & vbCrLf & _
                      "Program will relay data between 2 serial com ports allowing you to change the settings on the " & vbCrLf & _
                      "2nd port.  A null modem cable or Virtual Null Modem software can be used to connect an " & vbCrLf & _
                      "applicaton to this program's input port."

    End Sub
End Class
