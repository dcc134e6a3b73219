Partial Class RC_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Main_Pnl = New System.Windows.Forms.Panel()
        Me.Entry_Pnl = New System.Windows.Forms.Panel()
        Me.CashApplication_Pnl = New System.Windows.Forms.Panel()
        Me.Dr_Lbl = New System.Windows.Forms.Label()
        Me.GridCtr_Pnl = New System.Windows.Forms.Panel()
        Me.AutoApply_Btm = New System.Windows.Forms.Button()
        Me.Reset_Btm = New System.Windows.Forms.Button()
        Me.DG_Entry = New System.Windows.Forms.DataGridView()
        Me.Focus_Txt = New System.Windows.Forms.TextBox()
        Me.Details_Pnl = New System.Windows.Forms.Panel()
        Me.ReceiptDate_Dtp = New System.Windows.Forms.DateTimePicker()
        Me.ReceiptDate_Lbl = New System.Windows.Forms.Label()
        Me.ReceiptNo_Txt = New System.Windows.Forms.TextBox()
        Me.ReceiptNo_Lbl = New System.Windows.Forms.Label()
        Me.CustomerBank_Txt = New System.Windows.Forms.TextBox()
        Me.CustomerBank_Lbl = New System.Windows.Forms.Label()
        Me.ReceiptType_Lbl = New System.Windows.Forms.Label()
        Me.ReceiptType_Cbx = New System.Windows.Forms.ComboBox()
        Me.DueDate_Dtp = New System.Windows.Forms.DateTimePicker()
        Me.DueDate_Lbl = New System.Windows.Forms.Label()
        Me.CheckNo_Txt = New System.Windows.Forms.TextBox()
        Me.CheckNo_Lbl = New System.Windows.Forms.Label()
        Me.Control_Pnl = New System.Windows.Forms.Panel()
        Me.Trans_Pnl = New System.Windows.Forms.Panel()
        Me.TransID_Txt = New System.Windows.Forms.TextBox()
        Me.FindAccount_Btm = New System.Windows.Forms.Button()
        Me.FindCustomer_Btm = New System.Windows.Forms.Button()
        Me.Info_Pnl = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LastUpdated_Lbl = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CreatedBy_Lbl = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateCreated_Lbl = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Status_Lbl = New System.Windows.Forms.Label()
        Me.FindTrans_Btm = New System.Windows.Forms.Button()
        Me.Amount_Txt = New System.Windows.Forms.TextBox()
        Me.Amount_Lbl = New System.Windows.Forms.Label()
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
        Me.CashAcc_Lbl = New System.Windows.Forms.Label()
        Me.CashAcc_Cbx = New System.Windows.Forms.ComboBox()
        Me.TransDate_Lbl = New System.Windows.Forms.Label()
        Me.TransDate_Dtp = New System.Windows.Forms.DateTimePicker()
        Me.TransType_Lbl = New System.Windows.Forms.Label()
        Me.txtEdit = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Control_Stp = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.New_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Edit_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Delete_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Validate_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Save_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Cancel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Info_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Main_Pnl.SuspendLayout()
        Me.Entry_Pnl.SuspendLayout()
        Me.CashApplication_Pnl.SuspendLayout()
        Me.GridCtr_Pnl.SuspendLayout()
        CType(Me.DG_Entry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Details_Pnl.SuspendLayout()
        Me.Control_Pnl.SuspendLayout()
        Me.Trans_Pnl.SuspendLayout()
        Me.Info_Pnl.SuspendLayout()
        Me.TransNavigation_Pnl.SuspendLayout()
        Me.Control_Stp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main_Pnl
        '
        Me.Main_Pnl.BackColor = System.Drawing.Color.Lavender
        Me.Main_Pnl.Controls.Add(Me.Entry_Pnl)
        Me.Main_Pnl.Controls.Add(Me.TransType_Lbl)
        Me.Main_Pnl.Controls.Add(Me.txtEdit)
        Me.Main_Pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Pnl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Main_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1321, 743)
        Me.Main_Pnl.TabIndex = 79
        '
        'Entry_Pnl
        '
        Me.Entry_Pnl.BackColor = System.Drawing.Color.Lavender
        Me.Entry_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Entry_Pnl.Controls.Add(Me.CashApplication_Pnl)
        Me.Entry_Pnl.Controls.Add(Me.Details_Pnl)
        Me.Entry_Pnl.Controls.Add(Me.Control_Pnl)
        Me.Entry_Pnl.Location = New System.Drawing.Point(20, 70)
        Me.Entry_Pnl.Name = "Entry_Pnl"
        Me.Entry_Pnl.Size = New System.Drawing.Size(1265, 457)
        Me.Entry_Pnl.TabIndex = 0
        Me.Entry_Pnl.TabStop = True
        '
        'CashApplication_Pnl
        '
        Me.CashApplication_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CashApplication_Pnl.Controls.Add(Me.Dr_Lbl)
        Me.CashApplication_Pnl.Controls.Add(Me.GridCtr_Pnl)
        Me.CashApplication_Pnl.Controls.Add(Me.DG_Entry)
        Me.CashApplication_Pnl.Controls.Add(Me.Focus_Txt)
        Me.CashApplication_Pnl.Location = New System.Drawing.Point(420, 80)
        Me.CashApplication_Pnl.Name = "CashApplication_Pnl"
        Me.CashApplication_Pnl.Size = New System.Drawing.Size(845, 377)
        Me.CashApplication_Pnl.TabIndex = 16
        '
        'Dr_Lbl
        '
        Me.Dr_Lbl.AutoSize = True
        Me.Dr_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Dr_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dr_Lbl.ForeColor = System.Drawing.Color.DarkRed
        Me.Dr_Lbl.Location = New System.Drawing.Point(21, 13)
        Me.Dr_Lbl.Name = "Dr_Lbl"
        Me.Dr_Lbl.Size = New System.Drawing.Size(102, 13)
        Me.Dr_Lbl.TabIndex = 142
        Me.Dr_Lbl.Text = "Cash Application"
        Me.Dr_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridCtr_Pnl
        '
        Me.GridCtr_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridCtr_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridCtr_Pnl.Controls.Add(Me.AutoApply_Btm)
        Me.GridCtr_Pnl.Controls.Add(Me.Reset_Btm)
        Me.GridCtr_Pnl.Location = New System.Drawing.Point(768, 31)
        Me.GridCtr_Pnl.Name = "GridCtr_Pnl"
        Me.GridCtr_Pnl.Size = New System.Drawing.Size(60, 250)
        Me.GridCtr_Pnl.TabIndex = 104
        '
        'AutoApply_Btm
        '
        Me.AutoApply_Btm.BackColor = System.Drawing.Color.Transparent
        Me.AutoApply_Btm.Enabled = False
        Me.AutoApply_Btm.FlatAppearance.BorderSize = 0
        Me.AutoApply_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.AutoApply_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AutoApply_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoApply_Btm.ForeColor = System.Drawing.Color.Black
        Me.AutoApply_Btm.Image = My.Resources.Resources.table_select_column_16
        Me.AutoApply_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AutoApply_Btm.Location = New System.Drawing.Point(0, 0)
        Me.AutoApply_Btm.Name = "AutoApply_Btm"
        Me.AutoApply_Btm.Size = New System.Drawing.Size(58, 50)
        Me.AutoApply_Btm.TabIndex = 17
        Me.AutoApply_Btm.Text = "Auto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Apply"
        Me.AutoApply_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AutoApply_Btm.UseVisualStyleBackColor = False
        '
        'Reset_Btm
        '
        Me.Reset_Btm.BackColor = System.Drawing.Color.Transparent
        Me.Reset_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Reset_Btm.Enabled = False
        Me.Reset_Btm.FlatAppearance.BorderSize = 0
        Me.Reset_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Reset_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Reset_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reset_Btm.ForeColor = System.Drawing.Color.Black
        Me.Reset_Btm.Image = My.Resources.Resources.refresh_32
        Me.Reset_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Reset_Btm.Location = New System.Drawing.Point(0, 54)
        Me.Reset_Btm.Name = "Reset_Btm"
        Me.Reset_Btm.Size = New System.Drawing.Size(58, 50)
        Me.Reset_Btm.TabIndex = 18
        Me.Reset_Btm.Text = "Reset"
        Me.Reset_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Reset_Btm.UseVisualStyleBackColor = False
        '
        'DG_Entry
        '
        Me.DG_Entry.AllowUserToAddRows = False
        Me.DG_Entry.AllowUserToResizeRows = False
        Me.DG_Entry.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DG_Entry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DG_Entry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.DG_Entry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Entry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DG_Entry.ColumnHeadersHeight = 20
        Me.DG_Entry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Entry.DefaultCellStyle = DataGridViewCellStyle6
        Me.DG_Entry.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DG_Entry.Enabled = False
        Me.DG_Entry.GridColor = System.Drawing.Color.Silver
        Me.DG_Entry.Location = New System.Drawing.Point(17, 31)
        Me.DG_Entry.MultiSelect = False
        Me.DG_Entry.Name = "DG_Entry"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Entry.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DG_Entry.RowHeadersVisible = False
        Me.DG_Entry.RowHeadersWidth = 20
        Me.DG_Entry.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        Me.DG_Entry.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DG_Entry.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DG_Entry.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DG_Entry.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.DG_Entry.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DG_Entry.RowTemplate.Height = 23
        Me.DG_Entry.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Entry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DG_Entry.Size = New System.Drawing.Size(751, 250)
        Me.DG_Entry.TabIndex = 16
        '
        'Focus_Txt
        '
        Me.Focus_Txt.Location = New System.Drawing.Point(696, 95)
        Me.Focus_Txt.Name = "Focus_Txt"
        Me.Focus_Txt.Size = New System.Drawing.Size(55, 20)
        Me.Focus_Txt.TabIndex = 108
        Me.Focus_Txt.TabStop = False
        Me.Focus_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Details_Pnl
        '
        Me.Details_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Details_Pnl.Controls.Add(Me.ReceiptDate_Dtp)
        Me.Details_Pnl.Controls.Add(Me.ReceiptDate_Lbl)
        Me.Details_Pnl.Controls.Add(Me.ReceiptNo_Txt)
        Me.Details_Pnl.Controls.Add(Me.ReceiptNo_Lbl)
        Me.Details_Pnl.Controls.Add(Me.CustomerBank_Txt)
        Me.Details_Pnl.Controls.Add(Me.CustomerBank_Lbl)
        Me.Details_Pnl.Controls.Add(Me.ReceiptType_Lbl)
        Me.Details_Pnl.Controls.Add(Me.ReceiptType_Cbx)
        Me.Details_Pnl.Controls.Add(Me.DueDate_Dtp)
        Me.Details_Pnl.Controls.Add(Me.DueDate_Lbl)
        Me.Details_Pnl.Controls.Add(Me.CheckNo_Txt)
        Me.Details_Pnl.Controls.Add(Me.CheckNo_Lbl)
        Me.Details_Pnl.Location = New System.Drawing.Point(421, 0)
        Me.Details_Pnl.Name = "Details_Pnl"
        Me.Details_Pnl.Size = New System.Drawing.Size(845, 77)
        Me.Details_Pnl.TabIndex = 10
        Me.Details_Pnl.TabStop = True
        '
        'ReceiptDate_Dtp
        '
        Me.ReceiptDate_Dtp.Enabled = False
        Me.ReceiptDate_Dtp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ReceiptDate_Dtp.Location = New System.Drawing.Point(721, 8)
        Me.ReceiptDate_Dtp.Name = "ReceiptDate_Dtp"
        Me.ReceiptDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.ReceiptDate_Dtp.TabIndex = 12
        '
        'ReceiptDate_Lbl
        '
        Me.ReceiptDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.ReceiptDate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptDate_Lbl.ForeColor = System.Drawing.Color.Black
        Me.ReceiptDate_Lbl.Location = New System.Drawing.Point(599, 8)
        Me.ReceiptDate_Lbl.Name = "ReceiptDate_Lbl"
        Me.ReceiptDate_Lbl.Size = New System.Drawing.Size(109, 17)
        Me.ReceiptDate_Lbl.TabIndex = 107
        Me.ReceiptDate_Lbl.Text = "Receipt Date"
        Me.ReceiptDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ReceiptNo_Txt
        '
        Me.ReceiptNo_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ReceiptNo_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptNo_Txt.Location = New System.Drawing.Point(436, 9)
        Me.ReceiptNo_Txt.Name = "ReceiptNo_Txt"
        Me.ReceiptNo_Txt.Size = New System.Drawing.Size(109, 20)
        Me.ReceiptNo_Txt.TabIndex = 11
        '
        'ReceiptNo_Lbl
        '
        Me.ReceiptNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.ReceiptNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.ReceiptNo_Lbl.Location = New System.Drawing.Point(313, 9)
        Me.ReceiptNo_Lbl.Name = "ReceiptNo_Lbl"
        Me.ReceiptNo_Lbl.Size = New System.Drawing.Size(110, 17)
        Me.ReceiptNo_Lbl.TabIndex = 104
        Me.ReceiptNo_Lbl.Text = "Receipt No."
        Me.ReceiptNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustomerBank_Txt
        '
        Me.CustomerBank_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CustomerBank_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerBank_Txt.Location = New System.Drawing.Point(436, 44)
        Me.CustomerBank_Txt.Name = "CustomerBank_Txt"
        Me.CustomerBank_Txt.Size = New System.Drawing.Size(109, 20)
        Me.CustomerBank_Txt.TabIndex = 14
        '
        'CustomerBank_Lbl
        '
        Me.CustomerBank_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CustomerBank_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerBank_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CustomerBank_Lbl.Location = New System.Drawing.Point(313, 44)
        Me.CustomerBank_Lbl.Name = "CustomerBank_Lbl"
        Me.CustomerBank_Lbl.Size = New System.Drawing.Size(110, 17)
        Me.CustomerBank_Lbl.TabIndex = 101
        Me.CustomerBank_Lbl.Text = "Customer Bank"
        Me.CustomerBank_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ReceiptType_Lbl
        '
        Me.ReceiptType_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.ReceiptType_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptType_Lbl.ForeColor = System.Drawing.Color.Black
        Me.ReceiptType_Lbl.Location = New System.Drawing.Point(17, 8)
        Me.ReceiptType_Lbl.Name = "ReceiptType_Lbl"
        Me.ReceiptType_Lbl.Size = New System.Drawing.Size(110, 17)
        Me.ReceiptType_Lbl.TabIndex = 103
        Me.ReceiptType_Lbl.Text = "Receipt Type"
        Me.ReceiptType_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ReceiptType_Cbx
        '
        Me.ReceiptType_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ReceiptType_Cbx.Enabled = False
        Me.ReceiptType_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ReceiptType_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceiptType_Cbx.FormattingEnabled = True
        Me.ReceiptType_Cbx.Items.AddRange(New Object() {"Cheque", "Cash", "Transfer"})
        Me.ReceiptType_Cbx.Location = New System.Drawing.Point(138, 8)
        Me.ReceiptType_Cbx.Name = "ReceiptType_Cbx"
        Me.ReceiptType_Cbx.Size = New System.Drawing.Size(124, 21)
        Me.ReceiptType_Cbx.TabIndex = 10
        '
        'DueDate_Dtp
        '
        Me.DueDate_Dtp.Enabled = False
        Me.DueDate_Dtp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DueDate_Dtp.Location = New System.Drawing.Point(721, 44)
        Me.DueDate_Dtp.Name = "DueDate_Dtp"
        Me.DueDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.DueDate_Dtp.TabIndex = 15
        '
        'DueDate_Lbl
        '
        Me.DueDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.DueDate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DueDate_Lbl.ForeColor = System.Drawing.Color.Black
        Me.DueDate_Lbl.Location = New System.Drawing.Point(599, 44)
        Me.DueDate_Lbl.Name = "DueDate_Lbl"
        Me.DueDate_Lbl.Size = New System.Drawing.Size(109, 17)
        Me.DueDate_Lbl.TabIndex = 99
        Me.DueDate_Lbl.Text = "Due Date"
        Me.DueDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckNo_Txt
        '
        Me.CheckNo_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckNo_Txt.Location = New System.Drawing.Point(138, 44)
        Me.CheckNo_Txt.Name = "CheckNo_Txt"
        Me.CheckNo_Txt.ReadOnly = True
        Me.CheckNo_Txt.Size = New System.Drawing.Size(124, 20)
        Me.CheckNo_Txt.TabIndex = 13
        '
        'CheckNo_Lbl
        '
        Me.CheckNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CheckNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CheckNo_Lbl.Location = New System.Drawing.Point(17, 44)
        Me.CheckNo_Lbl.Name = "CheckNo_Lbl"
        Me.CheckNo_Lbl.Size = New System.Drawing.Size(110, 17)
        Me.CheckNo_Lbl.TabIndex = 97
        Me.CheckNo_Lbl.Text = "Check/Ref. #"
        Me.CheckNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Control_Pnl
        '
        Me.Control_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Control_Pnl.Controls.Add(Me.Trans_Pnl)
        Me.Control_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Control_Pnl.Name = "Control_Pnl"
        Me.Control_Pnl.Size = New System.Drawing.Size(417, 457)
        Me.Control_Pnl.TabIndex = 0
        Me.Control_Pnl.TabStop = True
        '
        'Trans_Pnl
        '
        Me.Trans_Pnl.Controls.Add(Me.TransID_Txt)
        Me.Trans_Pnl.Controls.Add(Me.FindAccount_Btm)
        Me.Trans_Pnl.Controls.Add(Me.FindCustomer_Btm)
        Me.Trans_Pnl.Controls.Add(Me.Info_Pnl)
        Me.Trans_Pnl.Controls.Add(Me.FindTrans_Btm)
        Me.Trans_Pnl.Controls.Add(Me.Amount_Txt)
        Me.Trans_Pnl.Controls.Add(Me.Amount_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.Transaction_ID)
        Me.Trans_Pnl.Controls.Add(Me.FiscalYear_Cbx)
        Me.Trans_Pnl.Controls.Add(Me.FiscalYear_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransNavigation_Pnl)
        Me.Trans_Pnl.Controls.Add(Me.TransDesc_Txt)
        Me.Trans_Pnl.Controls.Add(Me.TransDesc_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.Customer_Cbx)
        Me.Trans_Pnl.Controls.Add(Me.TransNo_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.Customer_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.CashAcc_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.CashAcc_Cbx)
        Me.Trans_Pnl.Controls.Add(Me.TransDate_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransDate_Dtp)
        Me.Trans_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Trans_Pnl.Name = "Trans_Pnl"
        Me.Trans_Pnl.Size = New System.Drawing.Size(417, 457)
        Me.Trans_Pnl.TabIndex = 0
        Me.Trans_Pnl.TabStop = True
        '
        'TransID_Txt
        '
        Me.TransID_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransID_Txt.Location = New System.Drawing.Point(142, 8)
        Me.TransID_Txt.Name = "TransID_Txt"
        Me.TransID_Txt.ReadOnly = True
        Me.TransID_Txt.Size = New System.Drawing.Size(100, 21)
        Me.TransID_Txt.TabIndex = 127
        Me.TransID_Txt.TabStop = False
        Me.TransID_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.FindAccount_Btm.Location = New System.Drawing.Point(366, 198)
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
        Me.FindCustomer_Btm.Location = New System.Drawing.Point(366, 163)
        Me.FindCustomer_Btm.Name = "FindCustomer_Btm"
        Me.FindCustomer_Btm.Size = New System.Drawing.Size(24, 24)
        Me.FindCustomer_Btm.TabIndex = 5
        Me.FindCustomer_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FindCustomer_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.FindCustomer_Btm, "Find Customer")
        Me.FindCustomer_Btm.UseVisualStyleBackColor = False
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
        Me.Info_Pnl.Size = New System.Drawing.Size(417, 95)
        Me.Info_Pnl.TabIndex = 124
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(21, 68)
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
        Me.LastUpdated_Lbl.Location = New System.Drawing.Point(142, 68)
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
        Me.Label6.Location = New System.Drawing.Point(21, 46)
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
        Me.CreatedBy_Lbl.Location = New System.Drawing.Point(142, 46)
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
        Me.Label1.Location = New System.Drawing.Point(21, 24)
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
        Me.DateCreated_Lbl.Location = New System.Drawing.Point(142, 24)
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
        Me.Status_Lbl.Size = New System.Drawing.Size(192, 17)
        Me.Status_Lbl.TabIndex = 121
        Me.Status_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.FindTrans_Btm.Location = New System.Drawing.Point(298, 90)
        Me.FindTrans_Btm.Name = "FindTrans_Btm"
        Me.FindTrans_Btm.Size = New System.Drawing.Size(24, 24)
        Me.FindTrans_Btm.TabIndex = 119
        Me.FindTrans_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FindTrans_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.FindTrans_Btm.UseVisualStyleBackColor = False
        '
        'Amount_Txt
        '
        Me.Amount_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Amount_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amount_Txt.Location = New System.Drawing.Point(142, 236)
        Me.Amount_Txt.Name = "Amount_Txt"
        Me.Amount_Txt.Size = New System.Drawing.Size(100, 20)
        Me.Amount_Txt.TabIndex = 8
        Me.Amount_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Amount_Lbl
        '
        Me.Amount_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Amount_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amount_Lbl.ForeColor = System.Drawing.Color.Black
        Me.Amount_Lbl.Location = New System.Drawing.Point(17, 236)
        Me.Amount_Lbl.Name = "Amount_Lbl"
        Me.Amount_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.Amount_Lbl.TabIndex = 118
        Me.Amount_Lbl.Text = "Amount"
        Me.Amount_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.FiscalYear_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Cbx.FormattingEnabled = True
        Me.FiscalYear_Cbx.Location = New System.Drawing.Point(142, 49)
        Me.FiscalYear_Cbx.Name = "FiscalYear_Cbx"
        Me.FiscalYear_Cbx.Size = New System.Drawing.Size(100, 21)
        Me.FiscalYear_Cbx.TabIndex = 114
        '
        'FiscalYear_Lbl
        '
        Me.FiscalYear_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.FiscalYear_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Lbl.ForeColor = System.Drawing.Color.Black
        Me.FiscalYear_Lbl.Location = New System.Drawing.Point(17, 49)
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
        Me.TransNavigation_Pnl.Location = New System.Drawing.Point(142, 90)
        Me.TransNavigation_Pnl.Name = "TransNavigation_Pnl"
        Me.TransNavigation_Pnl.Size = New System.Drawing.Size(150, 22)
        Me.TransNavigation_Pnl.TabIndex = 1
        '
        'TransNext_Btm
        '
        Me.TransNext_Btm.BackgroundImage = My.Resources.Resources.Button_Forward_16
        Me.TransNext_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TransNext_Btm.FlatAppearance.BorderSize = 0
        Me.TransNext_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.TransNext_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransNext_Btm.Location = New System.Drawing.Point(105, 0)
        Me.TransNext_Btm.Name = "TransNext_Btm"
        Me.TransNext_Btm.Size = New System.Drawing.Size(20, 20)
        Me.TransNext_Btm.TabIndex = 5
        Me.TransNext_Btm.TabStop = False
        Me.TransNext_Btm.UseVisualStyleBackColor = True
        '
        'TransLast_Btm
        '
        Me.TransLast_Btm.BackgroundImage = My.Resources.Resources.Button_Next_16
        Me.TransLast_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TransLast_Btm.FlatAppearance.BorderSize = 0
        Me.TransLast_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.TransLast_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransLast_Btm.Location = New System.Drawing.Point(127, 0)
        Me.TransLast_Btm.Name = "TransLast_Btm"
        Me.TransLast_Btm.Size = New System.Drawing.Size(20, 20)
        Me.TransLast_Btm.TabIndex = 4
        Me.TransLast_Btm.TabStop = False
        Me.TransLast_Btm.UseVisualStyleBackColor = True
        '
        'TransFirst_Btm
        '
        Me.TransFirst_Btm.BackgroundImage = My.Resources.Resources.Button_Previous_16
        Me.TransFirst_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TransFirst_Btm.FlatAppearance.BorderSize = 0
        Me.TransFirst_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.TransFirst_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransFirst_Btm.Location = New System.Drawing.Point(1, 0)
        Me.TransFirst_Btm.Name = "TransFirst_Btm"
        Me.TransFirst_Btm.Size = New System.Drawing.Size(20, 20)
        Me.TransFirst_Btm.TabIndex = 3
        Me.TransFirst_Btm.TabStop = False
        Me.TransFirst_Btm.UseVisualStyleBackColor = True
        '
        'TransPrevious_Btm
        '
        Me.TransPrevious_Btm.BackgroundImage = My.Resources.Resources.Button_Rewind_16
        Me.TransPrevious_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TransPrevious_Btm.FlatAppearance.BorderSize = 0
        Me.TransPrevious_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.TransPrevious_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransPrevious_Btm.Location = New System.Drawing.Point(23, 0)
        Me.TransPrevious_Btm.Name = "TransPrevious_Btm"
        Me.TransPrevious_Btm.Size = New System.Drawing.Size(20, 20)
        Me.TransPrevious_Btm.TabIndex = 2
        Me.TransPrevious_Btm.TabStop = False
        Me.TransPrevious_Btm.UseVisualStyleBackColor = True
        '
        'TransNo_Txt
        '
        Me.TransNo_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransNo_Txt.Location = New System.Drawing.Point(47, 0)
        Me.TransNo_Txt.Name = "TransNo_Txt"
        Me.TransNo_Txt.Size = New System.Drawing.Size(55, 20)
        Me.TransNo_Txt.TabIndex = 1
        Me.TransNo_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TransDesc_Txt
        '
        Me.TransDesc_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TransDesc_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDesc_Txt.Location = New System.Drawing.Point(142, 270)
        Me.TransDesc_Txt.Multiline = True
        Me.TransDesc_Txt.Name = "TransDesc_Txt"
        Me.TransDesc_Txt.Size = New System.Drawing.Size(212, 75)
        Me.TransDesc_Txt.TabIndex = 9
        '
        'TransDesc_Lbl
        '
        Me.TransDesc_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransDesc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDesc_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransDesc_Lbl.Location = New System.Drawing.Point(17, 270)
        Me.TransDesc_Lbl.Name = "TransDesc_Lbl"
        Me.TransDesc_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransDesc_Lbl.TabIndex = 85
        Me.TransDesc_Lbl.Text = "Description"
        Me.TransDesc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Customer_Cbx
        '
        Me.Customer_Cbx.Enabled = False
        Me.Customer_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Customer_Cbx.FormattingEnabled = True
        Me.Customer_Cbx.Location = New System.Drawing.Point(142, 166)
        Me.Customer_Cbx.Name = "Customer_Cbx"
        Me.Customer_Cbx.Size = New System.Drawing.Size(212, 21)
        Me.Customer_Cbx.TabIndex = 4
        '
        'TransNo_Lbl
        '
        Me.TransNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransNo_Lbl.Location = New System.Drawing.Point(17, 90)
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
        'CashAcc_Lbl
        '
        Me.CashAcc_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CashAcc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CashAcc_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CashAcc_Lbl.Location = New System.Drawing.Point(17, 201)
        Me.CashAcc_Lbl.Name = "CashAcc_Lbl"
        Me.CashAcc_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.CashAcc_Lbl.TabIndex = 81
        Me.CashAcc_Lbl.Text = "Cash Account"
        Me.CashAcc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CashAcc_Cbx
        '
        Me.CashAcc_Cbx.Enabled = False
        Me.CashAcc_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CashAcc_Cbx.FormattingEnabled = True
        Me.CashAcc_Cbx.Location = New System.Drawing.Point(142, 201)
        Me.CashAcc_Cbx.Name = "CashAcc_Cbx"
        Me.CashAcc_Cbx.Size = New System.Drawing.Size(212, 21)
        Me.CashAcc_Cbx.TabIndex = 6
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
        Me.TransDate_Dtp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TransDate_Dtp.Location = New System.Drawing.Point(142, 131)
        Me.TransDate_Dtp.Name = "TransDate_Dtp"
        Me.TransDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.TransDate_Dtp.TabIndex = 3
        '
        'TransType_Lbl
        '
        Me.TransType_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransType_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransType_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransType_Lbl.Location = New System.Drawing.Point(206, 20)
        Me.TransType_Lbl.Name = "TransType_Lbl"
        Me.TransType_Lbl.Size = New System.Drawing.Size(37, 19)
        Me.TransType_Lbl.TabIndex = 142
        Me.TransType_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtEdit
        '
        Me.txtEdit.Location = New System.Drawing.Point(1044, 3)
        Me.txtEdit.Name = "txtEdit"
        Me.txtEdit.Size = New System.Drawing.Size(51, 20)
        Me.txtEdit.TabIndex = 143
        Me.txtEdit.Visible = False
        '
        'Control_Stp
        '
        Me.Control_Stp.AutoSize = False
        Me.Control_Stp.BackColor = System.Drawing.Color.Silver
        Me.Control_Stp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Control_Stp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Control_Stp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.New_Btm, Me.Edit_Btm, Me.Delete_Btm, Me.Validate_Btm, Me.Save_Btm, Me.Cancel_Btm, Me.ProgressBar1, Me.ToolStripSeparator1, Me.Info_Btm})
        Me.Control_Stp.Location = New System.Drawing.Point(0, 0)
        Me.Control_Stp.Name = "Control_Stp"
        Me.Control_Stp.Size = New System.Drawing.Size(1321, 50)
        Me.Control_Stp.TabIndex = 83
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
        'RC_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1321, 743)
        Me.Controls.Add(Me.Control_Stp)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RC_Frm"
        Me.Text = "Receipt"
        Me.Main_Pnl.ResumeLayout(False)
        Me.Main_Pnl.PerformLayout()
        Me.Entry_Pnl.ResumeLayout(False)
        Me.CashApplication_Pnl.ResumeLayout(False)
        Me.CashApplication_Pnl.PerformLayout()
        Me.GridCtr_Pnl.ResumeLayout(False)
        CType(Me.DG_Entry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Details_Pnl.ResumeLayout(False)
        Me.Details_Pnl.PerformLayout()
        Me.Control_Pnl.ResumeLayout(False)
        Me.Trans_Pnl.ResumeLayout(False)
        Me.Trans_Pnl.PerformLayout()
        Me.Info_Pnl.ResumeLayout(False)
        Me.TransNavigation_Pnl.ResumeLayout(False)
        Me.TransNavigation_Pnl.PerformLayout()
        Me.Control_Stp.ResumeLayout(False)
        Me.Control_Stp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
