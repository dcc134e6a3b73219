Partial Class Control_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Control_Frm))
        Me.StatType_Lbl.Location = New System.Drawing.Point(20, 21)
        Me.StatType_Lbl.Name = "StatType_Lbl"
        Me.StatType_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.StatType_Lbl.TabIndex = 66
        Me.StatType_Lbl.Text = "Account Type"
        Me.StatType_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Category_Lbl1
        '
        Me.Category_Lbl1.BackColor = System.Drawing.Color.Transparent
        Me.Category_Lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category_Lbl1.ForeColor = System.Drawing.Color.White
        Me.Category_Lbl1.Location = New System.Drawing.Point(400, 199)
        Me.Category_Lbl1.Name = "Category_Lbl1"
        Me.Category_Lbl1.Size = New System.Drawing.Size(95, 20)
        Me.Category_Lbl1.TabIndex = 64
        Me.Category_Lbl1.Text = "Category"
        Me.Category_Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Account_Txt
        '
        Me.Account_Txt.BackColor = System.Drawing.Color.Lavender
        Me.Account_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Account_Txt.ForeColor = System.Drawing.Color.Black
        Me.Account_Txt.Location = New System.Drawing.Point(175, 113)
        Me.Account_Txt.MaxLength = 75
        Me.Account_Txt.Name = "Account_Txt"
        Me.Account_Txt.ReadOnly = True
        Me.Account_Txt.Size = New System.Drawing.Size(459, 20)
        Me.Account_Txt.TabIndex = 52
        '
        'Stat_Type_Lst
        '
        Me.Stat_Type_Lst.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Stat_Type_Lst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat_Type_Lst.ForeColor = System.Drawing.Color.Black
        Me.Stat_Type_Lst.FormattingEnabled = True
        Me.Stat_Type_Lst.Items.AddRange(New Object() {"Balance Sheet", "Profit & Loss"})
        Me.Stat_Type_Lst.Location = New System.Drawing.Point(175, 21)
        Me.Stat_Type_Lst.Name = "Stat_Type_Lst"
        Me.Stat_Type_Lst.Size = New System.Drawing.Size(129, 30)
        Me.Stat_Type_Lst.TabIndex = 46
        '
        'AccID_Lbl
        '
        Me.AccID_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.AccID_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccID_Lbl.ForeColor = System.Drawing.Color.White
        Me.AccID_Lbl.Location = New System.Drawing.Point(20, 80)
        Me.AccID_Lbl.Name = "AccID_Lbl"
        Me.AccID_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.AccID_Lbl.TabIndex = 44
        Me.AccID_Lbl.Text = "Account ID"
        Me.AccID_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LineType_Lbl
        '
        Me.LineType_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.LineType_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LineType_Lbl.ForeColor = System.Drawing.Color.White
        Me.LineType_Lbl.Location = New System.Drawing.Point(20, 200)
        Me.LineType_Lbl.Name = "LineType_Lbl"
        Me.LineType_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.LineType_Lbl.TabIndex = 34
        Me.LineType_Lbl.Text = "Line Type"
        Me.LineType_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Parent_Lbl
        '
        Me.Parent_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Parent_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parent_Lbl.ForeColor = System.Drawing.Color.White
        Me.Parent_Lbl.Location = New System.Drawing.Point(20, 236)
        Me.Parent_Lbl.Name = "Parent_Lbl"
        Me.Parent_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.Parent_Lbl.TabIndex = 33
        Me.Parent_Lbl.Text = "Parent"
        Me.Parent_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Parent_Cbx
        '
        Me.Parent_Cbx.BackColor = System.Drawing.Color.Lavender
        Me.Parent_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Parent_Cbx.Enabled = False
        Me.Parent_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Parent_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parent_Cbx.ForeColor = System.Drawing.Color.Black
        Me.Parent_Cbx.FormattingEnabled = True
        Me.Parent_Cbx.Location = New System.Drawing.Point(175, 236)
        Me.Parent_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.Parent_Cbx.Name = "Parent_Cbx"
        Me.Parent_Cbx.Size = New System.Drawing.Size(209, 21)
        Me.Parent_Cbx.TabIndex = 55
        '
        'Account_Lbl
        '
        Me.Account_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Account_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Account_Lbl.ForeColor = System.Drawing.Color.White
        Me.Account_Lbl.Location = New System.Drawing.Point(20, 113)
        Me.Account_Lbl.Name = "Account_Lbl"
        Me.Account_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.Account_Lbl.TabIndex = 32
        Me.Account_Lbl.Text = "Account Name"
        Me.Account_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Type_Cbx
        '
        Me.Type_Cbx.BackColor = System.Drawing.Color.Lavender
        Me.Type_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Type_Cbx.Enabled = False
        Me.Type_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Type_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Type_Cbx.ForeColor = System.Drawing.Color.Black
        Me.Type_Cbx.FormattingEnabled = True
        Me.Type_Cbx.Items.AddRange(New Object() {"Account", "Group"})
        Me.Type_Cbx.Location = New System.Drawing.Point(175, 200)
        Me.Type_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.Type_Cbx.Name = "Type_Cbx"
        Me.Type_Cbx.Size = New System.Drawing.Size(140, 21)
        Me.Type_Cbx.TabIndex = 54
        '
        'AccDesc_Lbl
        '
        Me.AccDesc_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.AccDesc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccDesc_Lbl.ForeColor = System.Drawing.Color.White
        Me.AccDesc_Lbl.Location = New System.Drawing.Point(20, 146)
        Me.AccDesc_Lbl.Name = "AccDesc_Lbl"
        Me.AccDesc_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.AccDesc_Lbl.TabIndex = 42
        Me.AccDesc_Lbl.Text = "Description"
        Me.AccDesc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AccDesc_Txt
        '
        Me.AccDesc_Txt.BackColor = System.Drawing.Color.Lavender
        Me.AccDesc_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccDesc_Txt.ForeColor = System.Drawing.Color.Black
        Me.AccDesc_Txt.Location = New System.Drawing.Point(175, 146)
        Me.AccDesc_Txt.MaxLength = 255
        Me.AccDesc_Txt.Multiline = True
        Me.AccDesc_Txt.Name = "AccDesc_Txt"
        Me.AccDesc_Txt.ReadOnly = True
        Me.AccDesc_Txt.Size = New System.Drawing.Size(459, 40)
        Me.AccDesc_Txt.TabIndex = 53
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LightIndicator_Osp})
        Me.ShapeContainer1.Size = New System.Drawing.Size(663, 350)
        Me.ShapeContainer1.TabIndex = 69
        Me.ShapeContainer1.TabStop = False
        '
        'LightIndicator_Osp
        '
        Me.LightIndicator_Osp.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.LightIndicator_Osp.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.LightIndicator_Osp.Enabled = False
        Me.LightIndicator_Osp.Location = New System.Drawing.Point(328, 26)
        Me.LightIndicator_Osp.Name = "OvalShape1"
        Me.LightIndicator_Osp.Size = New System.Drawing.Size(18, 18)
        '
        'Accounts_Pnl
        '
        Me.Accounts_Pnl.BackColor = System.Drawing.Color.Black
        Me.Accounts_Pnl.Controls.Add(Me.COA_Btm)
        Me.Accounts_Pnl.Controls.Add(Me.Customer_Btm)
        Me.Accounts_Pnl.Location = New System.Drawing.Point(282, 351)
        Me.Accounts_Pnl.Name = "Accounts_Pnl"
        Me.Accounts_Pnl.Size = New System.Drawing.Size(260, 379)
        Me.Accounts_Pnl.TabIndex = 22
        Me.Accounts_Pnl.Visible = False
        '
        'COA_Btm
        '
        Me.COA_Btm.AutoSize = True
        Me.COA_Btm.FlatAppearance.BorderSize = 0
        Me.COA_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.COA_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.COA_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COA_Btm.ForeColor = System.Drawing.Color.White
        Me.COA_Btm.Image = CType(resources.GetObject("COA_Btm.Image"), System.Drawing.Image)
        Me.COA_Btm.Location = New System.Drawing.Point(0, 0)
        Me.COA_Btm.Name = "COA_Btm"
        Me.COA_Btm.Size = New System.Drawing.Size(260, 100)
        Me.COA_Btm.TabIndex = 1
        Me.COA_Btm.Text = "Chart Of Accounts"
        Me.COA_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.COA_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.COA_Btm.UseVisualStyleBackColor = True
        '
        'Customer_Btm
        '
        Me.Customer_Btm.AutoSize = True
        Me.Customer_Btm.FlatAppearance.BorderSize = 0
        Me.Customer_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.Customer_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Customer_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Customer_Btm.ForeColor = System.Drawing.Color.White
        Me.Customer_Btm.Image = CType(resources.GetObject("Customer_Btm.Image"), System.Drawing.Image)
        Me.Customer_Btm.Location = New System.Drawing.Point(0, 100)
        Me.Customer_Btm.Name = "Customer_Btm"
        Me.Customer_Btm.Size = New System.Drawing.Size(260, 100)
        Me.Customer_Btm.TabIndex = 2
        Me.Customer_Btm.Text = "Customers"
        Me.Customer_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Customer_Btm.UseVisualStyleBackColor = True
        '
        'Main_Pnl
        '
        Me.Main_Pnl.BackColor = System.Drawing.Color.Black
        Me.Main_Pnl.Controls.Add(Me.MainBody_Pnl)
        Me.Main_Pnl.Controls.Add(Me.MainMenu_Pnl)
        Me.Main_Pnl.Controls.Add(Me.Info_Lbl)
        Me.Main_Pnl.Location = New System.Drawing.Point(12, 12)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1584, 624)
        Me.Main_Pnl.TabIndex = 32
        '
        'MainBody_Pnl
        '
        Me.MainBody_Pnl.BackColor = System.Drawing.Color.Black
        Me.MainBody_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MainBody_Pnl.Controls.Add(Me.DBConfig_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.OptionsOther_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.OptionsReports_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.OptionsEntries_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.BackupRestore_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.FiscalYear_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.OB_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.FYSettings_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.CompanyInfo_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.Customer_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.COA_Pnl)
        Me.MainBody_Pnl.Controls.Add(Me.ImportCust_Pnl)
        Me.MainBody_Pnl.Location = New System.Drawing.Point(39, 1)
        Me.MainBody_Pnl.Name = "MainBody_Pnl"
        Me.MainBody_Pnl.Size = New System.Drawing.Size(1591, 673)
        Me.MainBody_Pnl.TabIndex = 36
        '
        'DBConfig_Pnl
        '
        Me.DBConfig_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DBConfig_Pnl.Controls.Add(Me.DBConnStatus_Lbl)
        Me.DBConfig_Pnl.Controls.Add(Me.Label23)
        Me.DBConfig_Pnl.Controls.Add(Me.Control_Tsp)
        Me.DBConfig_Pnl.Controls.Add(Me.DBNetwork_Rbt)
        Me.DBConfig_Pnl.Controls.Add(Me.DBLocal_Rbt)
        Me.DBConfig_Pnl.Controls.Add(Me.DBBrowse_Btm)
        Me.DBConfig_Pnl.Controls.Add(Me.DBFolder_Txt)
        Me.DBConfig_Pnl.Controls.Add(Me.Label45)
        Me.DBConfig_Pnl.Controls.Add(Me.Label47)
        Me.DBConfig_Pnl.Controls.Add(Me.Label48)
        Me.DBConfig_Pnl.Controls.Add(Me.ShapeContainer2)
        Me.DBConfig_Pnl.Location = New System.Drawing.Point(1293, 428)
        Me.DBConfig_Pnl.Name = "DBConfig_Pnl"
        Me.DBConfig_Pnl.Size = New System.Drawing.Size(1172, 569)
        Me.DBConfig_Pnl.TabIndex = 43
        Me.DBConfig_Pnl.Visible = False
        '
        'DBConnStatus_Lbl
        '
        Me.DBConnStatus_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.DBConnStatus_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBConnStatus_Lbl.ForeColor = System.Drawing.Color.White
        Me.DBConnStatus_Lbl.Location = New System.Drawing.Point(56, 66)
        Me.DBConnStatus_Lbl.Name = "DBConnStatus_Lbl"
        Me.DBConnStatus_Lbl.Size = New System.Drawing.Size(417, 20)
        Me.DBConnStatus_Lbl.TabIndex = 103
        Me.DBConnStatus_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(10, 33)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(145, 20)
        Me.Label23.TabIndex = 101
        Me.Label23.Text = "Connection Status"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Control_Tsp
        '
        Me.Control_Tsp.AutoSize = False
        Me.Control_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Control_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Control_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Control_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DBConfigCancel_Btm, Me.DBConfigSave_Btm, Me.DBConfigEdit_Btm})
        Me.Control_Tsp.Location = New System.Drawing.Point(314, 244)
        Me.Control_Tsp.Name = "Control_Tsp"
        Me.Control_Tsp.Size = New System.Drawing.Size(265, 50)
        Me.Control_Tsp.TabIndex = 100
        Me.Control_Tsp.TabStop = True
        Me.Control_Tsp.Text = "ToolStrip1"
        '
        'DBConfigCancel_Btm
        '
        Me.DBConfigCancel_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.DBConfigCancel_Btm.AutoSize = False
        Me.DBConfigCancel_Btm.BackColor = System.Drawing.Color.LightGray
        Me.DBConfigCancel_Btm.Enabled = False
        Me.DBConfigCancel_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.DBConfigCancel_Btm.ForeColor = System.Drawing.Color.Black
        Me.DBConfigCancel_Btm.Image = My.Resources.Resources.Cancel_16
        Me.DBConfigCancel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DBConfigCancel_Btm.Margin = New System.Windows.Forms.Padding(3, 5, 5, 10)
        Me.DBConfigCancel_Btm.Name = "DBConfigCancel_Btm"
        Me.DBConfigCancel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.DBConfigCancel_Btm.Text = "Cancel"
        Me.DBConfigCancel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'DBConfigSave_Btm
        '
        Me.DBConfigSave_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.DBConfigSave_Btm.AutoSize = False
        Me.DBConfigSave_Btm.BackColor = System.Drawing.Color.LightGray
        Me.DBConfigSave_Btm.Enabled = False
        Me.DBConfigSave_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.DBConfigSave_Btm.ForeColor = System.Drawing.Color.Black
        Me.DBConfigSave_Btm.Image = My.Resources.Resources.save_16
        Me.DBConfigSave_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DBConfigSave_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 10, 2)
        Me.DBConfigSave_Btm.Name = "DBConfigSave_Btm"
        Me.DBConfigSave_Btm.Size = New System.Drawing.Size(50, 35)
        Me.DBConfigSave_Btm.Text = "Save"
        Me.DBConfigSave_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'DBConfigEdit_Btm
        '
        Me.DBConfigEdit_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.DBConfigEdit_Btm.AutoSize = False
        Me.DBConfigEdit_Btm.BackColor = System.Drawing.Color.LightGray
        Me.DBConfigEdit_Btm.Enabled = False
        Me.DBConfigEdit_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.DBConfigEdit_Btm.ForeColor = System.Drawing.Color.Black
        Me.DBConfigEdit_Btm.Image = My.Resources.Resources.edit_16
        Me.DBConfigEdit_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DBConfigEdit_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.DBConfigEdit_Btm.Name = "DBConfigEdit_Btm"
        Me.DBConfigEdit_Btm.Size = New System.Drawing.Size(50, 35)
        Me.DBConfigEdit_Btm.Text = "Edit"
        Me.DBConfigEdit_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'DBNetwork_Rbt
        '
        Me.DBNetwork_Rbt.ForeColor = System.Drawing.Color.White
        Me.DBNetwork_Rbt.Location = New System.Drawing.Point(21, 170)
        Me.DBNetwork_Rbt.Name = "DBNetwork_Rbt"
        Me.DBNetwork_Rbt.Size = New System.Drawing.Size(170, 17)
        Me.DBNetwork_Rbt.TabIndex = 62
        Me.DBNetwork_Rbt.Text = "Network/Shared Folder"
        Me.DBNetwork_Rbt.UseVisualStyleBackColor = True
        '
        'DBLocal_Rbt
        '
        Me.DBLocal_Rbt.ForeColor = System.Drawing.Color.White
        Me.DBLocal_Rbt.Location = New System.Drawing.Point(21, 141)
        Me.DBLocal_Rbt.Name = "DBLocal_Rbt"
        Me.DBLocal_Rbt.Size = New System.Drawing.Size(170, 17)
        Me.DBLocal_Rbt.TabIndex = 61
        Me.DBLocal_Rbt.Text = "Local on this machine"
        Me.DBLocal_Rbt.UseVisualStyleBackColor = True
        '
        'DBBrowse_Btm
        '
        Me.DBBrowse_Btm.BackColor = System.Drawing.Color.Silver
        Me.DBBrowse_Btm.Enabled = False
        Me.DBBrowse_Btm.FlatAppearance.BorderSize = 0
        Me.DBBrowse_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DBBrowse_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DBBrowse_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBBrowse_Btm.ForeColor = System.Drawing.Color.Black
        Me.DBBrowse_Btm.Location = New System.Drawing.Point(616, 193)
        Me.DBBrowse_Btm.Name = "DBBrowse_Btm"
        Me.DBBrowse_Btm.Size = New System.Drawing.Size(56, 20)
        Me.DBBrowse_Btm.TabIndex = 2
        Me.DBBrowse_Btm.Text = "Browse"
        Me.DBBrowse_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DBBrowse_Btm.UseVisualStyleBackColor = False
        '
        'DBFolder_Txt
        '
        Me.DBFolder_Txt.Enabled = False
        Me.DBFolder_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBFolder_Txt.Location = New System.Drawing.Point(241, 193)
        Me.DBFolder_Txt.Name = "DBFolder_Txt"
        Me.DBFolder_Txt.ReadOnly = True
        Me.DBFolder_Txt.Size = New System.Drawing.Size(375, 20)
        Me.DBFolder_Txt.TabIndex = 1
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(10, 109)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(145, 20)
        Me.Label45.TabIndex = 60
        Me.Label45.Text = "Database Location"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label47.Location = New System.Drawing.Point(27, 337)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(750, 200)
        Me.Label47.TabIndex = 58
        Me.Label47.Text = resources.GetString("Label47.Text")
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(37, 193)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(205, 20)
        Me.Label48.TabIndex = 53
        Me.Label48.Text = "Select the network folder location"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.DBConnIndicator_Lbl})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1172, 569)
        Me.ShapeContainer2.TabIndex = 104
        Me.ShapeContainer2.TabStop = False
        '
        'DBConnIndicator_Lbl
        '
        Me.DBConnIndicator_Lbl.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.DBConnIndicator_Lbl.Location = New System.Drawing.Point(21, 66)
        Me.DBConnIndicator_Lbl.Name = "DBConnIndicator_Lbl"
        Me.DBConnIndicator_Lbl.Size = New System.Drawing.Size(18, 18)
        '
        'OptionsOther_Pnl
        '
        Me.OptionsOther_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OptionsOther_Pnl.Controls.Add(Me.VersionUpdate_Chx)
        Me.OptionsOther_Pnl.Controls.Add(Me.Label25)
        Me.OptionsOther_Pnl.Controls.Add(Me.ChartType_Cbx)
        Me.OptionsOther_Pnl.Controls.Add(Me.Label29)
        Me.OptionsOther_Pnl.Controls.Add(Me.Toolbar_Chx)
        Me.OptionsOther_Pnl.Controls.Add(Me.Statusbar_Chx)
        Me.OptionsOther_Pnl.Controls.Add(Me.Label40)
        Me.OptionsOther_Pnl.Controls.Add(Me.Enable3D_Chx)
        Me.OptionsOther_Pnl.Controls.Add(Me.Label41)
        Me.OptionsOther_Pnl.Location = New System.Drawing.Point(1311, 393)
        Me.OptionsOther_Pnl.Name = "OptionsOther_Pnl"
        Me.OptionsOther_Pnl.Size = New System.Drawing.Size(1172, 569)
        Me.OptionsOther_Pnl.TabIndex = 0
        Me.OptionsOther_Pnl.Visible = False
        '
        'VersionUpdate_Chx
        '
        Me.VersionUpdate_Chx.Checked = True
        Me.VersionUpdate_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VersionUpdate_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VersionUpdate_Chx.ForeColor = System.Drawing.Color.White
        Me.VersionUpdate_Chx.Location = New System.Drawing.Point(24, 235)
        Me.VersionUpdate_Chx.Name = "VersionUpdate_Chx"
        Me.VersionUpdate_Chx.Size = New System.Drawing.Size(356, 17)
        Me.VersionUpdate_Chx.TabIndex = 86
        Me.VersionUpdate_Chx.Text = "Automatically check for version update when ELLEVIO starts"
        Me.VersionUpdate_Chx.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Silver
        Me.Label25.Location = New System.Drawing.Point(10, 203)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(175, 20)
        Me.Label25.TabIndex = 87
        Me.Label25.Text = "Version Updates"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChartType_Cbx
        '
        Me.ChartType_Cbx.BackColor = System.Drawing.Color.White
        Me.ChartType_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChartType_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChartType_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChartType_Cbx.ForeColor = System.Drawing.Color.Black
        Me.ChartType_Cbx.FormattingEnabled = True
        Me.ChartType_Cbx.Items.AddRange(New Object() {"RangeColumn", "Range", "Area", "Bar", "Line", "Point", "BoxPlot", "Spline", "SplineArea", "SplineRange"})
        Me.ChartType_Cbx.Location = New System.Drawing.Point(155, 157)
        Me.ChartType_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.ChartType_Cbx.Name = "ChartType_Cbx"
        Me.ChartType_Cbx.Size = New System.Drawing.Size(113, 21)
        Me.ChartType_Cbx.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(21, 157)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(117, 17)
        Me.Label29.TabIndex = 85
        Me.Label29.Text = "- Drfault chart style"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Toolbar_Chx
        '
        Me.Toolbar_Chx.Checked = True
        Me.Toolbar_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Toolbar_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar_Chx.ForeColor = System.Drawing.Color.White
        Me.Toolbar_Chx.Location = New System.Drawing.Point(24, 46)
        Me.Toolbar_Chx.Name = "Toolbar_Chx"
        Me.Toolbar_Chx.Size = New System.Drawing.Size(100, 17)
        Me.Toolbar_Chx.TabIndex = 1
        Me.Toolbar_Chx.Text = "Page Toolbar"
        Me.Toolbar_Chx.UseVisualStyleBackColor = True
        '
        'Statusbar_Chx
        '
        Me.Statusbar_Chx.Checked = True
        Me.Statusbar_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Statusbar_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Statusbar_Chx.ForeColor = System.Drawing.Color.White
        Me.Statusbar_Chx.Location = New System.Drawing.Point(24, 69)
        Me.Statusbar_Chx.Name = "Statusbar_Chx"
        Me.Statusbar_Chx.Size = New System.Drawing.Size(76, 17)
        Me.Statusbar_Chx.TabIndex = 2
        Me.Statusbar_Chx.Text = "Statusbar"
        Me.Statusbar_Chx.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(10, 13)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(145, 20)
        Me.Label40.TabIndex = 70
        Me.Label40.Text = "View"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Enable3D_Chx
        '
        Me.Enable3D_Chx.Checked = True
        Me.Enable3D_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Enable3D_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enable3D_Chx.ForeColor = System.Drawing.Color.White
        Me.Enable3D_Chx.Location = New System.Drawing.Point(24, 135)
        Me.Enable3D_Chx.Name = "Enable3D_Chx"
        Me.Enable3D_Chx.Size = New System.Drawing.Size(143, 17)
        Me.Enable3D_Chx.TabIndex = 3
        Me.Enable3D_Chx.Text = "Enable 3D chart layout"
        Me.Enable3D_Chx.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(10, 103)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(175, 20)
        Me.Label41.TabIndex = 60
        Me.Label41.Text = "Charts"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptionsReports_Pnl
        '
        Me.OptionsReports_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OptionsReports_Pnl.Controls.Add(Me.ExpandLevel_Cbx)
        Me.OptionsReports_Pnl.Controls.Add(Me.Label24)
        Me.OptionsReports_Pnl.Controls.Add(Me.Decimals_Cbx)
        Me.OptionsReports_Pnl.Controls.Add(Me.Label26)
        Me.OptionsReports_Pnl.Controls.Add(Me.AutoRefresh_Chx)
        Me.OptionsReports_Pnl.Controls.Add(Me.Label27)
        Me.OptionsReports_Pnl.Controls.Add(Me.ExcludeZeros_Chx)
        Me.OptionsReports_Pnl.Controls.Add(Me.ShowAsCur_Chx)
        Me.OptionsReports_Pnl.Controls.Add(Me.Label28)
        Me.OptionsReports_Pnl.Location = New System.Drawing.Point(1235, 469)
        Me.OptionsReports_Pnl.Name = "OptionsReports_Pnl"
        Me.OptionsReports_Pnl.Size = New System.Drawing.Size(1172, 569)
        Me.OptionsReports_Pnl.TabIndex = 42
        Me.OptionsReports_Pnl.Visible = False
        '
        'ExpandLevel_Cbx
        '
        Me.ExpandLevel_Cbx.BackColor = System.Drawing.Color.Lavender
        Me.ExpandLevel_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExpandLevel_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExpandLevel_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpandLevel_Cbx.ForeColor = System.Drawing.Color.Black
        Me.ExpandLevel_Cbx.FormattingEnabled = True
        Me.ExpandLevel_Cbx.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.ExpandLevel_Cbx.Location = New System.Drawing.Point(385, 189)
        Me.ExpandLevel_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.ExpandLevel_Cbx.Name = "ExpandLevel_Cbx"
        Me.ExpandLevel_Cbx.Size = New System.Drawing.Size(45, 21)
        Me.ExpandLevel_Cbx.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(26, 190)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(346, 17)
        Me.Label24.TabIndex = 82
        Me.Label24.Text = "- Expand Balance Sheet/Income Statement hierarchy to level (default)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Decimals_Cbx
        '
        Me.Decimals_Cbx.BackColor = System.Drawing.Color.Lavender
        Me.Decimals_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Decimals_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Decimals_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Decimals_Cbx.ForeColor = System.Drawing.Color.Black
        Me.Decimals_Cbx.FormattingEnabled = True
        Me.Decimals_Cbx.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.Decimals_Cbx.Location = New System.Drawing.Point(190, 220)
        Me.Decimals_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.Decimals_Cbx.Name = "Decimals_Cbx"
        Me.Decimals_Cbx.Size = New System.Drawing.Size(45, 21)
        Me.Decimals_Cbx.TabIndex = 5
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(25, 220)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(164, 17)
        Me.Label26.TabIndex = 72
        Me.Label26.Text = "- Number of amount decimals"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AutoRefresh_Chx
        '
        Me.AutoRefresh_Chx.Checked = True
        Me.AutoRefresh_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoRefresh_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoRefresh_Chx.ForeColor = System.Drawing.Color.White
        Me.AutoRefresh_Chx.Location = New System.Drawing.Point(24, 45)
        Me.AutoRefresh_Chx.Name = "AutoRefresh_Chx"
        Me.AutoRefresh_Chx.Size = New System.Drawing.Size(331, 17)
        Me.AutoRefresh_Chx.TabIndex = 1
        Me.AutoRefresh_Chx.Text = "Refresh the reports automatically with any changes in selections"
        Me.AutoRefresh_Chx.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Silver
        Me.Label27.Location = New System.Drawing.Point(10, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(145, 20)
        Me.Label27.TabIndex = 70
        Me.Label27.Text = "General"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExcludeZeros_Chx
        '
        Me.ExcludeZeros_Chx.Checked = True
        Me.ExcludeZeros_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ExcludeZeros_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExcludeZeros_Chx.ForeColor = System.Drawing.Color.White
        Me.ExcludeZeros_Chx.Location = New System.Drawing.Point(24, 135)
        Me.ExcludeZeros_Chx.Name = "ExcludeZeros_Chx"
        Me.ExcludeZeros_Chx.Size = New System.Drawing.Size(240, 17)
        Me.ExcludeZeros_Chx.TabIndex = 2
        Me.ExcludeZeros_Chx.Text = "Exclude ""zero amount"" accounts from reports"
        Me.ExcludeZeros_Chx.UseVisualStyleBackColor = True
        '
        'ShowAsCur_Chx
        '
        Me.ShowAsCur_Chx.Checked = True
        Me.ShowAsCur_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowAsCur_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowAsCur_Chx.ForeColor = System.Drawing.Color.White
        Me.ShowAsCur_Chx.Location = New System.Drawing.Point(24, 157)
        Me.ShowAsCur_Chx.Name = "ShowAsCur_Chx"
        Me.ShowAsCur_Chx.Size = New System.Drawing.Size(161, 17)
        Me.ShowAsCur_Chx.TabIndex = 3
        Me.ShowAsCur_Chx.Text = "Show amounts as currency"
        Me.ShowAsCur_Chx.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Silver
        Me.Label28.Location = New System.Drawing.Point(10, 103)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(175, 20)
        Me.Label28.TabIndex = 60
        Me.Label28.Text = "Financial Statements Reports"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OptionsEntries_Pnl
        '
        Me.OptionsEntries_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OptionsEntries_Pnl.Controls.Add(Me.Label42)
        Me.OptionsEntries_Pnl.Controls.Add(Me.Label38)
        Me.OptionsEntries_Pnl.Controls.Add(Me.SIFormat_Btm)
        Me.OptionsEntries_Pnl.Controls.Add(Me.Label22)
        Me.OptionsEntries_Pnl.Controls.Add(Me.Label39)
        Me.OptionsEntries_Pnl.Controls.Add(Me.SISaveFolder_Chx)
        Me.OptionsEntries_Pnl.Controls.Add(Me.SIBrowse_Btm)
        Me.OptionsEntries_Pnl.Controls.Add(Me.SIFolder_Txt)
        Me.OptionsEntries_Pnl.Controls.Add(Me.Label34)
        Me.OptionsEntries_Pnl.Controls.Add(Me.SOSaveFolder_Chx)
        Me.OptionsEntries_Pnl.Controls.Add(Me.SOFormat_Btm)
        Me.OptionsEntries_Pnl.Controls.Add(Me.Label32)
        Me.OptionsEntries_Pnl.Controls.Add(Me.ShowInfo_Chx)
        Me.OptionsEntries_Pnl.Controls.Add(Me.Label37)
        Me.OptionsEntries_Pnl.Controls.Add(Me.AutoOrderNo_Chx)
        Me.OptionsEntries_Pnl.Controls.Add(Me.AutoInvoiceNo_Chx)
        Me.OptionsEntries_Pnl.Controls.Add(Me.SOBrowse_Btm)
        Me.OptionsEntries_Pnl.Controls.Add(Me.SOFolder_Txt)
        Me.OptionsEntries_Pnl.Controls.Add(Me.Label35)
        Me.OptionsEntries_Pnl.Controls.Add(Me.Label36)
        Me.OptionsEntries_Pnl.Location = New System.Drawing.Point(1160, 591)
        Me.OptionsEntries_Pnl.Name = "OptionsEntries_Pnl"
        Me.OptionsEntries_Pnl.Size = New System.Drawing.Size(1172, 569)
        Me.OptionsEntries_Pnl.TabIndex = 41
        Me.OptionsEntries_Pnl.Visible = False
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label42.Location = New System.Drawing.Point(154, 294)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(332, 15)
        Me.Label42.TabIndex = 86
        Me.Label42.Text = "All exported Sales Invoices to PDF will be also saved in this location"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label38.Location = New System.Drawing.Point(154, 226)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(317, 15)
        Me.Label38.TabIndex = 85
        Me.Label38.Text = "All exported Sales Orders to PDF will be also saved in this location"
        '
        'SIFormat_Btm
        '
        Me.SIFormat_Btm.BackColor = System.Drawing.Color.Silver
        Me.SIFormat_Btm.FlatAppearance.BorderSize = 0
        Me.SIFormat_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SIFormat_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SIFormat_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIFormat_Btm.ForeColor = System.Drawing.Color.Black
        Me.SIFormat_Btm.Image = CType(resources.GetObject("SIFormat_Btm.Image"), System.Drawing.Image)
        Me.SIFormat_Btm.Location = New System.Drawing.Point(223, 371)
        Me.SIFormat_Btm.Name = "SIFormat_Btm"
        Me.SIFormat_Btm.Size = New System.Drawing.Size(71, 35)
        Me.SIFormat_Btm.TabIndex = 12
        Me.SIFormat_Btm.Text = "Sales Invoice"
        Me.SIFormat_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.SIFormat_Btm.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(21, 380)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(196, 17)
        Me.Label22.TabIndex = 80
        Me.Label22.Text = "- Format Sales Invoice Excel Template"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(92, 272)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 17)
        Me.Label39.TabIndex = 79
        Me.Label39.Text = "In Folder"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SISaveFolder_Chx
        '
        Me.SISaveFolder_Chx.Checked = True
        Me.SISaveFolder_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SISaveFolder_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SISaveFolder_Chx.ForeColor = System.Drawing.Color.White
        Me.SISaveFolder_Chx.Location = New System.Drawing.Point(25, 245)
        Me.SISaveFolder_Chx.Name = "SISaveFolder_Chx"
        Me.SISaveFolder_Chx.Size = New System.Drawing.Size(178, 17)
        Me.SISaveFolder_Chx.TabIndex = 8
        Me.SISaveFolder_Chx.Text = "Save exported invoices to excel"
        Me.SISaveFolder_Chx.UseVisualStyleBackColor = True
        '
        'SIBrowse_Btm
        '
        Me.SIBrowse_Btm.BackColor = System.Drawing.Color.Silver
        Me.SIBrowse_Btm.FlatAppearance.BorderSize = 0
        Me.SIBrowse_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SIBrowse_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SIBrowse_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIBrowse_Btm.ForeColor = System.Drawing.Color.Black
        Me.SIBrowse_Btm.Location = New System.Drawing.Point(471, 272)
        Me.SIBrowse_Btm.Name = "SIBrowse_Btm"
        Me.SIBrowse_Btm.Size = New System.Drawing.Size(56, 20)
        Me.SIBrowse_Btm.TabIndex = 10
        Me.SIBrowse_Btm.Text = "Browse"
        Me.SIBrowse_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SIBrowse_Btm.UseVisualStyleBackColor = False
        '
        'SIFolder_Txt
        '
        Me.SIFolder_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SIFolder_Txt.Location = New System.Drawing.Point(149, 272)
        Me.SIFolder_Txt.Name = "SIFolder_Txt"
        Me.SIFolder_Txt.Size = New System.Drawing.Size(322, 20)
        Me.SIFolder_Txt.TabIndex = 9
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(91, 209)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 17)
        Me.Label34.TabIndex = 75
        Me.Label34.Text = "In Folder"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SOSaveFolder_Chx
        '
        Me.SOSaveFolder_Chx.Checked = True
        Me.SOSaveFolder_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SOSaveFolder_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SOSaveFolder_Chx.ForeColor = System.Drawing.Color.White
        Me.SOSaveFolder_Chx.Location = New System.Drawing.Point(24, 182)
        Me.SOSaveFolder_Chx.Name = "SOSaveFolder_Chx"
        Me.SOSaveFolder_Chx.Size = New System.Drawing.Size(179, 17)
        Me.SOSaveFolder_Chx.TabIndex = 5
        Me.SOSaveFolder_Chx.Text = "Save exported orders to excel"
        Me.SOSaveFolder_Chx.UseVisualStyleBackColor = True
        '
        'SOFormat_Btm
        '
        Me.SOFormat_Btm.BackColor = System.Drawing.Color.Silver
        Me.SOFormat_Btm.FlatAppearance.BorderSize = 0
        Me.SOFormat_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SOFormat_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SOFormat_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SOFormat_Btm.ForeColor = System.Drawing.Color.Black
        Me.SOFormat_Btm.Image = CType(resources.GetObject("SOFormat_Btm.Image"), System.Drawing.Image)
        Me.SOFormat_Btm.Location = New System.Drawing.Point(223, 322)
        Me.SOFormat_Btm.Name = "SOFormat_Btm"
        Me.SOFormat_Btm.Size = New System.Drawing.Size(71, 35)
        Me.SOFormat_Btm.TabIndex = 11
        Me.SOFormat_Btm.Text = "Sales Order"
        Me.SOFormat_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.SOFormat_Btm.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(21, 331)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(182, 17)
        Me.Label32.TabIndex = 72
        Me.Label32.Text = "- Format Sales Order Excel Template"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShowInfo_Chx
        '
        Me.ShowInfo_Chx.Checked = True
        Me.ShowInfo_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowInfo_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowInfo_Chx.ForeColor = System.Drawing.Color.White
        Me.ShowInfo_Chx.Location = New System.Drawing.Point(24, 45)
        Me.ShowInfo_Chx.Name = "ShowInfo_Chx"
        Me.ShowInfo_Chx.Size = New System.Drawing.Size(127, 17)
        Me.ShowInfo_Chx.TabIndex = 1
        Me.ShowInfo_Chx.Text = "Show entry's Info"
        Me.ShowInfo_Chx.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Silver
        Me.Label37.Location = New System.Drawing.Point(10, 13)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(145, 20)
        Me.Label37.TabIndex = 70
        Me.Label37.Text = "General"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AutoOrderNo_Chx
        '
        Me.AutoOrderNo_Chx.Checked = True
        Me.AutoOrderNo_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoOrderNo_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoOrderNo_Chx.ForeColor = System.Drawing.Color.White
        Me.AutoOrderNo_Chx.Location = New System.Drawing.Point(24, 138)
        Me.AutoOrderNo_Chx.Name = "AutoOrderNo_Chx"
        Me.AutoOrderNo_Chx.Size = New System.Drawing.Size(336, 17)
        Me.AutoOrderNo_Chx.TabIndex = 3
        Me.AutoOrderNo_Chx.Text = "Automatically populate sequential Sales Order numbers"
        Me.AutoOrderNo_Chx.UseVisualStyleBackColor = True
        '
        'AutoInvoiceNo_Chx
        '
        Me.AutoInvoiceNo_Chx.Checked = True
        Me.AutoInvoiceNo_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoInvoiceNo_Chx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoInvoiceNo_Chx.ForeColor = System.Drawing.Color.White
        Me.AutoInvoiceNo_Chx.Location = New System.Drawing.Point(24, 158)
        Me.AutoInvoiceNo_Chx.Name = "AutoInvoiceNo_Chx"
        Me.AutoInvoiceNo_Chx.Size = New System.Drawing.Size(336, 17)
        Me.AutoInvoiceNo_Chx.TabIndex = 4
        Me.AutoInvoiceNo_Chx.Text = "Automatically populate sequential Sales Invoice numbers"
        Me.AutoInvoiceNo_Chx.UseVisualStyleBackColor = True
        '
        'SOBrowse_Btm
        '
        Me.SOBrowse_Btm.BackColor = System.Drawing.Color.Silver
        Me.SOBrowse_Btm.FlatAppearance.BorderSize = 0
        Me.SOBrowse_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SOBrowse_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SOBrowse_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SOBrowse_Btm.ForeColor = System.Drawing.Color.Black
        Me.SOBrowse_Btm.Location = New System.Drawing.Point(471, 204)
        Me.SOBrowse_Btm.Name = "SOBrowse_Btm"
        Me.SOBrowse_Btm.Size = New System.Drawing.Size(56, 20)
        Me.SOBrowse_Btm.TabIndex = 7
        Me.SOBrowse_Btm.Text = "Browse"
        Me.SOBrowse_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SOBrowse_Btm.UseVisualStyleBackColor = False
        '
        'SOFolder_Txt
        '
        Me.SOFolder_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SOFolder_Txt.Location = New System.Drawing.Point(149, 204)
        Me.SOFolder_Txt.Name = "SOFolder_Txt"
        Me.SOFolder_Txt.Size = New System.Drawing.Size(322, 20)
        Me.SOFolder_Txt.TabIndex = 6
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Silver
        Me.Label35.Location = New System.Drawing.Point(10, 103)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(145, 20)
        Me.Label35.TabIndex = 60
        Me.Label35.Text = "Sales Order/Invoice"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label36.Location = New System.Drawing.Point(22, 415)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(696, 40)
        Me.Label36.TabIndex = 59
        Me.Label36.Text = resources.GetString("Label36.Text")
        '
        'BackupRestore_Pnl
        '
        Me.BackupRestore_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackupRestore_Pnl.Controls.Add(Me.BrowseRestore_Btm)
        Me.BackupRestore_Pnl.Controls.Add(Me.RestoreFile_Txt)
        Me.BackupRestore_Pnl.Controls.Add(Me.Label19)
        Me.BackupRestore_Pnl.Controls.Add(Me.BrowseBackup_Btm)
        Me.BackupRestore_Pnl.Controls.Add(Me.BackupFolder_Txt)
        Me.BackupRestore_Pnl.Controls.Add(Me.Label20)
        Me.BackupRestore_Pnl.Controls.Add(Me.Label21)
        Me.BackupRestore_Pnl.Controls.Add(Me.Label30)
        Me.BackupRestore_Pnl.Controls.Add(Me.Label31)
        Me.BackupRestore_Pnl.Controls.Add(Me.Restore_Btm)
        Me.BackupRestore_Pnl.Controls.Add(Me.Label33)
        Me.BackupRestore_Pnl.Controls.Add(Me.Backup_Btm)
        Me.BackupRestore_Pnl.Location = New System.Drawing.Point(1276, 447)
        Me.BackupRestore_Pnl.Name = "BackupRestore_Pnl"
        Me.BackupRestore_Pnl.Size = New System.Drawing.Size(1172, 569)
        Me.BackupRestore_Pnl.TabIndex = 40
        Me.BackupRestore_Pnl.Visible = False
        '
        'BrowseRestore_Btm
        '
        Me.BrowseRestore_Btm.BackColor = System.Drawing.Color.Silver
        Me.BrowseRestore_Btm.FlatAppearance.BorderSize = 0
        Me.BrowseRestore_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.BrowseRestore_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BrowseRestore_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BrowseRestore_Btm.ForeColor = System.Drawing.Color.Black
        Me.BrowseRestore_Btm.Location = New System.Drawing.Point(495, 254)
        Me.BrowseRestore_Btm.Name = "BrowseRestore_Btm"
        Me.BrowseRestore_Btm.Size = New System.Drawing.Size(56, 20)
        Me.BrowseRestore_Btm.TabIndex = 5
        Me.BrowseRestore_Btm.Text = "Browse"
        Me.BrowseRestore_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BrowseRestore_Btm.UseVisualStyleBackColor = False
        '
        'RestoreFile_Txt
        '
        Me.RestoreFile_Txt.Enabled = False
        Me.RestoreFile_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestoreFile_Txt.Location = New System.Drawing.Point(225, 254)
        Me.RestoreFile_Txt.Name = "RestoreFile_Txt"
        Me.RestoreFile_Txt.ReadOnly = True
        Me.RestoreFile_Txt.Size = New System.Drawing.Size(270, 20)
        Me.RestoreFile_Txt.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
