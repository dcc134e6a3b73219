Partial Class MainC_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainC_Frm))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Main_Pnl = New System.Windows.Forms.Panel
        Me.VerSelection_Pnl = New System.Windows.Forms.Panel
        Me.ToDo_Pnl = New System.Windows.Forms.Panel
        Me.InitialSetup_Btm = New System.Windows.Forms.Button
        Me.CreateNew_Btm = New System.Windows.Forms.Button
        Me.View_Btm = New System.Windows.Forms.Button
        Me.VerSelection2_Pnl = New System.Windows.Forms.Panel
        Me.View_Pnl = New System.Windows.Forms.Panel
        Me.ViewUnappliedRC_Btm = New System.Windows.Forms.Button
        Me.ViewTopCustomers_Btm = New System.Windows.Forms.Button
        Me.ViewBS_Btm = New System.Windows.Forms.Button
        Me.ViewPnL_Btm = New System.Windows.Forms.Button
        Me.ViewChartMtlySalesr_Btm = New System.Windows.Forms.Button
        Me.ViewUnpaidSI_Btm = New System.Windows.Forms.Button
        Me.InitialSetup_Pnl = New System.Windows.Forms.Panel
        Me.DBConnection_Btm = New System.Windows.Forms.Button
        Me.ImportCustomers_Btm = New System.Windows.Forms.Button
        Me.ImportOB_Btm = New System.Windows.Forms.Button
        Me.FiscalYear_Btm = New System.Windows.Forms.Button
        Me.CompanyInfo_Btm = New System.Windows.Forms.Button
        Me.CreateNew_Pnl = New System.Windows.Forms.Panel
        Me.NewCustomer_Btm = New System.Windows.Forms.Button
        Me.NewAccount_Btm = New System.Windows.Forms.Button
        Me.NewSO_Btm = New System.Windows.Forms.Button
        Me.NewRC_Btm = New System.Windows.Forms.Button
        Me.NewSI_Btm = New System.Windows.Forms.Button
        Me.NewGE_Btm = New System.Windows.Forms.Button
        Me.NewJE_Btm = New System.Windows.Forms.Button
        Me.HorSelection_Pnl = New System.Windows.Forms.Panel
        Me.Lists_Pnl = New System.Windows.Forms.Panel
        Me.Transactions_Btm = New System.Windows.Forms.Button
        Me.SalesInvoiceList_Btm = New System.Windows.Forms.Button
        Me.SalesOrderList_Btm = New System.Windows.Forms.Button
        Me.Customers_Btm = New System.Windows.Forms.Button
        Me.Accounts_Btm = New System.Windows.Forms.Button
        Me.Analysis_Pnl = New System.Windows.Forms.Panel
        Me.InvoicingCollection_Btm2 = New System.Windows.Forms.Button
        Me.SalesAnalysis_Btm2 = New System.Windows.Forms.Button
        Me.ProfitAndLoss_Btm = New System.Windows.Forms.Button
        Me.Sales_Pnl = New System.Windows.Forms.Panel
        Me.SalesAnalysis_Btm = New System.Windows.Forms.Button
        Me.CustStatement_Btm = New System.Windows.Forms.Button
        Me.InvoicingCollection_Btm = New System.Windows.Forms.Button
        Me.SalesOrder_Btm = New System.Windows.Forms.Button
        Me.Receipt_Btm = New System.Windows.Forms.Button
        Me.SalesInvoice_Btm = New System.Windows.Forms.Button
        Me.Reports_Pnl = New System.Windows.Forms.Panel
        Me.CustStatement_Btm2 = New System.Windows.Forms.Button
        Me.FinancialStatements_Btm = New System.Windows.Forms.Button
        Me.AccStatement_Btm = New System.Windows.Forms.Button
        Me.Entries_Pnl = New System.Windows.Forms.Panel
        Me.SalesOrder_Btm2 = New System.Windows.Forms.Button
        Me.Receipt_Btm2 = New System.Windows.Forms.Button
        Me.SalesInvoice_Btm2 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.GE_Btm = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.JE_Btm = New System.Windows.Forms.Button
        Me.Control_Pnl = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.ToDo_Btm = New System.Windows.Forms.Button
        Me.Lists_Btm = New System.Windows.Forms.Button
        Me.Analysis_Btm = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Sales_Btm = New System.Windows.Forms.Button
        Me.Entries_Btm = New System.Windows.Forms.Button
        Me.Control_Btm = New System.Windows.Forms.Button
        Me.Reports_Btm = New System.Windows.Forms.Button
        Me.Help_Btm = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Main_Pnl.SuspendLayout()
        Me.VerSelection_Pnl.SuspendLayout()
        Me.ToDo_Pnl.SuspendLayout()
        Me.VerSelection2_Pnl.SuspendLayout()
        Me.View_Pnl.SuspendLayout()
        Me.InitialSetup_Pnl.SuspendLayout()
        Me.CreateNew_Pnl.SuspendLayout()
        Me.HorSelection_Pnl.SuspendLayout()
        Me.Lists_Pnl.SuspendLayout()
        Me.Analysis_Pnl.SuspendLayout()
        Me.Sales_Pnl.SuspendLayout()
        Me.Reports_Pnl.SuspendLayout()
        Me.Entries_Pnl.SuspendLayout()
        Me.Control_Pnl.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'Main_Pnl
        '
        Me.Main_Pnl.Controls.Add(Me.VerSelection_Pnl)
        Me.Main_Pnl.Controls.Add(Me.VerSelection2_Pnl)
        Me.Main_Pnl.Controls.Add(Me.HorSelection_Pnl)
        Me.Main_Pnl.Controls.Add(Me.Control_Pnl)
        Me.Main_Pnl.Location = New System.Drawing.Point(12, 3)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1256, 557)
        Me.Main_Pnl.TabIndex = 7
        '
        'VerSelection_Pnl
        '
        Me.VerSelection_Pnl.BackColor = System.Drawing.Color.White
        Me.VerSelection_Pnl.Controls.Add(Me.ToDo_Pnl)
        Me.VerSelection_Pnl.Location = New System.Drawing.Point(828, 99)
        Me.VerSelection_Pnl.Name = "VerSelection_Pnl"
        Me.VerSelection_Pnl.Size = New System.Drawing.Size(154, 163)
        Me.VerSelection_Pnl.TabIndex = 14
        Me.VerSelection_Pnl.Visible = False
        '
        'ToDo_Pnl
        '
        Me.ToDo_Pnl.BackColor = System.Drawing.Color.White
        Me.ToDo_Pnl.Controls.Add(Me.InitialSetup_Btm)
        Me.ToDo_Pnl.Controls.Add(Me.CreateNew_Btm)
        Me.ToDo_Pnl.Controls.Add(Me.View_Btm)
        Me.ToDo_Pnl.Location = New System.Drawing.Point(3, 3)
        Me.ToDo_Pnl.Name = "ToDo_Pnl"
        Me.ToDo_Pnl.Size = New System.Drawing.Size(151, 163)
        Me.ToDo_Pnl.TabIndex = 13
        Me.ToDo_Pnl.Visible = False
        '
        'InitialSetup_Btm
        '
        Me.InitialSetup_Btm.BackColor = System.Drawing.Color.White
        Me.InitialSetup_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.InitialSetup_Btm.FlatAppearance.BorderSize = 0
        Me.InitialSetup_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.InitialSetup_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InitialSetup_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InitialSetup_Btm.ForeColor = System.Drawing.Color.Black
        Me.InitialSetup_Btm.Image = Global.ELLEVIO.My.Resources.Resources.setup_green_32
        Me.InitialSetup_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InitialSetup_Btm.Location = New System.Drawing.Point(20, 108)
        Me.InitialSetup_Btm.Name = "InitialSetup_Btm"
        Me.InitialSetup_Btm.Size = New System.Drawing.Size(110, 40)
        Me.InitialSetup_Btm.TabIndex = 3
        Me.InitialSetup_Btm.Text = "Initial Setup"
        Me.InitialSetup_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InitialSetup_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.InitialSetup_Btm.UseVisualStyleBackColor = False
        '
        'CreateNew_Btm
        '
        Me.CreateNew_Btm.BackColor = System.Drawing.Color.White
        Me.CreateNew_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CreateNew_Btm.FlatAppearance.BorderSize = 0
        Me.CreateNew_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.CreateNew_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CreateNew_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreateNew_Btm.ForeColor = System.Drawing.Color.Black
        Me.CreateNew_Btm.Image = CType(resources.GetObject("CreateNew_Btm.Image"), System.Drawing.Image)
        Me.CreateNew_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CreateNew_Btm.Location = New System.Drawing.Point(20, 12)
        Me.CreateNew_Btm.Name = "CreateNew_Btm"
        Me.CreateNew_Btm.Size = New System.Drawing.Size(110, 40)
        Me.CreateNew_Btm.TabIndex = 1
        Me.CreateNew_Btm.Text = "Create New"
        Me.CreateNew_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CreateNew_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CreateNew_Btm.UseVisualStyleBackColor = False
        '
        'View_Btm
        '
        Me.View_Btm.BackColor = System.Drawing.Color.White
        Me.View_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.View_Btm.FlatAppearance.BorderSize = 0
        Me.View_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.View_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.View_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.View_Btm.ForeColor = System.Drawing.Color.Black
        Me.View_Btm.Image = CType(resources.GetObject("View_Btm.Image"), System.Drawing.Image)
        Me.View_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.View_Btm.Location = New System.Drawing.Point(20, 60)
        Me.View_Btm.Name = "View_Btm"
        Me.View_Btm.Size = New System.Drawing.Size(110, 40)
        Me.View_Btm.TabIndex = 2
        Me.View_Btm.Text = "View"
        Me.View_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.View_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.View_Btm.UseVisualStyleBackColor = False
        '
        'VerSelection2_Pnl
        '
        Me.VerSelection2_Pnl.BackColor = System.Drawing.Color.White
        Me.VerSelection2_Pnl.Controls.Add(Me.View_Pnl)
        Me.VerSelection2_Pnl.Controls.Add(Me.InitialSetup_Pnl)
        Me.VerSelection2_Pnl.Controls.Add(Me.CreateNew_Pnl)
        Me.VerSelection2_Pnl.Location = New System.Drawing.Point(997, 72)
        Me.VerSelection2_Pnl.Name = "VerSelection2_Pnl"
        Me.VerSelection2_Pnl.Size = New System.Drawing.Size(148, 499)
        Me.VerSelection2_Pnl.TabIndex = 13
        Me.VerSelection2_Pnl.Visible = False
        '
        'View_Pnl
        '
        Me.View_Pnl.BackColor = System.Drawing.Color.White
        Me.View_Pnl.Controls.Add(Me.ViewUnappliedRC_Btm)
        Me.View_Pnl.Controls.Add(Me.ViewTopCustomers_Btm)
        Me.View_Pnl.Controls.Add(Me.ViewBS_Btm)
        Me.View_Pnl.Controls.Add(Me.ViewPnL_Btm)
        Me.View_Pnl.Controls.Add(Me.ViewChartMtlySalesr_Btm)
        Me.View_Pnl.Controls.Add(Me.ViewUnpaidSI_Btm)
        Me.View_Pnl.Location = New System.Drawing.Point(3, 3)
        Me.View_Pnl.Name = "View_Pnl"
        Me.View_Pnl.Size = New System.Drawing.Size(139, 290)
        Me.View_Pnl.TabIndex = 11
        Me.View_Pnl.Visible = False
        '
        'ViewUnappliedRC_Btm
        '
        Me.ViewUnappliedRC_Btm.BackColor = System.Drawing.Color.White
        Me.ViewUnappliedRC_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ViewUnappliedRC_Btm.FlatAppearance.BorderSize = 0
        Me.ViewUnappliedRC_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ViewUnappliedRC_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ViewUnappliedRC_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewUnappliedRC_Btm.ForeColor = System.Drawing.Color.Black
        Me.ViewUnappliedRC_Btm.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32
        Me.ViewUnappliedRC_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewUnappliedRC_Btm.Location = New System.Drawing.Point(20, 145)
        Me.ViewUnappliedRC_Btm.Name = "ViewUnappliedRC_Btm"
        Me.ViewUnappliedRC_Btm.Size = New System.Drawing.Size(110, 40)
        Me.ViewUnappliedRC_Btm.TabIndex = 4
        Me.ViewUnappliedRC_Btm.Text = "Unapplied Cash"
        Me.ViewUnappliedRC_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewUnappliedRC_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ViewUnappliedRC_Btm.UseVisualStyleBackColor = False
        '
        'ViewTopCustomers_Btm
        '
        Me.ViewTopCustomers_Btm.BackColor = System.Drawing.Color.White
        Me.ViewTopCustomers_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ViewTopCustomers_Btm.FlatAppearance.BorderSize = 0
        Me.ViewTopCustomers_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ViewTopCustomers_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ViewTopCustomers_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewTopCustomers_Btm.ForeColor = System.Drawing.Color.Black
        Me.ViewTopCustomers_Btm.Image = Global.ELLEVIO.My.Resources.Resources.report_32_2
        Me.ViewTopCustomers_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewTopCustomers_Btm.Location = New System.Drawing.Point(20, 55)
        Me.ViewTopCustomers_Btm.Name = "ViewTopCustomers_Btm"
        Me.ViewTopCustomers_Btm.Size = New System.Drawing.Size(110, 40)
        Me.ViewTopCustomers_Btm.TabIndex = 2
        Me.ViewTopCustomers_Btm.Text = "Sales By Top Customers"
        Me.ViewTopCustomers_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewTopCustomers_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ViewTopCustomers_Btm.UseVisualStyleBackColor = False
        '
        'ViewBS_Btm
        '
        Me.ViewBS_Btm.BackColor = System.Drawing.Color.White
        Me.ViewBS_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ViewBS_Btm.FlatAppearance.BorderSize = 0
        Me.ViewBS_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ViewBS_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ViewBS_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewBS_Btm.ForeColor = System.Drawing.Color.Black
        Me.ViewBS_Btm.Image = Global.ELLEVIO.My.Resources.Resources.report_32
        Me.ViewBS_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewBS_Btm.Location = New System.Drawing.Point(20, 235)
        Me.ViewBS_Btm.Name = "ViewBS_Btm"
        Me.ViewBS_Btm.Size = New System.Drawing.Size(110, 40)
        Me.ViewBS_Btm.TabIndex = 6
        Me.ViewBS_Btm.Text = "Balance Sheet"
        Me.ViewBS_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewBS_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ViewBS_Btm.UseVisualStyleBackColor = False
        '
        'ViewPnL_Btm
        '
        Me.ViewPnL_Btm.BackColor = System.Drawing.Color.White
        Me.ViewPnL_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ViewPnL_Btm.FlatAppearance.BorderSize = 0
        Me.ViewPnL_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ViewPnL_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ViewPnL_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewPnL_Btm.ForeColor = System.Drawing.Color.Black
        Me.ViewPnL_Btm.Image = Global.ELLEVIO.My.Resources.Resources.report_32
        Me.ViewPnL_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewPnL_Btm.Location = New System.Drawing.Point(20, 190)
        Me.ViewPnL_Btm.Name = "ViewPnL_Btm"
        Me.ViewPnL_Btm.Size = New System.Drawing.Size(110, 40)
        Me.ViewPnL_Btm.TabIndex = 5
        Me.ViewPnL_Btm.Text = "Profit && Loss"
        Me.ViewPnL_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewPnL_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ViewPnL_Btm.UseVisualStyleBackColor = False
        '
        'ViewChartMtlySalesr_Btm
        '
        Me.ViewChartMtlySalesr_Btm.BackColor = System.Drawing.Color.White
        Me.ViewChartMtlySalesr_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ViewChartMtlySalesr_Btm.FlatAppearance.BorderSize = 0
        Me.ViewChartMtlySalesr_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ViewChartMtlySalesr_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ViewChartMtlySalesr_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewChartMtlySalesr_Btm.ForeColor = System.Drawing.Color.Black
        Me.ViewChartMtlySalesr_Btm.Image = Global.ELLEVIO.My.Resources.Resources.chart_24_2
        Me.ViewChartMtlySalesr_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewChartMtlySalesr_Btm.Location = New System.Drawing.Point(20, 10)
        Me.ViewChartMtlySalesr_Btm.Name = "ViewChartMtlySalesr_Btm"
        Me.ViewChartMtlySalesr_Btm.Size = New System.Drawing.Size(110, 40)
        Me.ViewChartMtlySalesr_Btm.TabIndex = 1
        Me.ViewChartMtlySalesr_Btm.Text = "Monthly Sales" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chart" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ViewChartMtlySalesr_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewChartMtlySalesr_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ViewChartMtlySalesr_Btm.UseVisualStyleBackColor = False
        '
        'ViewUnpaidSI_Btm
        '
        Me.ViewUnpaidSI_Btm.BackColor = System.Drawing.Color.White
        Me.ViewUnpaidSI_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ViewUnpaidSI_Btm.FlatAppearance.BorderSize = 0
        Me.ViewUnpaidSI_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ViewUnpaidSI_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ViewUnpaidSI_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewUnpaidSI_Btm.ForeColor = System.Drawing.Color.Black
        Me.ViewUnpaidSI_Btm.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32_4
        Me.ViewUnpaidSI_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewUnpaidSI_Btm.Location = New System.Drawing.Point(20, 100)
        Me.ViewUnpaidSI_Btm.Name = "ViewUnpaidSI_Btm"
        Me.ViewUnpaidSI_Btm.Size = New System.Drawing.Size(110, 40)
        Me.ViewUnpaidSI_Btm.TabIndex = 3
        Me.ViewUnpaidSI_Btm.Text = "Unpaid Invoices"
        Me.ViewUnpaidSI_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ViewUnpaidSI_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ViewUnpaidSI_Btm.UseVisualStyleBackColor = False
        '
        'InitialSetup_Pnl
        '
        Me.InitialSetup_Pnl.BackColor = System.Drawing.Color.White
        Me.InitialSetup_Pnl.Controls.Add(Me.DBConnection_Btm)
        Me.InitialSetup_Pnl.Controls.Add(Me.ImportCustomers_Btm)
        Me.InitialSetup_Pnl.Controls.Add(Me.ImportOB_Btm)
        Me.InitialSetup_Pnl.Controls.Add(Me.FiscalYear_Btm)
        Me.InitialSetup_Pnl.Controls.Add(Me.CompanyInfo_Btm)
        Me.InitialSetup_Pnl.Location = New System.Drawing.Point(3, 3)
        Me.InitialSetup_Pnl.Name = "InitialSetup_Pnl"
        Me.InitialSetup_Pnl.Size = New System.Drawing.Size(139, 245)
        Me.InitialSetup_Pnl.TabIndex = 14
        Me.InitialSetup_Pnl.Visible = False
        '
        'DBConnection_Btm
        '
        Me.DBConnection_Btm.BackColor = System.Drawing.Color.White
        Me.DBConnection_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.DBConnection_Btm.FlatAppearance.BorderSize = 0
        Me.DBConnection_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.DBConnection_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DBConnection_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBConnection_Btm.ForeColor = System.Drawing.Color.Black
        Me.DBConnection_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DBConnection_Btm.Location = New System.Drawing.Point(20, 10)
        Me.DBConnection_Btm.Name = "DBConnection_Btm"
        Me.DBConnection_Btm.Size = New System.Drawing.Size(110, 40)
        Me.DBConnection_Btm.TabIndex = 5
        Me.DBConnection_Btm.Text = "Database Configuration"
        Me.DBConnection_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DBConnection_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.DBConnection_Btm.UseVisualStyleBackColor = False
        '
        'ImportCustomers_Btm
        '
        Me.ImportCustomers_Btm.BackColor = System.Drawing.Color.White
        Me.ImportCustomers_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ImportCustomers_Btm.FlatAppearance.BorderSize = 0
        Me.ImportCustomers_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ImportCustomers_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImportCustomers_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportCustomers_Btm.ForeColor = System.Drawing.Color.Black
        Me.ImportCustomers_Btm.Image = Global.ELLEVIO.My.Resources.Resources.import_red_32
        Me.ImportCustomers_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ImportCustomers_Btm.Location = New System.Drawing.Point(20, 190)
        Me.ImportCustomers_Btm.Name = "ImportCustomers_Btm"
        Me.ImportCustomers_Btm.Size = New System.Drawing.Size(110, 40)
        Me.ImportCustomers_Btm.TabIndex = 4
        Me.ImportCustomers_Btm.Text = "Import Customer Accounts"
        Me.ImportCustomers_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImportCustomers_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ImportCustomers_Btm.UseVisualStyleBackColor = False
        '
        'ImportOB_Btm
        '
        Me.ImportOB_Btm.BackColor = System.Drawing.Color.White
        Me.ImportOB_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ImportOB_Btm.FlatAppearance.BorderSize = 0
        Me.ImportOB_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ImportOB_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImportOB_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportOB_Btm.ForeColor = System.Drawing.Color.Black
        Me.ImportOB_Btm.Image = Global.ELLEVIO.My.Resources.Resources.import_yellow_32
        Me.ImportOB_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ImportOB_Btm.Location = New System.Drawing.Point(20, 145)
        Me.ImportOB_Btm.Name = "ImportOB_Btm"
        Me.ImportOB_Btm.Size = New System.Drawing.Size(110, 40)
        Me.ImportOB_Btm.TabIndex = 3
        Me.ImportOB_Btm.Text = "Import Balances"
        Me.ImportOB_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImportOB_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ImportOB_Btm.UseVisualStyleBackColor = False
        '
        'FiscalYear_Btm
        '
        Me.FiscalYear_Btm.BackColor = System.Drawing.Color.White
        Me.FiscalYear_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.FiscalYear_Btm.FlatAppearance.BorderSize = 0
        Me.FiscalYear_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.FiscalYear_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiscalYear_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Btm.ForeColor = System.Drawing.Color.Black
        Me.FiscalYear_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FiscalYear_Btm.Location = New System.Drawing.Point(20, 55)
        Me.FiscalYear_Btm.Name = "FiscalYear_Btm"
        Me.FiscalYear_Btm.Size = New System.Drawing.Size(110, 40)
        Me.FiscalYear_Btm.TabIndex = 2
        Me.FiscalYear_Btm.Text = "Fiscal Year"
        Me.FiscalYear_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FiscalYear_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.FiscalYear_Btm.UseVisualStyleBackColor = False
        '
        'CompanyInfo_Btm
        '
        Me.CompanyInfo_Btm.BackColor = System.Drawing.Color.White
        Me.CompanyInfo_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CompanyInfo_Btm.FlatAppearance.BorderSize = 0
        Me.CompanyInfo_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.CompanyInfo_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CompanyInfo_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyInfo_Btm.ForeColor = System.Drawing.Color.Black
        Me.CompanyInfo_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CompanyInfo_Btm.Location = New System.Drawing.Point(20, 100)
        Me.CompanyInfo_Btm.Name = "CompanyInfo_Btm"
        Me.CompanyInfo_Btm.Size = New System.Drawing.Size(110, 40)
        Me.CompanyInfo_Btm.TabIndex = 1
        Me.CompanyInfo_Btm.Text = "Company Info"
        Me.CompanyInfo_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CompanyInfo_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CompanyInfo_Btm.UseVisualStyleBackColor = False
        '
        'CreateNew_Pnl
        '
        Me.CreateNew_Pnl.BackColor = System.Drawing.Color.White
        Me.CreateNew_Pnl.Controls.Add(Me.NewCustomer_Btm)
        Me.CreateNew_Pnl.Controls.Add(Me.NewAccount_Btm)
        Me.CreateNew_Pnl.Controls.Add(Me.NewSO_Btm)
        Me.CreateNew_Pnl.Controls.Add(Me.NewRC_Btm)
        Me.CreateNew_Pnl.Controls.Add(Me.NewSI_Btm)
        Me.CreateNew_Pnl.Controls.Add(Me.NewGE_Btm)
        Me.CreateNew_Pnl.Controls.Add(Me.NewJE_Btm)
        Me.CreateNew_Pnl.Location = New System.Drawing.Point(3, 3)
        Me.CreateNew_Pnl.Name = "CreateNew_Pnl"
        Me.CreateNew_Pnl.Size = New System.Drawing.Size(139, 333)
        Me.CreateNew_Pnl.TabIndex = 9
        Me.CreateNew_Pnl.Visible = False
        '
        'NewCustomer_Btm
        '
        Me.NewCustomer_Btm.BackColor = System.Drawing.Color.White
        Me.NewCustomer_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.NewCustomer_Btm.FlatAppearance.BorderSize = 0
        Me.NewCustomer_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.NewCustomer_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NewCustomer_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewCustomer_Btm.ForeColor = System.Drawing.Color.Black
        Me.NewCustomer_Btm.Image = CType(resources.GetObject("NewCustomer_Btm.Image"), System.Drawing.Image)
        Me.NewCustomer_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NewCustomer_Btm.Location = New System.Drawing.Point(20, 280)
        Me.NewCustomer_Btm.Name = "NewCustomer_Btm"
        Me.NewCustomer_Btm.Size = New System.Drawing.Size(110, 40)
        Me.NewCustomer_Btm.TabIndex = 7
        Me.NewCustomer_Btm.Text = "Customer"
        Me.NewCustomer_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewCustomer_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NewCustomer_Btm.UseVisualStyleBackColor = False
        '
        'NewAccount_Btm
        '
        Me.NewAccount_Btm.BackColor = System.Drawing.Color.White
        Me.NewAccount_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.NewAccount_Btm.FlatAppearance.BorderSize = 0
        Me.NewAccount_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.NewAccount_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NewAccount_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewAccount_Btm.ForeColor = System.Drawing.Color.Black
        Me.NewAccount_Btm.Image = CType(resources.GetObject("NewAccount_Btm.Image"), System.Drawing.Image)
        Me.NewAccount_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NewAccount_Btm.Location = New System.Drawing.Point(20, 235)
        Me.NewAccount_Btm.Name = "NewAccount_Btm"
        Me.NewAccount_Btm.Size = New System.Drawing.Size(110, 40)
        Me.NewAccount_Btm.TabIndex = 6
        Me.NewAccount_Btm.Text = "Account"
        Me.NewAccount_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewAccount_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NewAccount_Btm.UseVisualStyleBackColor = False
        '
        'NewSO_Btm
        '
        Me.NewSO_Btm.BackColor = System.Drawing.Color.White
        Me.NewSO_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.NewSO_Btm.FlatAppearance.BorderSize = 0
        Me.NewSO_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.NewSO_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NewSO_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewSO_Btm.ForeColor = System.Drawing.Color.Black
        Me.NewSO_Btm.Image = CType(resources.GetObject("NewSO_Btm.Image"), System.Drawing.Image)
        Me.NewSO_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NewSO_Btm.Location = New System.Drawing.Point(20, 10)
        Me.NewSO_Btm.Name = "NewSO_Btm"
        Me.NewSO_Btm.Size = New System.Drawing.Size(110, 40)
        Me.NewSO_Btm.TabIndex = 1
        Me.NewSO_Btm.Text = "Sales Order"
        Me.NewSO_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewSO_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NewSO_Btm.UseVisualStyleBackColor = False
        '
        'NewRC_Btm
        '
        Me.NewRC_Btm.BackColor = System.Drawing.Color.White
        Me.NewRC_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.NewRC_Btm.FlatAppearance.BorderSize = 0
        Me.NewRC_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.NewRC_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NewRC_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewRC_Btm.ForeColor = System.Drawing.Color.Black
        Me.NewRC_Btm.Image = CType(resources.GetObject("NewRC_Btm.Image"), System.Drawing.Image)
        Me.NewRC_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NewRC_Btm.Location = New System.Drawing.Point(20, 100)
        Me.NewRC_Btm.Name = "NewRC_Btm"
        Me.NewRC_Btm.Size = New System.Drawing.Size(110, 40)
        Me.NewRC_Btm.TabIndex = 3
        Me.NewRC_Btm.Text = "Receipt"
        Me.NewRC_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewRC_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NewRC_Btm.UseVisualStyleBackColor = False
        '
        'NewSI_Btm
        '
        Me.NewSI_Btm.BackColor = System.Drawing.Color.White
        Me.NewSI_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.NewSI_Btm.FlatAppearance.BorderSize = 0
        Me.NewSI_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.NewSI_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NewSI_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewSI_Btm.ForeColor = System.Drawing.Color.Black
        Me.NewSI_Btm.Image = CType(resources.GetObject("NewSI_Btm.Image"), System.Drawing.Image)
        Me.NewSI_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NewSI_Btm.Location = New System.Drawing.Point(20, 55)
        Me.NewSI_Btm.Name = "NewSI_Btm"
        Me.NewSI_Btm.Size = New System.Drawing.Size(110, 40)
        Me.NewSI_Btm.TabIndex = 2
        Me.NewSI_Btm.Text = "Sales Invoice"
        Me.NewSI_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewSI_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NewSI_Btm.UseVisualStyleBackColor = False
        '
        'NewGE_Btm
        '
        Me.NewGE_Btm.BackColor = System.Drawing.Color.White
        Me.NewGE_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.NewGE_Btm.FlatAppearance.BorderSize = 0
        Me.NewGE_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.NewGE_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NewGE_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGE_Btm.ForeColor = System.Drawing.Color.Black
        Me.NewGE_Btm.Image = Global.ELLEVIO.My.Resources.Resources.book_of_record_32_3
        Me.NewGE_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NewGE_Btm.Location = New System.Drawing.Point(20, 190)
        Me.NewGE_Btm.Name = "NewGE_Btm"
        Me.NewGE_Btm.Size = New System.Drawing.Size(110, 40)
        Me.NewGE_Btm.TabIndex = 5
        Me.NewGE_Btm.Text = "Guided Entry"
        Me.NewGE_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewGE_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NewGE_Btm.UseVisualStyleBackColor = False
        '
        'NewJE_Btm
        '
        Me.NewJE_Btm.BackColor = System.Drawing.Color.White
        Me.NewJE_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.NewJE_Btm.FlatAppearance.BorderSize = 0
        Me.NewJE_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.NewJE_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.NewJE_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewJE_Btm.ForeColor = System.Drawing.Color.Black
        Me.NewJE_Btm.Image = CType(resources.GetObject("NewJE_Btm.Image"), System.Drawing.Image)
        Me.NewJE_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NewJE_Btm.Location = New System.Drawing.Point(20, 145)
        Me.NewJE_Btm.Name = "NewJE_Btm"
        Me.NewJE_Btm.Size = New System.Drawing.Size(110, 40)
        Me.NewJE_Btm.TabIndex = 4
        Me.NewJE_Btm.Text = "Journal Entry"
        Me.NewJE_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.NewJE_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.NewJE_Btm.UseVisualStyleBackColor = False
        '
        'HorSelection_Pnl
        '
        Me.HorSelection_Pnl.BackColor = System.Drawing.Color.White
        Me.HorSelection_Pnl.Controls.Add(Me.Lists_Pnl)
        Me.HorSelection_Pnl.Controls.Add(Me.Analysis_Pnl)
        Me.HorSelection_Pnl.Controls.Add(Me.Sales_Pnl)
        Me.HorSelection_Pnl.Controls.Add(Me.Reports_Pnl)
        Me.HorSelection_Pnl.Controls.Add(Me.Entries_Pnl)
        Me.HorSelection_Pnl.Location = New System.Drawing.Point(7, 329)
        Me.HorSelection_Pnl.Name = "HorSelection_Pnl"
        Me.HorSelection_Pnl.Size = New System.Drawing.Size(820, 241)
        Me.HorSelection_Pnl.TabIndex = 9
        Me.HorSelection_Pnl.Visible = False
        '
        'Lists_Pnl
        '
        Me.Lists_Pnl.BackColor = System.Drawing.Color.White
        Me.Lists_Pnl.Controls.Add(Me.Transactions_Btm)
        Me.Lists_Pnl.Controls.Add(Me.SalesInvoiceList_Btm)
        Me.Lists_Pnl.Controls.Add(Me.SalesOrderList_Btm)
        Me.Lists_Pnl.Controls.Add(Me.Customers_Btm)
        Me.Lists_Pnl.Controls.Add(Me.Accounts_Btm)
        Me.Lists_Pnl.Location = New System.Drawing.Point(647, 16)
        Me.Lists_Pnl.Name = "Lists_Pnl"
        Me.Lists_Pnl.Size = New System.Drawing.Size(470, 100)
        Me.Lists_Pnl.TabIndex = 12
        Me.Lists_Pnl.Visible = False
        '
        'Transactions_Btm
        '
        Me.Transactions_Btm.BackColor = System.Drawing.Color.White
        Me.Transactions_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Transactions_Btm.FlatAppearance.BorderSize = 0
        Me.Transactions_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Transactions_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Transactions_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transactions_Btm.ForeColor = System.Drawing.Color.Black
        Me.Transactions_Btm.Image = CType(resources.GetObject("Transactions_Btm.Image"), System.Drawing.Image)
        Me.Transactions_Btm.Location = New System.Drawing.Point(196, 10)
        Me.Transactions_Btm.Name = "Transactions_Btm"
        Me.Transactions_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Transactions_Btm.TabIndex = 3
        Me.Transactions_Btm.Text = "Transactions"
        Me.Transactions_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Transactions_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Transactions_Btm.UseVisualStyleBackColor = False
        '
        'SalesInvoiceList_Btm
        '
        Me.SalesInvoiceList_Btm.BackColor = System.Drawing.Color.White
        Me.SalesInvoiceList_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SalesInvoiceList_Btm.FlatAppearance.BorderSize = 0
        Me.SalesInvoiceList_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SalesInvoiceList_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalesInvoiceList_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesInvoiceList_Btm.ForeColor = System.Drawing.Color.Black
        Me.SalesInvoiceList_Btm.Image = CType(resources.GetObject("SalesInvoiceList_Btm.Image"), System.Drawing.Image)
        Me.SalesInvoiceList_Btm.Location = New System.Drawing.Point(372, 10)
        Me.SalesInvoiceList_Btm.Name = "SalesInvoiceList_Btm"
        Me.SalesInvoiceList_Btm.Size = New System.Drawing.Size(80, 80)
        Me.SalesInvoiceList_Btm.TabIndex = 5
        Me.SalesInvoiceList_Btm.Text = "Sales Invoice"
        Me.SalesInvoiceList_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalesInvoiceList_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SalesInvoiceList_Btm.UseVisualStyleBackColor = False
        '
        'SalesOrderList_Btm
        '
        Me.SalesOrderList_Btm.BackColor = System.Drawing.Color.White
        Me.SalesOrderList_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SalesOrderList_Btm.FlatAppearance.BorderSize = 0
        Me.SalesOrderList_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SalesOrderList_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalesOrderList_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesOrderList_Btm.ForeColor = System.Drawing.Color.Black
        Me.SalesOrderList_Btm.Image = CType(resources.GetObject("SalesOrderList_Btm.Image"), System.Drawing.Image)
        Me.SalesOrderList_Btm.Location = New System.Drawing.Point(284, 10)
        Me.SalesOrderList_Btm.Name = "SalesOrderList_Btm"
        Me.SalesOrderList_Btm.Size = New System.Drawing.Size(80, 80)
        Me.SalesOrderList_Btm.TabIndex = 4
        Me.SalesOrderList_Btm.Text = "Sales Order"
        Me.SalesOrderList_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalesOrderList_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SalesOrderList_Btm.UseVisualStyleBackColor = False
        '
        'Customers_Btm
        '
        Me.Customers_Btm.BackColor = System.Drawing.Color.White
        Me.Customers_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Customers_Btm.FlatAppearance.BorderSize = 0
        Me.Customers_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Customers_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Customers_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Customers_Btm.ForeColor = System.Drawing.Color.Black
        Me.Customers_Btm.Image = CType(resources.GetObject("Customers_Btm.Image"), System.Drawing.Image)
        Me.Customers_Btm.Location = New System.Drawing.Point(108, 10)
        Me.Customers_Btm.Name = "Customers_Btm"
        Me.Customers_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Customers_Btm.TabIndex = 2
        Me.Customers_Btm.Text = "Customers"
        Me.Customers_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Customers_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Customers_Btm.UseVisualStyleBackColor = False
        '
        'Accounts_Btm
        '
        Me.Accounts_Btm.BackColor = System.Drawing.Color.White
        Me.Accounts_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Accounts_Btm.FlatAppearance.BorderSize = 0
        Me.Accounts_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Accounts_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Accounts_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Accounts_Btm.ForeColor = System.Drawing.Color.Black
        Me.Accounts_Btm.Image = CType(resources.GetObject("Accounts_Btm.Image"), System.Drawing.Image)
        Me.Accounts_Btm.Location = New System.Drawing.Point(20, 10)
        Me.Accounts_Btm.Name = "Accounts_Btm"
        Me.Accounts_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Accounts_Btm.TabIndex = 1
        Me.Accounts_Btm.Text = "Accounts"
        Me.Accounts_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Accounts_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Accounts_Btm.UseVisualStyleBackColor = False
        '
        'Analysis_Pnl
        '
        Me.Analysis_Pnl.BackColor = System.Drawing.Color.White
        Me.Analysis_Pnl.Controls.Add(Me.InvoicingCollection_Btm2)
        Me.Analysis_Pnl.Controls.Add(Me.SalesAnalysis_Btm2)
        Me.Analysis_Pnl.Controls.Add(Me.ProfitAndLoss_Btm)
        Me.Analysis_Pnl.Location = New System.Drawing.Point(533, 146)
        Me.Analysis_Pnl.Name = "Analysis_Pnl"
        Me.Analysis_Pnl.Size = New System.Drawing.Size(308, 100)
        Me.Analysis_Pnl.TabIndex = 11
        Me.Analysis_Pnl.Visible = False
        '
        'InvoicingCollection_Btm2
        '
        Me.InvoicingCollection_Btm2.BackColor = System.Drawing.Color.White
        Me.InvoicingCollection_Btm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.InvoicingCollection_Btm2.FlatAppearance.BorderSize = 0
        Me.InvoicingCollection_Btm2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.InvoicingCollection_Btm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InvoicingCollection_Btm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvoicingCollection_Btm2.ForeColor = System.Drawing.Color.Black
        Me.InvoicingCollection_Btm2.Image = CType(resources.GetObject("InvoicingCollection_Btm2.Image"), System.Drawing.Image)
        Me.InvoicingCollection_Btm2.Location = New System.Drawing.Point(207, 10)
        Me.InvoicingCollection_Btm2.Name = "InvoicingCollection_Btm2"
        Me.InvoicingCollection_Btm2.Size = New System.Drawing.Size(80, 80)
        Me.InvoicingCollection_Btm2.TabIndex = 3
        Me.InvoicingCollection_Btm2.Text = "Invoicing/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Collection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.InvoicingCollection_Btm2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.InvoicingCollection_Btm2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.InvoicingCollection_Btm2.UseVisualStyleBackColor = False
        '
        'SalesAnalysis_Btm2
        '
        Me.SalesAnalysis_Btm2.BackColor = System.Drawing.Color.White
        Me.SalesAnalysis_Btm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SalesAnalysis_Btm2.FlatAppearance.BorderSize = 0
        Me.SalesAnalysis_Btm2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SalesAnalysis_Btm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalesAnalysis_Btm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesAnalysis_Btm2.ForeColor = System.Drawing.Color.Black
        Me.SalesAnalysis_Btm2.Image = CType(resources.GetObject("SalesAnalysis_Btm2.Image"), System.Drawing.Image)
        Me.SalesAnalysis_Btm2.Location = New System.Drawing.Point(114, 10)
        Me.SalesAnalysis_Btm2.Name = "SalesAnalysis_Btm2"
        Me.SalesAnalysis_Btm2.Size = New System.Drawing.Size(80, 80)
        Me.SalesAnalysis_Btm2.TabIndex = 2
        Me.SalesAnalysis_Btm2.Text = "Sales Analysis"
        Me.SalesAnalysis_Btm2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalesAnalysis_Btm2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SalesAnalysis_Btm2.UseVisualStyleBackColor = False
        '
        'ProfitAndLoss_Btm
        '
        Me.ProfitAndLoss_Btm.BackColor = System.Drawing.Color.White
        Me.ProfitAndLoss_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ProfitAndLoss_Btm.FlatAppearance.BorderSize = 0
        Me.ProfitAndLoss_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ProfitAndLoss_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ProfitAndLoss_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProfitAndLoss_Btm.ForeColor = System.Drawing.Color.Black
        Me.ProfitAndLoss_Btm.Image = CType(resources.GetObject("ProfitAndLoss_Btm.Image"), System.Drawing.Image)
        Me.ProfitAndLoss_Btm.Location = New System.Drawing.Point(20, 10)
        Me.ProfitAndLoss_Btm.Name = "ProfitAndLoss_Btm"
        Me.ProfitAndLoss_Btm.Size = New System.Drawing.Size(83, 75)
        Me.ProfitAndLoss_Btm.TabIndex = 1
        Me.ProfitAndLoss_Btm.Text = "Profit && Loss Analysis"
        Me.ProfitAndLoss_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ProfitAndLoss_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ProfitAndLoss_Btm.UseVisualStyleBackColor = False
        '
        'Sales_Pnl
        '
        Me.Sales_Pnl.BackColor = System.Drawing.Color.White
        Me.Sales_Pnl.Controls.Add(Me.SalesAnalysis_Btm)
        Me.Sales_Pnl.Controls.Add(Me.CustStatement_Btm)
        Me.Sales_Pnl.Controls.Add(Me.InvoicingCollection_Btm)
        Me.Sales_Pnl.Controls.Add(Me.SalesOrder_Btm)
        Me.Sales_Pnl.Controls.Add(Me.Receipt_Btm)
        Me.Sales_Pnl.Controls.Add(Me.SalesInvoice_Btm)
        Me.Sales_Pnl.Location = New System.Drawing.Point(56, 40)
        Me.Sales_Pnl.Name = "Sales_Pnl"
        Me.Sales_Pnl.Size = New System.Drawing.Size(576, 100)
        Me.Sales_Pnl.TabIndex = 8
        Me.Sales_Pnl.Visible = False
        '
        'SalesAnalysis_Btm
        '
        Me.SalesAnalysis_Btm.BackColor = System.Drawing.Color.White
        Me.SalesAnalysis_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SalesAnalysis_Btm.FlatAppearance.BorderSize = 0
        Me.SalesAnalysis_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SalesAnalysis_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalesAnalysis_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesAnalysis_Btm.ForeColor = System.Drawing.Color.Black
        Me.SalesAnalysis_Btm.Image = CType(resources.GetObject("SalesAnalysis_Btm.Image"), System.Drawing.Image)
        Me.SalesAnalysis_Btm.Location = New System.Drawing.Point(477, 10)
        Me.SalesAnalysis_Btm.Name = "SalesAnalysis_Btm"
        Me.SalesAnalysis_Btm.Size = New System.Drawing.Size(80, 80)
        Me.SalesAnalysis_Btm.TabIndex = 6
        Me.SalesAnalysis_Btm.Text = "Sales Analysis"
        Me.SalesAnalysis_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalesAnalysis_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SalesAnalysis_Btm.UseVisualStyleBackColor = False
        '
        'CustStatement_Btm
        '
        Me.CustStatement_Btm.BackColor = System.Drawing.Color.White
        Me.CustStatement_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CustStatement_Btm.FlatAppearance.BorderSize = 0
        Me.CustStatement_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.CustStatement_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustStatement_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustStatement_Btm.ForeColor = System.Drawing.Color.Black
        Me.CustStatement_Btm.Image = CType(resources.GetObject("CustStatement_Btm.Image"), System.Drawing.Image)
        Me.CustStatement_Btm.Location = New System.Drawing.Point(287, 10)
        Me.CustStatement_Btm.Name = "CustStatement_Btm"
        Me.CustStatement_Btm.Size = New System.Drawing.Size(80, 80)
        Me.CustStatement_Btm.TabIndex = 4
        Me.CustStatement_Btm.Text = "Customer Statement"
        Me.CustStatement_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CustStatement_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CustStatement_Btm.UseVisualStyleBackColor = False
        '
        'InvoicingCollection_Btm
        '
        Me.InvoicingCollection_Btm.BackColor = System.Drawing.Color.White
        Me.InvoicingCollection_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.InvoicingCollection_Btm.FlatAppearance.BorderSize = 0
        Me.InvoicingCollection_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.InvoicingCollection_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InvoicingCollection_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvoicingCollection_Btm.ForeColor = System.Drawing.Color.Black
        Me.InvoicingCollection_Btm.Image = CType(resources.GetObject("InvoicingCollection_Btm.Image"), System.Drawing.Image)
        Me.InvoicingCollection_Btm.Location = New System.Drawing.Point(376, 10)
        Me.InvoicingCollection_Btm.Name = "InvoicingCollection_Btm"
        Me.InvoicingCollection_Btm.Size = New System.Drawing.Size(92, 80)
        Me.InvoicingCollection_Btm.TabIndex = 5
        Me.InvoicingCollection_Btm.Text = "Invoicing/" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Collection" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.InvoicingCollection_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.InvoicingCollection_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.InvoicingCollection_Btm.UseVisualStyleBackColor = False
        '
        'SalesOrder_Btm
        '
        Me.SalesOrder_Btm.BackColor = System.Drawing.Color.White
        Me.SalesOrder_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SalesOrder_Btm.FlatAppearance.BorderSize = 0
        Me.SalesOrder_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SalesOrder_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalesOrder_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesOrder_Btm.ForeColor = System.Drawing.Color.Black
        Me.SalesOrder_Btm.Image = CType(resources.GetObject("SalesOrder_Btm.Image"), System.Drawing.Image)
        Me.SalesOrder_Btm.Location = New System.Drawing.Point(20, 10)
        Me.SalesOrder_Btm.Name = "SalesOrder_Btm"
        Me.SalesOrder_Btm.Size = New System.Drawing.Size(80, 80)
        Me.SalesOrder_Btm.TabIndex = 1
        Me.SalesOrder_Btm.Text = "Sales Order"
        Me.SalesOrder_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalesOrder_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SalesOrder_Btm.UseVisualStyleBackColor = False
        '
        'Receipt_Btm
        '
        Me.Receipt_Btm.BackColor = System.Drawing.Color.White
        Me.Receipt_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Receipt_Btm.FlatAppearance.BorderSize = 0
        Me.Receipt_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Receipt_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Receipt_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Receipt_Btm.ForeColor = System.Drawing.Color.Black
        Me.Receipt_Btm.Image = CType(resources.GetObject("Receipt_Btm.Image"), System.Drawing.Image)
        Me.Receipt_Btm.Location = New System.Drawing.Point(198, 10)
        Me.Receipt_Btm.Name = "Receipt_Btm"
        Me.Receipt_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Receipt_Btm.TabIndex = 3
        Me.Receipt_Btm.Text = "Receipt"
        Me.Receipt_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Receipt_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Receipt_Btm.UseVisualStyleBackColor = False
        '
        'SalesInvoice_Btm
        '
        Me.SalesInvoice_Btm.BackColor = System.Drawing.Color.White
        Me.SalesInvoice_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SalesInvoice_Btm.FlatAppearance.BorderSize = 0
        Me.SalesInvoice_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SalesInvoice_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalesInvoice_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesInvoice_Btm.ForeColor = System.Drawing.Color.Black
        Me.SalesInvoice_Btm.Image = CType(resources.GetObject("SalesInvoice_Btm.Image"), System.Drawing.Image)
        Me.SalesInvoice_Btm.Location = New System.Drawing.Point(109, 10)
        Me.SalesInvoice_Btm.Name = "SalesInvoice_Btm"
        Me.SalesInvoice_Btm.Size = New System.Drawing.Size(80, 80)
        Me.SalesInvoice_Btm.TabIndex = 2
        Me.SalesInvoice_Btm.Text = "Sales Invoice"
        Me.SalesInvoice_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalesInvoice_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SalesInvoice_Btm.UseVisualStyleBackColor = False
        '
        'Reports_Pnl
        '
        Me.Reports_Pnl.BackColor = System.Drawing.Color.White
        Me.Reports_Pnl.Controls.Add(Me.CustStatement_Btm2)
        Me.Reports_Pnl.Controls.Add(Me.FinancialStatements_Btm)
        Me.Reports_Pnl.Controls.Add(Me.AccStatement_Btm)
        Me.Reports_Pnl.Location = New System.Drawing.Point(76, 16)
        Me.Reports_Pnl.Name = "Reports_Pnl"
        Me.Reports_Pnl.Size = New System.Drawing.Size(308, 100)
        Me.Reports_Pnl.TabIndex = 10
        Me.Reports_Pnl.Visible = False
        '
        'CustStatement_Btm2
        '
        Me.CustStatement_Btm2.BackColor = System.Drawing.Color.White
        Me.CustStatement_Btm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CustStatement_Btm2.FlatAppearance.BorderSize = 0
        Me.CustStatement_Btm2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.CustStatement_Btm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustStatement_Btm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustStatement_Btm2.ForeColor = System.Drawing.Color.Black
        Me.CustStatement_Btm2.Image = CType(resources.GetObject("CustStatement_Btm2.Image"), System.Drawing.Image)
        Me.CustStatement_Btm2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CustStatement_Btm2.Location = New System.Drawing.Point(207, 10)
        Me.CustStatement_Btm2.Name = "CustStatement_Btm2"
        Me.CustStatement_Btm2.Size = New System.Drawing.Size(80, 80)
        Me.CustStatement_Btm2.TabIndex = 3
        Me.CustStatement_Btm2.Text = "Customer Statement"
        Me.CustStatement_Btm2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CustStatement_Btm2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CustStatement_Btm2.UseVisualStyleBackColor = False
        '
        'FinancialStatements_Btm
        '
        Me.FinancialStatements_Btm.BackColor = System.Drawing.Color.White
        Me.FinancialStatements_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FinancialStatements_Btm.FlatAppearance.BorderSize = 0
        Me.FinancialStatements_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.FinancialStatements_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FinancialStatements_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinancialStatements_Btm.ForeColor = System.Drawing.Color.Black
        Me.FinancialStatements_Btm.Image = CType(resources.GetObject("FinancialStatements_Btm.Image"), System.Drawing.Image)
        Me.FinancialStatements_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FinancialStatements_Btm.Location = New System.Drawing.Point(20, 10)
        Me.FinancialStatements_Btm.Name = "FinancialStatements_Btm"
        Me.FinancialStatements_Btm.Size = New System.Drawing.Size(80, 80)
        Me.FinancialStatements_Btm.TabIndex = 1
        Me.FinancialStatements_Btm.Text = "Financial Statements"
        Me.FinancialStatements_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FinancialStatements_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.FinancialStatements_Btm.UseVisualStyleBackColor = False
        '
        'AccStatement_Btm
        '
        Me.AccStatement_Btm.BackColor = System.Drawing.Color.White
        Me.AccStatement_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AccStatement_Btm.FlatAppearance.BorderSize = 0
        Me.AccStatement_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.AccStatement_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AccStatement_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccStatement_Btm.ForeColor = System.Drawing.Color.Black
        Me.AccStatement_Btm.Image = CType(resources.GetObject("AccStatement_Btm.Image"), System.Drawing.Image)
        Me.AccStatement_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AccStatement_Btm.Location = New System.Drawing.Point(114, 10)
        Me.AccStatement_Btm.Name = "AccStatement_Btm"
        Me.AccStatement_Btm.Size = New System.Drawing.Size(80, 80)
        Me.AccStatement_Btm.TabIndex = 2
        Me.AccStatement_Btm.Text = "Account Statement"
        Me.AccStatement_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AccStatement_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.AccStatement_Btm.UseVisualStyleBackColor = False
        '
        'Entries_Pnl
        '
        Me.Entries_Pnl.BackColor = System.Drawing.Color.White
        Me.Entries_Pnl.Controls.Add(Me.SalesOrder_Btm2)
        Me.Entries_Pnl.Controls.Add(Me.Receipt_Btm2)
        Me.Entries_Pnl.Controls.Add(Me.SalesInvoice_Btm2)
        Me.Entries_Pnl.Controls.Add(Me.Button4)
        Me.Entries_Pnl.Controls.Add(Me.GE_Btm)
        Me.Entries_Pnl.Controls.Add(Me.Button3)
        Me.Entries_Pnl.Controls.Add(Me.JE_Btm)
        Me.Entries_Pnl.Location = New System.Drawing.Point(33, 89)
        Me.Entries_Pnl.Name = "Entries_Pnl"
        Me.Entries_Pnl.Size = New System.Drawing.Size(470, 100)
        Me.Entries_Pnl.TabIndex = 9
        Me.Entries_Pnl.Visible = False
        '
        'SalesOrder_Btm2
        '
        Me.SalesOrder_Btm2.BackColor = System.Drawing.Color.White
        Me.SalesOrder_Btm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SalesOrder_Btm2.FlatAppearance.BorderSize = 0
        Me.SalesOrder_Btm2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SalesOrder_Btm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalesOrder_Btm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesOrder_Btm2.ForeColor = System.Drawing.Color.Black
        Me.SalesOrder_Btm2.Image = CType(resources.GetObject("SalesOrder_Btm2.Image"), System.Drawing.Image)
        Me.SalesOrder_Btm2.Location = New System.Drawing.Point(196, 10)
        Me.SalesOrder_Btm2.Name = "SalesOrder_Btm2"
        Me.SalesOrder_Btm2.Size = New System.Drawing.Size(80, 80)
        Me.SalesOrder_Btm2.TabIndex = 3
        Me.SalesOrder_Btm2.Text = "Sales Order"
        Me.SalesOrder_Btm2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalesOrder_Btm2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SalesOrder_Btm2.UseVisualStyleBackColor = False
        '
        'Receipt_Btm2
        '
        Me.Receipt_Btm2.BackColor = System.Drawing.Color.White
        Me.Receipt_Btm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Receipt_Btm2.FlatAppearance.BorderSize = 0
        Me.Receipt_Btm2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Receipt_Btm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Receipt_Btm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Receipt_Btm2.ForeColor = System.Drawing.Color.Black
        Me.Receipt_Btm2.Image = CType(resources.GetObject("Receipt_Btm2.Image"), System.Drawing.Image)
        Me.Receipt_Btm2.Location = New System.Drawing.Point(372, 10)
        Me.Receipt_Btm2.Name = "Receipt_Btm2"
        Me.Receipt_Btm2.Size = New System.Drawing.Size(80, 80)
        Me.Receipt_Btm2.TabIndex = 5
        Me.Receipt_Btm2.Text = "Receipt"
        Me.Receipt_Btm2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Receipt_Btm2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Receipt_Btm2.UseVisualStyleBackColor = False
        '
        'SalesInvoice_Btm2
        '
        Me.SalesInvoice_Btm2.BackColor = System.Drawing.Color.White
        Me.SalesInvoice_Btm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SalesInvoice_Btm2.FlatAppearance.BorderSize = 0
        Me.SalesInvoice_Btm2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.SalesInvoice_Btm2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SalesInvoice_Btm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalesInvoice_Btm2.ForeColor = System.Drawing.Color.Black
        Me.SalesInvoice_Btm2.Image = CType(resources.GetObject("SalesInvoice_Btm2.Image"), System.Drawing.Image)
        Me.SalesInvoice_Btm2.Location = New System.Drawing.Point(284, 10)
        Me.SalesInvoice_Btm2.Name = "SalesInvoice_Btm2"
        Me.SalesInvoice_Btm2.Size = New System.Drawing.Size(80, 80)
        Me.SalesInvoice_Btm2.TabIndex = 4
        Me.SalesInvoice_Btm2.Text = "Sales Invoice"
        Me.SalesInvoice_Btm2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalesInvoice_Btm2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.SalesInvoice_Btm2.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Image = Global.ELLEVIO.My.Resources.Resources.book_of_record_32_3
        Me.Button4.Location = New System.Drawing.Point(108, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 80)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Guided Entry"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button4.UseVisualStyleBackColor = False
        '
        'GE_Btm
        '
        Me.GE_Btm.BackColor = System.Drawing.Color.White
        Me.GE_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GE_Btm.FlatAppearance.BorderSize = 0
        Me.GE_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.GE_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GE_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GE_Btm.ForeColor = System.Drawing.Color.Black
        Me.GE_Btm.Image = Global.ELLEVIO.My.Resources.Resources.book_of_record_32_3
        Me.GE_Btm.Location = New System.Drawing.Point(108, 10)
        Me.GE_Btm.Name = "GE_Btm"
        Me.GE_Btm.Size = New System.Drawing.Size(80, 80)
        Me.GE_Btm.TabIndex = 5
        Me.GE_Btm.Text = "Guided Entry"
        Me.GE_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GE_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.GE_Btm.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(20, 10)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 80)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Journal Entry"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button3.UseVisualStyleBackColor = False
        '
        'JE_Btm
        '
        Me.JE_Btm.BackColor = System.Drawing.Color.White
        Me.JE_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.JE_Btm.FlatAppearance.BorderSize = 0
        Me.JE_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.JE_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.JE_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JE_Btm.ForeColor = System.Drawing.Color.Black
        Me.JE_Btm.Image = CType(resources.GetObject("JE_Btm.Image"), System.Drawing.Image)
        Me.JE_Btm.Location = New System.Drawing.Point(20, 10)
        Me.JE_Btm.Name = "JE_Btm"
        Me.JE_Btm.Size = New System.Drawing.Size(80, 80)
        Me.JE_Btm.TabIndex = 4
        Me.JE_Btm.Text = "Journal Entry"
        Me.JE_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.JE_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.JE_Btm.UseVisualStyleBackColor = False
        '
        'Control_Pnl
        '
        Me.Control_Pnl.Controls.Add(Me.Button2)
        Me.Control_Pnl.Controls.Add(Me.ToDo_Btm)
        Me.Control_Pnl.Controls.Add(Me.Lists_Btm)
        Me.Control_Pnl.Controls.Add(Me.Analysis_Btm)
        Me.Control_Pnl.Controls.Add(Me.Button1)
        Me.Control_Pnl.Controls.Add(Me.Sales_Btm)
        Me.Control_Pnl.Controls.Add(Me.Entries_Btm)
        Me.Control_Pnl.Controls.Add(Me.Control_Btm)
        Me.Control_Pnl.Controls.Add(Me.Reports_Btm)
        Me.Control_Pnl.Controls.Add(Me.Help_Btm)
        Me.Control_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Control_Pnl.Name = "Control_Pnl"
        Me.Control_Pnl.Size = New System.Drawing.Size(827, 317)
        Me.Control_Pnl.TabIndex = 7
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(733, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 33)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Temp"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'ToDo_Btm
        '
        Me.ToDo_Btm.BackColor = System.Drawing.Color.White
        Me.ToDo_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ToDo_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ToDo_Btm.FlatAppearance.BorderSize = 0
        Me.ToDo_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ToDo_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToDo_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToDo_Btm.ForeColor = System.Drawing.Color.Black
        Me.ToDo_Btm.Image = Global.ELLEVIO.My.Resources.Resources.To_do_list_32
        Me.ToDo_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToDo_Btm.Location = New System.Drawing.Point(701, 99)
        Me.ToDo_Btm.Name = "ToDo_Btm"
        Me.ToDo_Btm.Size = New System.Drawing.Size(110, 40)
        Me.ToDo_Btm.TabIndex = 8
        Me.ToDo_Btm.Text = "To Do"
        Me.ToDo_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToDo_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToDo_Btm.UseVisualStyleBackColor = False
        '
        'Lists_Btm
        '
        Me.Lists_Btm.BackColor = System.Drawing.Color.White
        Me.Lists_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Lists_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Lists_Btm.FlatAppearance.BorderSize = 0
        Me.Lists_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Lists_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lists_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lists_Btm.ForeColor = System.Drawing.Color.Black
        Me.Lists_Btm.Image = CType(resources.GetObject("Lists_Btm.Image"), System.Drawing.Image)
        Me.Lists_Btm.Location = New System.Drawing.Point(411, 78)
        Me.Lists_Btm.Name = "Lists_Btm"
        Me.Lists_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Lists_Btm.TabIndex = 5
        Me.Lists_Btm.Text = "Lists"
        Me.Lists_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lists_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Lists_Btm.UseVisualStyleBackColor = False
        '
        'Analysis_Btm
        '
        Me.Analysis_Btm.BackColor = System.Drawing.Color.White
        Me.Analysis_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Analysis_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Analysis_Btm.FlatAppearance.BorderSize = 0
        Me.Analysis_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Analysis_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Analysis_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Analysis_Btm.ForeColor = System.Drawing.Color.Black
        Me.Analysis_Btm.Image = CType(resources.GetObject("Analysis_Btm.Image"), System.Drawing.Image)
        Me.Analysis_Btm.Location = New System.Drawing.Point(314, 78)
        Me.Analysis_Btm.Name = "Analysis_Btm"
        Me.Analysis_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Analysis_Btm.TabIndex = 4
        Me.Analysis_Btm.Text = "Analysis"
        Me.Analysis_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Analysis_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Analysis_Btm.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(619, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 33)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Delete"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Sales_Btm
        '
        Me.Sales_Btm.BackColor = System.Drawing.Color.White
        Me.Sales_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Sales_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Sales_Btm.FlatAppearance.BorderSize = 0
        Me.Sales_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Sales_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Sales_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sales_Btm.ForeColor = System.Drawing.Color.Black
        Me.Sales_Btm.Image = CType(resources.GetObject("Sales_Btm.Image"), System.Drawing.Image)
        Me.Sales_Btm.Location = New System.Drawing.Point(23, 78)
        Me.Sales_Btm.Name = "Sales_Btm"
        Me.Sales_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Sales_Btm.TabIndex = 1
        Me.Sales_Btm.Text = "Sales"
        Me.Sales_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Sales_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Sales_Btm.UseVisualStyleBackColor = False
        '
        'Entries_Btm
        '
        Me.Entries_Btm.BackColor = System.Drawing.Color.White
        Me.Entries_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Entries_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Entries_Btm.FlatAppearance.BorderSize = 0
        Me.Entries_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Entries_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Entries_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Entries_Btm.ForeColor = System.Drawing.Color.Black
        Me.Entries_Btm.Image = CType(resources.GetObject("Entries_Btm.Image"), System.Drawing.Image)
        Me.Entries_Btm.Location = New System.Drawing.Point(120, 78)
        Me.Entries_Btm.Name = "Entries_Btm"
        Me.Entries_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Entries_Btm.TabIndex = 2
        Me.Entries_Btm.Text = "Entries"
        Me.Entries_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Entries_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Entries_Btm.UseVisualStyleBackColor = False
        '
        'Control_Btm
        '
        Me.Control_Btm.BackColor = System.Drawing.Color.White
        Me.Control_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Control_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Control_Btm.FlatAppearance.BorderSize = 0
        Me.Control_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Control_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Control_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Control_Btm.ForeColor = System.Drawing.Color.Black
        Me.Control_Btm.Image = Global.ELLEVIO.My.Resources.Resources.setup_black_32
        Me.Control_Btm.Location = New System.Drawing.Point(508, 78)
        Me.Control_Btm.Name = "Control_Btm"
        Me.Control_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Control_Btm.TabIndex = 6
        Me.Control_Btm.Text = "Control"
        Me.Control_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Control_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Control_Btm.UseVisualStyleBackColor = False
        '
        'Reports_Btm
        '
        Me.Reports_Btm.BackColor = System.Drawing.Color.White
        Me.Reports_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Reports_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Reports_Btm.FlatAppearance.BorderSize = 0
        Me.Reports_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Reports_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Reports_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reports_Btm.ForeColor = System.Drawing.Color.Black
        Me.Reports_Btm.Image = CType(resources.GetObject("Reports_Btm.Image"), System.Drawing.Image)
        Me.Reports_Btm.Location = New System.Drawing.Point(217, 78)
        Me.Reports_Btm.Name = "Reports_Btm"
        Me.Reports_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Reports_Btm.TabIndex = 3
        Me.Reports_Btm.Text = "Reports"
        Me.Reports_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Reports_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Reports_Btm.UseVisualStyleBackColor = False
        '
        'Help_Btm
        '
        Me.Help_Btm.BackColor = System.Drawing.Color.White
        Me.Help_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Help_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Help_Btm.FlatAppearance.BorderSize = 0
        Me.Help_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Help_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Help_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Help_Btm.ForeColor = System.Drawing.Color.Black
        Me.Help_Btm.Image = Global.ELLEVIO.My.Resources.Resources.Help_32
        Me.Help_Btm.Location = New System.Drawing.Point(605, 78)
        Me.Help_Btm.Name = "Help_Btm"
        Me.Help_Btm.Size = New System.Drawing.Size(80, 80)
        Me.Help_Btm.TabIndex = 7
        Me.Help_Btm.Text = "Help"
        Me.Help_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Help_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Help_Btm.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Check_Mark-16.png")
        Me.ImageList1.Images.SetKeyName(1, "connect-16.png")
        Me.ImageList1.Images.SetKeyName(2, "disconnect-16.png")
        '
        'MainC_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1300, 602)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(100, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainC_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Home"
        Me.Main_Pnl.ResumeLayout(False)
        Me.VerSelection_Pnl.ResumeLayout(False)
        Me.ToDo_Pnl.ResumeLayout(False)
        Me.VerSelection2_Pnl.ResumeLayout(False)
        Me.View_Pnl.ResumeLayout(False)
        Me.InitialSetup_Pnl.ResumeLayout(False)
        Me.CreateNew_Pnl.ResumeLayout(False)
        Me.HorSelection_Pnl.ResumeLayout(False)
        Me.Lists_Pnl.ResumeLayout(False)
        Me.Analysis_Pnl.ResumeLayout(False)
        Me.Sales_Pnl.ResumeLayout(False)
        Me.Reports_Pnl.ResumeLayout(False)
        Me.Entries_Pnl.ResumeLayout(False)
        Me.Control_Pnl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
