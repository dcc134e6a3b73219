' Handles the buttons of a launch panel. Menu buttons open flyout panels: ClearControl resets
' every highlight, then a gray selection panel is shown and sized 3 pixels larger than the panel
' it frames. List buttons open modal list dialogs. Quick-access buttons make a form an MDI child
' of Main_Frm, show it, and put it into a preset state by setting its controls or clicking its
' buttons in code. Most shortcuts first refresh the shared DBConnected flag, and they check the
' target form's EditMode/CreateMode so an entry already in progress is not replaced; in that case
' a message goes to Main_Frm's status label. Every handler uses On Error Resume Next, so a
' statement that fails is skipped and the rest of the handler still runs.
Partial Public Class MainC_Frm
    Inherits System.Windows.Forms.Form

#Region "MAIN BUTTONS-LISTS"
    Private Sub Accounts_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accounts_Btm.Click
        On Error Resume Next
        ' ShowDialog is modal, so the Focus call below runs only after the user closes the dialog.
        AccountList_Frm.ShowDialog()
        AccountList_Frm.Focus()
    End Sub
    Private Sub Customers_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Customers_Btm.Click
        On Error Resume Next
        'Shows the custmer list form
        CustomerList_Frm.ShowDialog()
        CustomerList_Frm.Focus()
    End Sub
    Private Sub Transactions_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Transactions_Btm.Click
        On Error Resume Next
        DocList_Frm.ShowDialog()
        DocList_Frm.Focus()
    End Sub
    Private Sub SalesOrderList_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesOrderList_Btm.Click
        On Error Resume Next
        ' TransType is set before ShowDialog, so the shared list form opens in sales-order mode
        ' ("SO"); the invoice button sets "SI" on the same form.
        SO_SI_List_Frm.TransType = "SO"
        SO_SI_List_Frm.ShowDialog()
    End Sub
    Private Sub SalesInvoiceList_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesInvoiceList_Btm.Click
        On Error Resume Next
        SO_SI_List_Frm.TransType = "SI"
        SO_SI_List_Frm.ShowDialog()
    End Sub
    Private Sub Lists_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lists_Btm.Click
        On Error Resume Next
        ' ClearControl hides the child controls of the selection panels and whitens the menu
        ' buttons, so everything shown below has to be made visible and highlighted again after
        ' this call.
        ClearControl()
        HorSelection_Pnl.Visible = True
        HorSelection_Pnl.Left = Lists_Btm.Left
        HorSelection_Pnl.BackColor = Color.LightGray
        ' The selection panel is sized 3 pixels larger than the list panel so it shows as a
        ' border; for example, a 200x150 Lists_Pnl gives a 203x153 frame.
        HorSelection_Pnl.Width = Lists_Pnl.Width + 3
        HorSelection_Pnl.Height = Lists_Pnl.Height + 3
        Lists_Btm.BackColor = Color.LightSkyBlue
        Lists_Pnl.Visible = True
        ' Moves keyboard focus to the first list button so it is ready for Enter or arrow keys.
        Transactions_Btm.Focus()
    End Sub
#End Region

#Region "VERTICAL CONTROL MANAGEMENT"
    Private Sub ToDo_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToDo_Btm.Click
        On Error Resume Next
        ClearControl()
        VerSelection_Pnl.Visible = True
        VerSelection_Pnl.BackColor = Color.LightGray
        ToDo_Btm.BackColor = Color.LightSkyBlue
        ToDo_Pnl.Visible = True
        VerSelection_Pnl.Width = ToDo_Pnl.Width + 3
        VerSelection_Pnl.Height = ToDo_Pnl.Height + 3
    End Sub

    ''' <summary>
    ''' ClearControl is not called here, so the To Do flyout stays open; this handler only switches
    ''' among its three sub-panels (Create New, View, Initial Setup) by hiding the other two.
    ''' </summary>
    Private Sub CreateNew_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateNew_Btm.Click
        On Error Resume Next
        View_Btm.BackColor = Color.White
        View_Pnl.Visible = False
        InitialSetup_Btm.BackColor = Color.White
        InitialSetup_Pnl.Visible = False
        VerSelection2_Pnl.Visible = True
        VerSelection2_Pnl.BackColor = Color.LightGray
        CreateNew_Btm.BackColor = Color.LightSkyBlue
        CreateNew_Pnl.Visible = True
        VerSelection2_Pnl.Width = CreateNew_Pnl.Width + 3
        VerSelection2_Pnl.Height = CreateNew_Pnl.Height + 3
        ' Lines the second flyout up with the clicked button: for example, VerSelection_Pnl.Top
        ' 100 and CreateNew_Btm.Top 40 place it at 140.
        VerSelection2_Pnl.Top = VerSelection_Pnl.Top + CreateNew_Btm.Top
    End Sub

    ''' <summary>
    ''' Mirror of CreateNew_Btm_Click for the View sub-panel; the three sub-panel handlers must keep
    ''' hiding each other's panels and buttons so only one is highlighted at a time.
    ''' </summary>
    Private Sub View_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles View_Btm.Click
        On Error Resume Next
        CreateNew_Btm.BackColor = Color.White
        CreateNew_Pnl.Visible = False
        InitialSetup_Btm.BackColor = Color.White
        InitialSetup_Pnl.Visible = False
        VerSelection2_Pnl.Visible = True
        VerSelection2_Pnl.BackColor = Color.LightGray
        View_Btm.BackColor = Color.LightSkyBlue
        View_Pnl.Visible = True
        VerSelection2_Pnl.Width = View_Pnl.Width + 3
        VerSelection2_Pnl.Height = View_Pnl.Height + 3
        VerSelection2_Pnl.Top = VerSelection_Pnl.Top + View_Btm.Top
    End Sub
    Sub ClearControl()
        On Error Resume Next
        Dim myControl As Control

        For Each myControl In Control_Pnl.Controls
            myControl.BackColor = Color.White
        Next

        HorSelection_Pnl.Visible = False

        For Each myControl In HorSelection_Pnl.Controls
            myControl.Visible = False
        Next

        ToDo_Pnl.Visible = False

        For Each myControl In ToDo_Pnl.Controls
            myControl.BackColor = Color.White
        Next

        VerSelection_Pnl.Visible = False

        For Each myControl In VerSelection_Pnl.Controls
            myControl.Visible = False
        Next

        VerSelection2_Pnl.Visible = False

        For Each myControl In VerSelection2_Pnl.Controls
            myControl.Visible = False
        Next

    End Sub
