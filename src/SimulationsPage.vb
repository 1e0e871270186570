''' <summary>
''' Shows a menu of three clickable trek panels over a semi-transparent background, and loads the
''' chosen one in an embedded Gecko browser. Clicking a panel shows the loading label, hides the
''' menu and starts navigation. The progress handler updates the label's text while the page loads,
''' and the document-completed handler reveals the browser and hides the label and logo. Back
''' reverses this and clears the browser history, so the page returns to its menu state.
''' </summary>
Public Class SimulationsPage

    Private Sub MoonTrek_MouseEnter(sender As Object, e As EventArgs) Handles MoonTrek.MouseEnter
        ' The hover highlight is white at alpha 50, and the resting tint is white at alpha 15, the
        ' same value that Load sets.
        MoonTrek.BackColor = Color.FromArgb(50, 255, 255, 255)
    End Sub

    Private Sub MoonTrek_MouseLeave(sender As Object, e As EventArgs) Handles MoonTrek.MouseLeave
        MoonTrek.BackColor = Color.FromArgb(15, 255, 255, 255)
    End Sub

    Private Sub MarsTrek_MouseEnter(sender As Object, e As EventArgs) Handles MarsTrek.MouseEnter
        MarsTrek.BackColor = Color.FromArgb(50, 255, 255, 255)
    End Sub

    Private Sub MarsTrek_MouseLeave(sender As Object, e As EventArgs) Handles MarsTrek.MouseLeave
        MarsTrek.BackColor = Color.FromArgb(15, 255, 255, 255)
    End Sub

    Private Sub VestaTrek_MouseEnter(sender As Object, e As EventArgs) Handles VestaTrek.MouseEnter
        VestaTrek.BackColor = Color.FromArgb(50, 255, 255, 255)
    End Sub

    Private Sub VestaTrek_MouseLeave(sender As Object, e As EventArgs) Handles VestaTrek.MouseLeave
        VestaTrek.BackColor = Color.FromArgb(15, 255, 255, 255)
    End Sub

    ''' <summary>
    ''' Redraws the image onto a new bitmap through a colour matrix whose Matrix33 scales each
    ''' pixel's alpha, so 0.8 keeps 80% of the opacity. Because the argument is ByRef, a property
    ''' passed in receives the new bitmap when the call ends. If any exception occurs, the reference
    ''' is left as it was.
    ''' </summary>
    Private Sub SetImageOpacity(ByRef image_ As Image, opacity As Double)
        Try
            Dim bmp As Bitmap = New Bitmap(image_.Width, image_.Height)
            Using gfx As Graphics = Graphics.FromImage(bmp)
                Dim colormatrix As Imaging.ColorMatrix = New Imaging.ColorMatrix()
                colormatrix.Matrix33 = opacity
                Dim imgAttribute As Imaging.ImageAttributes = New Imaging.ImageAttributes()
                imgAttribute.SetColorMatrix(colormatrix, Imaging.ColorMatrixFlag.[Default], Imaging.ColorAdjustType.Bitmap)
                gfx.DrawImage(image_, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, image_.Width, image_.Height, GraphicsUnit.Pixel, imgAttribute)
            End Using
            image_ = bmp
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetLabelInvisible(ByRef lbl As Label)
        ' Only the background becomes fully transparent; the label's text is still drawn.
        lbl.BackColor = Color.FromArgb(0, 0, 0, 0)
    End Sub

    Private Sub SimulationsPage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Color.FromArgb(50, 0, 0, 0)
        NasaLogo.BackColor = Color.FromArgb(0, 0, 0, 0)
        ' The logo's background image is replaced here by an 80%-opacity copy.
        SetImageOpacity(NasaLogo.BackgroundImage, 0.8)
        SimulationInfo.BackColor = Color.FromArgb(127, 0, 0, 0)

        MoonTrek.BackColor = Color.FromArgb(15, 255, 255, 255)
        MarsTrek.BackColor = Color.FromArgb(15, 255, 255, 255)
        VestaTrek.BackColor = Color.FromArgb(15, 255, 255, 255)

        SetLabelInvisible(LabelLoading)
    End Sub

    Public Sub Back()
        GeckoWebView.Visible = False
        NasaLogo.Visible = True
        SimulationInfo.Visible = True
        MoonTrek.Visible = True
        MarsTrek.Visible = True
        VestaTrek.Visible = True
        ' The text is reset here because the progress handler overwrites it with counts during
        ' each load.
        LabelLoading.Text = "Loading..."
        LabelLoading.Visible = False
        GeckoWebView.History.Clear()
    End Sub

    Public Sub HideElements()
        SimulationInfo.Visible = False
        MoonTrek.Visible = False
        MarsTrek.Visible = False
        VestaTrek.Visible = False
    End Sub

    Private Sub MoonTrek_MouseDown(sender As Object, e As MouseEventArgs) Handles MoonTrek.MouseDown
        LabelLoading.Visible = True
        HideElements()
        ' The browser stays hidden until DocumentCompleted fires, so only the loading label shows
        ' while the page loads.
        GeckoWebView.Navigate("https://trek.nasa.gov/moon/index.html")
    End Sub

    Private Sub MarsTrek_MouseDown(sender As Object, e As MouseEventArgs) Handles MarsTrek.MouseDown
        LabelLoading.Visible = True
        HideElements()
        GeckoWebView.Navigate("https://trek.nasa.gov/mars/index.html")
    End Sub

    Private Sub VestaTrek_MouseDown(sender As Object, e As MouseEventArgs) Handles VestaTrek.MouseDown
        LabelLoading.Visible = True
        HideElements()
        GeckoWebView.Navigate("https://trek.nasa.gov/vesta/index.html")
    End Sub

    Private Sub GeckoWebView_DocumentCompleted(sender As Object, e As Gecko.Events.GeckoDocumentCompletedEventArgs) Handles GeckoWebView.DocumentCompleted
        GeckoWebView.Visible = True
        LabelLoading.Visible = False
        NasaLogo.Visible = False
    End Sub

    Private Sub GeckoWebView_ProgressChanged(sender As Object, e As Gecko.GeckoProgressEventArgs) Handles GeckoWebView.ProgressChanged
        ' This shows the raw progress numbers reported by the browser, for example "3 / 10
        ' loaded...".
        LabelLoading.Text = e.CurrentProgress & " / " & e.MaximumProgress & " loaded..."
    End Sub
End Class
