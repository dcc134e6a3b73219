Imports Xunit
Imports ELLEVIO

Public Class SalesTests
    ''' <summary>A fresh database with this year open, a 10% sales tax and the customer Acme.</summary>
    Friend Shared Sub Start()
        TestProgram.StartWithDatabase()
        TestSetup.SetUpFiscalYear("Jan", Today.Year)
        TestProgram.Execute("UPDATE InitialSettings SET TaxRate = ?", "10")
        TestProgram.Execute("INSERT INTO COA (Acc_ID, Account, Acc_Desc, Type, Profile, Parent, ParentName, Level, Stat_Type, Cat, Status, Tag) VALUES (?, ?, ?, 'Account', 'User', '10100', 'Customers', 3, 'Balance Sheet', 'Asset', 'Open', 'Customer')", "101000000", "Acme", "Acme")
        TestProgram.Execute("INSERT INTO Customers_Details (Acc_ID, Customer_ID, CustCompanyName, CustStreet, CustCity, CustZipCode, CustCountry, CustPhoneNo, CustFaxNo) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)", "101000000", "C-1", "Acme Ltd", "1 Main St", "Town", "1000", "Land", "555", "")
    End Sub

    ''' <summary>Sales ▸ Sales Order, as the toolbar opens it (the form is made anew once closed).</summary>
    Private Shared Function OpenSO() As SO_Frm
        Forms.Main_Frm.SO_Btm.PerformClick()
        Return Forms.SO_Frm
    End Function

    ''' <summary>New, customer, lines typed into the grid's new row, Validate and Save.</summary>
    Friend Shared Function NewOrder(ByVal orderNo As String, ByVal ParamArray lines() As Object) As SO_Frm
        Dim so = OpenSO()
        so.New_Btm.PerformClick()
        If orderNo IsNot Nothing Then so.OrderNo_Txt.Text = orderNo
        so.Customer_Cbx.SelectedItem = "Acme"
        For i = 0 To lines.Length - 1 Step 3
            so.DG_Entry.Rows.Add(lines(i), lines(i + 1), lines(i + 2))
        Next
        so.Validate_Btm.PerformClick()
        so.Save_Btm.PerformClick()
        Return so
    End Function

    Private Shared Function Rows(ByVal sql As String) As String
        Return String.Join(",", TestProgram.Query(sql))
    End Function

    <Fact>
    Public Sub SalesOrderIsSavedWithItemsAndTaxThenEditedCopiedAndDeleted()
        UI.Run(Sub()
                   Start()
                   Dim so = NewOrder("1001", 2, "Widget", 10D, 3, "Gadget", 5D)
                   Dim fy = CStr(Today.Year)
                   Assert.Equal(fy & "-SO-1", so.TransID_Txt.Text)
                   Assert.Equal("Open", so.Status_Lbl.Text)
                   Assert.Equal("1001 35 3.5 38.5 Open 101000000 5000000", Rows("select SO_No || ' ' || Subtotal || ' ' || Tax || ' ' || Total || ' ' || Status || ' ' || CustomerAcc_ID || ' ' || SalesAcc_ID from SO"))
                   Assert.Equal("Widget 2 10 20 0,Gadget 3 5 15 1", Rows("select Item_Desc || ' ' || Qty || ' ' || Unit_Price || ' ' || Item_Total || ' ' || Line_Index from SO_Details order by Line_Index"))
                   Assert.Equal("SO 38.5", Rows("select Type || ' ' || Amount from Transactions"))

                   ' Edit: one more Widget.
                   so.Edit_Btm.PerformClick()
                   so.DG_Entry.Item(0, 0).Value = 3
                   so.TransDesc_Txt.Text = "more widgets"
                   so.Validate_Btm.PerformClick()
                   so.Save_Btm.PerformClick()
                   Assert.Equal("45 4.5 49.5 more widgets", Rows("select Subtotal || ' ' || Tax || ' ' || Total || ' ' || Trans_Desc from SO"))
                   Assert.Equal("Widget 3 30,Gadget 3 15", Rows("select Item_Desc || ' ' || Qty || ' ' || Item_Total from SO_Details order by Line_Index"))
                   Assert.Equal("49.5 more widgets", Rows("select Amount || ' ' || Trans_Desc from Transactions"))

                   ' Copy: a new order with the next automatic order number and the same lines.
                   so.Copy_Btm.PerformClick()
                   Assert.Equal("1002", so.OrderNo_Txt.Text)
                   ' The copy's last line with its price cleared asks for the price, in the Unit Price cell.
                   so.DG_Entry.Item(2, 1).Value = DBNull.Value
                   so.Validate_Btm.PerformClick()
                   so.Save_Btm.PerformClick()
                   Assert.Equal("Please enter the Price for all items in the grid!", UI.Messages.Last())
                   Assert.True(so.DG_Entry.Item(2, 1).Selected)
                   so.DG_Entry.Item(2, 1).Value = 5D
                   ' A tax below one is typed key by key.
                   UI.TypeKeys(so, so.Tax_Txt, "Tax_Txt_KeyPress", "0.05")
                   Assert.Equal("0.05", so.Tax_Txt.Text)
                   so.Validate_Btm.PerformClick()
                   so.Save_Btm.PerformClick()
                   Assert.Equal(fy & "-SO-2", so.TransID_Txt.Text)
                   Assert.Equal("2", Rows("select count(*) from SO_Details where Trans_ID='" & fy & "-SO-2'"))

                   ' Delete the copy.
                   UI.Answer(DialogResult.Yes)
                   so.Delete_Btm.PerformClick()
                   Dim left = fy & "-SO-1"
                   Assert.Equal(left & "," & left & "," & left, Rows("select Trans_ID from SO union all select distinct Trans_ID from SO_Details union all select Trans_ID from Transactions"))
               End Sub)
    End Sub

    <Fact>
    Public Sub OrderIsInvoicedPostedToTheLedgerAndTheInvoiceDeletedReversesIt()
        UI.Run(Sub()
                   Start()
                   Dim p = GlobalSubs.PeriodCol(Today.Month)
                   Dim so = NewOrder("1001", 2, "Widget", 10D, 3, "Gadget", 5D)
                   so.CreateInv_Btm.PerformClick()
                   Dim si = Forms.SI_Frm
                   Assert.Equal(so.TransID_Txt.Text, si.SalesOrder_Txt.Text)
                   Assert.Equal("Acme", si.Customer_Cbx.Text)
                   si.InvoiceNo_Txt.Text = "5001"
                   ' A line whose price is left blank gets a zero price, and is not saved.
                   si.DG_Entry.Rows.Add(1, "Extra", DBNull.Value)
                   si.Validate_Btm.PerformClick()
                   Assert.Equal(Of Object)(0D, si.DG_Entry.Item(2, 2).Value)
                   si.Save_Btm.PerformClick()
                   Dim fy = CStr(Today.Year)
                   Assert.Equal(fy & "-SI-1 5001 " & fy & "-SO-1 38.5 Open 0", Rows("select Trans_ID || ' ' || SI_No || ' ' || SO_ID || ' ' || Total || ' ' || Status || ' ' || AmtPaid from SI"))
                   Assert.Equal("Widget 20,Gadget 15", Rows("select Item_Desc || ' ' || Item_Total from SI_Details order by Line_Index"))
                   Assert.Equal("101000000 38.5 0 Dr,5000000 0 35 Cr,2030003 0 3.5 Cr", Rows("select Acc_ID || ' ' || Debit || ' ' || Credit || ' ' || DrCr from GL order by Line_Position"))
                   Assert.Equal("Invoiced", Rows("select Status from SO"))
                   Dim posted = "101000000 38.5,2030003 3.5,3010001 35,5000000 35"
                   Assert.Equal(posted, Rows("select Acc_ID || ' ' || " & p & " from Movements where FiscalYear='" & fy & "' order by Acc_ID"))
                   Assert.Equal(posted, Rows("select Acc_ID || ' ' || Period12 from Balances where FiscalYear='" & fy & "' and Acc_ID <> '3010000' order by Acc_ID"))

                   ' The invoiced order can be neither edited nor deleted.
                   Forms.SO_Frm.Edit_Btm.PerformClick()
                   UI.Answer(DialogResult.Yes)
                   Forms.SO_Frm.Delete_Btm.PerformClick()
                   Assert.Contains(UI.Messages, Function(m) m.StartsWith("This order can not be edited because it is already invoiced!"))
                   Assert.Contains(UI.Messages, Function(m) m.StartsWith("This order can not be deleted because it is already invoiced!"))
                   Assert.Equal("1", Rows("select count(*) from SO"))

                   ' Edit the invoice: the ledger, movements and balances follow.
                   si.Edit_Btm.PerformClick()
                   si.DG_Entry.Item(0, 0).Value = 3
                   ' A tax below one is typed key by key.
                   UI.TypeKeys(si, si.Tax_Txt, "Tax_Txt_KeyPress", "0.05")
                   Assert.Equal("0.05", si.Tax_Txt.Text)
                   si.Validate_Btm.PerformClick()
                   si.Save_Btm.PerformClick()
                   Assert.Equal("101000000 49.5 0,5000000 0 45,2030003 0 4.5", Rows("select Acc_ID || ' ' || Debit || ' ' || Credit from GL order by Line_Position"))
                   Assert.Equal("101000000 49.5,2030003 4.5,3010001 45,5000000 45", Rows("select Acc_ID || ' ' || Period12 from Balances where Acc_ID <> '3010000' order by Acc_ID"))

                   ' Delete it: everything is reversed and the order is open again.
                   UI.Answer(DialogResult.Yes)
                   si.Delete_Btm.PerformClick()
                   Assert.Equal("0 0 0", Rows("select (select count(*) from SI) || ' ' || (select count(*) from SI_Details) || ' ' || (select count(*) from GL)"))
                   Assert.Equal("Open", Rows("select Status from SO"))
                   Assert.Equal("0,0,0,0", Rows("select " & p & " from Movements"))
                   Assert.Equal("0,0,0,0", Rows("select Period12 from Balances where Acc_ID <> '3010000'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub OrdersAreNumberedPerYearAndNavigatedFirstToLastAndByNumber()
        UI.Run(Sub()
                   Start()
                   NewOrder("1001", 1, "One", 10D, 1, "One b", 1D)
                   ' Automatic numbering proposes the highest order number plus one.
                   Dim so = OpenSO()
                   so.New_Btm.PerformClick()
                   Assert.Equal("1002", so.OrderNo_Txt.Text)
                   so.Customer_Cbx.SelectedItem = "Acme"
                   so.DG_Entry.Rows.Add(2, "Two", 10D)
                   so.DG_Entry.Rows.Add(1, "Two b", 1D)
                   so.Validate_Btm.PerformClick()
                   so.Save_Btm.PerformClick()
                   Dim fy = CStr(Today.Year)
                   Assert.Equal("1 1001,2 1002", Rows("select Trans_No || ' ' || SO_No from SO order by Trans_No"))

                   so = OpenSO()
                   so.TransFirst_Btm.PerformClick()
                   Assert.Equal(fy & "-SO-1", so.TransID_Txt.Text)
                   so.TransNext_Btm.PerformClick()
                   Assert.Equal(fy & "-SO-2", so.TransID_Txt.Text)
                   Assert.Equal("Two", so.DG_Entry.Item(1, 0).Value)
                   so.TransPrevious_Btm.PerformClick()
                   Assert.Equal("1001", so.OrderNo_Txt.Text)
                   so.TransLast_Btm.PerformClick()
                   Assert.EndsWith("23.10", so.Total_Lbl.Text)
                   so.TransNo = 1
                   so.FindEntry()
                   Assert.Equal(fy & "-SO-1", so.TransID_Txt.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ValidateRefusesAMissingCustomerAndADateInALockedYear()
        UI.Run(Sub()
                   Start()
                   Dim so = OpenSO()
                   so.New_Btm.PerformClick()
                   so.DG_Entry.Rows.Add(1, "Thing", 10D)
                   so.Validate_Btm.PerformClick()
                   Assert.Equal("Please select customer account!", UI.Messages.Last())
                   Assert.False(so.Save_Btm.Enabled)

                   so.Customer_Cbx.Text = "Nobody"
                   so.Validate_Btm.PerformClick()
                   Assert.Equal("Please enter a valid Customer Name!", UI.Messages.Last())
                   ' A price of a lone "." is replaced by zero.
                   so.DG_Entry.Item(2, 0).Value = "."
                   so.Customer_Cbx.SelectedItem = "Acme"
                   so.Validate_Btm.PerformClick()
                   Assert.StartsWith("The Order total is equal to zero!", UI.Messages.Last())

                   TestProgram.Execute("UPDATE FiscalYears SET Status = ?", "Locked")
                   so.Customer_Cbx.SelectedItem = "Acme"
                   so.Validate_Btm.PerformClick()
                   Assert.StartsWith("The selected date falls in a close Fscal Year.", UI.Messages.Last())
                   Assert.False(so.Save_Btm.Enabled)
                   Assert.Equal("0", Rows("select count(*) from SO"))
               End Sub)
    End Sub

    <Fact>
    Public Sub OrderShowsTheCompanyInformationName()
        UI.Run(Sub()
                   Start()
                   Forms.Main_Frm.CompanyInfo_Tsm.PerformClick()
                   Forms.Control_Frm.CompanyName_Txt.Text = "Nine Docs Ltd"
                   Forms.Control_Frm.CompanySave_Btm.PerformClick()
                   Assert.Equal("Nine Docs Ltd", OpenSO().CompanyName_Lbl.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AccountListsOfOrdersAndReceiptsOfferOnlyTheirGroup()
        UI.Run(Sub()
                   Start()
                   Dim listed As Object() = Nothing, search = ""
                   Dim pick = Sub(find As Button)
                                  AccountsTests.OnDialog(Of AccountList_Frm)(Sub(l)
                                                                                 l.Search_Txt.Text = search
                                                                                 listed = l.DG_Report.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value).ToArray()
                                                                                 l.Cancel_Btm.PerformClick()
                                                                             End Sub)
                                  find.PerformClick()
                                  AccountsTests.Rethrow()
                              End Sub
                   Dim so = OpenSO()
                   so.New_Btm.PerformClick()
                   pick(so.FindAccount_Btm)
                   Assert.Equal(New Object() {"5000000", "5000001"}, listed)
                   Forms.Main_Frm.Receipt_Btm.PerformClick()
                   Forms.RC_Frm.New_Btm.PerformClick()
                   pick(Forms.RC_Frm.FindAccount_Btm)
                   Assert.Equal(New Object() {"1000000", "1000001"}, listed)
                   ' A search keeps to the group: "1" begins the IDs of many rows outside it.
                   search = "1"
                   pick(Forms.RC_Frm.FindAccount_Btm)
                   Assert.Equal(New Object() {"1000000", "1000001"}, listed)
               End Sub)
    End Sub
End Class
