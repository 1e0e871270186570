<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValreliaMainFrm
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TopContainer = New System.Windows.Forms.Panel()
        Me.BackButton = New System.Windows.Forms.Label()
        Me.MinimizeButton = New System.Windows.Forms.Label()
        Me.CloseButton = New System.Windows.Forms.Label()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.MenuContainer = New System.Windows.Forms.Panel()
        Me.SimulationsButton = New System.Windows.Forms.Label()
        Me.DonkiButton = New System.Windows.Forms.Label()
        Me.EarthButton = New System.Windows.Forms.Label()
        Me.NeoWsButton = New System.Windows.Forms.Label()
        Me.EpicButton = New System.Windows.Forms.Label()
        Me.GeneLabButton = New System.Windows.Forms.Label()
        Me.MrpButton = New System.Windows.Forms.Label()
        Me.ApodButton = New System.Windows.Forms.Label()
        Me.MenuAppName = New System.Windows.Forms.Label()
        Me.LogoContainer = New System.Windows.Forms.Panel()
        Me.MainDockContainer = New System.Windows.Forms.Panel()
        Me.SimulationPageView = New ObteVia.SimulationsPage()
        Me.TopContainer.SuspendLayout()
        Me.MenuContainer.SuspendLayout()
        Me.MainDockContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'TopContainer
        '
        Me.TopContainer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TopContainer.BackColor = System.Drawing.Color.Transparent
        Me.TopContainer.Controls.Add(Me.BackButton)
        Me.TopContainer.Controls.Add(Me.MinimizeButton)
        Me.TopContainer.Controls.Add(Me.CloseButton)
        Me.TopContainer.Controls.Add(Me.TitleLabel)
        Me.TopContainer.Location = New System.Drawing.Point(0, 0)
        Me.TopContainer.Name = "TopContainer"
        Me.TopContainer.Size = New System.Drawing.Size(819, 30)
        Me.TopContainer.TabIndex = 1
        '
        'BackButton
        '
        Me.BackButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackButton.BackColor = System.Drawing.Color.Transparent
        Me.BackButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackButton.ForeColor = System.Drawing.Color.LightGray
        Me.BackButton.Location = New System.Drawing.Point(732, 3)
        Me.BackButton.Name = "BackButton"
        Me.BackButton.Size = New System.Drawing.Size(24, 24)
        Me.BackButton.TabIndex = 3
        Me.BackButton.Text = "<"
        Me.BackButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MinimizeButton
        '
        Me.MinimizeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MinimizeButton.BackColor = System.Drawing.Color.Transparent
        Me.MinimizeButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeButton.ForeColor = System.Drawing.Color.LightGray
        Me.MinimizeButton.Location = New System.Drawing.Point(762, 3)
        Me.MinimizeButton.Name = "MinimizeButton"
        Me.MinimizeButton.Size = New System.Drawing.Size(24, 24)
        Me.MinimizeButton.TabIndex = 1
        Me.MinimizeButton.Text = "-"
        Me.MinimizeButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.Color.Transparent
        Me.CloseButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.Color.LightGray
        Me.CloseButton.Location = New System.Drawing.Point(792, 3)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(24, 24)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Text = "X"
        Me.CloseButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.TitleLabel.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.LightGray
        Me.TitleLabel.Location = New System.Drawing.Point(345, 6)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(120, 16)
        Me.TitleLabel.TabIndex = 2
        Me.TitleLabel.Text = "ObteVia"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MenuContainer
        '
        Me.MenuContainer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MenuContainer.BackColor = System.Drawing.Color.Transparent
        Me.MenuContainer.Controls.Add(Me.SimulationsButton)
        Me.MenuContainer.Controls.Add(Me.DonkiButton)
        Me.MenuContainer.Controls.Add(Me.EarthButton)
        Me.MenuContainer.Controls.Add(Me.NeoWsButton)
        Me.MenuContainer.Controls.Add(Me.EpicButton)
        Me.MenuContainer.Controls.Add(Me.GeneLabButton)
        Me.MenuContainer.Controls.Add(Me.MrpButton)
        Me.MenuContainer.Controls.Add(Me.ApodButton)
        Me.MenuContainer.Controls.Add(Me.MenuAppName)
        Me.MenuContainer.Controls.Add(Me.LogoContainer)
        Me.MenuContainer.Location = New System.Drawing.Point(0, 30)
        Me.MenuContainer.Name = "MenuContainer"
        Me.MenuContainer.Size = New System.Drawing.Size(171, 482)
        Me.MenuContainer.TabIndex = 2
        '
        'SimulationsButton
        '
        Me.SimulationsButton.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimulationsButton.ForeColor = System.Drawing.Color.LightCoral
        Me.SimulationsButton.Location = New System.Drawing.Point(12, 432)
        Me.SimulationsButton.Name = "SimulationsButton"
        Me.SimulationsButton.Size = New System.Drawing.Size(159, 32)
        Me.SimulationsButton.TabIndex = 9
        Me.SimulationsButton.Text = "Simulations"
        Me.SimulationsButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DonkiButton
        '
        Me.DonkiButton.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DonkiButton.ForeColor = System.Drawing.Color.LightCoral
        Me.DonkiButton.Location = New System.Drawing.Point(12, 391)
        Me.DonkiButton.Name = "DonkiButton"
        Me.DonkiButton.Size = New System.Drawing.Size(159, 32)
        Me.DonkiButton.TabIndex = 8
        Me.DonkiButton.Text = "Donki API"
        Me.DonkiButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EarthButton
        '
        Me.EarthButton.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EarthButton.ForeColor = System.Drawing.Color.LightCoral
        Me.EarthButton.Location = New System.Drawing.Point(12, 350)
        Me.EarthButton.Name = "EarthButton"
        Me.EarthButton.Size = New System.Drawing.Size(159, 32)
        Me.EarthButton.TabIndex = 7
        Me.EarthButton.Text = "Earth Globe"
        Me.EarthButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NeoWsButton
        '
        Me.NeoWsButton.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NeoWsButton.ForeColor = System.Drawing.Color.LightCoral
        Me.NeoWsButton.Location = New System.Drawing.Point(12, 309)
        Me.NeoWsButton.Name = "NeoWsButton"
        Me.NeoWsButton.Size = New System.Drawing.Size(159, 32)
        Me.NeoWsButton.TabIndex = 6
        Me.NeoWsButton.Text = "Asteroids NeoWs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Near Earth Objects)"
        Me.NeoWsButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EpicButton
        '
        Me.EpicButton.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EpicButton.ForeColor = System.Drawing.Color.LightCoral
        Me.EpicButton.Location = New System.Drawing.Point(12, 268)
        Me.EpicButton.Name = "EpicButton"
        Me.EpicButton.Size = New System.Drawing.Size(159, 32)
        Me.EpicButton.TabIndex = 5
        Me.EpicButton.Text = "Earth Polychromatic Imaging Camera"
        Me.EpicButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GeneLabButton
        '
        Me.GeneLabButton.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GeneLabButton.ForeColor = System.Drawing.Color.LightCoral
        Me.GeneLabButton.Location = New System.Drawing.Point(12, 227)
        Me.GeneLabButton.Name = "GeneLabButton"
        Me.GeneLabButton.Size = New System.Drawing.Size(159, 32)
        Me.GeneLabButton.TabIndex = 4
        Me.GeneLabButton.Text = "Gene Laboratory"
        Me.GeneLabButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MrpButton
        '
        Me.MrpButton.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MrpButton.ForeColor = System.Drawing.Color.LightCoral
        Me.MrpButton.Location = New System.Drawing.Point(12, 186)
        Me.MrpButton.Name = "MrpButton"
        Me.MrpButton.Size = New System.Drawing.Size(159, 32)
        Me.MrpButton.TabIndex = 3
        Me.MrpButton.Text = "Mars Rover Photos"
        Me.MrpButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ApodButton
        '
        Me.ApodButton.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApodButton.ForeColor = System.Drawing.Color.LightCoral
        Me.ApodButton.Location = New System.Drawing.Point(12, 145)
        Me.ApodButton.Name = "ApodButton"
        Me.ApodButton.Size = New System.Drawing.Size(159, 32)
        Me.ApodButton.TabIndex = 2
        Me.ApodButton.Text = "Astronomic Picture of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Day"
        Me.ApodButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuAppName
        '
        Me.MenuAppName.BackColor = System.Drawing.Color.Transparent
        Me.MenuAppName.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuAppName.ForeColor = System.Drawing.Color.LightGray
        Me.MenuAppName.Location = New System.Drawing.Point(16, 95)
        Me.MenuAppName.Name = "MenuAppName"
        Me.MenuAppName.Size = New System.Drawing.Size(138, 23)
        Me.MenuAppName.TabIndex = 1
        Me.MenuAppName.Text = "ObteVia"
        Me.MenuAppName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LogoContainer
        '
        Me.LogoContainer.BackColor = System.Drawing.Color.Transparent
        Me.LogoContainer.BackgroundImage = My.Resources.Resources.Saturn_Icon
        Me.LogoContainer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.LogoContainer.Location = New System.Drawing.Point(16, 6)
        Me.LogoContainer.Name = "LogoContainer"
        Me.LogoContainer.Size = New System.Drawing.Size(138, 83)
        Me.LogoContainer.TabIndex = 0
        '
        'MainDockContainer
        '
        Me.MainDockContainer.BackColor = System.Drawing.Color.Transparent
        Me.MainDockContainer.Controls.Add(Me.SimulationPageView)
        Me.MainDockContainer.Location = New System.Drawing.Point(169, 30)
        Me.MainDockContainer.Name = "MainDockContainer"
        Me.MainDockContainer.Size = New System.Drawing.Size(650, 482)
        Me.MainDockContainer.TabIndex = 3
        '
        'SimulationPageView
        '
        Me.SimulationPageView.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimulationPageView.Location = New System.Drawing.Point(0, 0)
        Me.SimulationPageView.Name = "SimulationPageView"
        Me.SimulationPageView.Size = New System.Drawing.Size(650, 482)
        Me.SimulationPageView.TabIndex = 0
        '
        'ValreliaMainFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.atacama
        Me.ClientSize = New System.Drawing.Size(819, 512)
        Me.Controls.Add(Me.MainDockContainer)
        Me.Controls.Add(Me.MenuContainer)
        Me.Controls.Add(Me.TopContainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ValreliaMainFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ObteVia"
        Me.TopContainer.ResumeLayout(False)
        Me.TopContainer.PerformLayout()
        Me.MenuContainer.ResumeLayout(False)
        Me.MainDockContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TopContainer As System.Windows.Forms.Panel
    Friend WithEvents MinimizeButton As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents MenuContainer As System.Windows.Forms.Panel
    Friend WithEvents DonkiButton As System.Windows.Forms.Label
    Friend WithEvents EarthButton As System.Windows.Forms.Label
    Friend WithEvents NeoWsButton As System.Windows.Forms.Label
    Friend WithEvents EpicButton As System.Windows.Forms.Label
    Friend WithEvents GeneLabButton As System.Windows.Forms.Label
    Friend WithEvents MrpButton As System.Windows.Forms.Label
    Friend WithEvents ApodButton As System.Windows.Forms.Label
    Friend WithEvents MenuAppName As System.Windows.Forms.Label
    Friend WithEvents LogoContainer As System.Windows.Forms.Panel
    Friend WithEvents MainDockContainer As System.Windows.Forms.Panel
    Friend WithEvents SimulationsButton As System.Windows.Forms.Label
    Friend WithEvents SimulationPageView As ObteVia.SimulationsPage
    Friend WithEvents BackButton As System.Windows.Forms.Label

End Class
