Partial Class Control_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Control_Frm))
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(21, 254)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(205, 20)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Select the restore file"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BrowseBackup_Btm
        '
        Me.BrowseBackup_Btm.BackColor = System.Drawing.Color.Silver
        Me.BrowseBackup_Btm.FlatAppearance.BorderSize = 0
        Me.BrowseBackup_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BrowseBackup_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BrowseBackup_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseBackup_Btm.ForeColor = System.Drawing.Color.Black
        Me.BrowseBackup_Btm.Location = New System.Drawing.Point(495, 68)
        Me.BrowseBackup_Btm.Name = "BrowseBackup_Btm"
        Me.BrowseBackup_Btm.Size = New System.Drawing.Size(56, 20)
        Me.BrowseBackup_Btm.TabIndex = 2
        Me.BrowseBackup_Btm.Text = "Browse"
        Me.BrowseBackup_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BrowseBackup_Btm.UseVisualStyleBackColor = False
        '
        'BackupFolder_Txt
        '
        Me.BackupFolder_Txt.Enabled = False
        Me.BackupFolder_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackupFolder_Txt.Location = New System.Drawing.Point(225, 68)
        Me.BackupFolder_Txt.Name = "BackupFolder_Txt"
        Me.BackupFolder_Txt.ReadOnly = True
        Me.BackupFolder_Txt.Size = New System.Drawing.Size(270, 20)
        Me.BackupFolder_Txt.TabIndex = 1
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(10, 222)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(249, 20)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "Restore"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Silver
        Me.Label21.Location = New System.Drawing.Point(10, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(145, 20)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "Backup"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label30.Location = New System.Drawing.Point(21, 300)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(530, 61)
        Me.Label30.TabIndex = 59
        Me.Label30.Text = resources.GetString("Label30.Text")
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label31.Location = New System.Drawing.Point(21, 106)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(530, 23)
        Me.Label31.TabIndex = 58
        Me.Label31.Text = "Backup your data in a specified location (preferably in an external storage)"
        '
        'Restore_Btm
        '
        Me.Restore_Btm.BackColor = System.Drawing.Color.Silver
        Me.Restore_Btm.Enabled = False
        Me.Restore_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Restore_Btm.FlatAppearance.BorderSize = 0
        Me.Restore_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Restore_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Restore_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Restore_Btm.ForeColor = System.Drawing.Color.Black
        Me.Restore_Btm.Image = CType(resources.GetObject("Restore_Btm.Image"), System.Drawing.Image)
        Me.Restore_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Restore_Btm.Location = New System.Drawing.Point(591, 244)
        Me.Restore_Btm.Name = "Restore_Btm"
        Me.Restore_Btm.Size = New System.Drawing.Size(90, 38)
        Me.Restore_Btm.TabIndex = 6
        Me.Restore_Btm.Text = "Restore"
        Me.Restore_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Restore_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Restore_Btm.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(21, 68)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(205, 20)
        Me.Label33.TabIndex = 53
        Me.Label33.Text = "Select a location to backup the data"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Backup_Btm
        '
        Me.Backup_Btm.AutoSize = True
        Me.Backup_Btm.BackColor = System.Drawing.Color.Silver
        Me.Backup_Btm.Enabled = False
        Me.Backup_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Backup_Btm.FlatAppearance.BorderSize = 0
        Me.Backup_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Backup_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Backup_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Backup_Btm.ForeColor = System.Drawing.Color.Black
        Me.Backup_Btm.Image = CType(resources.GetObject("Backup_Btm.Image"), System.Drawing.Image)
        Me.Backup_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Backup_Btm.Location = New System.Drawing.Point(591, 58)
        Me.Backup_Btm.Name = "Backup_Btm"
        Me.Backup_Btm.Size = New System.Drawing.Size(90, 38)
        Me.Backup_Btm.TabIndex = 3
        Me.Backup_Btm.Text = "Backup"
        Me.Backup_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Backup_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Backup_Btm.UseVisualStyleBackColor = False
        '
        'FiscalYear_Pnl
        '
        Me.FiscalYear_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FiscalYear_Pnl.Controls.Add(Me.Label18)
        Me.FiscalYear_Pnl.Controls.Add(Me.Label10)
        Me.FiscalYear_Pnl.Controls.Add(Me.Label9)
        Me.FiscalYear_Pnl.Controls.Add(Me.Label8)
        Me.FiscalYear_Pnl.Controls.Add(Me.Label7)
        Me.FiscalYear_Pnl.Controls.Add(Me.FYClosing_Cbx)
        Me.FiscalYear_Pnl.Controls.Add(Me.Label3)
        Me.FiscalYear_Pnl.Controls.Add(Me.FYClose_Btm)
        Me.FiscalYear_Pnl.Controls.Add(Me.FYActivation_Cbx)
        Me.FiscalYear_Pnl.Controls.Add(Me.Label1)
        Me.FiscalYear_Pnl.Controls.Add(Me.FYStatus_Dgv)
        Me.FiscalYear_Pnl.Controls.Add(Me.FYActivation_Btm)
        Me.FiscalYear_Pnl.Location = New System.Drawing.Point(1188, 555)
        Me.FiscalYear_Pnl.Name = "FiscalYear_Pnl"
        Me.FiscalYear_Pnl.Size = New System.Drawing.Size(1172, 569)
        Me.FiscalYear_Pnl.TabIndex = 39
        Me.FiscalYear_Pnl.Visible = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label18.Location = New System.Drawing.Point(521, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(457, 17)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Press on the buttons in last column 'Lock/Unlock' to disable/enable posting entri" & _
    "es to a fiscal year"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(20, 222)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(249, 20)
        Me.Label10.TabIndex = 61
        Me.Label10.Text = "Year End Balances Carry Forward"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(20, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(145, 20)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "Fiscal Years: Activation"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label8.Location = New System.Drawing.Point(30, 300)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(474, 126)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label7.Location = New System.Drawing.Point(30, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(474, 64)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "Activating a fiscal year is required only once for each year and it will make thi" & _
    "s fiscal year available for posting entries." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This activation will " & _
    "not result in closing of the previous fiscal year."
        '
        'FYClosing_Cbx
        '
        Me.FYClosing_Cbx.BackColor = System.Drawing.Color.White
        Me.FYClosing_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FYClosing_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FYClosing_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FYClosing_Cbx.ForeColor = System.Drawing.Color.Black
        Me.FYClosing_Cbx.FormattingEnabled = True
        Me.FYClosing_Cbx.Location = New System.Drawing.Point(300, 255)
        Me.FYClosing_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.FYClosing_Cbx.Name = "FYClosing_Cbx"
        Me.FYClosing_Cbx.Size = New System.Drawing.Size(88, 23)
        Me.FYClosing_Cbx.TabIndex = 57
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(30, 254)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(278, 20)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Fiscal Years Available For Balances Carry Forward"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FYClose_Btm
        '
        Me.FYClose_Btm.BackColor = System.Drawing.Color.Silver
        Me.FYClose_Btm.Enabled = False
        Me.FYClose_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.FYClose_Btm.FlatAppearance.BorderSize = 0
        Me.FYClose_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.FYClose_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FYClose_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FYClose_Btm.ForeColor = System.Drawing.Color.Black
        Me.FYClose_Btm.Image = CType(resources.GetObject("FYClose_Btm.Image"), System.Drawing.Image)
        Me.FYClose_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FYClose_Btm.Location = New System.Drawing.Point(406, 247)
        Me.FYClose_Btm.Name = "FYClose_Btm"
        Me.FYClose_Btm.Size = New System.Drawing.Size(90, 38)
        Me.FYClose_Btm.TabIndex = 55
        Me.FYClose_Btm.Text = "Run"
        Me.FYClose_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FYClose_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.FYClose_Btm.UseVisualStyleBackColor = False
        '
        'FYActivation_Cbx
        '
        Me.FYActivation_Cbx.BackColor = System.Drawing.Color.White
        Me.FYActivation_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FYActivation_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FYActivation_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FYActivation_Cbx.ForeColor = System.Drawing.Color.Black
        Me.FYActivation_Cbx.FormattingEnabled = True
        Me.FYActivation_Cbx.Location = New System.Drawing.Point(300, 69)
        Me.FYActivation_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.FYActivation_Cbx.Name = "FYActivation_Cbx"
        Me.FYActivation_Cbx.Size = New System.Drawing.Size(88, 23)
        Me.FYActivation_Cbx.TabIndex = 54
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(30, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(238, 20)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Fiscal Years: Available For Activation"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FYStatus_Dgv
        '
        Me.FYStatus_Dgv.AllowUserToAddRows = False
        Me.FYStatus_Dgv.AllowUserToDeleteRows = False
        Me.FYStatus_Dgv.AllowUserToResizeColumns = False
        Me.FYStatus_Dgv.AllowUserToResizeRows = False
        Me.FYStatus_Dgv.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FYStatus_Dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FYStatus_Dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.FYStatus_Dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FYStatus_Dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.OB_CF, Me.OB_Refresh, Me.Status, Me.Lock})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FYStatus_Dgv.DefaultCellStyle = DataGridViewCellStyle17
        Me.FYStatus_Dgv.EnableHeadersVisualStyles = False
        Me.FYStatus_Dgv.GridColor = System.Drawing.SystemColors.HotTrack
        Me.FYStatus_Dgv.Location = New System.Drawing.Point(521, 77)
        Me.FYStatus_Dgv.MultiSelect = False
        Me.FYStatus_Dgv.Name = "FYStatus_Dgv"
        Me.FYStatus_Dgv.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FYStatus_Dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.FYStatus_Dgv.RowHeadersVisible = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        Me.FYStatus_Dgv.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.FYStatus_Dgv.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.FYStatus_Dgv.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FYStatus_Dgv.Size = New System.Drawing.Size(466, 330)
        Me.FYStatus_Dgv.TabIndex = 52
        Me.FYStatus_Dgv.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Year"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'OB_CF
        '
        Me.OB_CF.HeaderText = "O.B. Carried Forward"
        Me.OB_CF.Name = "OB_CF"
        Me.OB_CF.ReadOnly = True
        Me.OB_CF.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OB_CF.Width = 130
        '
        'OB_Refresh
        '
        Me.OB_Refresh.HeaderText = "O.B. Needs Refresh"
        Me.OB_Refresh.Name = "OB_Refresh"
        Me.OB_Refresh.ReadOnly = True
        Me.OB_Refresh.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OB_Refresh.Width = 120
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.Width = 75
        '
        'Lock
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Blue
        Me.Lock.DefaultCellStyle = DataGridViewCellStyle20
        Me.Lock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Lock.HeaderText = "Lock/Unlock"
        Me.Lock.Name = "Lock"
        Me.Lock.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lock.Width = 75
        '
        'FYActivation_Btm
        '
        Me.FYActivation_Btm.AutoSize = True
        Me.FYActivation_Btm.BackColor = System.Drawing.Color.Silver
        Me.FYActivation_Btm.Enabled = False
        Me.FYActivation_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.FYActivation_Btm.FlatAppearance.BorderSize = 0
        Me.FYActivation_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.FYActivation_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FYActivation_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FYActivation_Btm.ForeColor = System.Drawing.Color.Black
        Me.FYActivation_Btm.Image = CType(resources.GetObject("FYActivation_Btm.Image"), System.Drawing.Image)
        Me.FYActivation_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FYActivation_Btm.Location = New System.Drawing.Point(406, 61)
        Me.FYActivation_Btm.Name = "FYActivation_Btm"
        Me.FYActivation_Btm.Size = New System.Drawing.Size(90, 38)
        Me.FYActivation_Btm.TabIndex = 50
        Me.FYActivation_Btm.Text = "Activate"
        Me.FYActivation_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FYActivation_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.FYActivation_Btm.UseVisualStyleBackColor = False
        '
        'OB_Pnl
        '
        Me.OB_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OB_Pnl.Controls.Add(Me.OBRecordsPerc_Lbl)
        Me.OB_Pnl.Controls.Add(Me.OBSelection_Pnl)
        Me.OB_Pnl.Controls.Add(Me.OBDgv_Pnl)
        Me.OB_Pnl.Controls.Add(Me.Label14)
        Me.OB_Pnl.Controls.Add(Me.OBUploadInfo_Txt)
        Me.OB_Pnl.Location = New System.Drawing.Point(1201, 541)
        Me.OB_Pnl.Name = "OB_Pnl"
        Me.OB_Pnl.Size = New System.Drawing.Size(1264, 569)
        Me.OB_Pnl.TabIndex = 38
        Me.OB_Pnl.Visible = False
        '
        'OBRecordsPerc_Lbl
        '
        Me.OBRecordsPerc_Lbl.BackColor = System.Drawing.Color.Black
        Me.OBRecordsPerc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OBRecordsPerc_Lbl.ForeColor = System.Drawing.Color.White
        Me.OBRecordsPerc_Lbl.Location = New System.Drawing.Point(581, 470)
        Me.OBRecordsPerc_Lbl.Name = "OBRecordsPerc_Lbl"
        Me.OBRecordsPerc_Lbl.Size = New System.Drawing.Size(46, 23)
        Me.OBRecordsPerc_Lbl.TabIndex = 50
        Me.OBRecordsPerc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OBSelection_Pnl
        '
        Me.OBSelection_Pnl.BackColor = System.Drawing.Color.Transparent
        Me.OBSelection_Pnl.Controls.Add(Me.ToolStrip1)
        Me.OBSelection_Pnl.Controls.Add(Me.OBUploadFile_Btm)
        Me.OBSelection_Pnl.Controls.Add(Me.OBBrowse_Btm)
        Me.OBSelection_Pnl.Controls.Add(Me.Label16)
        Me.OBSelection_Pnl.Controls.Add(Me.OBUploadPath_Txt)
        Me.OBSelection_Pnl.Controls.Add(Me.OBYear_Cbx)
        Me.OBSelection_Pnl.Controls.Add(Me.Label15)
        Me.OBSelection_Pnl.Controls.Add(Me.Label12)
        Me.OBSelection_Pnl.Controls.Add(Me.Label13)
        Me.OBSelection_Pnl.Controls.Add(Me.OBMth_Cbx)
        Me.OBSelection_Pnl.Location = New System.Drawing.Point(0, 180)
        Me.OBSelection_Pnl.Name = "OBSelection_Pnl"
        Me.OBSelection_Pnl.Size = New System.Drawing.Size(535, 210)
        Me.OBSelection_Pnl.TabIndex = 62
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightGray
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OBCancel_Btm, Me.OBSave_Btm, Me.OBUpload_Btm})
        Me.ToolStrip1.Location = New System.Drawing.Point(194, 148)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(270, 50)
        Me.ToolStrip1.TabIndex = 101
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'OBCancel_Btm
        '
        Me.OBCancel_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.OBCancel_Btm.AutoSize = False
        Me.OBCancel_Btm.BackColor = System.Drawing.Color.LightGray
        Me.OBCancel_Btm.Enabled = False
        Me.OBCancel_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.OBCancel_Btm.ForeColor = System.Drawing.Color.Black
        Me.OBCancel_Btm.Image = My.Resources.Resources.Cancel_16
        Me.OBCancel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OBCancel_Btm.Margin = New System.Windows.Forms.Padding(3, 5, 5, 10)
        Me.OBCancel_Btm.Name = "OBCancel_Btm"
        Me.OBCancel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.OBCancel_Btm.Text = "Cancel"
        Me.OBCancel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'OBSave_Btm
        '
        Me.OBSave_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.OBSave_Btm.AutoSize = False
        Me.OBSave_Btm.BackColor = System.Drawing.Color.LightGray
        Me.OBSave_Btm.Enabled = False
        Me.OBSave_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.OBSave_Btm.ForeColor = System.Drawing.Color.Black
        Me.OBSave_Btm.Image = My.Resources.Resources.save_16
        Me.OBSave_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OBSave_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 10, 2)
        Me.OBSave_Btm.Name = "OBSave_Btm"
        Me.OBSave_Btm.Size = New System.Drawing.Size(50, 35)
        Me.OBSave_Btm.Text = "Save"
        Me.OBSave_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'OBUpload_Btm
        '
        Me.OBUpload_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.OBUpload_Btm.AutoSize = False
        Me.OBUpload_Btm.BackColor = System.Drawing.Color.LightGray
        Me.OBUpload_Btm.Enabled = False
        Me.OBUpload_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.OBUpload_Btm.ForeColor = System.Drawing.Color.Black
        Me.OBUpload_Btm.Image = My.Resources.Resources.edit_16
        Me.OBUpload_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OBUpload_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.OBUpload_Btm.Name = "OBUpload_Btm"
        Me.OBUpload_Btm.Size = New System.Drawing.Size(50, 35)
        Me.OBUpload_Btm.Text = "Upload"
        Me.OBUpload_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'OBUploadFile_Btm
        '
        Me.OBUploadFile_Btm.BackColor = System.Drawing.Color.Silver
        Me.OBUploadFile_Btm.Enabled = False
        Me.OBUploadFile_Btm.FlatAppearance.BorderSize = 0
        Me.OBUploadFile_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.OBUploadFile_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OBUploadFile_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OBUploadFile_Btm.ForeColor = System.Drawing.Color.Black
        Me.OBUploadFile_Btm.Location = New System.Drawing.Point(194, 10)
        Me.OBUploadFile_Btm.Name = "OBUploadFile_Btm"
        Me.OBUploadFile_Btm.Size = New System.Drawing.Size(98, 34)
        Me.OBUploadFile_Btm.TabIndex = 1
        Me.OBUploadFile_Btm.Text = "&Open Upload File"
        Me.OBUploadFile_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OBUploadFile_Btm.UseVisualStyleBackColor = False
        '
        'OBBrowse_Btm
        '
        Me.OBBrowse_Btm.BackColor = System.Drawing.Color.Silver
        Me.OBBrowse_Btm.Enabled = False
        Me.OBBrowse_Btm.FlatAppearance.BorderSize = 0
        Me.OBBrowse_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.OBBrowse_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OBBrowse_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OBBrowse_Btm.ForeColor = System.Drawing.Color.Black
        Me.OBBrowse_Btm.Location = New System.Drawing.Point(464, 115)
        Me.OBBrowse_Btm.Name = "OBBrowse_Btm"
        Me.OBBrowse_Btm.Size = New System.Drawing.Size(56, 20)
        Me.OBBrowse_Btm.TabIndex = 5
        Me.OBBrowse_Btm.Text = "Browse"
        Me.OBBrowse_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OBBrowse_Btm.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(316, 60)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 17)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Year"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OBUploadPath_Txt
        '
        Me.OBUploadPath_Txt.Enabled = False
        Me.OBUploadPath_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OBUploadPath_Txt.Location = New System.Drawing.Point(194, 115)
        Me.OBUploadPath_Txt.Name = "OBUploadPath_Txt"
        Me.OBUploadPath_Txt.ReadOnly = True
        Me.OBUploadPath_Txt.Size = New System.Drawing.Size(270, 20)
        Me.OBUploadPath_Txt.TabIndex = 4
        '
        'OBYear_Cbx
        '
        Me.OBYear_Cbx.BackColor = System.Drawing.Color.White
        Me.OBYear_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OBYear_Cbx.Enabled = False
        Me.OBYear_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OBYear_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OBYear_Cbx.ForeColor = System.Drawing.Color.Black
        Me.OBYear_Cbx.FormattingEnabled = True
        Me.OBYear_Cbx.Location = New System.Drawing.Point(315, 81)
        Me.OBYear_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.OBYear_Cbx.Name = "OBYear_Cbx"
        Me.OBYear_Cbx.Size = New System.Drawing.Size(105, 21)
        Me.OBYear_Cbx.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(20, 117)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(143, 17)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Upload Balances"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(195, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 17)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "Month"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(20, 83)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 17)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Balances at the begining of"
        '
        'OBMth_Cbx
        '
        Me.OBMth_Cbx.BackColor = System.Drawing.Color.White
        Me.OBMth_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OBMth_Cbx.Enabled = False
        Me.OBMth_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OBMth_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OBMth_Cbx.ForeColor = System.Drawing.Color.Black
        Me.OBMth_Cbx.FormattingEnabled = True
        Me.OBMth_Cbx.Location = New System.Drawing.Point(194, 81)
        Me.OBMth_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.OBMth_Cbx.Name = "OBMth_Cbx"
        Me.OBMth_Cbx.Size = New System.Drawing.Size(105, 21)
        Me.OBMth_Cbx.TabIndex = 2
        '
        'OBDgv_Pnl
        '
        Me.OBDgv_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OBDgv_Pnl.Controls.Add(Me.OBEdit_Btm)
        Me.OBDgv_Pnl.Controls.Add(Me.BSCheck_Lbl)
        Me.OBDgv_Pnl.Controls.Add(Me.BalanceCheck_Lbl)
        Me.OBDgv_Pnl.Controls.Add(Me.OBZeroSuppression_Chx)
        Me.OBDgv_Pnl.Controls.Add(Me.OBExportToExcel_Btm)
        Me.OBDgv_Pnl.Controls.Add(Me.OB_Dgv)
        Me.OBDgv_Pnl.ForeColor = System.Drawing.Color.Transparent
        Me.OBDgv_Pnl.Location = New System.Drawing.Point(799, 12)
        Me.OBDgv_Pnl.Name = "OBDgv_Pnl"
        Me.OBDgv_Pnl.Size = New System.Drawing.Size(398, 534)
        Me.OBDgv_Pnl.TabIndex = 57
        '
        'OBEdit_Btm
        '
        Me.OBEdit_Btm.BackColor = System.Drawing.Color.Bisque
        Me.OBEdit_Btm.Enabled = False
        Me.OBEdit_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.OBEdit_Btm.FlatAppearance.BorderSize = 0
        Me.OBEdit_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.OBEdit_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OBEdit_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OBEdit_Btm.ForeColor = System.Drawing.Color.Black
        Me.OBEdit_Btm.Image = CType(resources.GetObject("OBEdit_Btm.Image"), System.Drawing.Image)
        Me.OBEdit_Btm.Location = New System.Drawing.Point(15, 487)
        Me.OBEdit_Btm.Name = "OBEdit_Btm"
        Me.OBEdit_Btm.Size = New System.Drawing.Size(65, 30)
        Me.OBEdit_Btm.TabIndex = 11
        Me.OBEdit_Btm.Text = "&Edit"
        Me.OBEdit_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.OBEdit_Btm.UseVisualStyleBackColor = False
        '
        'BSCheck_Lbl
        '
        Me.BSCheck_Lbl.BackColor = System.Drawing.Color.White
        Me.BSCheck_Lbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BSCheck_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSCheck_Lbl.ForeColor = System.Drawing.Color.White
        Me.BSCheck_Lbl.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BSCheck_Lbl.Location = New System.Drawing.Point(277, 459)
        Me.BSCheck_Lbl.Name = "BSCheck_Lbl"
        Me.BSCheck_Lbl.Size = New System.Drawing.Size(100, 20)
        Me.BSCheck_Lbl.TabIndex = 66
        Me.BSCheck_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BalanceCheck_Lbl
        '
        Me.BalanceCheck_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BalanceCheck_Lbl.ForeColor = System.Drawing.Color.White
        Me.BalanceCheck_Lbl.Location = New System.Drawing.Point(10, 459)
        Me.BalanceCheck_Lbl.Name = "BalanceCheck_Lbl"
        Me.BalanceCheck_Lbl.Size = New System.Drawing.Size(232, 20)
        Me.BalanceCheck_Lbl.TabIndex = 65
        Me.BalanceCheck_Lbl.Text = "Balance Check (Assets - Liabilities and Equity)"
        '
        'OBZeroSuppression_Chx
        '
        Me.OBZeroSuppression_Chx.BackColor = System.Drawing.Color.Transparent
        Me.OBZeroSuppression_Chx.Enabled = False
        Me.OBZeroSuppression_Chx.ForeColor = System.Drawing.Color.White
        Me.OBZeroSuppression_Chx.Location = New System.Drawing.Point(234, 490)
        Me.OBZeroSuppression_Chx.Name = "OBZeroSuppression_Chx"
        Me.OBZeroSuppression_Chx.Size = New System.Drawing.Size(148, 30)
        Me.OBZeroSuppression_Chx.TabIndex = 9
        Me.OBZeroSuppression_Chx.Text = "Suppress Zero Accounts"
        Me.OBZeroSuppression_Chx.UseVisualStyleBackColor = False
        '
        'OBExportToExcel_Btm
        '
        Me.OBExportToExcel_Btm.BackColor = System.Drawing.Color.Silver
        Me.OBExportToExcel_Btm.Enabled = False
        Me.OBExportToExcel_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.OBExportToExcel_Btm.FlatAppearance.BorderSize = 0
        Me.OBExportToExcel_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.OBExportToExcel_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OBExportToExcel_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OBExportToExcel_Btm.ForeColor = System.Drawing.Color.Black
        Me.OBExportToExcel_Btm.Location = New System.Drawing.Point(104, 490)
        Me.OBExportToExcel_Btm.Name = "OBExportToExcel_Btm"
        Me.OBExportToExcel_Btm.Size = New System.Drawing.Size(93, 30)
        Me.OBExportToExcel_Btm.TabIndex = 10
        Me.OBExportToExcel_Btm.Text = "Export to Excel"
        Me.OBExportToExcel_Btm.UseVisualStyleBackColor = False
        '
        'OB_Dgv
        '
        Me.OB_Dgv.AllowUserToAddRows = False
        Me.OB_Dgv.AllowUserToDeleteRows = False
        Me.OB_Dgv.AllowUserToResizeColumns = False
        Me.OB_Dgv.AllowUserToResizeRows = False
        Me.OB_Dgv.BackgroundColor = System.Drawing.Color.Black
        Me.OB_Dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OB_Dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.OB_Dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.OB_Dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Acc_ID, Me.Account, Me.OB})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OB_Dgv.DefaultCellStyle = DataGridViewCellStyle22
        Me.OB_Dgv.EnableHeadersVisualStyles = False
        Me.OB_Dgv.GridColor = System.Drawing.Color.Blue
        Me.OB_Dgv.Location = New System.Drawing.Point(0, 0)
        Me.OB_Dgv.MultiSelect = False
        Me.OB_Dgv.Name = "OB_Dgv"
        Me.OB_Dgv.ReadOnly = True
        Me.OB_Dgv.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OB_Dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.OB_Dgv.RowHeadersVisible = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.White
        Me.OB_Dgv.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.OB_Dgv.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.OB_Dgv.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OB_Dgv.Size = New System.Drawing.Size(393, 446)
        Me.OB_Dgv.TabIndex = 56
        Me.OB_Dgv.TabStop = False
        '
        'Acc_ID
        '
        Me.Acc_ID.HeaderText = "Account No."
        Me.Acc_ID.Name = "Acc_ID"
        Me.Acc_ID.ReadOnly = True
        Me.Acc_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Acc_ID.Width = 75
        '
        'Account
        '
        Me.Account.HeaderText = "Account Name"
        Me.Account.Name = "Account"
        Me.Account.ReadOnly = True
        Me.Account.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Account.Width = 200
        '
        'OB
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.White
        Me.OB.DefaultCellStyle = DataGridViewCellStyle25
        Me.OB.HeaderText = "Opening Balance"
        Me.OB.Name = "OB"
        Me.OB.ReadOnly = True
        Me.OB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label14.Location = New System.Drawing.Point(20, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(639, 161)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'OBUploadInfo_Txt
        '
        Me.OBUploadInfo_Txt.BackColor = System.Drawing.Color.Black
        Me.OBUploadInfo_Txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OBUploadInfo_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OBUploadInfo_Txt.ForeColor = System.Drawing.Color.White
        Me.OBUploadInfo_Txt.Location = New System.Drawing.Point(0, 457)
        Me.OBUploadInfo_Txt.Multiline = True
        Me.OBUploadInfo_Txt.Name = "OBUploadInfo_Txt"
        Me.OBUploadInfo_Txt.ReadOnly = True
        Me.OBUploadInfo_Txt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OBUploadInfo_Txt.Size = New System.Drawing.Size(670, 91)
        Me.OBUploadInfo_Txt.TabIndex = 51
        '
        'FYSettings_Pnl
        '
        Me.FYSettings_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FYSettings_Pnl.Controls.Add(Me.FirstYear_Cbx)
        Me.FYSettings_Pnl.Controls.Add(Me.Label17)
        Me.FYSettings_Pnl.Controls.Add(Me.FY_Dgv)
        Me.FYSettings_Pnl.Controls.Add(Me.SaveFY_Btm)
        Me.FYSettings_Pnl.Controls.Add(Me.FirstMonth_Cbx)
        Me.FYSettings_Pnl.Controls.Add(Me.Label11)
        Me.FYSettings_Pnl.Location = New System.Drawing.Point(1253, 460)
        Me.FYSettings_Pnl.Name = "FYSettings_Pnl"
        Me.FYSettings_Pnl.Size = New System.Drawing.Size(1172, 569)
        Me.FYSettings_Pnl.TabIndex = 37
        Me.FYSettings_Pnl.Visible = False
        '
        'FirstYear_Cbx
        '
        Me.FirstYear_Cbx.BackColor = System.Drawing.Color.White
        Me.FirstYear_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FirstYear_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FirstYear_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstYear_Cbx.ForeColor = System.Drawing.Color.Black
        Me.FirstYear_Cbx.FormattingEnabled = True
        Me.FirstYear_Cbx.Location = New System.Drawing.Point(270, 71)
        Me.FirstYear_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.FirstYear_Cbx.Name = "FirstYear_Cbx"
        Me.FirstYear_Cbx.Size = New System.Drawing.Size(100, 23)
        Me.FirstYear_Cbx.TabIndex = 54
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(20, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(241, 20)
        Me.Label17.TabIndex = 53
        Me.Label17.Text = "First Fiscal Year using ELLEVIO"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FY_Dgv
        '
        Me.FY_Dgv.AllowUserToAddRows = False
        Me.FY_Dgv.AllowUserToDeleteRows = False
        Me.FY_Dgv.AllowUserToResizeColumns = False
        Me.FY_Dgv.AllowUserToResizeRows = False
        Me.FY_Dgv.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FY_Dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.FY_Dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FY_Dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MonthIndex, Me.Month, Me.H1H2, Me.Quarter})
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FY_Dgv.DefaultCellStyle = DataGridViewCellStyle27
        Me.FY_Dgv.EnableHeadersVisualStyles = False
        Me.FY_Dgv.GridColor = System.Drawing.SystemColors.HotTrack
        Me.FY_Dgv.Location = New System.Drawing.Point(270, 113)
        Me.FY_Dgv.MultiSelect = False
        Me.FY_Dgv.Name = "FY_Dgv"
        Me.FY_Dgv.ReadOnly = True
        Me.FY_Dgv.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FY_Dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.FY_Dgv.RowHeadersVisible = False
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.White
        Me.FY_Dgv.RowsDefaultCellStyle = DataGridViewCellStyle29
        Me.FY_Dgv.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.FY_Dgv.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FY_Dgv.Size = New System.Drawing.Size(284, 287)
        Me.FY_Dgv.TabIndex = 52
        Me.FY_Dgv.TabStop = False
        '
        'MonthIndex
        '
        Me.MonthIndex.HeaderText = "Month #"
        Me.MonthIndex.Name = "MonthIndex"
        Me.MonthIndex.ReadOnly = True
        Me.MonthIndex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MonthIndex.Width = 60
        '
        'Month
        '
        Me.Month.HeaderText = "Month"
        Me.Month.Name = "Month"
        Me.Month.ReadOnly = True
        Me.Month.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Month.Width = 50
        '
        'H1H2
        '
        Me.H1H2.HeaderText = "H1 / H2 (half year)"
        Me.H1H2.Name = "H1H2"
        Me.H1H2.ReadOnly = True
        Me.H1H2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.H1H2.Width = 120
        '
        'Quarter
        '
        Me.Quarter.HeaderText = "Quarter"
        Me.Quarter.Name = "Quarter"
        Me.Quarter.ReadOnly = True
        Me.Quarter.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Quarter.Width = 50
        '
        'SaveFY_Btm
        '
        Me.SaveFY_Btm.AutoSize = True
        Me.SaveFY_Btm.BackColor = System.Drawing.Color.Silver
        Me.SaveFY_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.SaveFY_Btm.FlatAppearance.BorderSize = 0
        Me.SaveFY_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SaveFY_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SaveFY_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveFY_Btm.ForeColor = System.Drawing.Color.Black
        Me.SaveFY_Btm.Image = CType(resources.GetObject("SaveFY_Btm.Image"), System.Drawing.Image)
        Me.SaveFY_Btm.Location = New System.Drawing.Point(417, 41)
        Me.SaveFY_Btm.Name = "SaveFY_Btm"
        Me.SaveFY_Btm.Size = New System.Drawing.Size(75, 40)
        Me.SaveFY_Btm.TabIndex = 50
        Me.SaveFY_Btm.Text = "&Save"
        Me.SaveFY_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.SaveFY_Btm.UseVisualStyleBackColor = False
        '
        'FirstMonth_Cbx
        '
        Me.FirstMonth_Cbx.BackColor = System.Drawing.Color.White
        Me.FirstMonth_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FirstMonth_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FirstMonth_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstMonth_Cbx.ForeColor = System.Drawing.Color.Black
        Me.FirstMonth_Cbx.FormattingEnabled = True
        Me.FirstMonth_Cbx.Items.AddRange(New Object() {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"})
        Me.FirstMonth_Cbx.Location = New System.Drawing.Point(270, 29)
        Me.FirstMonth_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.FirstMonth_Cbx.Name = "FirstMonth_Cbx"
        Me.FirstMonth_Cbx.Size = New System.Drawing.Size(100, 23)
        Me.FirstMonth_Cbx.TabIndex = 49
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(20, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(241, 20)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "First month of the company's fiscal year"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Customer_Pnl
        '
        Me.Customer_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Customer_Pnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Customer_Pnl.Controls.Add(Me.CustomerEntry_Pnl)
        Me.Customer_Pnl.Controls.Add(Me.CustTV_Pnl)
        Me.Customer_Pnl.Location = New System.Drawing.Point(1178, 573)
        Me.Customer_Pnl.Name = "Customer_Pnl"
        Me.Customer_Pnl.Size = New System.Drawing.Size(1095, 936)
        Me.Customer_Pnl.TabIndex = 36
        Me.Customer_Pnl.Visible = False
        '
        'CustomerEntry_Pnl
        '
        Me.CustomerEntry_Pnl.BackColor = System.Drawing.Color.Transparent
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustControl_Tsp)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustFaxNo_Mdt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustFaxNo_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustPhoneNo_Mdt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustPhoneNo_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCountry_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCountry_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustAddress_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustZipCode_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustZipCode_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCity_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCity_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustStreet_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustStreet_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustomerID_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustomerID_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCompanyName_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCompanyName_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCategory_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustAccID_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.Label2)
        Me.CustomerEntry_Pnl.Controls.Add(Me.Label5)
    End Sub

End Class
