Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProfitAndLoss_Frm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Main_Pnl = New System.Windows.Forms.Panel()
        Me.Chart_Pnl = New System.Windows.Forms.Panel()
        Me.Grid_Pnl = New System.Windows.Forms.Panel()
        Me.DG_Report = New System.Windows.Forms.DataGridView()
        Me.Control_Pnl = New System.Windows.Forms.Panel()
        Me.Buttons_Tsp = New System.Windows.Forms.ToolStrip()
        Me.ExportToExcel_Btm = New System.Windows.Forms.ToolStripButton()
        Me.AutoRefresh_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Run_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableOptions_Pnl = New System.Windows.Forms.Panel()
        Me.ShowMonths_Chx = New System.Windows.Forms.CheckBox()
        Me.ChartOptions_Pnl = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChartOptions_Cbx = New System.Windows.Forms.ComboBox()
        Me.ThreeD_Chx = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ShowGridLines_Chx = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.ShowTitle_Chx = New System.Windows.Forms.CheckBox()
        Me.PaletteStyle_Cbx = New System.Windows.Forms.ComboBox()
        Me.ShowLegends_Chx = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChartType_Cbx = New System.Windows.Forms.ComboBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Chart_Btn = New System.Windows.Forms.RadioButton()
        Me.ShowOutput_Lbl = New System.Windows.Forms.Label()
        Me.Table_Rbn = New System.Windows.Forms.RadioButton()
        Me.Main_Tsp = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.FiscalYear_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.FromPeriod_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.FromPeriod_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.ToPeriod_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.ToPeriod_Cbx = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Main_Pnl.SuspendLayout()
        Me.Grid_Pnl.SuspendLayout()
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Control_Pnl.SuspendLayout()
        Me.Buttons_Tsp.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableOptions_Pnl.SuspendLayout()
        Me.ChartOptions_Pnl.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Main_Tsp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Main_Pnl
        '
        Me.Main_Pnl.BackColor = System.Drawing.Color.White
        Me.Main_Pnl.Controls.Add(Me.Chart_Pnl)
        Me.Main_Pnl.Controls.Add(Me.Grid_Pnl)
        Me.Main_Pnl.Controls.Add(Me.Control_Pnl)
        Me.Main_Pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Main_Pnl.Name = "Main_Pnl"
        Me.Main_Pnl.Size = New System.Drawing.Size(1324, 545)
        Me.Main_Pnl.TabIndex = 90
        Me.Main_Pnl.TabStop = True
        '
        'Chart_Pnl
        '
        Me.Chart_Pnl.BackColor = System.Drawing.Color.Lavender
        Me.Chart_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Chart_Pnl.Location = New System.Drawing.Point(34, 76)
        Me.Chart_Pnl.Name = "Chart_Pnl"
        Me.Chart_Pnl.Size = New System.Drawing.Size(1200, 555)
        Me.Chart_Pnl.TabIndex = 88
        Me.Chart_Pnl.Visible = False
        '
        'Grid_Pnl
        '
        Me.Grid_Pnl.BackColor = System.Drawing.Color.Lavender
        Me.Grid_Pnl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid_Pnl.Controls.Add(Me.DG_Report)
        Me.Grid_Pnl.Location = New System.Drawing.Point(20, 90)
        Me.Grid_Pnl.Name = "Grid_Pnl"
        Me.Grid_Pnl.Size = New System.Drawing.Size(1200, 555)
        Me.Grid_Pnl.TabIndex = 87
        '
        'DG_Report
        '
        Me.DG_Report.AllowUserToAddRows = False
        Me.DG_Report.AllowUserToDeleteRows = False
        Me.DG_Report.AllowUserToResizeRows = False
        Me.DG_Report.BackgroundColor = System.Drawing.Color.Lavender
        Me.DG_Report.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DG_Report.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.DG_Report.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DG_Report.ColumnHeadersHeight = 22
        Me.DG_Report.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DG_Report.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DG_Report.EnableHeadersVisualStyles = False
        Me.DG_Report.GridColor = System.Drawing.Color.Blue
        Me.DG_Report.Location = New System.Drawing.Point(0, 0)
        Me.DG_Report.MultiSelect = False
        Me.DG_Report.Name = "DG_Report"
        Me.DG_Report.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(9, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DG_Report.RowHeadersVisible = False
        Me.DG_Report.RowHeadersWidth = 20
        Me.DG_Report.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DG_Report.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.DG_Report.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DG_Report.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DG_Report.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_Report.Size = New System.Drawing.Size(1200, 552)
        Me.DG_Report.TabIndex = 13
        '
        'Control_Pnl
        '
        Me.Control_Pnl.BackColor = System.Drawing.Color.LightGray
        Me.Control_Pnl.Controls.Add(Me.Buttons_Tsp)
        Me.Control_Pnl.Controls.Add(Me.Panel1)
        Me.Control_Pnl.Controls.Add(Me.Main_Tsp)
        Me.Control_Pnl.Dock = System.Windows.Forms.DockStyle.Top
        Me.Control_Pnl.Location = New System.Drawing.Point(0, 0)
        Me.Control_Pnl.Name = "Control_Pnl"
        Me.Control_Pnl.Size = New System.Drawing.Size(1324, 70)
        Me.Control_Pnl.TabIndex = 86
        '
        'Buttons_Tsp
        '
        Me.Buttons_Tsp.AutoSize = False
        Me.Buttons_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Buttons_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Buttons_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Buttons_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Buttons_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToExcel_Btm, Me.AutoRefresh_Btm, Me.Run_Btm})
        Me.Buttons_Tsp.Location = New System.Drawing.Point(926, 0)
        Me.Buttons_Tsp.Name = "Buttons_Tsp"
        Me.Buttons_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Buttons_Tsp.Size = New System.Drawing.Size(443, 70)
        Me.Buttons_Tsp.TabIndex = 83
        Me.Buttons_Tsp.TabStop = True
        '
        'ExportToExcel_Btm
        '
        Me.ExportToExcel_Btm.AutoSize = False
        Me.ExportToExcel_Btm.Image = My.Resources.Resources.excel
        Me.ExportToExcel_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ExportToExcel_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportToExcel_Btm.Margin = New System.Windows.Forms.Padding(5, 10, 0, 2)
        Me.ExportToExcel_Btm.Name = "ExportToExcel_Btm"
        Me.ExportToExcel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.ExportToExcel_Btm.Text = "Export"
        Me.ExportToExcel_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ExportToExcel_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AutoRefresh_Btm
        '
        Me.AutoRefresh_Btm.AutoSize = False
        Me.AutoRefresh_Btm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AutoRefresh_Btm.Image = My.Resources.Resources.run_32
        Me.AutoRefresh_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AutoRefresh_Btm.Margin = New System.Windows.Forms.Padding(0, 10, 0, 2)
        Me.AutoRefresh_Btm.Name = "AutoRefresh_Btm"
        Me.AutoRefresh_Btm.Size = New System.Drawing.Size(50, 35)
        Me.AutoRefresh_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AutoRefresh_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Run_Btm
        '
        Me.Run_Btm.AutoSize = False
        Me.Run_Btm.Image = My.Resources.Resources.arrow_refresh_4_icon_32
        Me.Run_Btm.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Run_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Run_Btm.Margin = New System.Windows.Forms.Padding(0, 10, 10, 2)
        Me.Run_Btm.Name = "Run_Btm"
        Me.Run_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Run_Btm.Text = "Run"
        Me.Run_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Run_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Run_Btm.ToolTipText = "Run (F5)"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableOptions_Pnl)
        Me.Panel1.Controls.Add(Me.ChartOptions_Pnl)
        Me.Panel1.Controls.Add(Me.Chart_Btn)
        Me.Panel1.Controls.Add(Me.ShowOutput_Lbl)
        Me.Panel1.Controls.Add(Me.Table_Rbn)
        Me.Panel1.Location = New System.Drawing.Point(189, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 65)
        Me.Panel1.TabIndex = 85
        '
        'TableOptions_Pnl
        '
        Me.TableOptions_Pnl.Controls.Add(Me.ShowMonths_Chx)
        Me.TableOptions_Pnl.Location = New System.Drawing.Point(185, 0)
        Me.TableOptions_Pnl.Name = "TableOptions_Pnl"
        Me.TableOptions_Pnl.Size = New System.Drawing.Size(100, 62)
        Me.TableOptions_Pnl.TabIndex = 121
        '
        'ShowMonths_Chx
        '
        Me.ShowMonths_Chx.Checked = True
        Me.ShowMonths_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowMonths_Chx.ForeColor = System.Drawing.Color.Black
        Me.ShowMonths_Chx.Location = New System.Drawing.Point(6, 24)
        Me.ShowMonths_Chx.Name = "ShowMonths_Chx"
        Me.ShowMonths_Chx.Size = New System.Drawing.Size(91, 17)
        Me.ShowMonths_Chx.TabIndex = 20
        Me.ShowMonths_Chx.Text = "Show Months"
        Me.ShowMonths_Chx.UseVisualStyleBackColor = True
        '
        'ChartOptions_Pnl
        '
        Me.ChartOptions_Pnl.Controls.Add(Me.Label5)
        Me.ChartOptions_Pnl.Controls.Add(Me.ChartOptions_Cbx)
        Me.ChartOptions_Pnl.Controls.Add(Me.ThreeD_Chx)
        Me.ChartOptions_Pnl.Controls.Add(Me.Label4)
        Me.ChartOptions_Pnl.Controls.Add(Me.ShowGridLines_Chx)
        Me.ChartOptions_Pnl.Controls.Add(Me.Label3)
        Me.ChartOptions_Pnl.Controls.Add(Me.TrackBar1)
        Me.ChartOptions_Pnl.Controls.Add(Me.ShowTitle_Chx)
        Me.ChartOptions_Pnl.Controls.Add(Me.PaletteStyle_Cbx)
        Me.ChartOptions_Pnl.Controls.Add(Me.ShowLegends_Chx)
        Me.ChartOptions_Pnl.Controls.Add(Me.Label2)
        Me.ChartOptions_Pnl.Controls.Add(Me.Label1)
        Me.ChartOptions_Pnl.Controls.Add(Me.ChartType_Cbx)
        Me.ChartOptions_Pnl.Controls.Add(Me.ShapeContainer1)
        Me.ChartOptions_Pnl.Location = New System.Drawing.Point(291, 0)
        Me.ChartOptions_Pnl.Name = "ChartOptions_Pnl"
        Me.ChartOptions_Pnl.Size = New System.Drawing.Size(445, 65)
        Me.ChartOptions_Pnl.TabIndex = 122
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "Chart Options"
        '
        'ChartOptions_Cbx
        '
        Me.ChartOptions_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChartOptions_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChartOptions_Cbx.FormattingEnabled = True
        Me.ChartOptions_Cbx.Items.AddRange(New Object() {"Revenue", "Gross Margin", "Expenses", "Revenue & Expenses", "Net Income After Tax"})
        Me.ChartOptions_Cbx.Location = New System.Drawing.Point(8, 27)
        Me.ChartOptions_Cbx.Name = "ChartOptions_Cbx"
        Me.ChartOptions_Cbx.Size = New System.Drawing.Size(140, 21)
        Me.ChartOptions_Cbx.TabIndex = 125
        '
        'ThreeD_Chx
        '
        Me.ThreeD_Chx.Location = New System.Drawing.Point(389, 3)
        Me.ThreeD_Chx.Name = "ThreeD_Chx"
        Me.ThreeD_Chx.Size = New System.Drawing.Size(50, 15)
        Me.ThreeD_Chx.TabIndex = 66
        Me.ThreeD_Chx.Text = "3D"
        Me.ThreeD_Chx.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(264, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 11)
        Me.Label4.TabIndex = 130
        Me.Label4.Text = "Chart Format"
        '
        'ShowGridLines_Chx
        '
        Me.ShowGridLines_Chx.Location = New System.Drawing.Point(313, 3)
        Me.ShowGridLines_Chx.Name = "ShowGridLines_Chx"
        Me.ShowGridLines_Chx.Size = New System.Drawing.Size(73, 15)
        Me.ShowGridLines_Chx.TabIndex = 129
        Me.ShowGridLines_Chx.Text = "Grid Lines"
        Me.ShowGridLines_Chx.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(323, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Resize"
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(368, 37)
        Me.TrackBar1.Maximum = 600
        Me.TrackBar1.Minimum = 300
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(69, 20)
        Me.TrackBar1.TabIndex = 127
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrackBar1.Value = 500
        '
        'ShowTitle_Chx
        '
        Me.ShowTitle_Chx.Checked = True
        Me.ShowTitle_Chx.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowTitle_Chx.Location = New System.Drawing.Point(389, 19)
        Me.ShowTitle_Chx.Name = "ShowTitle_Chx"
        Me.ShowTitle_Chx.Size = New System.Drawing.Size(50, 15)
        Me.ShowTitle_Chx.TabIndex = 68
        Me.ShowTitle_Chx.Text = "Title"
        Me.ShowTitle_Chx.UseVisualStyleBackColor = True
        '
        'PaletteStyle_Cbx
        '
        Me.PaletteStyle_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PaletteStyle_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PaletteStyle_Cbx.FormattingEnabled = True
        Me.PaletteStyle_Cbx.Items.AddRange(New Object() {"Default", "Fire", "Berry", "Bright", "BrightPastel", "Chocolate", "EarthTones", "Excel", "Grayscale", "Light", "Pastel", "SeaGreen"})
        Me.PaletteStyle_Cbx.Location = New System.Drawing.Point(203, 27)
        Me.PaletteStyle_Cbx.Name = "PaletteStyle_Cbx"
        Me.PaletteStyle_Cbx.Size = New System.Drawing.Size(100, 21)
        Me.PaletteStyle_Cbx.TabIndex = 126
        '
        'ShowLegends_Chx
        '
        Me.ShowLegends_Chx.Location = New System.Drawing.Point(313, 18)
        Me.ShowLegends_Chx.Name = "ShowLegends_Chx"
        Me.ShowLegends_Chx.Size = New System.Drawing.Size(73, 15)
        Me.ShowLegends_Chx.TabIndex = 67
        Me.ShowLegends_Chx.Text = "Legends"
        Me.ShowLegends_Chx.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(166, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 125
        Me.Label2.Text = "Style"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(165, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "Type"
        '
        'ChartType_Cbx
        '
        Me.ChartType_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChartType_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChartType_Cbx.FormattingEnabled = True
        Me.ChartType_Cbx.Location = New System.Drawing.Point(202, 3)
        Me.ChartType_Cbx.Name = "ChartType_Cbx"
        Me.ChartType_Cbx.Size = New System.Drawing.Size(100, 21)
        Me.ChartType_Cbx.TabIndex = 123
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(445, 65)
        Me.ShapeContainer1.TabIndex = 131
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.Control
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 440
        Me.LineShape2.X2 = 441
        Me.LineShape2.Y1 = 1
        Me.LineShape2.Y2 = 63
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.Control
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 161
        Me.LineShape1.X2 = 162
        Me.LineShape1.Y1 = 2
        Me.LineShape1.Y2 = 64
        '
        'Chart_Btn
        '
        Me.Chart_Btn.Image = My.Resources.Resources.chart_32_2
        Me.Chart_Btn.Location = New System.Drawing.Point(92, 29)
        Me.Chart_Btn.Name = "Chart_Btn"
        Me.Chart_Btn.Size = New System.Drawing.Size(82, 35)
        Me.Chart_Btn.TabIndex = 120
        Me.Chart_Btn.Text = "Chart"
        Me.Chart_Btn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Chart_Btn.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Chart_Btn.UseVisualStyleBackColor = True
        '
        'ShowOutput_Lbl
        '
        Me.ShowOutput_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.ShowOutput_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowOutput_Lbl.ForeColor = System.Drawing.Color.Black
        Me.ShowOutput_Lbl.Location = New System.Drawing.Point(3, 22)
        Me.ShowOutput_Lbl.Name = "ShowOutput_Lbl"
        Me.ShowOutput_Lbl.Size = New System.Drawing.Size(90, 17)
        Me.ShowOutput_Lbl.TabIndex = 119
        Me.ShowOutput_Lbl.Text = "Show Output As:"
        Me.ShowOutput_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Table_Rbn
        '
        Me.Table_Rbn.Checked = True
        Me.Table_Rbn.Image = My.Resources.Resources.Table_24
        Me.Table_Rbn.Location = New System.Drawing.Point(92, 1)
        Me.Table_Rbn.Name = "Table_Rbn"
        Me.Table_Rbn.Size = New System.Drawing.Size(76, 35)
        Me.Table_Rbn.TabIndex = 86
        Me.Table_Rbn.TabStop = True
        Me.Table_Rbn.Text = "Table"
        Me.Table_Rbn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Table_Rbn.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Table_Rbn.UseVisualStyleBackColor = True
        '
        'Main_Tsp
        '
        Me.Main_Tsp.AutoSize = False
        Me.Main_Tsp.BackColor = System.Drawing.Color.LightGray
        Me.Main_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Main_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Main_Tsp.GripMargin = New System.Windows.Forms.Padding(0)
        Me.Main_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Main_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.FiscalYear_Cbx, Me.FromPeriod_Lbl, Me.FromPeriod_Cbx, Me.ToPeriod_Lbl, Me.ToPeriod_Cbx, Me.ToolStripSeparator2})
        Me.Main_Tsp.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.Main_Tsp.Location = New System.Drawing.Point(0, 0)
        Me.Main_Tsp.Name = "Main_Tsp"
        Me.Main_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Main_Tsp.Size = New System.Drawing.Size(1099, 70)
        Me.Main_Tsp.TabIndex = 82
        Me.Main_Tsp.TabStop = True
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(5, 10, 5, 2)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Padding = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.ToolStripLabel1.Size = New System.Drawing.Size(60, 17)
        Me.ToolStripLabel1.Text = "Fiscal Year"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FiscalYear_Cbx
        '
        Me.FiscalYear_Cbx.AutoSize = False
        Me.FiscalYear_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FiscalYear_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiscalYear_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FiscalYear_Cbx.Margin = New System.Windows.Forms.Padding(1, 10, 1, 0)
        Me.FiscalYear_Cbx.Name = "FiscalYear_Cbx"
        Me.FiscalYear_Cbx.Size = New System.Drawing.Size(55, 21)
        '
        'FromPeriod_Lbl
        '
        Me.FromPeriod_Lbl.AutoSize = False
        Me.FromPeriod_Lbl.Margin = New System.Windows.Forms.Padding(-120, 40, 0, 2)
        Me.FromPeriod_Lbl.Name = "FromPeriod_Lbl"
        Me.FromPeriod_Lbl.Padding = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.FromPeriod_Lbl.Size = New System.Drawing.Size(35, 17)
        Me.FromPeriod_Lbl.Text = "From"
        Me.FromPeriod_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FromPeriod_Cbx
        '
        Me.FromPeriod_Cbx.AutoSize = False
        Me.FromPeriod_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FromPeriod_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FromPeriod_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.FromPeriod_Cbx.Margin = New System.Windows.Forms.Padding(1, 40, 1, 0)
        Me.FromPeriod_Cbx.Name = "FromPeriod_Cbx"
        Me.FromPeriod_Cbx.Size = New System.Drawing.Size(50, 21)
        '
        'ToPeriod_Lbl
        '
        Me.ToPeriod_Lbl.AutoSize = False
        Me.ToPeriod_Lbl.Margin = New System.Windows.Forms.Padding(10, 40, 0, 2)
        Me.ToPeriod_Lbl.Name = "ToPeriod_Lbl"
        Me.ToPeriod_Lbl.Padding = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.ToPeriod_Lbl.Size = New System.Drawing.Size(20, 17)
        Me.ToPeriod_Lbl.Text = "To"
        Me.ToPeriod_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToPeriod_Cbx
        '
        Me.ToPeriod_Cbx.AutoSize = False
        Me.ToPeriod_Cbx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToPeriod_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ToPeriod_Cbx.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ToPeriod_Cbx.Margin = New System.Windows.Forms.Padding(1, 40, 1, 0)
        Me.ToPeriod_Cbx.Name = "ToPeriod_Cbx"
        Me.ToPeriod_Cbx.Size = New System.Drawing.Size(50, 21)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AutoSize = False
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 70)
        '
        'ProfitAndLoss_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1324, 545)
        Me.Controls.Add(Me.Main_Pnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProfitAndLoss_Frm"
        Me.Text = "Profit && Loss Analysis"
        Me.Main_Pnl.ResumeLayout(False)
        Me.Grid_Pnl.ResumeLayout(False)
        CType(Me.DG_Report, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Control_Pnl.ResumeLayout(False)
        Me.Buttons_Tsp.ResumeLayout(False)
        Me.Buttons_Tsp.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TableOptions_Pnl.ResumeLayout(False)
        Me.ChartOptions_Pnl.ResumeLayout(False)
        Me.ChartOptions_Pnl.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Main_Tsp.ResumeLayout(False)
        Me.Main_Tsp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Main_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Chart_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Grid_Pnl As System.Windows.Forms.Panel
    Friend WithEvents DG_Report As System.Windows.Forms.DataGridView
    Friend WithEvents Control_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableOptions_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ShowMonths_Chx As System.Windows.Forms.CheckBox
    Friend WithEvents ChartOptions_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ThreeD_Chx As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ShowGridLines_Chx As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents ShowTitle_Chx As System.Windows.Forms.CheckBox
    Friend WithEvents PaletteStyle_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents ShowLegends_Chx As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChartType_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Chart_Btn As System.Windows.Forms.RadioButton
    Friend WithEvents ShowOutput_Lbl As System.Windows.Forms.Label
    Friend WithEvents Table_Rbn As System.Windows.Forms.RadioButton
    Friend WithEvents Main_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents FiscalYear_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents FromPeriod_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents FromPeriod_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToPeriod_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToPeriod_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Buttons_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents ExportToExcel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents AutoRefresh_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Run_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChartOptions_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
