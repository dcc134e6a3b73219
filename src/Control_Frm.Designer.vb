Partial Class Control_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Control_Frm))
        Me.Tools_Pnl = New System.Windows.Forms.Panel()
        Me.FiscalYear_Btm = New System.Windows.Forms.Button()
        Me.BackupRestore_Btm = New System.Windows.Forms.Button()
        Me.Accounts_Btm = New System.Windows.Forms.Button()
        Me.CompanyInfo_Pnl = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TaxRate_Txt = New System.Windows.Forms.TextBox()
        Me.TaxRate_Lbl = New System.Windows.Forms.Label()
        Me.CompanySave_Btm = New System.Windows.Forms.Button()
        Me.CompanyWebsite_Txt = New System.Windows.Forms.TextBox()
        Me.CompanyWebsite_Lbl = New System.Windows.Forms.Label()
        Me.CompanyEmail_Txt = New System.Windows.Forms.TextBox()
        Me.CompanyEmail_Lbl = New System.Windows.Forms.Label()
        Me.CompanyFaxNo_Mkt = New System.Windows.Forms.MaskedTextBox()
        Me.CompanyFaxNo_Lbl = New System.Windows.Forms.Label()
        Me.CompanyPhoneNo_Mkt = New System.Windows.Forms.MaskedTextBox()
        Me.CompanyPhoneNo_Lbl = New System.Windows.Forms.Label()
        Me.CompanyCity_Txt = New System.Windows.Forms.TextBox()
        Me.CompanyCountry_Txt = New System.Windows.Forms.TextBox()
        Me.CompanyCountry_Lbl = New System.Windows.Forms.Label()
        Me.CompanyAddress_Lbl = New System.Windows.Forms.Label()
        Me.CompanyZipCode_Txt = New System.Windows.Forms.TextBox()
        Me.CompanyZipCode_Lbl = New System.Windows.Forms.Label()
        Me.CompanyCity_Lbl = New System.Windows.Forms.Label()
        Me.CompanyStreet_Txt = New System.Windows.Forms.TextBox()
        Me.CompanyStreet_Lbl = New System.Windows.Forms.Label()
        Me.CompanyName_Txt = New System.Windows.Forms.TextBox()
        Me.CompanyName_Lbl = New System.Windows.Forms.Label()
        Me.COA_Pnl = New System.Windows.Forms.Panel()
        Me.COA_TV_Pnl = New System.Windows.Forms.Panel()
        Me.ExportToExcel_Btm = New System.Windows.Forms.Button()
        Me.Show_ID_Cbx = New System.Windows.Forms.CheckBox()
        Me.AccNav_Pnl = New System.Windows.Forms.Panel()
        Me.PlusMinus_Btm = New System.Windows.Forms.Button()
        Me.Up_Btm = New System.Windows.Forms.Button()
        Me.Down_Btm = New System.Windows.Forms.Button()
        Me.Delete_Btm = New System.Windows.Forms.Button()
        Me.Acc_TV = New System.Windows.Forms.TreeView()
        Me.COAEntry_Pnl = New System.Windows.Forms.Panel()
        Me.Profile_Txt = New System.Windows.Forms.TextBox()
        Me.Profile_Lbl = New System.Windows.Forms.Label()
        Me.COAControl_Tsp = New System.Windows.Forms.ToolStrip()
        Me.Cancel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Save_Btm = New System.Windows.Forms.ToolStripButton()
        Me.New_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Edit_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Delete_Btm2 = New System.Windows.Forms.ToolStripButton()
        Me.Category_Txt = New System.Windows.Forms.TextBox()
        Me.AccID_Txt = New System.Windows.Forms.TextBox()
        Me.StatType_Lbl = New System.Windows.Forms.Label()
        Me.Category_Lbl1 = New System.Windows.Forms.Label()
        Me.Account_Txt = New System.Windows.Forms.TextBox()
        Me.Stat_Type_Lst = New System.Windows.Forms.ListBox()
        Me.AccID_Lbl = New System.Windows.Forms.Label()
        Me.LineType_Lbl = New System.Windows.Forms.Label()
        Me.Parent_Lbl = New System.Windows.Forms.Label()
        Me.Parent_Cbx = New System.Windows.Forms.ComboBox()
        Me.Account_Lbl = New System.Windows.Forms.Label()
        Me.Type_Cbx = New System.Windows.Forms.ComboBox()
        Me.AccDesc_Lbl = New System.Windows.Forms.Label()
        Me.AccDesc_Txt = New System.Windows.Forms.TextBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LightIndicator_Osp = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.Accounts_Pnl = New System.Windows.Forms.Panel()
        Me.COA_Btm = New System.Windows.Forms.Button()
        Me.Customer_Btm = New System.Windows.Forms.Button()
        Me.Main_Pnl = New System.Windows.Forms.Panel()
        Me.MainBody_Pnl = New System.Windows.Forms.Panel()
        Me.DBConfig_Pnl = New System.Windows.Forms.Panel()
        Me.DBConnStatus_Lbl = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Control_Tsp = New System.Windows.Forms.ToolStrip()
        Me.DBConfigCancel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.DBConfigSave_Btm = New System.Windows.Forms.ToolStripButton()
        Me.DBConfigEdit_Btm = New System.Windows.Forms.ToolStripButton()
        Me.DBNetwork_Rbt = New System.Windows.Forms.RadioButton()
        Me.DBLocal_Rbt = New System.Windows.Forms.RadioButton()
        Me.DBBrowse_Btm = New System.Windows.Forms.Button()
        Me.DBFolder_Txt = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.DBConnIndicator_Lbl = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.OptionsOther_Pnl = New System.Windows.Forms.Panel()
        Me.VersionUpdate_Chx = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ChartType_Cbx = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Toolbar_Chx = New System.Windows.Forms.CheckBox()
        Me.Statusbar_Chx = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Enable3D_Chx = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.OptionsReports_Pnl = New System.Windows.Forms.Panel()
        Me.ExpandLevel_Cbx = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Decimals_Cbx = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.AutoRefresh_Chx = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ExcludeZeros_Chx = New System.Windows.Forms.CheckBox()
        Me.ShowAsCur_Chx = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.OptionsEntries_Pnl = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.SIFormat_Btm = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.SISaveFolder_Chx = New System.Windows.Forms.CheckBox()
        Me.SIBrowse_Btm = New System.Windows.Forms.Button()
        Me.SIFolder_Txt = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.SOSaveFolder_Chx = New System.Windows.Forms.CheckBox()
        Me.SOFormat_Btm = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ShowInfo_Chx = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.AutoOrderNo_Chx = New System.Windows.Forms.CheckBox()
        Me.AutoInvoiceNo_Chx = New System.Windows.Forms.CheckBox()
        Me.SOBrowse_Btm = New System.Windows.Forms.Button()
        Me.SOFolder_Txt = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.BackupRestore_Pnl = New System.Windows.Forms.Panel()
        Me.BrowseRestore_Btm = New System.Windows.Forms.Button()
        Me.RestoreFile_Txt = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BrowseBackup_Btm = New System.Windows.Forms.Button()
        Me.BackupFolder_Txt = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Restore_Btm = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Backup_Btm = New System.Windows.Forms.Button()
        Me.FiscalYear_Pnl = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FYClosing_Cbx = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FYClose_Btm = New System.Windows.Forms.Button()
        Me.FYActivation_Cbx = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FYStatus_Dgv = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OB_CF = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OB_Refresh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lock = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.FYActivation_Btm = New System.Windows.Forms.Button()
        Me.OB_Pnl = New System.Windows.Forms.Panel()
        Me.OBRecordsPerc_Lbl = New System.Windows.Forms.Label()
        Me.OBSelection_Pnl = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.OBCancel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.OBSave_Btm = New System.Windows.Forms.ToolStripButton()
        Me.OBUpload_Btm = New System.Windows.Forms.ToolStripButton()
        Me.OBUploadFile_Btm = New System.Windows.Forms.Button()
        Me.OBBrowse_Btm = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.OBUploadPath_Txt = New System.Windows.Forms.TextBox()
        Me.OBYear_Cbx = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.OBMth_Cbx = New System.Windows.Forms.ComboBox()
        Me.OBDgv_Pnl = New System.Windows.Forms.Panel()
        Me.OBEdit_Btm = New System.Windows.Forms.Button()
        Me.BSCheck_Lbl = New System.Windows.Forms.Label()
        Me.BalanceCheck_Lbl = New System.Windows.Forms.Label()
        Me.OBZeroSuppression_Chx = New System.Windows.Forms.CheckBox()
        Me.OBExportToExcel_Btm = New System.Windows.Forms.Button()
        Me.OB_Dgv = New System.Windows.Forms.DataGridView()
        Me.Acc_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Account = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.OBUploadInfo_Txt = New System.Windows.Forms.TextBox()
        Me.FYSettings_Pnl = New System.Windows.Forms.Panel()
        Me.FirstYear_Cbx = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.FY_Dgv = New System.Windows.Forms.DataGridView()
        Me.MonthIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Month = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.H1H2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quarter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SaveFY_Btm = New System.Windows.Forms.Button()
        Me.FirstMonth_Cbx = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Customer_Pnl = New System.Windows.Forms.Panel()
        Me.CustomerEntry_Pnl = New System.Windows.Forms.Panel()
        Me.CustControl_Tsp = New System.Windows.Forms.ToolStrip()
        Me.CustCancel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.CustSave_Btm = New System.Windows.Forms.ToolStripButton()
        Me.CustNew_Btm = New System.Windows.Forms.ToolStripButton()
        Me.CustEdit_Btm = New System.Windows.Forms.ToolStripButton()
        Me.CustDelete_Btm2 = New System.Windows.Forms.ToolStripButton()
        Me.CustFaxNo_Mdt = New System.Windows.Forms.MaskedTextBox()
        Me.CustFaxNo_Lbl = New System.Windows.Forms.Label()
        Me.CustPhoneNo_Mdt = New System.Windows.Forms.MaskedTextBox()
        Me.CustPhoneNo_Lbl = New System.Windows.Forms.Label()
        Me.CustCountry_Txt = New System.Windows.Forms.TextBox()
        Me.CustCountry_Lbl = New System.Windows.Forms.Label()
        Me.CustAddress_Lbl = New System.Windows.Forms.Label()
        Me.CustZipCode_Txt = New System.Windows.Forms.TextBox()
        Me.CustZipCode_Lbl = New System.Windows.Forms.Label()
        Me.CustCity_Txt = New System.Windows.Forms.TextBox()
        Me.CustCity_Lbl = New System.Windows.Forms.Label()
        Me.CustStreet_Txt = New System.Windows.Forms.TextBox()
        Me.CustStreet_Lbl = New System.Windows.Forms.Label()
        Me.CustomerID_Txt = New System.Windows.Forms.TextBox()
        Me.CustomerID_Lbl = New System.Windows.Forms.Label()
        Me.CustCompanyName_Txt = New System.Windows.Forms.TextBox()
        Me.CustCompanyName_Lbl = New System.Windows.Forms.Label()
        Me.CustCategory_Txt = New System.Windows.Forms.TextBox()
        Me.CustAccID_Txt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CustAccount_Txt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CustType_Lbl = New System.Windows.Forms.Label()
        Me.CustParent_Lbl = New System.Windows.Forms.Label()
        Me.CustParent_Cbx = New System.Windows.Forms.ComboBox()
        Me.CustAccount_Lbl = New System.Windows.Forms.Label()
        Me.CustType_Cbx = New System.Windows.Forms.ComboBox()
        Me.CustAccDesc_Lbl = New System.Windows.Forms.Label()
        Me.CustAccDesc_Txt = New System.Windows.Forms.TextBox()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LightIndicator_Osp2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.CustTV_Pnl = New System.Windows.Forms.Panel()
        Me.CustomerImport_Btm = New System.Windows.Forms.Button()
        Me.AccCustExportToExcel_Btm = New System.Windows.Forms.Button()
        Me.ShowCustID_Cbx = New System.Windows.Forms.CheckBox()
        Me.CustTVNav_Pnl = New System.Windows.Forms.Panel()
        Me.CustPlusMinus_Btm = New System.Windows.Forms.Button()
        Me.CustUp_Btm = New System.Windows.Forms.Button()
        Me.CustDown_Btm = New System.Windows.Forms.Button()
        Me.CustDelete_Btm = New System.Windows.Forms.Button()
        Me.Cust_TV = New System.Windows.Forms.TreeView()
        Me.ImportCust_Pnl = New System.Windows.Forms.Panel()
        Me.ImportCustInput_Pnl = New System.Windows.Forms.Panel()
        Me.CustRecordsPerc_Lbl = New System.Windows.Forms.Label()
        Me.CustUploadReset_Btm = New System.Windows.Forms.Button()
        Me.CustUploadInfo_Txt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.UploadFile_Btm = New System.Windows.Forms.Button()
        Me.CustImportParent_Lbk = New System.Windows.Forms.Label()
        Me.CustImportBrowse_Btm = New System.Windows.Forms.Button()
        Me.CustImportParent_Cbx = New System.Windows.Forms.ComboBox()
        Me.CustUploadPath_Txt = New System.Windows.Forms.TextBox()
        Me.CustUploadPath_Lbl = New System.Windows.Forms.Label()
        Me.UploadAcc_Btm = New System.Windows.Forms.Button()
        Me.ImportCustTV_Pnl = New System.Windows.Forms.Panel()
        Me.Show_CustImportID_Cbx = New System.Windows.Forms.CheckBox()
        Me.ImportCust_TV = New System.Windows.Forms.TreeView()
        Me.MainMenu_Pnl = New System.Windows.Forms.Panel()
        Me.Options_Pnl = New System.Windows.Forms.Panel()
        Me.OptionsReports_Btm = New System.Windows.Forms.Button()
        Me.OptionsOther_Btm = New System.Windows.Forms.Button()
        Me.OptionsEntries_Btm = New System.Windows.Forms.Button()
        Me.Imports_Pnl = New System.Windows.Forms.Panel()
        Me.OB_Btm = New System.Windows.Forms.Button()
        Me.ImportCustAcc_Btm = New System.Windows.Forms.Button()
        Me.InitialSetup_Pnl = New System.Windows.Forms.Panel()
        Me.DBConfig_Btm = New System.Windows.Forms.Button()
        Me.FYSettings_Btm = New System.Windows.Forms.Button()
        Me.Imports_Btm = New System.Windows.Forms.Button()
        Me.CompanyInfo_Btm = New System.Windows.Forms.Button()
        Me.First_Pnl = New System.Windows.Forms.Panel()
        Me.InitialSetup_Btm = New System.Windows.Forms.Button()
        Me.Options_Btm = New System.Windows.Forms.Button()
        Me.Tools_Btm = New System.Windows.Forms.Button()
        Me.Info_Lbl = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ELLEVIOBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ELLEVIOBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ELLEVIOBindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.OvalShape1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.Tools_Pnl.SuspendLayout()
        Me.CompanyInfo_Pnl.SuspendLayout()
        Me.COA_Pnl.SuspendLayout()
        Me.COA_TV_Pnl.SuspendLayout()
        Me.AccNav_Pnl.SuspendLayout()
        Me.COAEntry_Pnl.SuspendLayout()
        Me.COAControl_Tsp.SuspendLayout()
        Me.Accounts_Pnl.SuspendLayout()
        Me.Main_Pnl.SuspendLayout()
        Me.MainBody_Pnl.SuspendLayout()
        Me.DBConfig_Pnl.SuspendLayout()
        Me.Control_Tsp.SuspendLayout()
        Me.OptionsOther_Pnl.SuspendLayout()
        Me.OptionsReports_Pnl.SuspendLayout()
        Me.OptionsEntries_Pnl.SuspendLayout()
        Me.BackupRestore_Pnl.SuspendLayout()
        Me.FiscalYear_Pnl.SuspendLayout()
        CType(Me.FYStatus_Dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OB_Pnl.SuspendLayout()
        Me.OBSelection_Pnl.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.OBDgv_Pnl.SuspendLayout()
        CType(Me.OB_Dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FYSettings_Pnl.SuspendLayout()
        CType(Me.FY_Dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Customer_Pnl.SuspendLayout()
        Me.CustomerEntry_Pnl.SuspendLayout()
        Me.CustControl_Tsp.SuspendLayout()
        Me.CustTV_Pnl.SuspendLayout()
        Me.CustTVNav_Pnl.SuspendLayout()
        Me.ImportCust_Pnl.SuspendLayout()
        Me.ImportCustInput_Pnl.SuspendLayout()
        Me.ImportCustTV_Pnl.SuspendLayout()
        Me.MainMenu_Pnl.SuspendLayout()
        Me.Options_Pnl.SuspendLayout()
        Me.Imports_Pnl.SuspendLayout()
        Me.InitialSetup_Pnl.SuspendLayout()
        Me.First_Pnl.SuspendLayout()
        CType(Me.ELLEVIOBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ELLEVIOBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ELLEVIOBindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tools_Pnl
        '
        Me.Tools_Pnl.BackColor = System.Drawing.Color.Black
        Me.Tools_Pnl.Controls.Add(Me.FiscalYear_Btm)
        Me.Tools_Pnl.Controls.Add(Me.BackupRestore_Btm)
        Me.Tools_Pnl.Controls.Add(Me.Accounts_Btm)
        Me.Tools_Pnl.Location = New System.Drawing.Point(269, 453)
        Me.Tools_Pnl.Name = "Tools_Pnl"
        Me.Tools_Pnl.Size = New System.Drawing.Size(266, 506)
        Me.Tools_Pnl.TabIndex = 21
        Me.Tools_Pnl.Visible = False
        '
        'FiscalYear_Btm
        '
        Me.FiscalYear_Btm.AutoSize = True
        Me.FiscalYear_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.FiscalYear_Btm.FlatAppearance.BorderSize = 0
        Me.FiscalYear_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.FiscalYear_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiscalYear_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Btm.ForeColor = System.Drawing.Color.White
        Me.FiscalYear_Btm.Image = CType(resources.GetObject("FiscalYear_Btm.Image"), System.Drawing.Image)
        Me.FiscalYear_Btm.Location = New System.Drawing.Point(0, 0)
        Me.FiscalYear_Btm.Name = "FiscalYear_Btm"
        Me.FiscalYear_Btm.Size = New System.Drawing.Size(273, 100)
        Me.FiscalYear_Btm.TabIndex = 1
        Me.FiscalYear_Btm.TabStop = False
        Me.FiscalYear_Btm.Text = "Fiscal Years" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Activation/Year End Closing)"
        Me.FiscalYear_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FiscalYear_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.FiscalYear_Btm.UseVisualStyleBackColor = True
        '
        'BackupRestore_Btm
        '
        Me.BackupRestore_Btm.AutoSize = True
        Me.BackupRestore_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BackupRestore_Btm.FlatAppearance.BorderSize = 0
        Me.BackupRestore_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.BackupRestore_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BackupRestore_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackupRestore_Btm.ForeColor = System.Drawing.Color.White
        Me.BackupRestore_Btm.Image = My.Resources.Resources.site_backup_and_restore_32
        Me.BackupRestore_Btm.Location = New System.Drawing.Point(0, 200)
        Me.BackupRestore_Btm.Name = "BackupRestore_Btm"
        Me.BackupRestore_Btm.Size = New System.Drawing.Size(273, 100)
        Me.BackupRestore_Btm.TabIndex = 3
        Me.BackupRestore_Btm.Text = "Backup/Restore"
        Me.BackupRestore_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BackupRestore_Btm.UseVisualStyleBackColor = True
        '
        'Accounts_Btm
        '
        Me.Accounts_Btm.AutoSize = True
        Me.Accounts_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Accounts_Btm.FlatAppearance.BorderSize = 0
        Me.Accounts_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.Accounts_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Accounts_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Accounts_Btm.ForeColor = System.Drawing.Color.White
        Me.Accounts_Btm.Image = CType(resources.GetObject("Accounts_Btm.Image"), System.Drawing.Image)
        Me.Accounts_Btm.Location = New System.Drawing.Point(0, 100)
        Me.Accounts_Btm.Name = "Accounts_Btm"
        Me.Accounts_Btm.Size = New System.Drawing.Size(273, 100)
        Me.Accounts_Btm.TabIndex = 2
        Me.Accounts_Btm.Text = "Accounts"
        Me.Accounts_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Accounts_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Accounts_Btm.UseVisualStyleBackColor = True
        '
        'CompanyInfo_Pnl
        '
        Me.CompanyInfo_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CompanyInfo_Pnl.Controls.Add(Me.Label43)
        Me.CompanyInfo_Pnl.Controls.Add(Me.TaxRate_Txt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.TaxRate_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanySave_Btm)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyWebsite_Txt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyWebsite_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyEmail_Txt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyEmail_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyFaxNo_Mkt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyFaxNo_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyPhoneNo_Mkt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyPhoneNo_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyCity_Txt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyCountry_Txt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyCountry_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyAddress_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyZipCode_Txt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyZipCode_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyCity_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyStreet_Txt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyStreet_Lbl)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyName_Txt)
        Me.CompanyInfo_Pnl.Controls.Add(Me.CompanyName_Lbl)
        Me.CompanyInfo_Pnl.Location = New System.Drawing.Point(1301, 412)
        Me.CompanyInfo_Pnl.Name = "CompanyInfo_Pnl"
        Me.CompanyInfo_Pnl.Size = New System.Drawing.Size(826, 471)
        Me.CompanyInfo_Pnl.TabIndex = 22
        Me.CompanyInfo_Pnl.Visible = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(232, 366)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(20, 20)
        Me.Label43.TabIndex = 100
        Me.Label43.Text = "%"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TaxRate_Txt
        '
        Me.TaxRate_Txt.BackColor = System.Drawing.Color.White
        Me.TaxRate_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxRate_Txt.ForeColor = System.Drawing.Color.Black
        Me.TaxRate_Txt.Location = New System.Drawing.Point(177, 366)
        Me.TaxRate_Txt.MaxLength = 5
        Me.TaxRate_Txt.Name = "TaxRate_Txt"
        Me.TaxRate_Txt.Size = New System.Drawing.Size(49, 20)
        Me.TaxRate_Txt.TabIndex = 98
        '
        'TaxRate_Lbl
        '
        Me.TaxRate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TaxRate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TaxRate_Lbl.ForeColor = System.Drawing.Color.White
        Me.TaxRate_Lbl.Location = New System.Drawing.Point(26, 366)
        Me.TaxRate_Lbl.Name = "TaxRate_Lbl"
        Me.TaxRate_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.TaxRate_Lbl.TabIndex = 99
        Me.TaxRate_Lbl.Text = "Sales Tax Rate"
        Me.TaxRate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanySave_Btm
        '
        Me.CompanySave_Btm.BackColor = System.Drawing.Color.Silver
        Me.CompanySave_Btm.Enabled = False
        Me.CompanySave_Btm.FlatAppearance.BorderSize = 0
        Me.CompanySave_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.CompanySave_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CompanySave_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanySave_Btm.ForeColor = System.Drawing.Color.Black
        Me.CompanySave_Btm.Image = CType(resources.GetObject("CompanySave_Btm.Image"), System.Drawing.Image)
        Me.CompanySave_Btm.Location = New System.Drawing.Point(560, 415)
        Me.CompanySave_Btm.Name = "CompanySave_Btm"
        Me.CompanySave_Btm.Size = New System.Drawing.Size(75, 40)
        Me.CompanySave_Btm.TabIndex = 97
        Me.CompanySave_Btm.Text = "&Save"
        Me.CompanySave_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CompanySave_Btm.UseVisualStyleBackColor = False
        '
        'CompanyWebsite_Txt
        '
        Me.CompanyWebsite_Txt.BackColor = System.Drawing.Color.White
        Me.CompanyWebsite_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyWebsite_Txt.ForeColor = System.Drawing.Color.Black
        Me.CompanyWebsite_Txt.Location = New System.Drawing.Point(177, 164)
        Me.CompanyWebsite_Txt.MaxLength = 75
        Me.CompanyWebsite_Txt.Name = "CompanyWebsite_Txt"
        Me.CompanyWebsite_Txt.Size = New System.Drawing.Size(225, 20)
        Me.CompanyWebsite_Txt.TabIndex = 4
        '
        'CompanyWebsite_Lbl
        '
        Me.CompanyWebsite_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyWebsite_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyWebsite_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyWebsite_Lbl.Location = New System.Drawing.Point(26, 164)
        Me.CompanyWebsite_Lbl.Name = "CompanyWebsite_Lbl"
        Me.CompanyWebsite_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CompanyWebsite_Lbl.TabIndex = 96
        Me.CompanyWebsite_Lbl.Text = "Website"
        Me.CompanyWebsite_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyEmail_Txt
        '
        Me.CompanyEmail_Txt.BackColor = System.Drawing.Color.White
        Me.CompanyEmail_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyEmail_Txt.ForeColor = System.Drawing.Color.Black
        Me.CompanyEmail_Txt.Location = New System.Drawing.Point(177, 125)
        Me.CompanyEmail_Txt.MaxLength = 75
        Me.CompanyEmail_Txt.Name = "CompanyEmail_Txt"
        Me.CompanyEmail_Txt.Size = New System.Drawing.Size(225, 20)
        Me.CompanyEmail_Txt.TabIndex = 3
        '
        'CompanyEmail_Lbl
        '
        Me.CompanyEmail_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyEmail_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyEmail_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyEmail_Lbl.Location = New System.Drawing.Point(26, 125)
        Me.CompanyEmail_Lbl.Name = "CompanyEmail_Lbl"
        Me.CompanyEmail_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CompanyEmail_Lbl.TabIndex = 94
        Me.CompanyEmail_Lbl.Text = "Email"
        Me.CompanyEmail_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyFaxNo_Mkt
        '
        Me.CompanyFaxNo_Mkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyFaxNo_Mkt.Location = New System.Drawing.Point(533, 86)
        Me.CompanyFaxNo_Mkt.Mask = "(999) 000-0000"
        Me.CompanyFaxNo_Mkt.Name = "CompanyFaxNo_Mkt"
        Me.CompanyFaxNo_Mkt.Size = New System.Drawing.Size(102, 20)
        Me.CompanyFaxNo_Mkt.TabIndex = 2
        '
        'CompanyFaxNo_Lbl
        '
        Me.CompanyFaxNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyFaxNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyFaxNo_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyFaxNo_Lbl.Location = New System.Drawing.Point(437, 85)
        Me.CompanyFaxNo_Lbl.Name = "CompanyFaxNo_Lbl"
        Me.CompanyFaxNo_Lbl.Size = New System.Drawing.Size(62, 20)
        Me.CompanyFaxNo_Lbl.TabIndex = 92
        Me.CompanyFaxNo_Lbl.Text = "Fax No."
        Me.CompanyFaxNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyPhoneNo_Mkt
        '
        Me.CompanyPhoneNo_Mkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyPhoneNo_Mkt.Location = New System.Drawing.Point(176, 86)
        Me.CompanyPhoneNo_Mkt.Mask = "(999) 000-0000"
        Me.CompanyPhoneNo_Mkt.Name = "CompanyPhoneNo_Mkt"
        Me.CompanyPhoneNo_Mkt.Size = New System.Drawing.Size(102, 20)
        Me.CompanyPhoneNo_Mkt.TabIndex = 1
        '
        'CompanyPhoneNo_Lbl
        '
        Me.CompanyPhoneNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyPhoneNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyPhoneNo_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyPhoneNo_Lbl.Location = New System.Drawing.Point(26, 85)
        Me.CompanyPhoneNo_Lbl.Name = "CompanyPhoneNo_Lbl"
        Me.CompanyPhoneNo_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CompanyPhoneNo_Lbl.TabIndex = 90
        Me.CompanyPhoneNo_Lbl.Text = "Phone No."
        Me.CompanyPhoneNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyCity_Txt
        '
        Me.CompanyCity_Txt.BackColor = System.Drawing.Color.White
        Me.CompanyCity_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyCity_Txt.ForeColor = System.Drawing.Color.Black
        Me.CompanyCity_Txt.Location = New System.Drawing.Point(286, 243)
        Me.CompanyCity_Txt.MaxLength = 75
        Me.CompanyCity_Txt.Name = "CompanyCity_Txt"
        Me.CompanyCity_Txt.Size = New System.Drawing.Size(225, 20)
        Me.CompanyCity_Txt.TabIndex = 6
        '
        'CompanyCountry_Txt
        '
        Me.CompanyCountry_Txt.BackColor = System.Drawing.Color.White
        Me.CompanyCountry_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyCountry_Txt.ForeColor = System.Drawing.Color.Black
        Me.CompanyCountry_Txt.Location = New System.Drawing.Point(522, 281)
        Me.CompanyCountry_Txt.MaxLength = 100
        Me.CompanyCountry_Txt.Name = "CompanyCountry_Txt"
        Me.CompanyCountry_Txt.Size = New System.Drawing.Size(113, 20)
        Me.CompanyCountry_Txt.TabIndex = 8
        '
        'CompanyCountry_Lbl
        '
        Me.CompanyCountry_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyCountry_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyCountry_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyCountry_Lbl.Location = New System.Drawing.Point(437, 282)
        Me.CompanyCountry_Lbl.Name = "CompanyCountry_Lbl"
        Me.CompanyCountry_Lbl.Size = New System.Drawing.Size(79, 20)
        Me.CompanyCountry_Lbl.TabIndex = 88
        Me.CompanyCountry_Lbl.Text = "Country"
        Me.CompanyCountry_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyAddress_Lbl
        '
        Me.CompanyAddress_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyAddress_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyAddress_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyAddress_Lbl.Location = New System.Drawing.Point(26, 204)
        Me.CompanyAddress_Lbl.Name = "CompanyAddress_Lbl"
        Me.CompanyAddress_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CompanyAddress_Lbl.TabIndex = 87
        Me.CompanyAddress_Lbl.Text = "Address:"
        Me.CompanyAddress_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyZipCode_Txt
        '
        Me.CompanyZipCode_Txt.BackColor = System.Drawing.Color.White
        Me.CompanyZipCode_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyZipCode_Txt.ForeColor = System.Drawing.Color.Black
        Me.CompanyZipCode_Txt.Location = New System.Drawing.Point(286, 282)
        Me.CompanyZipCode_Txt.MaxLength = 10
        Me.CompanyZipCode_Txt.Name = "CompanyZipCode_Txt"
        Me.CompanyZipCode_Txt.Size = New System.Drawing.Size(113, 20)
        Me.CompanyZipCode_Txt.TabIndex = 7
        '
        'CompanyZipCode_Lbl
        '
        Me.CompanyZipCode_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyZipCode_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyZipCode_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyZipCode_Lbl.Location = New System.Drawing.Point(171, 283)
        Me.CompanyZipCode_Lbl.Name = "CompanyZipCode_Lbl"
        Me.CompanyZipCode_Lbl.Size = New System.Drawing.Size(105, 20)
        Me.CompanyZipCode_Lbl.TabIndex = 86
        Me.CompanyZipCode_Lbl.Text = "Zip/Postal Code"
        Me.CompanyZipCode_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyCity_Lbl
        '
        Me.CompanyCity_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyCity_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyCity_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyCity_Lbl.Location = New System.Drawing.Point(171, 245)
        Me.CompanyCity_Lbl.Name = "CompanyCity_Lbl"
        Me.CompanyCity_Lbl.Size = New System.Drawing.Size(105, 20)
        Me.CompanyCity_Lbl.TabIndex = 85
        Me.CompanyCity_Lbl.Text = "City"
        Me.CompanyCity_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyStreet_Txt
        '
        Me.CompanyStreet_Txt.BackColor = System.Drawing.Color.White
        Me.CompanyStreet_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyStreet_Txt.ForeColor = System.Drawing.Color.Black
        Me.CompanyStreet_Txt.Location = New System.Drawing.Point(286, 204)
        Me.CompanyStreet_Txt.MaxLength = 200
        Me.CompanyStreet_Txt.Name = "CompanyStreet_Txt"
        Me.CompanyStreet_Txt.Size = New System.Drawing.Size(349, 20)
        Me.CompanyStreet_Txt.TabIndex = 5
        '
        'CompanyStreet_Lbl
        '
        Me.CompanyStreet_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyStreet_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyStreet_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyStreet_Lbl.Location = New System.Drawing.Point(171, 204)
        Me.CompanyStreet_Lbl.Name = "CompanyStreet_Lbl"
        Me.CompanyStreet_Lbl.Size = New System.Drawing.Size(105, 20)
        Me.CompanyStreet_Lbl.TabIndex = 84
        Me.CompanyStreet_Lbl.Text = "No./Street"
        Me.CompanyStreet_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CompanyName_Txt
        '
        Me.CompanyName_Txt.BackColor = System.Drawing.Color.White
        Me.CompanyName_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyName_Txt.ForeColor = System.Drawing.Color.Black
        Me.CompanyName_Txt.Location = New System.Drawing.Point(176, 28)
        Me.CompanyName_Txt.MaxLength = 75
        Me.CompanyName_Txt.Name = "CompanyName_Txt"
        Me.CompanyName_Txt.Size = New System.Drawing.Size(459, 20)
        Me.CompanyName_Txt.TabIndex = 0
        '
        'CompanyName_Lbl
        '
        Me.CompanyName_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CompanyName_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyName_Lbl.ForeColor = System.Drawing.Color.White
        Me.CompanyName_Lbl.Location = New System.Drawing.Point(26, 28)
        Me.CompanyName_Lbl.Name = "CompanyName_Lbl"
        Me.CompanyName_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CompanyName_Lbl.TabIndex = 34
        Me.CompanyName_Lbl.Text = "Company Name"
        Me.CompanyName_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'COA_Pnl
        '
        Me.COA_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.COA_Pnl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.COA_Pnl.Controls.Add(Me.COA_TV_Pnl)
        Me.COA_Pnl.Controls.Add(Me.COAEntry_Pnl)
        Me.COA_Pnl.Location = New System.Drawing.Point(1224, 494)
        Me.COA_Pnl.Name = "COA_Pnl"
        Me.COA_Pnl.Size = New System.Drawing.Size(1095, 936)
        Me.COA_Pnl.TabIndex = 31
        Me.COA_Pnl.Visible = False
        '
        'COA_TV_Pnl
        '
        Me.COA_TV_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.COA_TV_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.COA_TV_Pnl.Controls.Add(Me.ExportToExcel_Btm)
        Me.COA_TV_Pnl.Controls.Add(Me.Show_ID_Cbx)
        Me.COA_TV_Pnl.Controls.Add(Me.AccNav_Pnl)
        Me.COA_TV_Pnl.Controls.Add(Me.Acc_TV)
        Me.COA_TV_Pnl.Location = New System.Drawing.Point(708, 10)
        Me.COA_TV_Pnl.Name = "COA_TV_Pnl"
        Me.COA_TV_Pnl.Size = New System.Drawing.Size(339, 517)
        Me.COA_TV_Pnl.TabIndex = 45
        '
        'ExportToExcel_Btm
        '
        Me.ExportToExcel_Btm.AutoSize = True
        Me.ExportToExcel_Btm.BackColor = System.Drawing.Color.Silver
        Me.ExportToExcel_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ExportToExcel_Btm.FlatAppearance.BorderSize = 0
        Me.ExportToExcel_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.ExportToExcel_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExportToExcel_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportToExcel_Btm.ForeColor = System.Drawing.Color.Black
        Me.ExportToExcel_Btm.Location = New System.Drawing.Point(39, 479)
        Me.ExportToExcel_Btm.Name = "ExportToExcel_Btm"
        Me.ExportToExcel_Btm.Size = New System.Drawing.Size(88, 26)
        Me.ExportToExcel_Btm.TabIndex = 62
        Me.ExportToExcel_Btm.Text = "Export to Excel"
        Me.ExportToExcel_Btm.UseVisualStyleBackColor = False
        '
        'Show_ID_Cbx
        '
        Me.Show_ID_Cbx.ForeColor = System.Drawing.Color.White
        Me.Show_ID_Cbx.Location = New System.Drawing.Point(211, 478)
        Me.Show_ID_Cbx.Name = "Show_ID_Cbx"
        Me.Show_ID_Cbx.Size = New System.Drawing.Size(110, 30)
        Me.Show_ID_Cbx.TabIndex = 45
        Me.Show_ID_Cbx.Text = "Show Account ID"
        Me.Show_ID_Cbx.UseVisualStyleBackColor = True
        '
        'AccNav_Pnl
        '
        Me.AccNav_Pnl.Controls.Add(Me.PlusMinus_Btm)
        Me.AccNav_Pnl.Controls.Add(Me.Up_Btm)
        Me.AccNav_Pnl.Controls.Add(Me.Down_Btm)
        Me.AccNav_Pnl.Controls.Add(Me.Delete_Btm)
        Me.AccNav_Pnl.Location = New System.Drawing.Point(3, 0)
        Me.AccNav_Pnl.Name = "AccNav_Pnl"
        Me.AccNav_Pnl.Size = New System.Drawing.Size(30, 525)
        Me.AccNav_Pnl.TabIndex = 44
        '
        'PlusMinus_Btm
        '
        Me.PlusMinus_Btm.BackgroundImage = CType(resources.GetObject("PlusMinus_Btm.BackgroundImage"), System.Drawing.Image)
        Me.PlusMinus_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PlusMinus_Btm.FlatAppearance.BorderSize = 0
        Me.PlusMinus_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.PlusMinus_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PlusMinus_Btm.Location = New System.Drawing.Point(2, 16)
        Me.PlusMinus_Btm.Name = "PlusMinus_Btm"
        Me.PlusMinus_Btm.Size = New System.Drawing.Size(22, 23)
        Me.PlusMinus_Btm.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.PlusMinus_Btm, "Expand/Collapse")
        Me.PlusMinus_Btm.UseVisualStyleBackColor = True
        '
        'Up_Btm
        '
        Me.Up_Btm.BackgroundImage = CType(resources.GetObject("Up_Btm.BackgroundImage"), System.Drawing.Image)
        Me.Up_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Up_Btm.FlatAppearance.BorderSize = 0
        Me.Up_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Up_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Up_Btm.Location = New System.Drawing.Point(3, 217)
        Me.Up_Btm.Name = "Up_Btm"
        Me.Up_Btm.Size = New System.Drawing.Size(21, 21)
        Me.Up_Btm.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.Up_Btm, "Move up")
        Me.Up_Btm.UseVisualStyleBackColor = True
        '
        'Down_Btm
        '
        Me.Down_Btm.BackgroundImage = CType(resources.GetObject("Down_Btm.BackgroundImage"), System.Drawing.Image)
        Me.Down_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Down_Btm.FlatAppearance.BorderSize = 0
        Me.Down_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Down_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Down_Btm.Location = New System.Drawing.Point(3, 248)
        Me.Down_Btm.Name = "Down_Btm"
        Me.Down_Btm.Size = New System.Drawing.Size(21, 23)
        Me.Down_Btm.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.Down_Btm, "Move down")
        Me.Down_Btm.UseVisualStyleBackColor = True
        '
        'Delete_Btm
        '
        Me.Delete_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Delete_Btm.FlatAppearance.BorderSize = 0
        Me.Delete_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.Delete_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Delete_Btm.Image = CType(resources.GetObject("Delete_Btm.Image"), System.Drawing.Image)
        Me.Delete_Btm.Location = New System.Drawing.Point(3, 284)
        Me.Delete_Btm.Name = "Delete_Btm"
        Me.Delete_Btm.Size = New System.Drawing.Size(21, 21)
        Me.Delete_Btm.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.Delete_Btm, "Delete")
        Me.Delete_Btm.UseVisualStyleBackColor = True
        '
        'Acc_TV
        '
        Me.Acc_TV.BackColor = System.Drawing.Color.Black
        Me.Acc_TV.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Acc_TV.ForeColor = System.Drawing.Color.White
        Me.Acc_TV.Indent = 17
        Me.Acc_TV.ItemHeight = 17
        Me.Acc_TV.LineColor = System.Drawing.Color.White
        Me.Acc_TV.Location = New System.Drawing.Point(34, 26)
        Me.Acc_TV.Name = "Acc_TV"
        Me.Acc_TV.Size = New System.Drawing.Size(303, 443)
        Me.Acc_TV.TabIndex = 43
        '
        'COAEntry_Pnl
        '
        Me.COAEntry_Pnl.BackColor = System.Drawing.Color.Transparent
        Me.COAEntry_Pnl.Controls.Add(Me.Profile_Txt)
        Me.COAEntry_Pnl.Controls.Add(Me.Profile_Lbl)
        Me.COAEntry_Pnl.Controls.Add(Me.COAControl_Tsp)
        Me.COAEntry_Pnl.Controls.Add(Me.Category_Txt)
        Me.COAEntry_Pnl.Controls.Add(Me.AccID_Txt)
        Me.COAEntry_Pnl.Controls.Add(Me.StatType_Lbl)
        Me.COAEntry_Pnl.Controls.Add(Me.Category_Lbl1)
        Me.COAEntry_Pnl.Controls.Add(Me.Account_Txt)
        Me.COAEntry_Pnl.Controls.Add(Me.Stat_Type_Lst)
        Me.COAEntry_Pnl.Controls.Add(Me.AccID_Lbl)
        Me.COAEntry_Pnl.Controls.Add(Me.LineType_Lbl)
        Me.COAEntry_Pnl.Controls.Add(Me.Parent_Lbl)
        Me.COAEntry_Pnl.Controls.Add(Me.Parent_Cbx)
        Me.COAEntry_Pnl.Controls.Add(Me.Account_Lbl)
        Me.COAEntry_Pnl.Controls.Add(Me.Type_Cbx)
        Me.COAEntry_Pnl.Controls.Add(Me.AccDesc_Lbl)
        Me.COAEntry_Pnl.Controls.Add(Me.AccDesc_Txt)
        Me.COAEntry_Pnl.Controls.Add(Me.ShapeContainer1)
        Me.COAEntry_Pnl.Location = New System.Drawing.Point(15, 10)
        Me.COAEntry_Pnl.Name = "COAEntry_Pnl"
        Me.COAEntry_Pnl.Size = New System.Drawing.Size(663, 350)
        Me.COAEntry_Pnl.TabIndex = 23
        '
        'Profile_Txt
        '
        Me.Profile_Txt.BackColor = System.Drawing.Color.Wheat
        Me.Profile_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Profile_Txt.ForeColor = System.Drawing.Color.Black
        Me.Profile_Txt.Location = New System.Drawing.Point(520, 237)
        Me.Profile_Txt.MaxLength = 75
        Me.Profile_Txt.Name = "Profile_Txt"
        Me.Profile_Txt.ReadOnly = True
        Me.Profile_Txt.Size = New System.Drawing.Size(114, 20)
        Me.Profile_Txt.TabIndex = 72
        Me.Profile_Txt.TabStop = False
        '
        'Profile_Lbl
        '
        Me.Profile_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Profile_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Profile_Lbl.ForeColor = System.Drawing.Color.White
        Me.Profile_Lbl.Location = New System.Drawing.Point(400, 237)
        Me.Profile_Lbl.Name = "Profile_Lbl"
        Me.Profile_Lbl.Size = New System.Drawing.Size(95, 20)
        Me.Profile_Lbl.TabIndex = 71
        Me.Profile_Lbl.Text = "Profile"
        Me.Profile_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'COAControl_Tsp
        '
        Me.COAControl_Tsp.AutoSize = False
        Me.COAControl_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.COAControl_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.COAControl_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.COAControl_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Cancel_Btm, Me.Save_Btm, Me.New_Btm, Me.Edit_Btm, Me.Delete_Btm2})
        Me.COAControl_Tsp.Location = New System.Drawing.Point(175, 294)
        Me.COAControl_Tsp.Name = "COAControl_Tsp"
        Me.COAControl_Tsp.Size = New System.Drawing.Size(459, 50)
        Me.COAControl_Tsp.TabIndex = 70
        Me.COAControl_Tsp.TabStop = True
        Me.COAControl_Tsp.Text = "ToolStrip1"
        '
        'Cancel_Btm
        '
        Me.Cancel_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Cancel_Btm.AutoSize = False
        Me.Cancel_Btm.BackColor = System.Drawing.Color.LightGray
        Me.Cancel_Btm.Enabled = False
        Me.Cancel_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cancel_Btm.ForeColor = System.Drawing.Color.Black
        Me.Cancel_Btm.Image = CType(resources.GetObject("Cancel_Btm.Image"), System.Drawing.Image)
        Me.Cancel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cancel_Btm.Margin = New System.Windows.Forms.Padding(3, 5, 5, 10)
        Me.Cancel_Btm.Name = "Cancel_Btm"
        Me.Cancel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Cancel_Btm.Text = "Cancel"
        Me.Cancel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Save_Btm
        '
        Me.Save_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Save_Btm.AutoSize = False
        Me.Save_Btm.BackColor = System.Drawing.Color.LightGray
        Me.Save_Btm.Enabled = False
        Me.Save_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Save_Btm.ForeColor = System.Drawing.Color.Black
        Me.Save_Btm.Image = CType(resources.GetObject("Save_Btm.Image"), System.Drawing.Image)
        Me.Save_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Save_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 10, 2)
        Me.Save_Btm.Name = "Save_Btm"
        Me.Save_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Save_Btm.Text = "Save"
        Me.Save_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'New_Btm
        '
        Me.New_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.New_Btm.AutoSize = False
        Me.New_Btm.BackColor = System.Drawing.Color.LightGray
        Me.New_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.New_Btm.ForeColor = System.Drawing.Color.Black
        Me.New_Btm.Image = CType(resources.GetObject("New_Btm.Image"), System.Drawing.Image)
        Me.New_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.New_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.New_Btm.Name = "New_Btm"
        Me.New_Btm.Size = New System.Drawing.Size(50, 35)
        Me.New_Btm.Text = "New"
        Me.New_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Edit_Btm
        '
        Me.Edit_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Edit_Btm.AutoSize = False
        Me.Edit_Btm.Enabled = False
        Me.Edit_Btm.Image = CType(resources.GetObject("Edit_Btm.Image"), System.Drawing.Image)
        Me.Edit_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Edit_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Edit_Btm.Margin = New System.Windows.Forms.Padding(3, 5, 5, 2)
        Me.Edit_Btm.Name = "Edit_Btm"
        Me.Edit_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Edit_Btm.Text = "&Edit"
        Me.Edit_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Delete_Btm2
        '
        Me.Delete_Btm2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Delete_Btm2.AutoSize = False
        Me.Delete_Btm2.Enabled = False
        Me.Delete_Btm2.Image = CType(resources.GetObject("Delete_Btm2.Image"), System.Drawing.Image)
        Me.Delete_Btm2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Delete_Btm2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Delete_Btm2.Margin = New System.Windows.Forms.Padding(3, 5, 5, 2)
        Me.Delete_Btm2.Name = "Delete_Btm2"
        Me.Delete_Btm2.Size = New System.Drawing.Size(50, 35)
        Me.Delete_Btm2.Text = "&Delete"
        Me.Delete_Btm2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Category_Txt
        '
        Me.Category_Txt.BackColor = System.Drawing.Color.Wheat
        Me.Category_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category_Txt.ForeColor = System.Drawing.Color.Black
        Me.Category_Txt.Location = New System.Drawing.Point(520, 199)
        Me.Category_Txt.MaxLength = 75
        Me.Category_Txt.Name = "Category_Txt"
        Me.Category_Txt.ReadOnly = True
        Me.Category_Txt.Size = New System.Drawing.Size(114, 20)
        Me.Category_Txt.TabIndex = 68
        Me.Category_Txt.TabStop = False
        '
        'AccID_Txt
        '
        Me.AccID_Txt.BackColor = System.Drawing.Color.Wheat
        Me.AccID_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccID_Txt.ForeColor = System.Drawing.Color.Black
        Me.AccID_Txt.Location = New System.Drawing.Point(175, 80)
        Me.AccID_Txt.MaxLength = 75
        Me.AccID_Txt.Name = "AccID_Txt"
        Me.AccID_Txt.ReadOnly = True
        Me.AccID_Txt.Size = New System.Drawing.Size(137, 20)
        Me.AccID_Txt.TabIndex = 67
        Me.AccID_Txt.TabStop = False
        '
        'StatType_Lbl
        '
        Me.StatType_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.StatType_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatType_Lbl.ForeColor = System.Drawing.Color.White
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
