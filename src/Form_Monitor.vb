''' <summary>
''' Empties RichTextBox1 whenever LabelClear is clicked, discarding all the text it held.
''' </summary>
Public Class Form_Monitor

    Private Sub LabelClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelClear.Click
        RichTextBox1.Text = ""

    End Sub
End Class
