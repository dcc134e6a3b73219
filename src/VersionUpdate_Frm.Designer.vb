<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VersionUpdate_Frm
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

    'NOTE: The following procedure Is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do Not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VersionUpdate_Frm))
        Me.Status_Lbl = New System.Windows.Forms.Label()
        Me.CancelOk_Btm = New System.Windows.Forms.Button()
        Me.Install_Btm = New System.Windows.Forms.Button()
        Me.VersionUpdate_Chx = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Status_Lbl
        '
        Me.Status_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Status_Lbl.ForeColor = System.Drawing.Color.Silver
        Me.Status_Lbl.Location = New System.Drawing.Point(13, 22)
        Me.Status_Lbl.Name = "Status_Lbl"
        Me.Status_Lbl.Size = New System.Drawing.Size(387, 40)
        Me.Status_Lbl.TabIndex = 0
        Me.Status_Lbl.Text = "Checking for version update..."
        '
        'CancelOk_Btm
        '
        Me.CancelOk_Btm.BackColor = System.Drawing.SystemColors.Control
        Me.CancelOk_Btm.FlatAppearance.BorderSize = 0
        Me.CancelOk_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.CancelOk_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CancelOk_Btm.Location = New System.Drawing.Point(349, 106)
        Me.CancelOk_Btm.Name = "CancelOk_Btm"
        Me.CancelOk_Btm.Size = New System.Drawing.Size(51, 23)
        Me.CancelOk_Btm.TabIndex = 1
        Me.CancelOk_Btm.Text = "Cancel"
        Me.CancelOk_Btm.UseVisualStyleBackColor = False
        '
        'Install_Btm
        '
        Me.Install_Btm.BackColor = System.Drawing.SystemColors.Control
        Me.Install_Btm.Enabled = False
        Me.Install_Btm.FlatAppearance.BorderSize = 0
        Me.Install_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.Install_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Install_Btm.Location = New System.Drawing.Point(287, 106)
        Me.Install_Btm.Name = "Install_Btm"
        Me.Install_Btm.Size = New System.Drawing.Size(51, 23)
        Me.Install_Btm.TabIndex = 2
        Me.Install_Btm.Text = "Install"
        Me.Install_Btm.UseVisualStyleBackColor = False
        '
        'VersionUpdate_Chx
        '
        Me.VersionUpdate_Chx.Checked = True
        Me.VersionUpdate_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VersionUpdate_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionUpdate_Chx.ForeColor = System.Drawing.Color.Silver
        Me.VersionUpdate_Chx.Location = New System.Drawing.Point(16, 72)
        Me.VersionUpdate_Chx.Name = "VersionUpdate_Chx"
        Me.VersionUpdate_Chx.Size = New System.Drawing.Size(356, 17)
        Me.VersionUpdate_Chx.TabIndex = 87
        Me.VersionUpdate_Chx.Text = "Automatically check for version update when ELLEVIO starts"
        Me.VersionUpdate_Chx.UseVisualStyleBackColor = True
        '
        'VersionUpdate_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(413, 141)
        Me.Controls.Add(Me.VersionUpdate_Chx)
        Me.Controls.Add(Me.Install_Btm)
        Me.Controls.Add(Me.CancelOk_Btm)
        Me.Controls.Add(Me.Status_Lbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VersionUpdate_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Version Update Check"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Status_Lbl As System.Windows.Forms.Label
    Friend WithEvents CancelOk_Btm As System.Windows.Forms.Button
    Friend WithEvents Install_Btm As System.Windows.Forms.Button
    Friend WithEvents VersionUpdate_Chx As System.Windows.Forms.CheckBox
End Class