#End Region

#Region "INTIAL SET UP"
    Private Sub InitialSetup_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InitialSetup_Btm.Click
        On Error Resume Next
        ' A flag that is False leaves the button image unchanged; only a True flag swaps in image
        ' 0.
        If InitialSettings.CompanySet Then
            CompanyInfo_Btm.Image = ImageList1.Images(0)
        End If
        If InitialSettings.FYSet Then
            FiscalYear_Btm.Image = ImageList1.Images(0)
        End If
        ' DBCheck refreshes DBConnected, so it must run before the flag is read just below; image
        ' 1 marks a working connection and image 2 a failed one.
        DBCheck()
        If DBConnected = True Then
            DBConnection_Btm.Image = ImageList1.Images(1)
        Else
            DBConnection_Btm.Image = ImageList1.Images(2)
        End If

        ' From here on this is the same sub-panel switch as CreateNew_Btm_Click and
        ' View_Btm_Click, done after the status images are updated.
        CreateNew_Btm.BackColor = Color.White
        CreateNew_Pnl.Visible = False
        View_Btm.BackColor = Color.White
        View_Pnl.Visible = False
        VerSelection2_Pnl.Visible = True
        VerSelection2_Pnl.BackColor = Color.LightGray
        InitialSetup_Btm.BackColor = Color.LightSkyBlue
        InitialSetup_Pnl.Visible = True
        VerSelection2_Pnl.Width = InitialSetup_Pnl.Width + 3
        VerSelection2_Pnl.Height = InitialSetup_Pnl.Height + 3
        VerSelection2_Pnl.Top = VerSelection_Pnl.Top + InitialSetup_Btm.Top
    End Sub
#End Region

