Partial Class NewAccount_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewAccount_Frm))
        Me.COAEntry_Pnl = New System.Windows.Forms.Panel
        Me.Category_Txt = New System.Windows.Forms.TextBox
        Me.AccID_Txt = New System.Windows.Forms.TextBox
        Me.StatType_Lbl = New System.Windows.Forms.Label
        Me.Category_Lbl1 = New System.Windows.Forms.Label
        Me.Account_Txt = New System.Windows.Forms.TextBox
        Me.Stat_Type_Lst = New System.Windows.Forms.ListBox
        Me.AccID_Lbl = New System.Windows.Forms.Label
        Me.LineType_Lbl = New System.Windows.Forms.Label
        Me.Parent_Lbl = New System.Windows.Forms.Label
        Me.Parent_Cbx = New System.Windows.Forms.ComboBox
        Me.Account_Lbl = New System.Windows.Forms.Label
        Me.Type_Cbx = New System.Windows.Forms.ComboBox
        Me.AccDesc_Lbl = New System.Windows.Forms.Label
        Me.AccDesc_Txt = New System.Windows.Forms.TextBox
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LightIndicator_Osp = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.Control_Tsp = New System.Windows.Forms.ToolStrip
        Me.Cancel_btm = New System.Windows.Forms.ToolStripButton
        Me.Save_Btm = New System.Windows.Forms.ToolStripButton
        Me.New_Btm = New System.Windows.Forms.ToolStripButton
        Me.CustomerEntry_Pnl = New System.Windows.Forms.Panel
        Me.CustFaxNo_Mdt = New System.Windows.Forms.MaskedTextBox
        Me.CustFaxNo_Lbl = New System.Windows.Forms.Label
        Me.CustPhoneNo_Mdt = New System.Windows.Forms.MaskedTextBox
        Me.CustPhoneNo_Lbl = New System.Windows.Forms.Label
        Me.CustCountry_Txt = New System.Windows.Forms.TextBox
        Me.CustCountry_Lbl = New System.Windows.Forms.Label
        Me.CustAddress_Lbl = New System.Windows.Forms.Label
        Me.CustZipCode_Txt = New System.Windows.Forms.TextBox
        Me.CustZipCode_Lbl = New System.Windows.Forms.Label
        Me.CustCity_Txt = New System.Windows.Forms.TextBox
        Me.CustCity_Lbl = New System.Windows.Forms.Label
        Me.CustStreet_Txt = New System.Windows.Forms.TextBox
        Me.CustStreet_Lbl = New System.Windows.Forms.Label
        Me.CustomerID_Txt = New System.Windows.Forms.TextBox
        Me.CustomerID_Lbl = New System.Windows.Forms.Label
        Me.CustCompanyName_Txt = New System.Windows.Forms.TextBox
        Me.CustCompanyName_Lbl = New System.Windows.Forms.Label
        Me.CustCategory_Txt = New System.Windows.Forms.TextBox
        Me.CustAccID_Txt = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CustAccount_Txt = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CustType_Lbl = New System.Windows.Forms.Label
        Me.CustParent_Lbl = New System.Windows.Forms.Label
        Me.CustParent_Cbx = New System.Windows.Forms.ComboBox
        Me.CustAccount_Lbl = New System.Windows.Forms.Label
        Me.CustType_Cbx = New System.Windows.Forms.ComboBox
        Me.CustAccDesc_Lbl = New System.Windows.Forms.Label
        Me.CustAccDesc_Txt = New System.Windows.Forms.TextBox
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LightIndicator_Osp2 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.COAEntry_Pnl.SuspendLayout()
        Me.Control_Tsp.SuspendLayout()
        Me.CustomerEntry_Pnl.SuspendLayout()
        Me.SuspendLayout()
        '
        'COAEntry_Pnl
        '
        Me.COAEntry_Pnl.BackColor = System.Drawing.Color.Black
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
        Me.COAEntry_Pnl.Location = New System.Drawing.Point(7, 2)
        Me.COAEntry_Pnl.Name = "COAEntry_Pnl"
        Me.COAEntry_Pnl.Size = New System.Drawing.Size(663, 400)
        Me.COAEntry_Pnl.TabIndex = 24
        '
        'Category_Txt
        '
        Me.Category_Txt.BackColor = System.Drawing.Color.Wheat
        Me.Category_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category_Txt.ForeColor = System.Drawing.Color.Black
        Me.Category_Txt.Location = New System.Drawing.Point(508, 200)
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
        Me.AccID_Txt.Location = New System.Drawing.Point(163, 80)
        Me.AccID_Txt.MaxLength = 75
        Me.AccID_Txt.Name = "AccID_Txt"
        Me.AccID_Txt.ReadOnly = True
        Me.AccID_Txt.Size = New System.Drawing.Size(137, 20)
        Me.AccID_Txt.TabIndex = 67
        Me.AccID_Txt.TabStop = False
        '
        'StatType_Lbl
        '
        Me.StatType_Lbl.BackColor = System.Drawing.Color.Black
        Me.StatType_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatType_Lbl.ForeColor = System.Drawing.Color.White
        Me.StatType_Lbl.Location = New System.Drawing.Point(7, 21)
        Me.StatType_Lbl.Name = "StatType_Lbl"
        Me.StatType_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.StatType_Lbl.TabIndex = 66
        Me.StatType_Lbl.Text = "Account Type"
        Me.StatType_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Category_Lbl1
        '
        Me.Category_Lbl1.BackColor = System.Drawing.Color.Black
        Me.Category_Lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category_Lbl1.ForeColor = System.Drawing.Color.White
        Me.Category_Lbl1.Location = New System.Drawing.Point(388, 200)
        Me.Category_Lbl1.Name = "Category_Lbl1"
        Me.Category_Lbl1.Size = New System.Drawing.Size(95, 20)
        Me.Category_Lbl1.TabIndex = 64
        Me.Category_Lbl1.Text = "Category"
        Me.Category_Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Account_Txt
        '
        Me.Account_Txt.BackColor = System.Drawing.Color.Lavender
        Me.Account_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Account_Txt.ForeColor = System.Drawing.Color.Black
        Me.Account_Txt.Location = New System.Drawing.Point(163, 113)
        Me.Account_Txt.MaxLength = 75
        Me.Account_Txt.Name = "Account_Txt"
        Me.Account_Txt.ReadOnly = True
        Me.Account_Txt.Size = New System.Drawing.Size(459, 20)
        Me.Account_Txt.TabIndex = 47
        '
        'Stat_Type_Lst
        '
        Me.Stat_Type_Lst.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Stat_Type_Lst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat_Type_Lst.ForeColor = System.Drawing.Color.Black
        Me.Stat_Type_Lst.FormattingEnabled = True
        Me.Stat_Type_Lst.Items.AddRange(New Object() {"Profit & Loss", "Balance Sheet"})
        Me.Stat_Type_Lst.Location = New System.Drawing.Point(163, 21)
        Me.Stat_Type_Lst.Name = "Stat_Type_Lst"
        Me.Stat_Type_Lst.Size = New System.Drawing.Size(129, 30)
        Me.Stat_Type_Lst.TabIndex = 46
        '
        'AccID_Lbl
        '
        Me.AccID_Lbl.BackColor = System.Drawing.Color.Black
        Me.AccID_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccID_Lbl.ForeColor = System.Drawing.Color.White
        Me.AccID_Lbl.Location = New System.Drawing.Point(7, 80)
        Me.AccID_Lbl.Name = "AccID_Lbl"
        Me.AccID_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.AccID_Lbl.TabIndex = 44
        Me.AccID_Lbl.Text = "Account ID"
        Me.AccID_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LineType_Lbl
        '
        Me.LineType_Lbl.BackColor = System.Drawing.Color.Black
        Me.LineType_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LineType_Lbl.ForeColor = System.Drawing.Color.White
        Me.LineType_Lbl.Location = New System.Drawing.Point(7, 200)
        Me.LineType_Lbl.Name = "LineType_Lbl"
        Me.LineType_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.LineType_Lbl.TabIndex = 34
        Me.LineType_Lbl.Text = "Line Type"
        Me.LineType_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Parent_Lbl
        '
        Me.Parent_Lbl.BackColor = System.Drawing.Color.Black
        Me.Parent_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parent_Lbl.ForeColor = System.Drawing.Color.White
        Me.Parent_Lbl.Location = New System.Drawing.Point(7, 236)
        Me.Parent_Lbl.Name = "Parent_Lbl"
        Me.Parent_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.Parent_Lbl.TabIndex = 33
        Me.Parent_Lbl.Text = "Parent"
        Me.Parent_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Parent_Cbx
        '
        Me.Parent_Cbx.BackColor = System.Drawing.Color.Lavender
        Me.Parent_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Parent_Cbx.Enabled = False
        Me.Parent_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Parent_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parent_Cbx.ForeColor = System.Drawing.Color.Black
        Me.Parent_Cbx.FormattingEnabled = True
        Me.Parent_Cbx.Location = New System.Drawing.Point(163, 236)
        Me.Parent_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.Parent_Cbx.Name = "Parent_Cbx"
        Me.Parent_Cbx.Size = New System.Drawing.Size(257, 21)
        Me.Parent_Cbx.TabIndex = 50
        '
        'Account_Lbl
        '
        Me.Account_Lbl.BackColor = System.Drawing.Color.Black
        Me.Account_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Account_Lbl.ForeColor = System.Drawing.Color.White
        Me.Account_Lbl.Location = New System.Drawing.Point(7, 113)
        Me.Account_Lbl.Name = "Account_Lbl"
        Me.Account_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.Account_Lbl.TabIndex = 32
        Me.Account_Lbl.Text = "Account Name"
        Me.Account_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Type_Cbx
        '
        Me.Type_Cbx.BackColor = System.Drawing.Color.Lavender
        Me.Type_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Type_Cbx.Enabled = False
        Me.Type_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Type_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Type_Cbx.ForeColor = System.Drawing.Color.Black
        Me.Type_Cbx.FormattingEnabled = True
        Me.Type_Cbx.Items.AddRange(New Object() {"Account", "Group"})
        Me.Type_Cbx.Location = New System.Drawing.Point(163, 200)
        Me.Type_Cbx.Margin = New System.Windows.Forms.Padding(0)
        Me.Type_Cbx.Name = "Type_Cbx"
        Me.Type_Cbx.Size = New System.Drawing.Size(140, 21)
        Me.Type_Cbx.TabIndex = 49
        '
        'AccDesc_Lbl
        '
        Me.AccDesc_Lbl.BackColor = System.Drawing.Color.Black
        Me.AccDesc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccDesc_Lbl.ForeColor = System.Drawing.Color.White
        Me.AccDesc_Lbl.Location = New System.Drawing.Point(7, 146)
        Me.AccDesc_Lbl.Name = "AccDesc_Lbl"
        Me.AccDesc_Lbl.Size = New System.Drawing.Size(130, 20)
        Me.AccDesc_Lbl.TabIndex = 42
        Me.AccDesc_Lbl.Text = "Description"
        Me.AccDesc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AccDesc_Txt
        '
        Me.AccDesc_Txt.BackColor = System.Drawing.Color.Lavender
        Me.AccDesc_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccDesc_Txt.ForeColor = System.Drawing.Color.Black
        Me.AccDesc_Txt.Location = New System.Drawing.Point(163, 146)
        Me.AccDesc_Txt.MaxLength = 300
        Me.AccDesc_Txt.Multiline = True
        Me.AccDesc_Txt.Name = "AccDesc_Txt"
        Me.AccDesc_Txt.ReadOnly = True
        Me.AccDesc_Txt.Size = New System.Drawing.Size(459, 40)
        Me.AccDesc_Txt.TabIndex = 48
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LightIndicator_Osp})
        Me.ShapeContainer1.Size = New System.Drawing.Size(663, 400)
        Me.ShapeContainer1.TabIndex = 69
        Me.ShapeContainer1.TabStop = False
        '
        'LightIndicator_Osp
        '
        Me.LightIndicator_Osp.BackColor = System.Drawing.Color.Black
        Me.LightIndicator_Osp.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.LightIndicator_Osp.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LightIndicator_Osp.Enabled = False
        Me.LightIndicator_Osp.Location = New System.Drawing.Point(593, 37)
        Me.LightIndicator_Osp.Name = "OvalShape1"
        Me.LightIndicator_Osp.Size = New System.Drawing.Size(18, 18)
        '
        'Control_Tsp
        '
        Me.Control_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Control_Tsp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Control_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Control_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Cancel_btm, Me.Save_Btm, Me.New_Btm})
        Me.Control_Tsp.Location = New System.Drawing.Point(0, 368)
        Me.Control_Tsp.Name = "Control_Tsp"
        Me.Control_Tsp.Size = New System.Drawing.Size(680, 50)
        Me.Control_Tsp.TabIndex = 51
        Me.Control_Tsp.TabStop = True
        Me.Control_Tsp.Text = "ToolStrip1"
        '
        'Cancel_btm
        '
        Me.Cancel_btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Cancel_btm.AutoSize = False
        Me.Cancel_btm.BackColor = System.Drawing.Color.LightGray
        Me.Cancel_btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Cancel_btm.ForeColor = System.Drawing.Color.Black
        Me.Cancel_btm.Image = My.Resources.Resources.Cancel_16
        Me.Cancel_btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Cancel_btm.Margin = New System.Windows.Forms.Padding(3, 5, 5, 10)
        Me.Cancel_btm.Name = "Cancel_btm"
        Me.Cancel_btm.Size = New System.Drawing.Size(50, 35)
        Me.Cancel_btm.Text = "Cancel"
        Me.Cancel_btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Save_Btm
        '
        Me.Save_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Save_Btm.AutoSize = False
        Me.Save_Btm.BackColor = System.Drawing.Color.LightGray
        Me.Save_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Save_Btm.ForeColor = System.Drawing.Color.Black
        Me.Save_Btm.Image = My.Resources.Resources.save_16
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
        Me.New_Btm.Image = My.Resources.Resources.New_file_32
        Me.New_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.New_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.New_Btm.Name = "New_Btm"
        Me.New_Btm.Size = New System.Drawing.Size(50, 35)
        Me.New_Btm.Text = "New"
        Me.New_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CustomerEntry_Pnl
        '
        Me.CustomerEntry_Pnl.BackColor = System.Drawing.Color.Black
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustFaxNo_Mdt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustFaxNo_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustPhoneNo_Mdt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustPhoneNo_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCountry_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCountry_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustAddress_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustZipCode_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustZipCode_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCity_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCity_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustStreet_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustStreet_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustomerID_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustomerID_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCompanyName_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCompanyName_Lbl)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustCategory_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.CustAccID_Txt)
        Me.CustomerEntry_Pnl.Controls.Add(Me.Label5)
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
        Me.CustomerEntry_Pnl.Location = New System.Drawing.Point(5, 2)
        Me.CustomerEntry_Pnl.Name = "CustomerEntry_Pnl"
        Me.CustomerEntry_Pnl.Size = New System.Drawing.Size(663, 400)
        Me.CustomerEntry_Pnl.TabIndex = 47
        Me.CustomerEntry_Pnl.Visible = False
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
        Me.CustFaxNo_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustPhoneNo_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustCountry_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustAddress_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustZipCode_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustCity_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustStreet_Txt.MaxLength = 75
        Me.CustStreet_Txt.Name = "CustStreet_Txt"
        Me.CustStreet_Txt.ReadOnly = True
        Me.CustStreet_Txt.Size = New System.Drawing.Size(349, 20)
        Me.CustStreet_Txt.TabIndex = 9
        '
        'CustStreet_Lbl
        '
        Me.CustStreet_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustomerID_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustCompanyName_Txt.MaxLength = 75
        Me.CustCompanyName_Txt.Name = "CustCompanyName_Txt"
        Me.CustCompanyName_Txt.ReadOnly = True
        Me.CustCompanyName_Txt.Size = New System.Drawing.Size(459, 20)
        Me.CustCompanyName_Txt.TabIndex = 8
        '
        'CustCompanyName_Lbl
        '
        Me.CustCompanyName_Lbl.BackColor = System.Drawing.Color.Black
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
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Black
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
        Me.Label6.BackColor = System.Drawing.Color.Black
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
        Me.CustType_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustParent_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustAccount_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustAccDesc_Lbl.BackColor = System.Drawing.Color.Black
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
        Me.CustAccDesc_Txt.MaxLength = 300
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
        Me.ShapeContainer3.Size = New System.Drawing.Size(663, 400)
        Me.ShapeContainer3.TabIndex = 81
        Me.ShapeContainer3.TabStop = False
        '
        'LightIndicator_Osp2
        '
        Me.LightIndicator_Osp2.BackColor = System.Drawing.Color.Black
        Me.LightIndicator_Osp2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.LightIndicator_Osp2.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LightIndicator_Osp2.Enabled = False
        Me.LightIndicator_Osp2.Location = New System.Drawing.Point(611, 18)
        Me.LightIndicator_Osp2.Name = "LightIndicator_Osp2"
        Me.LightIndicator_Osp2.Size = New System.Drawing.Size(18, 18)
        '
        'NewAccount_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(680, 418)
        Me.Controls.Add(Me.Control_Tsp)
        Me.Controls.Add(Me.COAEntry_Pnl)
        Me.Controls.Add(Me.CustomerEntry_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewAccount_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Account"
        Me.COAEntry_Pnl.ResumeLayout(False)
        Me.COAEntry_Pnl.PerformLayout()
        Me.Control_Tsp.ResumeLayout(False)
        Me.Control_Tsp.PerformLayout()
        Me.CustomerEntry_Pnl.ResumeLayout(False)
        Me.CustomerEntry_Pnl.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
