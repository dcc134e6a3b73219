Partial Class Control_Frm
    Inherits System.Windows.Forms.Form

    Friend WithEvents CompanyCountry_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CompanyCountry_Lbl As System.Windows.Forms.Label
    Friend WithEvents CompanyAddress_Lbl As System.Windows.Forms.Label
    Friend WithEvents CompanyZipCode_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CompanyZipCode_Lbl As System.Windows.Forms.Label
    Friend WithEvents CompanyCity_Lbl As System.Windows.Forms.Label
    Friend WithEvents CompanyStreet_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CompanyStreet_Lbl As System.Windows.Forms.Label
    Friend WithEvents CompanyName_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CompanyName_Lbl As System.Windows.Forms.Label
    Friend WithEvents CustImportParent_Lbk As System.Windows.Forms.Label
    Friend WithEvents CustImportParent_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents CustRecordsPerc_Lbl As System.Windows.Forms.Label
    Friend WithEvents CustUploadInfo_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CustomerImport_Btm As System.Windows.Forms.Button
    Friend WithEvents CustUploadReset_Btm As System.Windows.Forms.Button
    Friend WithEvents SaveFY_Btm As System.Windows.Forms.Button
    Friend WithEvents FirstMonth_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents OBUploadInfo_Txt As System.Windows.Forms.TextBox
    Friend WithEvents OBRecordsPerc_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents OBUploadPath_Txt As System.Windows.Forms.TextBox
    Friend WithEvents OBBrowse_Btm As System.Windows.Forms.Button
    Friend WithEvents OBUploadFile_Btm As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents OBMth_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents OBYear_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Acc_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Account As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OBZeroSuppression_Chx As System.Windows.Forms.CheckBox
    Friend WithEvents OBExportToExcel_Btm As System.Windows.Forms.Button
    Friend WithEvents BSCheck_Lbl As System.Windows.Forms.Label
    Friend WithEvents BalanceCheck_Lbl As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents OBEdit_Btm As System.Windows.Forms.Button
    Friend WithEvents FirstYear_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CompanyPhoneNo_Mkt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CompanyPhoneNo_Lbl As System.Windows.Forms.Label
End Class
