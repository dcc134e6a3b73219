<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustStatement_Frm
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Grid_Pnl = New System.Windows.Forms.Panel
        Me.DG_Report = New System.Windows.Forms.DataGridView
        Me.Trans_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Transaction_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Invoice_No = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Receipt_Ref = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Debit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Credit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Balance = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Control_Pnl = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToPeriod_Cbx = New System.Windows.Forms.ComboBox
        Me.FromPeriod_Cbx = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.FiscalYear_Cbx = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ToDate_Dtp = New System.Windows.Forms.DateTimePicker
        Me.FromDate_Dtp = New System.Windows.Forms.DateTimePicker
        Me.Period_Rbn = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.TransDate_Rbn = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Main_Tsp = New System.Windows.Forms.ToolStrip
        Me.Account_Lbl = New System.Windows.Forms.ToolStripLabel
        Me.Account_Txt = New System.Windows.Forms.ToolStripTextBox
        Me.Find_Btm = New System.Windows.Forms.ToolStripButton
        Me.AccID_Lbl = New System.Windows.Forms.ToolStripLabel
        Me.AccID_Txt = New System.Windows.Forms.ToolStripTextBox
        Me.CustCompanyName_Lbl = New System.Windows.Forms.ToolStripLabel
        Me.CustCompanyName_Txt = New System.Windows.Forms.ToolStripLabel
        Me.Parent_Lbl = New System.Windows.Forms.ToolStripLabel
        Me.Parent_Txt = New System.Windows.Forms.ToolStripLabel
        Me.CustCountry_Lbl = New System.Windows.Forms.ToolStripLabel
        Me.CustCountry_Txt = New System.Windows.Forms.ToolStripLabel
        Me.Type_Lbl = New System.Windows.Forms.ToolStripLabel
        Me.CustCity_Txt = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Buttons_Tsp = New System.Windows.Forms.ToolStrip
        Me.Reset_Btm = New System.Windows.Forms.ToolStripButton
        Me.ExportToExcel_Btm = New System.Windows.Forms.ToolStripButton
        Me.AutoRefresh_Btm = New System.Windows.Forms.ToolStripButton
        Me.Run_Btm = New System.Windows.Forms.ToolStripButton
        Me.Main_Pnl = New System.Windows.Forms.Panel
        Me.Grid_Pnl.SuspendLayout()
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Control_Pnl.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Main_Tsp.SuspendLayout()
        Me.Buttons_Tsp.SuspendLayout()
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
        Me.Grid_Pnl.TabIndex = 81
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
        Me.DG_Report.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Trans_Date, Me.Transaction_ID, Me.Description, Me.Invoice_No, Me.Receipt_Ref, Me.Debit, Me.Credit, Me.Balance})
        Me.DG_Report.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG_Report.EnableHeadersVisualStyles = False
        Me.DG_Report.GridColor = System.Drawing.SystemColors.MenuHighlight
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
        Me.DG_Report.Size = New System.Drawing.Size(1364, 735)
        Me.DG_Report.TabIndex = 13
        '
        'Trans_Date
        '
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Trans_Date.DefaultCellStyle = DataGridViewCellStyle3
        Me.Trans_Date.HeaderText = "Transaction Date"
        Me.Trans_Date.Name = "Trans_Date"
        Me.Trans_Date.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Transaction_ID
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Transaction_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.Transaction_ID.HeaderText = "Transaction ID"
        Me.Transaction_ID.Name = "Transaction_ID"
        Me.Transaction_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Description
        '
        Me.Description.HeaderText = "Description"
        Me.Description.Name = "Description"
        Me.Description.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Description.Width = 500
        '
        'Invoice_No
        '
        Me.Invoice_No.HeaderText = "Invoice No."
        Me.Invoice_No.Name = "Invoice_No"
        '
        'Receipt_Ref
        '
        Me.Receipt_Ref.HeaderText = "Receipt Ref."
        Me.Receipt_Ref.Name = "Receipt_Ref"
        '
        'Debit
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.Debit.DefaultCellStyle = DataGridViewCellStyle5
        Me.Debit.HeaderText = "Debit"
        Me.Debit.Name = "Debit"
        Me.Debit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Credit
        '
        DataGridViewCellStyle6.Format = "N2"
        Me.Credit.DefaultCellStyle = DataGridViewCellStyle6
        Me.Credit.HeaderText = "Credit"
        Me.Credit.Name = "Credit"
        Me.Credit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Balance
        '
        DataGridViewCellStyle7.Format = "N2"
        Me.Balance.DefaultCellStyle = DataGridViewCellStyle7
        Me.Balance.HeaderText = "Balance"
        Me.Balance.Name = "Balance"
        Me.Balance.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ToolTip1
        '
        '
        'Timer1
        '
        '
        'Control_Pnl
        '
        Me.Control_Pnl.BackColor = System.Drawing.Color.LightGray
        Me.Control_Pnl.Controls.Add(Me.Panel1)
        Me.Control_Pnl.Controls.Add(Me.Main_Tsp)
        Me.Control_Pnl.Controls.Add(Me.Buttons_Tsp)
        Me.Control_Pnl.Dock = System.Windows.Forms.DockStyle.Top
        Me.Control_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Control_Pnl.Name = "Control_Pnl"
        Me.Control_Pnl.Size = New System.Drawing.Size(1317, 75)
        Me.Control_Pnl.TabIndex = 85
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ToPeriod_Cbx)
        Me.Panel1.Controls.Add(Me.FromPeriod_Cbx)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.FiscalYear_Cbx)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.ToDate_Dtp)
        Me.Panel1.Controls.Add(Me.FromDate_Dtp)
        Me.Panel1.Controls.Add(Me.Period_Rbn)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TransDate_Rbn)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(597, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(357, 70)
        Me.Panel1.TabIndex = 84
        '
        'ToPeriod_Cbx
        '
        Me.ToPeriod_Cbx.DropDownHeight = 100
        Me.ToPeriod_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToPeriod_Cbx.DropDownWidth = 100
        Me.ToPeriod_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToPeriod_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToPeriod_Cbx.ForeColor = System.Drawing.Color.Black
        Me.ToPeriod_Cbx.FormattingEnabled = True
        Me.ToPeriod_Cbx.IntegralHeight = False
        Me.ToPeriod_Cbx.ItemHeight = 13
        Me.ToPeriod_Cbx.Location = New System.Drawing.Point(129, 44)
        Me.ToPeriod_Cbx.Name = "ToPeriod_Cbx"
        Me.ToPeriod_Cbx.Size = New System.Drawing.Size(71, 21)
        Me.ToPeriod_Cbx.TabIndex = 32
        '
        'FromPeriod_Cbx
        '
        Me.FromPeriod_Cbx.DropDownHeight = 100
        Me.FromPeriod_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FromPeriod_Cbx.DropDownWidth = 100
        Me.FromPeriod_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FromPeriod_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FromPeriod_Cbx.ForeColor = System.Drawing.Color.Black
        Me.FromPeriod_Cbx.FormattingEnabled = True
        Me.FromPeriod_Cbx.IntegralHeight = False
        Me.FromPeriod_Cbx.ItemHeight = 13
        Me.FromPeriod_Cbx.Location = New System.Drawing.Point(129, 20)
        Me.FromPeriod_Cbx.Name = "FromPeriod_Cbx"
        Me.FromPeriod_Cbx.Size = New System.Drawing.Size(71, 21)
        Me.FromPeriod_Cbx.TabIndex = 31
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(93, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "To"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(93, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "From"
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
        Me.FiscalYear_Cbx.Location = New System.Drawing.Point(7, 33)
        Me.FiscalYear_Cbx.Name = "FiscalYear_Cbx"
        Me.FiscalYear_Cbx.Size = New System.Drawing.Size(71, 21)
        Me.FiscalYear_Cbx.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 12)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Fiscal Year"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToDate_Dtp
        '
        Me.ToDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ToDate_Dtp.Location = New System.Drawing.Point(246, 44)
        Me.ToDate_Dtp.Name = "ToDate_Dtp"
        Me.ToDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.ToDate_Dtp.TabIndex = 15
        '
        'FromDate_Dtp
        '
        Me.FromDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FromDate_Dtp.Location = New System.Drawing.Point(246, 21)
        Me.FromDate_Dtp.Name = "FromDate_Dtp"
        Me.FromDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.FromDate_Dtp.TabIndex = 14
        '
        'Period_Rbn
        '
        Me.Period_Rbn.Checked = True
        Me.Period_Rbn.Location = New System.Drawing.Point(93, 1)
        Me.Period_Rbn.Name = "Period_Rbn"
        Me.Period_Rbn.Size = New System.Drawing.Size(72, 17)
        Me.Period_Rbn.TabIndex = 3
        Me.Period_Rbn.TabStop = True
        Me.Period_Rbn.Text = "Period"
        Me.Period_Rbn.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(214, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "To"
        '
        'TransDate_Rbn
        '
        Me.TransDate_Rbn.Location = New System.Drawing.Point(214, 1)
        Me.TransDate_Rbn.Name = "TransDate_Rbn"
        Me.TransDate_Rbn.Size = New System.Drawing.Size(112, 18)
        Me.TransDate_Rbn.TabIndex = 5
        Me.TransDate_Rbn.TabStop = True
        Me.TransDate_Rbn.Text = "Transaction Date"
        Me.TransDate_Rbn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(214, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "From"
        '
        'Main_Tsp
        '
        Me.Main_Tsp.AutoSize = False
        Me.Main_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Main_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Main_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Main_Tsp.GripMargin = New System.Windows.Forms.Padding(0)
        Me.Main_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Main_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Account_Lbl, Me.Account_Txt, Me.Find_Btm, Me.AccID_Lbl, Me.AccID_Txt, Me.CustCompanyName_Lbl, Me.CustCompanyName_Txt, Me.Parent_Lbl, Me.Parent_Txt, Me.CustCountry_Lbl, Me.CustCountry_Txt, Me.Type_Lbl, Me.CustCity_Txt, Me.ToolStripSeparator1})
        Me.Main_Tsp.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.Main_Tsp.Location = New System.Drawing.Point(0, 0)
        Me.Main_Tsp.Name = "Main_Tsp"
        Me.Main_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Main_Tsp.Size = New System.Drawing.Size(965, 75)
        Me.Main_Tsp.TabIndex = 82
        Me.Main_Tsp.TabStop = True
        '
        'Account_Lbl
        '
        Me.Account_Lbl.AutoSize = False
        Me.Account_Lbl.Margin = New System.Windows.Forms.Padding(10, 10, 5, 2)
        Me.Account_Lbl.Name = "Account_Lbl"
        Me.Account_Lbl.Padding = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.Account_Lbl.Size = New System.Drawing.Size(80, 20)
        Me.Account_Lbl.Text = "Account Name"
        Me.Account_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Account_Txt
        '
        Me.Account_Txt.AutoSize = False
        Me.Account_Txt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Account_Txt.Margin = New System.Windows.Forms.Padding(1, 10, 1, 0)
        Me.Account_Txt.MaxLength = 75
        Me.Account_Txt.Name = "Account_Txt"
        Me.Account_Txt.Size = New System.Drawing.Size(150, 22)
        Me.Account_Txt.ToolTipText = "Enter Account name and press Enter"
        '
        'Find_Btm
        '
        Me.Find_Btm.AutoSize = False
        Me.Find_Btm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Find_Btm.Image = My.Resources.Resources.zoom_selection_16
        Me.Find_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Find_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Find_Btm.Margin = New System.Windows.Forms.Padding(0, 5, 0, 2)
        Me.Find_Btm.Name = "Find_Btm"
        Me.Find_Btm.Size = New System.Drawing.Size(32, 32)
        Me.Find_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Find_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Find_Btm.ToolTipText = "Find Account Name"
        '
        'AccID_Lbl
        '
        Me.AccID_Lbl.AutoSize = False
        Me.AccID_Lbl.Margin = New System.Windows.Forms.Padding(-270, 40, 5, 2)
        Me.AccID_Lbl.Name = "AccID_Lbl"
        Me.AccID_Lbl.Padding = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.AccID_Lbl.Size = New System.Drawing.Size(80, 20)
        Me.AccID_Lbl.Text = "Account ID"
        Me.AccID_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AccID_Txt
        '
        Me.AccID_Txt.AutoSize = False
        Me.AccID_Txt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.AccID_Txt.Margin = New System.Windows.Forms.Padding(1, 40, 5, 0)
        Me.AccID_Txt.MaxLength = 12
        Me.AccID_Txt.Name = "AccID_Txt"
        Me.AccID_Txt.Size = New System.Drawing.Size(100, 22)
        Me.AccID_Txt.ToolTipText = "Enter Account ID and press Enter"
        '
        'CustCompanyName_Lbl
        '
        Me.CustCompanyName_Lbl.AutoSize = False
        Me.CustCompanyName_Lbl.Margin = New System.Windows.Forms.Padding(90, 3, 5, 2)
        Me.CustCompanyName_Lbl.Name = "CustCompanyName_Lbl"
        Me.CustCompanyName_Lbl.Size = New System.Drawing.Size(90, 18)
        Me.CustCompanyName_Lbl.Text = "Company Name:"
        Me.CustCompanyName_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustCompanyName_Txt
        '
        Me.CustCompanyName_Txt.AutoSize = False
        Me.CustCompanyName_Txt.BackColor = System.Drawing.Color.Maroon
        Me.CustCompanyName_Txt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CustCompanyName_Txt.Margin = New System.Windows.Forms.Padding(0, 3, 5, 2)
        Me.CustCompanyName_Txt.Name = "CustCompanyName_Txt"
        Me.CustCompanyName_Txt.Size = New System.Drawing.Size(200, 18)
        Me.CustCompanyName_Txt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Parent_Lbl
        '
        Me.Parent_Lbl.AutoSize = False
        Me.Parent_Lbl.Margin = New System.Windows.Forms.Padding(-300, 20, 5, 2)
        Me.Parent_Lbl.Name = "Parent_Lbl"
        Me.Parent_Lbl.Size = New System.Drawing.Size(90, 18)
        Me.Parent_Lbl.Text = "Customer Group:"
        Me.Parent_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Parent_Txt
        '
        Me.Parent_Txt.AutoSize = False
        Me.Parent_Txt.BackColor = System.Drawing.Color.Black
        Me.Parent_Txt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Parent_Txt.Margin = New System.Windows.Forms.Padding(0, 20, 5, 2)
        Me.Parent_Txt.Name = "Parent_Txt"
        Me.Parent_Txt.Size = New System.Drawing.Size(200, 18)
        Me.Parent_Txt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustCountry_Lbl
        '
        Me.CustCountry_Lbl.AutoSize = False
        Me.CustCountry_Lbl.Margin = New System.Windows.Forms.Padding(-300, 50, 5, 2)
        Me.CustCountry_Lbl.Name = "CustCountry_Lbl"
        Me.CustCountry_Lbl.Size = New System.Drawing.Size(90, 18)
        Me.CustCountry_Lbl.Text = "Country:"
        Me.CustCountry_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustCountry_Txt
        '
        Me.CustCountry_Txt.AutoSize = False
        Me.CustCountry_Txt.BackColor = System.Drawing.Color.Black
        Me.CustCountry_Txt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CustCountry_Txt.Margin = New System.Windows.Forms.Padding(0, 50, 5, 2)
        Me.CustCountry_Txt.Name = "CustCountry_Txt"
        Me.CustCountry_Txt.Size = New System.Drawing.Size(200, 18)
        Me.CustCountry_Txt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Type_Lbl
        '
        Me.Type_Lbl.AutoSize = False
        Me.Type_Lbl.Margin = New System.Windows.Forms.Padding(-300, 35, 5, 2)
        Me.Type_Lbl.Name = "Type_Lbl"
        Me.Type_Lbl.Size = New System.Drawing.Size(90, 18)
        Me.Type_Lbl.Text = "City:"
        Me.Type_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustCity_Txt
        '
        Me.CustCity_Txt.AutoSize = False
        Me.CustCity_Txt.BackColor = System.Drawing.Color.Black
        Me.CustCity_Txt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CustCity_Txt.Margin = New System.Windows.Forms.Padding(0, 35, 5, 2)
        Me.CustCity_Txt.Name = "CustCity_Txt"
        Me.CustCity_Txt.Size = New System.Drawing.Size(200, 18)
        Me.CustCity_Txt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 70)
        '
        'Buttons_Tsp
        '
        Me.Buttons_Tsp.AutoSize = False
        Me.Buttons_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Buttons_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Buttons_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Buttons_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Buttons_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Reset_Btm, Me.ExportToExcel_Btm, Me.AutoRefresh_Btm, Me.Run_Btm})
        Me.Buttons_Tsp.Location = New System.Drawing.Point(969, 0)
        Me.Buttons_Tsp.Name = "Buttons_Tsp"
        Me.Buttons_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Buttons_Tsp.Size = New System.Drawing.Size(443, 75)
        Me.Buttons_Tsp.TabIndex = 83
        Me.Buttons_Tsp.TabStop = True
        '
        'Reset_Btm
        '
        Me.Reset_Btm.AutoSize = False
        Me.Reset_Btm.Image = My.Resources.Resources.refresh_32
        Me.Reset_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Reset_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Reset_Btm.Margin = New System.Windows.Forms.Padding(0, 10, 5, 2)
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
        Me.ExportToExcel_Btm.Margin = New System.Windows.Forms.Padding(0, 10, 0, 2)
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
        Me.AutoRefresh_Btm.Margin = New System.Windows.Forms.Padding(0, 10, 0, 2)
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
        Me.Run_Btm.Margin = New System.Windows.Forms.Padding(0, 10, 10, 2)
        Me.Run_Btm.Name = "Run_Btm"
        Me.Run_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Run_Btm.Text = "Run"
        Me.Run_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Run_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Run_Btm.ToolTipText = "Run (F5)"
        '
        'Main_Pnl
        '
        Me.Main_Pnl.BackColor = System.Drawing.Color.White
        Me.Main_Pnl.Controls.Add(Me.Grid_Pnl)
        Me.Main_Pnl.Controls.Add(Me.Control_Pnl)
        Me.Main_Pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1317, 469)
        Me.Main_Pnl.TabIndex = 86
        '
        'CustStatement_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1317, 469)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CustStatement_Frm"
        Me.Text = "Customer Statement"
        Me.Grid_Pnl.ResumeLayout(False)
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Control_Pnl.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Main_Tsp.ResumeLayout(False)
        Me.Main_Tsp.PerformLayout()
        Me.Buttons_Tsp.ResumeLayout(False)
        Me.Buttons_Tsp.PerformLayout()
        Me.Main_Pnl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grid_Pnl As System.Windows.Forms.Panel
    Friend WithEvents DG_Report As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Trans_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Transaction_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Invoice_No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Receipt_Ref As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Debit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Credit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Balance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Control_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToPeriod_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents FromPeriod_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FiscalYear_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents FromDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Period_Rbn As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TransDate_Rbn As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Main_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents Account_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Account_Txt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Find_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents AccID_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents AccID_Txt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents CustCompanyName_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CustCompanyName_Txt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Parent_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Parent_Txt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CustCountry_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CustCountry_Txt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Type_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CustCity_Txt As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Buttons_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents Reset_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportToExcel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents AutoRefresh_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Run_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Main_Pnl As System.Windows.Forms.Panel
End Class
