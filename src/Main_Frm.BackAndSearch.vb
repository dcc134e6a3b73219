' Handles the main MDI window's Back button, its search box with the menu that picks what to
' search for, and the buttons that open report and entry forms as MDI children. Back either closes
' the active child or steps back within it. For the control window it first asks before dropping
' unsaved edits, then moves one panel level up; for the sales order window it can return focus to
' the invoice window. The search menu items write a search type into SearchType_Lbl, and the
' search box's Enter or F2 handler branches on that exact text. Each search queries the Jet
' database through ADO. With exactly one match it opens the matching form and loads the record;
' otherwise it shows a list dialog, passing the typed text through SearchTxt.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Partial Public Class Main_Frm
    Inherits System.Windows.Forms.Form

#Region "Navigation Events"

#Region "Backward"
    ''' <summary>
    ''' Chooses its action by which MDI child is active. The main company window is left as is. The
    ''' control window steps back one panel level. The sales order window may hand focus back to the
    ''' invoice window. Any other child is closed. It finishes by showing the opened-forms button
    ''' only while more than one child remains.
    ''' </summary>
    Private Sub Back_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Back_Btm.Click
        Try
            'Main Company Window
            If ActiveMdiChild Is My.Forms.m_MainC_Frm Then

                'Control Window backward
            ElseIf ActiveMdiChild Is My.Forms.m_Control_Frm Then
                ' Unsaved-change prompts apply only while the control window is editing or
                ' creating.
                If Control_Frm.EditMode = True Or Control_Frm.CreateMode = True Then
                    If Control_Frm.CompanyInfo_Pnl.Visible = True Then
                        ' Only Yes lets the back step go on and discards the changes. No and
                        ' Cancel both leave through Exit Sub, so nothing below runs and the panel
                        ' stays as it is.
                        If MsgBox("You have to click on the save button to save the changs you made! Would you like to cancel and not save these changes?" & vbNewLine & vbNewLine & "If you clicked Yes, the changes will not be saved.", MsgBoxStyle.YesNoCancel, "Company Info") = MsgBoxResult.Yes Then
                        Else
                            Exit Sub
                        End If
                    End If
                    ' The three panel checks are independent. If more than one of these panels
                    ' were visible, each would prompt in turn, and a refusal at any prompt stops
                    ' the whole step.
                    If Control_Frm.COA_Pnl.Visible = True Then
                        If MsgBox("You have to press the Save button to complete your entry! Would you like to cancel this entry? If you clicked Yes, the entry will not be saved.", MsgBoxStyle.YesNoCancel, "Chart of Accounts") = MsgBoxResult.Yes Then
                        Else
                            Exit Sub
                        End If
                    End If
                    If Control_Frm.Customer_Pnl.Visible = True Then
                        If MsgBox("You have to press the Save button to complete your entry! Would you like to cancel this entry? If you clicked Yes, the entry will not be saved.", MsgBoxStyle.YesNoCancel, "Customer Information") = MsgBoxResult.Yes Then
                        Else
                            Exit Sub
                        End If
                    End If

                End If
                ' Shows in the main caption box the text the control window kept in
                ' ControlFrmBeforePnl.
                FormTxt.Text = Control_Frm.ControlFrmBeforePnl

                ' The first panel is the top level of the control window, so going back from it
                ' closes the window.
                If Control_Frm.First_Pnl.Visible = True Then
                    Control_Frm.Close()
                End If

                ' The second-level panels (tools, options, initial setup) go back to the first
                ' panel. This check must run before the import and accounts checks below. Those
                ' checks make the initial setup and tools panels visible, and if this check ran
                ' after them, the same click would hide those panels again and skip a level.
                If Control_Frm.Tools_Pnl.Visible = True Or Control_Frm.Options_Pnl.Visible = True Or Control_Frm.InitialSetup_Pnl.Visible = True Then
                    Control_Frm.Tools_Pnl.Visible = False
                    Control_Frm.Options_Pnl.Visible = False
                    Control_Frm.InitialSetup_Pnl.Visible = False
                    Control_Frm.First_Pnl.Visible = True
                    ' Restores the black background on every child control of each hidden panel.
                    For Each c As Control In Control_Frm.Tools_Pnl.Controls
                        c.BackColor = Color.Black
                    Next

                    For Each c As Control In Control_Frm.Options_Pnl.Controls
                        c.BackColor = Color.Black
                    Next

                    For Each c As Control In Control_Frm.InitialSetup_Pnl.Controls
                        c.BackColor = Color.Black
                    Next
                End If

                ' The import panel sits under initial setup, so back from imports shows initial
                ' setup. Pending account and customer entries are cancelled and cleared, so the
                ' next visit starts empty.
                If Control_Frm.Imports_Pnl.Visible = True Then
                    Control_Frm.Imports_Pnl.Visible = False
                    Control_Frm.InitialSetup_Pnl.Visible = True
                    For Each c As Control In Control_Frm.Imports_Pnl.Controls
                        c.BackColor = Color.Black
                    Next
                    Control_Frm.Cancel()
                    Control_Frm.ClearAll()
                    Control_Frm.CancelCust()
                    Control_Frm.CustClearAll()
                End If
                ' The accounts panel sits under tools, so back from accounts shows tools, with the
                ' same cancel-and-clear of pending account and customer entries.
                If Control_Frm.Accounts_Pnl.Visible = True Then
                    Control_Frm.Accounts_Pnl.Visible = False
                    Control_Frm.Tools_Pnl.Visible = True
                    For Each c As Control In Control_Frm.Accounts_Pnl.Controls
                        c.BackColor = Color.Black
                    Next
                    Control_Frm.Cancel()
                    Control_Frm.ClearAll()
                    Control_Frm.CancelCust()
                    Control_Frm.CustClearAll()
                End If


                ' Every direct child of MainBody_Pnl is hidden, whichever panel branch ran above.
                For Each c As Control In Control_Frm.MainBody_Pnl.Controls
                    c.Visible = False
                Next

                'Sales Order Backward
            ElseIf ActiveMdiChild Is My.Forms.m_SO_Frm Then
                ' Settings.Back1 set to "SI_Frm" marks that the sales order should return to the
                ' invoice window. Back1 is cleared after use, so a later Back on a sales order
                ' simply closes it. If the invoice instance no longer exists, this branch does
                ' nothing and the sales order stays open.
                If Settings.Back1 = "SI_Frm" Then
                    If My.Forms.m_SI_Frm IsNot Nothing Then
                        SO_Frm.Close()
                        SI_Frm.Focus()
                        Settings.Back1 = ""
                    End If
                Else
                    SO_Frm.Close()
                End If
            Else
                ' Any other active child is closed outright.
                ActiveMdiChild.Close()

            End If
            ' The opened-forms button and caption reflect how many MDI children remain. With one
            ' child or none, the button hides and the caption is blanked.
            If Me.MdiChildren.Count > 1 Then
                OpenedForms_Btm.Visible = True
            Else
                OpenedForms_Btm.Visible = False
                FormTxt.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Search Bar"
    Private Sub Account_Item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        SearchType_Lbl.Text = "Account"
    End Sub
    Private Sub Customer_Item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        SearchType_Lbl.Text = "Customer"
    End Sub
    Private Sub Transaction_Item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        SearchType_Lbl.Text = "Transaction"
    End Sub
    ''' <summary>
    ''' Runs a search on Enter or F2, based on the search type text in SearchType_Lbl. If the
    ''' database check leaves DBConnected false, no search is made and the box keeps its text.
    ''' </summary>
    Private Sub Search_Txt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Search_Txt.KeyDown
        On Error Resume Next
        GlobalSubs.DBCheckCommunicated()
        If DBConnected = False Then
            Exit Sub
        End If

        ' Other keys pass through untouched. The recognised search types are Account, Customer,
        ' Order No., Invoice No. and Transaction No.; any other label text runs no query but still
        ' clears the box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim strSQL As String
            ''Find Account
            If SearchType_Lbl.Text = "Account" Then
                If Search_Txt.Text <> "" Then
                    ' Matches the typed text against either the account name or the account ID.
                    ' Apostrophes are doubled to keep the SQL literal intact, so O'Neil becomes
                    ' O''Neil.
                    strSQL = "select * from COA where COA.Account ='" & Replace(Search_Txt.Text, "'", "''") & "' or COA.Acc_ID ='" & Replace(Search_Txt.Text, "'", "''") & "'"
                    cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    cn.Open()
                    ' A static cursor is used so RecordCount gives the real row count that the
                    ' single-match test needs.
                    rs.Open(strSQL, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' Exactly one match opens the account statement and loads it by ID. Zero or
                    ' several matches hand the typed text to the account list dialog through
                    ' SearchTxt.
                    If rs.RecordCount = 1 Then
                        AccStatement_Frm.MdiParent = Me
                        AccStatement_Frm.Show()
                        AccStatement_Frm.AccID_Txt.Text = rs.Fields("Acc_ID").Value
                        ' AccCheckType "ID" is set before CheckAccount, so the statement is looked
                        ' up by the ID just placed in AccID_Txt.
                        AccStatement_Frm.AccCheckType = "ID"
                        AccStatement_Frm.CheckAccount()
                    Else
                        SearchTxt = Search_Txt.Text
                        ' ShowDialog is modal, so the recordset and connection are closed only
                        ' after the list dialog is dismissed.
                        AccountList_Frm.ShowDialog()
                    End If
                    rs.Close()
                    cn.Close()
                Else
                    ' An empty box opens the full list without setting SearchTxt, so SearchTxt
                    ' keeps whatever value it had before.
                    AccountList_Frm.ShowDialog()
                End If

                ''Find Customer
            ElseIf SearchType_Lbl.Text = "Customer" Then
                If Search_Txt.Text <> "" Then
                    ' The customer search runs the same COA lookup by account name or ID, and a
                    ' single match opens the customer statement instead.
                    strSQL = "select * from COA where COA.Account ='" & Replace(Search_Txt.Text, "'", "''") & "' or COA.Acc_ID ='" & Replace(Search_Txt.Text, "'", "''") & "'"
                    cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    cn.Open()
                    rs.Open(strSQL, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.RecordCount = 1 Then
                        CustStatement_Frm.MdiParent = Me
                        CustStatement_Frm.Show()
                        CustStatement_Frm.Focus()
                        CustStatement_Frm.AccID_Txt.Text = rs.Fields("Acc_ID").Value
                        CustStatement_Frm.AccCheckType = "ID"
                        CustStatement_Frm.CheckAccount()
                    Else
                        SearchTxt = Search_Txt.Text
                        CustomerList_Frm.ShowDialog()
                    End If
                    rs.Close()
                    cn.Close()
                Else
                    CustomerList_Frm.ShowDialog()
                End If

                ''Find Sales Order
            ElseIf SearchType_Lbl.Text = "Order No." Then
                ' TransType is set before either path, so the shared order/invoice list dialog
                ' opens on sales orders whether or not text was typed.
                SO_SI_List_Frm.TransType = "SO"
                If Search_Txt.Text <> "" Then
                    ' A sales order is found by its SO number or its transaction ID.
                    strSQL = "select * from SO where SO.SO_NO ='" & Replace(Search_Txt.Text, "'", "''") & "' or SO.Trans_ID ='" & Replace(Search_Txt.Text, "'", "''") & "'"
                    cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    cn.Open()
                    rs.Open(strSQL, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.RecordCount = 1 Then
                        SO_Frm.MdiParent = Me
                        SO_Frm.Show()
                        SO_Frm.Focus()
                        ' The transaction number and fiscal year are filled in before FindEntry is
                        ' called last, so the entry loads with both values in place.
                        SO_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                        SO_Frm.TransNo = rs.Fields("Trans_No").Value
                        SO_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                        SO_Frm.FindEntry()
                    Else
                        SearchTxt = Search_Txt.Text
                        SO_SI_List_Frm.ShowDialog()
                    End If
                    rs.Close()
                    cn.Close()
                Else
                    SO_SI_List_Frm.ShowDialog()
                End If

                ''Find Invoice
            ElseIf SearchType_Lbl.Text = "Invoice No." Then
                ' The same list dialog is switched to invoices here.
                SO_SI_List_Frm.TransType = "SI"
                If Search_Txt.Text <> "" Then
                    ' An invoice is found by its SI number or its transaction ID.
                    strSQL = "select * from SI where SI.SI_NO ='" & Replace(Search_Txt.Text, "'", "''") & "' or SI.Trans_ID ='" & Replace(Search_Txt.Text, "'", "''") & "'"
                    cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    cn.Open()
                    rs.Open(strSQL, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.RecordCount = 1 Then
                        SI_Frm.MdiParent = Me
                        SI_Frm.Show()
                        SI_Frm.Focus()
                        SI_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                        SI_Frm.TransNo = rs.Fields("Trans_No").Value
                        SI_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                        SI_Frm.FindEntry()
                    Else
                        SearchTxt = Search_Txt.Text
                        SO_SI_List_Frm.ShowDialog()
                    End If
                    rs.Close()
                    cn.Close()
                Else
                    SO_SI_List_Frm.ShowDialog()
                End If


                ''Find Transaction
            ElseIf SearchType_Lbl.Text = "Transaction No." Then
                If Search_Txt.Text <> "" Then
                    ' Transactions are matched on Trans_ID only.
                    strSQL = "select * from Transactions where Transactions.Trans_ID ='" & ReplaceApost(Search_Txt.Text) & "'"
                    cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    cn.Open()
                    rs.Open(strSQL, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' Unlike the other searches, any positive count counts as found. Only the
                    ' first row is used, and its Type field decides which entry form opens.
                    If rs.RecordCount > 0 Then
                        rs.MoveFirst()
                        ' Handled types are JE, GE, SI, SO and RC. For any other Type no form
                        ' opens, but the recordset and connection are still closed.
                        If rs.Fields("Type").Value = "JE" Then
                            JE_Frm.MdiParent = Me
                            JE_Frm.Show()
                            JE_Frm.Focus()
                            JE_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                            JE_Frm.TransNo = rs.Fields("Trans_No").Value
                            JE_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                            JE_Frm.FindEntry()
                        ElseIf rs.Fields("Type").Value = "GE" Then
                            GE_Frm.MdiParent = Me
                            GE_Frm.Show()
                            GE_Frm.Focus()
                            GE_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                            GE_Frm.TransNo = rs.Fields("Trans_No").Value
                            GE_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                            GE_Frm.FindEntry()
                        ElseIf rs.Fields("Type").Value = "SI" Then
                            SI_Frm.MdiParent = Me
                            SI_Frm.Show()
                            SI_Frm.Focus()
                            SI_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                            SI_Frm.TransNo = rs.Fields("Trans_No").Value
                            SI_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                            SI_Frm.FindEntry()
                        ElseIf rs.Fields("Type").Value = "SO" Then
                            SO_Frm.MdiParent = Me
                            SO_Frm.Show()
                            SO_Frm.Focus()
                            SO_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                            SO_Frm.TransNo = rs.Fields("Trans_No").Value
                            SO_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                            SO_Frm.FindEntry()
                        ElseIf rs.Fields("Type").Value = "RC" Then
                            RC_Frm.MdiParent = Me
                            RC_Frm.Show()
                            RC_Frm.Focus()
                            RC_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                            RC_Frm.TransNo = rs.Fields("Trans_No").Value
                            RC_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                            RC_Frm.FindEntry()
                        End If
                        rs.Close()
                        cn.Close()
                    Else
                        ' Here the recordset and connection close before the modal document list
                        ' opens, so nothing stays open while the dialog is up.
                        rs.Close()
                        cn.Close()
                        SearchTxt = Search_Txt.Text
                        DocList_Frm.ShowDialog()
                    End If
                Else
                    DocList_Frm.ShowDialog()
                End If
            End If
            ' The box is cleared after every Enter or F2 search, whichever path ran.
            Search_Txt.Text = ""
        End If
    End Sub
#End Region

#Region "Document Menu Items"
    ''' <summary>
    ''' Each search-type menu item writes the exact label text the search handler compares against,
    ''' moves focus to the search box, and checks itself while unchecking the other four, so only
    ''' one type shows as chosen.
    ''' </summary>
    Private Sub Transaction_Item_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Transaction_Item.Click
        On Error Resume Next
        SearchType_Lbl.Text = "Transaction No."
        Search_Txt.Focus()
        Transaction_Item.Checked = True
        Account_Item.Checked = False
        Customer_Item.Checked = False
        Order_Item.Checked = False
        Invoice_Item.Checked = False
    End Sub
    Private Sub Account_Item_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Account_Item.Click
        On Error Resume Next
        SearchType_Lbl.Text = "Account"
        Search_Txt.Focus()
        Transaction_Item.Checked = False
        Account_Item.Checked = True
        Customer_Item.Checked = False
        Order_Item.Checked = False
        Invoice_Item.Checked = False
    End Sub
    Private Sub Customer_Item_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Customer_Item.Click
        On Error Resume Next
        SearchType_Lbl.Text = "Customer"
        Search_Txt.Focus()
        Transaction_Item.Checked = False
        Account_Item.Checked = False
        Customer_Item.Checked = True
        Order_Item.Checked = False
        Invoice_Item.Checked = False
    End Sub
    Private Sub OrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Order_Item.Click
        On Error Resume Next
        ' The label text must stay "Order No." for the sales order branch of the search handler to
        ' match.
        SearchType_Lbl.Text = "Order No."
        Search_Txt.Focus()
        Transaction_Item.Checked = False
        Account_Item.Checked = False
        Customer_Item.Checked = False
        Order_Item.Checked = True
        Invoice_Item.Checked = False
    End Sub
    Private Sub Invoice_Item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Invoice_Item.Click
        On Error Resume Next
        ' The label text must stay "Invoice No." for the invoice branch of the search handler to
        ' match.
        SearchType_Lbl.Text = "Invoice No."
        Search_Txt.Focus()
        Transaction_Item.Checked = False
        Account_Item.Checked = False
        Customer_Item.Checked = False
        Order_Item.Checked = False
        Invoice_Item.Checked = True
    End Sub
#End Region

#Region "Reports Buttons"
#Region "Financial Statements"
    ''' <summary>
    ''' Each report and entry button sets the main window as MdiParent before Show, so the form
    ''' opens inside this window. Focus then brings it to the front when it is already open.
    ''' </summary>
    Private Sub MonthlyResults_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthlyResults_Btm.Click
        On Error Resume Next
        FinancialStatements_Frm.MdiParent = Me
        FinancialStatements_Frm.Show()
        FinancialStatements_Frm.Focus()
    End Sub
#End Region

#Region "Purchase Analysis"
    ''' <summary>
    ''' Opens the GE entry form, the same form a transaction search opens for type GE.
    ''' </summary>
    Private Sub DE_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GE_Btm.Click
        On Error Resume Next
        GE_Frm.MdiParent = Me
        GE_Frm.Show()
        GE_Frm.Focus()
    End Sub
#End Region

#Region "Sales Analysis"
    Private Sub SalesReport_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesAnalysis_Btm.Click
        On Error Resume Next
        SalesAnalysis_Frm.MdiParent = Me
        SalesAnalysis_Frm.Show()
        SalesAnalysis_Frm.Focus()
    End Sub
#End Region

#Region "Profit and Loss"
    Private Sub ProfitAndLoss_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfitAndLoss_Btm.Click
        On Error Resume Next
        ProfitAndLoss_Frm.MdiParent = Me
        ProfitAndLoss_Frm.Show()
        ProfitAndLoss_Frm.Focus()
    End Sub
#End Region

#Region "Invocing and Collection Tracking"
    Private Sub InvoicingColecTracking_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicingColecTracking_Btm2.Click
        On Error Resume Next
        InvoicingCollection_Frm.MdiParent = Me
        InvoicingCollection_Frm.Show()
        InvoicingCollection_Frm.Focus()
    End Sub
#End Region


#Region "Report Forms Collapsed"
    ''' <summary>
    ''' Opens the sales order form directly, without loading any entry.
    ''' </summary>
    Private Sub SO_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SO_Btm2.Click
        On Error Resume Next
        SO_Frm.MdiParent = Me
        SO_Frm.Show()
        SO_Frm.Focus()
    End Sub
#End Region
#End Region
#End Region
End Class
