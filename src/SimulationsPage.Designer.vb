<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimulationsPage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SimulationsPage))
        Me.MoonTrek = New System.Windows.Forms.Label()
        Me.MarsTrek = New System.Windows.Forms.Label()
        Me.VestaTrek = New System.Windows.Forms.Label()
        Me.SimulationInfo = New System.Windows.Forms.Label()
        Me.NasaLogo = New System.Windows.Forms.Panel()
        Me.GeckoWebView = New Gecko.GeckoWebBrowser()
        Me.LabelLoading = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'MoonTrek
        '
        Me.MoonTrek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MoonTrek.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MoonTrek.ForeColor = System.Drawing.Color.Salmon
        Me.MoonTrek.Location = New System.Drawing.Point(119, 249)
        Me.MoonTrek.Name = "MoonTrek"
        Me.MoonTrek.Size = New System.Drawing.Size(104, 32)
        Me.MoonTrek.TabIndex = 1
        Me.MoonTrek.Text = "Moon Trek"
        Me.MoonTrek.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MarsTrek
        '
        Me.MarsTrek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MarsTrek.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarsTrek.ForeColor = System.Drawing.Color.Salmon
        Me.MarsTrek.Location = New System.Drawing.Point(273, 249)
        Me.MarsTrek.Name = "MarsTrek"
        Me.MarsTrek.Size = New System.Drawing.Size(104, 32)
        Me.MarsTrek.TabIndex = 2
        Me.MarsTrek.Text = "Mars Trek"
        Me.MarsTrek.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VestaTrek
        '
        Me.VestaTrek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VestaTrek.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VestaTrek.ForeColor = System.Drawing.Color.Salmon
        Me.VestaTrek.Location = New System.Drawing.Point(427, 249)
        Me.VestaTrek.Name = "VestaTrek"
        Me.VestaTrek.Size = New System.Drawing.Size(104, 32)
        Me.VestaTrek.TabIndex = 3
        Me.VestaTrek.Text = "Vesta Trek"
        Me.VestaTrek.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SimulationInfo
        '
        Me.SimulationInfo.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimulationInfo.ForeColor = System.Drawing.Color.LightCoral
        Me.SimulationInfo.Location = New System.Drawing.Point(119, 310)
        Me.SimulationInfo.Name = "SimulationInfo"
        Me.SimulationInfo.Size = New System.Drawing.Size(412, 93)
        Me.SimulationInfo.TabIndex = 4
        Me.SimulationInfo.Text = resources.GetString("SimulationInfo.Text")
        Me.SimulationInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NasaLogo
        '
        Me.NasaLogo.BackgroundImage = My.Resources.Resources.nasa_logo
        Me.NasaLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.NasaLogo.Location = New System.Drawing.Point(251, 56)
        Me.NasaLogo.Name = "NasaLogo"
        Me.NasaLogo.Size = New System.Drawing.Size(149, 131)
        Me.NasaLogo.TabIndex = 0
        '
        'GeckoWebView
        '
        Me.GeckoWebView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GeckoWebView.Location = New System.Drawing.Point(0, 0)
        Me.GeckoWebView.Name = "GeckoWebView"
        Me.GeckoWebView.Size = New System.Drawing.Size(650, 482)
        Me.GeckoWebView.TabIndex = 5
        Me.GeckoWebView.UseHttpActivityObserver = False
        Me.GeckoWebView.Visible = False
        '
        'LabelLoading
        '
        Me.LabelLoading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLoading.ForeColor = System.Drawing.Color.LightGray
        Me.LabelLoading.Location = New System.Drawing.Point(50, 206)
        Me.LabelLoading.Name = "LabelLoading"
        Me.LabelLoading.Size = New System.Drawing.Size(550, 35)
        Me.LabelLoading.TabIndex = 6
        Me.LabelLoading.Text = "Loading..."
        Me.LabelLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelLoading.Visible = False
        '
        'SimulationsPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.LabelLoading)
        Me.Controls.Add(Me.SimulationInfo)
        Me.Controls.Add(Me.VestaTrek)
        Me.Controls.Add(Me.MarsTrek)
        Me.Controls.Add(Me.MoonTrek)
        Me.Controls.Add(Me.NasaLogo)
        Me.Controls.Add(Me.GeckoWebView)
        Me.Name = "SimulationsPage"
        Me.Size = New System.Drawing.Size(650, 482)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents NasaLogo As System.Windows.Forms.Panel
    Friend WithEvents MoonTrek As System.Windows.Forms.Label
    Friend WithEvents MarsTrek As System.Windows.Forms.Label
    Friend WithEvents VestaTrek As System.Windows.Forms.Label
    Friend WithEvents SimulationInfo As System.Windows.Forms.Label
    Friend WithEvents GeckoWebView As Gecko.GeckoWebBrowser
    Friend WithEvents LabelLoading As Label
End Class
