Partial Class RC_Frm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Main_Pnl As System.Windows.Forms.Panel
    Friend WithEvents TransType_Lbl As System.Windows.Forms.Label
    Friend WithEvents txtEdit As System.Windows.Forms.TextBox
    Friend WithEvents Trans_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Transaction_ID As System.Windows.Forms.Label
    Friend WithEvents FiscalYear_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents FiscalYear_Lbl As System.Windows.Forms.Label
    Friend WithEvents TransNavigation_Pnl As System.Windows.Forms.Panel
    Friend WithEvents TransNext_Btm As System.Windows.Forms.Button
    Friend WithEvents TransLast_Btm As System.Windows.Forms.Button
    Friend WithEvents TransFirst_Btm As System.Windows.Forms.Button
    Friend WithEvents TransPrevious_Btm As System.Windows.Forms.Button
    Friend WithEvents TransNo_Txt As System.Windows.Forms.TextBox
    Friend WithEvents TransDesc_Txt As System.Windows.Forms.TextBox
    Friend WithEvents TransDesc_Lbl As System.Windows.Forms.Label
    Friend WithEvents Customer_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents TransNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents Customer_Lbl As System.Windows.Forms.Label
    Friend WithEvents CashAcc_Lbl As System.Windows.Forms.Label
    Friend WithEvents CashAcc_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents TransDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents TransDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents CashApplication_Pnl As System.Windows.Forms.Panel
    Friend WithEvents CustomerBank_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CustomerBank_Lbl As System.Windows.Forms.Label
    Friend WithEvents DueDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents DueDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents CheckNo_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CheckNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents DG_Entry As System.Windows.Forms.DataGridView
    Friend WithEvents ReceiptType_Lbl As System.Windows.Forms.Label
    Friend WithEvents ReceiptType_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Amount_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Amount_Lbl As System.Windows.Forms.Label
    Friend WithEvents GridCtr_Pnl As System.Windows.Forms.Panel
    Friend WithEvents AutoApply_Btm As System.Windows.Forms.Button
    Friend WithEvents Reset_Btm As System.Windows.Forms.Button
    Friend WithEvents FindTrans_Btm As System.Windows.Forms.Button
    Friend WithEvents Info_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LastUpdated_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CreatedBy_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
