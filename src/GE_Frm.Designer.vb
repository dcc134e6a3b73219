Partial Class GE_Frm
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Main_Pnl = New System.Windows.Forms.Panel
        Me.txtEdit2 = New System.Windows.Forms.TextBox
        Me.Entry_Pnl = New System.Windows.Forms.Panel
        Me.Details_Pnl = New System.Windows.Forms.Panel
        Me.Total_Pnl = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.TotalCheck_Lbl = New System.Windows.Forms.Label
        Me.TotalCr_Lbl = New System.Windows.Forms.Label
        Me.TotalDr_Lbl = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PaymentDueDate_Dtp = New System.Windows.Forms.DateTimePicker
        Me.PaymentDueDate_Lbl = New System.Windows.Forms.Label
        Me.InvoiceDueDate_Dtp = New System.Windows.Forms.DateTimePicker
        Me.InvoiceDueDate_Lbl = New System.Windows.Forms.Label
        Me.CheckNo_Txt = New System.Windows.Forms.TextBox
        Me.ChcekNo_Lbl = New System.Windows.Forms.Label
        Me.InvoiceNo_Txt = New System.Windows.Forms.TextBox
        Me.InvoiceNo_Lbl = New System.Windows.Forms.Label
        Me.Trans_Pnl = New System.Windows.Forms.Panel
        Me.Info_Pnl = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Origin_Lbl = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LastUpdated_Lbl = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CreatedBy_Lbl = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateCreated_Lbl = New System.Windows.Forms.Label
        Me.TransID_Txt = New System.Windows.Forms.TextBox
        Me.FindTrans_Btm = New System.Windows.Forms.Button
        Me.TransNo_Lbl = New System.Windows.Forms.Label
        Me.FiscalYear_Lbl = New System.Windows.Forms.Label
        Me.TransNavigation_Pnl = New System.Windows.Forms.Panel
        Me.TransNext_Btm = New System.Windows.Forms.Button
        Me.TransLast_Btm = New System.Windows.Forms.Button
        Me.TransFirst_Btm = New System.Windows.Forms.Button
        Me.TransPrevious_Btm = New System.Windows.Forms.Button
        Me.TransNo_Txt = New System.Windows.Forms.TextBox
        Me.TransactionType_Lbl = New System.Windows.Forms.Label
        Me.TransactionType_Cbx = New System.Windows.Forms.ComboBox
        Me.FiscalYear_Cbx = New System.Windows.Forms.ComboBox
        Me.TransTypeInfo_Lbl = New System.Windows.Forms.Label
        Me.TransDate_Dtp = New System.Windows.Forms.DateTimePicker
        Me.TransID_Lbl = New System.Windows.Forms.Label
        Me.TransDate_Lbl = New System.Windows.Forms.Label
        Me.TransDesc_Txt = New System.Windows.Forms.TextBox
        Me.TransDesc_Lbl = New System.Windows.Forms.Label
        Me.Dr_Pnl = New System.Windows.Forms.Panel
        Me.Dr_Lbl = New System.Windows.Forms.Label
        Me.DrAccount_Lbl = New System.Windows.Forms.Label
        Me.GridCtr_Pnl = New System.Windows.Forms.Panel
        Me.SelectDrAcc_Btm = New System.Windows.Forms.Button
        Me.PLugDrDiff_Btm = New System.Windows.Forms.Button
        Me.ClearDrGrid_Btm = New System.Windows.Forms.Button
        Me.DeleteDrRow_Btm = New System.Windows.Forms.Button
        Me.Dr_Entry = New System.Windows.Forms.DataGridView
        Me.Cr_Pnl = New System.Windows.Forms.Panel
        Me.Cr_Lbl = New System.Windows.Forms.Label
        Me.CrAccount_Lbl = New System.Windows.Forms.Label
        Me.Cr_Entry = New System.Windows.Forms.DataGridView
        Me.GridCtr2_Pnl = New System.Windows.Forms.Panel
        Me.DeleteCrRow_Btm = New System.Windows.Forms.Button
        Me.ClearCrGrid_Btm = New System.Windows.Forms.Button
        Me.SelectCrAcc_Btm = New System.Windows.Forms.Button
        Me.PLugCrDiff_Btm = New System.Windows.Forms.Button
        Me.Control_Stp = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.New_Btm = New System.Windows.Forms.ToolStripButton
        Me.Edit_Btm = New System.Windows.Forms.ToolStripButton
        Me.Copy_Btm = New System.Windows.Forms.ToolStripButton
        Me.Validate_Btm = New System.Windows.Forms.ToolStripButton
        Me.Delete_Btm = New System.Windows.Forms.ToolStripButton
        Me.Save_Btm = New System.Windows.Forms.ToolStripButton
        Me.Cancel_Btm = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Info_Btm = New System.Windows.Forms.ToolStripButton
        Me.txtEdit = New System.Windows.Forms.TextBox
        Me.Focus_Txt = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Main_Pnl.SuspendLayout()
        Me.Entry_Pnl.SuspendLayout()
        Me.Details_Pnl.SuspendLayout()
        Me.Total_Pnl.SuspendLayout()
        Me.Trans_Pnl.SuspendLayout()
        Me.Info_Pnl.SuspendLayout()
        Me.TransNavigation_Pnl.SuspendLayout()
        Me.Dr_Pnl.SuspendLayout()
        Me.GridCtr_Pnl.SuspendLayout()
        CType(Me.Dr_Entry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Cr_Pnl.SuspendLayout()
        CType(Me.Cr_Entry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridCtr2_Pnl.SuspendLayout()
        Me.Control_Stp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main_Pnl
        '
        Me.Main_Pnl.BackColor = System.Drawing.Color.Lavender
        Me.Main_Pnl.Controls.Add(Me.txtEdit2)
        Me.Main_Pnl.Controls.Add(Me.Entry_Pnl)
        Me.Main_Pnl.Controls.Add(Me.Control_Stp)
        Me.Main_Pnl.Controls.Add(Me.txtEdit)
        Me.Main_Pnl.Controls.Add(Me.Focus_Txt)
        Me.Main_Pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1289, 596)
        Me.Main_Pnl.TabIndex = 1
        Me.Main_Pnl.TabStop = True
        '
        'txtEdit2
        '
        Me.txtEdit2.Location = New System.Drawing.Point(1267, 108)
        Me.txtEdit2.Name = "txtEdit2"
        Me.txtEdit2.Size = New System.Drawing.Size(51, 20)
        Me.txtEdit2.TabIndex = 80
        Me.txtEdit2.Visible = False
        '
        'Entry_Pnl
        '
        Me.Entry_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Entry_Pnl.Controls.Add(Me.Details_Pnl)
        Me.Entry_Pnl.Controls.Add(Me.Trans_Pnl)
        Me.Entry_Pnl.Controls.Add(Me.Dr_Pnl)
        Me.Entry_Pnl.Controls.Add(Me.Cr_Pnl)
        Me.Entry_Pnl.Location = New System.Drawing.Point(20, 70)
        Me.Entry_Pnl.Name = "Entry_Pnl"
        Me.Entry_Pnl.Size = New System.Drawing.Size(1175, 457)
        Me.Entry_Pnl.TabIndex = 0
        Me.Entry_Pnl.TabStop = True
        '
        'Details_Pnl
        '
        Me.Details_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Details_Pnl.Controls.Add(Me.Total_Pnl)
        Me.Details_Pnl.Controls.Add(Me.PaymentDueDate_Dtp)
        Me.Details_Pnl.Controls.Add(Me.PaymentDueDate_Lbl)
        Me.Details_Pnl.Controls.Add(Me.InvoiceDueDate_Dtp)
        Me.Details_Pnl.Controls.Add(Me.InvoiceDueDate_Lbl)
        Me.Details_Pnl.Controls.Add(Me.CheckNo_Txt)
        Me.Details_Pnl.Controls.Add(Me.ChcekNo_Lbl)
        Me.Details_Pnl.Controls.Add(Me.InvoiceNo_Txt)
        Me.Details_Pnl.Controls.Add(Me.InvoiceNo_Lbl)
        Me.Details_Pnl.Location = New System.Drawing.Point(420, 0)
        Me.Details_Pnl.Name = "Details_Pnl"
        Me.Details_Pnl.Size = New System.Drawing.Size(752, 67)
        Me.Details_Pnl.TabIndex = 6
        '
        'Total_Pnl
        '
        Me.Total_Pnl.BackColor = System.Drawing.Color.Khaki
        Me.Total_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Total_Pnl.Controls.Add(Me.Label7)
        Me.Total_Pnl.Controls.Add(Me.TotalCheck_Lbl)
        Me.Total_Pnl.Controls.Add(Me.TotalCr_Lbl)
        Me.Total_Pnl.Controls.Add(Me.TotalDr_Lbl)
        Me.Total_Pnl.Controls.Add(Me.Label3)
        Me.Total_Pnl.Controls.Add(Me.Label8)
        Me.Total_Pnl.Location = New System.Drawing.Point(551, 0)
        Me.Total_Pnl.Name = "Total_Pnl"
        Me.Total_Pnl.Size = New System.Drawing.Size(200, 61)
        Me.Total_Pnl.TabIndex = 147
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(5, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 17)
        Me.Label7.TabIndex = 142
        Me.Label7.Text = "Check"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TotalCheck_Lbl
        '
        Me.TotalCheck_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TotalCheck_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalCheck_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TotalCheck_Lbl.Location = New System.Drawing.Point(91, 38)
        Me.TotalCheck_Lbl.Name = "TotalCheck_Lbl"
        Me.TotalCheck_Lbl.Size = New System.Drawing.Size(95, 17)
        Me.TotalCheck_Lbl.TabIndex = 141
        Me.TotalCheck_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TotalCr_Lbl
        '
        Me.TotalCr_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TotalCr_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalCr_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TotalCr_Lbl.Location = New System.Drawing.Point(91, 20)
        Me.TotalCr_Lbl.Name = "TotalCr_Lbl"
        Me.TotalCr_Lbl.Size = New System.Drawing.Size(95, 17)
        Me.TotalCr_Lbl.TabIndex = 140
        Me.TotalCr_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TotalDr_Lbl
        '
        Me.TotalDr_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TotalDr_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalDr_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TotalDr_Lbl.Location = New System.Drawing.Point(91, 2)
        Me.TotalDr_Lbl.Name = "TotalDr_Lbl"
        Me.TotalDr_Lbl.Size = New System.Drawing.Size(95, 17)
        Me.TotalDr_Lbl.TabIndex = 138
        Me.TotalDr_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(5, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 17)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = "Total Credit:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(5, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 17)
        Me.Label8.TabIndex = 139
        Me.Label8.Text = "Total Debit:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PaymentDueDate_Dtp
        '
        Me.PaymentDueDate_Dtp.Enabled = False
        Me.PaymentDueDate_Dtp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentDueDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.PaymentDueDate_Dtp.Location = New System.Drawing.Point(427, 8)
        Me.PaymentDueDate_Dtp.Name = "PaymentDueDate_Dtp"
        Me.PaymentDueDate_Dtp.Size = New System.Drawing.Size(86, 20)
        Me.PaymentDueDate_Dtp.TabIndex = 8
        '
        'PaymentDueDate_Lbl
        '
        Me.PaymentDueDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.PaymentDueDate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PaymentDueDate_Lbl.ForeColor = System.Drawing.Color.Black
        Me.PaymentDueDate_Lbl.Location = New System.Drawing.Point(311, 8)
        Me.PaymentDueDate_Lbl.Name = "PaymentDueDate_Lbl"
        Me.PaymentDueDate_Lbl.Size = New System.Drawing.Size(105, 17)
        Me.PaymentDueDate_Lbl.TabIndex = 146
        Me.PaymentDueDate_Lbl.Text = "Payment Due Date"
        Me.PaymentDueDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InvoiceDueDate_Dtp
        '
        Me.InvoiceDueDate_Dtp.Enabled = False
        Me.InvoiceDueDate_Dtp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvoiceDueDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.InvoiceDueDate_Dtp.Location = New System.Drawing.Point(427, 37)
        Me.InvoiceDueDate_Dtp.Name = "InvoiceDueDate_Dtp"
        Me.InvoiceDueDate_Dtp.Size = New System.Drawing.Size(86, 20)
        Me.InvoiceDueDate_Dtp.TabIndex = 10
        '
        'InvoiceDueDate_Lbl
        '
        Me.InvoiceDueDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.InvoiceDueDate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvoiceDueDate_Lbl.ForeColor = System.Drawing.Color.Black
        Me.InvoiceDueDate_Lbl.Location = New System.Drawing.Point(311, 37)
        Me.InvoiceDueDate_Lbl.Name = "InvoiceDueDate_Lbl"
        Me.InvoiceDueDate_Lbl.Size = New System.Drawing.Size(105, 17)
        Me.InvoiceDueDate_Lbl.TabIndex = 144
        Me.InvoiceDueDate_Lbl.Text = "Invoice Due Date"
        Me.InvoiceDueDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckNo_Txt
        '
        Me.CheckNo_Txt.Location = New System.Drawing.Point(119, 8)
        Me.CheckNo_Txt.Name = "CheckNo_Txt"
        Me.CheckNo_Txt.ReadOnly = True
        Me.CheckNo_Txt.Size = New System.Drawing.Size(115, 20)
        Me.CheckNo_Txt.TabIndex = 7
        '
        'ChcekNo_Lbl
        '
        Me.ChcekNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.ChcekNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChcekNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.ChcekNo_Lbl.Location = New System.Drawing.Point(17, 8)
        Me.ChcekNo_Lbl.Name = "ChcekNo_Lbl"
        Me.ChcekNo_Lbl.Size = New System.Drawing.Size(88, 17)
        Me.ChcekNo_Lbl.TabIndex = 136
        Me.ChcekNo_Lbl.Text = "Check/Ref #"
        Me.ChcekNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InvoiceNo_Txt
        '
        Me.InvoiceNo_Txt.Location = New System.Drawing.Point(119, 37)
        Me.InvoiceNo_Txt.Name = "InvoiceNo_Txt"
        Me.InvoiceNo_Txt.ReadOnly = True
        Me.InvoiceNo_Txt.Size = New System.Drawing.Size(115, 20)
        Me.InvoiceNo_Txt.TabIndex = 9
        '
        'InvoiceNo_Lbl
        '
        Me.InvoiceNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.InvoiceNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvoiceNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.InvoiceNo_Lbl.Location = New System.Drawing.Point(17, 37)
        Me.InvoiceNo_Lbl.Name = "InvoiceNo_Lbl"
        Me.InvoiceNo_Lbl.Size = New System.Drawing.Size(88, 17)
        Me.InvoiceNo_Lbl.TabIndex = 134
        Me.InvoiceNo_Lbl.Text = "Invoice #"
        Me.InvoiceNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Trans_Pnl
        '
        Me.Trans_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Trans_Pnl.Controls.Add(Me.Info_Pnl)
        Me.Trans_Pnl.Controls.Add(Me.TransID_Txt)
        Me.Trans_Pnl.Controls.Add(Me.FindTrans_Btm)
        Me.Trans_Pnl.Controls.Add(Me.TransNo_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.FiscalYear_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransNavigation_Pnl)
        Me.Trans_Pnl.Controls.Add(Me.TransactionType_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransactionType_Cbx)
        Me.Trans_Pnl.Controls.Add(Me.FiscalYear_Cbx)
        Me.Trans_Pnl.Controls.Add(Me.TransTypeInfo_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransDate_Dtp)
        Me.Trans_Pnl.Controls.Add(Me.TransID_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransDate_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransDesc_Txt)
        Me.Trans_Pnl.Controls.Add(Me.TransDesc_Lbl)
        Me.Trans_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Trans_Pnl.Name = "Trans_Pnl"
        Me.Trans_Pnl.Size = New System.Drawing.Size(417, 457)
        Me.Trans_Pnl.TabIndex = 1
        Me.Trans_Pnl.TabStop = True
        '
        'Info_Pnl
        '
        Me.Info_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Info_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Info_Pnl.Controls.Add(Me.Label2)
        Me.Info_Pnl.Controls.Add(Me.Origin_Lbl)
        Me.Info_Pnl.Controls.Add(Me.Label5)
        Me.Info_Pnl.Controls.Add(Me.LastUpdated_Lbl)
        Me.Info_Pnl.Controls.Add(Me.Label6)
        Me.Info_Pnl.Controls.Add(Me.CreatedBy_Lbl)
        Me.Info_Pnl.Controls.Add(Me.Label1)
        Me.Info_Pnl.Controls.Add(Me.DateCreated_Lbl)
        Me.Info_Pnl.ForeColor = System.Drawing.Color.Blue
        Me.Info_Pnl.Location = New System.Drawing.Point(-1, 370)
        Me.Info_Pnl.Name = "Info_Pnl"
        Me.Info_Pnl.Size = New System.Drawing.Size(417, 85)
        Me.Info_Pnl.TabIndex = 130
        Me.Info_Pnl.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(21, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.TabIndex = 128
        Me.Label2.Text = "Origin:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Origin_Lbl
        '
        Me.Origin_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Origin_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Origin_Lbl.ForeColor = System.Drawing.Color.Black
        Me.Origin_Lbl.Location = New System.Drawing.Point(142, 2)
        Me.Origin_Lbl.Name = "Origin_Lbl"
        Me.Origin_Lbl.Size = New System.Drawing.Size(192, 14)
        Me.Origin_Lbl.TabIndex = 129
        Me.Origin_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(21, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 14)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "Last Updated:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LastUpdated_Lbl
        '
        Me.LastUpdated_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.LastUpdated_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LastUpdated_Lbl.ForeColor = System.Drawing.Color.Black
        Me.LastUpdated_Lbl.Location = New System.Drawing.Point(142, 65)
        Me.LastUpdated_Lbl.Name = "LastUpdated_Lbl"
        Me.LastUpdated_Lbl.Size = New System.Drawing.Size(192, 14)
        Me.LastUpdated_Lbl.TabIndex = 127
        Me.LastUpdated_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(21, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 14)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "Created By User:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CreatedBy_Lbl
        '
        Me.CreatedBy_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CreatedBy_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreatedBy_Lbl.ForeColor = System.Drawing.Color.Black
        Me.CreatedBy_Lbl.Location = New System.Drawing.Point(142, 44)
        Me.CreatedBy_Lbl.Name = "CreatedBy_Lbl"
        Me.CreatedBy_Lbl.Size = New System.Drawing.Size(192, 14)
        Me.CreatedBy_Lbl.TabIndex = 125
        Me.CreatedBy_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(21, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 14)
        Me.Label1.TabIndex = 122
        Me.Label1.Text = "Date Created:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateCreated_Lbl
        '
        Me.DateCreated_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.DateCreated_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateCreated_Lbl.ForeColor = System.Drawing.Color.Black
        Me.DateCreated_Lbl.Location = New System.Drawing.Point(142, 23)
        Me.DateCreated_Lbl.Name = "DateCreated_Lbl"
        Me.DateCreated_Lbl.Size = New System.Drawing.Size(192, 14)
        Me.DateCreated_Lbl.TabIndex = 123
        Me.DateCreated_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TransID_Txt
        '
        Me.TransID_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransID_Txt.Location = New System.Drawing.Point(152, 10)
        Me.TransID_Txt.Name = "TransID_Txt"
        Me.TransID_Txt.ReadOnly = True
        Me.TransID_Txt.Size = New System.Drawing.Size(100, 21)
        Me.TransID_Txt.TabIndex = 126
        Me.TransID_Txt.TabStop = False
        Me.TransID_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.FindTrans_Btm.Location = New System.Drawing.Point(308, 88)
        Me.FindTrans_Btm.Name = "FindTrans_Btm"
        Me.FindTrans_Btm.Size = New System.Drawing.Size(24, 24)
        Me.FindTrans_Btm.TabIndex = 2
        Me.FindTrans_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FindTrans_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.FindTrans_Btm, "Fnd Transaction")
        Me.FindTrans_Btm.UseVisualStyleBackColor = False
        '
        'TransNo_Lbl
        '
        Me.TransNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransNo_Lbl.Location = New System.Drawing.Point(17, 90)
        Me.TransNo_Lbl.Name = "TransNo_Lbl"
        Me.TransNo_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransNo_Lbl.TabIndex = 119
        Me.TransNo_Lbl.Text = "Transaction No."
        Me.TransNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FiscalYear_Lbl
        '
        Me.FiscalYear_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.FiscalYear_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Lbl.ForeColor = System.Drawing.Color.Black
        Me.FiscalYear_Lbl.Location = New System.Drawing.Point(17, 49)
        Me.FiscalYear_Lbl.Name = "FiscalYear_Lbl"
        Me.FiscalYear_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.FiscalYear_Lbl.TabIndex = 118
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
        Me.TransNavigation_Pnl.Location = New System.Drawing.Point(152, 90)
        Me.TransNavigation_Pnl.Name = "TransNavigation_Pnl"
        Me.TransNavigation_Pnl.Size = New System.Drawing.Size(150, 22)
        Me.TransNavigation_Pnl.TabIndex = 1
        Me.TransNavigation_Pnl.TabStop = True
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
        Me.ToolTip1.SetToolTip(Me.TransNo_Txt, "Press F2 to Find Transaction")
        '
        'TransactionType_Lbl
        '
        Me.TransactionType_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransactionType_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransactionType_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransactionType_Lbl.Location = New System.Drawing.Point(17, 179)
        Me.TransactionType_Lbl.Name = "TransactionType_Lbl"
        Me.TransactionType_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransactionType_Lbl.TabIndex = 128
        Me.TransactionType_Lbl.Text = "Transaction Type"
        Me.TransactionType_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TransactionType_Cbx
        '
        Me.TransactionType_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TransactionType_Cbx.Enabled = False
        Me.TransactionType_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TransactionType_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransactionType_Cbx.FormattingEnabled = True
        Me.TransactionType_Cbx.Items.AddRange(New Object() {"", "Depreciation", "Vendor Invoice", "Prepaid Expenses", "Accruals/Payables", "Wages Payable", "Income Tax", "Expenses Payment", "Expenses Paid by Shareholders", "Payment to Vendor", "Other Payments"})
        Me.TransactionType_Cbx.Location = New System.Drawing.Point(152, 179)
        Me.TransactionType_Cbx.Name = "TransactionType_Cbx"
        Me.TransactionType_Cbx.Size = New System.Drawing.Size(180, 21)
        Me.TransactionType_Cbx.TabIndex = 4
        '
        'FiscalYear_Cbx
        '
        Me.FiscalYear_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiscalYear_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiscalYear_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Cbx.FormattingEnabled = True
        Me.FiscalYear_Cbx.Location = New System.Drawing.Point(152, 49)
        Me.FiscalYear_Cbx.Name = "FiscalYear_Cbx"
        Me.FiscalYear_Cbx.Size = New System.Drawing.Size(100, 21)
        Me.FiscalYear_Cbx.TabIndex = 115
        '
        'TransTypeInfo_Lbl
        '
        Me.TransTypeInfo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransTypeInfo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransTypeInfo_Lbl.ForeColor = System.Drawing.Color.Teal
        Me.TransTypeInfo_Lbl.Location = New System.Drawing.Point(117, 206)
        Me.TransTypeInfo_Lbl.Name = "TransTypeInfo_Lbl"
        Me.TransTypeInfo_Lbl.Size = New System.Drawing.Size(250, 35)
        Me.TransTypeInfo_Lbl.TabIndex = 129
        Me.TransTypeInfo_Lbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TransDate_Dtp
        '
        Me.TransDate_Dtp.Enabled = False
        Me.TransDate_Dtp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TransDate_Dtp.Location = New System.Drawing.Point(152, 136)
        Me.TransDate_Dtp.Name = "TransDate_Dtp"
        Me.TransDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.TransDate_Dtp.TabIndex = 3
        '
        'TransID_Lbl
        '
        Me.TransID_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransID_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransID_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransID_Lbl.Location = New System.Drawing.Point(17, 10)
        Me.TransID_Lbl.Name = "TransID_Lbl"
        Me.TransID_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransID_Lbl.TabIndex = 58
        Me.TransID_Lbl.Text = "Transaction ID"
        Me.TransID_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TransDate_Lbl
        '
        Me.TransDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransDate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDate_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransDate_Lbl.Location = New System.Drawing.Point(17, 136)
        Me.TransDate_Lbl.Name = "TransDate_Lbl"
        Me.TransDate_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransDate_Lbl.TabIndex = 56
        Me.TransDate_Lbl.Text = "Transaction Date"
        Me.TransDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TransDesc_Txt
        '
        Me.TransDesc_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TransDesc_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDesc_Txt.ForeColor = System.Drawing.Color.Black
        Me.TransDesc_Txt.Location = New System.Drawing.Point(153, 252)
        Me.TransDesc_Txt.MaxLength = 255
        Me.TransDesc_Txt.Multiline = True
        Me.TransDesc_Txt.Name = "TransDesc_Txt"
        Me.TransDesc_Txt.ReadOnly = True
        Me.TransDesc_Txt.Size = New System.Drawing.Size(243, 86)
        Me.TransDesc_Txt.TabIndex = 5
        '
        'TransDesc_Lbl
        '
        Me.TransDesc_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransDesc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDesc_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransDesc_Lbl.Location = New System.Drawing.Point(17, 252)
        Me.TransDesc_Lbl.Name = "TransDesc_Lbl"
        Me.TransDesc_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransDesc_Lbl.TabIndex = 54
        Me.TransDesc_Lbl.Text = "Description"
        Me.TransDesc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dr_Pnl
        '
        Me.Dr_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Dr_Pnl.Controls.Add(Me.Dr_Lbl)
        Me.Dr_Pnl.Controls.Add(Me.DrAccount_Lbl)
        Me.Dr_Pnl.Controls.Add(Me.GridCtr_Pnl)
        Me.Dr_Pnl.Controls.Add(Me.Dr_Entry)
        Me.Dr_Pnl.Location = New System.Drawing.Point(420, 71)
        Me.Dr_Pnl.Name = "Dr_Pnl"
        Me.Dr_Pnl.Size = New System.Drawing.Size(752, 190)
        Me.Dr_Pnl.TabIndex = 11
        '
        'Dr_Lbl
        '
        Me.Dr_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Dr_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dr_Lbl.ForeColor = System.Drawing.Color.Red
        Me.Dr_Lbl.Location = New System.Drawing.Point(17, 8)
        Me.Dr_Lbl.Name = "Dr_Lbl"
        Me.Dr_Lbl.Size = New System.Drawing.Size(30, 12)
        Me.Dr_Lbl.TabIndex = 141
        Me.Dr_Lbl.Text = "Dr"
        Me.Dr_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DrAccount_Lbl
        '
        Me.DrAccount_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.DrAccount_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DrAccount_Lbl.ForeColor = System.Drawing.Color.Red
        Me.DrAccount_Lbl.Location = New System.Drawing.Point(50, 8)
        Me.DrAccount_Lbl.Name = "DrAccount_Lbl"
        Me.DrAccount_Lbl.Size = New System.Drawing.Size(412, 12)
        Me.DrAccount_Lbl.TabIndex = 140
        Me.DrAccount_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridCtr_Pnl
        '
        Me.GridCtr_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridCtr_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridCtr_Pnl.Controls.Add(Me.SelectDrAcc_Btm)
        Me.GridCtr_Pnl.Controls.Add(Me.PLugDrDiff_Btm)
        Me.GridCtr_Pnl.Controls.Add(Me.ClearDrGrid_Btm)
        Me.GridCtr_Pnl.Controls.Add(Me.DeleteDrRow_Btm)
        Me.GridCtr_Pnl.Enabled = False
        Me.GridCtr_Pnl.Location = New System.Drawing.Point(688, 23)
        Me.GridCtr_Pnl.Name = "GridCtr_Pnl"
        Me.GridCtr_Pnl.Size = New System.Drawing.Size(60, 162)
        Me.GridCtr_Pnl.TabIndex = 17
        '
        'SelectDrAcc_Btm
        '
        Me.SelectDrAcc_Btm.BackColor = System.Drawing.Color.Transparent
        Me.SelectDrAcc_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SelectDrAcc_Btm.Enabled = False
        Me.SelectDrAcc_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.SelectDrAcc_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SelectDrAcc_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SelectDrAcc_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectDrAcc_Btm.ForeColor = System.Drawing.Color.Black
        Me.SelectDrAcc_Btm.Image = My.Resources.Resources.zoom_selection_16
        Me.SelectDrAcc_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SelectDrAcc_Btm.Location = New System.Drawing.Point(0, 0)
        Me.SelectDrAcc_Btm.Name = "SelectDrAcc_Btm"
        Me.SelectDrAcc_Btm.Size = New System.Drawing.Size(58, 40)
        Me.SelectDrAcc_Btm.TabIndex = 12
        Me.SelectDrAcc_Btm.Text = "Select Acc."
        Me.SelectDrAcc_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SelectDrAcc_Btm.UseVisualStyleBackColor = False
        '
        'PLugDrDiff_Btm
        '
        Me.PLugDrDiff_Btm.BackColor = System.Drawing.Color.Transparent
        Me.PLugDrDiff_Btm.Enabled = False
        Me.PLugDrDiff_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.PLugDrDiff_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.PLugDrDiff_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PLugDrDiff_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLugDrDiff_Btm.ForeColor = System.Drawing.Color.Black
        Me.PLugDrDiff_Btm.Image = My.Resources.Resources.table_sum
        Me.PLugDrDiff_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.PLugDrDiff_Btm.Location = New System.Drawing.Point(0, 40)
        Me.PLugDrDiff_Btm.Name = "PLugDrDiff_Btm"
        Me.PLugDrDiff_Btm.Size = New System.Drawing.Size(58, 40)
        Me.PLugDrDiff_Btm.TabIndex = 13
        Me.PLugDrDiff_Btm.Text = "Plug Diff."
        Me.PLugDrDiff_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PLugDrDiff_Btm.UseVisualStyleBackColor = False
        '
        'ClearDrGrid_Btm
        '
        Me.ClearDrGrid_Btm.BackColor = System.Drawing.Color.Transparent
        Me.ClearDrGrid_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClearDrGrid_Btm.Enabled = False
        Me.ClearDrGrid_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.ClearDrGrid_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClearDrGrid_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearDrGrid_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearDrGrid_Btm.ForeColor = System.Drawing.Color.Black
        Me.ClearDrGrid_Btm.Image = My.Resources.Resources.edit_clear_22
        Me.ClearDrGrid_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ClearDrGrid_Btm.Location = New System.Drawing.Point(-1, 120)
        Me.ClearDrGrid_Btm.Name = "ClearDrGrid_Btm"
        Me.ClearDrGrid_Btm.Size = New System.Drawing.Size(58, 40)
        Me.ClearDrGrid_Btm.TabIndex = 15
        Me.ClearDrGrid_Btm.Text = "Clear Grid"
        Me.ClearDrGrid_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ClearDrGrid_Btm.UseVisualStyleBackColor = False
        '
        'DeleteDrRow_Btm
        '
        Me.DeleteDrRow_Btm.BackColor = System.Drawing.Color.Transparent
        Me.DeleteDrRow_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DeleteDrRow_Btm.Enabled = False
        Me.DeleteDrRow_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.DeleteDrRow_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DeleteDrRow_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DeleteDrRow_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteDrRow_Btm.ForeColor = System.Drawing.Color.Black
        Me.DeleteDrRow_Btm.Image = My.Resources.Resources.deletered16x16
        Me.DeleteDrRow_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DeleteDrRow_Btm.Location = New System.Drawing.Point(0, 80)
        Me.DeleteDrRow_Btm.Name = "DeleteDrRow_Btm"
        Me.DeleteDrRow_Btm.Size = New System.Drawing.Size(58, 40)
        Me.DeleteDrRow_Btm.TabIndex = 14
        Me.DeleteDrRow_Btm.Text = "Delete Row"
        Me.DeleteDrRow_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DeleteDrRow_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.DeleteDrRow_Btm.UseVisualStyleBackColor = False
        '
        'Dr_Entry
        '
        Me.Dr_Entry.AllowUserToAddRows = False
        Me.Dr_Entry.AllowUserToResizeColumns = False
        Me.Dr_Entry.AllowUserToResizeRows = False
        Me.Dr_Entry.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.Dr_Entry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Dr_Entry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.Dr_Entry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dr_Entry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Dr_Entry.ColumnHeadersHeight = 20
        Me.Dr_Entry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dr_Entry.DefaultCellStyle = DataGridViewCellStyle2
        Me.Dr_Entry.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Dr_Entry.GridColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Dr_Entry.Location = New System.Drawing.Point(14, 23)
        Me.Dr_Entry.MultiSelect = False
        Me.Dr_Entry.Name = "Dr_Entry"
        Me.Dr_Entry.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dr_Entry.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Dr_Entry.RowHeadersVisible = False
        Me.Dr_Entry.RowHeadersWidth = 20
        Me.Dr_Entry.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.Dr_Entry.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.Dr_Entry.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Dr_Entry.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.Dr_Entry.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.Dr_Entry.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.Dr_Entry.RowTemplate.Height = 20
        Me.Dr_Entry.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dr_Entry.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Dr_Entry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Dr_Entry.Size = New System.Drawing.Size(674, 162)
        Me.Dr_Entry.TabIndex = 11
        '
        'Cr_Pnl
        '
        Me.Cr_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Cr_Pnl.Controls.Add(Me.Cr_Lbl)
        Me.Cr_Pnl.Controls.Add(Me.CrAccount_Lbl)
        Me.Cr_Pnl.Controls.Add(Me.Cr_Entry)
        Me.Cr_Pnl.Controls.Add(Me.GridCtr2_Pnl)
        Me.Cr_Pnl.Location = New System.Drawing.Point(420, 261)
        Me.Cr_Pnl.Name = "Cr_Pnl"
        Me.Cr_Pnl.Size = New System.Drawing.Size(752, 193)
        Me.Cr_Pnl.TabIndex = 16
        '
        'Cr_Lbl
        '
        Me.Cr_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.Cr_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cr_Lbl.ForeColor = System.Drawing.Color.Blue
        Me.Cr_Lbl.Location = New System.Drawing.Point(17, 8)
        Me.Cr_Lbl.Name = "Cr_Lbl"
        Me.Cr_Lbl.Size = New System.Drawing.Size(30, 12)
        Me.Cr_Lbl.TabIndex = 140
        Me.Cr_Lbl.Text = "Cr"
        Me.Cr_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CrAccount_Lbl
        '
        Me.CrAccount_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CrAccount_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CrAccount_Lbl.ForeColor = System.Drawing.Color.Blue
        Me.CrAccount_Lbl.Location = New System.Drawing.Point(48, 8)
        Me.CrAccount_Lbl.Name = "CrAccount_Lbl"
        Me.CrAccount_Lbl.Size = New System.Drawing.Size(412, 12)
        Me.CrAccount_Lbl.TabIndex = 139
        Me.CrAccount_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cr_Entry
        '
        Me.Cr_Entry.AllowUserToAddRows = False
        Me.Cr_Entry.AllowUserToResizeColumns = False
        Me.Cr_Entry.AllowUserToResizeRows = False
        Me.Cr_Entry.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.Cr_Entry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cr_Entry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.Cr_Entry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cr_Entry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Cr_Entry.ColumnHeadersHeight = 20
        Me.Cr_Entry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cr_Entry.DefaultCellStyle = DataGridViewCellStyle6
        Me.Cr_Entry.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Cr_Entry.GridColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.Cr_Entry.Location = New System.Drawing.Point(14, 23)
        Me.Cr_Entry.MultiSelect = False
        Me.Cr_Entry.Name = "Cr_Entry"
        Me.Cr_Entry.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cr_Entry.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Cr_Entry.RowHeadersVisible = False
        Me.Cr_Entry.RowHeadersWidth = 20
        Me.Cr_Entry.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        Me.Cr_Entry.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.Cr_Entry.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Cr_Entry.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.Cr_Entry.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.Cr_Entry.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.Cr_Entry.RowTemplate.Height = 20
        Me.Cr_Entry.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cr_Entry.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Cr_Entry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Cr_Entry.Size = New System.Drawing.Size(674, 162)
        Me.Cr_Entry.TabIndex = 16
        '
        'GridCtr2_Pnl
        '
        Me.GridCtr2_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridCtr2_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridCtr2_Pnl.Controls.Add(Me.DeleteCrRow_Btm)
        Me.GridCtr2_Pnl.Controls.Add(Me.ClearCrGrid_Btm)
        Me.GridCtr2_Pnl.Controls.Add(Me.SelectCrAcc_Btm)
        Me.GridCtr2_Pnl.Controls.Add(Me.PLugCrDiff_Btm)
        Me.GridCtr2_Pnl.Enabled = False
        Me.GridCtr2_Pnl.Location = New System.Drawing.Point(688, 23)
        Me.GridCtr2_Pnl.Name = "GridCtr2_Pnl"
        Me.GridCtr2_Pnl.Size = New System.Drawing.Size(60, 162)
        Me.GridCtr2_Pnl.TabIndex = 12
        '
        'DeleteCrRow_Btm
        '
        Me.DeleteCrRow_Btm.BackColor = System.Drawing.Color.Transparent
        Me.DeleteCrRow_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DeleteCrRow_Btm.Enabled = False
        Me.DeleteCrRow_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.DeleteCrRow_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DeleteCrRow_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DeleteCrRow_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteCrRow_Btm.ForeColor = System.Drawing.Color.Black
        Me.DeleteCrRow_Btm.Image = My.Resources.Resources.deletered16x16
        Me.DeleteCrRow_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DeleteCrRow_Btm.Location = New System.Drawing.Point(0, 80)
        Me.DeleteCrRow_Btm.Name = "DeleteCrRow_Btm"
        Me.DeleteCrRow_Btm.Size = New System.Drawing.Size(58, 40)
        Me.DeleteCrRow_Btm.TabIndex = 19
        Me.DeleteCrRow_Btm.Text = "Delete Row"
        Me.DeleteCrRow_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DeleteCrRow_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.DeleteCrRow_Btm, "Delete Row")
        Me.DeleteCrRow_Btm.UseVisualStyleBackColor = False
        '
        'ClearCrGrid_Btm
        '
        Me.ClearCrGrid_Btm.BackColor = System.Drawing.Color.Transparent
        Me.ClearCrGrid_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClearCrGrid_Btm.Enabled = False
        Me.ClearCrGrid_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.ClearCrGrid_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClearCrGrid_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearCrGrid_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearCrGrid_Btm.ForeColor = System.Drawing.Color.Black
        Me.ClearCrGrid_Btm.Image = My.Resources.Resources.edit_clear_22
        Me.ClearCrGrid_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ClearCrGrid_Btm.Location = New System.Drawing.Point(0, 120)
        Me.ClearCrGrid_Btm.Name = "ClearCrGrid_Btm"
        Me.ClearCrGrid_Btm.Size = New System.Drawing.Size(58, 40)
        Me.ClearCrGrid_Btm.TabIndex = 20
        Me.ClearCrGrid_Btm.Text = "Clear Grid"
        Me.ClearCrGrid_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.ClearCrGrid_Btm, "Clear Grid")
        Me.ClearCrGrid_Btm.UseVisualStyleBackColor = False
        '
        'SelectCrAcc_Btm
        '
        Me.SelectCrAcc_Btm.BackColor = System.Drawing.Color.Transparent
        Me.SelectCrAcc_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SelectCrAcc_Btm.Enabled = False
        Me.SelectCrAcc_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.SelectCrAcc_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SelectCrAcc_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SelectCrAcc_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectCrAcc_Btm.ForeColor = System.Drawing.Color.Black
        Me.SelectCrAcc_Btm.Image = My.Resources.Resources.zoom_selection_16
        Me.SelectCrAcc_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SelectCrAcc_Btm.Location = New System.Drawing.Point(0, 0)
        Me.SelectCrAcc_Btm.Name = "SelectCrAcc_Btm"
        Me.SelectCrAcc_Btm.Size = New System.Drawing.Size(58, 40)
        Me.SelectCrAcc_Btm.TabIndex = 17
        Me.SelectCrAcc_Btm.Text = "Select Acc."
        Me.SelectCrAcc_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.SelectCrAcc_Btm, "Select Account")
        Me.SelectCrAcc_Btm.UseVisualStyleBackColor = False
        '
        'PLugCrDiff_Btm
        '
        Me.PLugCrDiff_Btm.BackColor = System.Drawing.Color.Transparent
        Me.PLugCrDiff_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PLugCrDiff_Btm.Enabled = False
        Me.PLugCrDiff_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.PLugCrDiff_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.PLugCrDiff_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PLugCrDiff_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLugCrDiff_Btm.ForeColor = System.Drawing.Color.Black
        Me.PLugCrDiff_Btm.Image = My.Resources.Resources.table_sum
        Me.PLugCrDiff_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.PLugCrDiff_Btm.Location = New System.Drawing.Point(0, 40)
        Me.PLugCrDiff_Btm.Name = "PLugCrDiff_Btm"
        Me.PLugCrDiff_Btm.Size = New System.Drawing.Size(58, 40)
        Me.PLugCrDiff_Btm.TabIndex = 18
        Me.PLugCrDiff_Btm.Text = "Plug Diff."
        Me.PLugCrDiff_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PLugCrDiff_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.PLugCrDiff_Btm, "Auto Populate Amount")
        Me.PLugCrDiff_Btm.UseVisualStyleBackColor = False
        '
        'Control_Stp
        '
        Me.Control_Stp.AutoSize = False
        Me.Control_Stp.BackColor = System.Drawing.Color.Silver
        Me.Control_Stp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Control_Stp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.New_Btm, Me.Edit_Btm, Me.Copy_Btm, Me.Validate_Btm, Me.Delete_Btm, Me.Save_Btm, Me.Cancel_Btm, Me.ToolStripSeparator1, Me.Info_Btm})
        Me.Control_Stp.Location = New System.Drawing.Point(0, 0)
        Me.Control_Stp.Name = "Control_Stp"
        Me.Control_Stp.Size = New System.Drawing.Size(1289, 50)
        Me.Control_Stp.TabIndex = 79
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
        'txtEdit
        '
        Me.txtEdit.Location = New System.Drawing.Point(1267, 82)
        Me.txtEdit.Name = "txtEdit"
        Me.txtEdit.Size = New System.Drawing.Size(51, 20)
        Me.txtEdit.TabIndex = 76
        Me.txtEdit.Visible = False
        '
        'Focus_Txt
        '
        Me.Focus_Txt.Location = New System.Drawing.Point(600, 272)
        Me.Focus_Txt.Name = "Focus_Txt"
        Me.Focus_Txt.Size = New System.Drawing.Size(55, 20)
        Me.Focus_Txt.TabIndex = 77
        Me.Focus_Txt.TabStop = False
        Me.Focus_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GE_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1289, 596)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GE_Frm"
        Me.Text = "Guided Entry"
        Me.Main_Pnl.ResumeLayout(False)
        Me.Main_Pnl.PerformLayout()
        Me.Entry_Pnl.ResumeLayout(False)
        Me.Details_Pnl.ResumeLayout(False)
        Me.Details_Pnl.PerformLayout()
        Me.Total_Pnl.ResumeLayout(False)
        Me.Trans_Pnl.ResumeLayout(False)
        Me.Trans_Pnl.PerformLayout()
        Me.Info_Pnl.ResumeLayout(False)
        Me.TransNavigation_Pnl.ResumeLayout(False)
        Me.TransNavigation_Pnl.PerformLayout()
        Me.Dr_Pnl.ResumeLayout(False)
        Me.GridCtr_Pnl.ResumeLayout(False)
        CType(Me.Dr_Entry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Cr_Pnl.ResumeLayout(False)
        CType(Me.Cr_Entry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridCtr2_Pnl.ResumeLayout(False)
        Me.Control_Stp.ResumeLayout(False)
        Me.Control_Stp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