#Region "QUICK ACCESS BUTTONS"
    ''' <summary>
    ''' Opens sales analysis preset to a table of the top 10 customers.
    ''' </summary>
    Private Sub ViewDicList_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewTopCustomers_Btm.Click
        On Error Resume Next
        ' DBConnected is refreshed first, and the shortcut stops when there is no connection, so
        ' analysis forms are not opened without a database.
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        ' MdiParent is assigned before Show so the form opens inside Main_Frm; the filters are set
        ' after Show, so on first display they are applied after the form has loaded.
        SalesAnalysis_Frm.MdiParent = Main_Frm
        SalesAnalysis_Frm.Show()
        SalesAnalysis_Frm.Table_Rbn.Checked = True
        SalesAnalysis_Frm.ReportBy_Cbx.Text = "Customer"
        ' The integer 10 is converted to the text "10" on assignment.
        SalesAnalysis_Frm.ShowTop_Txt.Text = 10
        SalesAnalysis_Frm.Focus()
    End Sub
    Private Sub ViewPnL_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPnL_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        FinancialStatements_Frm.MdiParent = Main_Frm
        FinancialStatements_Frm.Show()
        ' Clicking Reset first clears whatever the statement form last showed; the statement type
        ' is then picked by list position: index 1 here, index 0 in the balance-sheet shortcut.
        FinancialStatements_Frm.Reset_Btm.PerformClick()
        FinancialStatements_Frm.Stat_Type_Lst.SelectedIndex = 1
        FinancialStatements_Frm.Focus()
    End Sub
    Private Sub ViewBS_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewBS_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        FinancialStatements_Frm.MdiParent = Main_Frm
        FinancialStatements_Frm.Show()
        FinancialStatements_Frm.Reset_Btm.PerformClick()
        FinancialStatements_Frm.Stat_Type_Lst.SelectedIndex = 0
        FinancialStatements_Frm.Focus()
    End Sub
    Private Sub ChartMonthlySalesr_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewChartMtlySalesr_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        SalesAnalysis_Frm.MdiParent = Main_Frm
        SalesAnalysis_Frm.Show()
        ' Unlike the top-customers shortcut, this one does not set ShowTop_Txt or reset the form,
        ' so other earlier settings on the analysis form stay as they were.
        SalesAnalysis_Frm.ReportBy_Cbx.Text = "Account"
        SalesAnalysis_Frm.Chart_Btn.Checked = True
        SalesAnalysis_Frm.Focus()
    End Sub
    Private Sub UnpaidInvoices_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewUnpaidSI_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        InvoicingCollection_Frm.MdiParent = Main_Frm
        InvoicingCollection_Frm.Show()
        ' Reset is called before the two filters are set so that old filter values do not carry
        ' over into the overdue-invoice view.
        InvoicingCollection_Frm.Reset()
        InvoicingCollection_Frm.Type_Cbx.Text = "Invoices"
        InvoicingCollection_Frm.Status_Cbx.Text = "Overdue"
        InvoicingCollection_Frm.Focus()
    End Sub
    Private Sub NewAccount_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewAccount_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        Control_Frm.MdiParent = Main_Frm
        Control_Frm.Show()
        Control_Frm.Focus()
        ' Both flags must be False, meaning the control form is not editing or creating anything;
        ' otherwise the clicks below would replace the entry in progress.
        If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then
            ' Moves through the control form's menus in order (Tools, then Accounts, then Chart of
            ' Accounts) and then starts a new record; each click works on the section opened by
            ' the one before it.
            Control_Frm.Tools_Btm.PerformClick()
            Control_Frm.Accounts_Btm.PerformClick()
            Control_Frm.COA_Btm.PerformClick()
            Control_Frm.New_Btm.PerformClick()
        Else
            Main_Frm.ToolStripStatusLabel.Text = "A new account is already in progress!"
            ' Turning InfoTimer on goes with posting the status message, here and in every other
            ' handler that does so.
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub NewCustomer_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewCustomer_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        Control_Frm.MdiParent = Main_Frm
        Control_Frm.Show()
        Control_Frm.Focus()
        ' Same guard and click chain as NewAccount_Btm_Click, ending on the customer section's
        ' new-record button; the busy message is the same one the account shortcut shows.
        If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then
            Control_Frm.Tools_Btm.PerformClick()
            Control_Frm.Accounts_Btm.PerformClick()
            Control_Frm.Customer_Btm.PerformClick()
            Control_Frm.CustNew_Btm.PerformClick()
        Else
            Main_Frm.ToolStripStatusLabel.Text = "A new account is already in progress!"
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub NewSO_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSO_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        SO_Frm.MdiParent = Main_Frm
        SO_Frm.Show()
        SO_Frm.Focus()
        ' Entry forms of this kind check only EditMode; when it is False, clicking New starts a
        ' blank entry.
        If SO_Frm.EditMode = False Then
            SO_Frm.New_Btm.PerformClick()
        Else
            Main_Frm.ToolStripStatusLabel.Text = "A new entry is already in progress!"
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub NewSI_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSI_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        SI_Frm.MdiParent = Main_Frm
        SI_Frm.Show()
        SI_Frm.Focus()
        ' Same pattern as the sales-order shortcut, applied to SI_Frm.
        If SI_Frm.EditMode = False Then
            SI_Frm.New_Btm.PerformClick()
        Else
            Main_Frm.ToolStripStatusLabel.Text = "A new entry is already in progress!"
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub NewRC_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewRC_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        RC_Frm.MdiParent = Main_Frm
        RC_Frm.Show()
        RC_Frm.Focus()
        ' Same pattern as the sales-order shortcut, applied to RC_Frm.
        If RC_Frm.EditMode = False Then
            RC_Frm.New_Btm.PerformClick()
        Else
            Main_Frm.ToolStripStatusLabel.Text = "A new entry is already in progress!"
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub NewJE_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewJE_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        JE_Frm.MdiParent = Main_Frm
        JE_Frm.Show()
        JE_Frm.Focus()
        ' Same pattern as the sales-order shortcut, applied to JE_Frm.
        If JE_Frm.EditMode = False Then
            JE_Frm.New_Btm.PerformClick()
        Else
            Main_Frm.ToolStripStatusLabel.Text = "A new entry is already in progress!"
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub NewGE_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGE_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        GE_Frm.MdiParent = Main_Frm
        GE_Frm.Show()
        GE_Frm.Focus()
        ' Same pattern as the sales-order shortcut, applied to GE_Frm.
        If GE_Frm.EditMode = False Then
            GE_Frm.New_Btm.PerformClick()
        Else
            Main_Frm.ToolStripStatusLabel.Text = "A new entry is already in progress!"
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub CompanyInfo_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyInfo_Btm.Click
        On Error Resume Next
        ' Setup shortcuts do not check the database, so they still work when DBConnected is False,
        ' which the connection setup needs. Close runs first so the control form is shown again
        ' and sent to the requested setup section rather than left where it was.
        If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Main_Frm
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.CompanyInfo_Btm.PerformClick()
            Control_Frm.CompanyName_Txt.Focus()
        Else
            ' When an entry is in progress, the busy form is brought forward and a beep plus
            ' status message explain why nothing changed.
            Control_Frm.Focus()
            Console.Beep()
            Main_Frm.ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub FiscalYear_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Btm.Click
        On Error Resume Next
        ' Same close-and-reopen sequence as CompanyInfo_Btm_Click, ending on the fiscal-year
        ' settings section.
        If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Main_Frm
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.FYSettings_Btm.PerformClick()
        Else
            Control_Frm.Focus()
            Console.Beep()
            Main_Frm.ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub ImportCustomers_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportCustomers_Btm.Click
        On Error Resume Next
        ' Goes one level deeper than the other setup shortcuts: Initial Setup, then Imports, then
        ' the customer-account import.
        If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Main_Frm
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.Imports_Btm.PerformClick()
            Control_Frm.ImportCustAcc_Btm.PerformClick()
        Else
            Control_Frm.Focus()
            Console.Beep()
            Main_Frm.ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the unpaid-invoices shortcut, filtered to receipts with status "Unapplied".
    ''' </summary>
    Private Sub ViewUnappliedRC_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewUnappliedRC_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then Exit Sub
        InvoicingCollection_Frm.MdiParent = Main_Frm
        InvoicingCollection_Frm.Show()
        InvoicingCollection_Frm.Reset()
        InvoicingCollection_Frm.Type_Cbx.Text = "Receipts"
        InvoicingCollection_Frm.Status_Cbx.Text = "Unapplied"
        InvoicingCollection_Frm.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Dim mypath As String = "C:\Solmedex\Software\New folder"
        Dim mypath2 As String = "C:\Solmedex\Software\New folder 2"

        My.Computer.FileSystem.MoveDirectory(mypath, mypath2)
    End Sub
    Private Sub ImportOB_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportOB_Btm.Click
        On Error Resume Next
        ' Same as ImportCustomers_Btm_Click, but the last click opens the OB import instead of the
        ' customer import.
        If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Main_Frm
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.Imports_Btm.PerformClick()
            Control_Frm.OB_Btm.PerformClick()
        Else
            Control_Frm.Focus()
            Console.Beep()
            Main_Frm.ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Reaches the database configuration without any DBConnected check, so a broken connection can
    ''' still be fixed from here.
    ''' </summary>
    Private Sub DBConnection_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBConnection_Btm.Click
        On Error Resume Next
        If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Main_Frm
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.DBConfig_Btm.PerformClick()
        Else
            Control_Frm.Focus()
            Console.Beep()
            Main_Frm.ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            Main_Frm.InfoTimer.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Opens without a database check or reset, so the statement form keeps whatever state it last
    ''' had.
    ''' </summary>
    Private Sub AccStatement_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccStatement_Btm.Click
        On Error Resume Next
        AccStatement_Frm.MdiParent = Main_Frm
        AccStatement_Frm.Show()
        AccStatement_Frm.Focus()
    End Sub
    ''' <summary>
    ''' The plain financial-statements button does not click Reset, unlike the P&amp;L and
    ''' balance-sheet shortcuts, so the previously chosen statement stays selected.
    ''' </summary>
    Private Sub FinancialStatements_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinancialStatements_Btm.Click
        On Error Resume Next
        FinancialStatements_Frm.MdiParent = Main_Frm
        FinancialStatements_Frm.Show()
        FinancialStatements_Frm.Focus()
    End Sub
    Private Sub MainC_Frm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        On Error Resume Next
        ' Shows the opened-forms button on Main_Frm only while it has at least one MDI child; for
        ' example, with 0 children the button is hidden. This runs each time this form loses
        ' activation, for instance when a shortcut above opens a child form.
        If Main_Frm.MdiChildren.Count < 1 Then
            Main_Frm.OpenedForms_Btm.Visible = False
        Else
            Main_Frm.OpenedForms_Btm.Visible = True
        End If
    End Sub

#End Region

End Class
