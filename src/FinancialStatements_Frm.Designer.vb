Partial Class FinancialStatements_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FinancialStatements_Frm))
        Me.Main_Pnl = New System.Windows.Forms.Panel()
        Me.Grid_Pnl = New System.Windows.Forms.Panel()
        Me.DG_Details = New System.Windows.Forms.DataGridView()
        Me.Acc_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Account = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acc_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LevelA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Level = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Parent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Expanded = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DG_Filter = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Parent_ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Expanxed = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DG_Report = New System.Windows.Forms.DataGridView()
        Me.Print_Btm2 = New System.Windows.Forms.Button()
        Me.Control_Pnl = New System.Windows.Forms.Panel()
        Me.Buttons_Tsp = New System.Windows.Forms.ToolStrip()
        Me.Reset_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ExportToExcel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.AutoRefresh_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Run_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FormatReset_Lbl = New System.Windows.Forms.LinkLabel()
        Me.FormatSaveDefault_Lbl = New System.Windows.Forms.LinkLabel()
        Me.FontColor_Lbl = New System.Windows.Forms.LinkLabel()
        Me.CellColor_Lbl = New System.Windows.Forms.LinkLabel()
        Me.LevelColor_Lbl = New System.Windows.Forms.Label()
        Me.LevelSelection_Cbx = New System.Windows.Forms.ComboBox()
        Me.AlignLeft_Btm = New System.Windows.Forms.Button()
        Me.IncreaseDec_Btm = New System.Windows.Forms.Button()
        Me.DecreaseDec_Btm = New System.Windows.Forms.Button()
        Me.AlignCenter_Btm = New System.Windows.Forms.Button()
        Me.AlignRight_Btm = New System.Windows.Forms.Button()
        Me.ShowAsCurr_Btm = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShowAccountID_Chx = New System.Windows.Forms.CheckBox()
        Me.YTD_Chx = New System.Windows.Forms.CheckBox()
        Me.ExcludeZeros_Chx = New System.Windows.Forms.CheckBox()
        Me.ShowMonths_Chx = New System.Windows.Forms.CheckBox()
        Me.PredefinedDate_Rbt = New System.Windows.Forms.RadioButton()
        Me.Predefined_Cbx = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Month_Cbx = New System.Windows.Forms.ComboBox()
        Me.FiscalYear_Cbx = New System.Windows.Forms.ComboBox()
        Me.Month_Rbt = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Filter_Tsp = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Stat_Type_Lst = New System.Windows.Forms.ToolStripComboBox()
        Me.ExpandLevel_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ExpandLevel1_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpandLevel2_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpandLevel3_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpandLevel4_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterAccounts_Btm = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HideSelectedItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeepOnlySelectedItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountsOnly_Mitem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdvanceFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Hideselecteditems_CMItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeepOnlySelectedItemsCMItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AccountsOnly_CMItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Main_Pnl.SuspendLayout()
        Me.Grid_Pnl.SuspendLayout()
        CType(Me.DG_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Control_Pnl.SuspendLayout()
        Me.Buttons_Tsp.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Filter_Tsp.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main_Pnl
        '
        Me.Main_Pnl.BackColor = System.Drawing.Color.White
        Me.Main_Pnl.Controls.Add(Me.Grid_Pnl)
        Me.Main_Pnl.Controls.Add(Me.Print_Btm2)
        Me.Main_Pnl.Controls.Add(Me.Control_Pnl)
        Me.Main_Pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1299, 534)
        Me.Main_Pnl.TabIndex = 112
        '
        'Grid_Pnl
        '
        Me.Grid_Pnl.BackColor = System.Drawing.Color.Lavender
        Me.Grid_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid_Pnl.Controls.Add(Me.DG_Details)
        Me.Grid_Pnl.Controls.Add(Me.DG_Filter)
        Me.Grid_Pnl.Controls.Add(Me.DG_Report)
        Me.Grid_Pnl.Location = New System.Drawing.Point(20, 90)
        Me.Grid_Pnl.Name = "Grid_Pnl"
        Me.Grid_Pnl.Size = New System.Drawing.Size(1200, 555)
        Me.Grid_Pnl.TabIndex = 115
        '
        'DG_Details
        '
        Me.DG_Details.AllowUserToAddRows = False
        Me.DG_Details.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Details.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Acc_ID, Me.Account, Me.Acc_Desc, Me.LevelA, Me.Level, Me.Type, Me.Parent, Me.Expanded})
        Me.DG_Details.Location = New System.Drawing.Point(180, 3)
        Me.DG_Details.Name = "DG_Details"
        Me.DG_Details.ReadOnly = True
        Me.DG_Details.RowHeadersWidth = 50
        Me.DG_Details.Size = New System.Drawing.Size(813, 273)
        Me.DG_Details.TabIndex = 113
        Me.DG_Details.Visible = False
        '
        'Acc_ID
        '
        Me.Acc_ID.HeaderText = "Acc_ID"
        Me.Acc_ID.Name = "Acc_ID"
        Me.Acc_ID.ReadOnly = True
        '
        'Account
        '
        Me.Account.HeaderText = "Account"
        Me.Account.Name = "Account"
        Me.Account.ReadOnly = True
        '
        'Acc_Desc
        '
        Me.Acc_Desc.HeaderText = "Acc_Desc"
        Me.Acc_Desc.Name = "Acc_Desc"
        Me.Acc_Desc.ReadOnly = True
        '
        'LevelA
        '
        Me.LevelA.HeaderText = "LevelA"
        Me.LevelA.Name = "LevelA"
        Me.LevelA.ReadOnly = True
        '
        'Level
        '
        Me.Level.HeaderText = "Level"
        Me.Level.Name = "Level"
        Me.Level.ReadOnly = True
        '
        'Type
        '
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        '
        'Parent
        '
        Me.Parent.HeaderText = "Parent"
        Me.Parent.Name = "Parent"
        Me.Parent.ReadOnly = True
        '
        'Expanded
        '
        Me.Expanded.HeaderText = "Expanded"
        Me.Expanded.Name = "Expanded"
        Me.Expanded.ReadOnly = True
        '
        'DG_Filter
        '
        Me.DG_Filter.AllowUserToAddRows = False
        Me.DG_Filter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Filter.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Parent_, Me.Expanxed})
        Me.DG_Filter.Location = New System.Drawing.Point(154, 12)
        Me.DG_Filter.Name = "DG_Filter"
        Me.DG_Filter.ReadOnly = True
        Me.DG_Filter.Size = New System.Drawing.Size(649, 273)
        Me.DG_Filter.TabIndex = 114
        Me.DG_Filter.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Acc_ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Account"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Acc_Desc"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "LevelA"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Level"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'Parent_
        '
        Me.Parent_.HeaderText = "Parent"
        Me.Parent_.Name = "Parent_"
        Me.Parent_.ReadOnly = True
        '
        'Expanxed
        '
        Me.Expanxed.HeaderText = "Expanded"
        Me.Expanxed.Name = "Expanxed"
        Me.Expanxed.ReadOnly = True
        '
        'DG_Report
        '
        Me.DG_Report.AllowUserToAddRows = False
        Me.DG_Report.AllowUserToDeleteRows = False
        Me.DG_Report.AllowUserToResizeRows = False
        Me.DG_Report.BackgroundColor = System.Drawing.Color.Lavender
        Me.DG_Report.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DG_Report.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.DG_Report.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DG_Report.ColumnHeadersHeight = 22
        Me.DG_Report.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DG_Report.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG_Report.GridColor = System.Drawing.SystemColors.MenuHighlight
        Me.DG_Report.Location = New System.Drawing.Point(0, 0)
        Me.DG_Report.Name = "DG_Report"
        Me.DG_Report.ReadOnly = True
        Me.DG_Report.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DG_Report.RowHeadersWidth = 40
        Me.DG_Report.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DG_Report.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Report.Size = New System.Drawing.Size(1364, 450)
        Me.DG_Report.TabIndex = 112
        '
        'Print_Btm2
        '
        Me.Print_Btm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Print_Btm2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Print_Btm2.FlatAppearance.BorderSize = 0
        Me.Print_Btm2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Print_Btm2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.Print_Btm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Print_Btm2.ForeColor = System.Drawing.Color.Black
        Me.Print_Btm2.Image = My.Resources.Resources.Print_24
        Me.Print_Btm2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Print_Btm2.Location = New System.Drawing.Point(929, 78)
        Me.Print_Btm2.Name = "Print_Btm2"
        Me.Print_Btm2.Size = New System.Drawing.Size(54, 54)
        Me.Print_Btm2.TabIndex = 52
        Me.Print_Btm2.Text = "Print"
        Me.Print_Btm2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Print_Btm2.UseVisualStyleBackColor = True
        Me.Print_Btm2.Visible = False
        '
        'Control_Pnl
        '
        Me.Control_Pnl.BackColor = System.Drawing.Color.LightGray
        Me.Control_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_Pnl.Controls.Add(Me.Buttons_Tsp)
        Me.Control_Pnl.Controls.Add(Me.Panel2)
        Me.Control_Pnl.Controls.Add(Me.Filter_Tsp)
        Me.Control_Pnl.Dock = System.Windows.Forms.DockStyle.Top
        Me.Control_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Control_Pnl.Name = "Control_Pnl"
        Me.Control_Pnl.Size = New System.Drawing.Size(1299, 70)
        Me.Control_Pnl.TabIndex = 110
        '
        'Buttons_Tsp
        '
        Me.Buttons_Tsp.AutoSize = False
        Me.Buttons_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Buttons_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Buttons_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Buttons_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Buttons_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Reset_Btm, Me.ExportToExcel_Btm, Me.AutoRefresh_Btm, Me.Run_Btm})
        Me.Buttons_Tsp.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.Buttons_Tsp.Location = New System.Drawing.Point(1046, 0)
        Me.Buttons_Tsp.Name = "Buttons_Tsp"
        Me.Buttons_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Buttons_Tsp.Size = New System.Drawing.Size(356, 70)
        Me.Buttons_Tsp.TabIndex = 120
        Me.Buttons_Tsp.TabStop = True
        '
        'Reset_Btm
        '
        Me.Reset_Btm.AutoSize = False
        Me.Reset_Btm.Image = My.Resources.Resources.refresh_32
        Me.Reset_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Reset_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Reset_Btm.Margin = New System.Windows.Forms.Padding(0, 20, 0, 2)
        Me.Reset_Btm.Name = "Reset_Btm"
        Me.Reset_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Reset_Btm.Text = "Reset"
        Me.Reset_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Reset_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ExportToExcel_Btm
        '
        Me.ExportToExcel_Btm.AutoSize = False
        Me.ExportToExcel_Btm.Image = My.Resources.Resources.excel
        Me.ExportToExcel_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ExportToExcel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportToExcel_Btm.Margin = New System.Windows.Forms.Padding(0, 20, 0, 2)
        Me.ExportToExcel_Btm.Name = "ExportToExcel_Btm"
        Me.ExportToExcel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.ExportToExcel_Btm.Text = "Export"
        Me.ExportToExcel_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ExportToExcel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AutoRefresh_Btm
        '
        Me.AutoRefresh_Btm.AutoSize = False
        Me.AutoRefresh_Btm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AutoRefresh_Btm.Image = My.Resources.Resources.run_32
        Me.AutoRefresh_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AutoRefresh_Btm.Margin = New System.Windows.Forms.Padding(0, 20, 0, 2)
        Me.AutoRefresh_Btm.Name = "AutoRefresh_Btm"
        Me.AutoRefresh_Btm.Size = New System.Drawing.Size(50, 35)
        Me.AutoRefresh_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AutoRefresh_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Run_Btm
        '
        Me.Run_Btm.AutoSize = False
        Me.Run_Btm.Image = My.Resources.Resources.arrow_refresh_4_icon_32
        Me.Run_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Run_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Run_Btm.Margin = New System.Windows.Forms.Padding(0, 20, 0, 2)
        Me.Run_Btm.Name = "Run_Btm"
        Me.Run_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Run_Btm.Text = "Run"
        Me.Run_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Run_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Run_Btm.ToolTipText = "Run (F5)"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.FormatReset_Lbl)
        Me.Panel2.Controls.Add(Me.FormatSaveDefault_Lbl)
        Me.Panel2.Controls.Add(Me.FontColor_Lbl)
        Me.Panel2.Controls.Add(Me.CellColor_Lbl)
        Me.Panel2.Controls.Add(Me.LevelColor_Lbl)
        Me.Panel2.Controls.Add(Me.LevelSelection_Cbx)
        Me.Panel2.Controls.Add(Me.AlignLeft_Btm)
        Me.Panel2.Controls.Add(Me.IncreaseDec_Btm)
        Me.Panel2.Controls.Add(Me.DecreaseDec_Btm)
        Me.Panel2.Controls.Add(Me.AlignCenter_Btm)
        Me.Panel2.Controls.Add(Me.AlignRight_Btm)
        Me.Panel2.Controls.Add(Me.ShowAsCurr_Btm)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ShowAccountID_Chx)
        Me.Panel2.Controls.Add(Me.YTD_Chx)
        Me.Panel2.Controls.Add(Me.ExcludeZeros_Chx)
        Me.Panel2.Controls.Add(Me.ShowMonths_Chx)
        Me.Panel2.Controls.Add(Me.PredefinedDate_Rbt)
        Me.Panel2.Controls.Add(Me.Predefined_Cbx)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Month_Cbx)
        Me.Panel2.Controls.Add(Me.FiscalYear_Cbx)
        Me.Panel2.Controls.Add(Me.Month_Rbt)
        Me.Panel2.Controls.Add(Me.ShapeContainer2)
        Me.Panel2.Location = New System.Drawing.Point(256, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(791, 70)
        Me.Panel2.TabIndex = 119
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(647, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 11)
        Me.Label2.TabIndex = 117
        Me.Label2.Text = "Format"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormatReset_Lbl
        '
        Me.FormatReset_Lbl.ActiveLinkColor = System.Drawing.Color.DeepSkyBlue
        Me.FormatReset_Lbl.Enabled = False
        Me.FormatReset_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatReset_Lbl.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.FormatReset_Lbl.LinkColor = System.Drawing.Color.Blue
        Me.FormatReset_Lbl.Location = New System.Drawing.Point(743, 3)
        Me.FormatReset_Lbl.Name = "FormatReset_Lbl"
        Me.FormatReset_Lbl.Size = New System.Drawing.Size(35, 13)
        Me.FormatReset_Lbl.TabIndex = 62
        Me.FormatReset_Lbl.TabStop = True
        Me.FormatReset_Lbl.Text = "Reset"
        Me.FormatReset_Lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FormatSaveDefault_Lbl
        '
        Me.FormatSaveDefault_Lbl.AccessibleRole = System.Windows.Forms.AccessibleRole.Link
        Me.FormatSaveDefault_Lbl.Enabled = False
        Me.FormatSaveDefault_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatSaveDefault_Lbl.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.FormatSaveDefault_Lbl.LinkColor = System.Drawing.Color.Blue
        Me.FormatSaveDefault_Lbl.Location = New System.Drawing.Point(743, 17)
        Me.FormatSaveDefault_Lbl.Name = "FormatSaveDefault_Lbl"
        Me.FormatSaveDefault_Lbl.Size = New System.Drawing.Size(35, 13)
        Me.FormatSaveDefault_Lbl.TabIndex = 63
        Me.FormatSaveDefault_Lbl.TabStop = True
        Me.FormatSaveDefault_Lbl.Text = "Save"
        Me.FormatSaveDefault_Lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.FormatSaveDefault_Lbl, "Save as default")
        '
        'FontColor_Lbl
        '
        Me.FontColor_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontColor_Lbl.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.FontColor_Lbl.LinkColor = System.Drawing.Color.Blue
        Me.FontColor_Lbl.Location = New System.Drawing.Point(729, 46)
        Me.FontColor_Lbl.Name = "FontColor_Lbl"
        Me.FontColor_Lbl.Size = New System.Drawing.Size(55, 13)
        Me.FontColor_Lbl.TabIndex = 61
        Me.FontColor_Lbl.TabStop = True
        Me.FontColor_Lbl.Text = "Font color"
        '
        'CellColor_Lbl
        '
        Me.CellColor_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CellColor_Lbl.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.CellColor_Lbl.LinkColor = System.Drawing.Color.Blue
        Me.CellColor_Lbl.Location = New System.Drawing.Point(729, 31)
        Me.CellColor_Lbl.Name = "CellColor_Lbl"
        Me.CellColor_Lbl.Size = New System.Drawing.Size(55, 13)
        Me.CellColor_Lbl.TabIndex = 60
        Me.CellColor_Lbl.TabStop = True
        Me.CellColor_Lbl.Text = "Cell color"
        '
        'LevelColor_Lbl
        '
        Me.LevelColor_Lbl.ForeColor = System.Drawing.Color.Black
        Me.LevelColor_Lbl.Location = New System.Drawing.Point(645, 34)
        Me.LevelColor_Lbl.Name = "LevelColor_Lbl"
        Me.LevelColor_Lbl.Size = New System.Drawing.Size(74, 20)
        Me.LevelColor_Lbl.TabIndex = 58
        Me.LevelColor_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LevelSelection_Cbx
        '
        Me.LevelSelection_Cbx.DropDownHeight = 100
        Me.LevelSelection_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LevelSelection_Cbx.DropDownWidth = 100
        Me.LevelSelection_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LevelSelection_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LevelSelection_Cbx.ForeColor = System.Drawing.Color.Black
        Me.LevelSelection_Cbx.FormattingEnabled = True
        Me.LevelSelection_Cbx.IntegralHeight = False
        Me.LevelSelection_Cbx.ItemHeight = 13
        Me.LevelSelection_Cbx.Items.AddRange(New Object() {"Level1", "Level2", "Level3", "Account", "P&L Calc."})
        Me.LevelSelection_Cbx.Location = New System.Drawing.Point(558, 34)
        Me.LevelSelection_Cbx.Name = "LevelSelection_Cbx"
        Me.LevelSelection_Cbx.Size = New System.Drawing.Size(74, 21)
        Me.LevelSelection_Cbx.TabIndex = 57
        '
        'AlignLeft_Btm
        '
        Me.AlignLeft_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AlignLeft_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.AlignLeft_Btm.FlatAppearance.BorderSize = 0
        Me.AlignLeft_Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.AlignLeft_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.AlignLeft_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AlignLeft_Btm.Image = My.Resources.Resources.stock_alignment_left16x16
        Me.AlignLeft_Btm.Location = New System.Drawing.Point(625, 5)
        Me.AlignLeft_Btm.Name = "AlignLeft_Btm"
        Me.AlignLeft_Btm.Size = New System.Drawing.Size(23, 22)
        Me.AlignLeft_Btm.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.AlignLeft_Btm, "Align Left")
        Me.AlignLeft_Btm.UseVisualStyleBackColor = True
        '
        'IncreaseDec_Btm
        '
        Me.IncreaseDec_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IncreaseDec_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.IncreaseDec_Btm.FlatAppearance.BorderSize = 0
        Me.IncreaseDec_Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.IncreaseDec_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.IncreaseDec_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.IncreaseDec_Btm.Image = My.Resources.Resources.stock_add_decimal_place16x16
        Me.IncreaseDec_Btm.Location = New System.Drawing.Point(561, 5)
        Me.IncreaseDec_Btm.Name = "IncreaseDec_Btm"
        Me.IncreaseDec_Btm.Size = New System.Drawing.Size(23, 22)
        Me.IncreaseDec_Btm.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.IncreaseDec_Btm, "Increase Decimals")
        Me.IncreaseDec_Btm.UseVisualStyleBackColor = True
        '
        'DecreaseDec_Btm
        '
        Me.DecreaseDec_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DecreaseDec_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DecreaseDec_Btm.FlatAppearance.BorderSize = 0
        Me.DecreaseDec_Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DecreaseDec_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.DecreaseDec_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DecreaseDec_Btm.Image = My.Resources.Resources.stock_delete_decimal_place
        Me.DecreaseDec_Btm.Location = New System.Drawing.Point(596, 5)
        Me.DecreaseDec_Btm.Name = "DecreaseDec_Btm"
        Me.DecreaseDec_Btm.Size = New System.Drawing.Size(23, 22)
        Me.DecreaseDec_Btm.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.DecreaseDec_Btm, "Decrease Decimals")
        Me.DecreaseDec_Btm.UseVisualStyleBackColor = True
        '
        'AlignCenter_Btm
        '
        Me.AlignCenter_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AlignCenter_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.AlignCenter_Btm.FlatAppearance.BorderSize = 0
        Me.AlignCenter_Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.AlignCenter_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.AlignCenter_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AlignCenter_Btm.Image = My.Resources.Resources.stock_alignment_centered16x16
        Me.AlignCenter_Btm.Location = New System.Drawing.Point(651, 5)
        Me.AlignCenter_Btm.Name = "AlignCenter_Btm"
        Me.AlignCenter_Btm.Size = New System.Drawing.Size(23, 22)
        Me.AlignCenter_Btm.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.AlignCenter_Btm, "Align To Center")
        Me.AlignCenter_Btm.UseVisualStyleBackColor = True
        '
        'AlignRight_Btm
        '
        Me.AlignRight_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AlignRight_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.AlignRight_Btm.FlatAppearance.BorderSize = 0
        Me.AlignRight_Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.AlignRight_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.AlignRight_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AlignRight_Btm.Image = My.Resources.Resources.stock_alignment_right16x16
        Me.AlignRight_Btm.Location = New System.Drawing.Point(677, 5)
        Me.AlignRight_Btm.Name = "AlignRight_Btm"
        Me.AlignRight_Btm.Size = New System.Drawing.Size(23, 22)
        Me.AlignRight_Btm.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.AlignRight_Btm, "Align Right")
        Me.AlignRight_Btm.UseVisualStyleBackColor = True
        '
        'ShowAsCurr_Btm
        '
        Me.ShowAsCurr_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ShowAsCurr_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ShowAsCurr_Btm.FlatAppearance.BorderSize = 0
        Me.ShowAsCurr_Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.ShowAsCurr_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.ShowAsCurr_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ShowAsCurr_Btm.Image = My.Resources.Resources.currency_dollar_green16x16
        Me.ShowAsCurr_Btm.Location = New System.Drawing.Point(706, 5)
        Me.ShowAsCurr_Btm.Name = "ShowAsCurr_Btm"
        Me.ShowAsCurr_Btm.Size = New System.Drawing.Size(23, 22)
        Me.ShowAsCurr_Btm.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.ShowAsCurr_Btm, "Show As Currency")
        Me.ShowAsCurr_Btm.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(353, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "Amount/Column Options"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShowAccountID_Chx
        '
        Me.ShowAccountID_Chx.ForeColor = System.Drawing.Color.Black
        Me.ShowAccountID_Chx.Location = New System.Drawing.Point(416, 29)
        Me.ShowAccountID_Chx.Name = "ShowAccountID_Chx"
        Me.ShowAccountID_Chx.Size = New System.Drawing.Size(133, 17)
        Me.ShowAccountID_Chx.TabIndex = 20
        Me.ShowAccountID_Chx.Text = "Show Account ID"
        Me.ShowAccountID_Chx.UseVisualStyleBackColor = True
        '
        'YTD_Chx
        '
        Me.YTD_Chx.ForeColor = System.Drawing.Color.Black
        Me.YTD_Chx.Location = New System.Drawing.Point(416, 10)
        Me.YTD_Chx.Name = "YTD_Chx"
        Me.YTD_Chx.Size = New System.Drawing.Size(133, 17)
        Me.YTD_Chx.TabIndex = 19
        Me.YTD_Chx.Text = "Year-to-date Bal. (P&&L)"
        Me.YTD_Chx.UseVisualStyleBackColor = True
        '
        'ExcludeZeros_Chx
        '
        Me.ExcludeZeros_Chx.Checked = True
        Me.ExcludeZeros_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ExcludeZeros_Chx.ForeColor = System.Drawing.Color.Black
        Me.ExcludeZeros_Chx.Location = New System.Drawing.Point(275, 29)
        Me.ExcludeZeros_Chx.Name = "ExcludeZeros_Chx"
        Me.ExcludeZeros_Chx.Size = New System.Drawing.Size(139, 18)
        Me.ExcludeZeros_Chx.TabIndex = 19
        Me.ExcludeZeros_Chx.Text = "Exclude Zero Accounts"
        Me.ExcludeZeros_Chx.UseVisualStyleBackColor = True
        '
        'ShowMonths_Chx
        '
        Me.ShowMonths_Chx.Checked = True
        Me.ShowMonths_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowMonths_Chx.ForeColor = System.Drawing.Color.Black
        Me.ShowMonths_Chx.Location = New System.Drawing.Point(275, 10)
        Me.ShowMonths_Chx.Name = "ShowMonths_Chx"
        Me.ShowMonths_Chx.Size = New System.Drawing.Size(113, 17)
        Me.ShowMonths_Chx.TabIndex = 18
        Me.ShowMonths_Chx.Text = "Show Months"
        Me.ShowMonths_Chx.UseVisualStyleBackColor = True
        '
        'PredefinedDate_Rbt
        '
        Me.PredefinedDate_Rbt.ForeColor = System.Drawing.Color.Black
        Me.PredefinedDate_Rbt.Location = New System.Drawing.Point(86, 41)
        Me.PredefinedDate_Rbt.Name = "PredefinedDate_Rbt"
        Me.PredefinedDate_Rbt.Size = New System.Drawing.Size(80, 17)
        Me.PredefinedDate_Rbt.TabIndex = 114
        Me.PredefinedDate_Rbt.Text = "Pre-defined"
        Me.PredefinedDate_Rbt.UseVisualStyleBackColor = True
        '
        'Predefined_Cbx
        '
        Me.Predefined_Cbx.DropDownHeight = 100
        Me.Predefined_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Predefined_Cbx.DropDownWidth = 100
        Me.Predefined_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Predefined_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefined_Cbx.ForeColor = System.Drawing.Color.Black
        Me.Predefined_Cbx.FormattingEnabled = True
        Me.Predefined_Cbx.IntegralHeight = False
        Me.Predefined_Cbx.ItemHeight = 13
        Me.Predefined_Cbx.Items.AddRange(New Object() {"Q1", "Q2", "Q3", "Q4", "H1", "H2", "FY", "FY/Quarters"})
        Me.Predefined_Cbx.Location = New System.Drawing.Point(165, 40)
        Me.Predefined_Cbx.Name = "Predefined_Cbx"
        Me.Predefined_Cbx.Size = New System.Drawing.Size(95, 21)
        Me.Predefined_Cbx.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 12)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Fiscal Year"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Month_Cbx
        '
        Me.Month_Cbx.DropDownHeight = 100
        Me.Month_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Month_Cbx.DropDownWidth = 100
        Me.Month_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Month_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Month_Cbx.ForeColor = System.Drawing.Color.Black
        Me.Month_Cbx.FormattingEnabled = True
        Me.Month_Cbx.IntegralHeight = False
        Me.Month_Cbx.ItemHeight = 13
        Me.Month_Cbx.Location = New System.Drawing.Point(164, 11)
        Me.Month_Cbx.Name = "Month_Cbx"
        Me.Month_Cbx.Size = New System.Drawing.Size(95, 21)
        Me.Month_Cbx.TabIndex = 18
        '
        'FiscalYear_Cbx
        '
        Me.FiscalYear_Cbx.DropDownHeight = 100
        Me.FiscalYear_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiscalYear_Cbx.DropDownWidth = 100
        Me.FiscalYear_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiscalYear_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Cbx.ForeColor = System.Drawing.Color.Black
        Me.FiscalYear_Cbx.FormattingEnabled = True
        Me.FiscalYear_Cbx.IntegralHeight = False
        Me.FiscalYear_Cbx.ItemHeight = 13
        Me.FiscalYear_Cbx.Location = New System.Drawing.Point(9, 31)
        Me.FiscalYear_Cbx.Name = "FiscalYear_Cbx"
        Me.FiscalYear_Cbx.Size = New System.Drawing.Size(71, 21)
        Me.FiscalYear_Cbx.TabIndex = 19
        '
        'Month_Rbt
        '
        Me.Month_Rbt.Checked = True
        Me.Month_Rbt.ForeColor = System.Drawing.Color.Black
        Me.Month_Rbt.Location = New System.Drawing.Point(86, 12)
        Me.Month_Rbt.Name = "Month_Rbt"
        Me.Month_Rbt.Size = New System.Drawing.Size(62, 17)
        Me.Month_Rbt.TabIndex = 32
        Me.Month_Rbt.TabStop = True
        Me.Month_Rbt.Text = "Month"
        Me.Month_Rbt.UseVisualStyleBackColor = True
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape1, Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(791, 70)
        Me.ShapeContainer2.TabIndex = 115
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.SystemColors.Control
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 784
        Me.LineShape3.X2 = 785
        Me.LineShape3.Y1 = 1
        Me.LineShape3.Y2 = 70
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.Control
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 549
        Me.LineShape1.X2 = 550
        Me.LineShape1.Y1 = 0
        Me.LineShape1.Y2 = 69
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.Control
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 269
        Me.LineShape2.X2 = 270
        Me.LineShape2.Y1 = 0
        Me.LineShape2.Y2 = 69
        '
        'Filter_Tsp
        '
        Me.Filter_Tsp.AllowItemReorder = True
        Me.Filter_Tsp.AutoSize = False
        Me.Filter_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Filter_Tsp.CanOverflow = False
        Me.Filter_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Filter_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Filter_Tsp.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Filter_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.Stat_Type_Lst, Me.ExpandLevel_Btm, Me.FilterAccounts_Btm})
        Me.Filter_Tsp.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.Filter_Tsp.Location = New System.Drawing.Point(0, 0)
        Me.Filter_Tsp.Name = "Filter_Tsp"
        Me.Filter_Tsp.Size = New System.Drawing.Size(1047, 70)
        Me.Filter_Tsp.TabIndex = 115
        Me.Filter_Tsp.Text = "Accounts"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(10, 5, 0, 2)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(88, 13)
        Me.ToolStripLabel1.Text = "Statement Type:"
        '
        'Stat_Type_Lst
        '
        Me.Stat_Type_Lst.AutoSize = False
        Me.Stat_Type_Lst.BackColor = System.Drawing.Color.White
        Me.Stat_Type_Lst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stat_Type_Lst.Items.AddRange(New Object() {"Balance Sheet", "Profit & Loss"})
        Me.Stat_Type_Lst.Margin = New System.Windows.Forms.Padding(-90, 20, 1, 0)
        Me.Stat_Type_Lst.Name = "Stat_Type_Lst"
        Me.Stat_Type_Lst.Size = New System.Drawing.Size(110, 23)
        '
        'ExpandLevel_Btm
        '
        Me.ExpandLevel_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpandLevel1_Btm, Me.ExpandLevel2_Btm, Me.ExpandLevel3_Btm, Me.ExpandLevel4_Btm})
        Me.ExpandLevel_Btm.ForeColor = System.Drawing.Color.Black
        Me.ExpandLevel_Btm.Image = My.Resources.Resources.toggle_expand_alt_32
        Me.ExpandLevel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExpandLevel_Btm.Margin = New System.Windows.Forms.Padding(10, 15, 0, 2)
        Me.ExpandLevel_Btm.Name = "ExpandLevel_Btm"
        Me.ExpandLevel_Btm.Size = New System.Drawing.Size(58, 43)
        Me.ExpandLevel_Btm.Text = "Expand"
        Me.ExpandLevel_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ExpandLevel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ExpandLevel1_Btm
        '
        Me.ExpandLevel1_Btm.Name = "ExpandLevel1_Btm"
        Me.ExpandLevel1_Btm.Size = New System.Drawing.Size(110, 22)
        Me.ExpandLevel1_Btm.Text = "Level 1"
        '
        'ExpandLevel2_Btm
        '
        Me.ExpandLevel2_Btm.Name = "ExpandLevel2_Btm"
        Me.ExpandLevel2_Btm.Size = New System.Drawing.Size(110, 22)
        Me.ExpandLevel2_Btm.Text = "Level 2"
        '
        'ExpandLevel3_Btm
        '
        Me.ExpandLevel3_Btm.Name = "ExpandLevel3_Btm"
        Me.ExpandLevel3_Btm.Size = New System.Drawing.Size(110, 22)
        Me.ExpandLevel3_Btm.Text = "Level 3"
        '
        'ExpandLevel4_Btm
        '
        Me.ExpandLevel4_Btm.Checked = True
        Me.ExpandLevel4_Btm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ExpandLevel4_Btm.Name = "ExpandLevel4_Btm"
        Me.ExpandLevel4_Btm.Size = New System.Drawing.Size(110, 22)
        Me.ExpandLevel4_Btm.Text = "Level 4"
        '
        'FilterAccounts_Btm
        '
        Me.FilterAccounts_Btm.AutoSize = False
        Me.FilterAccounts_Btm.BackColor = System.Drawing.Color.White
        Me.FilterAccounts_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator2, Me.HideSelectedItemsToolStripMenuItem, Me.KeepOnlySelectedItemsToolStripMenuItem, Me.AccountsOnly_Mitem, Me.ToolStripSeparator1, Me.ClearFilterToolStripMenuItem, Me.ToolStripSeparator3, Me.AdvanceFilterToolStripMenuItem})
        Me.FilterAccounts_Btm.ForeColor = System.Drawing.Color.Black
        Me.FilterAccounts_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FilterAccounts_Btm.Margin = New System.Windows.Forms.Padding(5, 15, 1, 2)
        Me.FilterAccounts_Btm.Name = "FilterAccounts_Btm"
        Me.FilterAccounts_Btm.Size = New System.Drawing.Size(50, 50)
        Me.FilterAccounts_Btm.Text = "Filter"
        Me.FilterAccounts_Btm.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.FilterAccounts_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(242, 6)
        '
        'HideSelectedItemsToolStripMenuItem
        '
        Me.HideSelectedItemsToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.HideSelectedItemsToolStripMenuItem.Enabled = False
        Me.HideSelectedItemsToolStripMenuItem.Name = "HideSelectedItemsToolStripMenuItem"
        Me.HideSelectedItemsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HideSelectedItemsToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.HideSelectedItemsToolStripMenuItem.Text = "Hide selected items"
        '
        'KeepOnlySelectedItemsToolStripMenuItem
        '
        Me.KeepOnlySelectedItemsToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.KeepOnlySelectedItemsToolStripMenuItem.Enabled = False
        Me.KeepOnlySelectedItemsToolStripMenuItem.Name = "KeepOnlySelectedItemsToolStripMenuItem"
        Me.KeepOnlySelectedItemsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.KeepOnlySelectedItemsToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.KeepOnlySelectedItemsToolStripMenuItem.Text = "Keep only selected items"
        '
        'AccountsOnly_Mitem
        '
        Me.AccountsOnly_Mitem.BackColor = System.Drawing.Color.White
        Me.AccountsOnly_Mitem.Name = "AccountsOnly_Mitem"
        Me.AccountsOnly_Mitem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.AccountsOnly_Mitem.Size = New System.Drawing.Size(245, 22)
        Me.AccountsOnly_Mitem.Text = "Accounts Only"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(242, 6)
        '
        'ClearFilterToolStripMenuItem
        '
        Me.ClearFilterToolStripMenuItem.Enabled = False
        Me.ClearFilterToolStripMenuItem.Name = "ClearFilterToolStripMenuItem"
        Me.ClearFilterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ClearFilterToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ClearFilterToolStripMenuItem.Text = "Clear filter"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(242, 6)
        '
        'AdvanceFilterToolStripMenuItem
        '
        Me.AdvanceFilterToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.AdvanceFilterToolStripMenuItem.Name = "AdvanceFilterToolStripMenuItem"
        Me.AdvanceFilterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AdvanceFilterToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.AdvanceFilterToolStripMenuItem.Text = "Advance filter"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "filter-Silver-24.png")
        Me.ImageList1.Images.SetKeyName(1, "filter-24.png")
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Hideselecteditems_CMItem, Me.KeepOnlySelectedItemsCMItem, Me.ToolStripSeparator4, Me.AccountsOnly_CMItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(208, 76)
        Me.ContextMenuStrip1.Text = "Filter"
        '
        'Hideselecteditems_CMItem
        '
        Me.Hideselecteditems_CMItem.Name = "Hideselecteditems_CMItem"
        Me.Hideselecteditems_CMItem.Size = New System.Drawing.Size(207, 22)
        Me.Hideselecteditems_CMItem.Text = "Hide selected items"
        '
        'KeepOnlySelectedItemsCMItem
        '
        Me.KeepOnlySelectedItemsCMItem.Name = "KeepOnlySelectedItemsCMItem"
        Me.KeepOnlySelectedItemsCMItem.Size = New System.Drawing.Size(207, 22)
        Me.KeepOnlySelectedItemsCMItem.Text = "Keep Only Selected Items"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(204, 6)
        '
        'AccountsOnly_CMItem
        '
        Me.AccountsOnly_CMItem.Name = "AccountsOnly_CMItem"
        Me.AccountsOnly_CMItem.Size = New System.Drawing.Size(207, 22)
        Me.AccountsOnly_CMItem.Text = "Accounts Only"
        '
        'FinancialStatements_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1299, 534)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FinancialStatements_Frm"
        Me.Text = "Financial Statements"
        Me.Main_Pnl.ResumeLayout(False)
        Me.Grid_Pnl.ResumeLayout(False)
        CType(Me.DG_Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Control_Pnl.ResumeLayout(False)
        Me.Buttons_Tsp.ResumeLayout(False)
        Me.Buttons_Tsp.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Filter_Tsp.ResumeLayout(False)
        Me.Filter_Tsp.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
