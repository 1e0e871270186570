''' <summary>The windows as a user drives them, without the database or the NASA API.</summary>
Public Class WindowTests

    ''' <summary>
    ''' The menu entries show their state through background alpha alone: the test below expects 0
    ''' at rest, 50 while hovered and 70 while selected.
    ''' </summary>
    Private Shared Function Tint(ByVal control As Control) As Integer
        Return control.BackColor.A
    End Function

    <Fact>
    Public Sub LoginWindowOpensStyledAndMinimizesAndCloses()
        Ui.Run(
            Sub()
                Dim login As New ObteVia.ValreliaLoginFrm()
                login.Show()
                Assert.Equal(Color.FromArgb(30, 30, 30), login.BackColor)
                ' The overlay panel is partly transparent, alpha 85 of 255, over the dark form.
                Assert.Equal(85, login.OpacityPanel.BackColor.A)
                Assert.Equal("Acesse sua conta", login.ActionLabel.Text)
                Assert.True(login.UsernameOrEmail.Visible AndAlso login.Password.Visible AndAlso login.LoginButton.Visible)
                Assert.False(login.RegisterButton.Visible OrElse login.RocketAnim.Visible)

                ' A right click on minimize does nothing; the left click's state change is waited
                ' for, as it may need message pumping.
                Ui.Click(login.MinimizeButton, MouseButtons.Right)
                Assert.Equal(FormWindowState.Normal, login.WindowState)
                Ui.Click(login.MinimizeButton)
                Ui.WaitUntil(Function() login.WindowState = FormWindowState.Minimized)
                Ui.Click(login.CloseButton)
                ' Closing disposes the form, so IsDisposed is checked rather than Visible.
                Assert.True(login.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub AccountFormThenApiKeyStep()
        Ui.Run(
            Sub()
                Dim login As New ObteVia.ValreliaLoginFrm()
                login.Show()
                ' Right clicks are ignored on this label too.
                Ui.Click(login.AccountCreateButtonLabel, MouseButtons.Right)
                Assert.Equal("Acesse sua conta", login.ActionLabel.Text)

                Ui.Click(login.AccountCreateButtonLabel)
                Assert.Equal("Crie sua conta", login.ActionLabel.Text)
                Assert.Equal("Adicionar chave de API", login.RegisterButtonLabel.Text)
                Assert.True(login.Email.Visible AndAlso login.RegisterButton.Visible)
                Assert.False(login.LoginButton.Visible OrElse login.ApiKey.Visible)

                ' On the account step the first register click only moves on to the key step; the
                ' name, password and email fields hide so the key field stands alone.
                Ui.Click(login.RegisterButtonLabel)
                Assert.Equal("Adicione uma chave de API da NASA", login.ActionLabel.Text)
                Assert.Equal("Registrar", login.RegisterButtonLabel.Text)
                Assert.True(login.ApiKey.Visible)
                Assert.False(login.UsernameOrEmail.Visible OrElse login.Password.Visible OrElse login.Email.Visible)
                login.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub MenuEntriesTintOnHoverAndOneStaysSelected()
        Ui.Run(
            Sub()
                Dim main As New ObteVia.ValreliaMainFrm()
                main.Show()
                Assert.Equal(0, Tint(main.ApodButton))
                Ui.Hover(main.ApodButton)
                Assert.Equal(50, Tint(main.ApodButton))
                Ui.Leave(main.ApodButton)
                Assert.Equal(0, Tint(main.ApodButton))

                Ui.Click(main.ApodButton)
                ' A click selects the entry, and the selected tint outranks hover and leave.
                Assert.Equal(70, Tint(main.ApodButton))
                ' Hovering over and leaving the selected entry keeps its selected tint.
                Ui.Hover(main.ApodButton)
                Ui.Leave(main.ApodButton)
                Assert.Equal(70, Tint(main.ApodButton))

                Ui.Click(main.DonkiButton)
                Assert.Equal(70, Tint(main.DonkiButton))
                ' Selecting another entry puts the previous one back to 0, so the two never hold
                ' 70 together.
                Assert.Equal(0, Tint(main.ApodButton))
                ' Clicking the selected entry again changes nothing; the others still respond to hover.
                Ui.Click(main.DonkiButton)
                Assert.Equal(70, Tint(main.DonkiButton))
                Ui.Hover(main.ApodButton)
                Assert.Equal(50, Tint(main.ApodButton))

                Ui.Click(main.MinimizeButton)
                Ui.WaitUntil(Function() main.WindowState = FormWindowState.Minimized)
                Ui.Click(main.CloseButton)
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub TrekViewersOpenTheirAddressAndBackReturnsToTheList()
        Ui.Run(
            Sub()
                Dim main As New ObteVia.ValreliaMainFrm()
                main.Show()
                Dim page = main.SimulationPageView
                ' The viewers are used after choosing Simulations, since the next test expects
                ' Back to act only there.
                Ui.Click(main.SimulationsButton)
                For Each viewer In {Tuple.Create(page.MoonTrek, "moon"), Tuple.Create(page.MarsTrek, "mars"), Tuple.Create(page.VestaTrek, "vesta")}
                    Ui.Click(viewer.Item1)
                    ' Each viewer navigates to its body's index page on the Trek site, and History
                    ' holds just that address, so Back must have cleared the previous one;
                    ' Navigate raises progress 1 of 1 at once, hence the 1 / 1 loaded text.
                    Assert.Equal({"https://trek.nasa.gov/" & viewer.Item2 & "/index.html"}, page.GeckoWebView.History)
                    Assert.True(page.GeckoWebView.Visible)
                    Assert.False(page.MoonTrek.Visible OrElse page.SimulationInfo.Visible OrElse page.NasaLogo.Visible OrElse page.LabelLoading.Visible)
                    Assert.Equal("1 / 1 loaded...", page.LabelLoading.Text)

                    ' Back hides the browser, restores the list and logo, resets the loading text
                    ' and empties History, so each pass starts from the same state.
                    Ui.Click(main.BackButton)
                    Assert.False(page.GeckoWebView.Visible)
                    Assert.True(page.MoonTrek.Visible AndAlso page.MarsTrek.Visible AndAlso page.VestaTrek.Visible AndAlso page.NasaLogo.Visible)
                    Assert.Equal("Loading...", page.LabelLoading.Text)
                    Assert.Empty(page.GeckoWebView.History)
                Next
                main.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub BackDoesNothingOutsideSimulations()
        Ui.Run(
            Sub()
                Dim main As New ObteVia.ValreliaMainFrm()
                main.Show()
                Dim page = main.SimulationPageView
                ' Opens a viewer straight from the page, then moves the selection to APOD; the
                ' test expects Back then to leave the browser and its one address alone.
                Ui.Click(page.MarsTrek)
                Ui.Click(main.ApodButton)
                Ui.Click(main.BackButton)
                Assert.True(page.GeckoWebView.Visible)
                Assert.Single(page.GeckoWebView.History)
                main.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub RocketClimbsLoopsAndStopsAtRest()
        Ui.Run(
            Sub()
                Dim host As New Form()
                Dim anim As New ObteVia.RocketAnimation()
                host.Controls.Add(anim)
                host.Show()
                ' Rest position and the planet's bottom edge, read before starting; the rocket
                ' climbs, so Top falls toward the planet.
                Dim rest = anim.Rocket.Location
                Dim planetBottom = anim.Planet.Bottom

                anim.StartAnim()
                Ui.WaitUntil(Function() anim.Rocket.Top < rest.Y - 10)
                ' The climb is vertical: Left stays at the rest X.
                Assert.Equal(rest.X, anim.Rocket.Left)
                ' It speeds up on the way and starts over from rest once it nears the planet.
                Ui.WaitUntil(Function() anim.Velocity > 1)
                ' Waits to come within 5 pixels of the planet's bottom, then for the restart that
                ' drops it below that line again, back near rest with 2 pixels allowed for a tick
                ' of movement.
                Ui.WaitUntil(Function() anim.Rocket.Top <= planetBottom + 5)
                Ui.WaitUntil(Function() anim.Rocket.Top > planetBottom + 5)
                Assert.True(anim.Rocket.Top >= rest.Y - 2)

                ' StopAnim resets position, velocity to 1 and the tick count to 0, so the next
                ' start begins from rest.
                anim.StopAnim()
                Assert.Equal(rest, anim.Rocket.Location)
                Assert.Equal(1, CInt(anim.Velocity))
                Assert.Equal(0UI, anim.TickCount)

                anim.Message = "Verificando disponibilidade de nome de usuário e email..."
                ' Setting Message re-centres the label: its centre lies within a pixel of the
                ' control's, which allows for integer-division rounding.
                Assert.True(Math.Abs(anim.AnimText.Left + anim.AnimText.Width \ 2 - anim.Width \ 2) <= 1)
                host.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub MessageBoxShowsTheMessageAndClosesWithItsX()
        Ui.Run(
            Sub()
                Dim box As New ObteVia.AstroMessageBox()
                box.Show()
                box.MessageLabel.Text = "Conta criada com sucesso."
                ' The message box paints its own gray background.
                Assert.Equal(Color.FromArgb(65, 65, 65), box.BackColor)
                Assert.True(box.Visible)
                Ui.Click(box.CloseButton)
                ' Its X closes and disposes the box.
                Assert.True(box.IsDisposed)
            End Sub)
    End Sub
End Class
