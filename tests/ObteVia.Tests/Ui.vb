' The windows share one Windows Forms runtime, and one test changes a setting: tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests on one thread that has the Windows Forms synchronization context, as the
''' program's UI thread has (an await resumes on the thread that made the first such context), and
''' drives controls as the mouse does.
''' </summary>
Friend Module Ui
    Private ReadOnly work As New Collections.Concurrent.BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim thread As New Thread(
            Sub()
                SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                For Each item In work.GetConsumingEnumerable()
                    item()
                Next
            End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    Public Sub Run(ByVal test As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(
                Sub()
                    Try
                        test()
                    Catch ex As Exception
                        failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                    Finally
                        done.Set()
                    End Try
                End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>Pumps the message loop until the condition holds, for at most 15 seconds.</summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(15)
        While Not condition() AndAlso DateTime.Now < deadline
            Application.DoEvents()
            Thread.Sleep(5)
        End While
        Assert.True(condition(), "timed out")
    End Sub

    Public Sub Click(ByVal control As Control, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Raise(control, "OnMouseDown", New MouseEventArgs(button, 1, 1, 1, 0))
    End Sub

    Public Sub Hover(ByVal control As Control)
        Raise(control, "OnMouseEnter", EventArgs.Empty)
    End Sub

    Public Sub Leave(ByVal control As Control)
        Raise(control, "OnMouseLeave", EventArgs.Empty)
    End Sub

    Private Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub
End Module
