<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocList_Frm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocList_Frm))
        Me.DG_Report = New System.Windows.Forms.DataGridView()
        Me.Trans_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Trans_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Trans_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Origin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Date_Created = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Created_By = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Last_Updated = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Trans_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FiscalYear_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SearchBy_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.Search_Txt = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Type_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.FiscalYear_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Month_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.Buttons_Tsp = New System.Windows.Forms.ToolStrip()
        Me.Ok_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Cancel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.New_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.JE_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.GE_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SO_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SI_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.RC_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToExcel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Print_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Buttons_Tsp.SuspendLayout()
        Me.SuspendLayout()
        '
        'DG_Report
        '
        Me.DG_Report.AllowUserToAddRows = False
        Me.DG_Report.AllowUserToDeleteRows = False
        Me.DG_Report.BackgroundColor = System.Drawing.Color.Black
        Me.DG_Report.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DG_Report.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DG_Report.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Trans_ID, Me.Trans_Date, Me.Trans_Desc, Me.Type, Me.Origin, Me.Date_Created, Me.Created_By, Me.Last_Updated, Me.Amount, Me.Trans_No, Me.FiscalYear_Col})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Report.DefaultCellStyle = DataGridViewCellStyle16
        Me.DG_Report.EnableHeadersVisualStyles = False
        Me.DG_Report.GridColor = System.Drawing.Color.DodgerBlue
        Me.DG_Report.Location = New System.Drawing.Point(0, 50)
        Me.DG_Report.MultiSelect = False
        Me.DG_Report.Name = "DG_Report"
        Me.DG_Report.ReadOnly = True
        Me.DG_Report.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DG_Report.RowHeadersVisible = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.White
        Me.DG_Report.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.DG_Report.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Black
        Me.DG_Report.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.ReadOnly = True
        Me.DG_Report.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Report.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Report.Size = New System.Drawing.Size(1034, 453)
        Me.DG_Report.TabIndex = 0
        '
        'Trans_ID
        '
        Me.Trans_ID.HeaderText = "Transaction ID"
        Me.Trans_ID.Name = "Trans_ID"
        Me.Trans_ID.ReadOnly = True
        '
        'Trans_Date
        '
        Me.Trans_Date.HeaderText = "Transaction Date"
        Me.Trans_Date.Name = "Trans_Date"
        Me.Trans_Date.ReadOnly = True
        Me.Trans_Date.Width = 113
        '
        'Trans_Desc
        '
        Me.Trans_Desc.HeaderText = "Description"
        Me.Trans_Desc.Name = "Trans_Desc"
        Me.Trans_Desc.ReadOnly = True
        Me.Trans_Desc.Width = 200
        '
        'Type
        '
        Me.Type.HeaderText = "Trans. Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        Me.Type.Width = 80
        '
        'Origin
        '
        Me.Origin.HeaderText = "Entry Type"
        Me.Origin.Name = "Origin"
        Me.Origin.ReadOnly = True
        Me.Origin.Width = 85
        '
        'Date_Created
        '
        Me.Date_Created.HeaderText = "Date Created"
        Me.Date_Created.Name = "Date_Created"
        Me.Date_Created.ReadOnly = True
        Me.Date_Created.Width = 125
        '
        'Created_By
        '
        Me.Created_By.HeaderText = "Created By"
        Me.Created_By.Name = "Created_By"
        Me.Created_By.ReadOnly = True
        Me.Created_By.Width = 85
        '
        'Last_Updated
        '
        Me.Last_Updated.HeaderText = "Last Updated"
        Me.Last_Updated.Name = "Last_Updated"
        Me.Last_Updated.ReadOnly = True
        Me.Last_Updated.Width = 125
        '
        'Amount
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle19
        Me.Amount.HeaderText = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.ReadOnly = True
        '
        'Trans_No
        '
        Me.Trans_No.HeaderText = "Trans_No"
        Me.Trans_No.Name = "Trans_No"
        Me.Trans_No.ReadOnly = True
        Me.Trans_No.Visible = False
        '
        'FiscalYear_Col
        '
        Me.FiscalYear_Col.HeaderText = "FiscalYear"
        Me.FiscalYear_Col.Name = "FiscalYear_Col"
        Me.FiscalYear_Col.ReadOnly = True
        Me.FiscalYear_Col.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightGray
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchBy_Cbx, Me.Search_Txt, Me.ToolStripSeparator2, Me.ToolStripLabel2, Me.ToolStripLabel3, Me.Type_Cbx, Me.ToolStripLabel4, Me.FiscalYear_Cbx, Me.ToolStripLabel1, Me.Month_Cbx})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(813, 50)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SearchBy_Cbx
        '
        Me.SearchBy_Cbx.AutoSize = False
        Me.SearchBy_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SearchBy_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.SearchBy_Cbx.Items.AddRange(New Object() {"Search ID", "Search Description"})
        Me.SearchBy_Cbx.Margin = New System.Windows.Forms.Padding(5, 0, 1, 0)
        Me.SearchBy_Cbx.Name = "SearchBy_Cbx"
        Me.SearchBy_Cbx.Size = New System.Drawing.Size(130, 21)
        '
        'Search_Txt
        '
        Me.Search_Txt.AutoSize = False
        Me.Search_Txt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Search_Txt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Search_Txt.Name = "Search_Txt"
        Me.Search_Txt.Size = New System.Drawing.Size(100, 22)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 50)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel2.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 47)
        Me.ToolStripLabel2.Text = "Filter By:"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(33, 47)
        Me.ToolStripLabel3.Text = "Type"
        '
        'Type_Cbx
        '
        Me.Type_Cbx.AutoSize = False
        Me.Type_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Type_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Type_Cbx.Margin = New System.Windows.Forms.Padding(5, 0, 1, 0)
        Me.Type_Cbx.Name = "Type_Cbx"
        Me.Type_Cbx.Size = New System.Drawing.Size(115, 21)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel4.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(62, 47)
        Me.ToolStripLabel4.Text = "Fiscal Year"
        '
        'FiscalYear_Cbx
        '
        Me.FiscalYear_Cbx.AutoSize = False
        Me.FiscalYear_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiscalYear_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FiscalYear_Cbx.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.FiscalYear_Cbx.Name = "FiscalYear_Cbx"
        Me.FiscalYear_Cbx.Size = New System.Drawing.Size(55, 21)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(43, 47)
        Me.ToolStripLabel1.Text = "Month"
        '
        'Month_Cbx
        '
        Me.Month_Cbx.AutoSize = False
        Me.Month_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Month_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Month_Cbx.Name = "Month_Cbx"
        Me.Month_Cbx.Size = New System.Drawing.Size(55, 21)
        '
        'Buttons_Tsp
        '
        Me.Buttons_Tsp.AutoSize = False
        Me.Buttons_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Buttons_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Buttons_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Buttons_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Buttons_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ok_Btm, Me.Cancel_Btm, Me.New_Btm, Me.ExportToExcel_Btm, Me.Print_Btm, Me.ToolStripSeparator1})
        Me.Buttons_Tsp.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Buttons_Tsp.Location = New System.Drawing.Point(786, 0)
        Me.Buttons_Tsp.Name = "Buttons_Tsp"
        Me.Buttons_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Buttons_Tsp.Size = New System.Drawing.Size(248, 50)
        Me.Buttons_Tsp.TabIndex = 83
        Me.Buttons_Tsp.TabStop = True
        '
        'Ok_Btm
        '
        Me.Ok_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Ok_Btm.AutoSize = False
        Me.Ok_Btm.BackColor = System.Drawing.Color.LightGray
        Me.Ok_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Ok_Btm.ForeColor = System.Drawing.Color.Black
        Me.Ok_Btm.Image = Global.ELLEVIO.My.Resources.Resources.Ok_Blue_32
        Me.Ok_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ok_Btm.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.Ok_Btm.Name = "Ok_Btm"
        Me.Ok_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Ok_Btm.Text = "Ok"
        Me.Ok_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Cancel_Btm
        '
        Me.Cancel_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Cancel_Btm.AutoSize = False
        Me.Cancel_Btm.BackColor = System.Drawing.Color.LightGray
        Me.Cancel_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cancel_Btm.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Btm.Image = Global.ELLEVIO.My.Resources.Resources.Cancel_16
        Me.Cancel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cancel_Btm.Margin = New System.Windows.Forms.Padding(0, 10, 0, 5)
        Me.Cancel_Btm.Name = "Cancel_Btm"
        Me.Cancel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Cancel_Btm.Text = "Cancel"
        Me.Cancel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'New_Btm
        '
        Me.New_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.New_Btm.AutoSize = False
        Me.New_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JE_Btm, Me.GE_Btm, Me.SO_Btm, Me.SI_Btm, Me.RC_Btm})
        Me.New_Btm.ForeColor = System.Drawing.Color.Black
        Me.New_Btm.Image = Global.ELLEVIO.My.Resources.Resources.New_file_32
        Me.New_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.New_Btm.Name = "New_Btm"
        Me.New_Btm.Size = New System.Drawing.Size(50, 35)
        Me.New_Btm.Text = "New"
        Me.New_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'JE_Btm
        '
        Me.JE_Btm.Name = "JE_Btm"
        Me.JE_Btm.Size = New System.Drawing.Size(144, 22)
        Me.JE_Btm.Text = "Journal Entry"
        '
        'GE_Btm
        '
        Me.GE_Btm.Name = "GE_Btm"
        Me.GE_Btm.Size = New System.Drawing.Size(144, 22)
        Me.GE_Btm.Text = "Guidedl Entry"
        '
        'SO_Btm
        '
        Me.SO_Btm.Name = "SO_Btm"
        Me.SO_Btm.Size = New System.Drawing.Size(144, 22)
        Me.SO_Btm.Text = "Sales Order"
        '
        'SI_Btm
        '
        Me.SI_Btm.Name = "SI_Btm"
        Me.SI_Btm.Size = New System.Drawing.Size(144, 22)
        Me.SI_Btm.Text = "Sales Invoice"
        '
        'RC_Btm
        '
        Me.RC_Btm.Name = "RC_Btm"
        Me.RC_Btm.Size = New System.Drawing.Size(144, 22)
        Me.RC_Btm.Text = "Receipt"
        '
        'ExportToExcel_Btm
        '
        Me.ExportToExcel_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ExportToExcel_Btm.AutoSize = False
        Me.ExportToExcel_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ExportToExcel_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ExportToExcel_Btm.ForeColor = System.Drawing.Color.Black
        Me.ExportToExcel_Btm.Image = Global.ELLEVIO.My.Resources.Resources.excel16x16
        Me.ExportToExcel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportToExcel_Btm.Name = "ExportToExcel_Btm"
        Me.ExportToExcel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.ExportToExcel_Btm.Text = "Excel"
        Me.ExportToExcel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ExportToExcel_Btm.ToolTipText = "Expot To Excel"
        '
        'Print_Btm
        '
        Me.Print_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Print_Btm.AutoSize = False
        Me.Print_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Print_Btm.ForeColor = System.Drawing.Color.Black
        Me.Print_Btm.Image = Global.ELLEVIO.My.Resources.Resources.Print_24
        Me.Print_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Print_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Print_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.Print_Btm.Name = "Print_Btm"
        Me.Print_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Print_Btm.Text = "Print"
        Me.Print_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Print_Btm.ToolTipText = "Print"
        Me.Print_Btm.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 50)
        '
        'DocList_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1035, 503)
        Me.Controls.Add(Me.Buttons_Tsp)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.DG_Report)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DocList_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Document Selection"
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Buttons_Tsp.ResumeLayout(False)
        Me.Buttons_Tsp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DG_Report As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Search_Txt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Type_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents FiscalYear_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents SearchBy_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Buttons_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents Ok_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cancel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportToExcel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Print_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents New_Btm As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents JE_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SO_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SI_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RC_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GE_Btm As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Trans_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Trans_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Trans_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Origin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Date_Created As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Created_By As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Last_Updated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Trans_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FiscalYear_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Month_Cbx As System.Windows.Forms.ToolStripComboBox
End Class
