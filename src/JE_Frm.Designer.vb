Partial Class JE_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DG_Entry = New System.Windows.Forms.DataGridView
        Me.TransDate_Lbl = New System.Windows.Forms.Label
        Me.TransID_Lbl = New System.Windows.Forms.Label
        Me.GridCtr_Pnl = New System.Windows.Forms.Panel
        Me.SelectAcc_Btm = New System.Windows.Forms.Button
        Me.PLugDiff_Btm = New System.Windows.Forms.Button
        Me.ClearGrid_Btm = New System.Windows.Forms.Button
        Me.DeleteRow_Btm = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TransNext_Btm = New System.Windows.Forms.Button
        Me.TransLast_Btm = New System.Windows.Forms.Button
        Me.TransFirst_Btm = New System.Windows.Forms.Button
        Me.TransPrevious_Btm = New System.Windows.Forms.Button
        Me.FindTrans_Btm = New System.Windows.Forms.Button
        Me.TransNo_Txt = New System.Windows.Forms.TextBox
        Me.TransDate_Dtp = New System.Windows.Forms.DateTimePicker
        Me.txtEdit = New System.Windows.Forms.TextBox
        Me.ToolStripDropDownMenu1 = New System.Windows.Forms.ToolStripDropDownMenu
        Me.Main_Pnl = New System.Windows.Forms.Panel
        Me.Entry_Pnl = New System.Windows.Forms.Panel
        Me.Trans_Pnl = New System.Windows.Forms.Panel
        Me.TransID_Txt = New System.Windows.Forms.TextBox
        Me.TransNo_Lbl = New System.Windows.Forms.Label
        Me.Info_Pnl = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Origin_Lbl = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LastUpdated_Lbl = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CreatedBy_Lbl = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateCreated_Lbl = New System.Windows.Forms.Label
        Me.FiscalYear_Lbl = New System.Windows.Forms.Label
        Me.TransNavigation_Pnl = New System.Windows.Forms.Panel
        Me.FiscalYear_Cbx = New System.Windows.Forms.ComboBox
        Me.TransDesc_Txt = New System.Windows.Forms.TextBox
        Me.TransDesc_Lbl = New System.Windows.Forms.Label
        Me.Lines_Pnl = New System.Windows.Forms.Panel
        Me.Total_Pnl = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.TotalCheck_Lbl = New System.Windows.Forms.Label
        Me.TotalCr_Lbl = New System.Windows.Forms.Label
        Me.TotalDr_Lbl = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Control_Stp = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.New_Btm = New System.Windows.Forms.ToolStripButton
        Me.Edit_Btm = New System.Windows.Forms.ToolStripButton
        Me.Copy_Btm = New System.Windows.Forms.ToolStripButton
        Me.Reverse_Btm = New System.Windows.Forms.ToolStripButton
        Me.Delete_Btm = New System.Windows.Forms.ToolStripButton
        Me.Save_Btm = New System.Windows.Forms.ToolStripButton
        Me.Validate_Btm = New System.Windows.Forms.ToolStripButton
        Me.Cancel_Btm = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Info_Btm = New System.Windows.Forms.ToolStripButton
        Me.Focus_Txt = New System.Windows.Forms.TextBox
        CType(Me.DG_Entry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridCtr_Pnl.SuspendLayout()
        Me.Main_Pnl.SuspendLayout()
        Me.Entry_Pnl.SuspendLayout()
        Me.Trans_Pnl.SuspendLayout()
        Me.Info_Pnl.SuspendLayout()
        Me.TransNavigation_Pnl.SuspendLayout()
        Me.Lines_Pnl.SuspendLayout()
        Me.Total_Pnl.SuspendLayout()
        Me.Control_Stp.SuspendLayout()
        Me.SuspendLayout()
        '
        'DG_Entry
        '
        Me.DG_Entry.AllowUserToAddRows = False
        Me.DG_Entry.AllowUserToResizeColumns = False
        Me.DG_Entry.AllowUserToResizeRows = False
        Me.DG_Entry.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DG_Entry.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DG_Entry.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.DG_Entry.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Entry.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DG_Entry.ColumnHeadersHeight = 20
        Me.DG_Entry.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Entry.DefaultCellStyle = DataGridViewCellStyle10
        Me.DG_Entry.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DG_Entry.GridColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer))
        Me.DG_Entry.Location = New System.Drawing.Point(20, 20)
        Me.DG_Entry.MultiSelect = False
        Me.DG_Entry.Name = "DG_Entry"
        Me.DG_Entry.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Entry.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DG_Entry.RowHeadersVisible = False
        Me.DG_Entry.RowHeadersWidth = 20
        Me.DG_Entry.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        Me.DG_Entry.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DG_Entry.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DG_Entry.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DG_Entry.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.DG_Entry.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DG_Entry.RowTemplate.Height = 20
        Me.DG_Entry.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_Entry.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DG_Entry.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DG_Entry.Size = New System.Drawing.Size(654, 352)
        Me.DG_Entry.TabIndex = 5
        '
        'TransDate_Lbl
        '
        Me.TransDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransDate_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDate_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransDate_Lbl.Location = New System.Drawing.Point(17, 140)
        Me.TransDate_Lbl.Name = "TransDate_Lbl"
        Me.TransDate_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransDate_Lbl.TabIndex = 56
        Me.TransDate_Lbl.Text = "Transaction Date"
        Me.TransDate_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'GridCtr_Pnl
        '
        Me.GridCtr_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridCtr_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GridCtr_Pnl.Controls.Add(Me.SelectAcc_Btm)
        Me.GridCtr_Pnl.Controls.Add(Me.PLugDiff_Btm)
        Me.GridCtr_Pnl.Controls.Add(Me.ClearGrid_Btm)
        Me.GridCtr_Pnl.Controls.Add(Me.DeleteRow_Btm)
        Me.GridCtr_Pnl.Enabled = False
        Me.GridCtr_Pnl.Location = New System.Drawing.Point(674, 20)
        Me.GridCtr_Pnl.Name = "GridCtr_Pnl"
        Me.GridCtr_Pnl.Size = New System.Drawing.Size(60, 352)
        Me.GridCtr_Pnl.TabIndex = 6
        '
        'SelectAcc_Btm
        '
        Me.SelectAcc_Btm.BackColor = System.Drawing.Color.Transparent
        Me.SelectAcc_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SelectAcc_Btm.Enabled = False
        Me.SelectAcc_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.SelectAcc_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SelectAcc_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SelectAcc_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectAcc_Btm.ForeColor = System.Drawing.Color.Black
        Me.SelectAcc_Btm.Image = My.Resources.Resources.zoom_selection_16
        Me.SelectAcc_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SelectAcc_Btm.Location = New System.Drawing.Point(0, 0)
        Me.SelectAcc_Btm.Name = "SelectAcc_Btm"
        Me.SelectAcc_Btm.Size = New System.Drawing.Size(58, 53)
        Me.SelectAcc_Btm.TabIndex = 9
        Me.SelectAcc_Btm.Text = "Select Account"
        Me.SelectAcc_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.SelectAcc_Btm, "Select Account")
        Me.SelectAcc_Btm.UseVisualStyleBackColor = False
        '
        'PLugDiff_Btm
        '
        Me.PLugDiff_Btm.BackColor = System.Drawing.Color.Transparent
        Me.PLugDiff_Btm.Enabled = False
        Me.PLugDiff_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.PLugDiff_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.PLugDiff_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PLugDiff_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PLugDiff_Btm.ForeColor = System.Drawing.Color.Black
        Me.PLugDiff_Btm.Image = My.Resources.Resources.table_sum
        Me.PLugDiff_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.PLugDiff_Btm.Location = New System.Drawing.Point(0, 53)
        Me.PLugDiff_Btm.Name = "PLugDiff_Btm"
        Me.PLugDiff_Btm.Size = New System.Drawing.Size(58, 54)
        Me.PLugDiff_Btm.TabIndex = 7
        Me.PLugDiff_Btm.Text = "Plug Diff."
        Me.PLugDiff_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PLugDiff_Btm.UseVisualStyleBackColor = False
        '
        'ClearGrid_Btm
        '
        Me.ClearGrid_Btm.BackColor = System.Drawing.Color.Transparent
        Me.ClearGrid_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClearGrid_Btm.Enabled = False
        Me.ClearGrid_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.ClearGrid_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClearGrid_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ClearGrid_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearGrid_Btm.ForeColor = System.Drawing.Color.Black
        Me.ClearGrid_Btm.Image = My.Resources.Resources.edit_clear_22
        Me.ClearGrid_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ClearGrid_Btm.Location = New System.Drawing.Point(0, 161)
        Me.ClearGrid_Btm.Name = "ClearGrid_Btm"
        Me.ClearGrid_Btm.Size = New System.Drawing.Size(58, 53)
        Me.ClearGrid_Btm.TabIndex = 8
        Me.ClearGrid_Btm.Text = "Clear Grid"
        Me.ClearGrid_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.ClearGrid_Btm, "Clear Grid")
        Me.ClearGrid_Btm.UseVisualStyleBackColor = False
        '
        'DeleteRow_Btm
        '
        Me.DeleteRow_Btm.BackColor = System.Drawing.Color.Transparent
        Me.DeleteRow_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DeleteRow_Btm.Enabled = False
        Me.DeleteRow_Btm.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.DeleteRow_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DeleteRow_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DeleteRow_Btm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteRow_Btm.ForeColor = System.Drawing.Color.Black
        Me.DeleteRow_Btm.Image = My.Resources.Resources.deletered16x16
        Me.DeleteRow_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DeleteRow_Btm.Location = New System.Drawing.Point(0, 107)
        Me.DeleteRow_Btm.Name = "DeleteRow_Btm"
        Me.DeleteRow_Btm.Size = New System.Drawing.Size(58, 54)
        Me.DeleteRow_Btm.TabIndex = 10
        Me.DeleteRow_Btm.Text = "Delete Row"
        Me.DeleteRow_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DeleteRow_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.DeleteRow_Btm, "Delete Current Row")
        Me.DeleteRow_Btm.UseVisualStyleBackColor = False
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
        Me.ToolTip1.SetToolTip(Me.TransNext_Btm, "Next")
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
        Me.ToolTip1.SetToolTip(Me.TransLast_Btm, "Last")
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
        Me.ToolTip1.SetToolTip(Me.TransFirst_Btm, "First")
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
        Me.ToolTip1.SetToolTip(Me.TransPrevious_Btm, "Previous")
        Me.TransPrevious_Btm.UseVisualStyleBackColor = True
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
        Me.FindTrans_Btm.Location = New System.Drawing.Point(308, 84)
        Me.FindTrans_Btm.Name = "FindTrans_Btm"
        Me.FindTrans_Btm.Size = New System.Drawing.Size(24, 24)
        Me.FindTrans_Btm.TabIndex = 2
        Me.FindTrans_Btm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FindTrans_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.FindTrans_Btm, "Fnd Transaction")
        Me.FindTrans_Btm.UseVisualStyleBackColor = False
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
        'TransDate_Dtp
        '
        Me.TransDate_Dtp.Enabled = False
        Me.TransDate_Dtp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDate_Dtp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.TransDate_Dtp.Location = New System.Drawing.Point(152, 140)
        Me.TransDate_Dtp.Name = "TransDate_Dtp"
        Me.TransDate_Dtp.Size = New System.Drawing.Size(100, 20)
        Me.TransDate_Dtp.TabIndex = 3
        '
        'txtEdit
        '
        Me.txtEdit.Location = New System.Drawing.Point(584, 3)
        Me.txtEdit.Name = "txtEdit"
        Me.txtEdit.Size = New System.Drawing.Size(51, 20)
        Me.txtEdit.TabIndex = 76
        Me.txtEdit.Visible = False
        '
        'ToolStripDropDownMenu1
        '
        Me.ToolStripDropDownMenu1.Name = "ToolStripDropDownMenu1"
        Me.ToolStripDropDownMenu1.Size = New System.Drawing.Size(61, 4)
        '
        'Main_Pnl
        '
        Me.Main_Pnl.BackColor = System.Drawing.Color.Lavender
        Me.Main_Pnl.Controls.Add(Me.Entry_Pnl)
        Me.Main_Pnl.Controls.Add(Me.Control_Stp)
        Me.Main_Pnl.Controls.Add(Me.txtEdit)
        Me.Main_Pnl.Controls.Add(Me.Focus_Txt)
        Me.Main_Pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1183, 634)
        Me.Main_Pnl.TabIndex = 0
        Me.Main_Pnl.TabStop = True
        '
        'Entry_Pnl
        '
        Me.Entry_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Entry_Pnl.Controls.Add(Me.Trans_Pnl)
        Me.Entry_Pnl.Controls.Add(Me.Lines_Pnl)
        Me.Entry_Pnl.Location = New System.Drawing.Point(20, 70)
        Me.Entry_Pnl.Name = "Entry_Pnl"
        Me.Entry_Pnl.Size = New System.Drawing.Size(1175, 457)
        Me.Entry_Pnl.TabIndex = 0
        Me.Entry_Pnl.TabStop = True
        '
        'Trans_Pnl
        '
        Me.Trans_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Trans_Pnl.Controls.Add(Me.TransID_Txt)
        Me.Trans_Pnl.Controls.Add(Me.FindTrans_Btm)
        Me.Trans_Pnl.Controls.Add(Me.TransNo_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.Info_Pnl)
        Me.Trans_Pnl.Controls.Add(Me.FiscalYear_Lbl)
        Me.Trans_Pnl.Controls.Add(Me.TransNavigation_Pnl)
        Me.Trans_Pnl.Controls.Add(Me.FiscalYear_Cbx)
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
        'TransNo_Lbl
        '
        Me.TransNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransNo_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransNo_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransNo_Lbl.Location = New System.Drawing.Point(17, 86)
        Me.TransNo_Lbl.Name = "TransNo_Lbl"
        Me.TransNo_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransNo_Lbl.TabIndex = 119
        Me.TransNo_Lbl.Text = "Transaction No."
        Me.TransNo_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Info_Pnl.TabIndex = 124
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
        'FiscalYear_Lbl
        '
        Me.FiscalYear_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.FiscalYear_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Lbl.ForeColor = System.Drawing.Color.Black
        Me.FiscalYear_Lbl.Location = New System.Drawing.Point(17, 48)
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
        Me.TransNavigation_Pnl.Location = New System.Drawing.Point(152, 86)
        Me.TransNavigation_Pnl.Name = "TransNavigation_Pnl"
        Me.TransNavigation_Pnl.Size = New System.Drawing.Size(150, 22)
        Me.TransNavigation_Pnl.TabIndex = 1
        Me.TransNavigation_Pnl.TabStop = True
        '
        'FiscalYear_Cbx
        '
        Me.FiscalYear_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiscalYear_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiscalYear_Cbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FiscalYear_Cbx.FormattingEnabled = True
        Me.FiscalYear_Cbx.Location = New System.Drawing.Point(152, 48)
        Me.FiscalYear_Cbx.Name = "FiscalYear_Cbx"
        Me.FiscalYear_Cbx.Size = New System.Drawing.Size(100, 21)
        Me.FiscalYear_Cbx.TabIndex = 115
        '
        'TransDesc_Txt
        '
        Me.TransDesc_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TransDesc_Txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDesc_Txt.ForeColor = System.Drawing.Color.Black
        Me.TransDesc_Txt.Location = New System.Drawing.Point(151, 186)
        Me.TransDesc_Txt.MaxLength = 255
        Me.TransDesc_Txt.Multiline = True
        Me.TransDesc_Txt.Name = "TransDesc_Txt"
        Me.TransDesc_Txt.ReadOnly = True
        Me.TransDesc_Txt.Size = New System.Drawing.Size(243, 86)
        Me.TransDesc_Txt.TabIndex = 4
        '
        'TransDesc_Lbl
        '
        Me.TransDesc_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransDesc_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransDesc_Lbl.ForeColor = System.Drawing.Color.Black
        Me.TransDesc_Lbl.Location = New System.Drawing.Point(17, 186)
        Me.TransDesc_Lbl.Name = "TransDesc_Lbl"
        Me.TransDesc_Lbl.Size = New System.Drawing.Size(115, 17)
        Me.TransDesc_Lbl.TabIndex = 54
        Me.TransDesc_Lbl.Text = "Description"
        Me.TransDesc_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lines_Pnl
        '
        Me.Lines_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lines_Pnl.Controls.Add(Me.Total_Pnl)
        Me.Lines_Pnl.Controls.Add(Me.GridCtr_Pnl)
        Me.Lines_Pnl.Controls.Add(Me.DG_Entry)
        Me.Lines_Pnl.Location = New System.Drawing.Point(420, 0)
        Me.Lines_Pnl.Name = "Lines_Pnl"
        Me.Lines_Pnl.Size = New System.Drawing.Size(752, 457)
        Me.Lines_Pnl.TabIndex = 5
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
        Me.Total_Pnl.Location = New System.Drawing.Point(534, 382)
        Me.Total_Pnl.Name = "Total_Pnl"
        Me.Total_Pnl.Size = New System.Drawing.Size(200, 61)
        Me.Total_Pnl.TabIndex = 148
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
        'Control_Stp
        '
        Me.Control_Stp.AutoSize = False
        Me.Control_Stp.BackColor = System.Drawing.Color.Silver
        Me.Control_Stp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Control_Stp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.New_Btm, Me.Edit_Btm, Me.Copy_Btm, Me.Reverse_Btm, Me.Delete_Btm, Me.Save_Btm, Me.Validate_Btm, Me.Cancel_Btm, Me.ToolStripSeparator1, Me.Info_Btm})
        Me.Control_Stp.Location = New System.Drawing.Point(0, 0)
        Me.Control_Stp.Name = "Control_Stp"
        Me.Control_Stp.Size = New System.Drawing.Size(1183, 50)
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
        'Reverse_Btm
        '
        Me.Reverse_Btm.AutoSize = False
        Me.Reverse_Btm.Enabled = False
        Me.Reverse_Btm.Image = My.Resources.Resources.R_icon_16
        Me.Reverse_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Reverse_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Reverse_Btm.Name = "Reverse_Btm"
        Me.Reverse_Btm.Size = New System.Drawing.Size(60, 35)
        Me.Reverse_Btm.Text = "&Reverse"
        Me.Reverse_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Reverse_Btm.ToolTipText = "Copy a Reverse of the existing entry to a new entry"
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
        'Focus_Txt
        '
        Me.Focus_Txt.Location = New System.Drawing.Point(600, 272)
        Me.Focus_Txt.Name = "Focus_Txt"
        Me.Focus_Txt.Size = New System.Drawing.Size(55, 20)
        Me.Focus_Txt.TabIndex = 77
        Me.Focus_Txt.TabStop = False
        Me.Focus_Txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'JE_Frm
        '
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1183, 634)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JE_Frm"
        Me.Text = "Journal Entry"
        CType(Me.DG_Entry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridCtr_Pnl.ResumeLayout(False)
        Me.Main_Pnl.ResumeLayout(False)
        Me.Main_Pnl.PerformLayout()
        Me.Entry_Pnl.ResumeLayout(False)
        Me.Trans_Pnl.ResumeLayout(False)
        Me.Trans_Pnl.PerformLayout()
        Me.Info_Pnl.ResumeLayout(False)
        Me.TransNavigation_Pnl.ResumeLayout(False)
        Me.TransNavigation_Pnl.PerformLayout()
        Me.Lines_Pnl.ResumeLayout(False)
        Me.Total_Pnl.ResumeLayout(False)
        Me.Control_Stp.ResumeLayout(False)
        Me.Control_Stp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
