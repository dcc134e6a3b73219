Imports Xunit
Imports ELLEVIO

''' <summary>
''' Each test starts a fresh program and database through UI.Run and drives the real forms with
''' PerformClick. It then checks both the stored rows in COA or Customers_Details and the trees on
''' screen, so a change to either the data or the display is caught.
''' </summary>
Public Class AccountsTests
    ''' <summary>Opens Control ▸ Tools ▸ Accounts (chart of accounts) from the main menu.</summary>
    Private Shared Function OpenChart() As Control_Frm
        ' The Tools menu item is clicked first so that Forms.Control_Frm is the form it opened;
        ' the Accounts button then brings up the chart panel on that form.
        Forms.Main_Frm.Tools_Smn.PerformClick()
        Dim c = Forms.Control_Frm
        c.Accounts_Btm.PerformClick()
        ' UI.Pump lets queued window messages run, so the panel and its tree are built before the
        ' caller inspects them.
        UI.Pump()
        Return c
    End Function

    ''' <summary>New ▸ fill ▸ Save on the chart-of-accounts panel.</summary>
    Private Shared Sub NewAccount(ByVal c As Control_Frm, ByVal name As String, ByVal type As String, ByVal parent As String)
        ' New comes first and Save then checks these fields; when a save is refused the panel
        ' stays in entry mode, which is why the refusing tests click Cancel afterwards.
        c.New_Btm.PerformClick()
        c.Account_Txt.Text = name
        c.AccDesc_Txt.Text = name & " desc"
        ' Type is set as combo text, "Group" or "Account", and Parent by a group's display name.
        ' The tests show the new ID is built from the parent's ID: under Investments (104), the
        ' account Bonds gets 1040000.
        c.Type_Cbx.Text = type
        c.Parent_Cbx.Text = parent
        c.Save_Btm.PerformClick()
        UI.Pump()
    End Sub

    ''' <summary>Opens Control ▸ Tools ▸ Accounts ▸ Customers.</summary>
    Private Shared Function OpenCustomers() As Control_Frm
        Dim c = OpenChart()
        ' The customers panel is reached through the chart form, so OpenChart runs first and the
        ' same Control_Frm is returned.
        c.Customer_Btm.PerformClick()
        UI.Pump()
        Return c
    End Function

    ''' <summary>New ▸ fill ▸ Save on the customers panel.</summary>
    Private Shared Sub NewCustomer(ByVal c As Control_Frm, ByVal name As String, ByVal customerId As String, ByVal group As String)
        c.CustNew_Btm.PerformClick()
        c.CustAccount_Txt.Text = name
        c.CustAccDesc_Txt.Text = name & " desc"
        ' Customers are always created with Account type here. The group named in CustParent_Cbx
        ' becomes their parent, so under "Customers" (10100) they get 10100000, 10100001 and so
        ' on, in creation order.
        c.CustType_Cbx.Text = "Account"
        c.CustParent_Cbx.Text = group
        c.CustomerID_Txt.Text = customerId
        c.CustCompanyName_Txt.Text = name & " Ltd"
        c.CustCity_Txt.Text = "Oslo"
        c.CustSave_Btm.PerformClick()
        UI.Pump()
    End Sub

    ''' <summary>
    ''' Holds an exception thrown inside an OnDialog action until Rethrow reads it. It is shared by
    ''' every test in the class, so Rethrow clears it each time.
    ''' </summary>
    Private Shared DialogError As Exception

    ''' <summary>
    ''' Runs action on the program's modal dialog of type T once it is shown (the code that shows it
    ''' waits in ShowDialog meanwhile); a failure closes the dialog and is rethrown by Rethrow.
    ''' </summary>
    Friend Shared Sub OnDialog(Of T As Form)(ByVal action As Action(Of T))
        ' A WinForms timer fires on the UI thread even while the code under test waits in
        ' ShowDialog's modal loop, so polling every 50 ms is how the action reaches the dialog.
        ' OnDialog must be called before the click that opens the dialog, because that click only
        ' returns once the dialog closes.
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick, Sub()
                                    ' Only a visible, modal form of type T counts, so a hidden
                                    ' instance of the same form class does not match.
                                    Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal)
                                    If f Is Nothing Then Return
                                    ' The timer stops before the action runs, so the action runs
                                    ' once even if it pumps messages or opens further dialogs
                                    ' itself.
                                    ticker.Stop()
                                    Try
                                        action(f)
                                    Catch ex As Exception
                                        DialogError = ex
                                        ' Closing the dialog ends ShowDialog, so the blocked click
                                        ' returns and the test reaches Rethrow instead of hanging.
                                        ' An Assert failing inside the action lands here too.
                                        f.Close()
                                    End Try
                                End Sub
        ticker.Start()
    End Sub

    Friend Shared Sub Rethrow()
        Dim ex = DialogError
        ' The field is cleared before throwing, so a stored error is reported once and is not seen
        ' again by a later call.
        DialogError = Nothing
        ' The inner exception's full text, stack trace included, becomes the message, so the
        ' failure inside the dialog stays readable in the test output.
        If ex IsNot Nothing Then Throw New Exception(ex.ToString(), ex)
    End Sub

    Private Shared Function Column(ByVal grid As DataGridView, ByVal index As Integer) As String()
        ' Reads one column of every grid row as strings. In the account list, column 0 holds the
        ' Acc_ID and column 1 the name. In the customer list, column 0 holds the name and column 1
        ' the Acc_ID.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(index).Value)).ToArray()
    End Function

    Private Shared Function IdOf(ByVal name As String) As String
        ' Several matching rows come back joined with commas, so an equality assert also catches a
        ' duplicated name; no match gives an empty string.
        Return String.Join(",", TestProgram.Query("select Acc_ID from COA where Account='" & name & "'"))
    End Function

    Private Shared Function NodeOf(ByVal nodes As TreeNodeCollection, ByVal id As String) As TreeNode
        ' Tree nodes carry their Acc_ID in Name. Find searches every depth, and Single fails the
        ' test if the ID is missing or appears twice.
        Return nodes.Find(id, True).Single()
    End Function

    <Fact>
    Public Sub NewGroupAndAccountsGetIdsDerivedFromTheirParent()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim c = OpenChart()
                   Assert.True(c.COA_Pnl.Visible)
                   Assert.Equal("Assets", c.Acc_TV.Nodes(0).Text)
                   ' Investments becomes 104 under Assets. Its children Bonds, Shares and Listed
                   ' then get 1040000, 1040001 and 10402. Accounts append a four-digit number to
                   ' 104, while the group Listed, as the third child after positions 0 and 1,
                   ' appends the two digits 02.
                   NewAccount(c, "Investments", "Group", "Assets")
                   NewAccount(c, "Bonds", "Account", "Investments")
                   NewAccount(c, "Shares", "Account", "Investments")
                   NewAccount(c, "Listed", "Group", "Investments")
                   ' Cash and Cash Equivalents (100) already holds Cash on Hand (1000000) and Bank
                   ' (1000001), so the new account follows as 1000002.
                   NewAccount(c, "Petty Cash 2", "Account", "Cash and Cash Equivalents")
                   Assert.Equal("104", IdOf("Investments"))
                   Assert.Equal("1040000", IdOf("Bonds"))
                   Assert.Equal("1040001", IdOf("Shares"))
                   Assert.Equal("10402", IdOf("Listed"))
                   Assert.Equal("1000002", IdOf("Petty Cash 2"))
                   ' After a save, the new account is both shown in the ID box and selected in the
                   ' tree.
                   Assert.Equal("1000002", c.AccID_Txt.Text)
                   Assert.Equal("1000002", c.Acc_TV.SelectedNode.Name)
                   Assert.Equal(New String() {"Bonds", "Shares", "Listed"}, NodeOf(c.Acc_TV.Nodes, "104").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                   ' The tree built afresh shows the same.
                   c.Stat_Type_Lst.Text = "Profit & Loss"
                   ' Going back to Balance Sheet is what brings the Assets tree back for the
                   ' second check of Investments' children.
                   c.Stat_Type_Lst.Text = "Balance Sheet"
                   Assert.Equal(New String() {"Bonds", "Shares", "Listed"}, NodeOf(c.Acc_TV.Nodes, "104").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub EditMoveAndDeleteAnAccount()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim c = OpenChart()
                   NewAccount(c, "Savings", "Account", "Cash and Cash Equivalents")
                   ' Edit the name.
                   c.Acc_TV.SelectedNode = NodeOf(c.Acc_TV.Nodes, "1000002")
                   ' Selecting the node loads Savings into the panel and Edit unlocks it. The
                   ' rename below keeps the ID 1000002.
                   c.Edit_Btm.PerformClick()
                   c.Account_Txt.Text = "Savings Bank"
                   c.Save_Btm.PerformClick()
                   UI.Pump()
                   Assert.Equal("1000002", IdOf("Savings Bank"))
                   Assert.Equal("Savings Bank", NodeOf(c.Acc_TV.Nodes, "1000002").Text)
                   ' Move it up: it swaps places with Bank.
                   c.Acc_TV.SelectedNode = NodeOf(c.Acc_TV.Nodes, "1000002")
                   Assert.True(c.Up_Btm.Enabled)
                   ' Level2 holds an account's position inside its group. Savings starts at 2,
                   ' after Cash on Hand (0) and Bank (1). Up swaps it with Bank, giving Savings 1
                   ' and Bank 2, both in the table and in the tree.
                   c.Up_Btm.PerformClick()
                   UI.Pump()
                   Assert.Equal(New Object() {1}, TestProgram.Query("select Level2 from COA where Acc_ID='1000002'").ToArray())
                   Assert.Equal(New Object() {2}, TestProgram.Query("select Level2 from COA where Acc_ID='1000001'").ToArray())
                   Assert.Equal(1, NodeOf(c.Acc_TV.Nodes, "1000002").Index)
                   ' And down again.
                   c.Acc_TV.SelectedNode = NodeOf(c.Acc_TV.Nodes, "1000002")
                   c.Down_Btm.PerformClick()
                   UI.Pump()
                   Assert.Equal(New Object() {2}, TestProgram.Query("select Level2 from COA where Acc_ID='1000002'").ToArray())
                   Assert.Equal(2, NodeOf(c.Acc_TV.Nodes, "1000002").Index)
                   ' Delete it.
                   c.Acc_TV.SelectedNode = NodeOf(c.Acc_TV.Nodes, "1000002")
                   ' UI.Answer is queued before the click because Delete asks for confirmation,
                   ' and Yes lets the deletion go ahead.
                   UI.Answer(DialogResult.Yes)
                   c.Delete_Btm.PerformClick()
                   UI.Pump()
                   Assert.Empty(TestProgram.Query("select Acc_ID from COA where Acc_ID='1000002'"))
                   ' Find searches all child levels and returns an empty array, so this proves the
                   ' node is gone at every depth.
                   Assert.Empty(c.Acc_TV.Nodes.Find("1000002", True))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChartRefusesMissingFieldsDuplicatesWrongLevelsAndSystemAccounts()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim c = OpenChart()
                   ' The row count is taken first: none of the four refused saves below may add a
                   ' row.
                   Dim before = TestProgram.Query("select count(*) from COA")(0)
                   UI.Messages.Clear()
                   ' Each attempt breaks one rule in turn. They are an empty name, the name Bank
                   ' already in use, an Account placed directly under the top group Assets, and a
                   ' Group under Customers, a level too deep for groups.
                   NewAccount(c, "", "Account", "Cash and Cash Equivalents")
                   c.Cancel_Btm.PerformClick()
                   NewAccount(c, "Bank", "Account", "Cash and Cash Equivalents")
                   c.Cancel_Btm.PerformClick()
                   NewAccount(c, "Top Account", "Account", "Assets")
                   c.Cancel_Btm.PerformClick()
                   NewAccount(c, "Deep Group", "Group", "Customers")
                   c.Cancel_Btm.PerformClick()
                   Assert.Equal(before, TestProgram.Query("select count(*) from COA")(0))
                   ' A System account is refused before any question.
                   c.Acc_TV.SelectedNode = NodeOf(c.Acc_TV.Nodes, "1000000")
                   ' 1000000 is Cash on Hand, a system account. No answer is queued and no
                   ' confirmation question appears among the expected messages, which shows the
                   ' refusal comes before any question.
                   c.Delete_Btm.PerformClick()
                   UI.Pump()
                   ' The messages arrive in the order of the attempts, one per refusal, ending
                   ' with the system-account refusal.
                   Assert.Equal(New String() {"Please enter the Account name!", "An Account with the same name already exists. Please choose another name!", "Accounts can't be created on that level!" & vbCrLf & "Please create a Group and then create your Account under that Group", "You can't create a Group on this last Level! Please change your Type selection to Account", "Account: Cash on Hand is a system Account/Group. System accounts can't be deleted!"}, UI.Messages.ToArray())
                   Assert.Equal(New Object() {"1000000"}, TestProgram.Query("select Acc_ID from COA where Acc_ID='1000000'").ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub NewEditAndDeleteCustomersUnderACustomerGroup()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim c = OpenCustomers()
                   Assert.True(c.Customer_Pnl.Visible)
                   Assert.Equal("Customers", c.Cust_TV.Nodes(0).Text)
                   NewCustomer(c, "Acme", "C-1", "Customers")
                   NewCustomer(c, "Globex", "C-2", "Customers")
                   ' Customer accounts under Customers (10100) append three digits. The first
                   ' customer is 10100000 and the second 10100001.
                   Assert.Equal("10100000", IdOf("Acme"))
                   Assert.Equal("10100001", IdOf("Globex"))
                   ' The customer ID typed on the form is stored in Customers_Details under the
                   ' same Acc_ID as the customer's COA row.
                   Assert.Equal(New Object() {"C-1", "C-2"}, TestProgram.Query("select Customer_ID from Customers_Details order by Acc_ID").ToArray())
                   Assert.Equal(New String() {"Acme", "Globex"}, c.Cust_TV.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                   ' Edit the second.
                   c.Cust_TV.SelectedNode = NodeOf(c.Cust_TV.Nodes, "10100001")
                   ' Selecting a customer loads its details, so the company name saved earlier is
                   ' shown before Edit is clicked.
                   Assert.Equal("Globex Ltd", c.CustCompanyName_Txt.Text)
                   c.CustEdit_Btm.PerformClick()
                   c.CustAccount_Txt.Text = "Globex Corp"
                   c.CustCompanyName_Txt.Text = "Globex Corporation"
                   c.CustSave_Btm.PerformClick()
                   UI.Pump()
                   Assert.Equal("10100001", IdOf("Globex Corp"))
                   Assert.Equal(New Object() {"Globex Corporation"}, TestProgram.Query("select CustCompanyName from Customers_Details where Acc_ID='10100001'").ToArray())
                   Assert.Equal("Globex Corp", NodeOf(c.Cust_TV.Nodes, "10100001").Text)
                   ' Move the second up and back down: the stored order and the tree follow.
                   For Each move In {"CustUp_Btm_Click", "CustDown_Btm_Click"}
                       c.Cust_TV.SelectedNode = NodeOf(c.Cust_TV.Nodes, "10100001")
                       ' The move handlers are non-public, so they are looked up by name through
                       ' reflection. They are called directly with the form as sender and empty
                       ' event args.
                       c.GetType().GetMethod(move, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {c, EventArgs.Empty})
                       UI.Pump()
                       Dim first = If(move = "CustUp_Btm_Click", "10100001", "10100000")
                       ' Level3 = 0 under parent 10100 picks the first customer: 10100001 after
                       ' Up, and 10100000 again after Down. The tree's first child must match.
                       Assert.Equal(New Object() {first}, TestProgram.Query("select Acc_ID from COA where Parent='10100' and Level3=0").ToArray())
                       Assert.Equal(first, c.Cust_TV.Nodes(0).Nodes(0).Name)
                   Next
                   ' Delete the first.
                   c.Cust_TV.SelectedNode = NodeOf(c.Cust_TV.Nodes, "10100000")
                   ' Yes is queued for the delete confirmation before the click.
                   UI.Answer(DialogResult.Yes)
                   c.CustDelete_Btm2.PerformClick()
                   UI.Pump()
                   Assert.Empty(TestProgram.Query("select Acc_ID from COA where Acc_ID='10100000'"))
                   ' Deleting the customer also removes its Customers_Details row, leaving only
                   ' Globex's, which moves to index 0 in the tree.
                   Assert.Equal(New Object() {"10100001"}, TestProgram.Query("select Acc_ID from Customers_Details").ToArray())
                   Assert.Empty(c.Cust_TV.Nodes.Find("10100000", True))
                   Assert.Equal(0, NodeOf(c.Cust_TV.Nodes, "10100001").Index)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletingTheOnlyCustomerSelectsTheCustomersGroup()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim c = OpenCustomers()
                   NewCustomer(c, "Solo Traders", "S-001", "Customers")
                   ' This is the only customer, so deleting it leaves the Customers group with no
                   ' children.
                   c.Cust_TV.SelectedNode = NodeOf(c.Cust_TV.Nodes, "10100000")
                   UI.Answer(DialogResult.Yes)
                   c.CustDelete_Btm2.PerformClick()
                   UI.Pump()
                   ' The union returns rows from either table, so one empty result proves both the
                   ' COA row and every details row are gone.
                   Assert.Empty(TestProgram.Query("select Acc_ID from COA where Acc_ID='10100000' union select Acc_ID from Customers_Details"))
                   Assert.Equal("10100", c.Cust_TV.SelectedNode.Name)
                   Assert.Equal(0, c.Cust_TV.Nodes(0).Nodes.Count)
                   ' With the group itself selected, the customer panel's delete button is
                   ' disabled.
                   Assert.False(c.CustDelete_Btm.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomersRefuseMissingNamesAndDuplicates()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim c = OpenCustomers()
                   NewCustomer(c, "Acme", "C-1", "Customers")
                   NewCustomer(c, "Globex", "C-2", "Customers")
                   UI.Messages.Clear()
                   ' The first attempt has an empty name and the next one a second Acme. After the
                   ' duplicate is refused, focus stays in the name box.
                   NewCustomer(c, "", "C-3", "Customers")
                   c.CustCancel_Btm.PerformClick()
                   NewCustomer(c, "Acme", "C-3", "Customers")
                   Assert.True(c.CustAccount_Txt.Focused)
                   c.CustCancel_Btm.PerformClick()
                   ' Renaming one customer to another's name is refused too.
                   c.Cust_TV.SelectedNode = NodeOf(c.Cust_TV.Nodes, "10100001")
                   c.CustEdit_Btm.PerformClick()
                   ' Renaming Globex (10100001) to Acme is refused as well, giving the third
                   ' message below.
                   c.CustAccount_Txt.Text = "Acme"
                   c.CustSave_Btm.PerformClick()
                   UI.Pump()
                   c.CustCancel_Btm.PerformClick()
                   Assert.Equal(New String() {"Please enter the Account name!", "An Account with the same name already exists. Please choose another name!", "An Account with the same name already exists. Please choose another name!"}, UI.Messages.ToArray())
                   ' Both names are unchanged, so the refused rename wrote nothing.
                   Assert.Equal(New Object() {"Acme", "Globex"}, TestProgram.Query("select Account from COA where Parent='10100' order by Acc_ID").ToArray())
                   ' A Group's parent, Accounts Receivable, renamed in the chart is not found: refused, not saved with Acc_ID 0.
                   TestProgram.Execute("UPDATE COA SET Account = ? WHERE Acc_ID = '101'", "Receivables")
                   UI.Messages.Clear()
                   c.CustNew_Btm.PerformClick()
                   c.CustAccount_Txt.Text = "Wholesale"
                   c.CustAccDesc_Txt.Text = "Wholesale"
                   c.CustType_Cbx.Text = "Group"
                   c.CustSave_Btm.PerformClick()
                   UI.Pump()
                   Assert.Equal(New String() {"Please choose a parent Group!"}, UI.Messages.ToArray())
                   ' No row named Wholesale exists afterwards, so the refused save wrote nothing
                   ' under any ID.
                   Assert.Empty(TestProgram.Query("select Acc_ID from COA where Account='Wholesale'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletingAnAccountKeepsTheCustomersDetails()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim c = OpenCustomers()
                   NewCustomer(c, "Acme", "C-1", "Customers")
                   ' COA_Btm switches the same form back to the chart panel, so accounts and
                   ' customers are edited in one session.
                   c.COA_Btm.PerformClick()
                   NewAccount(c, "Savings", "Account", "Cash and Cash Equivalents")
                   c.Acc_TV.SelectedNode = NodeOf(c.Acc_TV.Nodes, "1000002")
                   UI.Answer(DialogResult.Yes)
                   c.Delete_Btm.PerformClick()
                   UI.Pump()
                   Assert.Empty(TestProgram.Query("select Acc_ID from COA where Acc_ID='1000002'"))
                   ' Deleting an unrelated account leaves Acme's details in place.
                   Assert.Equal(New Object() {"C-1"}, TestProgram.Query("select Customer_ID from Customers_Details").ToArray())
                   ' Deleting account 1010001 keeps the details of the eleventh customer, 10100010,
                   ' whose ID begins with it.
                   c.Customer_Btm.PerformClick()
                   ' Ten more customers after Acme make eleven, numbered 10100000 to 10100010. The
                   ' last one begins with 1010001, the ID that Other Receivables gets below as the
                   ' second account under Accounts Receivable (101).
                   For k = 2 To 11
                       NewCustomer(c, "Customer " & k, "C-" & k, "Customers")
                   Next
                   Assert.Equal("10100010", IdOf("Customer 11"))
                   c.COA_Btm.PerformClick()
                   NewAccount(c, "Other Receivables", "Account", "Accounts Receivable")
                   Assert.Equal("1010001", IdOf("Other Receivables"))
                   c.Acc_TV.SelectedNode = NodeOf(c.Acc_TV.Nodes, "1010001")
                   UI.Answer(DialogResult.Yes)
                   c.Delete_Btm.PerformClick()
                   UI.Pump()
                   ' Deleting 1010001 must remove only that ID's details. Customer 11's row stays,
                   ' even though its ID starts with the same seven digits.
                   Assert.Empty(TestProgram.Query("select Acc_ID from Customers_Details where Acc_ID='1010001'"))
                   Assert.Equal(New Object() {"C-11"}, TestProgram.Query("select Customer_ID from Customers_Details where Acc_ID='10100010'").ToArray())
               End Sub)
    End Sub
    <Fact>
    Public Sub AccountListFiltersSearchesAndReturnsThePickToTheAccountStatement()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Forms.Main_Frm.AccountStatement_Btm.PerformClick()
                   Dim st = Forms.AccStatement_Frm
                   Dim seen As String() = Nothing, groupRows As String() = Nothing, found As String() = Nothing
                   UI.Messages.Clear()
                   ' The handler is armed before Find opens the list, because Find blocks in
                   ' ShowDialog until the list closes.
                   OnDialog(Of AccountList_Frm)(Sub(l)
                                                    ' Unfiltered, the list shows groups such as 101
                                                    ' alongside the accounts.
                                                    groupRows = Column(l.DG_Report, 0)
                                                    ' Setting the filter text narrows the grid right
                                                    ' away to the two accounts in Cash and Cash
                                                    ' Equivalents.
                                                    l.GroupFilter_Cbx.Text = "Cash and Cash Equivalents"
                                                    seen = Column(l.DG_Report, 0)
                                                    ' The search applies on top of the group filter and
                                                    ' leaves only Bank.
                                                    l.Search_Txt.Text = "Bank"
                                                    found = Column(l.DG_Report, 0)
                                                    ' OK with no row picked asks for one and keeps the list open.
                                                    l.Ok_Btm.PerformClick()
                                                    ' Making a row's first cell current is what counts
                                                    ' as picking it. OK then closes the list and passes
                                                    ' the pick back.
                                                    l.DG_Report.CurrentCell = l.DG_Report.Rows(0).Cells(0)
                                                    l.Ok_Btm.PerformClick()
                                                End Sub)
                   ' This returns only after the list closes. Rethrow then reports any assert that
                   ' failed inside the dialog.
                   st.Find_Btm.PerformClick()
                   Rethrow()
                   Assert.Contains("101", groupRows)
                   Assert.Equal(New String() {"1000000", "1000001"}, seen)
                   Assert.Equal(New String() {"1000001"}, found)
                   Assert.Equal("Please select an Accouunt from the list below.", UI.Messages(0))
                   ' The statement form shows the picked account's ID, name and type.
                   Assert.Equal("1000001", st.AccID_Txt.Text)
                   Assert.Equal("Bank", st.Account_Txt.Text)
                   Assert.Equal("Account", st.Type_Txt.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AccountListNewAddsAnAccountThroughTheDialog()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim listed As String() = Nothing
                   UI.Messages.Clear()
                   OnDialog(Of AccountList_Frm)(Sub(l)
                                                    ' The inner handler is registered from inside the
                                                    ' list's handler, just before the list's New opens
                                                    ' the account dialog on top of it.
                                                    OnDialog(Of NewAccount_Frm)(Sub(n)
                                                                                    n.Stat_Type_Lst.Text = "Balance Sheet"
                                                                                    n.Account_Txt.Text = ""
                                                                                    n.AccDesc_Txt.Text = "Deposit account"
                                                                                    n.Type_Cbx.Text = "Account"
                                                                                    n.Parent_Cbx.Text = "Cash and Cash Equivalents"
                                                                                    ' Three saves run in a row. The empty name is
                                                                                    ' refused, Bank is refused as a duplicate, and
                                                                                    ' Deposit is saved as 1000002.
                                                                                    n.Save_Btm.PerformClick()
                                                                                    n.Account_Txt.Text = "Bank"
                                                                                    n.Save_Btm.PerformClick()
                                                                                    n.Account_Txt.Text = "Deposit"
                                                                                    n.Save_Btm.PerformClick()
                                                                                    ' After New, every field is entered again before
                                                                                    ' Deposit 2 is saved as 1000003.
                                                                                    n.New_Btm.PerformClick()
                                                                                    n.Stat_Type_Lst.Text = "Balance Sheet"
                                                                                    n.AccDesc_Txt.Text = "Deposit account"
                                                                                    n.Type_Cbx.Text = "Account"
                                                                                    n.Parent_Cbx.Text = "Cash and Cash Equivalents"
                                                                                    n.Account_Txt.Text = "Deposit 2"
                                                                                    n.Save_Btm.PerformClick()
                                                                                    ' Yes is queued for the question that Cancel raises,
                                                                                    ' so the dialog can close and the list's New click
                                                                                    ' returns.
                                                                                    UI.Answer(DialogResult.Yes)
                                                                                    n.Cancel_btm.PerformClick()
                                                                                End Sub)
                                                    l.New_Btm.PerformClick()
                                                    UI.Pump()
                                                    l.Search_Txt.Text = "Deposit"
                                                    ' In the account list, column 1 holds the names, so
                                                    ' the search result can be compared by name.
                                                    listed = Column(l.DG_Report, 1)
                                                    l.Cancel_Btm.PerformClick()
                                                End Sub)
                   Forms.Main_Frm.AccountsList_Btm.PerformClick()
                   Rethrow()
                   ' Take(2) compares only the first two messages; anything shown later is not
                   ' checked here.
                   Assert.Equal(New String() {"Please enter the Account name!", "An Account with the same name already exists. Please choose another name!"}, UI.Messages.Take(2).ToArray())
                   Assert.Equal("1000002", IdOf("Deposit"))
                   Assert.Equal("1000003", IdOf("Deposit 2"))
                   Assert.Equal(New String() {"Deposit", "Deposit 2"}, listed)
                   ' With the database gone, the save's error handler reports it instead of failing itself.
                   Dim db = GlobalSubs.FolderPath & GlobalSubs.DBFileName
                   ' The database file is renamed so that opening it fails. Finally puts it back
                   ' even if the call throws, so the asserts after it and the next test still find
                   ' the file.
                   IO.File.Move(db, db & ".away")
                   Try
                       ' CreateNewAcc is called directly on the default form instance, with no
                       ' dialog shown.
                       Forms.NewAccount_Frm.CreateNewAcc()
                   Finally
                       IO.File.Move(db & ".away", db)
                   End Try
                   Assert.Contains("A problem related to Database access has occured! Please check your network sharing and connection settings!", UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub CustomerListNewSearchAndReturnToTheCustomerStatement()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Forms.Main_Frm.CustomerStatement_Btm.PerformClick()
                   Dim st = Forms.CustStatement_Frm
                   Dim all As String() = Nothing, found As String() = Nothing
                   UI.Messages.Clear()
                   OnDialog(Of CustomerList_Frm)(Sub(l)
                                                     ' The handlers are nested in the same order as in
                                                     ' the account-list test: the account dialog's
                                                     ' handler is armed before the list's New opens it.
                                                     OnDialog(Of NewAccount_Frm)(Sub(n)
                                                                                     n.CustAccount_Txt.Text = "Acme"
                                                                                     n.CustAccDesc_Txt.Text = "Acme account"
                                                                                     n.CustType_Cbx.Text = "Account"
                                                                                     n.CustParent_Cbx.Text = "Customers"
                                                                                     n.CustomerID_Txt.Text = "C-1"
                                                                                     n.CustCity_Txt.Text = "Oslo"
                                                                                     ' Acme is saved as 10100000 with customer ID C-1.
                                                                                     n.Save_Btm.PerformClick()
                                                                                     n.New_Btm.PerformClick()
                                                                                     n.CustAccount_Txt.Text = "Acme"
                                                                                     n.CustAccDesc_Txt.Text = "Again"
                                                                                     n.CustType_Cbx.Text = "Account"
                                                                                     n.CustParent_Cbx.Text = "Customers"
                                                                                     ' A second Acme is refused, and focus returns to the
                                                                                     ' name box. Renamed to Globex, the entry then saves
                                                                                     ' as 10100001.
                                                                                     n.Save_Btm.PerformClick()
                                                                                     Assert.True(n.CustAccount_Txt.Focused)
                                                                                     n.CustAccount_Txt.Text = "Globex"
                                                                                     ' CustomerID_Txt is not filled again after New, so
                                                                                     ' Globex is stored with an empty customer ID, as the
                                                                                     ' query after the dialog expects.
                                                                                     n.Save_Btm.PerformClick()
                                                                                     ' A Group's parent, Accounts Receivable, renamed meanwhile is not found: refused.
                                                                                     TestProgram.Execute("UPDATE COA SET Account = ? WHERE Acc_ID = '101'", "Receivables")
                                                                                     n.New_Btm.PerformClick()
                                                                                     n.CustAccount_Txt.Text = "Wholesale"
                                                                                     n.CustAccDesc_Txt.Text = "Wholesale"
                                                                                     n.CustType_Cbx.Text = "Group"
                                                                                     n.Save_Btm.PerformClick()
                                                                                     ' The real name is restored before the dialog
                                                                                     ' closes, so later lookups of Accounts Receivable
                                                                                     ' find it again.
                                                                                     TestProgram.Execute("UPDATE COA SET Account = ? WHERE Acc_ID = '101'", "Accounts Receivable")
                                                                                     UI.Answer(DialogResult.Yes)
                                                                                     n.Cancel_btm.PerformClick()
                                                                                 End Sub)
                                                     l.New_Btm.PerformClick()
                                                     UI.Pump()
                                                     ' "e" matches both names. In the customer list,
                                                     ' column 0 is the name and column 1 the Acc_ID.
                                                     l.Search_Txt.Text = "e"
                                                     all = Column(l.DG_Report, 0)
                                                     l.Search_Txt.Text = "glo"
                                                     found = Column(l.DG_Report, 1)
                                                     ' Only Globex remains after searching "glo", so row
                                                     ' 0 is Globex, which is the pick sent back to the
                                                     ' statement.
                                                     l.DG_Report.CurrentCell = l.DG_Report.Rows(0).Cells(0)
                                                     l.Ok_Btm.PerformClick()
                                                 End Sub)
                   st.Find_Btm.PerformClick()
                   Rethrow()
                   ' Only the first message is compared in order; the parent-group refusal that
                   ' comes later is checked with Contains below.
                   Assert.Equal(New String() {"An Account with the same name already exists. Please choose another name!"}, UI.Messages.Take(1).ToArray())
                   Assert.Equal(New Object() {"C-1", ""}, TestProgram.Query("select Customer_ID from Customers_Details order by Acc_ID").ToArray())
                   Assert.Equal(New String() {"Acme", "Globex"}, all)
                   Assert.Equal(New String() {"10100001"}, found)
                   Assert.Equal("10100001", st.AccID_Txt.Text)
                   Assert.Equal("Globex", st.Account_Txt.Text)
                   Assert.Contains("Please choose a parent Group!", UI.Messages)
                   Assert.Empty(TestProgram.Query("select Acc_ID from COA where Account='Wholesale'"))
               End Sub)
    End Sub
    <Fact>
    Public Sub DeleteIsRefusedForAccountsGroupsAndCustomersWithBalances()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim c = OpenCustomers()
                   NewCustomer(c, "Acme", "C-1", "Customers")
                   c.COA_Btm.PerformClick()
                   NewAccount(c, "Investments", "Group", "Assets")
                   NewAccount(c, "Bonds", "Account", "Investments")
                   ' Amounts posted to the account and the customer in a fiscal year.
                   For Each id In {"1030000", "10100000"}
                       ' The asserts below show that a balance of 50 in Period12, with a zero
                       ' opening balance, is enough to block deletion.
                       TestProgram.Execute("INSERT INTO Balances (Acc_ID, FiscalYear, OB, Period12) VALUES (?, ?, ?, ?)", id, "2026", "0", "50")
                   Next
                   UI.Messages.Clear()
                   ' Bonds is tried first, then its group Investments (103). The group is refused
                   ' because its child holds a balance.
                   For Each id In {"1030000", "103"}
                       c.Acc_TV.SelectedNode = NodeOf(c.Acc_TV.Nodes, id)
                       UI.Answer(DialogResult.Yes)
                       c.Delete_Btm.PerformClick()
                       UI.Pump()
                   Next
                   c.Customer_Btm.PerformClick()
                   c.Cust_TV.SelectedNode = NodeOf(c.Cust_TV.Nodes, "10100000")
                   UI.Answer(DialogResult.Yes)
                   c.CustDelete_Btm2.PerformClick()
                   UI.Pump()
                   ' Each delete asks first and is then refused, so questions and refusals
                   ' alternate, three pairs in all.
                   Assert.Equal(New String() {"Are you sure you want to delete this account?", "This account can not be deleted because amounts are posted to it in either this year or a previous fiscal year.", "Are you sure you want to delete this group?", "This group can't be deleted because one (or more) of it's children accounts contain balances in either this year or a previous fiscal year.", "Are you sure you want to delete this customer account?", "This account can not be deleted because amounts are posted to it in either this year or a previous fiscal year."}, UI.Messages.ToArray())
                   ' All four rows remain: Investments 103, Bonds 1030000, Acme 10100000 and the
                   ' Customers group 10100.
                   Assert.Equal(4, TestProgram.Query("select Acc_ID from COA where Acc_ID in ('103', '1030000', '10100000', '10100')").Count)
                   Assert.Equal(New Object() {"C-1"}, TestProgram.Query("select Customer_ID from Customers_Details").ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletingTheOnlyAccountOfAGroupSelectsTheGroup()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim c = OpenChart()
                   ' In the starting database, 2020000 is the only account in group 202.
                   c.Acc_TV.SelectedNode = NodeOf(c.Acc_TV.Nodes, "2020000")
                   UI.Answer(DialogResult.Yes)
                   c.Delete_Btm.PerformClick()
                   UI.Pump()
                   Assert.Empty(TestProgram.Query("select Acc_ID from COA where Acc_ID='2020000'"))
                   ' With no sibling left, the selection falls back to the parent group 202, whose
                   ' ID the panel then shows.
                   Assert.Equal("202", c.Acc_TV.SelectedNode.Name)
                   Assert.Equal("202", c.AccID_Txt.Text)
               End Sub)
    End Sub
End Class
