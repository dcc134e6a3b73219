Imports Xunit
Imports ELLEVIO

''' <summary>
''' UI-driven tests of the journal entry, general entry and receipt forms. Each test runs inside
''' UI.Run, enters data through the forms the way a user would, and checks the rows read back with
''' TestProgram.Query.
''' </summary>
Public Class EntriesTests
    ''' <summary>
    ''' Every test here calls this first. It starts with a database and sets up a fiscal year
    ''' starting in January of the current year. With that start, a month's number is its period
    ''' number, so the tests can query the column "Period" &amp; Today.Month.
    ''' </summary>
    Friend Shared Sub SetUpFY()
        TestProgram.StartWithDatabase()
        TestSetup.SetUpFiscalYear("Jan", Today.Year)
    End Sub

    ''' <summary>A customer "Acme" (10100000) with two open invoices of 300 and 200, as the customer page and SI_Frm save them.</summary>
    Friend Shared Sub CustomerWithInvoices()
        ' The ISO yyyy-MM-dd text is embedded in each insert below, so the customer and both
        ' invoices all carry today's date.
        Dim d = Format(Today, "yyyy-MM-dd")
        ' Acc_ID 10100000 sits under parent 10100 ('Customers') with Tag 'Customer'. The receipt
        ' test later finds this ID and the name 'Acme' in RC, GL, Movements and Balances.
        TestProgram.Execute("insert into COA (Acc_ID, Account, Acc_Desc, Type, Profile, Parent, ParentName, Level, LevelA, Level0, Level1, Level2, Level3, ""Index"", Stat_Type, Cat, Status, Date_Opened, Tag) values ('10100000', 'Acme', 'Customer', 'Account', 'User', '10100', 'Customers', 3, 0, 0, 1, 0, 0, 0, 'Balance Sheet', 'Asset', 'Open', '" & d & "', 'Customer')")
        TestProgram.Execute("insert into Customers_Details (Acc_ID, Customer_ID, CustCompanyName) values ('10100000', 'C1', 'Acme Ltd')")
        ' i = 1 gives an invoice of 300 and i = 2 one of 200, both with AmtPaid 0 and Status
        ' 'Open'. A receipt of 400 applied in Trans_ID order therefore pays "<year>-SI-1" in full
        ' and 100 of "<year>-SI-2".
        For i = 1 To 2
            Dim total = If(i = 1, 300, 200)
            ' The Transactions header row and the SI detail row share the same Trans_ID.
            ' Fiscal_Year is always Today.Year as text, whatever year SetUpFiscalYear set up
            ' before.
            TestProgram.Execute("insert into Transactions (Trans_ID, Trans_No, Fiscal_Year, Type, Date_Created, Trans_Date, Amount, Trans_Desc) values ('" & Today.Year & "-SI-" & i & "', " & i & ", '" & Today.Year & "', 'SI', '" & d & "', '" & d & "', " & total & ", 'Invoice " & i & "')")
            TestProgram.Execute("insert into SI (Trans_ID, Trans_No, Trans_Date, Fiscal_Year, Trans_Desc, SI_No, SI_Date, CustomerAcc, CustomerAcc_ID, SalesAcc, SalesAcc_ID, Due_Date, Subtotal, Tax, Total, Status, AmtPaid) values ('" & Today.Year & "-SI-" & i & "', " & i & ", '" & d & "', '" & Today.Year & "', 'Invoice " & i & "', 'INV-" & i & "', '" & d & "', 'Acme', '10100000', 'Sales of Goods', '5000000', '" & d & "', " & total & ", 0, " & total & ", 'Open', 0)")
        Next
    End Sub

    ''' <summary>
    ''' A forms Timer, since it raises Tick, created on first use and kept for the whole test run.
    ''' TypeCell starts it before a cell is entered and stops it after the edit, so it fires every
    ''' 50 ms only while a cell is being typed.
    ''' </summary>
    Private Shared Closer As Timer

    ''' <summary>
    ''' While a cell is typed, closes (Cancel) the account list that JE opens by itself when an
    ''' empty account cell is entered, as a user does who types the account instead.
    ''' </summary>
    Private Shared Sub CloseAccountLists()
        ' The handler is attached only when the timer is created, so repeated calls never stack up
        ' extra handlers that would click Cancel more than once per tick.
        If Closer Is Nothing Then
            Closer = New Timer With {.Interval = 50}
            AddHandler Closer.Tick, Sub()
                                        ' ToList takes a snapshot of the visible lists first,
                                        ' because clicking Cancel closes a form and so changes
                                        ' Application.OpenForms while it is being walked.
                                        For Each l In Application.OpenForms.OfType(Of AccountList_Frm).Where(Function(x) x.Visible).ToList()
                                            l.Cancel_Btm.PerformClick()
                                        Next
                                    End Sub
        End If
        Closer.Start()
    End Sub

    ''' <summary>Types a line as a user does: the account name (the account list that opens is closed), Dr/Cr, amount.</summary>
    Friend Shared Sub Line(ByVal g As DataGridView, ByVal row As Integer, ByVal account As String, ByVal drCr As String, ByVal amount As String)
        ' Column 0 is the account name, column 2 Dr/Cr and column 3 the amount. Column 1 is never
        ' typed: the first test shows it filled with the account ID, for example "Bank" gives
        ' 1000001.
        TypeCell(g, 0, row, account)
        TypeCell(g, 2, row, drCr)
        TypeCell(g, 3, row, amount)
    End Sub

    ''' <summary>
    ''' This makes the current cell, begins an edit, puts the value in the editing control and
    ''' commits with EndEdit, so the grid's own end-of-edit handling runs as it would for a user.
    ''' </summary>
    Friend Shared Sub TypeCell(ByVal g As DataGridView, ByVal col As Integer, ByVal row As Integer, ByVal text As String)
        ' The timer must already be running before the cell becomes current, because entering an
        ' empty account cell is what opens the list.
        CloseAccountLists()
        g.Focus()
        g.CurrentCell = g(col, row)
        ' Pumping between the cell change and the edit lets whatever the cell change raised,
        ' including an opened list and the timer's Tick, run before typing starts.
        UI.Pump()
        g.BeginEdit(True)
        ' A combobox cell, such as Dr/Cr, gets its value through SelectedItem, so text has to
        ' match one of its items exactly.
        If TypeOf g.EditingControl Is ComboBox Then
            CType(g.EditingControl, ComboBox).SelectedItem = text
        Else
            g.EditingControl.Text = text
        End If
        g.EndEdit()
        UI.Pump()
        ' Stopping here keeps the timer from cancelling a list that is opened on purpose later,
        ' such as the one PickAccount needs to stay up.
        Closer.Stop()
    End Sub

    ''' <summary>Enters the empty name cell of a line, which opens the account list, and picks the account there.</summary>
    Friend Shared Sub PickAccount(ByVal g As DataGridView, ByVal row As Integer, ByVal account As String)
        ' The handler is registered before the name cell is entered, because entering it is what
        ' opens the list. It selects the row whose column 1 equals account and clicks Ok. First
        ' throws if no row matches.
        AccountsTests.OnDialog(Of AccountList_Frm)(Sub(l)
                                                       l.DG_Report.CurrentCell = l.DG_Report.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value = account).Cells(0)
                                                       l.Ok_Btm.PerformClick()
                                                   End Sub)
        ' No timer is started here, unlike in TypeCell, so the list stays open for the handler
        ' above.
        g.Focus()
        g.CurrentCell = g(0, row)
        UI.Pump()
        AccountsTests.Rethrow()
    End Sub

    ''' <summary>
    ''' Values are joined with commas and no spaces, so a query returning "a" and "b" compares as
    ''' "a,b". Row order is whatever the SQL's order by gives.
    ''' </summary>
    Friend Shared Function Rows(ByVal sql As String) As String
        Return String.Join(",", TestProgram.Query(sql))
    End Function

    <Fact>
    Public Sub EntryGridLineOnTheNewRowFillsFromTheListOrFromTheNameTypedOnce()
        UI.Run(Sub()
                   SetUpFY()
                   ' Reads a row as "name id" from columns 0 and 1.
                   Dim line = Function(g As DataGridView, row As Integer) g(0, row).Value & " " & g(1, row).Value
                   Forms.Main_Frm.JE_Btm.PerformClick()
                   Dim je = Forms.JE_Frm
                   je.New_Btm.PerformClick()
                   TypeCell(je.DG_Entry, 0, 0, "Bank")
                   Assert.Equal("Bank 1000001", line(je.DG_Entry, 0))
                   PickAccount(je.DG_Entry, 1, "Rent")
                   Assert.Equal("Rent 6000001", line(je.DG_Entry, 1))
                   Forms.Main_Frm.GE_Btm.PerformClick()
                   Dim ge = Forms.GE_Frm
                   ge.New_Btm.PerformClick()
                   ge.TransactionType_Cbx.SelectedItem = "Vendor Invoice"
                   PickAccount(ge.Dr_Entry, 0, "Rent")
                   TypeCell(ge.Cr_Entry, 0, 0, "Suppliers")
                   ' In GE_Frm, the Dr and Cr lines are separate grids, and each fills its ID from
                   ' the name the same way as in JE_Frm.
                   Assert.Equal("Rent 6000001,Suppliers 2000000", line(ge.Dr_Entry, 0) & "," & line(ge.Cr_Entry, 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptAppliedByAutoApplyPaysInvoicesAndPostsCash()
        UI.Run(Sub()
                   SetUpFY()
                   CustomerWithInvoices()
                   Forms.Main_Frm.Receipt_Btm.PerformClick()
                   Dim rc = Forms.RC_Frm
                   rc.New_Btm.PerformClick()
                   ' Each control is focused before its value is set, so focus leaves the previous
                   ' control in the same order a user would tab through the form.
                   rc.Amount_Txt.Focus()
                   rc.Amount_Txt.Text = "400"
                   rc.TransDesc_Txt.Focus()
                   rc.TransDesc_Txt.Text = "Acme pays"
                   rc.Customer_Cbx.Focus()
                   rc.Customer_Cbx.SelectedItem = "Acme"
                   UI.Pump()
                   ' Choosing Acme fills the grid from the customer's open invoices.
                   Assert.Equal(4, rc.DG_Entry.RowCount)
                   rc.AutoApply_Btm.PerformClick()
                   Assert.Equal(400D, CDec(rc.DG_Entry(7, 2).Value))
                   rc.Validate_Btm.PerformClick()
                   rc.Save_Btm.PerformClick()
                   UI.Pump()
                   Dim y = Today.Year
                   Assert.Contains("Receipt saved successfully!", UI.Messages)
                   ' Expected RC row: 400 received, status Applied, cash account 1000000, customer
                   ' 10100000.
                   Assert.Equal(y & "-RC-1 400 Applied 1000000 10100000", Rows("select Trans_ID || ' ' || Amount || ' ' || Status || ' ' || CashAcc_ID || ' ' || CustomerAcc_ID from RC"))
                   ' 400 applied in order: SI-1 takes 300 and becomes Paid; the remaining 100 goes
                   ' to SI-2 (total 200), which becomes Partially Paid.
                   Assert.Equal(y & "-SI-1 300 Paid," & y & "-SI-2 100 Partially Paid", Rows("select Trans_ID || ' ' || AmtPaid || ' ' || Status from SI order by Trans_ID"))
                   ' Sorting by Debit descending puts the cash debit line first and the customer
                   ' credit line second.
                   Assert.Equal("1000000 400 0,10100000 0 400", Rows("select Acc_ID || ' ' || Debit || ' ' || Credit from GL where Trans_ID='" & y & "-RC-1' order by Debit desc"))
                   ' Cash rises by 400, and the customer asset falls by 400 because it was
                   ' credited.
                   Assert.Equal("1000000 400,10100000 -400", Rows("select Acc_ID || ' ' || Period12 from Balances where Acc_ID not in ('3010000', '3010001') order by Acc_ID"))
                   ' A year starting in April: a January receipt, its customer typed in lower case, posts
                   ' to Acme under that fiscal year.
                   Dim fy = y - 1
                   ' Starts again with a database whose fiscal year begins in April of last year.
                   ' 20 January of this year then falls in month 10 of that year (Apr = 1 … Jan =
                   ' 10), which the Period10 query below reads.
                   TestProgram.StartWithDatabase()
                   TestSetup.SetUpFiscalYear("Apr", fy)
                   CustomerWithInvoices()
                   Forms.Main_Frm.Receipt_Btm.PerformClick()
                   rc = Forms.RC_Frm
                   rc.New_Btm.PerformClick()
                   rc.TransDate_Dtp.Value = New Date(fy + 1, 1, 20)
                   rc.Amount_Txt.Focus()
                   rc.Amount_Txt.Text = "50"
                   rc.Customer_Cbx.Focus()
                   ' Typed into the box's edit part (Mono's), as a user types it; setting Text would pick Acme.
                   CType(GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(rc.Customer_Cbx), TextBox).Text = "acme"
                   rc.Validate_Btm.PerformClick()
                   rc.Save_Btm.PerformClick()
                   UI.Pump()
                   ' The movement is booked under FiscalYear fy, not fy + 1, and the customer's
                   ' Period10 drops by 50.
                   Assert.Equal("10100000 " & fy & " -50", Rows("select Acc_ID || ' ' || FiscalYear || ' ' || Period10 from Movements where Acc_ID = '10100000'"))
                   ' Where the decimal separator is a comma, a fractional receipt is saved as it is.
                   Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                   Try
                       rc.New_Btm.PerformClick()
                       rc.TransDate_Dtp.Value = New Date(fy + 1, 1, 21)
                       rc.Amount_Txt.Focus()
                       ' Under de-DE, "12,5" means twelve and a half.
                       rc.Amount_Txt.Text = "12,5"
                       rc.Customer_Cbx.Focus()
                       rc.Customer_Cbx.SelectedItem = "Acme"
                       rc.Validate_Btm.PerformClick()
                       rc.Save_Btm.PerformClick()
                       UI.Pump()
                   Finally
                       Threading.Thread.CurrentThread.CurrentCulture = culture
                   End Try
                   ' "-RC-2" is this database's second receipt, after the 50 one. The header
                   ' amount, the RC amount, the GL debit total and the GL credit total must all
                   ' read back as 12.5.
                   Assert.Equal("12.5 12.5 12.5 12.5", Rows("select t.Amount || ' ' || r.Amount || ' ' || (select sum(Debit) from GL where Trans_ID = r.Trans_ID) || ' ' || (select sum(Credit) from GL where Trans_ID = r.Trans_ID) from RC r join Transactions t on t.Trans_ID = r.Trans_ID where r.Trans_ID = '" & fy & "-RC-2'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub JournalEntrySavesLinesAndPostsMovementsAndBalances()
        UI.Run(Sub()
                   SetUpFY()
                   Forms.Main_Frm.JE_Btm.PerformClick()
                   Dim je = Forms.JE_Frm
                   je.New_Btm.PerformClick()
                   je.TransDesc_Txt.Text = "Rent"
                   Line(je.DG_Entry, 0, "Rent", "Dr", "100")
                   Line(je.DG_Entry, 1, "Bank", "Cr", "100")
                   je.Validate_Btm.PerformClick()
                   je.Save_Btm.PerformClick()
                   UI.Pump()
                   Dim y = Today.Year
                   Assert.Contains("Transaction saved successfully!", UI.Messages)
                   ' The first journal entry of the year gets number 1, giving "<year>-JE-1".
                   Assert.Equal(y & "-JE-1", je.TransID_Txt.Text)
                   Assert.Equal(y & "-JE-1 100 New", Rows("select Trans_ID || ' ' || Amount || ' ' || Origin from Transactions"))
                   ' Lines keep their grid order through Line_Position. The entry, dated in
                   ' today's month, carries that month in TransMonth.
                   Assert.Equal("6000001 100 0 " & Today.Month & ",1000001 0 100 " & Today.Month, Rows("select Acc_ID || ' ' || Debit || ' ' || Credit || ' ' || TransMonth from GL order by Line_Position"))
                   ' An expense lowers the year's result (3010001); the bank is an asset.
                   Dim p = "Period" & Today.Month
                   ' Bank is credited, so it shows -100; rent is debited, so +100. Balances at
                   ' Period12 equal the month's movements because this is the only entry.
                   Assert.Equal("1000001 -100,3010001 -100,6000001 100", Rows("select Acc_ID || ' ' || " & p & " from Movements order by Acc_ID"))
                   Assert.Equal("1000001 -100,3010001 -100,6000001 100", Rows("select Acc_ID || ' ' || Period12 from Balances where Acc_ID <> '3010000' order by Acc_ID"))
                   ' Where the decimal separator is a comma, a fractional amount is saved as it is.
                   Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                   Try
                       je.New_Btm.PerformClick()
                       je.TransDesc_Txt.Text = "Stamps"
                       Line(je.DG_Entry, 0, "Rent", "Dr", "12,5")
                       Line(je.DG_Entry, 1, "Bank", "Cr", "12,5")
                       je.Validate_Btm.PerformClick()
                       je.Save_Btm.PerformClick()
                   Finally
                       Threading.Thread.CurrentThread.CurrentCulture = culture
                   End Try
                   ' Wrapping the GL query in a subselect lets its order by apply to the GL lines
                   ' only. The Transactions amount comes first, then the two lines.
                   Assert.Equal("12.5,6000001 12.5 0,1000001 0 12.5", Rows("select Amount from Transactions where Trans_ID='" & y & "-JE-2' union all select * from (select Acc_ID || ' ' || Debit || ' ' || Credit from GL where Trans_ID='" & y & "-JE-2' order by Line_Position)"))
               End Sub)
    End Sub

    <Fact>
    Public Sub JournalEntryIsRefusedWhenUnbalancedOrInALockedYear()
        UI.Run(Sub()
                   SetUpFY()
                   Forms.Main_Frm.JE_Btm.PerformClick()
                   Dim je = Forms.JE_Frm
                   je.New_Btm.PerformClick()
                   ' A line with no account and a zero amount gives zero totals.
                   TypeCell(je.DG_Entry, 3, 0, "0")
                   je.Validate_Btm.PerformClick()
                   Assert.StartsWith("Total Debit amounts has to be equal total credit amounts", UI.Messages.Last())
                   Assert.False(je.Save_Btm.Enabled)
                   Line(je.DG_Entry, 0, "Rent", "Dr", "100")
                   Line(je.DG_Entry, 1, "Bank", "Cr", "60")
                   je.Validate_Btm.PerformClick()
                   Assert.StartsWith("Total Debit amounts has to be equal total credit amounts", UI.Messages.Last())
                   Assert.False(je.Save_Btm.Enabled)
                   ' All fiscal years are locked directly in the database, with the form still
                   ' open.
                   TestProgram.Execute("update FiscalYears set Status='Locked'")
                   ' Row 1 goes from 60 to 100, so the entry now balances and the refusal below
                   ' can only come from the lock.
                   TypeCell(je.DG_Entry, 3, 1, "100")
                   je.Validate_Btm.PerformClick()
                   Assert.StartsWith("No Transactions can be made to a locked Fiscal Year!", UI.Messages.Last())
                   Assert.False(je.Save_Btm.Enabled)
                   Assert.Empty(TestProgram.Query("select Trans_ID from Transactions"))
                   ' The answer is set before the click that asks for it.
                   UI.Answer(DialogResult.Yes)
                   je.Cancel_Btm.PerformClick()
                   Assert.False(je.EditMode)
                   ' An entry dated on the first day of a year locked later is neither edited nor deleted.
                   TestProgram.Execute("update FiscalYears set Status='Unlocked'")
                   je.New_Btm.PerformClick()
                   ' The first day of the fiscal year made by SetUpFY, which is locked again after
                   ' the save.
                   je.TransDate_Dtp.Value = New Date(Today.Year, 1, 1)
                   je.TransDesc_Txt.Text = "Rent"
                   Line(je.DG_Entry, 0, "Rent", "Dr", "100")
                   Line(je.DG_Entry, 1, "Bank", "Cr", "100")
                   je.Validate_Btm.PerformClick()
                   je.Save_Btm.PerformClick()
                   TestProgram.Execute("update FiscalYears set Status='Locked'")
                   je.Edit_Btm.PerformClick()
                   Assert.StartsWith("This Transaction can not be edited", UI.Messages.Last())
                   Assert.False(je.EditMode)
                   UI.Answer(DialogResult.Yes)
                   je.Delete_Btm.PerformClick()
                   Assert.StartsWith("This Transaction can not be deleted", UI.Messages.Last())
                   ' After both refusals the saved entry is still the only transaction.
                   Assert.Equal(Today.Year & "-JE-1", Rows("select Trans_ID from Transactions"))
               End Sub)
    End Sub
End Class
