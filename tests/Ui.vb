''' <summary>
''' Runs test code on one thread that holds the program's forms, as its UI thread would: My.Forms
''' gives each thread default instances of its own.
''' </summary>
Module Ui

    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly UiThread As Thread = StartThread()

    Private Function StartThread() As Thread
        Dim t As New Thread(Sub()
                                For Each job In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Sub Run(body As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Shows the main form's default instance, as the program's start does.</summary>
    Function ShowMain() As Serial_Port_Relay.FormMain
        App.Forms.FormMain.Show()
        Return App.Forms.FormMain
    End Function

    ''' <summary>Pumps messages until the condition holds; False when it still fails after ms.</summary>
    Function WaitUntil(condition As Func(Of Boolean), Optional ms As Integer = 3000) As Boolean
        Dim watch = Stopwatch.StartNew()
        Do Until condition()
            If watch.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Raises Click as the mouse does, for controls that have no PerformClick.</summary>
    Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Does the action, answering the message box it shows with the button named as the result
    ''' once answerWhen holds, and returns the box's caption (Nothing when no box showed).
    ''' </summary>
    Function AnswerMessageBox(result As DialogResult, action As Action, Optional answerWhen As Func(Of Boolean) = Nothing) As String
        Dim caption As String = Nothing
        Using timer As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       If answerWhen IsNot Nothing AndAlso Not answerWhen() Then Return
                                       For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal).ToList()
                                           caption = box.Text
                                           box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = result.ToString()).PerformClick()
                                           timer.Stop()
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return caption
    End Function

    ''' <summary>Disposes every open form, so that the next test gets new default instances.</summary>
    Sub CloseAll()
        For Each f In Application.OpenForms.OfType(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

End Module

''' <summary>Starts each test from the default settings and leaves no form open after it.</summary>
Public MustInherit Class FormTests
    Implements IDisposable

    Protected Sub New()
        App.Settings.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(AddressOf Ui.CloseAll)
    End Sub

End Class
