' Lets the user drag the form by its top strip or name label, gives it a dark grey background with
' a translucent top bar, and closes it on a left press of the close button. Dragging hands the
' move to Windows by posting a caption click to the form.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Public Class AstroMessageBox
    ''' <summary>
    ''' Sent to the form's handle so the press is handled as a click in the non-client area.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' Hit-test value saying the press landed on the caption, which starts a window move.
    ''' </summary>
    Public Const HT_CAPTION As Integer = &H2

    <DllImportAttribute("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    <DllImportAttribute("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    Private Sub TopContainer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopContainer.MouseDown, ValreliaName.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The control holds mouse capture after the press, so it is released before Windows
            ' starts its move loop.
            ReleaseCapture()
            SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

    Private Sub AstroMessageBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.DoubleBuffer Or
                                        ControlStyles.AllPaintingInWmPaint Or
                                        ControlStyles.UserPaint, True)

        Me.BackColor = Color.FromArgb(65, 65, 65)
        ' Black at alpha 100 of 255 darkens the grey beneath it.
        TopContainer.BackColor = Color.FromArgb(100, 0, 0, 0)
    End Sub

    Private Sub CloseButton_MouseEnter(sender As Object, e As EventArgs) Handles CloseButton.MouseEnter
        ' Half-opaque white shows hover, and MouseLeave restores transparency.
        CloseButton.BackColor = Color.FromArgb(127, 255, 255, 255)
    End Sub

    Private Sub CloseButton_MouseLeave(sender As Object, e As EventArgs) Handles CloseButton.MouseLeave
        CloseButton.BackColor = Color.Transparent
    End Sub

    Private Sub CloseButton_MouseDown(sender As Object, e As MouseEventArgs) Handles CloseButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Closes on the press itself, not on release.
            Me.Close()
        End If
    End Sub
End Class
