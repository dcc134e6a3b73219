Partial Class Main_Frm
    Inherits System.Windows.Forms.Form

    Friend WithEvents SI_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Receipt_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CustStatement_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicingColecTracking_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Entries_Btm As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents JE_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Reports_Btm As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents CustomerStatement_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountStatement_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Analysis_Btm As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SearchType_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Search_Txt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Find_Btm As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents Transaction_Item As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Account_Item As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Customer_Item As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToDo_Btm As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents New_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Order_Item As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Invoice_Item As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthlyResults_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GE_Btm As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents SalesAnalysis_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfitAndLoss_Btm As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents SalesAnalysis_Btm2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoicingColecTracking_Btm2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SO_Btm2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SI_Btm2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RC_Btm2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lists_Btm As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AccountsList_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomersList_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransactionsList_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesOrderList_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesInvoiceList_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Help_Btm As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents CreateNew_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewAccount_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCustomer_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSO_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSI_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewRC_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowFormToolbar_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents File_Mnu As System.Windows.Forms.ToolStripMenuItem

End Class
