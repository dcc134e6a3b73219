Partial Class Control_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Control_Frm))
        Me.ImportCustAcc_Btm.Text = "Import Customer Accounts"
        Me.ImportCustAcc_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImportCustAcc_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ImportCustAcc_Btm.UseVisualStyleBackColor = True
        '
        'InitialSetup_Pnl
        '
        Me.InitialSetup_Pnl.BackColor = System.Drawing.Color.Black
        Me.InitialSetup_Pnl.Controls.Add(Me.DBConfig_Btm)
        Me.InitialSetup_Pnl.Controls.Add(Me.FYSettings_Btm)
        Me.InitialSetup_Pnl.Controls.Add(Me.Imports_Btm)
        Me.InitialSetup_Pnl.Controls.Add(Me.CompanyInfo_Btm)
        Me.InitialSetup_Pnl.Location = New System.Drawing.Point(277, 430)
        Me.InitialSetup_Pnl.Name = "InitialSetup_Pnl"
        Me.InitialSetup_Pnl.Size = New System.Drawing.Size(261, 499)
        Me.InitialSetup_Pnl.TabIndex = 31
        Me.InitialSetup_Pnl.Visible = False
        '
        'DBConfig_Btm
        '
        Me.DBConfig_Btm.AutoSize = True
        Me.DBConfig_Btm.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DBConfig_Btm.FlatAppearance.BorderSize = 0
        Me.DBConfig_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.DBConfig_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DBConfig_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBConfig_Btm.ForeColor = System.Drawing.Color.White
        Me.DBConfig_Btm.Image = My.Resources.Resources.DB_settings_32
        Me.DBConfig_Btm.Location = New System.Drawing.Point(0, 0)
        Me.DBConfig_Btm.Name = "DBConfig_Btm"
        Me.DBConfig_Btm.Size = New System.Drawing.Size(260, 100)
        Me.DBConfig_Btm.TabIndex = 5
        Me.DBConfig_Btm.Text = "Database Configuration"
        Me.DBConfig_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DBConfig_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.DBConfig_Btm.UseVisualStyleBackColor = True
        '
        'FYSettings_Btm
        '
        Me.FYSettings_Btm.AutoSize = True
        Me.FYSettings_Btm.FlatAppearance.BorderSize = 0
        Me.FYSettings_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.FYSettings_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FYSettings_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FYSettings_Btm.ForeColor = System.Drawing.Color.White
        Me.FYSettings_Btm.Image = CType(resources.GetObject("FYSettings_Btm.Image"), System.Drawing.Image)
        Me.FYSettings_Btm.Location = New System.Drawing.Point(0, 100)
        Me.FYSettings_Btm.Name = "FYSettings_Btm"
        Me.FYSettings_Btm.Size = New System.Drawing.Size(260, 100)
        Me.FYSettings_Btm.TabIndex = 2
        Me.FYSettings_Btm.TabStop = False
        Me.FYSettings_Btm.Text = "Fiscal Year Settings"
        Me.FYSettings_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FYSettings_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.FYSettings_Btm.UseVisualStyleBackColor = True
        '
        'Imports_Btm
        '
        Me.Imports_Btm.AutoSize = True
        Me.Imports_Btm.FlatAppearance.BorderSize = 0
        Me.Imports_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.Imports_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Imports_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Imports_Btm.ForeColor = System.Drawing.Color.White
        Me.Imports_Btm.Image = CType(resources.GetObject("Imports_Btm.Image"), System.Drawing.Image)
        Me.Imports_Btm.Location = New System.Drawing.Point(0, 300)
        Me.Imports_Btm.Name = "Imports_Btm"
        Me.Imports_Btm.Size = New System.Drawing.Size(260, 100)
        Me.Imports_Btm.TabIndex = 3
        Me.Imports_Btm.TabStop = False
        Me.Imports_Btm.Text = "Imports"
        Me.Imports_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Imports_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Imports_Btm.UseVisualStyleBackColor = True
        '
        'CompanyInfo_Btm
        '
        Me.CompanyInfo_Btm.AutoSize = True
        Me.CompanyInfo_Btm.FlatAppearance.BorderSize = 0
        Me.CompanyInfo_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.CompanyInfo_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CompanyInfo_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyInfo_Btm.ForeColor = System.Drawing.Color.White
        Me.CompanyInfo_Btm.Image = CType(resources.GetObject("CompanyInfo_Btm.Image"), System.Drawing.Image)
        Me.CompanyInfo_Btm.Location = New System.Drawing.Point(0, 200)
        Me.CompanyInfo_Btm.Name = "CompanyInfo_Btm"
        Me.CompanyInfo_Btm.Size = New System.Drawing.Size(260, 100)
        Me.CompanyInfo_Btm.TabIndex = 1
        Me.CompanyInfo_Btm.TabStop = False
        Me.CompanyInfo_Btm.Text = "Company Information"
        Me.CompanyInfo_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CompanyInfo_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CompanyInfo_Btm.UseVisualStyleBackColor = True
        '
        'First_Pnl
        '
        Me.First_Pnl.BackColor = System.Drawing.Color.Black
        Me.First_Pnl.Controls.Add(Me.InitialSetup_Btm)
        Me.First_Pnl.Controls.Add(Me.Options_Btm)
        Me.First_Pnl.Controls.Add(Me.Tools_Btm)
        Me.First_Pnl.Location = New System.Drawing.Point(171, 621)
        Me.First_Pnl.Name = "First_Pnl"
        Me.First_Pnl.Size = New System.Drawing.Size(261, 504)
        Me.First_Pnl.TabIndex = 31
        '
        'InitialSetup_Btm
        '
        Me.InitialSetup_Btm.AutoSize = True
        Me.InitialSetup_Btm.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.InitialSetup_Btm.FlatAppearance.BorderSize = 0
        Me.InitialSetup_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.InitialSetup_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InitialSetup_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InitialSetup_Btm.ForeColor = System.Drawing.Color.White
        Me.InitialSetup_Btm.Image = My.Resources.Resources.setup_green_32
        Me.InitialSetup_Btm.Location = New System.Drawing.Point(0, 0)
        Me.InitialSetup_Btm.Name = "InitialSetup_Btm"
        Me.InitialSetup_Btm.Size = New System.Drawing.Size(260, 100)
        Me.InitialSetup_Btm.TabIndex = 1
        Me.InitialSetup_Btm.Text = "Initial Setup"
        Me.InitialSetup_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InitialSetup_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.InitialSetup_Btm.UseVisualStyleBackColor = True
        '
        'Options_Btm
        '
        Me.Options_Btm.AutoSize = True
        Me.Options_Btm.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Options_Btm.FlatAppearance.BorderSize = 0
        Me.Options_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.Options_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Options_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Options_Btm.ForeColor = System.Drawing.Color.White
        Me.Options_Btm.Image = CType(resources.GetObject("Options_Btm.Image"), System.Drawing.Image)
        Me.Options_Btm.Location = New System.Drawing.Point(0, 200)
        Me.Options_Btm.Name = "Options_Btm"
        Me.Options_Btm.Size = New System.Drawing.Size(260, 100)
        Me.Options_Btm.TabIndex = 3
        Me.Options_Btm.Text = "Options"
        Me.Options_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Options_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Options_Btm.UseVisualStyleBackColor = True
        '
        'Tools_Btm
        '
        Me.Tools_Btm.AutoSize = True
        Me.Tools_Btm.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Tools_Btm.FlatAppearance.BorderSize = 0
        Me.Tools_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.Tools_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Tools_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tools_Btm.ForeColor = System.Drawing.Color.White
        Me.Tools_Btm.Image = CType(resources.GetObject("Tools_Btm.Image"), System.Drawing.Image)
        Me.Tools_Btm.Location = New System.Drawing.Point(0, 100)
        Me.Tools_Btm.Name = "Tools_Btm"
        Me.Tools_Btm.Size = New System.Drawing.Size(260, 100)
        Me.Tools_Btm.TabIndex = 2
        Me.Tools_Btm.Text = "Tools"
        Me.Tools_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tools_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Tools_Btm.UseVisualStyleBackColor = True
        '
        'Info_Lbl
        '
        Me.Info_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Info_Lbl.ForeColor = System.Drawing.Color.SkyBlue
        Me.Info_Lbl.Location = New System.Drawing.Point(510, 14)
        Me.Info_Lbl.Name = "Info_Lbl"
        Me.Info_Lbl.Size = New System.Drawing.Size(605, 48)
        Me.Info_Lbl.TabIndex = 33
        '
        'OvalShape1
        '
        Me.OvalShape1.BackColor = System.Drawing.Color.Lime
        Me.OvalShape1.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape1.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.OvalShape1.Enabled = False
        Me.OvalShape1.Location = New System.Drawing.Point(225, -25)
        Me.OvalShape1.Name = "OvalShape1"
        Me.OvalShape1.Size = New System.Drawing.Size(18, 18)
        '
        'Control_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1378, 626)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Control_Frm"
        Me.Text = "Control"
        Me.Tools_Pnl.ResumeLayout(False)
        Me.Tools_Pnl.PerformLayout()
        Me.CompanyInfo_Pnl.ResumeLayout(False)
        Me.CompanyInfo_Pnl.PerformLayout()
        Me.COA_Pnl.ResumeLayout(False)
        Me.COA_TV_Pnl.ResumeLayout(False)
        Me.COA_TV_Pnl.PerformLayout()
        Me.AccNav_Pnl.ResumeLayout(False)
        Me.COAEntry_Pnl.ResumeLayout(False)
        Me.COAEntry_Pnl.PerformLayout()
        Me.COAControl_Tsp.ResumeLayout(False)
        Me.COAControl_Tsp.PerformLayout()
        Me.Accounts_Pnl.ResumeLayout(False)
        Me.Accounts_Pnl.PerformLayout()
        Me.Main_Pnl.ResumeLayout(False)
        Me.MainBody_Pnl.ResumeLayout(False)
        Me.DBConfig_Pnl.ResumeLayout(False)
        Me.DBConfig_Pnl.PerformLayout()
        Me.Control_Tsp.ResumeLayout(False)
        Me.Control_Tsp.PerformLayout()
        Me.OptionsOther_Pnl.ResumeLayout(False)
        Me.OptionsReports_Pnl.ResumeLayout(False)
        Me.OptionsEntries_Pnl.ResumeLayout(False)
        Me.OptionsEntries_Pnl.PerformLayout()
        Me.BackupRestore_Pnl.ResumeLayout(False)
        Me.BackupRestore_Pnl.PerformLayout()
        Me.FiscalYear_Pnl.ResumeLayout(False)
        Me.FiscalYear_Pnl.PerformLayout()
        CType(Me.FYStatus_Dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OB_Pnl.ResumeLayout(False)
        Me.OB_Pnl.PerformLayout()
        Me.OBSelection_Pnl.ResumeLayout(False)
        Me.OBSelection_Pnl.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.OBDgv_Pnl.ResumeLayout(False)
        CType(Me.OB_Dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FYSettings_Pnl.ResumeLayout(False)
        Me.FYSettings_Pnl.PerformLayout()
        CType(Me.FY_Dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Customer_Pnl.ResumeLayout(False)
        Me.CustomerEntry_Pnl.ResumeLayout(False)
        Me.CustomerEntry_Pnl.PerformLayout()
        Me.CustControl_Tsp.ResumeLayout(False)
        Me.CustControl_Tsp.PerformLayout()
        Me.CustTV_Pnl.ResumeLayout(False)
        Me.CustTV_Pnl.PerformLayout()
        Me.CustTVNav_Pnl.ResumeLayout(False)
        Me.ImportCust_Pnl.ResumeLayout(False)
        Me.ImportCustInput_Pnl.ResumeLayout(False)
        Me.ImportCustInput_Pnl.PerformLayout()
        Me.ImportCustTV_Pnl.ResumeLayout(False)
        Me.ImportCustTV_Pnl.PerformLayout()
        Me.MainMenu_Pnl.ResumeLayout(False)
        Me.Options_Pnl.ResumeLayout(False)
        Me.Options_Pnl.PerformLayout()
        Me.Imports_Pnl.ResumeLayout(False)
        Me.Imports_Pnl.PerformLayout()
        Me.InitialSetup_Pnl.ResumeLayout(False)
        Me.InitialSetup_Pnl.PerformLayout()
        Me.First_Pnl.ResumeLayout(False)
        Me.First_Pnl.PerformLayout()
        CType(Me.ELLEVIOBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ELLEVIOBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ELLEVIOBindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ImportCustAcc_Btm As System.Windows.Forms.Button
    Friend WithEvents InitialSetup_Pnl As System.Windows.Forms.Panel
    Friend WithEvents DBConfig_Btm As System.Windows.Forms.Button
    Friend WithEvents CompanyInfo_Btm As System.Windows.Forms.Button
    Friend WithEvents First_Pnl As System.Windows.Forms.Panel
    Friend WithEvents InitialSetup_Btm As System.Windows.Forms.Button
    Friend WithEvents Options_Btm As System.Windows.Forms.Button
    Friend WithEvents FYSettings_Btm As System.Windows.Forms.Button
    Friend WithEvents Imports_Btm As System.Windows.Forms.Button
    Friend WithEvents Tools_Btm As System.Windows.Forms.Button
    Friend WithEvents Info_Lbl As System.Windows.Forms.Label
    Friend WithEvents Main_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Tools_Pnl As System.Windows.Forms.Panel
    Friend WithEvents CompanyInfo_Pnl As System.Windows.Forms.Panel
    Friend WithEvents COA_Pnl As System.Windows.Forms.Panel
    Friend WithEvents COA_TV_Pnl As System.Windows.Forms.Panel
    Friend WithEvents AccNav_Pnl As System.Windows.Forms.Panel
    Friend WithEvents COAEntry_Pnl As System.Windows.Forms.Panel
    Friend WithEvents COAControl_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents Accounts_Pnl As System.Windows.Forms.Panel
    Friend WithEvents MainBody_Pnl As System.Windows.Forms.Panel
    Friend WithEvents DBConfig_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Control_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents OptionsOther_Pnl As System.Windows.Forms.Panel
    Friend WithEvents OptionsReports_Pnl As System.Windows.Forms.Panel
    Friend WithEvents OptionsEntries_Pnl As System.Windows.Forms.Panel
    Friend WithEvents BackupRestore_Pnl As System.Windows.Forms.Panel
    Friend WithEvents FiscalYear_Pnl As System.Windows.Forms.Panel
    Friend WithEvents FYStatus_Dgv As System.Windows.Forms.DataGridView
    Friend WithEvents OB_Pnl As System.Windows.Forms.Panel
    Friend WithEvents OBSelection_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents OBDgv_Pnl As System.Windows.Forms.Panel
    Friend WithEvents OB_Dgv As System.Windows.Forms.DataGridView
    Friend WithEvents FYSettings_Pnl As System.Windows.Forms.Panel
    Friend WithEvents FY_Dgv As System.Windows.Forms.DataGridView
    Friend WithEvents Customer_Pnl As System.Windows.Forms.Panel
    Friend WithEvents CustomerEntry_Pnl As System.Windows.Forms.Panel
    Friend WithEvents CustControl_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents CustTV_Pnl As System.Windows.Forms.Panel
    Friend WithEvents CustTVNav_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ImportCust_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ImportCustInput_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ImportCustTV_Pnl As System.Windows.Forms.Panel
    Friend WithEvents MainMenu_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Options_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Imports_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ELLEVIOBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ELLEVIOBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents ELLEVIOBindingSource2 As System.Windows.Forms.BindingSource

End Class
