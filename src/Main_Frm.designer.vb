Partial Class Main_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Frm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.File_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Home_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Back_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Run_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Print_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreview_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.Exit_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Entry_Mnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.New_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Edit_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Validate_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Save_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cancel_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Copy_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Reverse_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Delete_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportSeprator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportToExcel_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToPDF_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitEntry_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitialSetup_Smn = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tools_Smn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Documentation_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpIndex_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckVersion_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Support_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusSave = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.InfoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Navigation_Tsp = New System.Windows.Forms.ToolStrip()
        Me.Back_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Home_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Close_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.Snapshot_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ShowFormToolbar_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Find_Btm = New System.Windows.Forms.ToolStripSplitButton()
        Me.Transaction_Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Order_Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Invoice_Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Account_Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.Customer_Item = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchType_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.Search_Txt = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.FormTxt = New System.Windows.Forms.ToolStripLabel()
        Me.OpenedForms_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Control_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Sales_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SO_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SI_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Receipt_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CustStatement_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoicingColecTracking_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesAnalysis_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Entries_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.JE_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.GE_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SO_Btm2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SI_Btm2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RC_Btm2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Main_Tsp = New System.Windows.Forms.ToolStrip()
        Me.Reports_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MonthlyResults_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountStatement_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerStatement_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Analysis_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ProfitAndLoss_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesAnalysis_Btm2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoicingColecTracking_Btm2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lists_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AccountsList_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomersList_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TransactionsList_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesOrderList_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesInvoiceList_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.Help_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToDo_Btm = New System.Windows.Forms.ToolStripDropDownButton()
        Me.CreateNew_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewSO_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewSI_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewRC_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewJE_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGE_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewAccount_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewCustomer_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.View_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewChartMtlySalesr_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewTopCustomers_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewUnpaidSI_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewUnappliedRC_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewPnL_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewBS_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitialSetup_Btm = New System.Windows.Forms.ToolStripMenuItem()
        Me.DBConnection_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiscalYear_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyInfo_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportOB_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportCustomers_Tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.Navigation_Tsp.SuspendLayout()
        Me.Main_Tsp.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.Lavender
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.File_Mnu, Me.Entry_Mnu, Me.ViewMenu, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1350, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'File_Mnu
        '
        Me.File_Mnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Home_Tsm, Me.Back_Tsm, Me.Run_Tsm, Me.ToolStripSeparator5, Me.Print_Tsm, Me.PrintPreview_Tsm, Me.ToolStripMenuItem13, Me.ToolStripSeparator16, Me.Exit_Tsm})
        Me.File_Mnu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.File_Mnu.Name = "File_Mnu"
        Me.File_Mnu.Size = New System.Drawing.Size(37, 20)
        Me.File_Mnu.Text = "&File"
        '
        'Home_Tsm
        '
        Me.Home_Tsm.Enabled = False
        Me.Home_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.Home_Blue_32
        Me.Home_Tsm.Name = "Home_Tsm"
        Me.Home_Tsm.Size = New System.Drawing.Size(143, 22)
        Me.Home_Tsm.Text = "Home"
        '
        'Back_Tsm
        '
        Me.Back_Tsm.Enabled = False
        Me.Back_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.Back_Blue_16
        Me.Back_Tsm.Name = "Back_Tsm"
        Me.Back_Tsm.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.Back_Tsm.Size = New System.Drawing.Size(143, 22)
        Me.Back_Tsm.Text = "Back"
        '
        'Run_Tsm
        '
        Me.Run_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.Back_Blue_16
        Me.Run_Tsm.Name = "Run_Tsm"
        Me.Run_Tsm.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.Run_Tsm.Size = New System.Drawing.Size(143, 22)
        Me.Run_Tsm.Text = "Run"
        Me.Run_Tsm.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(140, 6)
        '
        'Print_Tsm
        '
        Me.Print_Tsm.Image = CType(resources.GetObject("Print_Tsm.Image"), System.Drawing.Image)
        Me.Print_Tsm.ImageTransparentColor = System.Drawing.Color.Black
        Me.Print_Tsm.Name = "Print_Tsm"
        Me.Print_Tsm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.Print_Tsm.Size = New System.Drawing.Size(143, 22)
        Me.Print_Tsm.Text = "&Print"
        '
        'PrintPreview_Tsm
        '
        Me.PrintPreview_Tsm.Image = CType(resources.GetObject("PrintPreview_Tsm.Image"), System.Drawing.Image)
        Me.PrintPreview_Tsm.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreview_Tsm.Name = "PrintPreview_Tsm"
        Me.PrintPreview_Tsm.Size = New System.Drawing.Size(143, 22)
        Me.PrintPreview_Tsm.Text = "Print Pre&view"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(143, 22)
        Me.ToolStripMenuItem13.Text = "Print Setup"
        Me.ToolStripMenuItem13.Visible = False
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(140, 6)
        '
        'Exit_Tsm
        '
        Me.Exit_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.Close_Box_Red_16
        Me.Exit_Tsm.Name = "Exit_Tsm"
        Me.Exit_Tsm.Size = New System.Drawing.Size(143, 22)
        Me.Exit_Tsm.Text = "Exit"
        '
        'Entry_Mnu
        '
        Me.Entry_Mnu.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Entry_Mnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.New_Tsm, Me.Edit_tsm, Me.Validate_Tsm, Me.Save_Tsm, Me.Cancel_Tsm, Me.ToolStripSeparator4, Me.Copy_Tsm, Me.Reverse_Tsm, Me.Delete_Tsm, Me.ExportSeprator, Me.ExportToExcel_Tsm, Me.ExportToPDF_Tsm, Me.ToolStripSeparator6, Me.ExitEntry_Tsm})
        Me.Entry_Mnu.Font = New System.Drawing.Font("Segoe UI", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Entry_Mnu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.Entry_Mnu.Name = "Entry_Mnu"
        Me.Entry_Mnu.Size = New System.Drawing.Size(48, 20)
        Me.Entry_Mnu.Text = "&Entry"
        Me.Entry_Mnu.Visible = False
        '
        'New_Tsm
        '
        Me.New_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.New_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.New_file_32
        Me.New_Tsm.Name = "New_Tsm"
        Me.New_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.New_Tsm.Text = "New"
        '
        'Edit_tsm
        '
        Me.Edit_tsm.Enabled = False
        Me.Edit_tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Edit_tsm.Image = Global.ELLEVIO.My.Resources.Resources.edit_16
        Me.Edit_tsm.Name = "Edit_tsm"
        Me.Edit_tsm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.Edit_tsm.Size = New System.Drawing.Size(153, 22)
        Me.Edit_tsm.Text = "&Edit"
        '
        'Validate_Tsm
        '
        Me.Validate_Tsm.Enabled = False
        Me.Validate_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Validate_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.document_valid_16
        Me.Validate_Tsm.ImageTransparentColor = System.Drawing.Color.Black
        Me.Validate_Tsm.Name = "Validate_Tsm"
        Me.Validate_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.Validate_Tsm.Text = "&Validate"
        '
        'Save_Tsm
        '
        Me.Save_Tsm.Enabled = False
        Me.Save_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Save_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.save_16
        Me.Save_Tsm.ImageTransparentColor = System.Drawing.Color.Black
        Me.Save_Tsm.Name = "Save_Tsm"
        Me.Save_Tsm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.Save_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.Save_Tsm.Text = "&Save"
        '
        'Cancel_Tsm
        '
        Me.Cancel_Tsm.Enabled = False
        Me.Cancel_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Cancel_Tsm.Name = "Cancel_Tsm"
        Me.Cancel_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.Cancel_Tsm.Text = "Cancel"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(150, 6)
        '
        'Copy_Tsm
        '
        Me.Copy_Tsm.Enabled = False
        Me.Copy_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Copy_Tsm.Image = CType(resources.GetObject("Copy_Tsm.Image"), System.Drawing.Image)
        Me.Copy_Tsm.ImageTransparentColor = System.Drawing.Color.Black
        Me.Copy_Tsm.Name = "Copy_Tsm"
        Me.Copy_Tsm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.Copy_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.Copy_Tsm.Text = "&Copy"
        '
        'Reverse_Tsm
        '
        Me.Reverse_Tsm.Enabled = False
        Me.Reverse_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Reverse_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.R_icon_16
        Me.Reverse_Tsm.ImageTransparentColor = System.Drawing.Color.Black
        Me.Reverse_Tsm.Name = "Reverse_Tsm"
        Me.Reverse_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.Reverse_Tsm.Text = "Reverse"
        '
        'Delete_Tsm
        '
        Me.Delete_Tsm.Enabled = False
        Me.Delete_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Delete_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.deletered16x16
        Me.Delete_Tsm.Name = "Delete_Tsm"
        Me.Delete_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.Delete_Tsm.Text = "&Delete"
        '
        'ExportSeprator
        '
        Me.ExportSeprator.Name = "ExportSeprator"
        Me.ExportSeprator.Size = New System.Drawing.Size(150, 6)
        '
        'ExportToExcel_Tsm
        '
        Me.ExportToExcel_Tsm.Enabled = False
        Me.ExportToExcel_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ExportToExcel_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.excel16x16
        Me.ExportToExcel_Tsm.ImageTransparentColor = System.Drawing.Color.Black
        Me.ExportToExcel_Tsm.Name = "ExportToExcel_Tsm"
        Me.ExportToExcel_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.ExportToExcel_Tsm.Text = "Export To Excel"
        '
        'ExportToPDF_Tsm
        '
        Me.ExportToPDF_Tsm.Enabled = False
        Me.ExportToPDF_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ExportToPDF_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.pdf_32
        Me.ExportToPDF_Tsm.Name = "ExportToPDF_Tsm"
        Me.ExportToPDF_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.ExportToPDF_Tsm.Text = "Export To PDF"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(150, 6)
        '
        'ExitEntry_Tsm
        '
        Me.ExitEntry_Tsm.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ExitEntry_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.Close_Box_Red_16
        Me.ExitEntry_Tsm.Name = "ExitEntry_Tsm"
        Me.ExitEntry_Tsm.Size = New System.Drawing.Size(153, 22)
        Me.ExitEntry_Tsm.Text = "Exit"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenu.Text = "&View"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ToolBarToolStripMenuItem.Text = "&Toolbar"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InitialSetup_Smn, Me.Tools_Smn, Me.ToolStripSeparator9, Me.OptionsToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(59, 20)
        Me.ToolsMenu.Text = "&Control"
        '
        'InitialSetup_Smn
        '
        Me.InitialSetup_Smn.Name = "InitialSetup_Smn"
        Me.InitialSetup_Smn.Size = New System.Drawing.Size(136, 22)
        Me.InitialSetup_Smn.Text = "Initial Setup"
        '
        'Tools_Smn
        '
        Me.Tools_Smn.Name = "Tools_Smn"
        Me.Tools_Smn.Size = New System.Drawing.Size(136, 22)
        Me.Tools_Smn.Text = "Tools"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(133, 6)
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'NewWindowToolStripMenuItem
        '
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NewWindowToolStripMenuItem.Text = "&New Window"
        Me.NewWindowToolStripMenuItem.Visible = False
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        Me.CascadeToolStripMenuItem.Visible = False
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        Me.TileVerticalToolStripMenuItem.Visible = False
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        Me.TileHorizontalToolStripMenuItem.Visible = False
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Enabled = False
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        Me.ArrangeIconsToolStripMenuItem.Visible = False
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Documentation_Tsm, Me.HelpIndex_Tsm, Me.CheckVersion_Tsm, Me.Support_Tsm, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'Documentation_Tsm
        '
        Me.Documentation_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.Help_32
        Me.Documentation_Tsm.Name = "Documentation_Tsm"
        Me.Documentation_Tsm.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.Documentation_Tsm.Size = New System.Drawing.Size(233, 22)
        Me.Documentation_Tsm.Text = "Documentation"
        '
        'HelpIndex_Tsm
        '
        Me.HelpIndex_Tsm.Name = "HelpIndex_Tsm"
        Me.HelpIndex_Tsm.Size = New System.Drawing.Size(233, 22)
        Me.HelpIndex_Tsm.Text = "Help Index"
        '
        'CheckVersion_Tsm
        '
        Me.CheckVersion_Tsm.Name = "CheckVersion_Tsm"
        Me.CheckVersion_Tsm.Size = New System.Drawing.Size(233, 22)
        Me.CheckVersion_Tsm.Text = "Check For Version Update"
        '
        'Support_Tsm
        '
        Me.Support_Tsm.ImageTransparentColor = System.Drawing.Color.Black
        Me.Support_Tsm.Name = "Support_Tsm"
        Me.Support_Tsm.Size = New System.Drawing.Size(233, 22)
        Me.Support_Tsm.Text = "Support"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(230, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.AboutToolStripMenuItem.Text = "&About Spend Control Solution"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusSave})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 668)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1350, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel.Text = "Ready"
        '
        'ToolStripStatusSave
        '
        Me.ToolStripStatusSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripStatusSave.Image = Global.ELLEVIO.My.Resources.Resources._3floppy_unmount16x16
        Me.ToolStripStatusSave.Name = "ToolStripStatusSave"
        Me.ToolStripStatusSave.Size = New System.Drawing.Size(16, 17)
        Me.ToolStripStatusSave.Visible = False
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPreview
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'Timer2
        '
        Me.Timer2.Interval = 25
        '
        'Navigation_Tsp
        '
        Me.Navigation_Tsp.AutoSize = False
        Me.Navigation_Tsp.BackColor = System.Drawing.Color.Lavender
        Me.Navigation_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Navigation_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Back_Btm, Me.Home_Btm, Me.Close_Btm, Me.ToolStripSeparator12, Me.Snapshot_Btm, Me.ShowFormToolbar_Btm, Me.ToolStripSeparator3, Me.Find_Btm, Me.SearchType_Lbl, Me.Search_Txt, Me.ToolStripSeparator1, Me.FormTxt, Me.OpenedForms_Btm})
        Me.Navigation_Tsp.Location = New System.Drawing.Point(0, 74)
        Me.Navigation_Tsp.Name = "Navigation_Tsp"
        Me.Navigation_Tsp.Size = New System.Drawing.Size(1350, 40)
        Me.Navigation_Tsp.TabIndex = 34
        Me.Navigation_Tsp.Text = "ToolStrip2"
        '
        'Back_Btm
        '
        Me.Back_Btm.AutoSize = False
        Me.Back_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Back_Btm.Image = Global.ELLEVIO.My.Resources.Resources.Back_Blue_16
        Me.Back_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Back_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Back_Btm.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.Back_Btm.Name = "Back_Btm"
        Me.Back_Btm.Size = New System.Drawing.Size(40, 35)
        Me.Back_Btm.Text = "Back"
        Me.Back_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Back_Btm.ToolTipText = "Back (F3)"
        '
        'Home_Btm
        '
        Me.Home_Btm.AutoSize = False
        Me.Home_Btm.ForeColor = System.Drawing.Color.Black
        Me.Home_Btm.Image = Global.ELLEVIO.My.Resources.Resources.Home_Blue_32
        Me.Home_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Home_Btm.Name = "Home_Btm"
        Me.Home_Btm.Size = New System.Drawing.Size(40, 35)
        Me.Home_Btm.Text = "Home"
        Me.Home_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Home_Btm.ToolTipText = "Home"
        '
        'Close_Btm
        '
        Me.Close_Btm.AutoSize = False
        Me.Close_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Close_Btm.Image = Global.ELLEVIO.My.Resources.Resources.close_delete_2_32
        Me.Close_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Close_Btm.Name = "Close_Btm"
        Me.Close_Btm.Size = New System.Drawing.Size(40, 35)
        Me.Close_Btm.Text = "Close"
        Me.Close_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Close_Btm.ToolTipText = "Close"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 40)
        '
        'Snapshot_Btm
        '
        Me.Snapshot_Btm.AutoSize = False
        Me.Snapshot_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Snapshot_Btm.Image = Global.ELLEVIO.My.Resources.Resources.camera_24
        Me.Snapshot_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Snapshot_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Snapshot_Btm.Name = "Snapshot_Btm"
        Me.Snapshot_Btm.Size = New System.Drawing.Size(40, 35)
        Me.Snapshot_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Snapshot_Btm.ToolTipText = "Snapshot"
        '
        'ShowFormToolbar_Btm
        '
        Me.ShowFormToolbar_Btm.AutoSize = False
        Me.ShowFormToolbar_Btm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ShowFormToolbar_Btm.Image = Global.ELLEVIO.My.Resources.Resources.pin_32
        Me.ShowFormToolbar_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ShowFormToolbar_Btm.Name = "ShowFormToolbar_Btm"
        Me.ShowFormToolbar_Btm.Size = New System.Drawing.Size(40, 35)
        Me.ShowFormToolbar_Btm.ToolTipText = "Show/Hide Page Toolbar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 40)
        '
        'Find_Btm
        '
        Me.Find_Btm.AutoSize = False
        Me.Find_Btm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Find_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Transaction_Item, Me.Order_Item, Me.Invoice_Item, Me.ToolStripSeparator7, Me.Account_Item, Me.Customer_Item})
        Me.Find_Btm.Image = Global.ELLEVIO.My.Resources.Resources.zoom_selection_16
        Me.Find_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Find_Btm.Name = "Find_Btm"
        Me.Find_Btm.Size = New System.Drawing.Size(40, 35)
        Me.Find_Btm.Text = "Find"
        Me.Find_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Transaction_Item
        '
        Me.Transaction_Item.Checked = True
        Me.Transaction_Item.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Transaction_Item.Name = "Transaction_Item"
        Me.Transaction_Item.Size = New System.Drawing.Size(158, 22)
        Me.Transaction_Item.Text = "Transaction No."
        '
        'Order_Item
        '
        Me.Order_Item.Name = "Order_Item"
        Me.Order_Item.Size = New System.Drawing.Size(158, 22)
        Me.Order_Item.Text = "Order No."
        '
        'Invoice_Item
        '
        Me.Invoice_Item.Name = "Invoice_Item"
        Me.Invoice_Item.Size = New System.Drawing.Size(158, 22)
        Me.Invoice_Item.Text = "Invoice No."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(155, 6)
        '
        'Account_Item
        '
        Me.Account_Item.Name = "Account_Item"
        Me.Account_Item.Size = New System.Drawing.Size(158, 22)
        Me.Account_Item.Text = "Account"
        '
        'Customer_Item
        '
        Me.Customer_Item.Name = "Customer_Item"
        Me.Customer_Item.Size = New System.Drawing.Size(158, 22)
        Me.Customer_Item.Text = "Customer"
        '
        'SearchType_Lbl
        '
        Me.SearchType_Lbl.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.SearchType_Lbl.Name = "SearchType_Lbl"
        Me.SearchType_Lbl.Size = New System.Drawing.Size(87, 37)
        Me.SearchType_Lbl.Text = "Transaction No."
        '
        'Search_Txt
        '
        Me.Search_Txt.AutoSize = False
        Me.Search_Txt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Search_Txt.Name = "Search_Txt"
        Me.Search_Txt.Size = New System.Drawing.Size(100, 22)
        Me.Search_Txt.ToolTipText = "Enter search text and press enter or F2"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'FormTxt
        '
        Me.FormTxt.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.FormTxt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FormTxt.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormTxt.Margin = New System.Windows.Forms.Padding(0, 1, 20, 2)
        Me.FormTxt.Name = "FormTxt"
        Me.FormTxt.Size = New System.Drawing.Size(0, 37)
        Me.FormTxt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OpenedForms_Btm
        '
        Me.OpenedForms_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.OpenedForms_Btm.AutoSize = False
        Me.OpenedForms_Btm.BackColor = System.Drawing.Color.Lavender
        Me.OpenedForms_Btm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenedForms_Btm.Image = Global.ELLEVIO.My.Resources.Resources.layer_select
        Me.OpenedForms_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OpenedForms_Btm.Margin = New System.Windows.Forms.Padding(0, 1, 10, 2)
        Me.OpenedForms_Btm.Name = "OpenedForms_Btm"
        Me.OpenedForms_Btm.Size = New System.Drawing.Size(40, 20)
        Me.OpenedForms_Btm.Visible = False
        '
        'Control_Btm
        '
        Me.Control_Btm.AutoSize = False
        Me.Control_Btm.AutoToolTip = False
        Me.Control_Btm.Image = Global.ELLEVIO.My.Resources.Resources.setup_black_30
        Me.Control_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Control_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Control_Btm.Name = "Control_Btm"
        Me.Control_Btm.Size = New System.Drawing.Size(65, 50)
        Me.Control_Btm.Text = "Control"
        Me.Control_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Control_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Sales_Btm
        '
        Me.Sales_Btm.AutoSize = False
        Me.Sales_Btm.AutoToolTip = False
        Me.Sales_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SO_Btm, Me.SI_Btm, Me.Receipt_Btm, Me.ToolStripSeparator2, Me.CustStatement_Btm, Me.InvoicingColecTracking_Btm, Me.SalesAnalysis_Btm})
        Me.Sales_Btm.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32_4
        Me.Sales_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Sales_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Sales_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Sales_Btm.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.Sales_Btm.Name = "Sales_Btm"
        Me.Sales_Btm.ShowDropDownArrow = False
        Me.Sales_Btm.Size = New System.Drawing.Size(65, 50)
        Me.Sales_Btm.Text = "Sales"
        Me.Sales_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Sales_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SO_Btm
        '
        Me.SO_Btm.Image = Global.ELLEVIO.My.Resources.Resources.order_32_2
        Me.SO_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SO_Btm.Name = "SO_Btm"
        Me.SO_Btm.Size = New System.Drawing.Size(247, 38)
        Me.SO_Btm.Text = "Sales Order"
        '
        'SI_Btm
        '
        Me.SI_Btm.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32_31
        Me.SI_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SI_Btm.Name = "SI_Btm"
        Me.SI_Btm.Size = New System.Drawing.Size(247, 38)
        Me.SI_Btm.Text = "Sales Invoice"
        '
        'Receipt_Btm
        '
        Me.Receipt_Btm.Image = Global.ELLEVIO.My.Resources.Resources.cash_register_32
        Me.Receipt_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Receipt_Btm.Name = "Receipt_Btm"
        Me.Receipt_Btm.Size = New System.Drawing.Size(247, 38)
        Me.Receipt_Btm.Text = "Receipt"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(244, 6)
        '
        'CustStatement_Btm
        '
        Me.CustStatement_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CustStatement_Btm.Image = Global.ELLEVIO.My.Resources.Resources.application_view_list
        Me.CustStatement_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CustStatement_Btm.Name = "CustStatement_Btm"
        Me.CustStatement_Btm.Size = New System.Drawing.Size(247, 38)
        Me.CustStatement_Btm.Text = "Customer Statement"
        '
        'InvoicingColecTracking_Btm
        '
        Me.InvoicingColecTracking_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.InvoicingColecTracking_Btm.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32
        Me.InvoicingColecTracking_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InvoicingColecTracking_Btm.Name = "InvoicingColecTracking_Btm"
        Me.InvoicingColecTracking_Btm.Size = New System.Drawing.Size(247, 38)
        Me.InvoicingColecTracking_Btm.Text = "Invoicing/Collection Tracking"
        '
        'SalesAnalysis_Btm
        '
        Me.SalesAnalysis_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SalesAnalysis_Btm.Image = Global.ELLEVIO.My.Resources.Resources.Chart_Bar_Table_32
        Me.SalesAnalysis_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalesAnalysis_Btm.Name = "SalesAnalysis_Btm"
        Me.SalesAnalysis_Btm.Size = New System.Drawing.Size(247, 38)
        Me.SalesAnalysis_Btm.Text = "Sales Analysis"
        '
        'Entries_Btm
        '
        Me.Entries_Btm.AutoSize = False
        Me.Entries_Btm.AutoToolTip = False
        Me.Entries_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JE_Btm, Me.GE_Btm, Me.SO_Btm2, Me.SI_Btm2, Me.RC_Btm2})
        Me.Entries_Btm.Image = Global.ELLEVIO.My.Resources.Resources.keyboard_2_32
        Me.Entries_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Entries_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Entries_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Entries_Btm.Name = "Entries_Btm"
        Me.Entries_Btm.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Entries_Btm.ShowDropDownArrow = False
        Me.Entries_Btm.Size = New System.Drawing.Size(65, 50)
        Me.Entries_Btm.Text = "Entries"
        Me.Entries_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Entries_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'JE_Btm
        '
        Me.JE_Btm.Image = Global.ELLEVIO.My.Resources.Resources.book_edit
        Me.JE_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.JE_Btm.Name = "JE_Btm"
        Me.JE_Btm.Size = New System.Drawing.Size(158, 38)
        Me.JE_Btm.Text = "Journal Entry"
        '
        'GE_Btm
        '
        Me.GE_Btm.Image = Global.ELLEVIO.My.Resources.Resources.book_of_record_32_31
        Me.GE_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GE_Btm.Name = "GE_Btm"
        Me.GE_Btm.Size = New System.Drawing.Size(158, 38)
        Me.GE_Btm.Text = "Guided Entry"
        '
        'SO_Btm2
        '
        Me.SO_Btm2.Image = Global.ELLEVIO.My.Resources.Resources.order_32_2
        Me.SO_Btm2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SO_Btm2.Name = "SO_Btm2"
        Me.SO_Btm2.Size = New System.Drawing.Size(158, 38)
        Me.SO_Btm2.Text = "Sales Order"
        '
        'SI_Btm2
        '
        Me.SI_Btm2.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32_31
        Me.SI_Btm2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SI_Btm2.Name = "SI_Btm2"
        Me.SI_Btm2.Size = New System.Drawing.Size(158, 38)
        Me.SI_Btm2.Text = "Sales Invoice"
        '
        'RC_Btm2
        '
        Me.RC_Btm2.Image = Global.ELLEVIO.My.Resources.Resources.cash_register_32
        Me.RC_Btm2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RC_Btm2.Name = "RC_Btm2"
        Me.RC_Btm2.Size = New System.Drawing.Size(158, 38)
        Me.RC_Btm2.Text = "Receipt"
        '
        'Main_Tsp
        '
        Me.Main_Tsp.AutoSize = False
        Me.Main_Tsp.BackColor = System.Drawing.Color.Lavender
        Me.Main_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Main_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Sales_Btm, Me.Entries_Btm, Me.Reports_Btm, Me.Analysis_Btm, Me.Lists_Btm, Me.Control_Btm, Me.Help_Btm, Me.ToDo_Btm})
        Me.Main_Tsp.Location = New System.Drawing.Point(0, 24)
        Me.Main_Tsp.Name = "Main_Tsp"
        Me.Main_Tsp.Size = New System.Drawing.Size(1350, 50)
        Me.Main_Tsp.TabIndex = 32
        Me.Main_Tsp.Text = "+"
        '
        'Reports_Btm
        '
        Me.Reports_Btm.AutoSize = False
        Me.Reports_Btm.AutoToolTip = False
        Me.Reports_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonthlyResults_Btm, Me.AccountStatement_Btm, Me.CustomerStatement_Btm})
        Me.Reports_Btm.Image = Global.ELLEVIO.My.Resources.Resources.report_torn_32
        Me.Reports_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Reports_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Reports_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Reports_Btm.Name = "Reports_Btm"
        Me.Reports_Btm.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Reports_Btm.ShowDropDownArrow = False
        Me.Reports_Btm.Size = New System.Drawing.Size(65, 50)
        Me.Reports_Btm.Text = "Reports"
        Me.Reports_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Reports_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MonthlyResults_Btm
        '
        Me.MonthlyResults_Btm.Image = Global.ELLEVIO.My.Resources.Resources.report_32
        Me.MonthlyResults_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MonthlyResults_Btm.Name = "MonthlyResults_Btm"
        Me.MonthlyResults_Btm.Size = New System.Drawing.Size(199, 38)
        Me.MonthlyResults_Btm.Text = "Financial Statements"
        '
        'AccountStatement_Btm
        '
        Me.AccountStatement_Btm.Image = Global.ELLEVIO.My.Resources.Resources.book_of_record_32
        Me.AccountStatement_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AccountStatement_Btm.Name = "AccountStatement_Btm"
        Me.AccountStatement_Btm.Size = New System.Drawing.Size(199, 38)
        Me.AccountStatement_Btm.Text = "Account Statement"
        '
        'CustomerStatement_Btm
        '
        Me.CustomerStatement_Btm.Image = Global.ELLEVIO.My.Resources.Resources.list_32
        Me.CustomerStatement_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CustomerStatement_Btm.Name = "CustomerStatement_Btm"
        Me.CustomerStatement_Btm.Size = New System.Drawing.Size(199, 38)
        Me.CustomerStatement_Btm.Text = "Customer Statement"
        '
        'Analysis_Btm
        '
        Me.Analysis_Btm.AutoSize = False
        Me.Analysis_Btm.AutoToolTip = False
        Me.Analysis_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProfitAndLoss_Btm, Me.SalesAnalysis_Btm2, Me.InvoicingColecTracking_Btm2})
        Me.Analysis_Btm.Image = Global.ELLEVIO.My.Resources.Resources.document_graph32x32
        Me.Analysis_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Analysis_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Analysis_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Analysis_Btm.Name = "Analysis_Btm"
        Me.Analysis_Btm.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Analysis_Btm.ShowDropDownArrow = False
        Me.Analysis_Btm.Size = New System.Drawing.Size(65, 50)
        Me.Analysis_Btm.Text = "Analysis"
        Me.Analysis_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Analysis_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ProfitAndLoss_Btm
        '
        Me.ProfitAndLoss_Btm.Image = Global.ELLEVIO.My.Resources.Resources.Chart_1_48
        Me.ProfitAndLoss_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ProfitAndLoss_Btm.Name = "ProfitAndLoss_Btm"
        Me.ProfitAndLoss_Btm.Size = New System.Drawing.Size(263, 54)
        Me.ProfitAndLoss_Btm.Text = "Profit And Loss Analysis"
        '
        'SalesAnalysis_Btm2
        '
        Me.SalesAnalysis_Btm2.Image = Global.ELLEVIO.My.Resources.Resources.Chart_Bar_Table_32
        Me.SalesAnalysis_Btm2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalesAnalysis_Btm2.Name = "SalesAnalysis_Btm2"
        Me.SalesAnalysis_Btm2.Size = New System.Drawing.Size(263, 54)
        Me.SalesAnalysis_Btm2.Text = "Sales Analysis"
        '
        'InvoicingColecTracking_Btm2
        '
        Me.InvoicingColecTracking_Btm2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.InvoicingColecTracking_Btm2.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32
        Me.InvoicingColecTracking_Btm2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InvoicingColecTracking_Btm2.Name = "InvoicingColecTracking_Btm2"
        Me.InvoicingColecTracking_Btm2.Size = New System.Drawing.Size(263, 54)
        Me.InvoicingColecTracking_Btm2.Text = "Invoicing/Collection Tracking"
        '
        'Lists_Btm
        '
        Me.Lists_Btm.AutoSize = False
        Me.Lists_Btm.AutoToolTip = False
        Me.Lists_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountsList_Btm, Me.CustomersList_Btm, Me.ToolStripSeparator11, Me.TransactionsList_Btm, Me.SalesOrderList_Btm, Me.SalesInvoiceList_Btm})
        Me.Lists_Btm.Image = Global.ELLEVIO.My.Resources.Resources.list_bullets_lightblue_32
        Me.Lists_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lists_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Lists_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Lists_Btm.Name = "Lists_Btm"
        Me.Lists_Btm.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Lists_Btm.ShowDropDownArrow = False
        Me.Lists_Btm.Size = New System.Drawing.Size(65, 50)
        Me.Lists_Btm.Text = "Lists"
        Me.Lists_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Lists_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AccountsList_Btm
        '
        Me.AccountsList_Btm.Image = Global.ELLEVIO.My.Resources.Resources.account_card_yellow_32
        Me.AccountsList_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AccountsList_Btm.Name = "AccountsList_Btm"
        Me.AccountsList_Btm.Size = New System.Drawing.Size(157, 38)
        Me.AccountsList_Btm.Text = "Accounts"
        '
        'CustomersList_Btm
        '
        Me.CustomersList_Btm.Image = Global.ELLEVIO.My.Resources.Resources.account_card_red_32
        Me.CustomersList_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CustomersList_Btm.Name = "CustomersList_Btm"
        Me.CustomersList_Btm.Size = New System.Drawing.Size(157, 38)
        Me.CustomersList_Btm.Text = "Customers"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(154, 6)
        '
        'TransactionsList_Btm
        '
        Me.TransactionsList_Btm.Image = Global.ELLEVIO.My.Resources.Resources.list_bullets_pink_32
        Me.TransactionsList_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TransactionsList_Btm.Name = "TransactionsList_Btm"
        Me.TransactionsList_Btm.Size = New System.Drawing.Size(157, 38)
        Me.TransactionsList_Btm.Text = "Transactions"
        '
        'SalesOrderList_Btm
        '
        Me.SalesOrderList_Btm.Image = Global.ELLEVIO.My.Resources.Resources.list_bullets_blue_32
        Me.SalesOrderList_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalesOrderList_Btm.Name = "SalesOrderList_Btm"
        Me.SalesOrderList_Btm.Size = New System.Drawing.Size(157, 38)
        Me.SalesOrderList_Btm.Text = "Sales Order"
        '
        'SalesInvoiceList_Btm
        '
        Me.SalesInvoiceList_Btm.Image = Global.ELLEVIO.My.Resources.Resources.list_bullets_green_32
        Me.SalesInvoiceList_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalesInvoiceList_Btm.Name = "SalesInvoiceList_Btm"
        Me.SalesInvoiceList_Btm.Size = New System.Drawing.Size(157, 38)
        Me.SalesInvoiceList_Btm.Text = "Sales Invoice"
        '
        'Help_Btm
        '
        Me.Help_Btm.AutoSize = False
        Me.Help_Btm.AutoToolTip = False
        Me.Help_Btm.Image = Global.ELLEVIO.My.Resources.Resources.Help_32
        Me.Help_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Help_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Help_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Help_Btm.Name = "Help_Btm"
        Me.Help_Btm.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Help_Btm.ShowDropDownArrow = False
        Me.Help_Btm.Size = New System.Drawing.Size(65, 50)
        Me.Help_Btm.Text = "Help"
        Me.Help_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Help_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToDo_Btm
        '
        Me.ToDo_Btm.AutoSize = False
        Me.ToDo_Btm.AutoToolTip = False
        Me.ToDo_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateNew_Btm, Me.View_Btm, Me.InitialSetup_Btm})
        Me.ToDo_Btm.Image = Global.ELLEVIO.My.Resources.Resources.To_do_list_32
        Me.ToDo_Btm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToDo_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToDo_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToDo_Btm.Name = "ToDo_Btm"
        Me.ToDo_Btm.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ToDo_Btm.Size = New System.Drawing.Size(85, 35)
        Me.ToDo_Btm.Text = "To Do"
        Me.ToDo_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToDo_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'CreateNew_Btm
        '
        Me.CreateNew_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewSO_Tsm, Me.NewSI_Tsm, Me.NewRC_Tsm, Me.NewJE_Tsm, Me.NewGE_Tsm, Me.NewAccount_Tsm, Me.NewCustomer_Tsm})
        Me.CreateNew_Btm.Image = Global.ELLEVIO.My.Resources.Resources.New_file_32
        Me.CreateNew_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CreateNew_Btm.Name = "CreateNew_Btm"
        Me.CreateNew_Btm.Size = New System.Drawing.Size(152, 38)
        Me.CreateNew_Btm.Text = "Create New"
        '
        'NewSO_Tsm
        '
        Me.NewSO_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.order_32_2
        Me.NewSO_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewSO_Tsm.Name = "NewSO_Tsm"
        Me.NewSO_Tsm.Size = New System.Drawing.Size(158, 38)
        Me.NewSO_Tsm.Text = "Sales Order"
        '
        'NewSI_Tsm
        '
        Me.NewSI_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32_3
        Me.NewSI_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewSI_Tsm.Name = "NewSI_Tsm"
        Me.NewSI_Tsm.Size = New System.Drawing.Size(158, 38)
        Me.NewSI_Tsm.Text = "Sales Invoice"
        '
        'NewRC_Tsm
        '
        Me.NewRC_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.cash_register_32
        Me.NewRC_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewRC_Tsm.Name = "NewRC_Tsm"
        Me.NewRC_Tsm.Size = New System.Drawing.Size(158, 38)
        Me.NewRC_Tsm.Text = "Receipt"
        '
        'NewJE_Tsm
        '
        Me.NewJE_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.book_edit
        Me.NewJE_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewJE_Tsm.Name = "NewJE_Tsm"
        Me.NewJE_Tsm.Size = New System.Drawing.Size(158, 38)
        Me.NewJE_Tsm.Text = "Journal Entry"
        '
        'NewGE_Tsm
        '
        Me.NewGE_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.book_of_record_32_3
        Me.NewGE_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewGE_Tsm.Name = "NewGE_Tsm"
        Me.NewGE_Tsm.Size = New System.Drawing.Size(158, 38)
        Me.NewGE_Tsm.Text = "Guided Entry"
        '
        'NewAccount_Tsm
        '
        Me.NewAccount_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.account_card_yellow_32
        Me.NewAccount_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewAccount_Tsm.Name = "NewAccount_Tsm"
        Me.NewAccount_Tsm.Size = New System.Drawing.Size(158, 38)
        Me.NewAccount_Tsm.Text = "Account"
        '
        'NewCustomer_Tsm
        '
        Me.NewCustomer_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.account_card_red_32
        Me.NewCustomer_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewCustomer_Tsm.Name = "NewCustomer_Tsm"
        Me.NewCustomer_Tsm.Size = New System.Drawing.Size(158, 38)
        Me.NewCustomer_Tsm.Text = "Customer"
        '
        'View_Btm
        '
        Me.View_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewChartMtlySalesr_Tsm, Me.ViewTopCustomers_Tsm, Me.ViewUnpaidSI_Tsm, Me.ViewUnappliedRC_Tsm, Me.ViewPnL_Tsm, Me.ViewBS_Tsm})
        Me.View_Btm.Image = Global.ELLEVIO.My.Resources.Resources.zoom_selection_32
        Me.View_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.View_Btm.Name = "View_Btm"
        Me.View_Btm.Size = New System.Drawing.Size(152, 38)
        Me.View_Btm.Text = "View"
        '
        'ViewChartMtlySalesr_Tsm
        '
        Me.ViewChartMtlySalesr_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.chart_24_2
        Me.ViewChartMtlySalesr_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ViewChartMtlySalesr_Tsm.Name = "ViewChartMtlySalesr_Tsm"
        Me.ViewChartMtlySalesr_Tsm.Size = New System.Drawing.Size(216, 38)
        Me.ViewChartMtlySalesr_Tsm.Text = "Monthly Sales"
        '
        'ViewTopCustomers_Tsm
        '
        Me.ViewTopCustomers_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.report_32_2
        Me.ViewTopCustomers_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ViewTopCustomers_Tsm.Name = "ViewTopCustomers_Tsm"
        Me.ViewTopCustomers_Tsm.Size = New System.Drawing.Size(216, 38)
        Me.ViewTopCustomers_Tsm.Text = "Sales By Top Customers"
        '
        'ViewUnpaidSI_Tsm
        '
        Me.ViewUnpaidSI_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32_4
        Me.ViewUnpaidSI_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ViewUnpaidSI_Tsm.Name = "ViewUnpaidSI_Tsm"
        Me.ViewUnpaidSI_Tsm.Size = New System.Drawing.Size(216, 38)
        Me.ViewUnpaidSI_Tsm.Text = "Unpaid Invoices"
        '
        'ViewUnappliedRC_Tsm
        '
        Me.ViewUnappliedRC_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.invoice_32
        Me.ViewUnappliedRC_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ViewUnappliedRC_Tsm.Name = "ViewUnappliedRC_Tsm"
        Me.ViewUnappliedRC_Tsm.Size = New System.Drawing.Size(216, 38)
        Me.ViewUnappliedRC_Tsm.Text = "Unapplied Cash"
        '
        'ViewPnL_Tsm
        '
        Me.ViewPnL_Tsm.Image = CType(resources.GetObject("ViewPnL_Tsm.Image"), System.Drawing.Image)
        Me.ViewPnL_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ViewPnL_Tsm.Name = "ViewPnL_Tsm"
        Me.ViewPnL_Tsm.Size = New System.Drawing.Size(216, 38)
        Me.ViewPnL_Tsm.Text = "Profit && Loss"
        '
        'ViewBS_Tsm
        '
        Me.ViewBS_Tsm.Image = CType(resources.GetObject("ViewBS_Tsm.Image"), System.Drawing.Image)
        Me.ViewBS_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ViewBS_Tsm.Name = "ViewBS_Tsm"
        Me.ViewBS_Tsm.Size = New System.Drawing.Size(216, 38)
        Me.ViewBS_Tsm.Text = "Balance Sheet"
        '
        'InitialSetup_Btm
        '
        Me.InitialSetup_Btm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DBConnection_Tsm, Me.FiscalYear_Tsm, Me.CompanyInfo_Tsm, Me.ImportOB_Tsm, Me.ImportCustomers_Tsm})
        Me.InitialSetup_Btm.Image = Global.ELLEVIO.My.Resources.Resources.setup_green_32
        Me.InitialSetup_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InitialSetup_Btm.Name = "InitialSetup_Btm"
        Me.InitialSetup_Btm.Size = New System.Drawing.Size(152, 38)
        Me.InitialSetup_Btm.Text = "Initial Setup"
        '
        'DBConnection_Tsm
        '
        Me.DBConnection_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DBConnection_Tsm.Name = "DBConnection_Tsm"
        Me.DBConnection_Tsm.Size = New System.Drawing.Size(234, 38)
        Me.DBConnection_Tsm.Text = "Database Configuration"
        '
        'FiscalYear_Tsm
        '
        Me.FiscalYear_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FiscalYear_Tsm.Name = "FiscalYear_Tsm"
        Me.FiscalYear_Tsm.Size = New System.Drawing.Size(234, 38)
        Me.FiscalYear_Tsm.Text = "Fiscal Year"
        '
        'CompanyInfo_Tsm
        '
        Me.CompanyInfo_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CompanyInfo_Tsm.Name = "CompanyInfo_Tsm"
        Me.CompanyInfo_Tsm.Size = New System.Drawing.Size(234, 38)
        Me.CompanyInfo_Tsm.Text = "Company Info"
        '
        'ImportOB_Tsm
        '
        Me.ImportOB_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.import_yellow_32
        Me.ImportOB_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImportOB_Tsm.Name = "ImportOB_Tsm"
        Me.ImportOB_Tsm.Size = New System.Drawing.Size(234, 38)
        Me.ImportOB_Tsm.Text = "Import Balances"
        '
        'ImportCustomers_Tsm
        '
        Me.ImportCustomers_Tsm.Image = Global.ELLEVIO.My.Resources.Resources.import_red_32
        Me.ImportCustomers_Tsm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImportCustomers_Tsm.Name = "ImportCustomers_Tsm"
        Me.ImportCustomers_Tsm.Size = New System.Drawing.Size(234, 38)
        Me.ImportCustomers_Tsm.Text = "Import Customer Accounts"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Check_Mark-16.png")
        Me.ImageList1.Images.SetKeyName(1, "connect-16.png")
        Me.ImageList1.Images.SetKeyName(2, "disconnect-16.png")
        '
        'Main_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = False
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(1350, 690)
        Me.Controls.Add(Me.Navigation_Tsp)
        Me.Controls.Add(Me.Main_Tsp)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Main_Frm"
        Me.Text = "ELLEVIO"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.Navigation_Tsp.ResumeLayout(False)
        Me.Navigation_Tsp.PerformLayout()
        Me.Main_Tsp.ResumeLayout(False)
        Me.Main_Tsp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
