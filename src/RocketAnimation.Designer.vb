<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RocketAnimation
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Rocket = New System.Windows.Forms.Panel()
        Me.AnimTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Planet = New System.Windows.Forms.Panel()
        Me.AnimText = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Rocket
        '
        Me.Rocket.BackgroundImage = My.Resources.Resources.rocketblue
        Me.Rocket.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Rocket.Location = New System.Drawing.Point(99, 94)
        Me.Rocket.Name = "Rocket"
        Me.Rocket.Size = New System.Drawing.Size(33, 44)
        Me.Rocket.TabIndex = 0
        '
        'AnimTimer
        '
        Me.AnimTimer.Interval = 7
        '
        'Planet
        '
        Me.Planet.BackColor = System.Drawing.Color.Transparent
        Me.Planet.BackgroundImage = My.Resources.Resources.Saturn_Icon
        Me.Planet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Planet.Location = New System.Drawing.Point(76, 12)
        Me.Planet.Name = "Planet"
        Me.Planet.Size = New System.Drawing.Size(79, 62)
        Me.Planet.TabIndex = 1
        '
        'AnimText
        '
        Me.AnimText.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.AnimText.AutoSize = True
        Me.AnimText.BackColor = System.Drawing.Color.Transparent
        Me.AnimText.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnimText.ForeColor = System.Drawing.Color.LightGray
        Me.AnimText.Location = New System.Drawing.Point(73, 175)
        Me.AnimText.Name = "AnimText"
        Me.AnimText.Size = New System.Drawing.Size(79, 16)
        Me.AnimText.TabIndex = 4
        Me.AnimText.Text = "Loading..."
        Me.AnimText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RocketAnimation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.Controls.Add(Me.AnimText)
        Me.Controls.Add(Me.Rocket)
        Me.Controls.Add(Me.Planet)
        Me.Name = "RocketAnimation"
        Me.Size = New System.Drawing.Size(236, 218)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Rocket As System.Windows.Forms.Panel
    Friend WithEvents AnimTimer As System.Windows.Forms.Timer
    Friend WithEvents Planet As System.Windows.Forms.Panel
    Friend WithEvents AnimText As System.Windows.Forms.Label

End Class
