''' <summary>
''' Runs a test on a thread of its own that has the Windows Forms synchronization context, as the
''' program's UI thread has, and drives controls as the mouse does.
''' </summary>
Friend Module Ui
    Public Sub Run(ByVal test As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(
            Sub()
                SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                Try
                    test()
                Catch ex As Exception
                    failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                End Try
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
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
