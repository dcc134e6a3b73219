Partial Class Control_Frm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Accounts_Btm As System.Windows.Forms.Button
    Friend WithEvents Customer_Btm As System.Windows.Forms.Button
    Friend WithEvents BackupRestore_Btm As System.Windows.Forms.Button
    Friend WithEvents PlusMinus_Btm As System.Windows.Forms.Button
    Friend WithEvents Up_Btm As System.Windows.Forms.Button
    Friend WithEvents Down_Btm As System.Windows.Forms.Button
    Friend WithEvents Delete_Btm As System.Windows.Forms.Button
    Friend WithEvents Acc_TV As System.Windows.Forms.TreeView
    Friend WithEvents Stat_Type_Lst As System.Windows.Forms.ListBox
    Friend WithEvents Show_ID_Cbx As System.Windows.Forms.CheckBox
    Friend WithEvents AccID_Lbl As System.Windows.Forms.Label
    Friend WithEvents AccDesc_Lbl As System.Windows.Forms.Label
    Friend WithEvents Account_Lbl As System.Windows.Forms.Label
    Friend WithEvents Parent_Lbl As System.Windows.Forms.Label
    Friend WithEvents LineType_Lbl As System.Windows.Forms.Label
    Friend WithEvents AccDesc_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Account_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Type_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Parent_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Category_Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents UploadFile_Btm As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CustUploadPath_Lbl As System.Windows.Forms.Label
    Friend WithEvents CustUploadPath_Txt As System.Windows.Forms.TextBox
End Class
