Partial Class SO_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Main_Pnl = New System.Windows.Forms.Panel()
        Me.Entry_Pnl = New System.Windows.Forms.Panel()
        Me.Control_Pnl = New System.Windows.Forms.Panel()
        Me.Trans_Pnl = New System.Windows.Forms.Panel()
        Me.FindTrans_Btm = New System.Windows.Forms.Button()
        Me.FindAccount_Btm = New System.Windows.Forms.Button()
        Me.FindCustomer_Btm = New System.Windows.Forms.Button()
        Me.TransID_Txt = New System.Windows.Forms.Label()
        Me.Transaction_ID = New System.Windows.Forms.Label()
        Me.FiscalYear_Cbx = New System.Windows.Forms.ComboBox()
        Me.FiscalYear_Lbl = New System.Windows.Forms.Label()
        Me.TransNavigation_Pnl = New System.Windows.Forms.Panel()
        Me.TransNext_Btm = New System.Windows.Forms.Button()
        Me.TransLast_Btm = New System.Windows.Forms.Button()
        Me.TransFirst_Btm = New System.Windows.Forms.Button()
        Me.TransPrevious_Btm = New System.Windows.Forms.Button()
        Me.TransNo_Txt = New System.Windows.Forms.TextBox()
        Me.TransDesc_Txt = New System.Windows.Forms.TextBox()
        Me.TransDesc_Lbl = New System.Windows.Forms.Label()
        Me.Customer_Cbx = New System.Windows.Forms.ComboBox()
        Me.TransNo_Lbl = New System.Windows.Forms.Label()
        Me.Customer_Lbl = New System.Windows.Forms.Label()
        Me.SalesAcc_Lbl = New System.Windows.Forms.Label()
        Me.SalesAcc_Cbx = New System.Windows.Forms.ComboBox()
        Me.TransDate_Lbl = New System.Windows.Forms.Label()
        Me.TransDate_Dtp = New System.Windows.Forms.DateTimePicker()
        Me.Info_Pnl = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LastUpdated_Lbl = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CreatedBy_Lbl = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateCreated_Lbl = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Status_Lbl = New System.Windows.Forms.Label()
        Me.Order_Pnl = New System.Windows.Forms.Panel()
        Me.CustomerPhoneNo_Lbl = New System.Windows.Forms.Label()
        Me.CompanyPhoneNo_Lbl = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DueDate_Dtp = New System.Windows.Forms.DateTimePicker()
        Me.DueDate_Lbl = New System.Windows.Forms.Label()
        Me.PaymentTerms_Txt = New System.Windows.Forms.TextBox()
        Me.PaymentTerms_Lbl = New System.Windows.Forms.Label()
        Me.Salesperson_Txt = New System.Windows.Forms.TextBox()
        Me.Salesperson_Lbl = New System.Windows.Forms.Label()
        Me.Job_Txt = New System.Windows.Forms.TextBox()
        Me.Job_Lbl = New System.Windows.Forms.Label()
        Me.CustomerZipCode_Lbl = New System.Windows.Forms.Label()
        Me.CompanyZipCode_Lbl = New System.Windows.Forms.Label()
        Me.CustomerCity_Lbl = New System.Windows.Forms.Label()
        Me.CustomerStreetNo_Lbl = New System.Windows.Forms.Label()
        Me.CustomerName_Lbl = New System.Windows.Forms.Label()
        Me.CompanyCity_Lbl = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CompanyStreet_Lbl = New System.Windows.Forms.Label()
        Me.CompanyName_Lbl = New System.Windows.Forms.Label()
        Me.Total_Pnl = New System.Windows.Forms.Panel()
        Me.Tax_Lbl = New System.Windows.Forms.LinkLabel()
        Me.TaxOverride_Chx = New System.Windows.Forms.CheckBox()
        Me.Total_Lbl = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tax_Txt = New System.Windows.Forms.TextBox()
        Me.Subtotal_Lbl = New System.Windows.Forms.Label()
        Me.Subtotal = New System.Windows.Forms.Label()
        Me.CustomerID_Txt = New System.Windows.Forms.TextBox()
        Me.CustomerID_Lbl = New System.Windows.Forms.Label()
        Me.OrderDate_Dtp = New System.Windows.Forms.DateTimePicker()
        Me.OrderDate_Lbl = New System.Windows.Forms.Label()
        Me.OrderNo_Txt = New System.Windows.Forms.TextBox()
        Me.OrderNo_Lbl = New System.Windows.Forms.Label()
        Me.Seperator_Pnl = New System.Windows.Forms.Panel()
        Me.txtEdit = New System.Windows.Forms.TextBox()
        Me.DG_Entry = New System.Windows.Forms.DataGridView()
        Me.Focus_Txt = New System.Windows.Forms.TextBox()
        Me.Control_Stp = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.New_Btm = New System.Windows.Forms.ToolStripButton()
        Me.CreateInv_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Edit_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Copy_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Delete_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Validate_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Save_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Cancel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportToExcel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ExportToPdf_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Info_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Main_Pnl.SuspendLayout()
        Me.Entry_Pnl.SuspendLayout()
        Me.Control_Pnl.SuspendLayout()
        Me.Trans_Pnl.SuspendLayout()
        Me.TransNavigation_Pnl.SuspendLayout()
        Me.Info_Pnl.SuspendLayout()
        Me.Order_Pnl.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Total_Pnl.SuspendLayout()
        CType(Me.DG_Entry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Control_Stp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main_Pnl
        '
        Me.Main_Pnl.BackColor = System.Drawing.Color.Lavender
        Me.Main_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Main_Pnl.Controls.Add(Me.Entry_Pnl)
        Me.Main_Pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1318, 634)
        Me.Main_Pnl.TabIndex = 79
        Me.Main_Pnl.TabStop = True
        '
        'Entry_Pnl
        '
        Me.Entry_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Entry_Pnl.Controls.Add(Me.Control_Pnl)
        Me.Entry_Pnl.Controls.Add(Me.Order_Pnl)
        Me.Entry_Pnl.Location = New System.Drawing.Point(20, 70)
        Me.Entry_Pnl.Name = "Entry_Pnl"
        Me.Entry_Pnl.Size = New System.Drawing.Size(1175, 447)
        Me.Entry_Pnl.TabIndex = 0
        Me.Entry_Pnl.TabStop = True
        '
        'Control_Pnl
        '
        Me.Control_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Control_Pnl.Controls.Add(Me.Trans_Pnl)
        Me.Control_Pnl.Controls.Add(Me.Info_Pnl)
        Me.Control_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Control_Pnl.Name = "Control_Pnl"
        Me.Control_Pnl.Size = New System.Drawing.Size(417, 445)
        Me.Control_Pnl.TabIndex = 119
        Me.Control_Pnl.TabStop = True
        '
        'Trans_Pnl
        '
        Me.Trans_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Trans_Pnl.Controls.Add(Me.FindTrans_Btm)
        Me.Trans_Pnl.Controls.Add(Me.FindAccount_Btm)
        Me.Trans_Pnl.Controls.Add(Me.FindCustomer_Btm)
        Me.Trans_Pnl.Controls.Add(Me.TransID_Txt)
        Me.Trans_Pnl.Controls.Add(Me.Transaction_ID)
        Me.Trans_Pnl.Controls.Add(Me.FiscalYear_Cbx)
        Me.Trans_Pnl.Controls.Add(Me.FiscalYear_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransNavigation_Pnl)
        Me.Trans_Pnl.Controls.Add(Me.TransDesc_Txt)
        Me.Trans_Pnl.Controls.Add(Me.TransDesc_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.Customer_Cbx)
        Me.Trans_Pnl.Controls.Add(Me.TransNo_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.Customer_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.SalesAcc_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.SalesAcc_Cbx)
        Me.Trans_Pnl.Controls.Add(Me.TransDate_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransDate_Dtp)
        Me.Trans_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Trans_Pnl.Name = "Trans_Pnl"
        Me.Trans_Pnl.Size = New System.Drawing.Size(416, 359)
        Me.Trans_Pnl.TabIndex = 111
        Me.Trans_Pnl.TabStop = True
        '
        'FindTrans_Btm
        '
        Me.FindTrans_Btm.BackColor = System.Drawing.Color.Lavender
        Me.FindTrans_Btm.BackgroundImage = My.Resources.Resources.zoom_selection_32
        Me.FindTrans_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FindTrans_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.FindTrans_Btm.FlatAppearance.BorderSize = 0
        Me.FindTrans_Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FindTrans_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.FindTrans_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FindTrans_Btm.Location = New System.Drawing.Point(302, 81)
        Me.FindTrans_Btm.Name = "FindTrans_Btm"
        Me.FindTrans_Btm.Size = New System.Drawing.Size(24, 24)
        Me.FindTrans_Btm.TabIndex = 126
        Me.FindTrans_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FindTrans_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.FindTrans_Btm, "Find Transaction")
        Me.FindTrans_Btm.UseVisualStyleBackColor = False
        '
        'FindAccount_Btm
        '
        Me.FindAccount_Btm.BackColor = System.Drawing.Color.Lavender
        Me.FindAccount_Btm.BackgroundImage = My.Resources.Resources.zoom_selection_32
        Me.FindAccount_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FindAccount_Btm.Enabled = False
        Me.FindAccount_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.FindAccount_Btm.FlatAppearance.BorderSize = 0
        Me.FindAccount_Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FindAccount_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.FindAccount_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FindAccount_Btm.Location = New System.Drawing.Point(366, 201)
        Me.FindAccount_Btm.Name = "FindAccount_Btm"
        Me.FindAccount_Btm.Size = New System.Drawing.Size(24, 24)
        Me.FindAccount_Btm.TabIndex = 7
        Me.FindAccount_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FindAccount_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.FindAccount_Btm, "Find Account")
        Me.FindAccount_Btm.UseVisualStyleBackColor = False
        '
        'FindCustomer_Btm
        '
        Me.FindCustomer_Btm.BackColor = System.Drawing.Color.Lavender
        Me.FindCustomer_Btm.BackgroundImage = My.Resources.Resources.zoom_selection_32
        Me.FindCustomer_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.FindCustomer_Btm.Enabled = False
        Me.FindCustomer_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.FindCustomer_Btm.FlatAppearance.BorderSize = 0
        Me.FindCustomer_Btm.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FindCustomer_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.FindCustomer_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FindCustomer_Btm.Location = New System.Drawing.Point(366, 166)
        Me.FindCustomer_Btm.Name = "FindCustomer_Btm"
        Me.FindCustomer_Btm.Size = New System.Drawing.Size(24, 24)
        Me.FindCustomer_Btm.TabIndex = 5
        Me.FindCustomer_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FindCustomer_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.FindCustomer_Btm, "Find Customer")
        Me.FindCustomer_Btm.UseVisualStyleBackColor = False
        '
        'TransID_Txt
        '
        Me.TransID_Txt.BackColor = System.Drawing.Color.Transparent
        Me.TransID_Txt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TransID_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransID_Txt.ForeColor = System.Drawing.Color.Black
        Me.TransID_Txt.Location = New System.Drawing.Point(139, 8)
        Me.TransID_Txt.Name = "TransID_Txt"
        Me.TransID_Txt.Size = New System.Drawing.Size(100, 21)
        Me.TransID_Txt.TabIndex = 116
        Me.TransID_Txt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Transaction_ID
        '
        Me.Transaction_ID.BackColor = System.Drawing.Color.Transparent
        Me.Transaction_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transaction_ID.ForeColor = System.Drawing.Color.Black
        Me.Transaction_ID.Location = New System.Drawing.Point(17, 8)
        Me.Transaction_ID.Name = "Transaction_ID"
        Me.Transaction_ID.Size = New System.Drawing.Size(115, 17)
        Me.Transaction_ID.TabIndex = 115
        Me.Transaction_ID.Text = "Transaction ID"
        Me.Transaction_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FiscalYear_Cbx
        '
        Me.FiscalYear_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiscalYear_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiscalYear_Cbx.FormattingEnabled = True
        Me.FiscalYear_Cbx.Location = New System.Drawing.Point(139, 48)
        Me.FiscalYear_Cbx.Name = "FiscalYear_Cbx"
        Me.FiscalYear_Cbx.Size = New System.Drawing.Size(100, 21)
        Me.FiscalYear_Cbx.TabIndex = 114
        '
        'FiscalYear_Lbl
        '
        Me.FiscalYear_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.FiscalYear_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Lbl.ForeColor = System.Drawing.Color.Black
        Me.FiscalYear_Lbl.Location = New System.Drawing.Point(17, 48)
        Me.FiscalYear_Lbl.Name = "FiscalYear_Lbl"
        Me.FiscalYear_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.FiscalYear_Lbl.TabIndex = 113
        Me.FiscalYear_Lbl.Text = "Fiscal Year"
        Me.FiscalYear_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TransNavigation_Pnl
        '
        Me.TransNavigation_Pnl.BackColor = System.Drawing.Color.Transparent
        Me.TransNavigation_Pnl.Controls.Add(Me.TransNext_Btm)
        Me.TransNavigation_Pnl.Controls.Add(Me.TransLast_Btm)
        Me.TransNavigation_Pnl.Controls.Add(Me.TransFirst_Btm)
        Me.TransNavigation_Pnl.Controls.Add(Me.TransPrevious_Btm)
        Me.TransNavigation_Pnl.Controls.Add(Me.TransNo_Txt)
        Me.TransNavigation_Pnl.Location = New System.Drawing.Point(142, 82)
        Me.TransNavigation_Pnl.Name = "TransNavigation_Pnl"
        Me.TransNavigation_Pnl.Size = New System.Drawing.Size(150, 22)
        Me.TransNavigation_Pnl.TabIndex = 0
        Me.TransNavigation_Pnl.TabStop = True
        '
        'TransNext_Btm
        '
        Me.TransNext_Btm.BackgroundImage = My.Resources.Resources.Button_Forward_16
        Me.TransNext_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TransNext_Btm.FlatAppearance.BorderSize = 0
        Me.TransNext_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.TransNext_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransNext_Btm.Location = New System.Drawing.Point(105, 0)
        Me.TransNext_Btm.Name = "TransNext_Btm"
        Me.TransNext_Btm.Size = New System.Drawing.Size(20, 20)
        Me.TransNext_Btm.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.TransNext_Btm, "Next")
        Me.TransNext_Btm.UseVisualStyleBackColor = True
        '
        'TransLast_Btm
        '
        Me.TransLast_Btm.BackgroundImage = My.Resources.Resources.Button_Next_16
        Me.TransLast_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TransLast_Btm.FlatAppearance.BorderSize = 0
        Me.TransLast_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.TransLast_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransLast_Btm.Location = New System.Drawing.Point(127, 0)
        Me.TransLast_Btm.Name = "TransLast_Btm"
        Me.TransLast_Btm.Size = New System.Drawing.Size(20, 20)
        Me.TransLast_Btm.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TransLast_Btm, "Last")
        Me.TransLast_Btm.UseVisualStyleBackColor = True
        '
        'TransFirst_Btm
        '
        Me.TransFirst_Btm.BackgroundImage = My.Resources.Resources.Button_Previous_16
        Me.TransFirst_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TransFirst_Btm.FlatAppearance.BorderSize = 0
        Me.TransFirst_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.TransFirst_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransFirst_Btm.Location = New System.Drawing.Point(1, 0)
        Me.TransFirst_Btm.Name = "TransFirst_Btm"
        Me.TransFirst_Btm.Size = New System.Drawing.Size(20, 20)
        Me.TransFirst_Btm.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TransFirst_Btm, "First")
        Me.TransFirst_Btm.UseVisualStyleBackColor = True
        '
        'TransPrevious_Btm
        '
        Me.TransPrevious_Btm.BackgroundImage = My.Resources.Resources.Button_Rewind_16
        Me.TransPrevious_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TransPrevious_Btm.FlatAppearance.BorderSize = 0
        Me.TransPrevious_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.TransPrevious_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransPrevious_Btm.Location = New System.Drawing.Point(23, 0)
        Me.TransPrevious_Btm.Name = "TransPrevious_Btm"
        Me.TransPrevious_Btm.Size = New System.Drawing.Size(20, 20)
        Me.TransPrevious_Btm.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TransPrevious_Btm, "Previous")
        Me.TransPrevious_Btm.UseVisualStyleBackColor = True
        '
        'TransNo_Txt
        '
        Me.TransNo_Txt.Location = New System.Drawing.Point(47, 0)
        Me.TransNo_Txt.Name = "TransNo_Txt"
        Me.TransNo_Txt.Size = New System.Drawing.Size(55, 20)
        Me.TransNo_Txt.TabIndex = 1
        Me.TransNo_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TransNo_Txt, "Press F2 to Find Transaction")
        '
        'TransDesc_Txt
        '
        Me.TransDesc_Txt.Location = New System.Drawing.Point(139, 239)
        Me.TransDesc_Txt.MaxLength = 255
        Me.TransDesc_Txt.Multiline = True
        Me.TransDesc_Txt.Name = "TransDesc_Txt"
        Me.TransDesc_Txt.ReadOnly = True
        Me.TransDesc_Txt.Size = New System.Drawing.Size(212, 75)
        Me.TransDesc_Txt.TabIndex = 8
        '
        'TransDesc_Lbl
        '
        Me.TransDesc_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransDesc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDesc_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransDesc_Lbl.Location = New System.Drawing.Point(17, 238)
        Me.TransDesc_Lbl.Name = "TransDesc_Lbl"
        Me.TransDesc_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransDesc_Lbl.TabIndex = 85
        Me.TransDesc_Lbl.Text = "Description"
        Me.TransDesc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Customer_Cbx
        '
        Me.Customer_Cbx.Enabled = False
        Me.Customer_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Customer_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Customer_Cbx.FormattingEnabled = True
        Me.Customer_Cbx.Location = New System.Drawing.Point(139, 166)
        Me.Customer_Cbx.Name = "Customer_Cbx"
        Me.Customer_Cbx.Size = New System.Drawing.Size(212, 21)
        Me.Customer_Cbx.TabIndex = 4
        '
        'TransNo_Lbl
        '
        Me.TransNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransNo_Lbl.Location = New System.Drawing.Point(17, 83)
        Me.TransNo_Lbl.Name = "TransNo_Lbl"
        Me.TransNo_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransNo_Lbl.TabIndex = 58
        Me.TransNo_Lbl.Text = "Transaction No."
        Me.TransNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Customer_Lbl
        '
        Me.Customer_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Customer_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Customer_Lbl.ForeColor = System.Drawing.Color.Black
        Me.Customer_Lbl.Location = New System.Drawing.Point(17, 166)
        Me.Customer_Lbl.Name = "Customer_Lbl"
        Me.Customer_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.Customer_Lbl.TabIndex = 54
        Me.Customer_Lbl.Text = "Customer"
        Me.Customer_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SalesAcc_Lbl
        '
        Me.SalesAcc_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.SalesAcc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesAcc_Lbl.ForeColor = System.Drawing.Color.Black
        Me.SalesAcc_Lbl.Location = New System.Drawing.Point(17, 201)
        Me.SalesAcc_Lbl.Name = "SalesAcc_Lbl"
        Me.SalesAcc_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.SalesAcc_Lbl.TabIndex = 81
        Me.SalesAcc_Lbl.Text = "Sales Account"
        Me.SalesAcc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SalesAcc_Cbx
        '
        Me.SalesAcc_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SalesAcc_Cbx.Enabled = False
        Me.SalesAcc_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalesAcc_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesAcc_Cbx.FormattingEnabled = True
        Me.SalesAcc_Cbx.Location = New System.Drawing.Point(139, 201)
        Me.SalesAcc_Cbx.Name = "SalesAcc_Cbx"
        Me.SalesAcc_Cbx.Size = New System.Drawing.Size(212, 21)
        Me.SalesAcc_Cbx.TabIndex = 6
        '
        'TransDate_Lbl
        '
        Me.TransDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransDate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDate_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransDate_Lbl.Location = New System.Drawing.Point(17, 131)
        Me.TransDate_Lbl.Name = "TransDate_Lbl"
        Me.TransDate_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransDate_Lbl.TabIndex = 56
        Me.TransDate_Lbl.Text = "Transaction Date"
        Me.TransDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TransDate_Dtp
        '
        Me.TransDate_Dtp.Enabled = False
        Me.TransDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TransDate_Dtp.Location = New System.Drawing.Point(142, 131)
        Me.TransDate_Dtp.Name = "TransDate_Dtp"
        Me.TransDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.TransDate_Dtp.TabIndex = 3
        '
        'Info_Pnl
        '
        Me.Info_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Info_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Info_Pnl.Controls.Add(Me.Label5)
        Me.Info_Pnl.Controls.Add(Me.LastUpdated_Lbl)
        Me.Info_Pnl.Controls.Add(Me.Label6)
        Me.Info_Pnl.Controls.Add(Me.CreatedBy_Lbl)
        Me.Info_Pnl.Controls.Add(Me.Label1)
        Me.Info_Pnl.Controls.Add(Me.DateCreated_Lbl)
        Me.Info_Pnl.Controls.Add(Me.Label4)
        Me.Info_Pnl.Controls.Add(Me.Status_Lbl)
        Me.Info_Pnl.ForeColor = System.Drawing.Color.Blue
        Me.Info_Pnl.Location = New System.Drawing.Point(-1, 359)
        Me.Info_Pnl.Name = "Info_Pnl"
        Me.Info_Pnl.Size = New System.Drawing.Size(417, 85)
        Me.Info_Pnl.TabIndex = 123
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(21, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 17)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "Last Updated:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LastUpdated_Lbl
        '
        Me.LastUpdated_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.LastUpdated_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastUpdated_Lbl.ForeColor = System.Drawing.Color.Black
        Me.LastUpdated_Lbl.Location = New System.Drawing.Point(142, 61)
        Me.LastUpdated_Lbl.Name = "LastUpdated_Lbl"
        Me.LastUpdated_Lbl.Size = New System.Drawing.Size(192, 17)
        Me.LastUpdated_Lbl.TabIndex = 127
        Me.LastUpdated_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(21, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 17)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Created By User:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CreatedBy_Lbl
        '
        Me.CreatedBy_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CreatedBy_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreatedBy_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CreatedBy_Lbl.Location = New System.Drawing.Point(142, 41)
        Me.CreatedBy_Lbl.Name = "CreatedBy_Lbl"
        Me.CreatedBy_Lbl.Size = New System.Drawing.Size(192, 17)
        Me.CreatedBy_Lbl.TabIndex = 125
        Me.CreatedBy_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(21, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 17)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "Date Created:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateCreated_Lbl
        '
        Me.DateCreated_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.DateCreated_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateCreated_Lbl.ForeColor = System.Drawing.Color.Black
        Me.DateCreated_Lbl.Location = New System.Drawing.Point(142, 22)
        Me.DateCreated_Lbl.Name = "DateCreated_Lbl"
        Me.DateCreated_Lbl.Size = New System.Drawing.Size(192, 17)
        Me.DateCreated_Lbl.TabIndex = 123
        Me.DateCreated_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(21, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 120
        Me.Label4.Text = "Status:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Status_Lbl
        '
        Me.Status_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Status_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status_Lbl.ForeColor = System.Drawing.Color.Black
        Me.Status_Lbl.Location = New System.Drawing.Point(142, 2)
        Me.Status_Lbl.Name = "Status_Lbl"
        Me.Status_Lbl.Size = New System.Drawing.Size(102, 17)
        Me.Status_Lbl.TabIndex = 121
        Me.Status_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Order_Pnl
        '
        Me.Order_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Order_Pnl.Controls.Add(Me.CustomerPhoneNo_Lbl)
        Me.Order_Pnl.Controls.Add(Me.CompanyPhoneNo_Lbl)
        Me.Order_Pnl.Controls.Add(Me.Panel1)
        Me.Order_Pnl.Controls.Add(Me.DueDate_Lbl)
        Me.Order_Pnl.Controls.Add(Me.PaymentTerms_Txt)
        Me.Order_Pnl.Controls.Add(Me.PaymentTerms_Lbl)
        Me.Order_Pnl.Controls.Add(Me.Salesperson_Txt)
        Me.Order_Pnl.Controls.Add(Me.Salesperson_Lbl)
        Me.Order_Pnl.Controls.Add(Me.Job_Txt)
        Me.Order_Pnl.Controls.Add(Me.Job_Lbl)
        Me.Order_Pnl.Controls.Add(Me.CustomerZipCode_Lbl)
        Me.Order_Pnl.Controls.Add(Me.CompanyZipCode_Lbl)
        Me.Order_Pnl.Controls.Add(Me.CustomerCity_Lbl)
        Me.Order_Pnl.Controls.Add(Me.CustomerStreetNo_Lbl)
        Me.Order_Pnl.Controls.Add(Me.CustomerName_Lbl)
        Me.Order_Pnl.Controls.Add(Me.CompanyCity_Lbl)
        Me.Order_Pnl.Controls.Add(Me.Label3)
        Me.Order_Pnl.Controls.Add(Me.CompanyStreet_Lbl)
        Me.Order_Pnl.Controls.Add(Me.CompanyName_Lbl)
        Me.Order_Pnl.Controls.Add(Me.Total_Pnl)
        Me.Order_Pnl.Controls.Add(Me.CustomerID_Txt)
        Me.Order_Pnl.Controls.Add(Me.CustomerID_Lbl)
        Me.Order_Pnl.Controls.Add(Me.OrderDate_Dtp)
        Me.Order_Pnl.Controls.Add(Me.OrderDate_Lbl)
        Me.Order_Pnl.Controls.Add(Me.OrderNo_Txt)
        Me.Order_Pnl.Controls.Add(Me.OrderNo_Lbl)
        Me.Order_Pnl.Controls.Add(Me.Seperator_Pnl)
        Me.Order_Pnl.Controls.Add(Me.txtEdit)
        Me.Order_Pnl.Controls.Add(Me.DG_Entry)
        Me.Order_Pnl.Controls.Add(Me.Focus_Txt)
        Me.Order_Pnl.Location = New System.Drawing.Point(420, 0)
        Me.Order_Pnl.Name = "Order_Pnl"
        Me.Order_Pnl.Size = New System.Drawing.Size(752, 445)
        Me.Order_Pnl.TabIndex = 112
        '
        'CustomerPhoneNo_Lbl
        '
        Me.CustomerPhoneNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CustomerPhoneNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerPhoneNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CustomerPhoneNo_Lbl.Location = New System.Drawing.Point(288, 77)
        Me.CustomerPhoneNo_Lbl.Name = "CustomerPhoneNo_Lbl"
        Me.CustomerPhoneNo_Lbl.Size = New System.Drawing.Size(121, 15)
        Me.CustomerPhoneNo_Lbl.TabIndex = 129
        Me.CustomerPhoneNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyPhoneNo_Lbl
        '
        Me.CompanyPhoneNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyPhoneNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyPhoneNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CompanyPhoneNo_Lbl.Location = New System.Drawing.Point(8, 51)
        Me.CompanyPhoneNo_Lbl.Name = "CompanyPhoneNo_Lbl"
        Me.CompanyPhoneNo_Lbl.Size = New System.Drawing.Size(104, 15)
        Me.CompanyPhoneNo_Lbl.TabIndex = 128
        Me.CompanyPhoneNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DueDate_Dtp)
        Me.Panel1.Location = New System.Drawing.Point(626, 129)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(102, 20)
        Me.Panel1.TabIndex = 15
        Me.Panel1.TabStop = True
        '
        'DueDate_Dtp
        '
        Me.DueDate_Dtp.Enabled = False
        Me.DueDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DueDate_Dtp.Location = New System.Drawing.Point(0, 0)
        Me.DueDate_Dtp.Name = "DueDate_Dtp"
        Me.DueDate_Dtp.Size = New System.Drawing.Size(101, 20)
        Me.DueDate_Dtp.TabIndex = 15
        '
        'DueDate_Lbl
        '
        Me.DueDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.DueDate_Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DueDate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueDate_Lbl.ForeColor = System.Drawing.Color.Black
        Me.DueDate_Lbl.Location = New System.Drawing.Point(625, 112)
        Me.DueDate_Lbl.Name = "DueDate_Lbl"
        Me.DueDate_Lbl.Size = New System.Drawing.Size(102, 20)
        Me.DueDate_Lbl.TabIndex = 127
        Me.DueDate_Lbl.Text = "Due Date"
        Me.DueDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PaymentTerms_Txt
        '
        Me.PaymentTerms_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PaymentTerms_Txt.Location = New System.Drawing.Point(399, 129)
        Me.PaymentTerms_Txt.Name = "PaymentTerms_Txt"
        Me.PaymentTerms_Txt.ReadOnly = True
        Me.PaymentTerms_Txt.Size = New System.Drawing.Size(226, 20)
        Me.PaymentTerms_Txt.TabIndex = 14
        '
        'PaymentTerms_Lbl
        '
        Me.PaymentTerms_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.PaymentTerms_Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PaymentTerms_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentTerms_Lbl.ForeColor = System.Drawing.Color.Black
        Me.PaymentTerms_Lbl.Location = New System.Drawing.Point(399, 112)
        Me.PaymentTerms_Lbl.Name = "PaymentTerms_Lbl"
        Me.PaymentTerms_Lbl.Size = New System.Drawing.Size(226, 20)
        Me.PaymentTerms_Lbl.TabIndex = 125
        Me.PaymentTerms_Lbl.Text = "Payment Terms"
        Me.PaymentTerms_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Salesperson_Txt
        '
        Me.Salesperson_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Salesperson_Txt.Location = New System.Drawing.Point(18, 129)
        Me.Salesperson_Txt.Name = "Salesperson_Txt"
        Me.Salesperson_Txt.ReadOnly = True
        Me.Salesperson_Txt.Size = New System.Drawing.Size(204, 20)
        Me.Salesperson_Txt.TabIndex = 12
        '
        'Salesperson_Lbl
        '
        Me.Salesperson_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Salesperson_Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Salesperson_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Salesperson_Lbl.ForeColor = System.Drawing.Color.Black
        Me.Salesperson_Lbl.Location = New System.Drawing.Point(18, 112)
        Me.Salesperson_Lbl.Name = "Salesperson_Lbl"
        Me.Salesperson_Lbl.Size = New System.Drawing.Size(204, 20)
        Me.Salesperson_Lbl.TabIndex = 123
        Me.Salesperson_Lbl.Text = "Salesperson"
        Me.Salesperson_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Job_Txt
        '
        Me.Job_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Job_Txt.Location = New System.Drawing.Point(222, 129)
        Me.Job_Txt.Name = "Job_Txt"
        Me.Job_Txt.ReadOnly = True
        Me.Job_Txt.Size = New System.Drawing.Size(177, 20)
        Me.Job_Txt.TabIndex = 13
        '
        'Job_Lbl
        '
        Me.Job_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Job_Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Job_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Job_Lbl.ForeColor = System.Drawing.Color.Black
        Me.Job_Lbl.Location = New System.Drawing.Point(222, 112)
        Me.Job_Lbl.Name = "Job_Lbl"
        Me.Job_Lbl.Size = New System.Drawing.Size(177, 20)
        Me.Job_Lbl.TabIndex = 121
        Me.Job_Lbl.Text = "Job"
        Me.Job_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustomerZipCode_Lbl
        '
        Me.CustomerZipCode_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CustomerZipCode_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerZipCode_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CustomerZipCode_Lbl.Location = New System.Drawing.Point(370, 61)
        Me.CustomerZipCode_Lbl.Name = "CustomerZipCode_Lbl"
        Me.CustomerZipCode_Lbl.Size = New System.Drawing.Size(85, 15)
        Me.CustomerZipCode_Lbl.TabIndex = 120
        Me.CustomerZipCode_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyZipCode_Lbl
        '
        Me.CompanyZipCode_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyZipCode_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyZipCode_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CompanyZipCode_Lbl.Location = New System.Drawing.Point(91, 35)
        Me.CompanyZipCode_Lbl.Name = "CompanyZipCode_Lbl"
        Me.CompanyZipCode_Lbl.Size = New System.Drawing.Size(86, 15)
        Me.CompanyZipCode_Lbl.TabIndex = 119
        Me.CompanyZipCode_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustomerCity_Lbl
        '
        Me.CustomerCity_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CustomerCity_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerCity_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CustomerCity_Lbl.Location = New System.Drawing.Point(288, 61)
        Me.CustomerCity_Lbl.Name = "CustomerCity_Lbl"
        Me.CustomerCity_Lbl.Size = New System.Drawing.Size(77, 15)
        Me.CustomerCity_Lbl.TabIndex = 118
        Me.CustomerCity_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustomerStreetNo_Lbl
        '
        Me.CustomerStreetNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CustomerStreetNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerStreetNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CustomerStreetNo_Lbl.Location = New System.Drawing.Point(288, 47)
        Me.CustomerStreetNo_Lbl.Name = "CustomerStreetNo_Lbl"
        Me.CustomerStreetNo_Lbl.Size = New System.Drawing.Size(121, 15)
        Me.CustomerStreetNo_Lbl.TabIndex = 117
        Me.CustomerStreetNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustomerName_Lbl
        '
        Me.CustomerName_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CustomerName_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerName_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CustomerName_Lbl.Location = New System.Drawing.Point(288, 29)
        Me.CustomerName_Lbl.Name = "CustomerName_Lbl"
        Me.CustomerName_Lbl.Size = New System.Drawing.Size(213, 17)
        Me.CustomerName_Lbl.TabIndex = 116
        Me.CustomerName_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyCity_Lbl
        '
        Me.CompanyCity_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyCity_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyCity_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CompanyCity_Lbl.Location = New System.Drawing.Point(8, 35)
        Me.CompanyCity_Lbl.Name = "CompanyCity_Lbl"
        Me.CompanyCity_Lbl.Size = New System.Drawing.Size(81, 15)
        Me.CompanyCity_Lbl.TabIndex = 115
        Me.CompanyCity_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(252, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 17)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "To:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyStreet_Lbl
        '
        Me.CompanyStreet_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyStreet_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyStreet_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CompanyStreet_Lbl.Location = New System.Drawing.Point(8, 21)
        Me.CompanyStreet_Lbl.Name = "CompanyStreet_Lbl"
        Me.CompanyStreet_Lbl.Size = New System.Drawing.Size(121, 15)
        Me.CompanyStreet_Lbl.TabIndex = 113
        Me.CompanyStreet_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyName_Lbl
        '
        Me.CompanyName_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyName_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyName_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CompanyName_Lbl.Location = New System.Drawing.Point(8, 3)
        Me.CompanyName_Lbl.Name = "CompanyName_Lbl"
        Me.CompanyName_Lbl.Size = New System.Drawing.Size(213, 17)
        Me.CompanyName_Lbl.TabIndex = 112
        Me.CompanyName_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Total_Pnl
        '
        Me.Total_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Total_Pnl.Controls.Add(Me.Tax_Lbl)
        Me.Total_Pnl.Controls.Add(Me.TaxOverride_Chx)
        Me.Total_Pnl.Controls.Add(Me.Total_Lbl)
        Me.Total_Pnl.Controls.Add(Me.Label2)
        Me.Total_Pnl.Controls.Add(Me.Tax_Txt)
        Me.Total_Pnl.Controls.Add(Me.Subtotal_Lbl)
        Me.Total_Pnl.Controls.Add(Me.Subtotal)
        Me.Total_Pnl.Location = New System.Drawing.Point(461, 359)
        Me.Total_Pnl.Name = "Total_Pnl"
        Me.Total_Pnl.Size = New System.Drawing.Size(267, 75)
        Me.Total_Pnl.TabIndex = 17
        '
        'Tax_Lbl
        '
        Me.Tax_Lbl.Location = New System.Drawing.Point(7, 28)
        Me.Tax_Lbl.Name = "Tax_Lbl"
        Me.Tax_Lbl.Size = New System.Drawing.Size(70, 17)
        Me.Tax_Lbl.TabIndex = 130
        Me.Tax_Lbl.TabStop = True
        Me.Tax_Lbl.Text = "Sales Tax"
        Me.ToolTip1.SetToolTip(Me.Tax_Lbl, "Click to change sales tax rate")
        '
        'TaxOverride_Chx
        '
        Me.TaxOverride_Chx.Enabled = False
        Me.TaxOverride_Chx.Location = New System.Drawing.Point(80, 28)
        Me.TaxOverride_Chx.Name = "TaxOverride_Chx"
        Me.TaxOverride_Chx.Size = New System.Drawing.Size(69, 17)
        Me.TaxOverride_Chx.TabIndex = 17
        Me.TaxOverride_Chx.Text = "Override"
        Me.TaxOverride_Chx.UseVisualStyleBackColor = True
        '
        'Total_Lbl
        '
        Me.Total_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Total_Lbl.Location = New System.Drawing.Point(152, 54)
        Me.Total_Lbl.Name = "Total_Lbl"
        Me.Total_Lbl.Size = New System.Drawing.Size(105, 17)
        Me.Total_Lbl.TabIndex = 110
        Me.Total_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(7, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 17)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Total"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tax_Txt
        '
        Me.Tax_Txt.Location = New System.Drawing.Point(155, 28)
        Me.Tax_Txt.Name = "Tax_Txt"
        Me.Tax_Txt.ReadOnly = True
        Me.Tax_Txt.Size = New System.Drawing.Size(102, 20)
        Me.Tax_Txt.TabIndex = 18
        Me.Tax_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Subtotal_Lbl
        '
        Me.Subtotal_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Subtotal_Lbl.Location = New System.Drawing.Point(152, 2)
        Me.Subtotal_Lbl.Name = "Subtotal_Lbl"
        Me.Subtotal_Lbl.Size = New System.Drawing.Size(105, 17)
        Me.Subtotal_Lbl.TabIndex = 106
        Me.Subtotal_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Subtotal
        '
        Me.Subtotal.BackColor = System.Drawing.Color.Transparent
        Me.Subtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Subtotal.ForeColor = System.Drawing.Color.Black
        Me.Subtotal.Location = New System.Drawing.Point(7, 2)
        Me.Subtotal.Name = "Subtotal"
        Me.Subtotal.Size = New System.Drawing.Size(70, 17)
        Me.Subtotal.TabIndex = 95
        Me.Subtotal.Text = "Subtotal"
        Me.Subtotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustomerID_Txt
        '
        Me.CustomerID_Txt.Location = New System.Drawing.Point(624, 65)
        Me.CustomerID_Txt.Name = "CustomerID_Txt"
        Me.CustomerID_Txt.ReadOnly = True
        Me.CustomerID_Txt.Size = New System.Drawing.Size(100, 20)
        Me.CustomerID_Txt.TabIndex = 11
        '
        'CustomerID_Lbl
        '
        Me.CustomerID_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CustomerID_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerID_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CustomerID_Lbl.Location = New System.Drawing.Point(523, 65)
        Me.CustomerID_Lbl.Name = "CustomerID_Lbl"
        Me.CustomerID_Lbl.Size = New System.Drawing.Size(83, 17)
        Me.CustomerID_Lbl.TabIndex = 101
        Me.CustomerID_Lbl.Text = "Customer ID"
        Me.CustomerID_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OrderDate_Dtp
        '
        Me.OrderDate_Dtp.Enabled = False
        Me.OrderDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.OrderDate_Dtp.Location = New System.Drawing.Point(624, 12)
        Me.OrderDate_Dtp.Name = "OrderDate_Dtp"
        Me.OrderDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.OrderDate_Dtp.TabIndex = 9
        '
        'OrderDate_Lbl
        '
        Me.OrderDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.OrderDate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrderDate_Lbl.ForeColor = System.Drawing.Color.Black
        Me.OrderDate_Lbl.Location = New System.Drawing.Point(523, 12)
        Me.OrderDate_Lbl.Name = "OrderDate_Lbl"
        Me.OrderDate_Lbl.Size = New System.Drawing.Size(83, 17)
        Me.OrderDate_Lbl.TabIndex = 99
        Me.OrderDate_Lbl.Text = "Order Date"
        Me.OrderDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OrderNo_Txt
        '
        Me.OrderNo_Txt.Location = New System.Drawing.Point(624, 38)
        Me.OrderNo_Txt.Name = "OrderNo_Txt"
        Me.OrderNo_Txt.ReadOnly = True
        Me.OrderNo_Txt.Size = New System.Drawing.Size(100, 20)
        Me.OrderNo_Txt.TabIndex = 10
        '
        'OrderNo_Lbl
        '
        Me.OrderNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.OrderNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrderNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.OrderNo_Lbl.Location = New System.Drawing.Point(523, 38)
        Me.OrderNo_Lbl.Name = "OrderNo_Lbl"
        Me.OrderNo_Lbl.Size = New System.Drawing.Size(83, 17)
        Me.OrderNo_Lbl.TabIndex = 97
        Me.OrderNo_Lbl.Text = "Order #"
        Me.OrderNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Seperator_Pnl
        '
        Me.Seperator_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Seperator_Pnl.Location = New System.Drawing.Point(0, 96)
        Me.Seperator_Pnl.Name = "Seperator_Pnl"
        Me.Seperator_Pnl.Size = New System.Drawing.Size(814, 3)
        Me.Seperator_Pnl.TabIndex = 86
        '
        'txtEdit
        '
        Me.txtEdit.Location = New System.Drawing.Point(739, 137)
        Me.txtEdit.Name = "txtEdit"
        Me.txtEdit.Size = New System.Drawing.Size(51, 20)
        Me.txtEdit.TabIndex = 76
        Me.txtEdit.Visible = False
        '
        'DG_Entry
        '
        Me.DG_Entry.AllowUserToAddRows = False
        Me.DG_Entry.AllowUserToResizeColumns = False
        Me.DG_Entry.AllowUserToResizeRows = False
        Me.DG_Entry.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DG_Entry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.DG_Entry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Entry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DG_Entry.ColumnHeadersHeight = 20
        Me.DG_Entry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Entry.DefaultCellStyle = DataGridViewCellStyle2
        Me.DG_Entry.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DG_Entry.GridColor = System.Drawing.Color.Silver
        Me.DG_Entry.Location = New System.Drawing.Point(20, 162)
        Me.DG_Entry.MultiSelect = False
        Me.DG_Entry.Name = "DG_Entry"
        Me.DG_Entry.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Entry.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DG_Entry.RowHeadersVisible = False
        Me.DG_Entry.RowHeadersWidth = 20
        Me.DG_Entry.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.DG_Entry.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DG_Entry.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DG_Entry.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DG_Entry.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.DG_Entry.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DG_Entry.RowTemplate.Height = 23
        Me.DG_Entry.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Entry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DG_Entry.Size = New System.Drawing.Size(708, 197)
        Me.DG_Entry.TabIndex = 16
        '
        'Focus_Txt
        '
        Me.Focus_Txt.Location = New System.Drawing.Point(664, 184)
        Me.Focus_Txt.Name = "Focus_Txt"
        Me.Focus_Txt.Size = New System.Drawing.Size(55, 20)
        Me.Focus_Txt.TabIndex = 2
        Me.Focus_Txt.TabStop = False
        Me.Focus_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Control_Stp
        '
        Me.Control_Stp.AutoSize = False
        Me.Control_Stp.BackColor = System.Drawing.Color.Silver
        Me.Control_Stp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Control_Stp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Control_Stp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.New_Btm, Me.CreateInv_Btm, Me.Edit_Btm, Me.Copy_Btm, Me.Delete_Btm, Me.Validate_Btm, Me.Save_Btm, Me.Cancel_Btm, Me.ProgressBar1, Me.ToolStripSeparator1, Me.ExportToExcel_Btm, Me.ExportToPdf_Btm, Me.ToolStripSeparator2, Me.Info_Btm})
        Me.Control_Stp.Location = New System.Drawing.Point(0, 0)
        Me.Control_Stp.Name = "Control_Stp"
        Me.Control_Stp.Size = New System.Drawing.Size(1318, 50)
        Me.Control_Stp.TabIndex = 80
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(10, 46)
        '
        'New_Btm
        '
        Me.New_Btm.AutoSize = False
        Me.New_Btm.Image = My.Resources.Resources.new_document_16
        Me.New_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.New_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.New_Btm.Name = "New_Btm"
        Me.New_Btm.Size = New System.Drawing.Size(60, 35)
        Me.New_Btm.Text = "&New"
        Me.New_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CreateInv_Btm
        '
        Me.CreateInv_Btm.AutoSize = False
        Me.CreateInv_Btm.Enabled = False
        Me.CreateInv_Btm.Image = My.Resources.Resources.invoice_32_4
        Me.CreateInv_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CreateInv_Btm.Name = "CreateInv_Btm"
        Me.CreateInv_Btm.Size = New System.Drawing.Size(60, 35)
        Me.CreateInv_Btm.Text = "Invoice"
        Me.CreateInv_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CreateInv_Btm.ToolTipText = "Create Invoice"
        '
        'Edit_Btm
        '
        Me.Edit_Btm.AutoSize = False
        Me.Edit_Btm.Enabled = False
        Me.Edit_Btm.Image = My.Resources.Resources.edit_16
        Me.Edit_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Edit_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Edit_Btm.Name = "Edit_Btm"
        Me.Edit_Btm.Size = New System.Drawing.Size(60, 35)
        Me.Edit_Btm.Text = "&Edit"
        Me.Edit_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Copy_Btm
        '
        Me.Copy_Btm.AutoSize = False
        Me.Copy_Btm.Enabled = False
        Me.Copy_Btm.Image = My.Resources.Resources.copy16x16
        Me.Copy_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Copy_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Copy_Btm.Name = "Copy_Btm"
        Me.Copy_Btm.Size = New System.Drawing.Size(60, 35)
        Me.Copy_Btm.Text = "Copy"
        Me.Copy_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Copy_Btm.ToolTipText = "Copy existing entry to a new entry"
        '
        'Delete_Btm
        '
        Me.Delete_Btm.AutoSize = False
        Me.Delete_Btm.Enabled = False
        Me.Delete_Btm.Image = My.Resources.Resources.deletered16x16
        Me.Delete_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Delete_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Delete_Btm.Name = "Delete_Btm"
        Me.Delete_Btm.Size = New System.Drawing.Size(60, 35)
        Me.Delete_Btm.Text = "&Delete"
        Me.Delete_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Validate_Btm
        '
        Me.Validate_Btm.AutoSize = False
        Me.Validate_Btm.Enabled = False
        Me.Validate_Btm.Image = My.Resources.Resources.document_valid_16
        Me.Validate_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Validate_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Validate_Btm.Name = "Validate_Btm"
        Me.Validate_Btm.Size = New System.Drawing.Size(60, 35)
        Me.Validate_Btm.Text = "&Validate"
        Me.Validate_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Save_Btm
        '
        Me.Save_Btm.AutoSize = False
        Me.Save_Btm.Enabled = False
        Me.Save_Btm.Image = My.Resources.Resources.save_16
        Me.Save_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Save_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save_Btm.Name = "Save_Btm"
        Me.Save_Btm.Size = New System.Drawing.Size(60, 35)
        Me.Save_Btm.Text = "&Save"
        Me.Save_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Cancel_Btm
        '
        Me.Cancel_Btm.AutoSize = False
        Me.Cancel_Btm.Enabled = False
        Me.Cancel_Btm.Image = My.Resources.Resources.Cancel_16
        Me.Cancel_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Cancel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cancel_Btm.Name = "Cancel_Btm"
        Me.Cancel_Btm.Size = New System.Drawing.Size(60, 35)
        Me.Cancel_Btm.Text = "&Cancel"
        Me.Cancel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ProgressBar1.AutoSize = False
        Me.ProgressBar1.BackColor = System.Drawing.Color.Black
        Me.ProgressBar1.ForeColor = System.Drawing.Color.LimeGreen
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(120, 20)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 50)
        '
        'ExportToExcel_Btm
        '
        Me.ExportToExcel_Btm.AutoSize = False
        Me.ExportToExcel_Btm.Enabled = False
        Me.ExportToExcel_Btm.Image = My.Resources.Resources.excel2_16x16
        Me.ExportToExcel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportToExcel_Btm.Name = "ExportToExcel_Btm"
        Me.ExportToExcel_Btm.Size = New System.Drawing.Size(60, 35)
        Me.ExportToExcel_Btm.Text = "Excel"
        Me.ExportToExcel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ExportToPdf_Btm
        '
        Me.ExportToPdf_Btm.AutoSize = False
        Me.ExportToPdf_Btm.Enabled = False
        Me.ExportToPdf_Btm.Image = My.Resources.Resources.pdf_32
        Me.ExportToPdf_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportToPdf_Btm.Name = "ExportToPdf_Btm"
        Me.ExportToPdf_Btm.Size = New System.Drawing.Size(60, 35)
        Me.ExportToPdf_Btm.Text = "PDF"
        Me.ExportToPdf_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 50)
        '
        'Info_Btm
        '
        Me.Info_Btm.AutoSize = False
        Me.Info_Btm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Info_Btm.Image = My.Resources.Resources.Info_Light_White_32
        Me.Info_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Info_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Info_Btm.Name = "Info_Btm"
        Me.Info_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Info_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Info_Btm.ToolTipText = "Info"
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'SO_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1318, 634)
        Me.Controls.Add(Me.Control_Stp)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SO_Frm"
        Me.Text = "Sales Order"
        Me.Main_Pnl.ResumeLayout(False)
        Me.Entry_Pnl.ResumeLayout(False)
        Me.Control_Pnl.ResumeLayout(False)
        Me.Trans_Pnl.ResumeLayout(False)
        Me.Trans_Pnl.PerformLayout()
        Me.TransNavigation_Pnl.ResumeLayout(False)
        Me.TransNavigation_Pnl.PerformLayout()
        Me.Info_Pnl.ResumeLayout(False)
        Me.Order_Pnl.ResumeLayout(False)
        Me.Order_Pnl.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Total_Pnl.ResumeLayout(False)
        Me.Total_Pnl.PerformLayout()
        CType(Me.DG_Entry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Control_Stp.ResumeLayout(False)
        Me.Control_Stp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
