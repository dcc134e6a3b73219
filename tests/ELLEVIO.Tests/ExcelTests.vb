Imports Xunit
Imports ELLEVIO

''' <summary>
''' Tests that drive Control_Frm, the sales forms and report forms to import from and export to
''' Excel. Cell reads whatever workbook ExcelSubs.ExcelWorkbook holds after the last action, while
''' SavedCell reopens a file from disk.
''' </summary>
Public Class ExcelTests
    ''' <summary>
    ''' Row and column are 1-based, as in Excel. The workbook is looked up at each call, so after an
    ''' export it reads the newly exported workbook.
    ''' </summary>
    Private Shared Function Cell(ByVal r As Integer, ByVal c As Integer) As Object
        Return ExcelSubs.ExcelWorkbook.Worksheets(1).Cells(r, c).Value
    End Function

    ''' <summary>
    ''' The buttons are clicked in this order to reach the Imports page: Control, then Initial
    ''' Setup, then Imports.
    ''' </summary>
    Private Shared Sub OpenImports()
        Forms.Main_Frm.Control_Btm.PerformClick()
        Forms.Control_Frm.InitialSetup_Btm.PerformClick()
        Forms.Control_Frm.Imports_Btm.PerformClick()
        UI.Pump()
    End Sub

    <Fact>
    Public Sub CustomerImportAddsAccountsUnderTheGroupAndRefusesAFileWithoutHeader()
        UI.Run(Sub()
                   Dim folder = TestProgram.StartWithDatabase()
                   OpenImports()
                   Dim c = Forms.Control_Frm
                   ' Open Upload File shows the template; the user fills two customers and saves it under another name.
                   c.UploadFile_Btm.PerformClick()
                   Dim ws = ExcelSubs.ExcelWorkbook.Worksheets(1)
                   ' Ten columns per customer. The queries below show the 3rd as Customer_ID, the
                   ' 4th as company, the 6th as city and the 10th as fax; Beta's empty fax reads
                   ' back as '' through ifnull.
                   Dim rows = {New Object() {"Alpha Store", "First customer", "C-1", "Alpha Ltd", "1 High St", "Springfield", "1000", "Land", "555-1", "555-2"},
                               New Object() {"Beta Shop", "Second customer", "C-2", "Beta Ltd", "2 Low St", "Shelbyville", "2000", "Land", "555-3", ""}}
                   For r = 0 To 1
                       For k = 0 To 9
                           ws.Cells(r + 2, k + 1).Value = rows(r)(k)
                       Next
                   Next
                   Dim file = folder & "/customers.xls"
                   ExcelSubs.ExcelWorkbook.SaveAs(file)
                   c.OpenFileDialog1.FileName = file
                   ' The dialog is answered before Browse is clicked, because the click opens
                   ' OpenFileDialog1 with the FileName already set.
                   SetupTests.AnswerNextDialog()
                   c.CustImportBrowse_Btm.PerformClick()
                   Assert.Equal(file, c.CustUploadPath_Txt.Text)
                   c.CustImportParent_Cbx.SelectedItem = "Customers"
                   c.Show_CustImportID_Cbx.Checked = True
                   c.UploadAcc_Btm.PerformClick()
                   Assert.Contains("2 Customers imposrted successfully!", UI.Messages)
                   ' New IDs are the parent ID plus a three-digit index counted from 000: Alpha
                   ' gets 10100000 and Beta 10100001.
                   Assert.Equal("10100000 - Alpha Store", c.ImportCust_TV.Nodes("10100").Nodes(0).Text)
                   Assert.Equal({"10100000|Alpha Store|First customer|10100|Customer", "10100001|Beta Shop|Second customer|10100|Customer"},
                                TestProgram.Query("select Acc_ID || '|' || Account || '|' || Acc_Desc || '|' || Parent || '|' || Tag from COA where Parent = '10100' order by Acc_ID").Select(Function(v) CStr(v)))
                   Assert.Equal({"10100000|C-1|Alpha Ltd|Springfield|555-2", "10100001|C-2|Beta Ltd|Shelbyville|"},
                                TestProgram.Query("select Acc_ID || '|' || Customer_ID || '|' || CustCompanyName || '|' || CustCity || '|' || ifnull(CustFaxNo, '') from Customers_Details order by Acc_ID").Select(Function(v) CStr(v)))

                   ' A sheet whose first row is not the template's header is refused and nothing is added.
                   ExcelSubs.ExcelWorkbook.Worksheets(1).Cells(1, 1).Value = "Name"
                   ExcelSubs.ExcelWorkbook.Worksheets(1).Cells(1, 2).Value = "Text"
                   ExcelSubs.ExcelWorkbook.Worksheets(1).Cells(2, 1).Value = "Gamma"
                   ExcelSubs.ExcelWorkbook.SaveAs(folder & "/other.xls")
                   c.CustReset()
                   c.CustUploadPath_Txt.Text = folder & "/other.xls"
                   c.CustImportParent_Cbx.SelectedItem = "Customers"
                   c.UploadAcc_Btm.PerformClick()
                   Assert.Contains(UI.Messages, Function(m) m.StartsWith("Please use the correct customer Import Template"))
                   Assert.Equal(2, TestProgram.Query("select count(*) from COA where Parent = '10100'")(0))

                   ' A name that already exists (Beta Shop, after the new Gamma) aborts: no connection stays open and the tree drops Gamma.
                   Dim db = GetType(ADODB.Connection).Assembly.GetType("ADODB.Database")
                   Dim users = Function() CType(db.GetField("Files", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), Collections.IDictionary).Values.Cast(Of Object).Sum(Function(d) CInt(db.GetField("Users", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d)))
                   ' The template header is put back, so this file passes the header check. It
                   ' then meets Beta Shop, which already exists, after Gamma.
                   ExcelSubs.ExcelWorkbook.Worksheets(1).Cells(1, 1).Value = "Account Name"
                   ExcelSubs.ExcelWorkbook.Worksheets(1).Cells(1, 2).Value = "Description"
                   ExcelSubs.ExcelWorkbook.SaveAs(folder & "/dup.xls")
                   c.CustUploadPath_Txt.Text = folder & "/dup.xls"
                   Dim open = users()
                   c.UploadAcc_Btm.PerformClick()
                   Assert.StartsWith(vbNewLine & "Import function aborted!", c.CustUploadInfo_Txt.Text)
                   Assert.Equal({open, 2}, {users(), c.ImportCust_TV.Nodes("10100").Nodes.Count})

                   ' With index 998 taken, the second new row would need index 1000: the file is refused and nothing is added.
                   TestProgram.Execute("INSERT INTO COA (Acc_ID, Account, Type, Parent, ""Index"") VALUES ('10100998', 'Old', 'Account', '10100', 998)")
                   ExcelSubs.ExcelWorkbook.Worksheets(1).Cells(3, 1).Value = "Delta"
                   ExcelSubs.ExcelWorkbook.SaveAs(folder & "/many.xls")
                   c.CustUploadPath_Txt.Text = folder & "/many.xls"
                   c.UploadAcc_Btm.PerformClick()
                   Assert.StartsWith(vbNewLine & "Maximum accounts count", c.CustUploadInfo_Txt.Text)
                   ' 3 is the two imported customers plus 'Old'.
                   Assert.Equal(3, TestProgram.Query("select count(*) from COA where Parent = '10100'")(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub OpeningBalancesFileIsFilledUploadedSavedAndExported()
        UI.Run(Sub()
                   Dim folder = TestProgram.StartWithDatabase()
                   TestSetup.SetUpFiscalYear("January", Today.Year)
                   OpenImports()
                   Dim c = Forms.Control_Frm
                   c.OB_Btm.PerformClick()
                   UI.Pump()
                   c.OBUploadFile_Btm.PerformClick()
                   ' The file lists the accounts (not the current year's earnings); the user types the amounts in column E.
                   Assert.Equal("Account ID", Cell(1, 1))
                   ' Excel returns numbers as Double, so the first account ID compares as
                   ' 1000000.0.
                   Assert.Equal(1000000.0, Cell(2, 1))
                   Assert.Equal({"Cash on Hand", "Cash and Cash Equivalents", "Asset"}, {Cell(2, 2), Cell(2, 3), Cell(2, 4)})
                   Dim ws = ExcelSubs.ExcelWorkbook.Worksheets(1)
                   Dim n = 2
                   ' Reads down column A until the first empty cell. Giving account 1000001 and
                   ' account 3000000 the same 1500 makes the check label read 0.00.
                   Do Until ws.Cells(n, 1).Value Is Nothing
                       If ws.Cells(n, 1).Value = 1000001 Or ws.Cells(n, 1).Value = 3000000 Then ws.Cells(n, 5).Value = 1500
                       Assert.NotEqual(3010001.0, ws.Cells(n, 1).Value)
                       n += 1
                   Loop
                   Dim file = folder & "/balances.xls"
                   ExcelSubs.ExcelWorkbook.SaveAs(file)
                   c.OpenFileDialog1.FileName = file
                   SetupTests.AnswerNextDialog()
                   c.OBBrowse_Btm.PerformClick()
                   ' The month is set as combobox text, not as an item.
                   c.OBMth_Cbx.Text = "January"
                   c.OBUpload_Btm.PerformClick()
                   Assert.Equal("0.00", c.BSCheck_Lbl.Text)
                   Assert.True(c.OBSave_Btm.Enabled)
                   c.OBSave_Btm.PerformClick()
                   Assert.StartsWith(vbNewLine & "Opening balances are saved successfully!", c.OBUploadInfo_Txt.Text)
                   For Each table In {"Movements", "Balances"}
                       ' Both tables get the same two nonzero opening balances for the current
                       ' fiscal year.
                       Assert.Equal({"1000001 1500", "3000000 1500"}, TestProgram.Query("select Acc_ID || ' ' || OB from " & table & " where FiscalYear = '" & Today.Year & "' and OB <> 0 order by Acc_ID").Select(Function(v) CStr(v)))
                   Next
                   ' The saved balances export to a new workbook.
                   c.OBExportToExcel_Btm.PerformClick()
                   Assert.Equal({"Account ID", "Account Name", "Opening Balance"}, {Cell(1, 1), Cell(1, 2), Cell(1, 3)})
                   ' The range covers sheet rows 2 to RowCount + 1. Adding "" turns the numeric ID
                   ' cell into "1000001" for comparison.
                   Dim bank = Enumerable.Range(2, c.OB_Dgv.RowCount).First(Function(r) Cell(r, 1) & "" = "1000001")
                   ' The exported amount is text formatted with grouping and two decimals.
                   Assert.Equal({"Bank", "1,500.00"}, {Cell(bank, 2), Cell(bank, 3)})
                   ' A balance under 100 and a negative one (accumulated depreciation) count in the group totals.
                   c.OBEdit_Btm.PerformClick()
                   ' The first filled file is reopened, so account 1000001 still holds 1500 there.
                   Dim book = ExcelSubs.ExcelApplication.Workbooks.Open(file)
                   ws = book.Worksheets(1)
                   For n = 2 To c.OB_Dgv.RowCount
                       Select Case ws.Cells(n, 1).Value & ""
                           Case "1000000" : ws.Cells(n, 5).Value = 50
                           Case "1020000" : ws.Cells(n, 5).Value = 1000
                           Case "1020001" : ws.Cells(n, 5).Value = -200
                           Case "3000000" : ws.Cells(n, 5).Value = 2350
                       End Select
                   Next
                   book.SaveAs(folder & "/balances2.xls")
                   c.OBUploadPath_Txt.Text = folder & "/balances2.xls"
                   c.OBUpload_Btm.PerformClick()
                   Dim total = Function(id As String) c.OB_Dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value & "" = id).Cells(2).Value
                   ' Group 100 = 50 + 1500 = 1550, group 102 = 1000 - 200 = 800, and group 1 =
                   ' 1550 + 800 = 2350. That equals the 2350 on account 3000000, so the check
                   ' reads 0.00.
                   Assert.Equal({"1,550.00", "800.00", "2,350.00", "0.00"}, {total("100"), total("102"), total("1"), c.BSCheck_Lbl.Text})
                   ' A balance too large to add up (over 7.9E+28) must not leave the check balanced on the other totals.
                   For n = 2 To c.OB_Dgv.RowCount
                       ' 1.0E+29 is above the Decimal maximum. Account 3000000 is set to 850,
                       ' which is 50 + 800, the other totals, so dropping the large value would
                       ' leave the check at 0.00.
                       If ws.Cells(n, 1).Value & "" = "1000001" Then ws.Cells(n, 5).Value = 1.0E+29
                       If ws.Cells(n, 1).Value & "" = "3000000" Then ws.Cells(n, 5).Value = 850
                   Next
                   book.SaveAs(folder & "/balances3.xls")
                   c.OBUploadPath_Txt.Text = folder & "/balances3.xls"
                   c.OBUpload_Btm.PerformClick()
                   Assert.NotEqual("0.00", c.BSCheck_Lbl.Text)
               End Sub)
    End Sub

    ''' <summary>A sheet cell of a saved workbook, read as Excel shows it.</summary>
    Private Shared Function SavedCell(ByVal file As String, ByVal r As Integer, ByVal c As Integer) As Object
        ' Opens the saved file in a new Excel application each time, independent of
        ' ExcelSubs.ExcelWorkbook.
        Return New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(file).Worksheets(1).Cells(r, c).Value
    End Function

    <Fact>
    Public Sub SalesOrderAndInvoiceGoToExcelAndPdfInTheOptionsFolders()
        UI.Run(Sub()
                   Dim folder = TestProgram.StartWithDatabase()
                   TestSetup.SetUpFiscalYear("January", Today.Year)
                   ' The values fill the ? placeholders in order.
                   TestProgram.Execute("INSERT INTO COA (Acc_ID, Account, Acc_Desc, Type, Profile, Parent, ParentName, Level, Stat_Type, Cat, Status, Tag) VALUES (?, ?, ?, 'Account', 'User', '10100', 'Customers', 3, 'Balance Sheet', 'Asset', 'Open', 'Customer')", "10100000", "Acme", "Acme")
                   TestProgram.Execute("INSERT INTO Customers_Details (Acc_ID, Customer_ID, CustCompanyName, CustStreet, CustCity, CustZipCode, CustCountry, CustPhoneNo, CustFaxNo) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)", "10100000", "C-1", "Acme Ltd", "1 Main St", "Town", "1000", "Land", "555", "")
                   ' Options: orders and invoices are saved in folders the user picks.
                   Forms.Control_Frm.Close()
                   Forms.Main_Frm.Control_Btm.PerformClick()
                   Dim c = Forms.Control_Frm
                   c.Options_Btm.PerformClick()
                   ' Each entry holds a folder name, its Browse button and its checkbox. The
                   ' folder is created first because the dialog's SelectedPath is preset to it.
                   For Each pick In {New Object() {"orders", c.SOBrowse_Btm, c.SOSaveFolder_Chx}, New Object() {"invoices", c.SIBrowse_Btm, c.SISaveFolder_Chx}}
                       IO.Directory.CreateDirectory(folder & "/" & pick(0))
                       c.FolderBrowserDialog1.SelectedPath = folder & "/" & pick(0)
                       SetupTests.AnswerNextDialog()
                       CType(pick(1), Button).PerformClick()
                       CType(pick(2), CheckBox).Checked = True
                   Next
                   Assert.Equal(folder & "/orders", c.SOFolder_Txt.Text)
                   Assert.Equal(folder & "/invoices", c.SIFolder_Txt.Text)

                   Forms.Main_Frm.SO_Btm.PerformClick()
                   Dim so = Forms.SO_Frm
                   UI.Pump()
                   so.New_Btm.PerformClick()
                   so.Customer_Cbx.SelectedItem = "Acme"
                   ' With quantity 2 and price 10, the sheet shows a line total of 20 at row 18,
                   ' column 6.
                   so.DG_Entry.Rows.Add(2, "Widget", 10D)
                   so.DG_Entry.Rows.Add(3, "Gadget", 5D)
                   so.Validate_Btm.PerformClick()
                   so.Save_Btm.PerformClick()
                   UI.Pump()
                   so.ExportToExcel_Btm.PerformClick()
                   so.ExportToPdf_Btm.PerformClick()
                   Dim xls = folder & "/orders/Order - " & so.TransID_Txt.Text & ".xls"
                   ' Template cells: title at A1, company at row 9, column 2, lines starting at
                   ' row 18, total at row 41, column 6.
                   Assert.Equal({"SALES ORDER", "Acme Ltd", "Widget", "Gadget", so.Total_Lbl.Text}, {SavedCell(xls, 1, 1), SavedCell(xls, 9, 2), SavedCell(xls, 18, 2), SavedCell(xls, 19, 2), SavedCell(xls, 41, 6)})
                   Assert.Equal(20.0, SavedCell(xls, 18, 6))
                   Dim pdf = IO.File.ReadAllText(folder & "/orders/Order - " & so.TransID_Txt.Text & ".pdf")
                   Assert.StartsWith("%PDF", pdf)
                   Assert.Contains("(Gadget)", pdf)

                   so.CreateInv_Btm.PerformClick()
                   Dim si = Forms.SI_Frm
                   si.InvoiceNo_Txt.Text = "5001"
                   si.Validate_Btm.PerformClick()
                   si.Save_Btm.PerformClick()
                   si.ExportToExcel_Btm.PerformClick()
                   si.ExportToPdf_Btm.PerformClick()
                   xls = folder & "/invoices/Invoice - " & si.TransID_Txt.Text & ".xls"
                   ' The invoice number typed above shows up at row 4, column 6.
                   Assert.Equal({"INVOICE", "Acme Ltd", "5001", "Widget", si.Total_Lbl.Text}, {SavedCell(xls, 1, 1), SavedCell(xls, 9, 2), SavedCell(xls, 4, 6), SavedCell(xls, 18, 2), SavedCell(xls, 41, 6)})
                   pdf = IO.File.ReadAllText(folder & "/invoices/Invoice - " & si.TransID_Txt.Text & ".pdf")
                   Assert.Contains("(Gadget)", pdf)

                   ' With 22 lines, one more than the template holds, the totals follow the last line.
                   si.Close()
                   so.New_Btm.PerformClick()
                   so.Customer_Cbx.SelectedItem = "Acme"
                   ' Part i has quantity 1 and price i, so the 22nd line totals 22.
                   For i = 1 To 22
                       so.DG_Entry.Rows.Add(1, "Part " & i, CDec(i))
                   Next
                   so.Validate_Btm.PerformClick()
                   so.Save_Btm.PerformClick()
                   so.ExportToExcel_Btm.PerformClick()
                   xls = folder & "/orders/Order - " & so.TransID_Txt.Text & ".xls"
                   ' The lines fill rows 18 to 39, so each total row moves down by one (total at
                   ' 42 rather than 41).
                   Assert.Equal({22.0, so.Subtotal_Lbl.Text, so.Total_Lbl.Text}, {SavedCell(xls, 39, 6), SavedCell(xls, 40, 6), SavedCell(xls, 42, 6)})
                   so.CreateInv_Btm.PerformClick()
                   si = Forms.SI_Frm
                   si.InvoiceNo_Txt.Text = "5002"
                   si.Validate_Btm.PerformClick()
                   si.Save_Btm.PerformClick()
                   si.ExportToExcel_Btm.PerformClick()
                   xls = folder & "/invoices/Invoice - " & si.TransID_Txt.Text & ".xls"
                   Assert.Equal({22.0, si.Subtotal_Lbl.Text, si.Total_Lbl.Text}, {SavedCell(xls, 39, 6), SavedCell(xls, 40, 6), SavedCell(xls, 42, 6)})
               End Sub)
    End Sub

    <Fact>
    Public Sub ChartOfAccountsAndCustomerAccountsExportToExcel()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   TestProgram.Execute("INSERT INTO COA (Acc_ID, Account, Acc_Desc, Type, Profile, Parent, ParentName, Level, LevelA, Level0, Level1, Level2, Level3, Stat_Type, Cat, Status, Tag) VALUES (?, ?, ?, 'Account', 'User', '10100', 'Customers', 3, 0, 0, 1, 0, 0, 'Balance Sheet', 'Asset', 'Open', 'Customer')", "10100000", "Acme", "Acme")
                   TestProgram.Execute("INSERT INTO Customers_Details (Acc_ID, Customer_ID, CustCompanyName, CustCity) VALUES (?, ?, ?, ?)", "10100000", "C-1", "Acme Ltd", "Town")
                   Forms.Main_Frm.Control_Btm.PerformClick()
                   Dim c = Forms.Control_Frm
                   c.Tools_Btm.PerformClick()
                   c.Accounts_Btm.PerformClick()
                   c.COA_Btm.PerformClick()
                   UI.Pump()
                   c.ExportToExcel_Btm.PerformClick()
                   ' Both the row-1 headers and their bold font are checked.
                   Assert.Equal({"Level1", "ID", "Name", "Date Created"}, {Cell(1, 1), Cell(1, 5), Cell(1, 6), Cell(1, 13)})
                   Assert.True(ExcelSubs.ExcelWorkbook.Worksheets(1).Cells(1, 13).Font.Bold)
                   ' Column 11 is read through CStr, so its value compares as text.
                   Assert.Equal({"1-Assets", "1", "Assets", "1"}, {Cell(2, 1), Cell(2, 5), Cell(2, 6), CStr(Cell(2, 11))})
                   Assert.Equal({"100-Cash and Cash Equivalents", "1000000-Cash on Hand"}, {Cell(3, 2), Cell(4, 3)})

                   c.Customer_Btm.PerformClick()
                   UI.Pump()
                   c.AccCustExportToExcel_Btm.PerformClick()
                   ' The customer sheet puts the account ID in column 1 and the company name in
                   ' column 7.
                   Assert.Equal({"Account ID", "Company Name"}, {Cell(1, 1), Cell(1, 7)})
                   Assert.Equal({"10100000", "Acme", "Customers", "C-1", "Acme Ltd", "Town"}, {Cell(2, 1), Cell(2, 2), Cell(2, 4), Cell(2, 6), Cell(2, 7), Cell(2, 9)})
               End Sub)
    End Sub

    <Fact>
    Public Sub ReportGridExportsItsVisibleColumnsAndRows()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   TestSetup.SetUpFiscalYear("January", Today.Year)
                   Forms.Main_Frm.ProfitAndLoss_Btm.PerformClick()
                   Dim pl = Forms.ProfitAndLoss_Frm
                   UI.Pump()
                   pl.Run_Btm.PerformClick()
                   UI.Pump()
                   pl.ExportToExcel_Btm.PerformClick()
                   ' Row 1 holds the headers of the grid's visible columns, in bold; grid row r is sheet row r + 2.
                   Dim g = pl.DG_Report
                   ' Only visible columns are exported, so sheet column i + 1 maps to the i-th
                   ' visible column, not the grid index.
                   Dim shown = g.Columns.Cast(Of DataGridViewColumn).Where(Function(k) k.Visible).ToList()
                   Assert.True(g.Rows.Count > 2)
                   For i = 0 To shown.Count - 1
                       Assert.Equal(shown(i).HeaderText, Cell(1, i + 1) & "")
                       For r = 0 To g.Rows.Count - 1
                           ' Both sides have "" appended, so empty and Nothing cells compare
                           ' equal.
                           Assert.Equal(g(shown(i).Index, r).Value & "", Cell(r + 2, i + 1) & "")
                       Next
                   Next
                   Assert.True(ExcelSubs.ExcelWorkbook.Worksheets(1).Cells(1, 2).Font.Bold)
                   Assert.Equal("Revenue", Cell(2, 1))
               End Sub)
    End Sub
End Class
