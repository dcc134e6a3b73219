Imports Xunit
Imports ELLEVIO

Public Class ListsTests
    ''' <summary>
    ''' Transaction IDs start with the current year, as in "2024-SO-1" for this year's first order.
    ''' </summary>
    Private Shared ReadOnly Y As String = CStr(Today.Year)

    Private Shared Function Listed(ByVal l As SO_SI_List_Frm) As String
        ' Joins column 0 of every row in display order, so "2002,1001" means 2002 is listed first.
        Return String.Join(",", l.DG_Report.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
    End Function

    ''' <summary>Double-clicks a row of the grid, as the mouse raises CellDoubleClick.</summary>
    Private Shared Sub DoubleClick(ByVal g As DataGridView, ByVal row As Integer)
        ' Calls the protected OnCellDoubleClick for column 0 of the row, as the mouse's
        ' double-click does.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    ''' <summary>Orders 1001 (open) and 2002, invoiced through its Invoice button as invoice 5001.</summary>
    Private Shared Sub TwoOrdersOneInvoiced()
        SalesTests.Start()
        SalesTests.NewOrder("1001", 2, "Widget", 10D, 3, "Gadget", 5D)
        Forms.SO_Frm.Close()
        Dim so = SalesTests.NewOrder("2002", 1, "Bolt", 4D, 1, "Nut", 1D)
        ' The Invoice button opens the invoice window with order 2002 loaded, which is why that
        ' invoice later shows SO-2.
        so.CreateInv_Btm.PerformClick()
        Dim si = Forms.SI_Frm
        si.InvoiceNo_Txt.Text = "5001"
        si.Validate_Btm.PerformClick()
        si.Save_Btm.PerformClick()
        si.Close()
        so.Close()
    End Sub

    ''' <summary>Sales ▸ Sales Invoice, New, invoice number, customer and lines typed into the grid's new row.</summary>
    Private Shared Function NewInvoice(ByVal invoiceNo As String, ByVal customer As String, ByVal ParamArray lines() As Object) As SI_Frm
        Forms.Main_Frm.SI_Btm.PerformClick()
        Dim si = Forms.SI_Frm
        si.New_Btm.PerformClick()
        si.InvoiceNo_Txt.Text = invoiceNo
        ' Setting Text rather than SelectedItem lets a test type a name that is not in the list,
        ' such as "" or "Nobody".
        si.Customer_Cbx.Text = customer
        ' lines come in triples of quantity, description and price for grid columns 0, 1 and 2;
        ' ("2", "Widget", 10D) is one line.
        For i = 0 To lines.Length - 1 Step 3
            ' Rows.Add fills a whole row at once instead of typing cell by cell.
            si.DG_Entry.Rows.Add(lines(i), lines(i + 1), lines(i + 2))
        Next
        Return si
    End Function

    Private Shared Sub ValidateAndSave(ByVal si As SI_Frm)
        ' Validate runs first; Save stays disabled unless validation passes.
        si.Validate_Btm.PerformClick()
        si.Save_Btm.PerformClick()
    End Sub

    <Fact>
    Public Sub OrderAndInvoiceListsFilterSearchAndOpenTheDocument()
        UI.Run(Sub()
                   TwoOrdersOneInvoiced()
                   ' The second customer, Zed, has no orders, so filtering on Zed must give an
                   ' empty list.
                   TestProgram.Execute("INSERT INTO COA (Acc_ID, Account, Acc_Desc, Type, Profile, Parent, ParentName, Level, Stat_Type, Cat, Status, Tag) VALUES (?, ?, ?, 'Account', 'User', '10100', 'Customers', 3, 'Balance Sheet', 'Asset', 'Open', 'Customer')", "101000001", "Zed", "Zed")
                   Dim all = "", open = "", invoiced = "", thisMonth = "", otherMonth = "", otherCustomer = "", found = "", invoices = ""
                   ' The handler is armed before the list button, which opens the list as a
                   ' dialog.
                   AccountsTests.OnDialog(Of SO_SI_List_Frm)(Sub(l)
                                                                 all = Listed(l)
                                                                 l.Status_Cbx.SelectedItem = "Open"
                                                                 open = Listed(l)
                                                                 l.Status_Cbx.SelectedItem = "Invoiced"
                                                                 invoiced = Listed(l)
                                                                 ' Clearing Status before setting Month means each
                                                                 ' filter is tested alone.
                                                                 l.Status_Cbx.SelectedItem = ""
                                                                 l.Month_Cbx.SelectedItem = InitialSettings.FYMthsName(Today.Month)
                                                                 thisMonth = Listed(l)
                                                                 ' Month Mod 12 + 1 is next month, so December (12)
                                                                 ' gives January (1); both orders are dated today, so
                                                                 ' nothing matches.
                                                                 l.Month_Cbx.SelectedItem = InitialSettings.FYMthsName(Today.Month Mod 12 + 1)
                                                                 otherMonth = Listed(l)
                                                                 l.Month_Cbx.SelectedItem = ""
                                                                 l.Customer_Cbx.SelectedItem = "Zed"
                                                                 otherCustomer = Listed(l)
                                                                 l.Customer_Cbx.SelectedItem = "Acme"
                                                                 ' With Acme still selected, "100" matches 1001 but
                                                                 ' not 2002.
                                                                 l.Search_Txt.Text = "100"
                                                                 found = Listed(l)
                                                                 ' Row 0 of the filtered list is 1001, which Ok then
                                                                 ' opens.
                                                                 l.DG_Report.CurrentCell = l.DG_Report(0, 0)
                                                                 l.Ok_Btm.PerformClick()
                                                             End Sub)
                   Forms.Main_Frm.SalesOrderList_Btm.PerformClick()
                   AccountsTests.Rethrow()
                   ' Orders are listed newest first.
                   Assert.Equal("2002,1001", all)
                   Assert.Equal("1001", open)
                   Assert.Equal("2002", invoiced)
                   Assert.Equal("2002,1001", thisMonth)
                   Assert.Equal("", otherMonth)
                   Assert.Equal("", otherCustomer)
                   Assert.Equal("1001", found)
                   Assert.Equal(Y & "-SO-1", Forms.SO_Frm.TransID_Txt.Text)
                   ' Column 1 of the grid holds the description; the first line of 1001 is Widget.
                   Assert.Equal("Widget", Forms.SO_Frm.DG_Entry(1, 0).Value)

                   ' The Home window's Lists ▸ Sales Invoice: a double-click opens the invoice.
                   Forms.MainC_Frm.Lists_Btm.PerformClick()
                   AccountsTests.OnDialog(Of SO_SI_List_Frm)(Sub(l)
                                                                 invoices = Listed(l)
                                                                 l.DG_Report.CurrentCell = l.DG_Report(0, 0)
                                                                 DoubleClick(l.DG_Report, 0)
                                                             End Sub)
                   Forms.MainC_Frm.SalesInvoiceList_Btm.PerformClick()
                   AccountsTests.Rethrow()
                   Assert.Equal("5001", invoices)
                   Assert.Equal(Y & "-SI-1", Forms.SI_Frm.TransID_Txt.Text)
                   ' An invoice made from an order keeps that order's ID.
                   Assert.Equal(Y & "-SO-2", Forms.SI_Frm.SalesOrder_Txt.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FindSOLoadsAnOpenOrderIntoANewInvoice()
        UI.Run(Sub()
                   TwoOrdersOneInvoiced()
                   ' The update has no WHERE clause, so both orders get the job and salesperson.
                   TestProgram.Execute("update SO set Job = ?, Salesperson = ?", "Fit-out", "Ann")
                   Forms.Main_Frm.SI_Btm.PerformClick()
                   Dim si = Forms.SI_Frm
                   si.New_Btm.PerformClick()
                   Dim offered = ""
                   AccountsTests.OnDialog(Of SO_SI_List_Frm)(Sub(l)
                                                                 offered = Listed(l)
                                                                 l.DG_Report.CurrentCell = l.DG_Report(0, 0)
                                                                 l.Ok_Btm.PerformClick()
                                                             End Sub)
                   ' Only order 1001 is still open, so it is the only one offered.
                   si.FindSO_Btm.PerformClick()
                   AccountsTests.Rethrow()
                   Assert.Equal("1001", offered)
                   Assert.Equal(Y & "-SO-1", si.SalesOrder_Txt.Text)
                   Assert.Equal("Acme", si.Customer_Cbx.Text)
                   Assert.Equal("Fit-out Ann", si.Job_Txt.Text & " " & si.Salesperson_Txt.Text)
                   ' The trailing comma comes from the grid's blank new row, whose description is
                   ' empty.
                   Assert.Equal("Widget,Gadget,", String.Join(",", si.DG_Entry.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value)))
                   si.InvoiceNo_Txt.Text = "5002"
                   si.Validate_Btm.PerformClick()
                   si.Save_Btm.PerformClick()
                   ' 2 × 10 + 3 × 5 = 35, plus tax 3.5, gives a total of 38.5.
                   Assert.Equal(Y & "-SI-2 5002 " & Y & "-SO-1 38.5", EntriesTests.Rows("select Trans_ID || ' ' || SI_No || ' ' || SO_ID || ' ' || Total from SI where SI_No = '5002'"))
                   Assert.Equal("Widget 20,Gadget 15", EntriesTests.Rows("select Item_Desc || ' ' || Item_Total from SI_Details where Trans_ID = '" & Y & "-SI-2' order by Line_Index"))
                   ' Loading 1001 into this invoice marks it Invoiced alongside 2002.
                   Assert.Equal("Invoiced,Invoiced", EntriesTests.Rows("select Status from SO order by Trans_No"))
               End Sub)
    End Sub

    <Fact>
    Public Sub InvoiceEnteredDirectlyIsSavedAndNavigatedAndOneWithoutCustomerRefused()
        UI.Run(Sub()
                   SalesTests.Start()
                   Dim si = NewInvoice("7001", "Acme", 2, "Widget", 10D, 1, "Gadget", 5D)
                   ValidateAndSave(si)
                   Assert.Equal(Y & "-SI-1", si.TransID_Txt.Text)
                   ' 20 + 5 = 25, tax 2.5, total 27.5; the invoice has no order, so ifnull leaves
                   ' an empty field between two spaces.
                   Assert.Equal("7001  25 2.5 27.5 Open 0", EntriesTests.Rows("select SI_No || ' ' || ifnull(SO_ID, '') || ' ' || Subtotal || ' ' || Tax || ' ' || Total || ' ' || Status || ' ' || AmtPaid from SI"))
                   Assert.Equal("Widget 2 10 20,Gadget 1 5 5", EntriesTests.Rows("select Item_Desc || ' ' || Qty || ' ' || Unit_Price || ' ' || Item_Total from SI_Details order by Line_Index"))
                   ' The GL gets one debit of the total and credits of the subtotal and the tax,
                   ' which balance: 27.5 = 25 + 2.5.
                   Assert.Equal("101000000 27.5 0,5000000 0 25,2030003 0 2.5", EntriesTests.Rows("select Acc_ID || ' ' || Debit || ' ' || Credit from GL order by Line_Position"))
                   si.Close()
                   si = NewInvoice("7002", "Acme", 1, "Bolt", 4D, 1, "Nut", 1D)
                   ValidateAndSave(si)
                   si.Close()

                   Forms.Main_Frm.SI_Btm.PerformClick()
                   si = Forms.SI_Frm
                   ' First, Next, Previous and Last walk the saved invoices in transaction order.
                   si.TransFirst_Btm.PerformClick()
                   Assert.Equal("7001", si.InvoiceNo_Txt.Text)
                   si.TransNext_Btm.PerformClick()
                   Assert.Equal(Y & "-SI-2", si.TransID_Txt.Text)
                   Assert.Equal("Bolt", si.DG_Entry(1, 0).Value)
                   si.TransPrevious_Btm.PerformClick()
                   Assert.Equal(Y & "-SI-1", si.TransID_Txt.Text)
                   si.TransLast_Btm.PerformClick()
                   ' The last invoice, 7002, is 4 + 1 = 5 plus 0.5 tax, giving 5.50.
                   Assert.EndsWith("5.50", si.Total_Lbl.Text)
                   si.Close()

                   ' No customer, then one that is not an account: Validate refuses and Save stays off.
                   si = NewInvoice("7003", "", 1, "Thing", 10D)
                   si.Validate_Btm.PerformClick()
                   Assert.Equal("Please select customer account!", UI.Messages.Last())
                   si.Customer_Cbx.Text = "Nobody"
                   si.Validate_Btm.PerformClick()
                   Assert.Equal("Please enter a valid Customer Name!", UI.Messages.Last())
                   ' Save stays disabled after the failed validation, and no third invoice is
                   ' written.
                   Assert.False(si.Save_Btm.Enabled)
                   Assert.Equal("2", EntriesTests.Rows("select count(*) from SI"))
               End Sub)
    End Sub

    <Fact>
    Public Sub InvoiceListStatusFindsTheOpenUnpaidInvoices()
        UI.Run(Sub()
                   EntriesTests.SetUpFY()
                   EntriesTests.CustomerWithInvoices()
                   ' Invoice 1 is marked paid, so only the second remains open.
                   TestProgram.Execute("UPDATE SI SET Status = ?, AmtPaid = Total WHERE Trans_No = 1", "Paid")
                   Dim open = ""
                   AccountsTests.OnDialog(Of SO_SI_List_Frm)(Sub(l)
                                                                 l.Status_Cbx.SelectedItem = "Open"
                                                                 open = Listed(l)
                                                                 ' Cancel closes the list without opening an invoice.
                                                                 l.Cancel_Btm.PerformClick()
                                                             End Sub)
                   Forms.Main_Frm.SalesInvoiceList_Btm.PerformClick()
                   AccountsTests.Rethrow()
                   Assert.Equal("INV-2", open)
               End Sub)
    End Sub
End Class
