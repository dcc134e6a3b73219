<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SO_SI_List_Frm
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SO_SI_List_Frm))
        Me.FiscalYear_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.Status_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.Status_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.FilterBy_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.ExportToExcel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Cancel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Ok_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Search_Txt = New System.Windows.Forms.ToolStripTextBox()
        Me.Customer_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.No_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.New_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Customer_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.FiscalYear_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Month_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.DG_Report = New System.Windows.Forms.DataGridView()
        Me.InvoiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InvoiceDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Customer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Trans_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Trans_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Salesperson = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Job = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Due_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Trans_No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FiscalYear_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FiscalYear_Lbl
        '
        Me.FiscalYear_Lbl.ForeColor = System.Drawing.Color.Black
        Me.FiscalYear_Lbl.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.FiscalYear_Lbl.Name = "FiscalYear_Lbl"
        Me.FiscalYear_Lbl.Size = New System.Drawing.Size(62, 47)
        Me.FiscalYear_Lbl.Text = "Fiscal Year"
        '
        'Status_Cbx
        '
        Me.Status_Cbx.AutoSize = False
        Me.Status_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Status_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Status_Cbx.Margin = New System.Windows.Forms.Padding(5, 0, 1, 0)
        Me.Status_Cbx.Name = "Status_Cbx"
        Me.Status_Cbx.Size = New System.Drawing.Size(90, 21)
        '
        'Status_Lbl
        '
        Me.Status_Lbl.ForeColor = System.Drawing.Color.Black
        Me.Status_Lbl.Name = "Status_Lbl"
        Me.Status_Lbl.Size = New System.Drawing.Size(39, 47)
        Me.Status_Lbl.Text = "Status"
        '
        'FilterBy_Lbl
        '
        Me.FilterBy_Lbl.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FilterBy_Lbl.ForeColor = System.Drawing.Color.Black
        Me.FilterBy_Lbl.Margin = New System.Windows.Forms.Padding(5, 1, 5, 2)
        Me.FilterBy_Lbl.Name = "FilterBy_Lbl"
        Me.FilterBy_Lbl.Size = New System.Drawing.Size(51, 47)
        Me.FilterBy_Lbl.Text = "Filter By:"
        '
        'ExportToExcel_Btm
        '
        Me.ExportToExcel_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ExportToExcel_Btm.AutoSize = False
        Me.ExportToExcel_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ExportToExcel_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ExportToExcel_Btm.ForeColor = System.Drawing.Color.Black
        Me.ExportToExcel_Btm.Image = My.Resources.Resources.excel16x16
        Me.ExportToExcel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportToExcel_Btm.Name = "ExportToExcel_Btm"
        Me.ExportToExcel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.ExportToExcel_Btm.Text = "Excel"
        Me.ExportToExcel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ExportToExcel_Btm.ToolTipText = "Expot To Excel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 50)
        '
        'Cancel_Btm
        '
        Me.Cancel_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Cancel_Btm.AutoSize = False
        Me.Cancel_Btm.BackColor = System.Drawing.Color.LightGray
        Me.Cancel_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cancel_Btm.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Btm.Image = My.Resources.Resources.Cancel_16
        Me.Cancel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cancel_Btm.Margin = New System.Windows.Forms.Padding(0, 10, 0, 5)
        Me.Cancel_Btm.Name = "Cancel_Btm"
        Me.Cancel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Cancel_Btm.Text = "Cancel"
        Me.Cancel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 50)
        '
        'Ok_Btm
        '
        Me.Ok_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Ok_Btm.AutoSize = False
        Me.Ok_Btm.BackColor = System.Drawing.Color.LightGray
        Me.Ok_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Ok_Btm.ForeColor = System.Drawing.Color.Black
        Me.Ok_Btm.Image = My.Resources.Resources.Ok_Blue_32
        Me.Ok_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ok_Btm.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.Ok_Btm.Name = "Ok_Btm"
        Me.Ok_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Ok_Btm.Text = "Ok"
        Me.Ok_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Search_Txt
        '
        Me.Search_Txt.AutoSize = False
        Me.Search_Txt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Search_Txt.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Search_Txt.Name = "Search_Txt"
        Me.Search_Txt.Size = New System.Drawing.Size(70, 22)
        '
        'Customer_Cbx
        '
        Me.Customer_Cbx.AutoSize = False
        Me.Customer_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Customer_Cbx.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Customer_Cbx.Name = "Customer_Cbx"
        Me.Customer_Cbx.Size = New System.Drawing.Size(120, 21)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightGray
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.No_Lbl, Me.Search_Txt, Me.Ok_Btm, Me.ToolStripSeparator2, Me.Cancel_Btm, Me.New_Btm, Me.ExportToExcel_Btm, Me.ToolStripSeparator1, Me.FilterBy_Lbl, Me.Customer_Lbl, Me.Customer_Cbx, Me.Status_Lbl, Me.Status_Cbx, Me.FiscalYear_Lbl, Me.FiscalYear_Cbx, Me.ToolStripLabel1, Me.Month_Cbx})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(980, 50)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'No_Lbl
        '
        Me.No_Lbl.Margin = New System.Windows.Forms.Padding(5, 1, 0, 2)
        Me.No_Lbl.Name = "No_Lbl"
        Me.No_Lbl.Size = New System.Drawing.Size(26, 47)
        Me.No_Lbl.Text = "No."
        '
        'New_Btm
        '
        Me.New_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.New_Btm.AutoSize = False
        Me.New_Btm.BackColor = System.Drawing.Color.LightGray
        Me.New_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.New_Btm.ForeColor = System.Drawing.Color.Black
        Me.New_Btm.Image = My.Resources.Resources.New_file_32
        Me.New_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.New_Btm.Name = "New_Btm"
        Me.New_Btm.Size = New System.Drawing.Size(50, 35)
        Me.New_Btm.Text = "New"
        Me.New_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Customer_Lbl
        '
        Me.Customer_Lbl.Name = "Customer_Lbl"
        Me.Customer_Lbl.Size = New System.Drawing.Size(59, 47)
        Me.Customer_Lbl.Text = "Customer"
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
        'DG_Report
        '
        Me.DG_Report.AllowUserToAddRows = False
        Me.DG_Report.AllowUserToDeleteRows = False
        Me.DG_Report.AllowUserToResizeRows = False
        Me.DG_Report.BackgroundColor = System.Drawing.Color.Black
        Me.DG_Report.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DG_Report.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DG_Report.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.InvoiceNo, Me.InvoiceDate, Me.Customer, Me.Trans_ID, Me.Trans_Date, Me.Salesperson, Me.Job, Me.Due_Date, Me.Status, Me.Amount, Me.Trans_No, Me.FiscalYear_Col})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Report.DefaultCellStyle = DataGridViewCellStyle14
        Me.DG_Report.EnableHeadersVisualStyles = False
        Me.DG_Report.GridColor = System.Drawing.Color.DodgerBlue
        Me.DG_Report.Location = New System.Drawing.Point(0, 50)
        Me.DG_Report.MultiSelect = False
        Me.DG_Report.Name = "DG_Report"
        Me.DG_Report.ReadOnly = True
        Me.DG_Report.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.DG_Report.RowHeadersVisible = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        Me.DG_Report.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.DG_Report.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Black
        Me.DG_Report.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.DG_Report.RowTemplate.ReadOnly = True
        Me.DG_Report.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Report.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Report.Size = New System.Drawing.Size(980, 410)
        Me.DG_Report.TabIndex = 2
        '
        'InvoiceNo
        '
        Me.InvoiceNo.HeaderText = "No."
        Me.InvoiceNo.Name = "InvoiceNo"
        Me.InvoiceNo.ReadOnly = True
        Me.InvoiceNo.Width = 80
        '
        'InvoiceDate
        '
        Me.InvoiceDate.HeaderText = "Date"
        Me.InvoiceDate.Name = "InvoiceDate"
        Me.InvoiceDate.ReadOnly = True
        Me.InvoiceDate.Width = 85
        '
        'Customer
        '
        Me.Customer.HeaderText = "Customer"
        Me.Customer.Name = "Customer"
        Me.Customer.ReadOnly = True
        Me.Customer.Width = 120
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
        Me.Trans_Date.Width = 115
        '
        'Salesperson
        '
        Me.Salesperson.HeaderText = "Salesperson"
        Me.Salesperson.Name = "Salesperson"
        Me.Salesperson.ReadOnly = True
        '
        'Job
        '
        Me.Job.HeaderText = "Job"
        Me.Job.Name = "Job"
        Me.Job.ReadOnly = True
        '
        'Due_Date
        '
        Me.Due_Date.HeaderText = "Due Date"
        Me.Due_Date.Name = "Due_Date"
        Me.Due_Date.ReadOnly = True
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        Me.Status.Width = 75
        '
        'Amount
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.Amount.DefaultCellStyle = DataGridViewCellStyle17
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
        'SO_SI_List_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(980, 458)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.DG_Report)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SO_SI_List_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Order List"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FiscalYear_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Status_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Status_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents FilterBy_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ExportToExcel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Cancel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Ok_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Search_Txt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Customer_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents FiscalYear_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents DG_Report As System.Windows.Forms.DataGridView
    Friend WithEvents No_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Customer_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents FiscalYear_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents New_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents InvoiceNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Customer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Trans_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Trans_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Salesperson As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Job As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Due_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Trans_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Month_Cbx As System.Windows.Forms.ToolStripComboBox
End Class
