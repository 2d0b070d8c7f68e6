Option Explicit On
Option Strict On 

Partial Class frmRun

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnRunClose As System.Windows.Forms.Button
    Friend WithEvents grpRunStep As System.Windows.Forms.GroupBox
    Friend WithEvents btnRunStats As System.Windows.Forms.Button
    Friend WithEvents cboRun As System.Windows.Forms.ComboBox
    Friend WithEvents radRunStandard As System.Windows.Forms.RadioButton
    Friend WithEvents radRunCustom As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRun))
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnRunClose = New System.Windows.Forms.Button
        Me.btnRunStats = New System.Windows.Forms.Button
        Me.grpRunStep = New System.Windows.Forms.GroupBox
        Me.cboRun = New System.Windows.Forms.ComboBox
        Me.radRunStandard = New System.Windows.Forms.RadioButton
        Me.radRunCustom = New System.Windows.Forms.RadioButton
        Me.grpRunStep.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(112, 264)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(72, 23)
        Me.btnClear.TabIndex = 11
        Me.btnClear.Text = "Clear"
        '
        'btnRunClose
        '
        Me.btnRunClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnRunClose.Location = New System.Drawing.Point(200, 264)
        Me.btnRunClose.Name = "btnRunClose"
        Me.btnRunClose.TabIndex = 10
        Me.btnRunClose.Text = "Close"
        '
        'btnRunStats
        '
        Me.btnRunStats.Location = New System.Drawing.Point(16, 264)
        Me.btnRunStats.Name = "btnRunStats"
        Me.btnRunStats.TabIndex = 9
        Me.btnRunStats.Text = "Run Stats"
        '
        'grpRunStep
        '
        Me.grpRunStep.Controls.Add(Me.cboRun)
        Me.grpRunStep.Location = New System.Drawing.Point(16, 72)
        Me.grpRunStep.Name = "grpRunStep"
        Me.grpRunStep.Size = New System.Drawing.Size(256, 184)
        Me.grpRunStep.TabIndex = 8
        Me.grpRunStep.TabStop = False
        Me.grpRunStep.Text = "Advanced Stats Run"
        Me.grpRunStep.Visible = False
        '
        'cboRun
        '
        Me.cboRun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cboRun.Location = New System.Drawing.Point(8, 16)
        Me.cboRun.Name = "cboRun"
        Me.cboRun.Size = New System.Drawing.Size(240, 160)
        Me.cboRun.TabIndex = 0
        Me.cboRun.Visible = False
        '
        'radRunStandard
        '
        Me.radRunStandard.Location = New System.Drawing.Point(16, 8)
        Me.radRunStandard.Name = "radRunStandard"
        Me.radRunStandard.Size = New System.Drawing.Size(256, 24)
        Me.radRunStandard.TabIndex = 12
        Me.radRunStandard.Text = "Run Psychostats"
        '
        'radRunCustom
        '
        Me.radRunCustom.Enabled = False
        Me.radRunCustom.Location = New System.Drawing.Point(16, 40)
        Me.radRunCustom.Name = "radRunCustom"
        Me.radRunCustom.Size = New System.Drawing.Size(256, 24)
        Me.radRunCustom.TabIndex = 13
        Me.radRunCustom.Text = "Run Psychostats with Options"
        '
        'frmRun
        '
        Me.AcceptButton = Me.btnRunStats
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnRunClose
        Me.ClientSize = New System.Drawing.Size(286, 299)
        Me.Controls.Add(Me.radRunCustom)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnRunClose)
        Me.Controls.Add(Me.btnRunStats)
        Me.Controls.Add(Me.grpRunStep)
        Me.Controls.Add(Me.radRunStandard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRun"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Stats Run"
        Me.grpRunStep.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
