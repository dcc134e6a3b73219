Partial Class JE_Frm
    Inherits System.Windows.Forms.Form

    Friend WithEvents DG_Entry As System.Windows.Forms.DataGridView
    Friend WithEvents TransDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents TransID_Lbl As System.Windows.Forms.Label
    Friend WithEvents GridCtr_Pnl As System.Windows.Forms.Panel
    Friend WithEvents SelectAcc_Btm As System.Windows.Forms.Button
    Friend WithEvents PLugDiff_Btm As System.Windows.Forms.Button
    Friend WithEvents ClearGrid_Btm As System.Windows.Forms.Button
    Friend WithEvents DeleteRow_Btm As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TransDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtEdit As System.Windows.Forms.TextBox
    Friend WithEvents TransNo_Txt As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripDropDownMenu1 As System.Windows.Forms.ToolStripDropDownMenu
    Friend WithEvents Main_Pnl As System.Windows.Forms.Panel
    Friend WithEvents TransDesc_Txt As System.Windows.Forms.TextBox
    Friend WithEvents TransDesc_Lbl As System.Windows.Forms.Label
    Friend WithEvents FiscalYear_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents TransNavigation_Pnl As System.Windows.Forms.Panel
    Friend WithEvents TransNext_Btm As System.Windows.Forms.Button
    Friend WithEvents TransLast_Btm As System.Windows.Forms.Button
    Friend WithEvents TransFirst_Btm As System.Windows.Forms.Button
    Friend WithEvents TransPrevious_Btm As System.Windows.Forms.Button
    Friend WithEvents FiscalYear_Lbl As System.Windows.Forms.Label
    Friend WithEvents TransNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents Info_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LastUpdated_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CreatedBy_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateCreated_Lbl As System.Windows.Forms.Label
    Friend WithEvents Trans_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Lines_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents New_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Edit_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Delete_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Validate_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Save_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cancel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Info_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Control_Stp As System.Windows.Forms.ToolStrip
    Friend WithEvents Entry_Pnl As System.Windows.Forms.Panel
    Friend WithEvents FindTrans_Btm As System.Windows.Forms.Button
    Friend WithEvents Focus_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Reverse_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
