' Gives the main window its custom chrome and module menu: pressing the left button on the top
' strip or title starts a native window move, and a translucent dark theme is applied on load. A
' set of label "buttons" acts as a single-selection menu. The shared idPage field records the
' selected module, and every hover, leave and press handler checks it so that only the selected
' label keeps its stronger highlight. The close, minimize and back controls act directly on the
' application, the window state or the simulation view.
Imports System.Runtime.InteropServices

Public Class ValreliaMainFrm

#Region " Drag Form "

    ''' <summary>
    ''' A non-client left-button-down message with the caption hit-test code makes Windows treat the
    ''' press as a press on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    <DllImportAttribute("user32.dll")> Public Shared Function SendMessage(ByVal hWnd As IntPtr, _
        ByVal Msg As Integer, ByVal wParam As Integer, _
        ByVal lParam As Integer) _
        As Integer
    End Function

    ''' <summary>
    ''' Releasing capture comes first because the control that got the mouse-down holds the mouse
    ''' capture. Sending the caption message then lets Windows run its own move loop.
    ''' </summary>
    <DllImportAttribute("user32.dll")> Public Shared Function ReleaseCapture() _
        As Boolean
    End Function

    ''' <summary>
    ''' LockWindowUpdate stops the given window from redrawing until it is called again with a zero
    ''' handle.
    ''' </summary>
    <DllImport("USER32.DLL", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function LockWindowUpdate(ByVal hwnd As IntPtr) As ULong
    End Function

    ''' <summary>
    ''' Both the top strip and the title label are wired here, so a press on the label drags the
    ''' window instead of being swallowed by the label. Other mouse buttons are ignored.
    ''' </summary>
    Private Sub TopContainer_MouseDown(sender As Object, e As MouseEventArgs) Handles TopContainer.MouseDown, TitleLabel.MouseDown
        If e.Button = MouseButtons.Left Then
            ReleaseCapture()
            ValreliaMainFrm.SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

#End Region

#Region "Define Enum"


    ''' <summary>
    ''' Only ID_START has an explicit value, so the rest number upward: ID_APOD is 1 and ID_SIM is
    ''' 8. These values are compared against the UShort field idPage.
    ''' </summary>
    Public Enum ID_PAGE As UShort
        ID_START = 0
        ID_APOD
        ID_MRP
        ID_GENELAB
        ID_EPIC
        ID_NEOWS
        ID_EARTH
        ID_DONKI
        ID_SIM
    End Enum

#End Region

#Region " Images & Visual Computing "

    ''' <summary>
    ''' Redraws the image into a new bitmap of the same size through a color matrix. The matrix is
    ''' identity except for the alpha scale, so a pixel with alpha 255 at opacity 0.8 ends up with
    ''' alpha 204. Any exception, including a Nothing image, is swallowed and leaves the caller's
    ''' reference unchanged.
    ''' </summary>
    Private Sub SetImageOpacity(ByRef image_ As Image, ByVal opacity As Double)
        Try
            Dim bmp As New Bitmap(image_.Width, image_.Height)
            Using gfx As Graphics = Graphics.FromImage(bmp)
                Dim colormatrix As New System.Drawing.Imaging.ColorMatrix()
                ' Matrix33 is the alpha-to-alpha factor. The red, green and blue channels pass
                ' through untouched.
                colormatrix.Matrix33 = CSng(opacity)
                Dim imgAttribute As New System.Drawing.Imaging.ImageAttributes()
                imgAttribute.SetColorMatrix(colormatrix, System.Drawing.Imaging.ColorMatrixFlag.[Default], System.Drawing.Imaging.ColorAdjustType.Bitmap)
                gfx.DrawImage(image_, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, image_.Width, image_.Height, System.Drawing.GraphicsUnit.Pixel, imgAttribute)
            End Using
            ' Because the parameter is ByRef, the caller's variable now points to the faded copy.
            ' When a property is passed, VB writes the new value back into that property after the
            ' call.
            image_ = bmp
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Alpha 0 makes the background fully transparent. This is the same value the leave and reset
    ''' code use for an unselected menu label.
    ''' </summary>
    Private Sub SetLabelInvisible(ByRef lbl As Label)
        lbl.BackColor = Color.FromArgb(0, 0, 0, 0)
    End Sub

#End Region

#Region "Event Handlers"

    ' Start Page View
    Private Sub ValreliaMainFrm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Double buffering and full user painting reduce flicker when the translucent panels below
        ' are repainted.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.UserPaint, True)

        ' Alpha 200 of 255 is about 78 percent opaque black. The dock panel's alpha of 127 is
        ' about half opaque.
        TopContainer.BackColor = Color.FromArgb(200, 0, 0, 0)
        MenuContainer.BackColor = Color.FromArgb(200, 0, 0, 0)
        MainDockContainer.BackColor = Color.FromArgb(127, 0, 0, 0)

        SetLabelInvisible(ApodButton)
        SetLabelInvisible(MrpButton)
        SetLabelInvisible(GeneLabButton)
        SetLabelInvisible(EpicButton)
        SetLabelInvisible(NeoWsButton)
        SetLabelInvisible(EarthButton)
        SetLabelInvisible(DonkiButton)
        SetLabelInvisible(TitleLabel)
        SetLabelInvisible(MenuAppName)
        SetLabelInvisible(SimulationsButton)

        ' The logo background becomes a new bitmap at 80 percent of its original opacity, written
        ' back into the property through the ByRef parameter.
        SetImageOpacity(LogoContainer.BackgroundImage, 0.8)
    End Sub

#Region " Header Buttons "

    ' Back Button
    Private Sub BackButton_MouseEnter(sender As Object, e As EventArgs) Handles BackButton.MouseEnter
        ' The header buttons have no selected state, so their hover is a plain 127-alpha white
        ' that the matching leave handler clears to Transparent.
        BackButton.BackColor = Color.FromArgb(127, 255, 255, 255)
    End Sub

    Private Sub BackButton_MouseLeave(sender As Object, e As EventArgs) Handles BackButton.MouseLeave
        BackButton.BackColor = Color.Transparent
    End Sub

    ' Close button
    Private Sub CloseButton_MouseEnter(sender As Object, e As EventArgs) Handles CloseButton.MouseEnter
        CloseButton.BackColor = Color.FromArgb(127, 255, 255, 255)
    End Sub

    Private Sub CloseButton_MouseLeave(sender As Object, e As EventArgs) Handles CloseButton.MouseLeave
        CloseButton.BackColor = Color.Transparent
    End Sub

    ' Minimized Button
    Private Sub MinimizeButton_MouseEnter(sender As Object, e As EventArgs) Handles MinimizeButton.MouseEnter
        MinimizeButton.BackColor = Color.FromArgb(127, 255, 255, 255)
    End Sub

    Private Sub MinimizeButton_MouseLeave(sender As Object, e As EventArgs) Handles MinimizeButton.MouseLeave
        MinimizeButton.BackColor = Color.Transparent
    End Sub

#End Region

#Region " Module Buttons "

    ' Events : hover, press, click

    ' Page State
    Private idPage As UShort = ID_PAGE.ID_START

    ' APod Button 
    Private Sub ApodButton_MouseEnter(sender As Object, e As EventArgs) Handles ApodButton.MouseEnter
        ' Three alpha levels of white mark the menu labels: 0 for idle, 50 for hover and 70 for
        ' selected. Skipping the selected label keeps a hover from dimming its 70-alpha highlight.
        If idPage <> ID_PAGE.ID_APOD Then
            ApodButton.BackColor = Color.FromArgb(50, 255, 255, 255)
        End If
    End Sub

    Private Sub ApodButton_MouseLeave(sender As Object, e As EventArgs) Handles ApodButton.MouseLeave
        ' Without this check, moving the pointer off the selected label would erase its highlight.
        ' For example, once APOD is selected, leaving APOD keeps alpha 70.
        If idPage <> ID_PAGE.ID_APOD Then
            ApodButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        End If
    End Sub

    ' Mrp Button
    Private Sub MrpButton_MouseEnter(sender As Object, e As EventArgs) Handles MrpButton.MouseEnter
        If idPage <> ID_PAGE.ID_MRP Then
            MrpButton.BackColor = Color.FromArgb(50, 255, 255, 255)
        End If
    End Sub

    Private Sub MrpButton_MouseLeave(sender As Object, e As EventArgs) Handles MrpButton.MouseLeave
        If idPage <> ID_PAGE.ID_MRP Then
            MrpButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        End If
    End Sub

    ' GeneLab Button
    Private Sub GeneLabButton_MouseEnter(sender As Object, e As EventArgs) Handles GeneLabButton.MouseEnter
        If idPage <> ID_PAGE.ID_GENELAB Then
            GeneLabButton.BackColor = Color.FromArgb(50, 255, 255, 255)
        End If
    End Sub

    Private Sub GeneLabButton_MouseLeave(sender As Object, e As EventArgs) Handles GeneLabButton.MouseLeave
        If idPage <> ID_PAGE.ID_GENELAB Then
            GeneLabButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        End If
    End Sub

    ' Epic Button
    Private Sub EpicButton_MouseEnter(sender As Object, e As EventArgs) Handles EpicButton.MouseEnter
        If idPage <> ID_PAGE.ID_EPIC Then
            EpicButton.BackColor = Color.FromArgb(50, 255, 255, 255)
        End If
    End Sub

    Private Sub EpicButton_MouseLeave(sender As Object, e As EventArgs) Handles EpicButton.MouseLeave
        If idPage <> ID_PAGE.ID_EPIC Then
            EpicButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        End If
    End Sub

    ' NeoWs Button
    Private Sub NeoWsButton_MouseEnter(sender As Object, e As EventArgs) Handles NeoWsButton.MouseEnter
        If idPage <> ID_PAGE.ID_NEOWS Then
            NeoWsButton.BackColor = Color.FromArgb(50, 255, 255, 255)
        End If
    End Sub

    Private Sub NeoWsButton_MouseLeave(sender As Object, e As EventArgs) Handles NeoWsButton.MouseLeave
        If idPage <> ID_PAGE.ID_NEOWS Then
            NeoWsButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        End If
    End Sub

    ' Earth Button
    Private Sub EarthButton_MouseEnter(sender As Object, e As EventArgs) Handles EarthButton.MouseEnter
        If idPage <> ID_PAGE.ID_EARTH Then
            EarthButton.BackColor = Color.FromArgb(50, 255, 255, 255)
        End If
    End Sub

    Private Sub EarthButton_MouseLeave(sender As Object, e As EventArgs) Handles EarthButton.MouseLeave
        If idPage <> ID_PAGE.ID_EARTH Then
            EarthButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        End If
    End Sub

    ' Donki Button
    Private Sub DonkiButton_MouseEnter(sender As Object, e As EventArgs) Handles DonkiButton.MouseEnter
        If idPage <> ID_PAGE.ID_DONKI Then
            DonkiButton.BackColor = Color.FromArgb(50, 255, 255, 255)
        End If
    End Sub

    Private Sub DonkiButton_MouseLeave(sender As Object, e As EventArgs) Handles DonkiButton.MouseLeave
        If idPage <> ID_PAGE.ID_DONKI Then
            DonkiButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        End If
    End Sub

    ' Simulations Button
    Private Sub SimulationsButton_MouseEnter(sender As Object, e As EventArgs) Handles SimulationsButton.MouseEnter
        If idPage <> ID_PAGE.ID_SIM Then
            SimulationsButton.BackColor = Color.FromArgb(50, 255, 255, 255)
        End If
    End Sub

    Private Sub SimulationsButton_MouseLeave(sender As Object, e As EventArgs) Handles SimulationsButton.MouseLeave
        If idPage <> ID_PAGE.ID_SIM Then
            SimulationsButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Clears all eight menu labels to idle transparency. It leaves the header buttons, the title
    ''' and the app-name label alone. Callers run it before highlighting the newly chosen label.
    ''' </summary>
    Public Sub ResetButtonsBackground()
        ApodButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        MrpButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        GeneLabButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        EpicButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        NeoWsButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        EarthButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        DonkiButton.BackColor = Color.FromArgb(0, 0, 0, 0)
        SimulationsButton.BackColor = Color.FromArgb(0, 0, 0, 0)
    End Sub

    ' Buttons Events Handlers on Mouse Click Down
    Private Sub ApodButton_MouseDown(sender As Object, e As MouseEventArgs) Handles ApodButton.MouseDown
        ' Only a left press changes the page. Pressing the label of the page already selected does
        ' nothing, so the view is not reset.
        If e.Button = MouseButtons.Left Then
            If idPage <> ID_PAGE.ID_APOD Then
                ' idPage is set before the pointer leaves, so the later MouseLeave sees the
                ' selected page and keeps the 70-alpha highlight.
                idPage = ID_PAGE.ID_APOD
                ResetButtonsBackground()
                ' This runs after the reset. In the reverse order, the reset would wipe out the
                ' new highlight.
                ApodButton.BackColor = Color.FromArgb(70, 255, 255, 255)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same select, reset and highlight sequence as the APOD handler, keyed to
    ''' ID_MRP.
    ''' </summary>
    Private Sub MrpButton_MouseDown(sender As Object, e As MouseEventArgs) Handles MrpButton.MouseDown
        If e.Button = MouseButtons.Left Then
            If idPage <> ID_PAGE.ID_MRP Then
                idPage = ID_PAGE.ID_MRP
                ' Graphic Update Code
                ResetButtonsBackground()
                MrpButton.BackColor = Color.FromArgb(70, 255, 255, 255)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same sequence keyed to ID_GENELAB. A repeated left press on the current
    ''' page leaves the state unchanged.
    ''' </summary>
    Private Sub GeneLabButton_MouseDown(sender As Object, e As MouseEventArgs) Handles GeneLabButton.MouseDown
        If e.Button = MouseButtons.Left Then
            If idPage <> ID_PAGE.ID_GENELAB Then
                idPage = ID_PAGE.ID_GENELAB
                ' Graphic Update Code
                ResetButtonsBackground()
                GeneLabButton.BackColor = Color.FromArgb(70, 255, 255, 255)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same sequence keyed to ID_EPIC.
    ''' </summary>
    Private Sub EpicButton_MouseDown(sender As Object, e As MouseEventArgs) Handles EpicButton.MouseDown
        If e.Button = MouseButtons.Left Then
            If (idPage <> ID_PAGE.ID_EPIC) Then
                idPage = ID_PAGE.ID_EPIC
                ' Graphic Update Code
                ResetButtonsBackground()
                EpicButton.BackColor = Color.FromArgb(70, 255, 255, 255)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same sequence keyed to ID_NEOWS.
    ''' </summary>
    Private Sub NeoWsButton_MouseDown(sender As Object, e As MouseEventArgs) Handles NeoWsButton.MouseDown
        If e.Button = MouseButtons.Left Then
            If (idPage <> ID_PAGE.ID_NEOWS) Then
                idPage = ID_PAGE.ID_NEOWS
                ' Graphic Update Code
                ResetButtonsBackground()
                NeoWsButton.BackColor = Color.FromArgb(70, 255, 255, 255)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same sequence keyed to ID_EARTH.
    ''' </summary>
    Private Sub EarthButton_MouseDown(sender As Object, e As MouseEventArgs) Handles EarthButton.MouseDown
        If e.Button = MouseButtons.Left Then
            If (idPage <> ID_PAGE.ID_EARTH) Then
                idPage = ID_PAGE.ID_EARTH
                ' Graphic Update Code
                ResetButtonsBackground()
                EarthButton.BackColor = Color.FromArgb(70, 255, 255, 255)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same sequence keyed to ID_DONKI.
    ''' </summary>
    Private Sub DonkiButton_MouseDown(sender As Object, e As MouseEventArgs) Handles DonkiButton.MouseDown
        If e.Button = MouseButtons.Left Then
            If (idPage <> ID_PAGE.ID_DONKI) Then
                idPage = ID_PAGE.ID_DONKI
                ' Graphic Update Code
                ResetButtonsBackground()
                DonkiButton.BackColor = Color.FromArgb(70, 255, 255, 255)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same sequence keyed to ID_SIM. Selecting this page is what lets the back
    ''' button take effect.
    ''' </summary>
    Private Sub SimulationsButton_MouseDown(sender As Object, e As MouseEventArgs) Handles SimulationsButton.MouseDown
        If e.Button = MouseButtons.Left Then
            If (idPage <> ID_PAGE.ID_SIM) Then
                idPage = ID_PAGE.ID_SIM
                ' Graphic Update Code
                ResetButtonsBackground()
                SimulationsButton.BackColor = Color.FromArgb(70, 255, 255, 255)
            End If
        End If
    End Sub

    ' Close Button
    Private Sub CloseButton_MouseDown(sender As Object, e As MouseEventArgs) Handles CloseButton.MouseDown
        ' Application.Exit ends the message loop and closes every open form, not just this window.
        If e.Button = MouseButtons.Left Then
            ' Close App
            Application.Exit()
        End If
    End Sub

    ' Minimized Button
    Private Sub MinimizeButton_MouseDown(sender As Object, e As MouseEventArgs) Handles MinimizeButton.MouseDown
        ' Only the window state changes, and idPage keeps its value. After the window is restored,
        ' the same menu label is still highlighted.
        If e.Button = MouseButtons.Left Then
            ' Minimizize Window
            WindowState = FormWindowState.Minimized
        End If
    End Sub

    ''' <summary>
    ''' Any mouse button triggers this handler, unlike the other press handlers. On every page
    ''' except the simulations page it has no effect.
    ''' </summary>
    Private Sub BackButton_MouseDown(sender As Object, e As MouseEventArgs) Handles BackButton.MouseDown
        ' Back
        If idPage = ID_PAGE.ID_SIM Then
            SimulationPageView.Back()
        End If
    End Sub

#End Region

End Class
