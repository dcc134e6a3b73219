<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountScr2_Frm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccountScr2_Frm))
        Me.Search_Txt = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DG_Details = New System.Windows.Forms.DataGridView()
        Me.Acc_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Account = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Acc_Desc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LevelA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Level = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Remove_Btm = New System.Windows.Forms.Button()
        Me.Add_Btm = New System.Windows.Forms.Button()
        Me.Down_Btm = New System.Windows.Forms.Button()
        Me.DDown_Btm = New System.Windows.Forms.Button()
        Me.DUp_Btm = New System.Windows.Forms.Button()
        Me.Up_Btm = New System.Windows.Forms.Button()
        Me.TV_M = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TV_S = New System.Windows.Forms.TreeView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Search_Lbl = New System.Windows.Forms.Label()
        Me.Cancel_Btm = New System.Windows.Forms.Button()
        Me.OK_Btm = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Group_Lbl = New System.Windows.Forms.Label()
        Me.GroupFilter_Cbx = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        CType(Me.DG_Details, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Search_Txt
        '
        Me.Search_Txt.Location = New System.Drawing.Point(13, 21)
        Me.Search_Txt.Name = "Search_Txt"
        Me.Search_Txt.Size = New System.Drawing.Size(120, 20)
        Me.Search_Txt.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.DG_Details)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Remove_Btm)
        Me.Panel1.Controls.Add(Me.Add_Btm)
        Me.Panel1.Controls.Add(Me.Down_Btm)
        Me.Panel1.Controls.Add(Me.DDown_Btm)
        Me.Panel1.Controls.Add(Me.DUp_Btm)
        Me.Panel1.Controls.Add(Me.Up_Btm)
        Me.Panel1.Controls.Add(Me.TV_M)
        Me.Panel1.Controls.Add(Me.TV_S)
        Me.Panel1.Location = New System.Drawing.Point(9, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 380)
        Me.Panel1.TabIndex = 18
        '
        'DG_Details
        '
        Me.DG_Details.AllowUserToAddRows = False
        Me.DG_Details.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_Details.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Acc_ID, Me.Account, Me.Acc_Desc, Me.LevelA, Me.Level, Me.Type})
        Me.DG_Details.Location = New System.Drawing.Point(19, 343)
        Me.DG_Details.Name = "DG_Details"
        Me.DG_Details.Size = New System.Drawing.Size(274, 35)
        Me.DG_Details.TabIndex = 68
        Me.DG_Details.Visible = False
        '
        'Acc_ID
        '
        Me.Acc_ID.HeaderText = "Acc_ID"
        Me.Acc_ID.Name = "Acc_ID"
        '
        'Account
        '
        Me.Account.HeaderText = "Account"
        Me.Account.Name = "Account"
        '
        'Acc_Desc
        '
        Me.Acc_Desc.HeaderText = "Acc_Desc"
        Me.Acc_Desc.Name = "Acc_Desc"
        '
        'LevelA
        '
        Me.LevelA.HeaderText = "LevelA"
        Me.LevelA.Name = "LevelA"
        '
        'Level
        '
        Me.Level.HeaderText = "Level"
        Me.Level.Name = "Level"
        '
        'Type
        '
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label8.Location = New System.Drawing.Point(344, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(298, 25)
        Me.Label8.TabIndex = 67
        Me.Label8.Text = "Selected Accounts"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label7.Location = New System.Drawing.Point(7, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(298, 25)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Available Accounts"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Remove_Btm
        '
        Me.Remove_Btm.BackgroundImage = My.Resources.Resources.gnome_go_previous
        Me.Remove_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Remove_Btm.FlatAppearance.BorderSize = 0
        Me.Remove_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.Remove_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Remove_Btm.Location = New System.Drawing.Point(313, 188)
        Me.Remove_Btm.Name = "Remove_Btm"
        Me.Remove_Btm.Size = New System.Drawing.Size(22, 23)
        Me.Remove_Btm.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.Remove_Btm, "Remove")
        Me.Remove_Btm.UseVisualStyleBackColor = True
        '
        'Add_Btm
        '
        Me.Add_Btm.BackgroundImage = My.Resources.Resources.gnome_go_next
        Me.Add_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Add_Btm.FlatAppearance.BorderSize = 0
        Me.Add_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.Add_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Add_Btm.Location = New System.Drawing.Point(313, 161)
        Me.Add_Btm.Name = "Add_Btm"
        Me.Add_Btm.Size = New System.Drawing.Size(22, 23)
        Me.Add_Btm.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Add_Btm, "Add")
        Me.Add_Btm.UseVisualStyleBackColor = True
        '
        'Down_Btm
        '
        Me.Down_Btm.BackgroundImage = My.Resources.Resources.gnome_go_down
        Me.Down_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Down_Btm.FlatAppearance.BorderSize = 0
        Me.Down_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.Down_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Down_Btm.Location = New System.Drawing.Point(584, 345)
        Me.Down_Btm.Name = "Down_Btm"
        Me.Down_Btm.Size = New System.Drawing.Size(22, 23)
        Me.Down_Btm.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.Down_Btm, "Move Down")
        Me.Down_Btm.UseVisualStyleBackColor = True
        '
        'DDown_Btm
        '
        Me.DDown_Btm.BackgroundImage = My.Resources.Resources.gnome_go_bottom
        Me.DDown_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DDown_Btm.FlatAppearance.BorderSize = 0
        Me.DDown_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.DDown_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DDown_Btm.Location = New System.Drawing.Point(604, 345)
        Me.DDown_Btm.Name = "DDown_Btm"
        Me.DDown_Btm.Size = New System.Drawing.Size(22, 23)
        Me.DDown_Btm.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.DDown_Btm, "Move To Bottom")
        Me.DDown_Btm.UseVisualStyleBackColor = True
        '
        'DUp_Btm
        '
        Me.DUp_Btm.BackgroundImage = My.Resources.Resources.gnome_go_top
        Me.DUp_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DUp_Btm.FlatAppearance.BorderSize = 0
        Me.DUp_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.DUp_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DUp_Btm.Location = New System.Drawing.Point(364, 345)
        Me.DUp_Btm.Name = "DUp_Btm"
        Me.DUp_Btm.Size = New System.Drawing.Size(22, 23)
        Me.DUp_Btm.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.DUp_Btm, "Move To Top")
        Me.DUp_Btm.UseVisualStyleBackColor = True
        '
        'Up_Btm
        '
        Me.Up_Btm.BackgroundImage = My.Resources.Resources.gnome_go_up
        Me.Up_Btm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Up_Btm.FlatAppearance.BorderSize = 0
        Me.Up_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightSkyBlue
        Me.Up_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Up_Btm.Location = New System.Drawing.Point(385, 345)
        Me.Up_Btm.Name = "Up_Btm"
        Me.Up_Btm.Size = New System.Drawing.Size(22, 23)
        Me.Up_Btm.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.Up_Btm, "Move Up")
        Me.Up_Btm.UseVisualStyleBackColor = True
        '
        'TV_M
        '
        Me.TV_M.BackColor = System.Drawing.Color.Black
        Me.TV_M.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TV_M.ForeColor = System.Drawing.Color.White
        Me.TV_M.HideSelection = False
        Me.TV_M.ImageIndex = 0
        Me.TV_M.ImageList = Me.ImageList1
        Me.TV_M.LineColor = System.Drawing.Color.White
        Me.TV_M.Location = New System.Drawing.Point(7, 32)
        Me.TV_M.Name = "TV_M"
        Me.TV_M.SelectedImageIndex = 0
        Me.TV_M.Size = New System.Drawing.Size(298, 305)
        Me.TV_M.TabIndex = 3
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
        'TV_S
        '
        Me.TV_S.BackColor = System.Drawing.Color.Black
        Me.TV_S.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TV_S.ForeColor = System.Drawing.Color.White
        Me.TV_S.HideSelection = False
        Me.TV_S.ImageIndex = 0
        Me.TV_S.ImageList = Me.ImageList1
        Me.TV_S.Location = New System.Drawing.Point(344, 32)
        Me.TV_S.Name = "TV_S"
        Me.TV_S.SelectedImageIndex = 0
        Me.TV_S.Size = New System.Drawing.Size(298, 305)
        Me.TV_S.TabIndex = 5
        '
        'Search_Lbl
        '
        Me.Search_Lbl.AutoSize = True
        Me.Search_Lbl.ForeColor = System.Drawing.Color.White
        Me.Search_Lbl.Location = New System.Drawing.Point(14, 5)
        Me.Search_Lbl.Name = "Search_Lbl"
        Me.Search_Lbl.Size = New System.Drawing.Size(44, 13)
        Me.Search_Lbl.TabIndex = 2
        Me.Search_Lbl.Text = "Search:"
        '
        'Cancel_Btm
        '
        Me.Cancel_Btm.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.Cancel_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.Cancel_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Btm.ForeColor = System.Drawing.Color.White
        Me.Cancel_Btm.Location = New System.Drawing.Point(534, 446)
        Me.Cancel_Btm.Name = "Cancel_Btm"
        Me.Cancel_Btm.Size = New System.Drawing.Size(50, 35)
        Me.Cancel_Btm.TabIndex = 8
        Me.Cancel_Btm.Text = "&Cancel"
        Me.Cancel_Btm.UseVisualStyleBackColor = True
        '
        'OK_Btm
        '
        Me.OK_Btm.BackColor = System.Drawing.Color.Black
        Me.OK_Btm.FlatAppearance.BorderColor = System.Drawing.Color.DodgerBlue
        Me.OK_Btm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DodgerBlue
        Me.OK_Btm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Btm.ForeColor = System.Drawing.Color.White
        Me.OK_Btm.Location = New System.Drawing.Point(601, 446)
        Me.OK_Btm.Name = "OK_Btm"
        Me.OK_Btm.Size = New System.Drawing.Size(50, 35)
        Me.OK_Btm.TabIndex = 7
        Me.OK_Btm.Text = "&Ok"
        Me.OK_Btm.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label5.Location = New System.Drawing.Point(36, 473)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 14)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Account"
        '
        'Label6
        '
        Me.Label6.ImageKey = "node_insert_child.ico"
        Me.Label6.ImageList = Me.ImageList1
        Me.Label6.Location = New System.Drawing.Point(9, 474)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 12)
        Me.Label6.TabIndex = 68
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label3.Location = New System.Drawing.Point(36, 459)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 14)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "Group"
        '
        'Label4
        '
        Me.Label4.ImageKey = "folder_blue128x128.png"
        Me.Label4.ImageList = Me.ImageList1
        Me.Label4.Location = New System.Drawing.Point(9, 459)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 12)
        Me.Label4.TabIndex = 66
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SkyBlue
        Me.Label2.Location = New System.Drawing.Point(36, 442)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 14)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "Top Node"
        '
        'Label1
        '
        Me.Label1.ImageKey = "programs_group_ii24x24.png"
        Me.Label1.ImageList = Me.ImageList1
        Me.Label1.Location = New System.Drawing.Point(9, 442)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 12)
        Me.Label1.TabIndex = 64
        '
        'Group_Lbl
        '
        Me.Group_Lbl.ForeColor = System.Drawing.Color.White
        Me.Group_Lbl.Location = New System.Drawing.Point(471, 5)
        Me.Group_Lbl.Name = "Group_Lbl"
        Me.Group_Lbl.Size = New System.Drawing.Size(120, 13)
        Me.Group_Lbl.TabIndex = 72
        Me.Group_Lbl.Text = "Filter By Group:"
        '
        'GroupFilter_Cbx
        '
        Me.GroupFilter_Cbx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupFilter_Cbx.FormattingEnabled = True
        Me.GroupFilter_Cbx.Location = New System.Drawing.Point(474, 21)
        Me.GroupFilter_Cbx.Name = "GroupFilter_Cbx"
        Me.GroupFilter_Cbx.Size = New System.Drawing.Size(189, 21)
        Me.GroupFilter_Cbx.TabIndex = 71
        '
        'AccountScr2_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(676, 496)
        Me.Controls.Add(Me.Group_Lbl)
        Me.Controls.Add(Me.GroupFilter_Cbx)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Search_Txt)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Search_Lbl)
        Me.Controls.Add(Me.Cancel_Btm)
        Me.Controls.Add(Me.OK_Btm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AccountScr2_Frm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account Selection Screen"
        Me.Panel1.ResumeLayout(False)
        CType(Me.DG_Details, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Search_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TV_M As System.Windows.Forms.TreeView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Search_Lbl As System.Windows.Forms.Label
    Friend WithEvents Cancel_Btm As System.Windows.Forms.Button
    Friend WithEvents OK_Btm As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Remove_Btm As System.Windows.Forms.Button
    Friend WithEvents Add_Btm As System.Windows.Forms.Button
    Friend WithEvents Down_Btm As System.Windows.Forms.Button
    Friend WithEvents DDown_Btm As System.Windows.Forms.Button
    Friend WithEvents DUp_Btm As System.Windows.Forms.Button
    Friend WithEvents Up_Btm As System.Windows.Forms.Button
    Friend WithEvents TV_S As System.Windows.Forms.TreeView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Group_Lbl As System.Windows.Forms.Label
    Friend WithEvents GroupFilter_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DG_Details As System.Windows.Forms.DataGridView
    Friend WithEvents Acc_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Account As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Acc_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LevelA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Level As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
