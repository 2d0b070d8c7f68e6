Partial Class frmWelcome
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tmrWelcome As System.Windows.Forms.Timer
    Friend WithEvents picMiniStorm As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo1 As System.Windows.Forms.Label
    Friend WithEvents lblVersionInfo As System.Windows.Forms.Label
    Friend WithEvents lblInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblBeta As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWelcome))
        Me.tmrWelcome = New System.Windows.Forms.Timer(Me.components)
        Me.picMiniStorm = New System.Windows.Forms.PictureBox()
        Me.lblInfo1 = New System.Windows.Forms.Label()
        Me.lblVersionInfo = New System.Windows.Forms.Label()
        Me.lblInfo2 = New System.Windows.Forms.Label()
        Me.lblBeta = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tmrWelcome
        '
        Me.tmrWelcome.Enabled = True
        Me.tmrWelcome.Interval = 3000
        '
        'picMiniStorm
        '
        Me.picMiniStorm.Image = CType(resources.GetObject("picMiniStorm.Image"), System.Drawing.Image)
        Me.picMiniStorm.Location = New System.Drawing.Point(16, 24)
        Me.picMiniStorm.Name = "picMiniStorm"
        Me.picMiniStorm.Size = New System.Drawing.Size(59, 80)
        Me.picMiniStorm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMiniStorm.TabIndex = 0
        Me.picMiniStorm.TabStop = False
        '
        'lblInfo1
        '
        Me.lblInfo1.Location = New System.Drawing.Point(104, 8)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(192, 23)
        Me.lblInfo1.TabIndex = 1
        Me.lblInfo1.Text = "Welcome to PsychoGUI.net"
        Me.lblInfo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersionInfo
        '
        Me.lblVersionInfo.Location = New System.Drawing.Point(104, 40)
        Me.lblVersionInfo.Name = "lblVersionInfo"
        Me.lblVersionInfo.Size = New System.Drawing.Size(192, 23)
        Me.lblVersionInfo.TabIndex = 2
        Me.lblVersionInfo.Text = "Version 1.0   Build 0039"
        Me.lblVersionInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo2
        '
        Me.lblInfo2.Location = New System.Drawing.Point(104, 104)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(192, 23)
        Me.lblInfo2.TabIndex = 3
        Me.lblInfo2.Text = "For use with Psychostats 2.0.1"
        Me.lblInfo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBeta
        '
        Me.lblBeta.Location = New System.Drawing.Point(104, 72)
        Me.lblBeta.Name = "lblBeta"
        Me.lblBeta.Size = New System.Drawing.Size(192, 23)
        Me.lblBeta.TabIndex = 4
        Me.lblBeta.Text = "Beta 4"
        Me.lblBeta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmWelcome
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightSlateGray
        Me.ClientSize = New System.Drawing.Size(304, 136)
        Me.Controls.Add(Me.lblBeta)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.lblVersionInfo)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.picMiniStorm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWelcome"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
