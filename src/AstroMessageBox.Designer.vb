<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AstroMessageBox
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
        Me.TopContainer = New System.Windows.Forms.Panel()
        Me.CloseButton = New System.Windows.Forms.Label()
        Me.ValreliaName = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.Planet = New System.Windows.Forms.Panel()
        Me.TopContainer.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TopContainer
        '
        Me.TopContainer.Controls.Add(Me.CloseButton)
        Me.TopContainer.Controls.Add(Me.ValreliaName)
        Me.TopContainer.Location = New System.Drawing.Point(0, 0)
        Me.TopContainer.Name = "TopContainer"
        Me.TopContainer.Size = New System.Drawing.Size(355, 24)
        Me.TopContainer.TabIndex = 2
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.BackColor = System.Drawing.Color.Transparent
        Me.CloseButton.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseButton.ForeColor = System.Drawing.Color.LightGray
        Me.CloseButton.Location = New System.Drawing.Point(332, 1)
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
        Me.ValreliaName.Location = New System.Drawing.Point(117, 4)
        Me.ValreliaName.Name = "ValreliaName"
        Me.ValreliaName.Size = New System.Drawing.Size(120, 16)
        Me.ValreliaName.TabIndex = 3
        Me.ValreliaName.Text = "ObteVia"
        Me.ValreliaName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.MessageLabel)
        Me.Panel1.Controls.Add(Me.Planet)
        Me.Panel1.Controls.Add(Me.TopContainer)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(357, 142)
        Me.Panel1.TabIndex = 3
        '
        'MessageLabel
        '
        Me.MessageLabel.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.MessageLabel.BackColor = System.Drawing.Color.Transparent
        Me.MessageLabel.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageLabel.ForeColor = System.Drawing.Color.LightGray
        Me.MessageLabel.Location = New System.Drawing.Point(79, 34)
        Me.MessageLabel.Name = "MessageLabel"
        Me.MessageLabel.Size = New System.Drawing.Size(265, 97)
        Me.MessageLabel.TabIndex = 5
        Me.MessageLabel.Text = "ObteVia"
        '
        'Planet
        '
        Me.Planet.BackColor = System.Drawing.Color.Transparent
        Me.Planet.BackgroundImage = My.Resources.Resources.Saturn_Icon
        Me.Planet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Planet.Location = New System.Drawing.Point(11, 51)
        Me.Planet.Name = "Planet"
        Me.Planet.Size = New System.Drawing.Size(62, 54)
        Me.Planet.TabIndex = 3
        '
        'AstroMessageBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357, 142)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AstroMessageBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AstroMessageBox"
        Me.TopContainer.ResumeLayout(False)
        Me.TopContainer.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TopContainer As Panel
    Friend WithEvents CloseButton As Label
    Friend WithEvents ValreliaName As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Planet As Panel
    Friend WithEvents MessageLabel As Label
End Class
