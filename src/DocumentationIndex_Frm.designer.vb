<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentationIndex_Frm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentationIndex_Frm))
        Me.TV_H = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Main_Tsp = New System.Windows.Forms.ToolStrip()
        Me.Search_Txt = New System.Windows.Forms.ToolStripTextBox()
        Me.Search_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.GoTo_Btm = New System.Windows.Forms.ToolStripButton()
        Me.Close_Btm = New System.Windows.Forms.ToolStripButton()
        Me.GoToItem_Lbl = New System.Windows.Forms.ToolStripLabel()
        Me.Reset_Btm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1.SuspendLayout()
        Me.Main_Tsp.SuspendLayout()
        Me.SuspendLayout()
        '
        'TV_H
        '
        Me.TV_H.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TV_H.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TV_H.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TV_H.ForeColor = System.Drawing.Color.Silver
        Me.TV_H.HideSelection = False
        Me.TV_H.HotTracking = True
        Me.TV_H.Location = New System.Drawing.Point(-1, 75)
        Me.TV_H.Name = "TV_H"
        Me.TV_H.ShowLines = False
        Me.TV_H.Size = New System.Drawing.Size(757, 514)
        Me.TV_H.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Lavender
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Main_Tsp)
        Me.Panel1.Location = New System.Drawing.Point(-2, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(758, 75)
        Me.Panel1.TabIndex = 0
        '
        'Main_Tsp
        '
        Me.Main_Tsp.AutoSize = False
        Me.Main_Tsp.BackColor = System.Drawing.Color.Transparent
        Me.Main_Tsp.Dock = System.Windows.Forms.DockStyle.None
        Me.Main_Tsp.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Main_Tsp.GripMargin = New System.Windows.Forms.Padding(0)
        Me.Main_Tsp.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.Main_Tsp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Search_Txt, Me.Search_Btm, Me.ToolStripSeparator2, Me.GoToItem_Lbl, Me.ToolStripSeparator1, Me.GoTo_Btm, Me.Reset_Btm, Me.Close_Btm})
        Me.Main_Tsp.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.Main_Tsp.Location = New System.Drawing.Point(5, 16)
        Me.Main_Tsp.Name = "Main_Tsp"
        Me.Main_Tsp.Padding = New System.Windows.Forms.Padding(0)
        Me.Main_Tsp.Size = New System.Drawing.Size(749, 54)
        Me.Main_Tsp.TabIndex = 83
        Me.Main_Tsp.TabStop = True
        '
        'Search_Txt
        '
        Me.Search_Txt.AutoSize = False
        Me.Search_Txt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Search_Txt.Margin = New System.Windows.Forms.Padding(10, 10, 1, 0)
        Me.Search_Txt.MaxLength = 75
        Me.Search_Txt.Name = "Search_Txt"
        Me.Search_Txt.Size = New System.Drawing.Size(200, 22)
        Me.Search_Txt.ToolTipText = "Type search text and press Enter"
        '
        'Search_Btm
        '
        Me.Search_Btm.AutoSize = False
        Me.Search_Btm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Search_Btm.Image = My.Resources.Resources.zoom_selection_16
        Me.Search_Btm.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Search_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Search_Btm.Margin = New System.Windows.Forms.Padding(0, 5, 0, 2)
        Me.Search_Btm.Name = "Search_Btm"
        Me.Search_Btm.Size = New System.Drawing.Size(32, 32)
        Me.Search_Btm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Search_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Search_Btm.ToolTipText = "Find search text"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.AutoSize = False
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 50)
        '
        'GoTo_Btm
        '
        Me.GoTo_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.GoTo_Btm.AutoSize = False
        Me.GoTo_Btm.BackColor = System.Drawing.Color.Transparent
        Me.GoTo_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.GoTo_Btm.ForeColor = System.Drawing.Color.Black
        Me.GoTo_Btm.Image = My.Resources.Resources.Ok_Blue_32
        Me.GoTo_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GoTo_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.GoTo_Btm.Name = "GoTo_Btm"
        Me.GoTo_Btm.Size = New System.Drawing.Size(50, 35)
        Me.GoTo_Btm.Text = "GoTo"
        Me.GoTo_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Close_Btm
        '
        Me.Close_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Close_Btm.AutoSize = False
        Me.Close_Btm.BackColor = System.Drawing.Color.Transparent
        Me.Close_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Close_Btm.ForeColor = System.Drawing.Color.Black
        Me.Close_Btm.Image = My.Resources.Resources.Cancel_16
        Me.Close_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Close_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.Close_Btm.Name = "Close_Btm"
        Me.Close_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Close_Btm.Text = "Cancel"
        Me.Close_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GoToItem_Lbl
        '
        Me.GoToItem_Lbl.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.GoToItem_Lbl.AutoSize = False
        Me.GoToItem_Lbl.BackColor = System.Drawing.Color.Maroon
        Me.GoToItem_Lbl.Name = "GoToItem_Lbl"
        Me.GoToItem_Lbl.Size = New System.Drawing.Size(250, 30)
        Me.GoToItem_Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Reset_Btm
        '
        Me.Reset_Btm.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Reset_Btm.AutoSize = False
        Me.Reset_Btm.BackColor = System.Drawing.Color.Transparent
        Me.Reset_Btm.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Reset_Btm.ForeColor = System.Drawing.Color.Black
        Me.Reset_Btm.Image = My.Resources.Resources.refresh_32
        Me.Reset_Btm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Reset_Btm.Margin = New System.Windows.Forms.Padding(3, 1, 5, 2)
        Me.Reset_Btm.Name = "Reset_Btm"
        Me.Reset_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Reset_Btm.Text = "Reset"
        Me.Reset_Btm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AutoSize = False
        Me.ToolStripSeparator1.Margin = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 50)
        '
        'DocumentationIndex_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(755, 590)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TV_H)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "DocumentationIndex_Frm"
        Me.Text = "Help Index"
        Me.Panel1.ResumeLayout(False)
        Me.Main_Tsp.ResumeLayout(False)
        Me.Main_Tsp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TV_H As System.Windows.Forms.TreeView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Main_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents Search_Txt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Search_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Close_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents GoTo_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GoToItem_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Reset_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
