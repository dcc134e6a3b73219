<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerList_Frm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomerList_Frm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DG_Report = New System.Windows.Forms.DataGridView()
        Me.Customer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Account_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Group = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Customer_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustCompanyName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustCity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustCountry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Search_Txt = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.Buttons_Tsp = New System.Windows.Forms.ToolStrip()
        Me.Ok_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Cancel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.New_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportToExcel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Print_Btm = New System.Windows.Forms.ToolStripButton()
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Buttons_Tsp.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_beige_parent.ico")
        Me.ImageList1.Images.SetKeyName(1, "folder_blue128x128.png")
        Me.ImageList1.Images.SetKeyName(2, "folder_green128x128.png")
        Me.ImageList1.Images.SetKeyName(3, "folder_blue_2_128x128.ico")
        Me.ImageList1.Images.SetKeyName(4, "folder_red_parent.ico")
        Me.ImageList1.Images.SetKeyName(5, "node_insert_child.ico")
        Me.ImageList1.Images.SetKeyName(6, "programs_group_ii24x24.png")
        '
        'DG_Report
        '
        Me.DG_Report.AllowUserToAddRows = False
        Me.DG_Report.AllowUserToDeleteRows = False
        Me.DG_Report.AllowUserToResizeRows = False
        Me.DG_Report.BackgroundColor = System.Drawing.Color.Black
        Me.DG_Report.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DG_Report.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SkyBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DG_Report.ColumnHeadersHeight = 20
        Me.DG_Report.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DG_Report.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Customer, Me.Account_ID, Me.Group, Me.Customer_ID, Me.CustCompanyName, Me.CustCity, Me.CustCountry})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Report.DefaultCellStyle = DataGridViewCellStyle2
        Me.DG_Report.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DG_Report.EnableHeadersVisualStyles = False
        Me.DG_Report.GridColor = System.Drawing.Color.DodgerBlue
        Me.DG_Report.Location = New System.Drawing.Point(0, 51)
        Me.DG_Report.MultiSelect = False
        Me.DG_Report.Name = "DG_Report"
        Me.DG_Report.ReadOnly = True
        Me.DG_Report.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DG_Report.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        Me.DG_Report.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DG_Report.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Black
        Me.DG_Report.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.DG_Report.RowTemplate.ReadOnly = True
        Me.DG_Report.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Report.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Report.Size = New System.Drawing.Size(901, 384)
        Me.DG_Report.TabIndex = 79
        '
        'Customer
        '
        Me.Customer.HeaderText = "Customer"
        Me.Customer.Name = "Customer"
        Me.Customer.ReadOnly = True
        Me.Customer.Width = 150
        '
        'Account_ID
        '
        Me.Account_ID.HeaderText = "Account ID"
        Me.Account_ID.Name = "Account_ID"
        Me.Account_ID.ReadOnly = True
        Me.Account_ID.Width = 125
        '
        'Group
        '
        Me.Group.HeaderText = "Group"
        Me.Group.Name = "Group"
        Me.Group.ReadOnly = True
        Me.Group.Width = 150
        '
        'Customer_ID
        '
        Me.Customer_ID.HeaderText = "Customer ID"
        Me.Customer_ID.Name = "Customer_ID"
        Me.Customer_ID.ReadOnly = True
        '
        'CustCompanyName
        '
        Me.CustCompanyName.HeaderText = "Company Name"
        Me.CustCompanyName.Name = "CustCompanyName"
        Me.CustCompanyName.ReadOnly = True
        Me.CustCompanyName.Width = 150
        '
        'CustCity
        '
        Me.CustCity.HeaderText = "City"
        Me.CustCity.Name = "CustCity"
        Me.CustCity.ReadOnly = True
        '
        'CustCountry
        '
        Me.CustCountry.HeaderText = "Country"
        Me.CustCountry.Name = "CustCountry"
        Me.CustCountry.ReadOnly = True
        '
        'Search_Txt
        '
        Me.Search_Txt.AutoSize = False
        Me.Search_Txt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Search_Txt.Margin = New System.Windows.Forms.Padding(5, 0, 1, 0)
        Me.Search_Txt.Name = "Search_Txt"
        Me.Search_Txt.Size = New System.Drawing.Size(150, 22)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightGray
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.Search_Txt})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(567, 50)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = True
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(42, 47)
        Me.ToolStripLabel1.Text = "Search"
        '
        'Buttons_Tsp
        '
        Me.Buttons_Tsp.AutoSize = False
        Me.Buttons_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Buttons_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Buttons_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Buttons_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Buttons_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ok_Btm, Me.Cancel_Btm, Me.New_Btm, Me.ToolStripSeparator2, Me.ExportToExcel_Btm, Me.Print_Btm})
        Me.Buttons_Tsp.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.Buttons_Tsp.Location = New System.Drawing.Point(551, 0)
        Me.Buttons_Tsp.Name = "Buttons_Tsp"
        Me.Buttons_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Buttons_Tsp.Size = New System.Drawing.Size(349, 50)
        Me.Buttons_Tsp.TabIndex = 83
        Me.Buttons_Tsp.TabStop = True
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
        Me.Ok_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 10, 2)
        Me.Ok_Btm.Name = "Ok_Btm"
        Me.Ok_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Ok_Btm.Text = "Ok"
        Me.Ok_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.Cancel_Btm.Margin = New System.Windows.Forms.Padding(3, 10, 5, 5)
        Me.Cancel_Btm.Name = "Cancel_Btm"
        Me.Cancel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Cancel_Btm.Text = "Cancel"
        Me.Cancel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 50)
        '
        'ExportToExcel_Btm
        '
        Me.ExportToExcel_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ExportToExcel_Btm.AutoSize = False
        Me.ExportToExcel_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ExportToExcel_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ExportToExcel_Btm.Image = My.Resources.Resources.excel16x16
        Me.ExportToExcel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportToExcel_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.ExportToExcel_Btm.Name = "ExportToExcel_Btm"
        Me.ExportToExcel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.ExportToExcel_Btm.Text = "Excel"
        Me.ExportToExcel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ExportToExcel_Btm.ToolTipText = "Expot To Excel"
        '
        'Print_Btm
        '
        Me.Print_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Print_Btm.AutoSize = False
        Me.Print_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Print_Btm.Image = My.Resources.Resources.Print_24
        Me.Print_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Print_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Print_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.Print_Btm.Name = "Print_Btm"
        Me.Print_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Print_Btm.Text = "Print"
        Me.Print_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Print_Btm.ToolTipText = "Print"
        Me.Print_Btm.Visible = False
        '
        'CustomerList_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(901, 435)
        Me.Controls.Add(Me.Buttons_Tsp)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.DG_Report)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomerList_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer List"
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Buttons_Tsp.ResumeLayout(False)
        Me.Buttons_Tsp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents DG_Report As System.Windows.Forms.DataGridView
    Friend WithEvents Search_Txt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Customer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Account_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Customer_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustCompanyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustCountry As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Buttons_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents Ok_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cancel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents New_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportToExcel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Print_Btm As System.Windows.Forms.ToolStripButton
End Class
