<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValreliaLoginFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.OpacityPanel = New System.Windows.Forms.Panel()
        Me.ApiKey = New System.Windows.Forms.TextBox()
        Me.Email = New System.Windows.Forms.TextBox()
        Me.ActionLabel = New System.Windows.Forms.Label()
        Me.LoginButton = New System.Windows.Forms.Panel()
        Me.LoginButtonLabel = New System.Windows.Forms.Label()
        Me.TopContainer = New System.Windows.Forms.Panel()
        Me.MinimizeButton = New System.Windows.Forms.Label()
        Me.CloseButton = New System.Windows.Forms.Label()
        Me.ValreliaName = New System.Windows.Forms.Label()
        Me.UsernameOrEmail = New System.Windows.Forms.TextBox()
        Me.ValreliaLogo = New System.Windows.Forms.Panel()
        Me.Password = New System.Windows.Forms.TextBox()
        Me.AccountCreateButton = New System.Windows.Forms.Panel()
        Me.AccountCreateButtonLabel = New System.Windows.Forms.Label()
        Me.RegisterButton = New System.Windows.Forms.Panel()
        Me.RegisterButtonLabel = New System.Windows.Forms.Label()
        Me.RocketAnim = New ObteVia.RocketAnimation()
        Me.OpacityPanel.SuspendLayout()
        Me.LoginButton.SuspendLayout()
        Me.TopContainer.SuspendLayout()
        Me.AccountCreateButton.SuspendLayout()
        Me.RegisterButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpacityPanel
        '
        Me.OpacityPanel.BackColor = System.Drawing.Color.Transparent
        Me.OpacityPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OpacityPanel.Controls.Add(Me.RocketAnim)
        Me.OpacityPanel.Controls.Add(Me.ApiKey)
        Me.OpacityPanel.Controls.Add(Me.Email)
        Me.OpacityPanel.Controls.Add(Me.ActionLabel)
        Me.OpacityPanel.Controls.Add(Me.LoginButton)
        Me.OpacityPanel.Controls.Add(Me.TopContainer)
        Me.OpacityPanel.Controls.Add(Me.UsernameOrEmail)
        Me.OpacityPanel.Controls.Add(Me.ValreliaLogo)
        Me.OpacityPanel.Controls.Add(Me.Password)
        Me.OpacityPanel.Controls.Add(Me.AccountCreateButton)
        Me.OpacityPanel.Controls.Add(Me.RegisterButton)
        Me.OpacityPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OpacityPanel.Location = New System.Drawing.Point(0, 0)
        Me.OpacityPanel.Name = "OpacityPanel"
        Me.OpacityPanel.Size = New System.Drawing.Size(445, 355)
        Me.OpacityPanel.TabIndex = 0
        '
        'ApiKey
        '
        Me.ApiKey.BackColor = System.Drawing.Color.Black
        Me.ApiKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ApiKey.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApiKey.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.ApiKey.Location = New System.Drawing.Point(79, 176)
        Me.ApiKey.Name = "ApiKey"
        Me.ApiKey.Size = New System.Drawing.Size(285, 29)
        Me.ApiKey.TabIndex = 8
        Me.ApiKey.TabStop = False
        Me.ApiKey.Text = "Chave de API da Nasa"
        Me.ApiKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ApiKey.Visible = False
        '
        'Email
        '
        Me.Email.BackColor = System.Drawing.Color.Black
        Me.Email.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Email.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Email.Location = New System.Drawing.Point(79, 246)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(285, 29)
        Me.Email.TabIndex = 7
        Me.Email.TabStop = False
        Me.Email.Text = "Email"
        Me.Email.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Email.Visible = False
        '
        'ActionLabel
        '
        Me.ActionLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ActionLabel.BackColor = System.Drawing.Color.Transparent
        Me.ActionLabel.Font = New System.Drawing.Font("Georgia", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionLabel.ForeColor = System.Drawing.Color.LightGray
        Me.ActionLabel.Location = New System.Drawing.Point(11, 141)
        Me.ActionLabel.Name = "ActionLabel"
        Me.ActionLabel.Size = New System.Drawing.Size(421, 25)
        Me.ActionLabel.TabIndex = 4
        Me.ActionLabel.Text = "Acesse sua conta"
        Me.ActionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ActionLabel.Visible = False
        '
        'LoginButton
        '
        Me.LoginButton.BackColor = System.Drawing.Color.DimGray
        Me.LoginButton.Controls.Add(Me.LoginButtonLabel)
        Me.LoginButton.Location = New System.Drawing.Point(79, 256)
        Me.LoginButton.Name = "LoginButton"
        Me.LoginButton.Size = New System.Drawing.Size(128, 27)
        Me.LoginButton.TabIndex = 2
        Me.LoginButton.Visible = False
        '
        'LoginButtonLabel
        '
        Me.LoginButtonLabel.BackColor = System.Drawing.Color.Transparent
        Me.LoginButtonLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LoginButtonLabel.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoginButtonLabel.ForeColor = System.Drawing.Color.LightGray
        Me.LoginButtonLabel.Location = New System.Drawing.Point(0, 0)
        Me.LoginButtonLabel.Name = "LoginButtonLabel"
        Me.LoginButtonLabel.Size = New System.Drawing.Size(128, 27)
        Me.LoginButtonLabel.TabIndex = 4
        Me.LoginButtonLabel.Text = "Entrar"
        Me.LoginButtonLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TopContainer
        '
        Me.TopContainer.Controls.Add(Me.MinimizeButton)
        Me.TopContainer.Controls.Add(Me.CloseButton)
        Me.TopContainer.Controls.Add(Me.ValreliaName)
        Me.TopContainer.Location = New System.Drawing.Point(0, 0)
        Me.TopContainer.Name = "TopContainer"
        Me.TopContainer.Size = New System.Drawing.Size(443, 24)
        Me.TopContainer.TabIndex = 1
        '
        'MinimizeButton
        '
        Me.MinimizeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MinimizeButton.BackColor = System.Drawing.Color.Transparent
        Me.MinimizeButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeButton.ForeColor = System.Drawing.Color.LightGray
        Me.MinimizeButton.Location = New System.Drawing.Point(392, 1)
        Me.MinimizeButton.Name = "MinimizeButton"
        Me.MinimizeButton.Size = New System.Drawing.Size(22, 22)
        Me.MinimizeButton.TabIndex = 5
        Me.MinimizeButton.Text = "-"
        Me.MinimizeButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.Color.Transparent
        Me.CloseButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.Color.LightGray
        Me.CloseButton.Location = New System.Drawing.Point(420, 1)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(22, 22)
        Me.CloseButton.TabIndex = 4
        Me.CloseButton.Text = "X"
        Me.CloseButton.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ValreliaName
        '
        Me.ValreliaName.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ValreliaName.AutoSize = True
        Me.ValreliaName.BackColor = System.Drawing.Color.Transparent
        Me.ValreliaName.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValreliaName.ForeColor = System.Drawing.Color.LightGray
        Me.ValreliaName.Location = New System.Drawing.Point(161, 4)
        Me.ValreliaName.Name = "ValreliaName"
        Me.ValreliaName.Size = New System.Drawing.Size(120, 16)
        Me.ValreliaName.TabIndex = 3
        Me.ValreliaName.Text = "ObteVia"
        Me.ValreliaName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UsernameOrEmail
        '
        Me.UsernameOrEmail.BackColor = System.Drawing.Color.Black
        Me.UsernameOrEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UsernameOrEmail.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameOrEmail.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.UsernameOrEmail.Location = New System.Drawing.Point(79, 176)
        Me.UsernameOrEmail.Name = "UsernameOrEmail"
        Me.UsernameOrEmail.Size = New System.Drawing.Size(285, 29)
        Me.UsernameOrEmail.TabIndex = 0
        Me.UsernameOrEmail.TabStop = False
        Me.UsernameOrEmail.Text = "Usuário/Email"
        Me.UsernameOrEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.UsernameOrEmail.Visible = False
        '
        'ValreliaLogo
        '
        Me.ValreliaLogo.BackColor = System.Drawing.Color.Transparent
        Me.ValreliaLogo.BackgroundImage = My.Resources.Resources.Saturn_Icon
        Me.ValreliaLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ValreliaLogo.Location = New System.Drawing.Point(138, 42)
        Me.ValreliaLogo.Name = "ValreliaLogo"
        Me.ValreliaLogo.Size = New System.Drawing.Size(167, 96)
        Me.ValreliaLogo.TabIndex = 0
        '
        'Password
        '
        Me.Password.BackColor = System.Drawing.Color.Black
        Me.Password.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Password.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Password.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Password.Location = New System.Drawing.Point(79, 211)
        Me.Password.Name = "Password"
        Me.Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Password.Size = New System.Drawing.Size(285, 29)
        Me.Password.TabIndex = 1
        Me.Password.TabStop = False
        Me.Password.Text = "Password"
        Me.Password.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Password.Visible = False
        '
        'AccountCreateButton
        '
        Me.AccountCreateButton.BackColor = System.Drawing.Color.DimGray
        Me.AccountCreateButton.Controls.Add(Me.AccountCreateButtonLabel)
        Me.AccountCreateButton.Location = New System.Drawing.Point(236, 256)
        Me.AccountCreateButton.Name = "AccountCreateButton"
        Me.AccountCreateButton.Size = New System.Drawing.Size(128, 27)
        Me.AccountCreateButton.TabIndex = 3
        Me.AccountCreateButton.Visible = False
        '
        'AccountCreateButtonLabel
        '
        Me.AccountCreateButtonLabel.BackColor = System.Drawing.Color.Transparent
        Me.AccountCreateButtonLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AccountCreateButtonLabel.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccountCreateButtonLabel.ForeColor = System.Drawing.Color.LightGray
        Me.AccountCreateButtonLabel.Location = New System.Drawing.Point(0, 0)
        Me.AccountCreateButtonLabel.Name = "AccountCreateButtonLabel"
        Me.AccountCreateButtonLabel.Size = New System.Drawing.Size(128, 27)
        Me.AccountCreateButtonLabel.TabIndex = 4
        Me.AccountCreateButtonLabel.Text = "Criar conta"
        Me.AccountCreateButtonLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RegisterButton
        '
        Me.RegisterButton.BackColor = System.Drawing.Color.DimGray
        Me.RegisterButton.Controls.Add(Me.RegisterButtonLabel)
        Me.RegisterButton.Location = New System.Drawing.Point(79, 291)
        Me.RegisterButton.Name = "RegisterButton"
        Me.RegisterButton.Size = New System.Drawing.Size(285, 27)
        Me.RegisterButton.TabIndex = 5
        Me.RegisterButton.Visible = False
        '
        'RegisterButtonLabel
        '
        Me.RegisterButtonLabel.BackColor = System.Drawing.Color.Transparent
        Me.RegisterButtonLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RegisterButtonLabel.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegisterButtonLabel.ForeColor = System.Drawing.Color.LightGray
        Me.RegisterButtonLabel.Location = New System.Drawing.Point(0, 0)
        Me.RegisterButtonLabel.Name = "RegisterButtonLabel"
        Me.RegisterButtonLabel.Size = New System.Drawing.Size(285, 27)
        Me.RegisterButtonLabel.TabIndex = 4
        Me.RegisterButtonLabel.Text = "Registrar"
        Me.RegisterButtonLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RocketAnim
        '
        Me.RocketAnim.Acceleration = 0.5R
        Me.RocketAnim.BackColor = System.Drawing.Color.Transparent
        Me.RocketAnim.Location = New System.Drawing.Point(0, 23)
        Me.RocketAnim.Message = ""
        Me.RocketAnim.Name = "RocketAnim"
        Me.RocketAnim.Size = New System.Drawing.Size(443, 329)
        Me.RocketAnim.TabIndex = 6
        Me.RocketAnim.Velocity = 1
        Me.RocketAnim.Visible = False
        '
        'ValreliaLoginFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(445, 355)
        Me.Controls.Add(Me.OpacityPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ValreliaLoginFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ObteVia"
        Me.OpacityPanel.ResumeLayout(False)
        Me.OpacityPanel.PerformLayout()
        Me.LoginButton.ResumeLayout(False)
        Me.TopContainer.ResumeLayout(False)
        Me.TopContainer.PerformLayout()
        Me.AccountCreateButton.ResumeLayout(False)
        Me.RegisterButton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpacityPanel As System.Windows.Forms.Panel
    Friend WithEvents ValreliaLogo As System.Windows.Forms.Panel
    Friend WithEvents TopContainer As System.Windows.Forms.Panel
    Friend WithEvents Password As System.Windows.Forms.TextBox
    Friend WithEvents UsernameOrEmail As System.Windows.Forms.TextBox
    Friend WithEvents ValreliaName As System.Windows.Forms.Label
    Friend WithEvents LoginButton As System.Windows.Forms.Panel
    Friend WithEvents AccountCreateButton As System.Windows.Forms.Panel
    Friend WithEvents ActionLabel As System.Windows.Forms.Label
    Friend WithEvents RegisterButton As System.Windows.Forms.Panel
    Friend WithEvents RegisterButtonLabel As System.Windows.Forms.Label
    Friend WithEvents AccountCreateButtonLabel As System.Windows.Forms.Label
    Friend WithEvents LoginButtonLabel As System.Windows.Forms.Label
    Friend WithEvents MinimizeButton As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Label
    Friend WithEvents RocketAnim As RocketAnimation
    Friend WithEvents Email As System.Windows.Forms.TextBox
    Friend WithEvents ApiKey As System.Windows.Forms.TextBox

End Class
