Imports Xunit
Imports ELLEVIO

''' <summary>
''' These tests drive report forms the way a user does: clicking buttons and filling fields. They
''' use WhenShown for modal dialogs, and they compare grids flattened to text by ReportsTests
''' helpers. In these flattened grids, rows end in line feeds and cells are joined by a bar.
''' </summary>
Public Class Reports2Tests
    ''' <summary>
    ''' A fresh database whose fiscal year y (last year) runs from April y to March y+1, with
    ''' journal entries made as a user does: sales of 100 (10 April) and 40 (5 May) into the bank,
    ''' rent of 30 (20 May) paid from it, and sales of 200 on 15 January y+1.
    ''' </summary>
    Private Shared Function StartInApril() As Integer
        ' The fiscal year starting last April is used, so all its dates up to March of this year
        ' already exist.
        Dim y = Today.Year - 1
        TestProgram.StartWithDatabase()
        TestSetup.SetUpFiscalYear("Apr", y)
        Journal(New Date(y, 4, 10), "April sales", "Bank", "Sales of Goods", "100")
        Journal(New Date(y, 5, 5), "May sales", "Bank", "Sales of Goods", "40")
        Journal(New Date(y, 5, 20), "May rent", "Rent", "Bank", "30")
        ' This entry is dated in January of y+1, the tenth period of the fiscal year. Later
        ' assertions rely on that crossing into the next calendar year.
        Journal(New Date(y + 1, 1, 15), "January sales", "Bank", "Sales of Goods", "200")
        Return y
    End Function

    ''' <summary>Entries ▸ Journal Entry: New, date, description, a debit and a credit line, Validate, Save.</summary>
    Private Shared Sub Journal(ByVal d As Date, ByVal desc As String, ByVal dr As String, ByVal cr As String, ByVal amount As String)
        Forms.Main_Frm.JE_Btm.PerformClick()
        Dim je = Forms.JE_Frm
        je.New_Btm.PerformClick()
        je.TransDate_Dtp.Value = d
        je.TransDesc_Txt.Text = desc
        ' Row 0 carries the debit and row 1 the credit, with equal amounts, so the entry balances
        ' before Validate runs.
        EntriesTests.Line(je.DG_Entry, 0, dr, "Dr", amount)
        EntriesTests.Line(je.DG_Entry, 1, cr, "Cr", amount)
        je.Validate_Btm.PerformClick()
        je.Save_Btm.PerformClick()
        UI.Pump()
    End Sub

    ''' <summary>Sales ▸ Receipt: New, amount, customer, optionally Auto Apply, Validate, Save.</summary>
    Private Shared Sub Receipt(ByVal customer As String, ByVal amount As String, ByVal apply As Boolean)
        Forms.Main_Frm.Receipt_Btm.PerformClick()
        Dim rc = Forms.RC_Frm
        rc.New_Btm.PerformClick()
        ' Each field is focused before it is set, so focus moves from field to field in the order
        ' a user's typing would.
        rc.Amount_Txt.Focus()
        rc.Amount_Txt.Text = amount
        rc.TransDesc_Txt.Focus()
        rc.TransDesc_Txt.Text = customer & " pays"
        rc.Customer_Cbx.Focus()
        rc.Customer_Cbx.SelectedItem = customer
        ' Messages are pumped so the effect of choosing the customer is processed before Auto
        ' Apply or Validate runs.
        UI.Pump()
        If apply Then rc.AutoApply_Btm.PerformClick()
        rc.Validate_Btm.PerformClick()
        rc.Save_Btm.PerformClick()
        UI.Pump()
    End Sub

    ''' <summary>
    ''' Runs the action on the dialog of type T once it is shown (the code that shows it waits
    ''' in ShowDialog); a failure closes the dialog and is returned.
    ''' </summary>
    Private Shared Function WhenShown(Of T As Form)(ByVal action As Action(Of T)) As Func(Of Exception)
        ' The returned function reads err, so the caller should call it after the click that
        ' showed the dialog returns. Nothing means the action ran without throwing.
        Dim err As Exception = Nothing
        ' The 50 ms timer ticks inside the dialog's modal loop, since ShowDialog blocks the caller
        ' until the dialog closes.
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing Then Return
                                tm.Stop()
                                Try
                                    action(f)
                                Catch ex As Exception
                                    err = ex
                                    ' Closing the dialog after a failure lets the blocked
                                    ' ShowDialog return, so the test can report the failure
                                    ' instead of hanging.
                                    f.Close()
                                End Try
                            End Sub
        tm.Start()
        Return Function() err
    End Function

    ''' <summary>
    ''' This calls a non-public instance method by name. GetMethod returns Nothing for an unknown
    ''' name, which makes the call throw, and it throws AmbiguousMatchException when the name is
    ''' overloaded.
    ''' </summary>
    Private Shared Sub Invoke(ByVal target As Object, ByVal handler As String, ByVal ParamArray args() As Object)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Sub

    <Fact>
    Public Sub FinancialStatementsAdvancedFilterKeepsTheChosenAccounts()
        UI.Run(Sub()
                   ReportsTests.Start()
                   Forms.Main_Frm.ViewBS_Tsm.PerformClick()
                   Dim f = Forms.FinancialStatements_Frm
                   f.ShowMonths_Chx.Checked = False
                   f.PredefinedDate_Rbt.Checked = True
                   f.Predefined_Cbx.Text = "FY"
                   Dim catalogue As String = Nothing
                   Dim failed = WhenShown(Of AccountScr2_Frm)(Sub(a)
                                                                  ' Enter searches the expense catalogue (Exp_M in SCS_Main.mdb).
                                                                  a.Search_Txt.Text = "paper"
                                                                  ' The key handler is called directly with an Enter
                                                                  ' key event, as pressing Enter in the box would
                                                                  ' trigger it.
                                                                  Invoke(a, "Search_Txt_KeyDown", a.Search_Txt, New KeyEventArgs(Keys.Enter))
                                                                  catalogue = String.Join(",", a.TV_M.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                                                                  ' Typing searches the accounts; two are added.
                                                                  For Each name In {"Beta", "Acme"}
                                                                      a.Search_Txt.Text = name
                                                                      ' The first node of the tree is the account the
                                                                      ' typed name matched, and that node is what Add
                                                                      ' takes.
                                                                      a.TV_M.SelectedNode = a.TV_M.Nodes(0)
                                                                      a.Add_Btm.PerformClick()
                                                                  Next
                                                                  a.OK_Btm.PerformClick()
                                                              End Sub)
                   f.AdvanceFilterToolStripMenuItem.PerformClick()
                   Assert.Null(failed())
                   Assert.Equal("Printer Paper", catalogue)
                   f.Run_Btm.PerformClick()
                   ' The accounts appear in the order they were added: Beta 220, then Acme 165.
                   Assert.Equal("     Beta|220,     Acme|165", ReportsTests.Grid(f.DG_Report).Replace(vbLf, ","))
                   ' Moving a chosen account moves it in the filter too: Up, then rotate to the top.
                   For Each up In {True, False}
                       failed = WhenShown(Of AccountScr2_Frm)(Sub(a)
                                                                  a.TV_S.SelectedNode = a.TV_S.Nodes(1)
                                                                  If up Then a.Up_Btm.PerformClick() Else a.DUp_Btm.PerformClick()
                                                                  a.OK_Btm.PerformClick()
                                                              End Sub)
                       f.AdvanceFilterToolStripMenuItem.PerformClick()
                       Assert.Null(failed())
                       f.Run_Btm.PerformClick()
                       Assert.Equal(If(up, "     Acme|165,     Beta|220", "     Beta|220,     Acme|165"), ReportsTests.Grid(f.DG_Report).Replace(vbLf, ","))
                   Next
                   ' Clear Filter brings back the whole statement.
                   f.ClearFilterToolStripMenuItem.PerformClick()
                   f.Run_Btm.PerformClick()
                   ' With no filter, Accounts Receivable is back on the statement at 385.
                   Assert.Contains("  Accounts Receivable|385", ReportsTests.Grid(f.DG_Report))
               End Sub)
    End Sub

    <Fact>
    Public Sub FinancialStatementsNumberFormatIsSavedAsDefaultAndReadBackNextTime()
        UI.Run(Sub()
                   ReportsTests.Start()
                   Forms.Main_Frm.ViewBS_Tsm.PerformClick()
                   Dim f = Forms.FinancialStatements_Frm
                   f.Run_Btm.PerformClick()
                   ' This reports the value column's format string and alignment, for example
                   ' "n2|MiddleRight".
                   Dim look = Function() f.DG_Report.Columns(1).DefaultCellStyle.Format & "|" & f.DG_Report.Columns(1).DefaultCellStyle.Alignment.ToString()
                   Assert.Equal("n2|MiddleRight", look())
                   ' Starting from n2: one more decimal gives n3, currency turns it into c3, and
                   ' left alignment gives MiddleLeft.
                   f.IncreaseDec_Btm.PerformClick()
                   f.ShowAsCurr_Btm.PerformClick()
                   f.AlignLeft_Btm.PerformClick()
                   Assert.Equal("c3|MiddleLeft", look())
                   ' Decreasing to c2 and then increasing again proves both buttons work. The
                   ' format saved next is c3.
                   f.DecreaseDec_Btm.PerformClick()
                   Assert.Equal("c2|MiddleLeft", look())
                   f.IncreaseDec_Btm.PerformClick()
                   ' The link's click handler is called directly, with Nothing as its event
                   ' arguments.
                   Invoke(f, "FormatSaveDefault_Lbl_LinkClicked", f.FormatSaveDefault_Lbl, Nothing)
                   ' This reads the first column of the first row matching the setting name and
                   ' the current user.
                   Dim setting = Function(name As String, column As String) CStr(TestProgram.Query("select " & column & " from Settings where Name='" & name & "' and UserName='" & GlobalSubs.Username & "'")(0))
                   ' The three saved settings hold the format as parts: 3 decimals, currency on,
                   ' and Left alignment.
                   Assert.Equal("3|True|Left", setting("Decimals", "TInteger") & "|" & CBool(setting("ShowAsCurr", "TBoolean")) & "|" & setting("ReportNumAlignment", "TString"))
                   ' The next time the statements are opened they use the saved format.
                   f.Close()
                   Forms.Main_Frm.ViewBS_Tsm.PerformClick()
                   f = Forms.FinancialStatements_Frm
                   f.Run_Btm.PerformClick()
                   ' The form is reopened after Close and shows c3 and left alignment with no
                   ' buttons pressed, so the format came from the saved settings.
                   Assert.Equal("c3|MiddleLeft", look())
               End Sub)
    End Sub

    <Fact>
    Public Sub SalesAnalysisShowsOnlyTheTopCustomers()
        UI.Run(Sub()
                   ReportsTests.Start()
                   Forms.Main_Frm.ViewTopCustomers_Tsm.PerformClick()
                   Dim s = Forms.SalesAnalysis_Frm
                   ' The analysis opens grouped by customer and limited to the top 10.
                   Assert.Equal("Customer|10", s.ReportBy_Cbx.Text & "|" & s.ShowTop_Txt.Text)
                   s.ShowMonths_Chx.Checked = False
                   s.ShowPerc_Chx.Checked = False
                   s.ShowTop_Txt.Text = "1"
                   s.Run_Btm.PerformClick()
                   ' With a limit of 1, only Beta (200) is left, and the Total counts only the
                   ' rows shown.
                   Assert.Equal("Beta|200,Total|200", ReportsTests.Grid(s.DG_Report).Replace(vbLf, ","))
                   ' An empty box shows every customer.
                   s.ShowTop_Txt.Text = ""
                   s.Run_Btm.PerformClick()
                   ' The customers are listed by amount, largest first: Beta 200 and Acme 150,
                   ' totalling 350.
                   Assert.Equal("Beta|200,Acme|150,Total|350", ReportsTests.Grid(s.DG_Report).Replace(vbLf, ","))
               End Sub)
    End Sub

    <Fact>
    Public Sub CollectionTrackingShowsReceiptsByStatusAndUnappliedCash()
        UI.Run(Sub()
                   ReportsTests.Start()
                   Dim y = Today.Year
                   ' Acme pays 200 for its 165 of invoices; Beta pays 50 that is not applied.
                   Receipt("Acme", "200", True)
                   Receipt("Beta", "50", False)
                   ' The receipt IDs follow save order, and the SQL || operator joins ID, amount
                   ' and status into one string.
                   Assert.Equal(y & "-RC-1 200 Partially Applied," & y & "-RC-2 50 Unapplied", EntriesTests.Rows("select Trans_ID || ' ' || Amount || ' ' || Status from RC order by Trans_ID"))
                   Forms.Main_Frm.ViewUnappliedRC_Tsm.PerformClick()
                   Dim ic = Forms.InvoicingCollection_Frm
                   ic.Run_Btm.PerformClick()
                   ' In the Unapplied view only Beta's receipt is listed, with 50 both paid and
                   ' unapplied. The blank-led last row holds the totals.
                   Assert.Equal(y & "-RC-2|Beta|Unapplied|50|50,|||50|50", ReportsTests.Cols(ic.DG_Report, 1, 3, 5, 6, 11))
                   ' A receipt applied to two invoices lists them under it.
                   ic.Status_Cbx.Text = "Partially Applied"
                   ic.Run_Btm.PerformClick()
                   Assert.StartsWith(y & "-RC-1|Acme|Partially Applied|200||,||||" & y & "-SI-1|110,||||" & y & "-SI-2|55,", ReportsTests.Cols(ic.DG_Report, 1, 3, 5, 6, 7, 10))
                   ' Its unapplied balance and the totals count what it paid on both invoices.
                   Assert.Equal(y & "-RC-1||35,|110|,|55|,|165|35", ReportsTests.Cols(ic.DG_Report, 1, 10, 11))
                   ' An empty status shows receipts of every status, each receipt followed by its
                   ' blank detail rows.
                   ic.Status_Cbx.Text = ""
                   ic.Run_Btm.PerformClick()
                   Assert.Equal(y & "-RC-1|Partially Applied,|,|," & y & "-RC-2|Unapplied,|", ReportsTests.Cols(ic.DG_Report, 1, 5))
                   ' The invoices now show as paid, with the receipt.
                   ic.Type_Cbx.Text = "Invoices"
                   ic.Status_Cbx.Text = "Paid"
                   ic.Run_Btm.PerformClick()
                   ' Both invoices are shown paid by RC-1, with balances of 0. The totals row sums
                   ' 110 + 55 = 165.
                   Assert.Equal(y & "-SI-1|Paid|" & y & "-RC-1|110|110|0," & y & "-SI-2|Paid|" & y & "-RC-1|55|55|0,|||165|165|0", ReportsTests.Cols(ic.DG_Report, 1, 5, 6, 8, 9, 10))
                   ' A double-click on the receipt opens it.
                   Forms.Main_Frm.ViewUnappliedRC_Tsm.PerformClick()
                   ic.Run_Btm.PerformClick()
                   ic.DG_Report.CurrentCell = ic.DG_Report(1, 0)
                   ic.JumpToDoc()
                   Assert.Equal(y & "-RC-2", Forms.RC_Frm.TransID_Txt.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AccountStatementOfJournalEntriesInAYearStartingInApril()
        UI.Run(Sub()
                   Dim y = StartInApril()
                   Forms.Main_Frm.AccountStatement_Btm.PerformClick()
                   Dim a = Forms.AccStatement_Frm
                   ' Account 1000001 is looked up by ID. The rows below show it taking the debits
                   ' of the sales and the credit of the rent.
                   a.AccID_Txt.Text = "1000001"
                   a.AccCheckType = "ID"
                   a.CheckAccount()
                   ' The running balance goes 100, then 140, then 140 − 30 = 110, then 110 + 200 =
                   ' 310. Debits total 100 + 40 + 200 = 340 against a credit of 30.
                   Assert.Equal(String.Join(vbLf, "||Opening Balance as of " & New Date(y, 4, 1) & "|||0",
                                            New Date(y, 4, 10) & "|" & y & "-JE-1||100||100",
                                            New Date(y, 5, 5) & "|" & y & "-JE-2||40||140",
                                            New Date(y, 5, 20) & "|" & y & "-JE-3|||30|110",
                                            New Date(y + 1, 1, 15) & "|" & y & "-JE-4||200||310",
                                            "||Total|340|30|310",
                                            "||Ending Balances as of " & New Date(y + 1, 3, 31) & "|||310"), ReportsTests.Grid(a.DG_Report))
                   ' May to June: the opening is April's.
                   a.FromPeriod_Cbx.SelectedIndex = 1
                   a.ToPeriod_Cbx.SelectedIndex = 2
                   Assert.Equal("||Opening Balance as of " & New Date(y, 5, 1) & "|||100", ReportsTests.Row(a.DG_Report, 0))
                   ' Row 4 is the ending line, after the opening, JE-2, JE-3 and Total rows. Its
                   ' balance is 100 + 40 − 30 = 110.
                   Assert.Equal("||Ending Balances as of " & New Date(y, 6, 30) & "|||110", ReportsTests.Row(a.DG_Report, 4))
                   ' January to March fall in the next calendar year.
                   a.FromPeriod_Cbx.SelectedIndex = 9
                   a.ToPeriod_Cbx.SelectedIndex = 11
                   Assert.Equal(String.Join(vbLf, "||Opening Balance as of " & New Date(y + 1, 1, 1) & "|||110",
                                            New Date(y + 1, 1, 15) & "|" & y & "-JE-4||200||310",
                                            "||Total|200|0|200",
                                            "||Ending Balances as of " & New Date(y + 1, 3, 31) & "|||310"), ReportsTests.Grid(a.DG_Report))
                   ' From 10 May: April's balance and the earlier May line make the opening.
                   a.TransDate_Rbn.Checked = True
                   a.FromDate_Dtp.Value = New Date(y, 5, 10)
                   a.ToDate_Dtp.Value = New Date(y + 1, 3, 31)
                   ' From 10 May, the opening is April's 100 plus the 40 of 5 May, which is 140.
                   ' Row 1 is then JE-3 and row 2 is JE-4.
                   Assert.Equal("||Opening Balance as of " & New Date(y, 5, 10) & "|||140", ReportsTests.Row(a.DG_Report, 0))
                   Assert.Equal(New Date(y + 1, 1, 15) & "|" & y & "-JE-4||200||310", ReportsTests.Row(a.DG_Report, 2))
                   ' A click on the entry opens it.
                   a.DG_Report.CurrentCell = a.DG_Report(1, 1)
                   a.JumpToDoc()
                   Assert.Equal(y & "-JE-3", Forms.JE_Frm.TransID_Txt.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FinancialStatementsQuartersHalvesAndSignsOfAYearStartingInApril()
        UI.Run(Sub()
                   StartInApril()
                   Forms.Main_Frm.ViewPnL_Tsm.PerformClick()
                   Dim f = Forms.FinancialStatements_Frm
                   f.ShowMonths_Chx.Checked = False
                   f.PredefinedDate_Rbt.Checked = True
                   ' The function sets the predefined period when one is given, runs the report,
                   ' and returns its first and last rows.
                   Dim pnl = Function(period As String)
                                 If period <> "" Then f.Predefined_Cbx.Text = period
                                 f.Run_Btm.PerformClick()
                                 Return ReportsTests.Row(f.DG_Report, 0) & "," & ReportsTests.Grid(f.DG_Report).Split(CChar(vbLf)).Last()
                             End Function
                   ' Sales (credit side) show as positive; rent lowers the result.
                   Assert.Equal("Revenue|340,Net Income After Tax|310", pnl("FY"))
                   ' Q1 covers April to June: 140 of sales and 110 after rent.
                   Assert.Equal("Revenue|140,Net Income After Tax|110", pnl("Q1"))
                   ' The last quarter and half run into the next calendar year.
                   Assert.Equal("Revenue|200,Net Income After Tax|200", pnl("Q4"))
                   Assert.Equal("Revenue|200,Net Income After Tax|200", pnl("H2"))
                   ' January, the tenth month, alone and year to date.
                   f.Month_Rbt.Checked = True
                   f.Month_Cbx.Text = "Jan"
                   Assert.Equal("Revenue|200,Net Income After Tax|200", pnl(""))
                   f.YTD_Chx.Checked = True
                   ' Year to date runs from April through January, so it covers the whole year's
                   ' 340 and 310.
                   Assert.Equal("Revenue|340,Net Income After Tax|310", pnl(""))
                   ' On the balance sheet the bank (debit side) and the year's earnings (credit side) are both positive.
                   Forms.Main_Frm.ViewBS_Tsm.PerformClick()
                   f.Run_Btm.PerformClick()
                   Dim bs = ReportsTests.Grid(f.DG_Report)
                   ' The bank holds 100 + 40 − 30 + 200 = 310, which equals the year's earnings.
                   Assert.Contains("    Bank|310" & vbLf, bs)
                   Assert.Contains("    Current Year Earnings|310", bs)
               End Sub)
    End Sub
End Class
