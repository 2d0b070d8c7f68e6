<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInstall
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnRunInstall As System.Windows.Forms.Button
    Friend WithEvents btnRunClose As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents grpInstallStep As System.Windows.Forms.GroupBox
    Friend WithEvents ttpInstall As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
   Friend WithEvents grpInstallOptions As System.Windows.Forms.GroupBox
    Friend WithEvents radStandard As System.Windows.Forms.RadioButton
   Friend WithEvents radCustom As System.Windows.Forms.RadioButton
   Friend WithEvents cboInstall As System.Windows.Forms.ComboBox

   'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInstall))
        Me.grpInstallStep = New System.Windows.Forms.GroupBox
        Me.cboInstall = New System.Windows.Forms.ComboBox
        Me.btnRunInstall = New System.Windows.Forms.Button
        Me.btnRunClose = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.ttpInstall = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpInstallOptions = New System.Windows.Forms.GroupBox
        Me.radCustom = New System.Windows.Forms.RadioButton
        Me.radStandard = New System.Windows.Forms.RadioButton
        Me.grpInstallStep.SuspendLayout()
        Me.grpInstallOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpInstallStep
        '
        Me.grpInstallStep.Controls.Add(Me.cboInstall)
        Me.grpInstallStep.Location = New System.Drawing.Point(8, 72)
        Me.grpInstallStep.Name = "grpInstallStep"
        Me.grpInstallStep.Size = New System.Drawing.Size(256, 184)
        Me.grpInstallStep.TabIndex = 2
        Me.grpInstallStep.TabStop = False
        Me.grpInstallStep.Text = "Advanced Installation"
        '
        'cboInstall
        '
        Me.cboInstall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cboInstall.Items.AddRange(New Object() {"Initialize Psychostats", "Verify required Perl Modules ...", "Database initialization and Setup ...", "Configuratoin Wizard", "Test Psychostats Subsystems ...", "Copy theme to Web Server ...", "Upload Web related files ..."})
        Me.cboInstall.Location = New System.Drawing.Point(8, 16)
        Me.cboInstall.Name = "cboInstall"
        Me.cboInstall.Size = New System.Drawing.Size(240, 160)
        Me.cboInstall.TabIndex = 0
        Me.cboInstall.Visible = False
        '
        'btnRunInstall
        '
        Me.btnRunInstall.Location = New System.Drawing.Point(8, 264)
        Me.btnRunInstall.Name = "btnRunInstall"
        Me.btnRunInstall.TabIndex = 3
        Me.btnRunInstall.Text = "Run Install"
        '
        'btnRunClose
        '
        Me.btnRunClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnRunClose.Location = New System.Drawing.Point(192, 264)
        Me.btnRunClose.Name = "btnRunClose"
        Me.btnRunClose.TabIndex = 4
        Me.btnRunClose.Text = "Close"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(104, 264)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(72, 23)
        Me.btnClear.TabIndex = 5
        Me.btnClear.Text = "Clear"
        '
        'grpInstallOptions
        '
        Me.grpInstallOptions.Controls.Add(Me.radCustom)
        Me.grpInstallOptions.Controls.Add(Me.radStandard)
        Me.grpInstallOptions.Location = New System.Drawing.Point(8, 0)
        Me.grpInstallOptions.Name = "grpInstallOptions"
        Me.grpInstallOptions.Size = New System.Drawing.Size(256, 64)
        Me.grpInstallOptions.TabIndex = 6
        Me.grpInstallOptions.TabStop = False
        Me.grpInstallOptions.Text = "Install Options"
        '
        'radCustom
        '
        Me.radCustom.Location = New System.Drawing.Point(16, 40)
        Me.radCustom.Name = "radCustom"
        Me.radCustom.Size = New System.Drawing.Size(224, 16)
        Me.radCustom.TabIndex = 1
        Me.radCustom.Text = "Custom Installation"
        '
        'radStandard
        '
        Me.radStandard.Location = New System.Drawing.Point(16, 16)
        Me.radStandard.Name = "radStandard"
        Me.radStandard.Size = New System.Drawing.Size(224, 16)
        Me.radStandard.TabIndex = 0
        Me.radStandard.Text = "Standard Installation"
        '
        'frmInstall
        '
        Me.AcceptButton = Me.btnRunInstall
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnRunClose
        Me.ClientSize = New System.Drawing.Size(278, 299)
        Me.Controls.Add(Me.grpInstallOptions)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnRunClose)
        Me.Controls.Add(Me.btnRunInstall)
        Me.Controls.Add(Me.grpInstallStep)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmInstall"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Installation"
        Me.grpInstallStep.ResumeLayout(False)
        Me.grpInstallOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
