''' <summary>
''' Draws a looping rocket launch inside a control: the rocket rises from near the bottom toward the
''' planet pinned at the top, with a caption text underneath. The load, resize and control-added
''' handlers lay out the same three child controls, and the Message setter re-places the caption.
''' StartAnim starts the timer. Each tick moves the rocket and speeds it up, and StopAnim halts the
''' timer and returns everything to its starting values. Velocity and TickCount are shared between
''' the tick handler and StopAnim.
''' </summary>
Public Class RocketAnimation
    Private tCount As UInt32 = 0
    Public Property Velocity As Double = 1
    Public Property TickCount As UInt32
        Get
            Return tCount
        End Get
        Private Set(value As UInt32)
            tCount = value
        End Set
    End Property

    ''' <summary>
    ''' This amount is added to Velocity once every 16 ticks, not on every tick.
    ''' </summary>
    Public Property Acceleration As Double = 0.5
    Public Property Message As String
        Get
            Return AnimText.Text
        End Get
        Set(value As String)
            ' After the text changes, the caption is centred again from the label's current size,
            ' because the new text can change its width.
            AnimText.Text = value
            AnimText.Location = New Point((Me.Size.Width / 2) - (AnimText.Size.Width / 2), (Me.Size.Height / 1.2) - AnimText.Size.Height)
        End Set
    End Property
    Private Sub RocketAnimation_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackColor = Color.Transparent
        ' The rocket's bottom sits 20 px above the line at height / 1.2. For a 600 px tall control
        ' that line is at 500, so a 50 px tall rocket gets Y = 500 - 70 = 430. The caption's
        ' bottom sits on that same line.
        Rocket.Location = New Point((Me.Size.Width / 2) - (Rocket.Size.Width / 2), (Me.Size.Height / 1.2) - (Rocket.Size.Height + 20))
        Planet.Location = New Point((Me.Size.Width / 2) - (Planet.Size.Width / 2), 10)
        AnimText.Location = New Point((Me.Size.Width / 2) - (AnimText.Size.Width / 2), (Me.Size.Height / 1.2) - AnimText.Size.Height)
    End Sub

    Private Sub RocketAnimation_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Rocket.Location = New Point((Me.Size.Width / 2) - (Rocket.Size.Width / 2), (Me.Size.Height / 1.2) - (Rocket.Size.Height + 20))
        Planet.Location = New Point((Me.Size.Width / 2) - (Planet.Size.Width / 2), 10)
        AnimText.Location = New Point((Me.Size.Width / 2) - (AnimText.Size.Width / 2), (Me.Size.Height / 1.2) - AnimText.Size.Height)
    End Sub

    Private Sub RocketAnimation_ControlAdded(sender As Object, e As ControlEventArgs) Handles Me.ControlAdded
        Rocket.Location = New Point((Me.Size.Width / 2) - (Rocket.Size.Width / 2), (Me.Size.Height / 1.2) - (Rocket.Size.Height + 20))
        Planet.Location = New Point((Me.Size.Width / 2) - (Planet.Size.Width / 2), 10)
        AnimText.Location = New Point((Me.Size.Width / 2) - (AnimText.Size.Width / 2), (Me.Size.Height / 1.2) - AnimText.Size.Height)
    End Sub

    Public Sub StartAnim()
        AnimTimer.Start()
    End Sub

    Public Sub StopAnim()
        AnimTimer.Stop()
        ' Resetting Velocity, TickCount and the rocket's position means a later StartAnim begins a
        ' fresh launch from rest.
        Velocity = 1
        TickCount = 0
        Rocket.Location = New Point((Me.Size.Width / 2) - (Rocket.Size.Width / 2), (Me.Size.Height / 1.2) - (Rocket.Size.Height + 20))
        GC.Collect()
    End Sub

    Private Sub AnimTimer_Tick(sender As Object, e As EventArgs) Handles AnimTimer.Tick
        ' Once the rocket's top reaches 5 px below the planet's bottom edge, it goes back to its
        ' start with its starting speed, so the flight repeats while the timer runs.
        If Rocket.Location.Y <= (Planet.Location.Y + Planet.Size.Height + 5) Then
            Velocity = 1
            TickCount = 0
            Rocket.Location = New Point((Me.Size.Width / 2) - (Rocket.Size.Width / 2), (Me.Size.Height / 1.2) - (Rocket.Size.Height + 20))
            GC.Collect()
        Else
            TickCount += 1
            ' Location takes whole pixels, so a fractional Velocity is rounded when the new Y is
            ' converted to an integer.
            Rocket.Location = New Point(Rocket.Location.X, Rocket.Location.Y - Velocity)
            If TickCount Mod 16 = 0 Then
                ' Velocity keeps the fraction, so 1 + 0.5 gives 1.5 and the rocket goes on speeding up.
                Velocity += Acceleration
            End If
        End If
    End Sub

End Class
