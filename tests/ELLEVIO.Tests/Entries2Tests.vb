Imports Xunit
Imports ELLEVIO

''' <summary>
''' Each test drives the entry windows through their buttons, grids and combo boxes inside UI.Run,
''' then reads the stored rows back through EntriesTests.Rows or TestProgram.Query. Expected
''' transaction IDs take the form year-type-number, such as Y &amp; "-JE-1".
''' </summary>
Public Class Entries2Tests
    ''' <summary>
    ''' This is read once when the class is first used, so every ID built from it uses the same
    ''' year.
    ''' </summary>
    Private Shared ReadOnly Y As Integer = Today.Year

    ''' <summary>Types a guided entry line: the account name, then amount and tax.</summary>
    Private Shared Sub GELine(ByVal g As DataGridView, ByVal row As Integer, ByVal account As String, ByVal amount As String, Optional ByVal tax As String = Nothing)
        ' Column 0 holds the account name, 3 the amount and 5 the tax; a line without tax leaves
        ' column 5 untouched.
        EntriesTests.TypeCell(g, 0, row, account)
        EntriesTests.TypeCell(g, 3, row, amount)
        If tax IsNot Nothing Then EntriesTests.TypeCell(g, 5, row, tax)
    End Sub

    ''' <summary>A vendor invoice with two taxed expense lines, saved through GE_Frm.</summary>
    Private Shared Function VendorInvoice() As GE_Frm
        ' The credit of 165 balances the debits: 100 + 10 tax on Rent and 50 + 5 tax on Utilities.
        EntriesTests.SetUpFY()
        Forms.Main_Frm.GE_Btm.PerformClick()
        Dim ge = Forms.GE_Frm
        ge.New_Btm.PerformClick()
        ge.TransactionType_Cbx.SelectedItem = "Vendor Invoice"
        ge.TransDesc_Txt.Text = "Office bills"
        ge.InvoiceNo_Txt.Text = "V-7"
        GELine(ge.Dr_Entry, 0, "Rent", "100", "10")
        GELine(ge.Dr_Entry, 1, "Utilities", "50", "5")
        GELine(ge.Cr_Entry, 0, "Suppliers", "165")
        ValidateAndSave(ge.Validate_Btm, ge.Save_Btm)
        Return ge
    End Function

    ''' <summary>A journal entry "Rent" of 100 (Rent Dr, Bank Cr), saved through JE_Frm.</summary>
    Private Shared Function RentEntry() As JE_Frm
        EntriesTests.SetUpFY()
        Forms.Main_Frm.JE_Btm.PerformClick()
        Dim je = Forms.JE_Frm
        je.New_Btm.PerformClick()
        je.TransDesc_Txt.Text = "Rent"
        EntriesTests.Line(je.DG_Entry, 0, "Rent", "Dr", "100")
        EntriesTests.Line(je.DG_Entry, 1, "Bank", "Cr", "100")
        ValidateAndSave(je.Validate_Btm, je.Save_Btm)
        Return je
    End Function

    Private Shared Sub ValidateAndSave(ByVal validate As ToolStripButton, ByVal save As ToolStripButton)
        ' Save is pressed right after Validate. When validation fails Save_Btm stays disabled, as
        ' the receipt test checks, so the save click then does nothing.
        validate.PerformClick()
        save.PerformClick()
        UI.Pump()
    End Sub

    ''' <summary>Clicks a button beside the grid as a user does: the button takes the focus, so the grid ends its edit first.</summary>
    Private Shared Sub Press(ByVal b As Button)
        b.Focus()
        UI.Pump()
        b.PerformClick()
    End Sub

    Private Shared Function RentAndBankBalances() As String
        ' Bank is 1000001 and Rent 6000001. Period12 is the year-end balance, with credits
        ' negative: after RentEntry this gives "1000001 -100,6000001 100".
        Return EntriesTests.Rows("select Acc_ID || ' ' || Period12 from Balances where Acc_ID in ('1000001', '6000001') order by Acc_ID")
    End Function

    ''' <summary>Starts a receipt of the given amount from Acme, as RC_Frm's New is filled in.</summary>
    Private Shared Function NewReceipt(ByVal amount As String) As RC_Frm
        ' Each field is focused before it is filled, in the order a user would move through them.
        ' The customer is chosen last, and UI.Pump runs before the form is returned.
        Forms.Main_Frm.Receipt_Btm.PerformClick()
        Dim rc = Forms.RC_Frm
        rc.New_Btm.PerformClick()
        rc.Amount_Txt.Focus()
        rc.Amount_Txt.Text = amount
        rc.TransDesc_Txt.Focus()
        rc.TransDesc_Txt.Text = "Receipt"
        rc.Customer_Cbx.Focus()
        rc.Customer_Cbx.SelectedItem = "Acme"
        UI.Pump()
        Return rc
    End Function

    Private Shared Function Invoices() As String
        ' Returns one "AmtPaid Status" pair per sales invoice, oldest first, such as "100
        ' Partially Paid,150 Partially Paid".
        Return EntriesTests.Rows("select AmtPaid || ' ' || Status from SI order by Trans_ID")
    End Function

    <Fact>
    Public Sub ReceiptAppliedByHandIsEditedAndDeleted()
        UI.Run(Sub()
                   EntriesTests.SetUpFY()
                   EntriesTests.CustomerWithInvoices()
                   ' Column 7 is the amount applied to each invoice row. Row 2, below the two
                   ' invoices, holds their sum: 100 + 150 = 250.
                   Dim rc = NewReceipt("250")
                   EntriesTests.TypeCell(rc.DG_Entry, 7, 0, "100")
                   EntriesTests.TypeCell(rc.DG_Entry, 7, 1, "150")
                   Assert.Equal(250D, CDec(rc.DG_Entry(7, 2).Value))
                   ValidateAndSave(rc.Validate_Btm, rc.Save_Btm)
                   Assert.Equal("100 Partially Paid,150 Partially Paid", Invoices())
                   ' Lowering the second application to 100 leaves 200 of the 250 applied. The
                   ' receipt becomes Partially Applied, and that invoice's AmtPaid drops to 100.
                   rc.Edit_Btm.PerformClick()
                   EntriesTests.TypeCell(rc.DG_Entry, 7, 1, "100")
                   ValidateAndSave(rc.Validate_Btm, rc.Save_Btm)
                   Assert.Equal("100 Partially Paid,100 Partially Paid", Invoices())
                   Assert.Equal("Partially Applied,100,100", EntriesTests.Rows("select Status from RC union all select AmtReceived from RC_Details"))
                   ' The Yes answer is set before the click whose confirmation it answers.
                   UI.Answer(DialogResult.Yes)
                   rc.Delete_Btm.PerformClick()
                   Assert.Equal("0 Open,0 Open", Invoices())
                   ' Only the two invoice transactions remain. The receipt's accounts 1000000 and
                   ' 10100000 go back to 0, while 3010000 and 3010001 are left out of the
                   ' comparison.
                   Assert.Equal("2", EntriesTests.Rows("select count(*) from Transactions"))
                   Assert.Empty(TestProgram.Query("select Trans_ID from RC union select Trans_ID from RC_Details union select Trans_ID from GL"))
                   Assert.Equal("1000000 0,10100000 0", EntriesTests.Rows("select Acc_ID || ' ' || Period12 from Balances where Acc_ID not in ('3010000', '3010001') order by Acc_ID"))
                   ' Typed above both the excess and the open balance of 200, with 200 or more of the
                   ' receipt left, the second line is capped at 200.
                   For Each amount In {"600", "500"}
                       rc = NewReceipt(amount)
                       ' With 600, 300 on the first line leaves 300, more than the 200 open, so
                       ' 350 becomes 200. With 500, 200 is left, so 350 again becomes 200. The
                       ' total is 500 both times, and Cancel answered Yes drops each receipt.
                       EntriesTests.TypeCell(rc.DG_Entry, 7, 0, "300")
                       EntriesTests.TypeCell(rc.DG_Entry, 7, 1, "350")
                       Assert.Equal(200D, CDec(rc.DG_Entry(7, 1).Value))
                       Assert.Equal(500D, CDec(rc.DG_Entry(7, 2).Value))
                       UI.Answer(DialogResult.Yes)
                       rc.Cancel_Btm.PerformClick()
                   Next
                   ' Amounts applied for Acme do not count once another customer is chosen.
                   TestProgram.Execute("insert into COA (Acc_ID, Account, Type, Parent, ParentName, Status, Tag) values ('10100001', 'Beta', 'Account', '10100', 'Customers', 'Open', 'Customer')")
                   rc = NewReceipt("250")
                   EntriesTests.TypeCell(rc.DG_Entry, 7, 0, "100")
                   rc.Customer_Cbx.SelectedItem = "Beta"
                   ValidateAndSave(rc.Validate_Btm, rc.Save_Btm)
                   Assert.Equal("Unapplied", EntriesTests.Rows("select Status from RC"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptsAreBrowsedAndOneWithoutAValidCustomerIsRefused()
        UI.Run(Sub()
                   EntriesTests.SetUpFY()
                   EntriesTests.CustomerWithInvoices()
                   ' Both receipts are applied automatically and saved, becoming RC-1 (300) and
                   ' RC-2 (200) of this year.
                   For Each amount In {"300", "200"}
                       Dim r = NewReceipt(amount)
                       r.AutoApply_Btm.PerformClick()
                       ValidateAndSave(r.Validate_Btm, r.Save_Btm)
                   Next
                   Forms.Main_Frm.Receipt_Btm.PerformClick()
                   Dim rc = Forms.RC_Frm
                   ' First, Next, Previous and Last move through the saved receipts in ID order.
                   ' Previous from RC-2 returns to RC-1, which is checked by its amount of 300.
                   rc.TransFirst_Btm.PerformClick()
                   Assert.Equal(Y & "-RC-1", rc.TransID_Txt.Text)
                   rc.TransNext_Btm.PerformClick()
                   Assert.Equal(Y & "-RC-2", rc.TransID_Txt.Text)
                   rc.TransPrevious_Btm.PerformClick()
                   Assert.Equal(300D, CDec(rc.Amount_Txt.Text))
                   rc.TransLast_Btm.PerformClick()
                   Assert.Equal(Y & "-RC-2", rc.TransID_Txt.Text)
                   NewReceipt("50")
                   ' An empty customer and a name not in the list give different messages, and
                   ' neither one lets validation enable Save_Btm.
                   rc.Customer_Cbx.Text = ""
                   rc.Validate_Btm.PerformClick()
                   Assert.Equal("Please select customer account!", UI.Messages.Last())
                   rc.Customer_Cbx.Text = "Nobody"
                   rc.Validate_Btm.PerformClick()
                   Assert.Equal("Please enter a valid Customer Name!", UI.Messages.Last())
                   Assert.False(rc.Save_Btm.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub JournalGridButtonsDeleteRowPlugDifferenceAndClear()
        UI.Run(Sub()
                   EntriesTests.SetUpFY()
                   Forms.Main_Frm.JE_Btm.PerformClick()
                   Dim je = Forms.JE_Frm
                   je.New_Btm.PerformClick()
                   ' The Line calls leave Utilities as the row last worked on, so DeleteRow
                   ' removes it. The empty new row stays at the end, hence the trailing comma.
                   EntriesTests.Line(je.DG_Entry, 0, "Rent", "Dr", "100")
                   EntriesTests.Line(je.DG_Entry, 1, "Bank", "Cr", "60")
                   EntriesTests.Line(je.DG_Entry, 2, "Utilities", "Dr", "30")
                   Press(je.DeleteRow_Btm)
                   Assert.Equal("Rent,Bank,", String.Join(",", je.DG_Entry.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value)))
                   ' With the Bank amount cell current, PlugDiff replaces 60 with 100, the amount
                   ' that makes the credits equal the 100 debited to Rent.
                   je.DG_Entry.CurrentCell = je.DG_Entry(3, 1)
                   Press(je.PLugDiff_Btm)
                   Assert.Equal(100D, CDec(je.DG_Entry(3, 1).Value))
                   je.Validate_Btm.PerformClick()
                   Assert.True(je.Save_Btm.Enabled)
                   ' The grid may keep its empty new row after clearing, so the row count is
                   ' checked as at most one.
                   Press(je.ClearGrid_Btm)
                   Assert.True(je.DG_Entry.RowCount <= 1)
                   Assert.Equal(0D, je.TotalDr + je.TotalCr)
               End Sub)
    End Sub

    <Fact>
    Public Sub JournalEntryIsEditedReversedCopiedAndDeleted()
        UI.Run(Sub()
                   Dim je = RentEntry()
                   ' Both sides go to 150, so each balance moves from 100 to 150 on its own side.
                   je.Edit_Btm.PerformClick()
                   EntriesTests.TypeCell(je.DG_Entry, 3, 0, "150")
                   EntriesTests.TypeCell(je.DG_Entry, 3, 1, "150")
                   ValidateAndSave(je.Validate_Btm, je.Save_Btm)
                   Assert.Contains("Transaction updated successfully!", UI.Messages)
                   Assert.Equal("1000001 -150,6000001 150", RentAndBankBalances())
                   ' Reverse saves as a new entry, JE-2, with debit and credit swapped: Bank is
                   ' debited 150 and Rent credited 150, so both balances net to 0.
                   je.Reverse_Btm.PerformClick()
                   ValidateAndSave(je.Validate_Btm, je.Save_Btm)
                   Assert.Equal(Y & "-JE-2", je.TransID_Txt.Text)
                   Assert.Equal("1000001 150 0,6000001 0 150", EntriesTests.Rows("select Acc_ID || ' ' || Debit || ' ' || Credit from GL where Trans_ID='" & Y & "-JE-2' order by Acc_ID"))
                   Assert.Equal("1000001 0,6000001 0", RentAndBankBalances())
                   ' Copy takes the entry on screen, which is the reversal, so the copy JE-3 posts
                   ' Bank 150 and Rent -150 again. Origin then reads New, Reversal, Copied in
                   ' Trans_No order.
                   je.Copy_Btm.PerformClick()
                   ValidateAndSave(je.Validate_Btm, je.Save_Btm)
                   Assert.Equal("New,Reversal,Copied", EntriesTests.Rows("select Origin from Transactions order by Trans_No"))
                   Assert.Equal("1000001 150,6000001 -150", RentAndBankBalances())
                   UI.Answer(DialogResult.Yes)
                   ' Delete removes the copy on screen, leaving JE-1 and JE-2 in Transactions and
                   ' GL and both balances at 0.
                   je.Delete_Btm.PerformClick()
                   Assert.Contains("Transaction Deleled successfully!", UI.Messages)
                   Assert.Equal(Y & "-JE-1," & Y & "-JE-2", EntriesTests.Rows("select Trans_ID from Transactions union select Trans_ID from GL"))
                   Assert.Equal("1000001 0,6000001 0", RentAndBankBalances())
               End Sub)
    End Sub

    ''' <summary>Runs open, which shows the transactions list modally, and the steps on that list while it is shown.</summary>
    Private Shared Sub OnDocList(ByVal open As Action, ByVal steps As Action(Of DocList_Frm))
        ' open blocks while the list is shown modally, so a Windows Forms timer polls every 50 ms
        ' from inside that modal loop for a visible DocList_Frm.
        Dim err As Exception = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim l = Application.OpenForms.OfType(Of DocList_Frm).FirstOrDefault(Function(f) f.Visible)
                               If l Is Nothing Then Return
                               ' The timer is stopped first so that a later tick cannot start the
                               ' steps again while they run.
                               t.Stop()
                               Try
                                   steps(l)
                               Catch ex As Exception
                                   ' An exception thrown in the tick would surface inside the
                                   ' modal loop. It is kept instead and thrown after open returns,
                                   ' wrapped with the original's full text.
                                   err = ex
                               End Try
                               ' Cancel closes the list, unless the steps left it disposed, so
                               ' that open can return.
                               If Not l.IsDisposed Then l.Cancel_Btm.PerformClick()
                           End Sub
        t.Start()
        open()
        t.Dispose()
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    Private Shared Function ListedIDs(ByVal l As DocList_Frm) As String
        ' Takes the first column of each listed row, in grid order, joined with commas.
        Return String.Join(",", l.DG_Report.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
    End Function

    <Fact>
    Public Sub TransactionsListFiltersSearchesOpensAndStartsNewDocuments()
        UI.Run(Sub()
                   Dim je = RentEntry()
                   EntriesTests.CustomerWithInvoices()
                   je.Close()
                   OnDocList(Sub() Forms.Main_Frm.TransactionsList_Btm.PerformClick(),
                             Sub(l)
                                 ' Sales invoices are listed newest first. Search mode 1 with
                                 ' "Invoice 2" narrows them to SI-2.
                                 l.Type_Cbx.SelectedItem = "SI (Sales Invoice)"
                                 Assert.Equal(Y & "-SI-2," & Y & "-SI-1", ListedIDs(l))
                                 l.SearchBy_Cbx.SelectedIndex = 1
                                 l.Search_Txt.Text = "Invoice 2"
                                 Assert.Equal(Y & "-SI-2", ListedIDs(l))
                                 ' The search text is cleared before switching to journal entries
                                 ' so it no longer narrows the list. Ok on the first row opens
                                 ' that entry in JE_Frm.
                                 l.Search_Txt.Text = ""
                                 l.Type_Cbx.SelectedItem = "JE (Journal Entry)"
                                 l.DG_Report.CurrentCell = l.DG_Report(0, 0)
                                 l.Ok_Btm.PerformClick()
                             End Sub)
                   Assert.Equal(Y & "-JE-1", Forms.JE_Frm.TransID_Txt.Text)
                   Assert.Equal("Rent", Forms.JE_Frm.DG_Entry(0, 0).Value)
                   ' The list's GE_Btm is expected to leave GE_Frm open and in edit mode.
                   OnDocList(Sub() Forms.Main_Frm.TransactionsList_Btm.PerformClick(), Sub(l) l.GE_Btm.PerformClick())
                   Assert.True(Forms.GE_Frm.Visible)
                   Assert.True(Forms.GE_Frm.EditMode)
               End Sub)
    End Sub

    <Fact>
    Public Sub FindBoxOpensAnExactTransactionOrTheListOfMatches()
        UI.Run(Sub()
                   Dim je = RentEntry()
                   je.Close()
                   Dim main = Forms.Main_Frm
                   ' Sets the box, then calls the private Search_Txt_KeyDown handler by reflection
                   ' with an Enter key, as pressing Enter would. Choosing Transaction_Item first
                   ' makes the box search transactions.
                   Dim find = Sub(text As String)
                                  main.Search_Txt.Text = text
                                  GetType(Main_Frm).GetMethod("Search_Txt_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {main.Search_Txt, New KeyEventArgs(Keys.Enter)})
                              End Sub
                   main.Transaction_Item.PerformClick()
                   find(Y & "-JE-1")
                   Assert.Equal(Y & "-JE-1", Forms.JE_Frm.TransID_Txt.Text)
                   Forms.JE_Frm.Close()
                   ' A full ID opens that entry directly. A partial "JE-" shows the transactions
                   ' list of matches instead, and the box is cleared afterwards.
                   OnDocList(Sub() find("JE-"), Sub(l) Assert.Equal(Y & "-JE-1", ListedIDs(l)))
                   Assert.Equal("", main.Search_Txt.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub GuidedEntryTypeSetsItsAccountsTaxColumnAndDocumentFields()
        UI.Run(Sub()
                   EntriesTests.SetUpFY()
                   Forms.Main_Frm.GE_Btm.PerformClick()
                   Dim ge = Forms.GE_Frm
                   ge.New_Btm.PerformClick()
                   ' Joins DrAccount, CrAccount, the tax column's visibility, whether the invoice
                   ' and check number boxes are read-only and whether the due date is enabled. An
                   ' empty DrAccount leaves a leading space, as for Vendor Invoice.
                   Dim fields = Function(type As String)
                                    ge.TransactionType_Cbx.SelectedItem = type
                                    Return String.Join(" ", ge.DrAccount, ge.CrAccount, ge.Dr_Entry.Columns(5).Visible, ge.InvoiceNo_Txt.ReadOnly, ge.CheckNo_Txt.ReadOnly, ge.PaymentDueDate_Dtp.Enabled)
                                End Function
                   Assert.Equal("Dep Acc Dep False True True False", fields("Depreciation"))
                   Assert.Equal(" Vendor True False True False", fields("Vendor Invoice"))
                   Assert.Equal("Expense Cash True True False True", fields("Expenses Payment"))
                   Assert.Equal("Vendor Cash False True False True", fields("Payment to Vendor"))
               End Sub)
    End Sub

    <Fact>
    Public Sub GuidedVendorInvoiceSavesTaxLinesMovementsAndBalances()
        UI.Run(Sub()
                   Dim ge = VendorInvoice()
                   Assert.Contains("Transaction saved successfully!", UI.Messages)
                   Assert.Equal(Y & "-GE-1", ge.TransID_Txt.Text)
                   Assert.Equal(Y & "-GE-1 Vendor Invoice V-7 165", EntriesTests.Rows("select GE.Trans_ID || ' ' || Trans_Type || ' ' || Invoice_No || ' ' || Amount from GE join Transactions using (Trans_ID)"))
                   ' The GL rows hold each expense line followed by its tax line on 2030003, then
                   ' the credit of 165. The tax totals 10 + 5 = 15.
                   Assert.Equal("6000001 100 0,2030003 10 0,6000002 50 0,2030003 5 0,2000000 0 165", EntriesTests.Rows("select Acc_ID || ' ' || Debit || ' ' || Credit from GL order by rowid"))
                   ' The entry is dated today, so its movements land in the current month's
                   ' column. Period12 in Balances equals them since no other month moves, and
                   ' 3010001 moves by -150, the negative of the 100 + 50 expenses.
                   Dim p = "Period" & Today.Month
                   Assert.Equal("2000000 165,2030003 15,3010001 -150,6000001 100,6000002 50", EntriesTests.Rows("select Acc_ID || ' ' || " & p & " from Movements order by Acc_ID"))
                   Assert.Equal("2000000 165,2030003 15,3010001 -150,6000001 100,6000002 50", EntriesTests.Rows("select Acc_ID || ' ' || Period12 from Balances where Acc_ID <> '3010000' order by Acc_ID"))
                   ' Edited into next year, where its accounts have no Movements rows yet, it is posted there in full.
                   TestProgram.Execute("insert into FiscalYears (FY, Status, FirstDayinFY, LastDayinFY) values ('" & Y + 1 & "', 'Unlocked', '" & Y + 1 & "-01-01', '" & Y + 1 & "-12-31')")
                   ge.Edit_Btm.PerformClick()
                   ' Next year was given first and last days, so the date one year on falls inside
                   ' an unlocked year.
                   ge.TransDate_Dtp.Value = Today.AddYears(1)
                   ValidateAndSave(ge.Validate_Btm, ge.Save_Btm)
                   Assert.Equal("2000000 165,2030003 15,3010001 -150,6000001 100,6000002 50", EntriesTests.Rows("select Acc_ID || ' ' || " & p & " from Movements where FiscalYear='" & Y + 1 & "' order by Acc_ID"))
               End Sub)
    End Sub

    <Fact>
    Public Sub GuidedEntryIsEditedCopiedAndDeleted()
        UI.Run(Sub()
                   Dim ge = VendorInvoice()
                   ge.Edit_Btm.PerformClick()
                   ' Rent goes from 100 to 200 and the credit from 165 to 265, while the tax lines
                   ' stay at 10 and 5.
                   EntriesTests.TypeCell(ge.Dr_Entry, 3, 0, "200")
                   EntriesTests.TypeCell(ge.Cr_Entry, 3, 0, "265")
                   ge.Validate_Btm.PerformClick()
                   ge.Save_Btm.PerformClick()
                   Assert.Contains("Transaction updated successfully!", UI.Messages)
                   Assert.Equal("V-7", EntriesTests.Rows("select Invoice_No from GE"))
                   ' Ordering by Credit puts the debit lines (credit 0) first, each expense
                   ' followed by its tax line, with the 265 credit last.
                   Assert.Equal("6000001 200 0,2030003 10 0,6000002 50 0,2030003 5 0,2000000 0 265", EntriesTests.Rows("select Acc_ID || ' ' || Debit || ' ' || Credit from GL order by Credit, Line_Position, Tax_Position"))
                   Assert.Equal("2000000 265,3010001 -250,6000001 200,6000002 50", EntriesTests.Rows("select Acc_ID || ' ' || Period12 from Balances where Acc_ID not in ('2030003', '3010000') order by Acc_ID"))
                   ' The copy, GE-2, doubles each balance: 265 × 2 = 530 and -250 × 2 = -500.
                   ' Deleting it then restores 265 and -250.
                   ge.Copy_Btm.PerformClick()
                   ge.Validate_Btm.PerformClick()
                   ge.Save_Btm.PerformClick()
                   Assert.Equal(Y & "-GE-2", ge.TransID_Txt.Text)
                   Assert.Equal("New,Copied", EntriesTests.Rows("select Origin from Transactions order by Trans_No"))
                   Assert.Equal("2000000 530,3010001 -500", EntriesTests.Rows("select Acc_ID || ' ' || Period12 from Balances where Acc_ID in ('2000000', '3010001') order by Acc_ID"))
                   UI.Answer(DialogResult.Yes)
                   ge.Delete_Btm.PerformClick()
                   Assert.Contains("Transaction Deleled successfully!", UI.Messages)
                   Assert.Equal(Y & "-GE-1", EntriesTests.Rows("select Trans_ID from Transactions union select Trans_ID from GE union select Trans_ID from GL"))
                   Assert.Equal("2000000 265,3010001 -250", EntriesTests.Rows("select Acc_ID || ' ' || Period12 from Balances where Acc_ID in ('2000000', '3010001') order by Acc_ID"))
                   ' An entry dated on the first day of a locked year can be neither edited nor deleted.
                   TestProgram.Execute("update Transactions set Trans_Date='" & Y & "-01-01'")
                   ' Every transaction now falls on 1 January of this year and every fiscal year
                   ' is locked. TransFirst loads GE-1, whose Edit and Delete are then refused with
                   ' all its rows kept.
                   TestProgram.Execute("update FiscalYears set Status='Locked'")
                   ge.TransFirst_Btm.PerformClick()
                   Assert.Equal(New Date(Y, 1, 1), ge.TransDate_Dtp.Value.Date)
                   ge.Edit_Btm.PerformClick()
                   Assert.StartsWith("This Transaction can not be edited", UI.Messages.Last())
                   Assert.False(ge.EditMode)
                   UI.Answer(DialogResult.Yes)
                   ge.Delete_Btm.PerformClick()
                   Assert.StartsWith("This Transaction can not be deleted", UI.Messages.Last())
                   Assert.Equal(Y & "-GE-1", EntriesTests.Rows("select Trans_ID from Transactions union select Trans_ID from GE union select Trans_ID from GL"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AfterAnEditNewAndCopyTakeAccountsOnTheEntryGrids()
        UI.Run(Sub()
                   Dim je = RentEntry()
                   je.Edit_Btm.PerformClick()
                   ' An edit saved with no changes, then Copy with only the first account changed,
                   ' must post the copy's 100 debit to Utilities, 6000002.
                   ValidateAndSave(je.Validate_Btm, je.Save_Btm)
                   je.Copy_Btm.PerformClick()
                   EntriesTests.TypeCell(je.DG_Entry, 0, 0, "Utilities")
                   ValidateAndSave(je.Validate_Btm, je.Save_Btm)
                   Assert.Equal("6000002 100", EntriesTests.Rows("select Acc_ID || ' ' || Debit from GL where Trans_ID='" & Y & "-JE-2' and Debit > 0"))
                   Forms.Main_Frm.GE_Btm.PerformClick()
                   Dim ge = Forms.GE_Frm
                   ' Fills a new Depreciation entry with equal debit and credit amounts and saves
                   ' it.
                   Dim depreciation = Sub(amount As String)
                                          ge.New_Btm.PerformClick()
                                          ge.TransactionType_Cbx.SelectedItem = "Depreciation"
                                          ge.TransDesc_Txt.Text = "Depreciation"
                                          GELine(ge.Dr_Entry, 0, "Depreciation", amount)
                                          GELine(ge.Cr_Entry, 0, "Accumulated Depreciation", amount)
                                          ValidateAndSave(ge.Validate_Btm, ge.Save_Btm)
                                      End Sub
                   depreciation("250")
                   ' Editing GE-1 and cancelling with Yes must leave it at 250, and the next New
                   ' must save a separate GE-2 of 100.
                   ge.Edit_Btm.PerformClick()
                   UI.Answer(DialogResult.Yes)
                   ge.Cancel_Btm.PerformClick()
                   depreciation("100")
                   Assert.Equal(Y & "-GE-1 250," & Y & "-GE-2 100", EntriesTests.Rows("select GE.Trans_ID || ' ' || Amount from GE join Transactions using (Trans_ID) order by Trans_ID"))
               End Sub)
    End Sub

    <Fact>
    Public Sub GuidedDepreciationPickedFromTheAccountListsIsSaved()
        UI.Run(Sub()
                   EntriesTests.SetUpFY()
                   Forms.Main_Frm.GE_Btm.PerformClick()
                   Dim ge = Forms.GE_Frm
                   ge.New_Btm.PerformClick()
                   ge.TransactionType_Cbx.SelectedItem = "Depreciation"
                   ge.TransDesc_Txt.Text = "Depreciation"
                   ' Accounts are chosen through the account list instead of typed: Depreciation
                   ' is 6000003 and Accumulated Depreciation 1020001.
                   EntriesTests.PickAccount(ge.Dr_Entry, 0, "Depreciation")
                   EntriesTests.TypeCell(ge.Dr_Entry, 3, 0, "250")
                   EntriesTests.PickAccount(ge.Cr_Entry, 0, "Accumulated Depreciation")
                   EntriesTests.TypeCell(ge.Cr_Entry, 3, 0, "250")
                   ValidateAndSave(ge.Validate_Btm, ge.Save_Btm)
                   Assert.Contains("Transaction saved successfully!", UI.Messages)
                   Assert.Equal(Y & "-GE-1 Depreciation 250", EntriesTests.Rows("select GE.Trans_ID || ' ' || Trans_Type || ' ' || Amount from GE join Transactions using (Trans_ID)"))
                   Assert.Equal("6000003 250 0,1020001 0 250", EntriesTests.Rows("select Acc_ID || ' ' || Debit || ' ' || Credit from GL order by rowid"))
                   ' 3010001 moves by -250, the negative of the depreciation expense, as it did
                   ' for the vendor invoice's expenses.
                   Assert.Equal("1020001 -250,3010001 -250,6000003 250", EntriesTests.Rows("select Acc_ID || ' ' || Period" & Today.Month & " from Movements order by Acc_ID"))
               End Sub)
    End Sub

    <Fact>
    Public Sub GuidedEntryAccountListsOfferTheAccountsOfEachTypesRoles()
        UI.Run(Sub()
                   EntriesTests.SetUpFY()
                   Forms.Main_Frm.GE_Btm.PerformClick()
                   Dim ge = Forms.GE_Frm
                   ge.New_Btm.PerformClick()
                   ' Entering the empty account name cell of a grid opens the account list of its side.
                   Dim search = ""
                   ' Registers the handler for the account list dialog, then re-enters the grid's
                   ' column 0 from column 4 so the list opens. UI.Pump lets it show, and
                   ' AccountsTests.Rethrow raises any failure from the handler. search is read
                   ' when the list appears, so later changes to it apply.
                   Dim listed = Function(g As DataGridView) As String
                                    Dim ids As String = Nothing
                                    AccountsTests.OnDialog(Of AccountList_Frm)(Sub(l)
                                                                                   l.Search_Txt.Text = search
                                                                                   ids = String.Join(" ", l.DG_Report.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value))
                                                                                   l.Cancel_Btm.PerformClick()
                                                                               End Sub)
                                    g.Focus()
                                    g.CurrentCell = g(4, 0)
                                    g.CurrentCell = g(0, 0)
                                    UI.Pump()
                                    AccountsTests.Rethrow()
                                    Return ids
                                End Function
                   ' Debit list / credit list of each type; Vendor Invoice leaves its debit list unfiltered.
                   Dim lists = {"Depreciation", "Wages Payable", "Income Tax", "Accruals/Payables", "Vendor Invoice", "Prepaid Expenses", "Expenses Paid by Shareholders", "Payment to Vendor"}.Select(
                       Function(type)
                           ge.TransactionType_Cbx.SelectedItem = type
                           ' Types with no DrAccount, such as Vendor Invoice, skip the debit list,
                           ' which gives the leading " / " in the expected value.
                           Return If(ge.DrAccount = "", "", listed(ge.Dr_Entry)) & " / " & listed(ge.Cr_Entry)
                       End Function).ToArray()
                   Dim expenses = "6000000 6000001 6000002 6000003"
                   Assert.Equal({"6000003 / 1020000 1020001", "6000000 / 2010000", "7000000 / 2030000 2030001 2030002 2030003", expenses & " / 2010000",
                                 " / 2000000", "1030000 / 1000000 1000001", expenses & " / 2040000", "2000000 / 1000000 1000001"}, lists)
                   ' A search keeps to the accounts of the list's role: no cash account is a payable.
                   search = "Cash"
                   ' With "Cash" typed into the Wages Payable credit list, whose role offers only
                   ' 2010000, nothing is listed.
                   ge.TransactionType_Cbx.SelectedItem = "Wages Payable"
                   Assert.Equal("", listed(ge.Cr_Entry))
               End Sub)
    End Sub
End Class
