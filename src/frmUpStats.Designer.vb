Option Explicit On 
Option Strict On

Partial Class frmUpStats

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
    Friend WithEvents radUpCustom As System.Windows.Forms.RadioButton
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnRunClose As System.Windows.Forms.Button
    Friend WithEvents btnRunUpdate As System.Windows.Forms.Button
    Friend WithEvents grpUpStep As System.Windows.Forms.GroupBox
    Friend WithEvents cboUpdate As System.Windows.Forms.ComboBox
    Friend WithEvents radUpStandard As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUpStats))
        Me.radUpCustom = New System.Windows.Forms.RadioButton
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnRunClose = New System.Windows.Forms.Button
        Me.btnRunUpdate = New System.Windows.Forms.Button
        Me.grpUpStep = New System.Windows.Forms.GroupBox
        Me.cboUpdate = New System.Windows.Forms.ComboBox
        Me.radUpStandard = New System.Windows.Forms.RadioButton
        Me.grpUpStep.SuspendLayout()
        Me.SuspendLayout()
        '
        'radUpCustom
        '
        Me.radUpCustom.Enabled = False
        Me.radUpCustom.Location = New System.Drawing.Point(16, 40)
        Me.radUpCustom.Name = "radUpCustom"
        Me.radUpCustom.Size = New System.Drawing.Size(256, 24)
        Me.radUpCustom.TabIndex = 19
        Me.radUpCustom.Text = "Run Psychostats Update with Options"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(112, 264)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(72, 23)
        Me.btnClear.TabIndex = 17
        Me.btnClear.Text = "Clear"
        '
        'btnRunClose
        '
        Me.btnRunClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnRunClose.Location = New System.Drawing.Point(200, 264)
        Me.btnRunClose.Name = "btnRunClose"
        Me.btnRunClose.TabIndex = 16
        Me.btnRunClose.Text = "Close"
        '
        'btnRunUpdate
        '
        Me.btnRunUpdate.Location = New System.Drawing.Point(16, 264)
        Me.btnRunUpdate.Name = "btnRunUpdate"
        Me.btnRunUpdate.TabIndex = 15
        Me.btnRunUpdate.Text = "Update"
        '
        'grpUpStep
        '
        Me.grpUpStep.Controls.Add(Me.cboUpdate)
        Me.grpUpStep.Location = New System.Drawing.Point(16, 72)
        Me.grpUpStep.Name = "grpUpStep"
        Me.grpUpStep.Size = New System.Drawing.Size(256, 184)
        Me.grpUpStep.TabIndex = 14
        Me.grpUpStep.TabStop = False
        Me.grpUpStep.Text = "Advanced Psychostats Update"
        Me.grpUpStep.Visible = False
        '
        'cboUpdate
        '
        Me.cboUpdate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cboUpdate.Location = New System.Drawing.Point(8, 16)
        Me.cboUpdate.Name = "cboUpdate"
        Me.cboUpdate.Size = New System.Drawing.Size(240, 160)
        Me.cboUpdate.TabIndex = 0
        Me.cboUpdate.Visible = False
        '
        'radUpStandard
        '
        Me.radUpStandard.Location = New System.Drawing.Point(16, 8)
        Me.radUpStandard.Name = "radUpStandard"
        Me.radUpStandard.Size = New System.Drawing.Size(256, 24)
        Me.radUpStandard.TabIndex = 18
        Me.radUpStandard.Text = "Run Psychostats Update (Software)"
        '
        'frmUpStats
        '
        Me.AcceptButton = Me.btnRunUpdate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnRunClose
        Me.ClientSize = New System.Drawing.Size(292, 299)
        Me.Controls.Add(Me.radUpCustom)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnRunClose)
        Me.Controls.Add(Me.btnRunUpdate)
        Me.Controls.Add(Me.grpUpStep)
        Me.Controls.Add(Me.radUpStandard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpStats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Psychostats"
        Me.grpUpStep.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
