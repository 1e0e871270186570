' Stand-in for the Geckofx browser control, which no registry here serves: it is a browser engine
' and is not rebuilt. It fetches nothing. Navigate paints the address it was given, keeps it in
' History, then raises ProgressChanged and DocumentCompleted as a finished load would.
Public Class GeckoWebBrowser
    Inherits Control

    Public Property UseHttpActivityObserver As Boolean
    Public ReadOnly Property History As New List(Of String)

    Public Event DocumentCompleted As EventHandler(Of Events.GeckoDocumentCompletedEventArgs)
    Public Event ProgressChanged As EventHandler(Of GeckoProgressEventArgs)

    Public Sub Navigate(ByVal url As String)
        History.Add(url)
        Text = url
        Invalidate()
        RaiseEvent ProgressChanged(Me, New GeckoProgressEventArgs(1, 1))
        RaiseEvent DocumentCompleted(Me, New Events.GeckoDocumentCompletedEventArgs())
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor)
    End Sub
End Class

Public Class GeckoProgressEventArgs
    Inherits EventArgs

    Public ReadOnly Property CurrentProgress As Long
    Public ReadOnly Property MaximumProgress As Long

    Public Sub New(ByVal current As Long, ByVal maximum As Long)
        CurrentProgress = current
        MaximumProgress = maximum
    End Sub
End Class

Namespace Events
    Public Class GeckoDocumentCompletedEventArgs
        Inherits EventArgs
    End Class
End Namespace
