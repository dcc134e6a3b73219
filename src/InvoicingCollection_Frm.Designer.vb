Partial Class InvoicingCollection_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Grid_Pnl = New System.Windows.Forms.Panel()
        Me.DG_Report = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DueDate_Rbn = New System.Windows.Forms.RadioButton()
        Me.TransDate_Rbn = New System.Windows.Forms.RadioButton()
        Me.ToDate_Dtp = New System.Windows.Forms.DateTimePicker()
        Me.FromDate_Dtp = New System.Windows.Forms.DateTimePicker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Customer_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.Status_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.Customer_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.Status_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.Job_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.Salesperson_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.Job_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.Salesperson_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.Filter_Tsp = New System.Windows.Forms.ToolStrip()
        Me.WildCard_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.WildCard_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.WCOperator_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.WCCriteria_Txt = New System.Windows.Forms.ToolStripTextBox()
        Me.Control_Pnl = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Sort_Btm = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Buttons_Tsp = New System.Windows.Forms.ToolStrip()
        Me.Reset_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ExportToExcel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.AutoRefresh_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Run_Btm = New System.Windows.Forms.ToolStripButton()
        Me.DocSelection_Tsp = New System.Windows.Forms.ToolStrip()
        Me.Type_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.Type_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.Main_Pnl = New System.Windows.Forms.Panel()
        Me.Grid_Pnl.SuspendLayout()
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Filter_Tsp.SuspendLayout()
        Me.Control_Pnl.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Buttons_Tsp.SuspendLayout()
        Me.DocSelection_Tsp.SuspendLayout()
        Me.Main_Pnl.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid_Pnl
        '
        Me.Grid_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Grid_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Grid_Pnl.Controls.Add(Me.DG_Report)
        Me.Grid_Pnl.Location = New System.Drawing.Point(20, 90)
        Me.Grid_Pnl.Name = "Grid_Pnl"
        Me.Grid_Pnl.Size = New System.Drawing.Size(1455, 555)
        Me.Grid_Pnl.TabIndex = 79
        '
        'DG_Report
        '
        Me.DG_Report.AllowUserToAddRows = False
        Me.DG_Report.AllowUserToDeleteRows = False
        Me.DG_Report.AllowUserToResizeRows = False
        Me.DG_Report.BackgroundColor = System.Drawing.Color.Lavender
        Me.DG_Report.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DG_Report.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.DG_Report.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DG_Report.ColumnHeadersHeight = 22
        Me.DG_Report.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DG_Report.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG_Report.EnableHeadersVisualStyles = False
        Me.DG_Report.GridColor = System.Drawing.Color.Blue
        Me.DG_Report.Location = New System.Drawing.Point(0, 0)
        Me.DG_Report.MultiSelect = False
        Me.DG_Report.Name = "DG_Report"
        Me.DG_Report.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DG_Report.RowHeadersVisible = False
        Me.DG_Report.RowHeadersWidth = 20
        Me.DG_Report.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DG_Report.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DG_Report.Size = New System.Drawing.Size(1364, 552)
        Me.DG_Report.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(144, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "To"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "From"
        '
        'DueDate_Rbn
        '
        Me.DueDate_Rbn.Location = New System.Drawing.Point(169, 10)
        Me.DueDate_Rbn.Name = "DueDate_Rbn"
        Me.DueDate_Rbn.Size = New System.Drawing.Size(75, 17)
        Me.DueDate_Rbn.TabIndex = 5
        Me.DueDate_Rbn.TabStop = True
        Me.DueDate_Rbn.Text = "Due Date"
        Me.DueDate_Rbn.UseVisualStyleBackColor = True
        '
        'TransDate_Rbn
        '
        Me.TransDate_Rbn.Checked = True
        Me.TransDate_Rbn.Location = New System.Drawing.Point(39, 10)
        Me.TransDate_Rbn.Name = "TransDate_Rbn"
        Me.TransDate_Rbn.Size = New System.Drawing.Size(107, 17)
        Me.TransDate_Rbn.TabIndex = 3
        Me.TransDate_Rbn.TabStop = True
        Me.TransDate_Rbn.Text = "Transaction Date"
        Me.TransDate_Rbn.UseVisualStyleBackColor = True
        '
        'ToDate_Dtp
        '
        Me.ToDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDate_Dtp.Location = New System.Drawing.Point(166, 33)
        Me.ToDate_Dtp.Name = "ToDate_Dtp"
        Me.ToDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.ToDate_Dtp.TabIndex = 7
        '
        'FromDate_Dtp
        '
        Me.FromDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDate_Dtp.Location = New System.Drawing.Point(38, 33)
        Me.FromDate_Dtp.Name = "FromDate_Dtp"
        Me.FromDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.FromDate_Dtp.TabIndex = 6
        '
        'Customer_Lbl
        '
        Me.Customer_Lbl.AutoSize = False
        Me.Customer_Lbl.Margin = New System.Windows.Forms.Padding(5, 10, 0, 2)
        Me.Customer_Lbl.Name = "Customer_Lbl"
        Me.Customer_Lbl.Size = New System.Drawing.Size(59, 15)
        Me.Customer_Lbl.Text = "Customer"
        '
        'Status_Lbl
        '
        Me.Status_Lbl.Margin = New System.Windows.Forms.Padding(-55, 40, 0, 2)
        Me.Status_Lbl.Name = "Status_Lbl"
        Me.Status_Lbl.Size = New System.Drawing.Size(39, 13)
        Me.Status_Lbl.Text = "Status"
        '
        'Customer_Cbx
        '
        Me.Customer_Cbx.AutoSize = False
        Me.Customer_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Customer_Cbx.Margin = New System.Windows.Forms.Padding(20, 10, 1, 0)
        Me.Customer_Cbx.Name = "Customer_Cbx"
        Me.Customer_Cbx.Size = New System.Drawing.Size(100, 21)
        Me.Customer_Cbx.ToolTipText = "Type Customer name and press Enter"
        '
        'Status_Cbx
        '
        Me.Status_Cbx.AutoSize = False
        Me.Status_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Status_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Status_Cbx.Margin = New System.Windows.Forms.Padding(-100, 40, 1, 0)
        Me.Status_Cbx.Name = "Status_Cbx"
        Me.Status_Cbx.Size = New System.Drawing.Size(100, 21)
        '
        'Job_Lbl
        '
        Me.Job_Lbl.Margin = New System.Windows.Forms.Padding(5, 10, 0, 2)
        Me.Job_Lbl.Name = "Job_Lbl"
        Me.Job_Lbl.Size = New System.Drawing.Size(25, 13)
        Me.Job_Lbl.Text = "Job"
        '
        'Salesperson_Lbl
        '
        Me.Salesperson_Lbl.Margin = New System.Windows.Forms.Padding(-25, 40, 0, 2)
        Me.Salesperson_Lbl.Name = "Salesperson_Lbl"
        Me.Salesperson_Lbl.Size = New System.Drawing.Size(69, 13)
        Me.Salesperson_Lbl.Text = "Salesperson"
        '
        'Job_Cbx
        '
        Me.Job_Cbx.AutoSize = False
        Me.Job_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Job_Cbx.Margin = New System.Windows.Forms.Padding(5, 10, 1, 0)
        Me.Job_Cbx.Name = "Job_Cbx"
        Me.Job_Cbx.Size = New System.Drawing.Size(100, 21)
        Me.Job_Cbx.ToolTipText = "Type Job name and press Enter"
        '
        'Salesperson_Cbx
        '
        Me.Salesperson_Cbx.AutoSize = False
        Me.Salesperson_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Salesperson_Cbx.Margin = New System.Windows.Forms.Padding(-100, 40, 1, 0)
        Me.Salesperson_Cbx.Name = "Salesperson_Cbx"
        Me.Salesperson_Cbx.Size = New System.Drawing.Size(100, 21)
        Me.Salesperson_Cbx.ToolTipText = "Type Salesperson name and press Enter"
        '
        'Filter_Tsp
        '
        Me.Filter_Tsp.AutoSize = False
        Me.Filter_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Filter_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Filter_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Filter_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Filter_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Customer_Lbl, Me.Status_Lbl, Me.Customer_Cbx, Me.Status_Cbx, Me.Job_Lbl, Me.Salesperson_Lbl, Me.Job_Cbx, Me.Salesperson_Cbx, Me.WildCard_Lbl, Me.WildCard_Cbx, Me.WCOperator_Cbx, Me.WCCriteria_Txt})
        Me.Filter_Tsp.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.Filter_Tsp.Location = New System.Drawing.Point(405, 0)
        Me.Filter_Tsp.Name = "Filter_Tsp"
        Me.Filter_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Filter_Tsp.Size = New System.Drawing.Size(536, 70)
        Me.Filter_Tsp.TabIndex = 0
        Me.Filter_Tsp.TabStop = True
        '
        'WildCard_Lbl
        '
        Me.WildCard_Lbl.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.WildCard_Lbl.Name = "WildCard_Lbl"
        Me.WildCard_Lbl.Size = New System.Drawing.Size(58, 13)
        Me.WildCard_Lbl.Text = "Wild Card"
        '
        'WildCard_Cbx
        '
        Me.WildCard_Cbx.AutoSize = False
        Me.WildCard_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WildCard_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.WildCard_Cbx.Margin = New System.Windows.Forms.Padding(-55, 15, 1, 0)
        Me.WildCard_Cbx.Name = "WildCard_Cbx"
        Me.WildCard_Cbx.Size = New System.Drawing.Size(150, 21)
        '
        'WCOperator_Cbx
        '
        Me.WCOperator_Cbx.AutoSize = False
        Me.WCOperator_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WCOperator_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.WCOperator_Cbx.Margin = New System.Windows.Forms.Padding(-150, 40, 1, 0)
        Me.WCOperator_Cbx.Name = "WCOperator_Cbx"
        Me.WCOperator_Cbx.Size = New System.Drawing.Size(85, 21)
        '
        'WCCriteria_Txt
        '
        Me.WCCriteria_Txt.AutoSize = False
        Me.WCCriteria_Txt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.WCCriteria_Txt.Margin = New System.Windows.Forms.Padding(5, 40, 1, 0)
        Me.WCCriteria_Txt.Name = "WCCriteria_Txt"
        Me.WCCriteria_Txt.Size = New System.Drawing.Size(60, 22)
        '
        'Control_Pnl
        '
        Me.Control_Pnl.BackColor = System.Drawing.Color.LightGray
        Me.Control_Pnl.Controls.Add(Me.ToolStrip1)
        Me.Control_Pnl.Controls.Add(Me.Panel1)
        Me.Control_Pnl.Controls.Add(Me.Buttons_Tsp)
        Me.Control_Pnl.Controls.Add(Me.DocSelection_Tsp)
        Me.Control_Pnl.Controls.Add(Me.Filter_Tsp)
        Me.Control_Pnl.Dock = System.Windows.Forms.DockStyle.Top
        Me.Control_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Control_Pnl.Name = "Control_Pnl"
        Me.Control_Pnl.Size = New System.Drawing.Size(1378, 70)
        Me.Control_Pnl.TabIndex = 80
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightGray
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.Sort_Btm, Me.ToolStripSeparator3})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(936, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.Size = New System.Drawing.Size(95, 70)
        Me.ToolStrip1.TabIndex = 82
        Me.ToolStrip1.TabStop = True
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(15, 5, 0, 2)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(41, 13)
        Me.ToolStripLabel1.Text = "Sort By"
        '
        'Sort_Btm
        '
        Me.Sort_Btm.AutoSize = False
        Me.Sort_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.Sort_Btm.Image = My.Resources.Resources.sort_columns_16
        Me.Sort_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Sort_Btm.Name = "Sort_Btm"
        Me.Sort_Btm.Size = New System.Drawing.Size(80, 33)
        Me.Sort_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Sort_Btm.ToolTipText = "Asc"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem1.Text = "Trans Date"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem2.Text = "Trans ID"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem3.Text = "Customer ID"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem5.Text = "SO/SI/RC Date"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(147, 22)
        Me.ToolStripMenuItem6.Text = "Due Date"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AutoSize = False
        Me.ToolStripSeparator3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 70)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.Controls.Add(Me.TransDate_Rbn)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.FromDate_Dtp)
        Me.Panel1.Controls.Add(Me.DueDate_Rbn)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ToDate_Dtp)
        Me.Panel1.Location = New System.Drawing.Point(125, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(272, 68)
        Me.Panel1.TabIndex = 81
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
        Me.Buttons_Tsp.Location = New System.Drawing.Point(1034, 0)
        Me.Buttons_Tsp.Name = "Buttons_Tsp"
        Me.Buttons_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Buttons_Tsp.Size = New System.Drawing.Size(472, 70)
        Me.Buttons_Tsp.TabIndex = 14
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
        'DocSelection_Tsp
        '
        Me.DocSelection_Tsp.AutoSize = False
        Me.DocSelection_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.DocSelection_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.DocSelection_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.DocSelection_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.DocSelection_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Type_Lbl, Me.Type_Cbx})
        Me.DocSelection_Tsp.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.DocSelection_Tsp.Location = New System.Drawing.Point(3, 0)
        Me.DocSelection_Tsp.Name = "DocSelection_Tsp"
        Me.DocSelection_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.DocSelection_Tsp.Size = New System.Drawing.Size(402, 70)
        Me.DocSelection_Tsp.TabIndex = 81
        Me.DocSelection_Tsp.TabStop = True
        '
        'Type_Lbl
        '
        Me.Type_Lbl.AutoSize = False
        Me.Type_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Type_Lbl.ForeColor = System.Drawing.Color.Black
        Me.Type_Lbl.Margin = New System.Windows.Forms.Padding(10, 5, 5, 2)
        Me.Type_Lbl.Name = "Type_Lbl"
        Me.Type_Lbl.Padding = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.Type_Lbl.Size = New System.Drawing.Size(90, 20)
        Me.Type_Lbl.Text = "Report By:"
        Me.Type_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Type_Cbx
        '
        Me.Type_Cbx.AutoSize = False
        Me.Type_Cbx.DropDownHeight = 60
        Me.Type_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Type_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Type_Cbx.IntegralHeight = False
        Me.Type_Cbx.Items.AddRange(New Object() {"Orders", "Invoices", "Receipts"})
        Me.Type_Cbx.Margin = New System.Windows.Forms.Padding(-95, 25, 5, 0)
        Me.Type_Cbx.MaxDropDownItems = 2
        Me.Type_Cbx.Name = "Type_Cbx"
        Me.Type_Cbx.Size = New System.Drawing.Size(100, 21)
        '
        'Main_Pnl
        '
        Me.Main_Pnl.BackColor = System.Drawing.Color.White
        Me.Main_Pnl.Controls.Add(Me.Control_Pnl)
        Me.Main_Pnl.Controls.Add(Me.Grid_Pnl)
        Me.Main_Pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1378, 454)
        Me.Main_Pnl.TabIndex = 81
        '
        'InvoicingCollection_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1378, 454)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoicingCollection_Frm"
        Me.Text = "Invoicing/Collection Tracking"
        Me.Grid_Pnl.ResumeLayout(False)
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Filter_Tsp.ResumeLayout(False)
        Me.Filter_Tsp.PerformLayout()
        Me.Control_Pnl.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Buttons_Tsp.ResumeLayout(False)
        Me.Buttons_Tsp.PerformLayout()
        Me.DocSelection_Tsp.ResumeLayout(False)
        Me.DocSelection_Tsp.PerformLayout()
        Me.Main_Pnl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grid_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ToDate_Dtp As System.Windows.Forms.DateTimePicker
End Class
