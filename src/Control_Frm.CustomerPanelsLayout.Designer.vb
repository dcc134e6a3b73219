Partial Class Control_Frm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Control_Frm))
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustAccount_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.Label6)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustType_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustParent_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustParent_Cbx)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustAccount_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustType_Cbx)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustAccDesc_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustAccDesc_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.ShapeContainer3)
        Me.CustomerEntry_Pnl.Location = New System.Drawing.Point(5, -2)
        Me.CustomerEntry_Pnl.Name = "CustomerEntry_Pnl"
        Me.CustomerEntry_Pnl.Size = New System.Drawing.Size(663, 450)
        Me.CustomerEntry_Pnl.TabIndex = 46
        '
        'CustControl_Tsp
        '
        Me.CustControl_Tsp.AutoSize = False
        Me.CustControl_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.CustControl_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.CustControl_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.CustControl_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustCancel_Btm, Me.CustSave_Btm, Me.CustNew_Btm, Me.CustEdit_Btm, Me.CustDelete_Btm2})
        Me.CustControl_Tsp.Location = New System.Drawing.Point(174, 393)
        Me.CustControl_Tsp.Name = "CustControl_Tsp"
        Me.CustControl_Tsp.Size = New System.Drawing.Size(459, 50)
        Me.CustControl_Tsp.TabIndex = 97
        Me.CustControl_Tsp.TabStop = True
        Me.CustControl_Tsp.Text = "ToolStrip1"
        '
        'CustCancel_Btm
        '
        Me.CustCancel_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CustCancel_Btm.AutoSize = False
        Me.CustCancel_Btm.BackColor = System.Drawing.Color.LightGray
        Me.CustCancel_Btm.Enabled = False
        Me.CustCancel_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CustCancel_Btm.ForeColor = System.Drawing.Color.Black
        Me.CustCancel_Btm.Image = CType(resources.GetObject("CustCancel_Btm.Image"), System.Drawing.Image)
        Me.CustCancel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CustCancel_Btm.Margin = New System.Windows.Forms.Padding(3, 5, 5, 10)
        Me.CustCancel_Btm.Name = "CustCancel_Btm"
        Me.CustCancel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.CustCancel_Btm.Text = "Cancel"
        Me.CustCancel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CustSave_Btm
        '
        Me.CustSave_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CustSave_Btm.AutoSize = False
        Me.CustSave_Btm.BackColor = System.Drawing.Color.LightGray
        Me.CustSave_Btm.Enabled = False
        Me.CustSave_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CustSave_Btm.ForeColor = System.Drawing.Color.Black
        Me.CustSave_Btm.Image = CType(resources.GetObject("CustSave_Btm.Image"), System.Drawing.Image)
        Me.CustSave_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CustSave_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 10, 2)
        Me.CustSave_Btm.Name = "CustSave_Btm"
        Me.CustSave_Btm.Size = New System.Drawing.Size(50, 35)
        Me.CustSave_Btm.Text = "Save"
        Me.CustSave_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CustNew_Btm
        '
        Me.CustNew_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CustNew_Btm.AutoSize = False
        Me.CustNew_Btm.BackColor = System.Drawing.Color.LightGray
        Me.CustNew_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CustNew_Btm.ForeColor = System.Drawing.Color.Black
        Me.CustNew_Btm.Image = CType(resources.GetObject("CustNew_Btm.Image"), System.Drawing.Image)
        Me.CustNew_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CustNew_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.CustNew_Btm.Name = "CustNew_Btm"
        Me.CustNew_Btm.Size = New System.Drawing.Size(50, 35)
        Me.CustNew_Btm.Text = "New"
        Me.CustNew_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CustEdit_Btm
        '
        Me.CustEdit_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CustEdit_Btm.AutoSize = False
        Me.CustEdit_Btm.Enabled = False
        Me.CustEdit_Btm.Image = CType(resources.GetObject("CustEdit_Btm.Image"), System.Drawing.Image)
        Me.CustEdit_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CustEdit_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CustEdit_Btm.Margin = New System.Windows.Forms.Padding(3, 5, 5, 2)
        Me.CustEdit_Btm.Name = "CustEdit_Btm"
        Me.CustEdit_Btm.Size = New System.Drawing.Size(50, 35)
        Me.CustEdit_Btm.Text = "&Edit"
        Me.CustEdit_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CustDelete_Btm2
        '
        Me.CustDelete_Btm2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CustDelete_Btm2.AutoSize = False
        Me.CustDelete_Btm2.Enabled = False
        Me.CustDelete_Btm2.Image = CType(resources.GetObject("CustDelete_Btm2.Image"), System.Drawing.Image)
        Me.CustDelete_Btm2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CustDelete_Btm2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CustDelete_Btm2.Margin = New System.Windows.Forms.Padding(3, 5, 5, 2)
        Me.CustDelete_Btm2.Name = "CustDelete_Btm2"
        Me.CustDelete_Btm2.Size = New System.Drawing.Size(50, 35)
        Me.CustDelete_Btm2.Text = "&Delete"
        Me.CustDelete_Btm2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CustFaxNo_Mdt
        '
        Me.CustFaxNo_Mdt.BackColor = System.Drawing.Color.Lavender
        Me.CustFaxNo_Mdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustFaxNo_Mdt.Location = New System.Drawing.Point(532, 333)
        Me.CustFaxNo_Mdt.Mask = "(999) 000-0000"
        Me.CustFaxNo_Mdt.Name = "CustFaxNo_Mdt"
        Me.CustFaxNo_Mdt.ReadOnly = True
        Me.CustFaxNo_Mdt.Size = New System.Drawing.Size(102, 20)
        Me.CustFaxNo_Mdt.TabIndex = 14
        '
        'CustFaxNo_Lbl
        '
        Me.CustFaxNo_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustFaxNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustFaxNo_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustFaxNo_Lbl.Location = New System.Drawing.Point(435, 333)
        Me.CustFaxNo_Lbl.Name = "CustFaxNo_Lbl"
        Me.CustFaxNo_Lbl.Size = New System.Drawing.Size(91, 20)
        Me.CustFaxNo_Lbl.TabIndex = 96
        Me.CustFaxNo_Lbl.Text = "Fax No."
        Me.CustFaxNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustPhoneNo_Mdt
        '
        Me.CustPhoneNo_Mdt.BackColor = System.Drawing.Color.Lavender
        Me.CustPhoneNo_Mdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustPhoneNo_Mdt.Location = New System.Drawing.Point(284, 334)
        Me.CustPhoneNo_Mdt.Mask = "(999) 000-0000"
        Me.CustPhoneNo_Mdt.Name = "CustPhoneNo_Mdt"
        Me.CustPhoneNo_Mdt.ReadOnly = True
        Me.CustPhoneNo_Mdt.Size = New System.Drawing.Size(102, 20)
        Me.CustPhoneNo_Mdt.TabIndex = 13
        '
        'CustPhoneNo_Lbl
        '
        Me.CustPhoneNo_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustPhoneNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustPhoneNo_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustPhoneNo_Lbl.Location = New System.Drawing.Point(169, 333)
        Me.CustPhoneNo_Lbl.Name = "CustPhoneNo_Lbl"
        Me.CustPhoneNo_Lbl.Size = New System.Drawing.Size(91, 20)
        Me.CustPhoneNo_Lbl.TabIndex = 95
        Me.CustPhoneNo_Lbl.Text = "Phone No."
        Me.CustPhoneNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustCountry_Txt
        '
        Me.CustCountry_Txt.BackColor = System.Drawing.Color.Lavender
        Me.CustCountry_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustCountry_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustCountry_Txt.Location = New System.Drawing.Point(284, 305)
        Me.CustCountry_Txt.MaxLength = 75
        Me.CustCountry_Txt.Name = "CustCountry_Txt"
        Me.CustCountry_Txt.ReadOnly = True
        Me.CustCountry_Txt.Size = New System.Drawing.Size(145, 20)
        Me.CustCountry_Txt.TabIndex = 12
        '
        'CustCountry_Lbl
        '
        Me.CustCountry_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustCountry_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustCountry_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustCountry_Lbl.Location = New System.Drawing.Point(169, 306)
        Me.CustCountry_Lbl.Name = "CustCountry_Lbl"
        Me.CustCountry_Lbl.Size = New System.Drawing.Size(95, 20)
        Me.CustCountry_Lbl.TabIndex = 80
        Me.CustCountry_Lbl.Text = "Country"
        Me.CustCountry_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustAddress_Lbl
        '
        Me.CustAddress_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustAddress_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustAddress_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustAddress_Lbl.Location = New System.Drawing.Point(24, 249)
        Me.CustAddress_Lbl.Name = "CustAddress_Lbl"
        Me.CustAddress_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CustAddress_Lbl.TabIndex = 79
        Me.CustAddress_Lbl.Text = "Address:"
        Me.CustAddress_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustZipCode_Txt
        '
        Me.CustZipCode_Txt.BackColor = System.Drawing.Color.Lavender
        Me.CustZipCode_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustZipCode_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustZipCode_Txt.Location = New System.Drawing.Point(532, 277)
        Me.CustZipCode_Txt.MaxLength = 75
        Me.CustZipCode_Txt.Name = "CustZipCode_Txt"
        Me.CustZipCode_Txt.ReadOnly = True
        Me.CustZipCode_Txt.Size = New System.Drawing.Size(102, 20)
        Me.CustZipCode_Txt.TabIndex = 11
        '
        'CustZipCode_Lbl
        '
        Me.CustZipCode_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustZipCode_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustZipCode_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustZipCode_Lbl.Location = New System.Drawing.Point(435, 277)
        Me.CustZipCode_Lbl.Name = "CustZipCode_Lbl"
        Me.CustZipCode_Lbl.Size = New System.Drawing.Size(91, 20)
        Me.CustZipCode_Lbl.TabIndex = 77
        Me.CustZipCode_Lbl.Text = "Zip/Postal Code"
        Me.CustZipCode_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustCity_Txt
        '
        Me.CustCity_Txt.BackColor = System.Drawing.Color.Lavender
        Me.CustCity_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustCity_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustCity_Txt.Location = New System.Drawing.Point(284, 277)
        Me.CustCity_Txt.MaxLength = 75
        Me.CustCity_Txt.Name = "CustCity_Txt"
        Me.CustCity_Txt.ReadOnly = True
        Me.CustCity_Txt.Size = New System.Drawing.Size(145, 20)
        Me.CustCity_Txt.TabIndex = 10
        '
        'CustCity_Lbl
        '
        Me.CustCity_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustCity_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustCity_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustCity_Lbl.Location = New System.Drawing.Point(169, 277)
        Me.CustCity_Lbl.Name = "CustCity_Lbl"
        Me.CustCity_Lbl.Size = New System.Drawing.Size(105, 20)
        Me.CustCity_Lbl.TabIndex = 75
        Me.CustCity_Lbl.Text = "City"
        Me.CustCity_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustStreet_Txt
        '
        Me.CustStreet_Txt.BackColor = System.Drawing.Color.Lavender
        Me.CustStreet_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustStreet_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustStreet_Txt.Location = New System.Drawing.Point(284, 249)
        Me.CustStreet_Txt.MaxLength = 255
        Me.CustStreet_Txt.Name = "CustStreet_Txt"
        Me.CustStreet_Txt.ReadOnly = True
        Me.CustStreet_Txt.Size = New System.Drawing.Size(349, 20)
        Me.CustStreet_Txt.TabIndex = 9
        '
        'CustStreet_Lbl
        '
        Me.CustStreet_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustStreet_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustStreet_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustStreet_Lbl.Location = New System.Drawing.Point(169, 249)
        Me.CustStreet_Lbl.Name = "CustStreet_Lbl"
        Me.CustStreet_Lbl.Size = New System.Drawing.Size(105, 20)
        Me.CustStreet_Lbl.TabIndex = 73
        Me.CustStreet_Lbl.Text = "No./Street"
        Me.CustStreet_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustomerID_Txt
        '
        Me.CustomerID_Txt.BackColor = System.Drawing.Color.Lavender
        Me.CustomerID_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerID_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustomerID_Txt.Location = New System.Drawing.Point(174, 187)
        Me.CustomerID_Txt.MaxLength = 75
        Me.CustomerID_Txt.Name = "CustomerID_Txt"
        Me.CustomerID_Txt.ReadOnly = True
        Me.CustomerID_Txt.Size = New System.Drawing.Size(257, 20)
        Me.CustomerID_Txt.TabIndex = 7
        '
        'CustomerID_Lbl
        '
        Me.CustomerID_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustomerID_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerID_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustomerID_Lbl.Location = New System.Drawing.Point(24, 187)
        Me.CustomerID_Lbl.Name = "CustomerID_Lbl"
        Me.CustomerID_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CustomerID_Lbl.TabIndex = 71
        Me.CustomerID_Lbl.Text = "Customer ID"
        Me.CustomerID_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustCompanyName_Txt
        '
        Me.CustCompanyName_Txt.BackColor = System.Drawing.Color.Lavender
        Me.CustCompanyName_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustCompanyName_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustCompanyName_Txt.Location = New System.Drawing.Point(174, 218)
        Me.CustCompanyName_Txt.MaxLength = 255
        Me.CustCompanyName_Txt.Name = "CustCompanyName_Txt"
        Me.CustCompanyName_Txt.ReadOnly = True
        Me.CustCompanyName_Txt.Size = New System.Drawing.Size(459, 20)
        Me.CustCompanyName_Txt.TabIndex = 8
        '
        'CustCompanyName_Lbl
        '
        Me.CustCompanyName_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustCompanyName_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustCompanyName_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustCompanyName_Lbl.Location = New System.Drawing.Point(24, 218)
        Me.CustCompanyName_Lbl.Name = "CustCompanyName_Lbl"
        Me.CustCompanyName_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CustCompanyName_Lbl.TabIndex = 69
        Me.CustCompanyName_Lbl.Text = "Company Name"
        Me.CustCompanyName_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustCategory_Txt
        '
        Me.CustCategory_Txt.BackColor = System.Drawing.Color.Wheat
        Me.CustCategory_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustCategory_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustCategory_Txt.Location = New System.Drawing.Point(519, 124)
        Me.CustCategory_Txt.MaxLength = 75
        Me.CustCategory_Txt.Name = "CustCategory_Txt"
        Me.CustCategory_Txt.ReadOnly = True
        Me.CustCategory_Txt.Size = New System.Drawing.Size(114, 20)
        Me.CustCategory_Txt.TabIndex = 68
        '
        'CustAccID_Txt
        '
        Me.CustAccID_Txt.BackColor = System.Drawing.Color.Wheat
        Me.CustAccID_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustAccID_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustAccID_Txt.Location = New System.Drawing.Point(174, 15)
        Me.CustAccID_Txt.MaxLength = 75
        Me.CustAccID_Txt.Name = "CustAccID_Txt"
        Me.CustAccID_Txt.ReadOnly = True
        Me.CustAccID_Txt.Size = New System.Drawing.Size(137, 20)
        Me.CustAccID_Txt.TabIndex = 2
        Me.CustAccID_Txt.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Lime
        Me.Label2.Location = New System.Drawing.Point(549, 365)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 21)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Saved"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(418, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 20)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Category"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustAccount_Txt
        '
        Me.CustAccount_Txt.BackColor = System.Drawing.Color.Lavender
        Me.CustAccount_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustAccount_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustAccount_Txt.Location = New System.Drawing.Point(174, 44)
        Me.CustAccount_Txt.MaxLength = 75
        Me.CustAccount_Txt.Name = "CustAccount_Txt"
        Me.CustAccount_Txt.ReadOnly = True
        Me.CustAccount_Txt.Size = New System.Drawing.Size(459, 20)
        Me.CustAccount_Txt.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(24, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 20)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Account ID"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustType_Lbl
        '
        Me.CustType_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustType_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustType_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustType_Lbl.Location = New System.Drawing.Point(24, 124)
        Me.CustType_Lbl.Name = "CustType_Lbl"
        Me.CustType_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CustType_Lbl.TabIndex = 34
        Me.CustType_Lbl.Text = "Line Type"
        Me.CustType_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustParent_Lbl
        '
        Me.CustParent_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustParent_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustParent_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustParent_Lbl.Location = New System.Drawing.Point(24, 156)
        Me.CustParent_Lbl.Name = "CustParent_Lbl"
        Me.CustParent_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CustParent_Lbl.TabIndex = 33
        Me.CustParent_Lbl.Text = "Customer Group"
        Me.CustParent_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustParent_Cbx
        '
        Me.CustParent_Cbx.BackColor = System.Drawing.Color.Lavender
        Me.CustParent_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustParent_Cbx.Enabled = False
        Me.CustParent_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustParent_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustParent_Cbx.ForeColor = System.Drawing.Color.Black
        Me.CustParent_Cbx.FormattingEnabled = True
        Me.CustParent_Cbx.Location = New System.Drawing.Point(174, 156)
        Me.CustParent_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.CustParent_Cbx.Name = "CustParent_Cbx"
        Me.CustParent_Cbx.Size = New System.Drawing.Size(257, 21)
        Me.CustParent_Cbx.TabIndex = 6
        '
        'CustAccount_Lbl
        '
        Me.CustAccount_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustAccount_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustAccount_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustAccount_Lbl.Location = New System.Drawing.Point(24, 44)
        Me.CustAccount_Lbl.Name = "CustAccount_Lbl"
        Me.CustAccount_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CustAccount_Lbl.TabIndex = 32
        Me.CustAccount_Lbl.Text = "Account Name"
        Me.CustAccount_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustType_Cbx
        '
        Me.CustType_Cbx.BackColor = System.Drawing.Color.Lavender
        Me.CustType_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustType_Cbx.Enabled = False
        Me.CustType_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustType_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustType_Cbx.ForeColor = System.Drawing.Color.Black
        Me.CustType_Cbx.FormattingEnabled = True
        Me.CustType_Cbx.Items.AddRange(New Object() {"Account", "Group"})
        Me.CustType_Cbx.Location = New System.Drawing.Point(174, 124)
        Me.CustType_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.CustType_Cbx.Name = "CustType_Cbx"
        Me.CustType_Cbx.Size = New System.Drawing.Size(140, 21)
        Me.CustType_Cbx.TabIndex = 5
        '
        'CustAccDesc_Lbl
        '
        Me.CustAccDesc_Lbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustAccDesc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustAccDesc_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustAccDesc_Lbl.Location = New System.Drawing.Point(24, 74)
        Me.CustAccDesc_Lbl.Name = "CustAccDesc_Lbl"
        Me.CustAccDesc_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.CustAccDesc_Lbl.TabIndex = 42
        Me.CustAccDesc_Lbl.Text = "Description"
        Me.CustAccDesc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustAccDesc_Txt
        '
        Me.CustAccDesc_Txt.BackColor = System.Drawing.Color.Lavender
        Me.CustAccDesc_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustAccDesc_Txt.ForeColor = System.Drawing.Color.Black
        Me.CustAccDesc_Txt.Location = New System.Drawing.Point(174, 74)
        Me.CustAccDesc_Txt.MaxLength = 255
        Me.CustAccDesc_Txt.Multiline = True
        Me.CustAccDesc_Txt.Name = "CustAccDesc_Txt"
        Me.CustAccDesc_Txt.ReadOnly = True
        Me.CustAccDesc_Txt.Size = New System.Drawing.Size(459, 40)
        Me.CustAccDesc_Txt.TabIndex = 4
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LightIndicator_Osp2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(663, 450)
        Me.ShapeContainer3.TabIndex = 81
        Me.ShapeContainer3.TabStop = False
        '
        'LightIndicator_Osp2
        '
        Me.LightIndicator_Osp2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.LightIndicator_Osp2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.LightIndicator_Osp2.Enabled = False
        Me.LightIndicator_Osp2.Location = New System.Drawing.Point(323, 15)
        Me.LightIndicator_Osp2.Name = "LightIndicator_Osp2"
        Me.LightIndicator_Osp2.Size = New System.Drawing.Size(18, 18)
        '
        'CustTV_Pnl
        '
        Me.CustTV_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CustTV_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CustTV_Pnl.Controls.Add(Me.CustomerImport_Btm)
        Me.CustTV_Pnl.Controls.Add(Me.AccCustExportToExcel_Btm)
        Me.CustTV_Pnl.Controls.Add(Me.ShowCustID_Cbx)
        Me.CustTV_Pnl.Controls.Add(Me.CustTVNav_Pnl)
        Me.CustTV_Pnl.Controls.Add(Me.Cust_TV)
        Me.CustTV_Pnl.Location = New System.Drawing.Point(708, 24)
        Me.CustTV_Pnl.Name = "CustTV_Pnl"
        Me.CustTV_Pnl.Size = New System.Drawing.Size(339, 517)
        Me.CustTV_Pnl.TabIndex = 45
        '
        'CustomerImport_Btm
        '
        Me.CustomerImport_Btm.BackColor = System.Drawing.Color.Transparent
        Me.CustomerImport_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.CustomerImport_Btm.FlatAppearance.BorderSize = 0
        Me.CustomerImport_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.CustomerImport_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustomerImport_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomerImport_Btm.ForeColor = System.Drawing.Color.White
        Me.CustomerImport_Btm.Location = New System.Drawing.Point(110, 476)
        Me.CustomerImport_Btm.Name = "CustomerImport_Btm"
        Me.CustomerImport_Btm.Size = New System.Drawing.Size(96, 25)
        Me.CustomerImport_Btm.TabIndex = 45
        Me.CustomerImport_Btm.Text = "Import Customers"
        Me.CustomerImport_Btm.UseVisualStyleBackColor = False
        '
        'AccCustExportToExcel_Btm
        '
        Me.AccCustExportToExcel_Btm.AutoSize = True
        Me.AccCustExportToExcel_Btm.BackColor = System.Drawing.Color.Transparent
        Me.AccCustExportToExcel_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.AccCustExportToExcel_Btm.FlatAppearance.BorderSize = 0
        Me.AccCustExportToExcel_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.AccCustExportToExcel_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AccCustExportToExcel_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccCustExportToExcel_Btm.ForeColor = System.Drawing.Color.White
        Me.AccCustExportToExcel_Btm.Location = New System.Drawing.Point(11, 476)
        Me.AccCustExportToExcel_Btm.Name = "AccCustExportToExcel_Btm"
        Me.AccCustExportToExcel_Btm.Size = New System.Drawing.Size(88, 25)
        Me.AccCustExportToExcel_Btm.TabIndex = 19
        Me.AccCustExportToExcel_Btm.Text = "Export to Excel"
        Me.AccCustExportToExcel_Btm.UseVisualStyleBackColor = False
        '
        'ShowCustID_Cbx
        '
        Me.ShowCustID_Cbx.ForeColor = System.Drawing.Color.White
        Me.ShowCustID_Cbx.Location = New System.Drawing.Point(217, 476)
        Me.ShowCustID_Cbx.Name = "ShowCustID_Cbx"
        Me.ShowCustID_Cbx.Size = New System.Drawing.Size(110, 25)
        Me.ShowCustID_Cbx.TabIndex = 18
        Me.ShowCustID_Cbx.Text = "Show Account ID"
        Me.ShowCustID_Cbx.UseVisualStyleBackColor = True
        '
        'CustTVNav_Pnl
        '
        Me.CustTVNav_Pnl.Controls.Add(Me.CustPlusMinus_Btm)
        Me.CustTVNav_Pnl.Controls.Add(Me.CustUp_Btm)
        Me.CustTVNav_Pnl.Controls.Add(Me.CustDown_Btm)
        Me.CustTVNav_Pnl.Controls.Add(Me.CustDelete_Btm)
        Me.CustTVNav_Pnl.Location = New System.Drawing.Point(3, 0)
        Me.CustTVNav_Pnl.Name = "CustTVNav_Pnl"
        Me.CustTVNav_Pnl.Size = New System.Drawing.Size(30, 510)
        Me.CustTVNav_Pnl.TabIndex = 44
        '
        'CustPlusMinus_Btm
        '
        Me.CustPlusMinus_Btm.BackgroundImage = CType(resources.GetObject("CustPlusMinus_Btm.BackgroundImage"), System.Drawing.Image)
        Me.CustPlusMinus_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CustPlusMinus_Btm.FlatAppearance.BorderSize = 0
        Me.CustPlusMinus_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.PowderBlue
        Me.CustPlusMinus_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustPlusMinus_Btm.Location = New System.Drawing.Point(2, 9)
        Me.CustPlusMinus_Btm.Name = "CustPlusMinus_Btm"
        Me.CustPlusMinus_Btm.Size = New System.Drawing.Size(22, 23)
        Me.CustPlusMinus_Btm.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.CustPlusMinus_Btm, "Expand/Collapse")
        Me.CustPlusMinus_Btm.UseVisualStyleBackColor = True
        '
        'CustUp_Btm
        '
        Me.CustUp_Btm.BackgroundImage = CType(resources.GetObject("CustUp_Btm.BackgroundImage"), System.Drawing.Image)
        Me.CustUp_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CustUp_Btm.FlatAppearance.BorderSize = 0
        Me.CustUp_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.CustUp_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustUp_Btm.Location = New System.Drawing.Point(3, 230)
        Me.CustUp_Btm.Name = "CustUp_Btm"
        Me.CustUp_Btm.Size = New System.Drawing.Size(21, 23)
        Me.CustUp_Btm.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.CustUp_Btm, "Move up")
        Me.CustUp_Btm.UseVisualStyleBackColor = True
        Me.CustUp_Btm.Visible = False
        '
        'CustDown_Btm
        '
        Me.CustDown_Btm.BackgroundImage = CType(resources.GetObject("CustDown_Btm.BackgroundImage"), System.Drawing.Image)
        Me.CustDown_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CustDown_Btm.FlatAppearance.BorderSize = 0
        Me.CustDown_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.CustDown_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustDown_Btm.Location = New System.Drawing.Point(3, 261)
        Me.CustDown_Btm.Name = "CustDown_Btm"
        Me.CustDown_Btm.Size = New System.Drawing.Size(21, 23)
        Me.CustDown_Btm.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.CustDown_Btm, "Move down")
        Me.CustDown_Btm.UseVisualStyleBackColor = True
        Me.CustDown_Btm.Visible = False
        '
        'CustDelete_Btm
        '
        Me.CustDelete_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CustDelete_Btm.FlatAppearance.BorderSize = 0
        Me.CustDelete_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.CustDelete_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustDelete_Btm.Image = CType(resources.GetObject("CustDelete_Btm.Image"), System.Drawing.Image)
        Me.CustDelete_Btm.Location = New System.Drawing.Point(3, 297)
        Me.CustDelete_Btm.Name = "CustDelete_Btm"
        Me.CustDelete_Btm.Size = New System.Drawing.Size(21, 23)
        Me.CustDelete_Btm.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.CustDelete_Btm, "Delete")
        Me.CustDelete_Btm.UseVisualStyleBackColor = True
        Me.CustDelete_Btm.Visible = False
        '
        'Cust_TV
        '
        Me.Cust_TV.BackColor = System.Drawing.Color.Black
        Me.Cust_TV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cust_TV.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cust_TV.ForeColor = System.Drawing.Color.White
        Me.Cust_TV.Indent = 17
        Me.Cust_TV.ItemHeight = 17
        Me.Cust_TV.LineColor = System.Drawing.Color.White
        Me.Cust_TV.Location = New System.Drawing.Point(29, 20)
        Me.Cust_TV.Name = "Cust_TV"
        Me.Cust_TV.Size = New System.Drawing.Size(303, 446)
        Me.Cust_TV.TabIndex = 1
        '
        'ImportCust_Pnl
        '
        Me.ImportCust_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ImportCust_Pnl.Controls.Add(Me.ImportCustInput_Pnl)
        Me.ImportCust_Pnl.Controls.Add(Me.ImportCustTV_Pnl)
        Me.ImportCust_Pnl.Location = New System.Drawing.Point(1215, 509)
        Me.ImportCust_Pnl.Name = "ImportCust_Pnl"
        Me.ImportCust_Pnl.Size = New System.Drawing.Size(1055, 569)
        Me.ImportCust_Pnl.TabIndex = 35
        Me.ImportCust_Pnl.Visible = False
        '
        'ImportCustInput_Pnl
        '
        Me.ImportCustInput_Pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ImportCustInput_Pnl.Controls.Add(Me.CustRecordsPerc_Lbl)
        Me.ImportCustInput_Pnl.Controls.Add(Me.CustUploadReset_Btm)
        Me.ImportCustInput_Pnl.Controls.Add(Me.CustUploadInfo_Txt)
        Me.ImportCustInput_Pnl.Controls.Add(Me.Label4)
        Me.ImportCustInput_Pnl.Controls.Add(Me.UploadFile_Btm)
        Me.ImportCustInput_Pnl.Controls.Add(Me.CustImportParent_Lbk)
        Me.ImportCustInput_Pnl.Controls.Add(Me.CustImportBrowse_Btm)
        Me.ImportCustInput_Pnl.Controls.Add(Me.CustImportParent_Cbx)
        Me.ImportCustInput_Pnl.Controls.Add(Me.CustUploadPath_Txt)
        Me.ImportCustInput_Pnl.Controls.Add(Me.CustUploadPath_Lbl)
        Me.ImportCustInput_Pnl.Controls.Add(Me.UploadAcc_Btm)
        Me.ImportCustInput_Pnl.Location = New System.Drawing.Point(20, 10)
        Me.ImportCustInput_Pnl.Name = "ImportCustInput_Pnl"
        Me.ImportCustInput_Pnl.Size = New System.Drawing.Size(747, 514)
        Me.ImportCustInput_Pnl.TabIndex = 53
        '
        'CustRecordsPerc_Lbl
        '
        Me.CustRecordsPerc_Lbl.BackColor = System.Drawing.Color.Black
        Me.CustRecordsPerc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustRecordsPerc_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustRecordsPerc_Lbl.Location = New System.Drawing.Point(617, 430)
        Me.CustRecordsPerc_Lbl.Name = "CustRecordsPerc_Lbl"
        Me.CustRecordsPerc_Lbl.Size = New System.Drawing.Size(46, 23)
        Me.CustRecordsPerc_Lbl.TabIndex = 50
        Me.CustRecordsPerc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CustUploadReset_Btm
        '
        Me.CustUploadReset_Btm.BackColor = System.Drawing.Color.Silver
        Me.CustUploadReset_Btm.FlatAppearance.BorderSize = 0
        Me.CustUploadReset_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.CustUploadReset_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustUploadReset_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustUploadReset_Btm.ForeColor = System.Drawing.Color.Black
        Me.CustUploadReset_Btm.Image = CType(resources.GetObject("CustUploadReset_Btm.Image"), System.Drawing.Image)
        Me.CustUploadReset_Btm.Location = New System.Drawing.Point(259, 350)
        Me.CustUploadReset_Btm.Name = "CustUploadReset_Btm"
        Me.CustUploadReset_Btm.Size = New System.Drawing.Size(65, 35)
        Me.CustUploadReset_Btm.TabIndex = 52
        Me.CustUploadReset_Btm.Text = "&Reset"
        Me.CustUploadReset_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.CustUploadReset_Btm.UseVisualStyleBackColor = False
        '
        'CustUploadInfo_Txt
        '
        Me.CustUploadInfo_Txt.BackColor = System.Drawing.Color.Black
        Me.CustUploadInfo_Txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustUploadInfo_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustUploadInfo_Txt.ForeColor = System.Drawing.Color.White
        Me.CustUploadInfo_Txt.Location = New System.Drawing.Point(30, 418)
        Me.CustUploadInfo_Txt.Multiline = True
        Me.CustUploadInfo_Txt.Name = "CustUploadInfo_Txt"
        Me.CustUploadInfo_Txt.ReadOnly = True
        Me.CustUploadInfo_Txt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CustUploadInfo_Txt.Size = New System.Drawing.Size(670, 91)
        Me.CustUploadInfo_Txt.TabIndex = 51
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label4.Location = New System.Drawing.Point(15, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(659, 123)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'UploadFile_Btm
        '
        Me.UploadFile_Btm.BackColor = System.Drawing.Color.Silver
        Me.UploadFile_Btm.FlatAppearance.BorderSize = 0
        Me.UploadFile_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.UploadFile_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UploadFile_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UploadFile_Btm.ForeColor = System.Drawing.Color.Black
        Me.UploadFile_Btm.Location = New System.Drawing.Point(146, 176)
        Me.UploadFile_Btm.Name = "UploadFile_Btm"
        Me.UploadFile_Btm.Size = New System.Drawing.Size(99, 34)
        Me.UploadFile_Btm.TabIndex = 3
        Me.UploadFile_Btm.Text = "&Open Upload File"
        Me.UploadFile_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.UploadFile_Btm.UseVisualStyleBackColor = False
        '
        'CustImportParent_Lbk
        '
        Me.CustImportParent_Lbk.BackColor = System.Drawing.Color.Transparent
        Me.CustImportParent_Lbk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustImportParent_Lbk.ForeColor = System.Drawing.Color.White
        Me.CustImportParent_Lbk.Location = New System.Drawing.Point(20, 244)
        Me.CustImportParent_Lbk.Name = "CustImportParent_Lbk"
        Me.CustImportParent_Lbk.Size = New System.Drawing.Size(110, 20)
        Me.CustImportParent_Lbk.TabIndex = 48
        Me.CustImportParent_Lbk.Text = "Customer Group"
        Me.CustImportParent_Lbk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CustImportBrowse_Btm
        '
        Me.CustImportBrowse_Btm.BackColor = System.Drawing.Color.Silver
        Me.CustImportBrowse_Btm.FlatAppearance.BorderSize = 0
        Me.CustImportBrowse_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.CustImportBrowse_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustImportBrowse_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustImportBrowse_Btm.ForeColor = System.Drawing.Color.Black
        Me.CustImportBrowse_Btm.Location = New System.Drawing.Point(416, 300)
        Me.CustImportBrowse_Btm.Name = "CustImportBrowse_Btm"
        Me.CustImportBrowse_Btm.Size = New System.Drawing.Size(56, 20)
        Me.CustImportBrowse_Btm.TabIndex = 4
        Me.CustImportBrowse_Btm.Text = "Browse"
        Me.CustImportBrowse_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CustImportBrowse_Btm.UseVisualStyleBackColor = False
        '
        'CustImportParent_Cbx
        '
        Me.CustImportParent_Cbx.BackColor = System.Drawing.Color.White
        Me.CustImportParent_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CustImportParent_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CustImportParent_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustImportParent_Cbx.ForeColor = System.Drawing.Color.Black
        Me.CustImportParent_Cbx.FormattingEnabled = True
        Me.CustImportParent_Cbx.Location = New System.Drawing.Point(146, 244)
        Me.CustImportParent_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.CustImportParent_Cbx.Name = "CustImportParent_Cbx"
        Me.CustImportParent_Cbx.Size = New System.Drawing.Size(270, 21)
        Me.CustImportParent_Cbx.TabIndex = 47
        '
        'CustUploadPath_Txt
        '
        Me.CustUploadPath_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustUploadPath_Txt.Location = New System.Drawing.Point(146, 300)
        Me.CustUploadPath_Txt.Name = "CustUploadPath_Txt"
        Me.CustUploadPath_Txt.ReadOnly = True
        Me.CustUploadPath_Txt.Size = New System.Drawing.Size(270, 20)
        Me.CustUploadPath_Txt.TabIndex = 5
        '
        'CustUploadPath_Lbl
        '
        Me.CustUploadPath_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustUploadPath_Lbl.ForeColor = System.Drawing.Color.White
        Me.CustUploadPath_Lbl.Location = New System.Drawing.Point(20, 302)
        Me.CustUploadPath_Lbl.Name = "CustUploadPath_Lbl"
        Me.CustUploadPath_Lbl.Size = New System.Drawing.Size(110, 20)
        Me.CustUploadPath_Lbl.TabIndex = 33
        Me.CustUploadPath_Lbl.Text = "Upload Accounts:"
        '
        'UploadAcc_Btm
        '
        Me.UploadAcc_Btm.BackColor = System.Drawing.Color.Silver
        Me.UploadAcc_Btm.FlatAppearance.BorderSize = 0
        Me.UploadAcc_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.UploadAcc_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UploadAcc_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UploadAcc_Btm.ForeColor = System.Drawing.Color.Black
        Me.UploadAcc_Btm.Image = CType(resources.GetObject("UploadAcc_Btm.Image"), System.Drawing.Image)
        Me.UploadAcc_Btm.Location = New System.Drawing.Point(343, 350)
        Me.UploadAcc_Btm.Name = "UploadAcc_Btm"
        Me.UploadAcc_Btm.Size = New System.Drawing.Size(65, 35)
        Me.UploadAcc_Btm.TabIndex = 35
        Me.UploadAcc_Btm.Text = "&Upload"
        Me.UploadAcc_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.UploadAcc_Btm.UseVisualStyleBackColor = False
        '
        'ImportCustTV_Pnl
        '
        Me.ImportCustTV_Pnl.BackColor = System.Drawing.Color.Transparent
        Me.ImportCustTV_Pnl.Controls.Add(Me.Show_CustImportID_Cbx)
        Me.ImportCustTV_Pnl.Controls.Add(Me.ImportCust_TV)
        Me.ImportCustTV_Pnl.Location = New System.Drawing.Point(773, 20)
        Me.ImportCustTV_Pnl.Name = "ImportCustTV_Pnl"
        Me.ImportCustTV_Pnl.Size = New System.Drawing.Size(303, 469)
        Me.ImportCustTV_Pnl.TabIndex = 46
        '
        'Show_CustImportID_Cbx
        '
        Me.Show_CustImportID_Cbx.AutoSize = True
        Me.Show_CustImportID_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Show_CustImportID_Cbx.ForeColor = System.Drawing.Color.White
        Me.Show_CustImportID_Cbx.Location = New System.Drawing.Point(16, 338)
        Me.Show_CustImportID_Cbx.Name = "Show_CustImportID_Cbx"
        Me.Show_CustImportID_Cbx.Size = New System.Drawing.Size(110, 17)
        Me.Show_CustImportID_Cbx.TabIndex = 45
        Me.Show_CustImportID_Cbx.Text = "Show Account ID"
        Me.Show_CustImportID_Cbx.UseVisualStyleBackColor = True
        '
        'ImportCust_TV
        '
        Me.ImportCust_TV.BackColor = System.Drawing.Color.Black
        Me.ImportCust_TV.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportCust_TV.ForeColor = System.Drawing.Color.White
        Me.ImportCust_TV.Indent = 17
        Me.ImportCust_TV.ItemHeight = 17
        Me.ImportCust_TV.LineColor = System.Drawing.Color.White
        Me.ImportCust_TV.Location = New System.Drawing.Point(0, 3)
        Me.ImportCust_TV.Name = "ImportCust_TV"
        Me.ImportCust_TV.Size = New System.Drawing.Size(300, 469)
        Me.ImportCust_TV.TabIndex = 43
        '
        'MainMenu_Pnl
        '
        Me.MainMenu_Pnl.BackColor = System.Drawing.Color.Black
        Me.MainMenu_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MainMenu_Pnl.Controls.Add(Me.Options_Pnl)
        Me.MainMenu_Pnl.Controls.Add(Me.Tools_Pnl)
        Me.MainMenu_Pnl.Controls.Add(Me.Accounts_Pnl)
        Me.MainMenu_Pnl.Controls.Add(Me.Imports_Pnl)
        Me.MainMenu_Pnl.Controls.Add(Me.InitialSetup_Pnl)
        Me.MainMenu_Pnl.Controls.Add(Me.First_Pnl)
        Me.MainMenu_Pnl.Location = New System.Drawing.Point(20, 24)
        Me.MainMenu_Pnl.Name = "MainMenu_Pnl"
        Me.MainMenu_Pnl.Size = New System.Drawing.Size(299, 701)
        Me.MainMenu_Pnl.TabIndex = 22
        '
        'Options_Pnl
        '
        Me.Options_Pnl.BackColor = System.Drawing.Color.Black
        Me.Options_Pnl.Controls.Add(Me.OptionsReports_Btm)
        Me.Options_Pnl.Controls.Add(Me.OptionsOther_Btm)
        Me.Options_Pnl.Controls.Add(Me.OptionsEntries_Btm)
        Me.Options_Pnl.Location = New System.Drawing.Point(266, 448)
        Me.Options_Pnl.Name = "Options_Pnl"
        Me.Options_Pnl.Size = New System.Drawing.Size(266, 655)
        Me.Options_Pnl.TabIndex = 35
        Me.Options_Pnl.Visible = False
        '
        'OptionsReports_Btm
        '
        Me.OptionsReports_Btm.AutoSize = True
        Me.OptionsReports_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.OptionsReports_Btm.FlatAppearance.BorderSize = 0
        Me.OptionsReports_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.OptionsReports_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptionsReports_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsReports_Btm.ForeColor = System.Drawing.Color.White
        Me.OptionsReports_Btm.Image = CType(resources.GetObject("OptionsReports_Btm.Image"), System.Drawing.Image)
        Me.OptionsReports_Btm.Location = New System.Drawing.Point(0, 100)
        Me.OptionsReports_Btm.Name = "OptionsReports_Btm"
        Me.OptionsReports_Btm.Size = New System.Drawing.Size(260, 100)
        Me.OptionsReports_Btm.TabIndex = 1
        Me.OptionsReports_Btm.TabStop = False
        Me.OptionsReports_Btm.Text = "Reports"
        Me.OptionsReports_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OptionsReports_Btm.UseVisualStyleBackColor = True
        '
        'OptionsOther_Btm
        '
        Me.OptionsOther_Btm.AutoSize = True
        Me.OptionsOther_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.OptionsOther_Btm.FlatAppearance.BorderSize = 0
        Me.OptionsOther_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.OptionsOther_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptionsOther_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsOther_Btm.ForeColor = System.Drawing.Color.White
        Me.OptionsOther_Btm.Image = My.Resources.Resources.applications_other_32
        Me.OptionsOther_Btm.Location = New System.Drawing.Point(0, 200)
        Me.OptionsOther_Btm.Name = "OptionsOther_Btm"
        Me.OptionsOther_Btm.Size = New System.Drawing.Size(260, 100)
        Me.OptionsOther_Btm.TabIndex = 2
        Me.OptionsOther_Btm.Text = "Other"
        Me.OptionsOther_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OptionsOther_Btm.UseVisualStyleBackColor = True
        '
        'OptionsEntries_Btm
        '
        Me.OptionsEntries_Btm.AutoSize = True
        Me.OptionsEntries_Btm.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.OptionsEntries_Btm.FlatAppearance.BorderSize = 0
        Me.OptionsEntries_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.OptionsEntries_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptionsEntries_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptionsEntries_Btm.ForeColor = System.Drawing.Color.White
        Me.OptionsEntries_Btm.Image = CType(resources.GetObject("OptionsEntries_Btm.Image"), System.Drawing.Image)
        Me.OptionsEntries_Btm.Location = New System.Drawing.Point(0, 0)
        Me.OptionsEntries_Btm.Name = "OptionsEntries_Btm"
        Me.OptionsEntries_Btm.Size = New System.Drawing.Size(260, 100)
        Me.OptionsEntries_Btm.TabIndex = 0
        Me.OptionsEntries_Btm.Text = "Entries"
        Me.OptionsEntries_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OptionsEntries_Btm.UseVisualStyleBackColor = True
        '
        'Imports_Pnl
        '
        Me.Imports_Pnl.BackColor = System.Drawing.Color.Black
        Me.Imports_Pnl.Controls.Add(Me.OB_Btm)
        Me.Imports_Pnl.Controls.Add(Me.ImportCustAcc_Btm)
        Me.Imports_Pnl.Location = New System.Drawing.Point(269, 448)
        Me.Imports_Pnl.Name = "Imports_Pnl"
        Me.Imports_Pnl.Size = New System.Drawing.Size(260, 457)
        Me.Imports_Pnl.TabIndex = 34
        Me.Imports_Pnl.Visible = False
        '
        'OB_Btm
        '
        Me.OB_Btm.AutoSize = True
        Me.OB_Btm.FlatAppearance.BorderSize = 0
        Me.OB_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.OB_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OB_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OB_Btm.ForeColor = System.Drawing.Color.White
        Me.OB_Btm.Image = CType(resources.GetObject("OB_Btm.Image"), System.Drawing.Image)
        Me.OB_Btm.Location = New System.Drawing.Point(0, 100)
        Me.OB_Btm.Name = "OB_Btm"
        Me.OB_Btm.Size = New System.Drawing.Size(260, 100)
        Me.OB_Btm.TabIndex = 5
        Me.OB_Btm.TabStop = False
        Me.OB_Btm.Text = "Import Opening Balances"
        Me.OB_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OB_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.OB_Btm.UseVisualStyleBackColor = True
        '
        'ImportCustAcc_Btm
        '
        Me.ImportCustAcc_Btm.FlatAppearance.BorderSize = 0
        Me.ImportCustAcc_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.ImportCustAcc_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImportCustAcc_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportCustAcc_Btm.ForeColor = System.Drawing.Color.White
        Me.ImportCustAcc_Btm.Image = CType(resources.GetObject("ImportCustAcc_Btm.Image"), System.Drawing.Image)
        Me.ImportCustAcc_Btm.Location = New System.Drawing.Point(0, 0)
        Me.ImportCustAcc_Btm.Name = "ImportCustAcc_Btm"
        Me.ImportCustAcc_Btm.Size = New System.Drawing.Size(260, 100)
        Me.ImportCustAcc_Btm.TabIndex = 1
    End Sub

End Class
