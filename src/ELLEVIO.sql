-- Blank ELLEVIO.mdb: the tables the program reads and writes, and the rows a fresh database holds.
-- Built into SQLite by the build (sqlite3 ELLEVIO.mdb < ELLEVIO.sql). Declared types are read by
-- the ADODB stand-in: TEXT (Jet Text/Memo), LONG, SHORT, CURRENCY, DOUBLE, DATETIME, YESNO.

CREATE TABLE Balances (Acc_ID TEXT COLLATE NOCASE, FiscalYear TEXT COLLATE NOCASE, OB CURRENCY,
  Period1 CURRENCY, Period2 CURRENCY, Period3 CURRENCY, Period4 CURRENCY, Period5 CURRENCY, Period6 CURRENCY,
  Period7 CURRENCY, Period8 CURRENCY, Period9 CURRENCY, Period10 CURRENCY, Period11 CURRENCY, Period12 CURRENCY);

CREATE TABLE COA (Acc_ID TEXT COLLATE NOCASE, Account TEXT COLLATE NOCASE, Acc_Desc TEXT COLLATE NOCASE,
  Level LONG, LevelA LONG, Level0 LONG, Level1 LONG, Level2 LONG, Level3 LONG, "Index" LONG,
  Parent TEXT COLLATE NOCASE, ParentName TEXT COLLATE NOCASE, Type TEXT COLLATE NOCASE, Profile TEXT COLLATE NOCASE,
  Stat_Type TEXT COLLATE NOCASE, Cat TEXT COLLATE NOCASE, Status TEXT COLLATE NOCASE, Date_Opened DATETIME,
  Tag TEXT COLLATE NOCASE);

CREATE TABLE Customers_Details (Acc_ID TEXT COLLATE NOCASE, Customer_ID TEXT COLLATE NOCASE,
  CustCompanyName TEXT COLLATE NOCASE, CustStreet TEXT COLLATE NOCASE, CustCity TEXT COLLATE NOCASE,
  CustZipCode TEXT COLLATE NOCASE, CustCountry TEXT COLLATE NOCASE, CustPhoneNo TEXT COLLATE NOCASE,
  CustFaxNo TEXT COLLATE NOCASE);

CREATE TABLE FiscalYears (FY TEXT COLLATE NOCASE, Status TEXT COLLATE NOCASE, FirstDayinFY DATETIME,
  LastDayinFY DATETIME, OB_CF TEXT COLLATE NOCASE, OB_Refresh TEXT COLLATE NOCASE);

CREATE TABLE GE (Trans_ID TEXT COLLATE NOCASE, Trans_No LONG, Trans_Date DATETIME, Fiscal_Year TEXT COLLATE NOCASE,
  Trans_Desc TEXT COLLATE NOCASE, Trans_Type TEXT COLLATE NOCASE, Invoice_No TEXT COLLATE NOCASE,
  InvoiceDue_Date DATETIME, Check_No TEXT COLLATE NOCASE, CheckDue_Date DATETIME);

CREATE TABLE GL (Acc_ID TEXT COLLATE NOCASE, Trans_Type TEXT COLLATE NOCASE, Trans_ID TEXT COLLATE NOCASE,
  Description TEXT COLLATE NOCASE, Trans_Date DATETIME, Fiscal_Year TEXT COLLATE NOCASE, TransMonth LONG,
  Debit CURRENCY, Credit CURRENCY, Line_Desc TEXT COLLATE NOCASE, Line_Position LONG, DrCr TEXT COLLATE NOCASE,
  Tax_Position LONG);

CREATE TABLE Help_Index (FormName TEXT COLLATE NOCASE, Keywords TEXT COLLATE NOCASE, Topic TEXT COLLATE NOCASE,
  Description TEXT COLLATE NOCASE, Type TEXT COLLATE NOCASE, TopicOrder LONG, Category TEXT COLLATE NOCASE,
  Subcategory TEXT COLLATE NOCASE, URL TEXT COLLATE NOCASE, LineOrder LONG);

CREATE TABLE InitialSettings (CompanyName TEXT COLLATE NOCASE, CompanyStreet TEXT COLLATE NOCASE,
  CompanyCity TEXT COLLATE NOCASE, CompanyZipCode TEXT COLLATE NOCASE, CompanyCountry TEXT COLLATE NOCASE,
  CompanyPhoneNo TEXT COLLATE NOCASE, CompanyFaxNo TEXT COLLATE NOCASE, CompanyEmail TEXT COLLATE NOCASE,
  CompanyWebsite TEXT COLLATE NOCASE, CompanySet YESNO, COASet YESNO, OBSet YESNO, OBMth TEXT COLLATE NOCASE,
  OBYear TEXT COLLATE NOCASE, OBFirstDay DATETIME, AccountsSet YESNO, FYSet YESNO, TaxRate CURRENCY);

CREATE TABLE JE_Entries (Trans_ID LONG, Trans_Date DATETIME, Trans_Description TEXT COLLATE NOCASE);

CREATE TABLE Movements (Acc_ID TEXT COLLATE NOCASE, FiscalYear TEXT COLLATE NOCASE, OB CURRENCY,
  Period1 CURRENCY, Period2 CURRENCY, Period3 CURRENCY, Period4 CURRENCY, Period5 CURRENCY, Period6 CURRENCY,
  Period7 CURRENCY, Period8 CURRENCY, Period9 CURRENCY, Period10 CURRENCY, Period11 CURRENCY, Period12 CURRENCY);

-- Due_Date is a date here (the old dataset says text): the code writes dates into it, reads it
-- into a DateTimePicker and compares it with #date# literals.
CREATE TABLE RC (Trans_ID TEXT COLLATE NOCASE, Trans_No LONG, Trans_Date DATETIME, Fiscal_Year TEXT COLLATE NOCASE,
  Trans_Desc TEXT COLLATE NOCASE, ReceiptType TEXT COLLATE NOCASE, RC_No TEXT COLLATE NOCASE, RC_Date DATETIME,
  CheckNo TEXT COLLATE NOCASE, CustomerBank TEXT COLLATE NOCASE, Due_Date DATETIME, Status TEXT COLLATE NOCASE,
  Amount CURRENCY, CustomerAcc_ID TEXT COLLATE NOCASE, CashAcc_ID TEXT COLLATE NOCASE);

CREATE TABLE RC_Details (Trans_ID TEXT COLLATE NOCASE, Trans_Date DATETIME, Fiscal_Year TEXT COLLATE NOCASE,
  Inv_Trans_ID TEXT COLLATE NOCASE, Balance CURRENCY, AmtReceived CURRENCY, Line_Index LONG);

CREATE TABLE Settings (UserName TEXT COLLATE NOCASE, Name TEXT COLLATE NOCASE, TBoolean YESNO,
  TString TEXT COLLATE NOCASE, TInteger LONG, TDecimal CURRENCY, Type TEXT COLLATE NOCASE);

CREATE TABLE SI (Trans_ID TEXT COLLATE NOCASE, Trans_No LONG, Trans_Date DATETIME, Fiscal_Year TEXT COLLATE NOCASE,
  Trans_Desc TEXT COLLATE NOCASE, SO_ID TEXT COLLATE NOCASE, SI_No TEXT COLLATE NOCASE, SI_Date DATETIME,
  Customer_ID TEXT COLLATE NOCASE, CustomerAcc TEXT COLLATE NOCASE, SalesAcc TEXT COLLATE NOCASE,
  SalesAcc_ID TEXT COLLATE NOCASE, Salesperson TEXT COLLATE NOCASE, Job TEXT COLLATE NOCASE,
  Payment_Terms TEXT COLLATE NOCASE, Due_Date DATETIME, Subtotal CURRENCY, Tax CURRENCY, Total CURRENCY,
  Status TEXT COLLATE NOCASE, AmtPaid CURRENCY, CustomerAcc_ID TEXT COLLATE NOCASE);

CREATE TABLE SI_Details (Trans_ID TEXT COLLATE NOCASE, Fiscal_Year TEXT COLLATE NOCASE, Item TEXT COLLATE NOCASE,
  Item_Desc TEXT COLLATE NOCASE, Qty SHORT, Unit_Price CURRENCY, Item_Total CURRENCY, Line_Index LONG);

CREATE TABLE SO (Trans_ID TEXT COLLATE NOCASE, Trans_No LONG, Trans_Date DATETIME, Fiscal_Year TEXT COLLATE NOCASE,
  Trans_Desc TEXT COLLATE NOCASE, SO_No TEXT COLLATE NOCASE, SO_Date DATETIME, Customer_ID TEXT COLLATE NOCASE,
  CustomerAcc TEXT COLLATE NOCASE, SalesAcc TEXT COLLATE NOCASE, Salesperson TEXT COLLATE NOCASE,
  Job TEXT COLLATE NOCASE, Payment_Terms TEXT COLLATE NOCASE, Due_Date DATETIME, Subtotal CURRENCY, Tax CURRENCY,
  Total CURRENCY, Status TEXT COLLATE NOCASE, CustomerAcc_ID TEXT COLLATE NOCASE, SalesAcc_ID TEXT COLLATE NOCASE);

CREATE TABLE SO_Details (Trans_ID TEXT COLLATE NOCASE, Fiscal_Year TEXT COLLATE NOCASE, Item TEXT COLLATE NOCASE,
  Item_Desc TEXT COLLATE NOCASE, Qty SHORT, Unit_Price CURRENCY, Item_Total CURRENCY, Line_Index LONG);

CREATE TABLE TimePeriod ("Index" LONG, Mth TEXT COLLATE NOCASE, MthNo LONG, Quarter TEXT COLLATE NOCASE,
  H1_H2 TEXT COLLATE NOCASE);

CREATE TABLE Transactions (Trans_ID TEXT COLLATE NOCASE, Trans_No LONG, Fiscal_Year TEXT COLLATE NOCASE,
  Type TEXT COLLATE NOCASE, Date_Created DATETIME, Created_By TEXT COLLATE NOCASE, Trans_Date DATETIME,
  Amount CURRENCY, Trans_Desc TEXT COLLATE NOCASE, Last_Updated DATETIME, Origin TEXT COLLATE NOCASE);

CREATE TABLE TV (Expiration DATETIME);

-- One row, only ever updated. The flags are read without a NULL check.
INSERT INTO InitialSettings (CompanySet, COASet, OBSet, AccountsSet, FYSet, TaxRate) VALUES (0, 0, 0, 0, 0, 0);

-- Preferences of the 'Default' user, copied for each new user (Settings.GetSettings). Colours are
-- ARGB integers: Navy, SteelBlue, LightSteelBlue, White and Khaki backgrounds.
INSERT INTO Settings (UserName, Name, Type, TBoolean) VALUES
  ('Default', 'ExcludeZeros', 'Boolean', 0), ('Default', 'AutoRefresh', 'Boolean', 1),
  ('Default', 'ShowAsCurr', 'Boolean', 0), ('Default', 'Enable3D', 'Boolean', 0),
  ('Default', 'VersionUpdate', 'Boolean', 0), ('Default', 'Statusbar', 'Boolean', 1),
  ('Default', 'Toolbar', 'Boolean', 1), ('Default', 'ShowInfo', 'Boolean', 1),
  ('Default', 'AutoOrderNo', 'Boolean', 1), ('Default', 'AutoInvoiceNo', 'Boolean', 1),
  ('Default', 'SaveInSOFolder', 'Boolean', 0), ('Default', 'SaveInSIFolder', 'Boolean', 0);
INSERT INTO Settings (UserName, Name, Type, TInteger) VALUES
  ('Default', 'Decimals', 'Integer', 2), ('Default', 'ExpandLevel', 'Integer', 4),
  ('Default', 'Level1Color', 'Integer', -16777088), ('Default', 'Level1FontColor', 'Integer', -1),
  ('Default', 'Level2Color', 'Integer', -12156236), ('Default', 'Level2FontColor', 'Integer', -1),
  ('Default', 'Level3Color', 'Integer', -5192482), ('Default', 'Level3FontColor', 'Integer', -16777216),
  ('Default', 'Level4Color', 'Integer', -1), ('Default', 'Level4FontColor', 'Integer', -16777216),
  ('Default', 'PLCalcColor', 'Integer', -989556), ('Default', 'PLCalcFontColor', 'Integer', -16777216);
INSERT INTO Settings (UserName, Name, Type, TString) VALUES
  ('Default', 'UseCurrMthAs', 'String', ''), ('Default', 'ReportNumAlignment', 'String', 'Right'),
  ('Default', 'SOFolder', 'String', ''), ('Default', 'SIFolder', 'String', ''),
  ('Default', 'ChartType', 'String', 'RangeColumn');

-- The 12 fiscal periods. Mth stays NULL until the fiscal year settings are saved, which also
-- rewrites MthNo from the chosen first month (here the calendar year).
INSERT INTO TimePeriod ("Index", Mth, MthNo, Quarter, H1_H2) VALUES
  (1, NULL, 1, 'Q1', 'H1'), (2, NULL, 2, 'Q1', 'H1'), (3, NULL, 3, 'Q1', 'H1'),
  (4, NULL, 4, 'Q2', 'H1'), (5, NULL, 5, 'Q2', 'H1'), (6, NULL, 6, 'Q2', 'H1'),
  (7, NULL, 7, 'Q3', 'H2'), (8, NULL, 8, 'Q3', 'H2'), (9, NULL, 9, 'Q3', 'H2'),
  (10, NULL, 10, 'Q4', 'H2'), (11, NULL, 11, 'Q4', 'H2'), (12, NULL, 12, 'Q4', 'H2');

-- Base chart of accounts, numbered as the program numbers new entries: level 0 has one digit;
-- a level-1 group is parent*100+Index; under it a group is parent*100+Index and an account
-- parent*10000+Index (one Index sequence); a level-3 account is parent*1000+Index. Level0..Level3
-- hold the position among siblings, LevelA is 0 for Balance Sheet and 1 for Profit & Loss.
-- Profit & Loss prefixes: 5 sales, 4 cost of sales, 6 expenses, 7 income taxes (deducted after
-- Net Income Before Tax). Tag names the role an account plays in the guided entry's account lists
-- (GE_Frm.15.vb); a new account takes its group's tag.
INSERT INTO COA (Acc_ID, Account, Acc_Desc, Type, Profile, Parent, ParentName, Level, LevelA, Level0, Level1, Level2, Level3, "Index", Stat_Type, Cat, Status, Date_Opened, Tag) VALUES
  ('1', 'Assets', 'Assets', 'Group', 'System', '', NULL, 0, 0, 0, 0, 0, 0, 0, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', ''),
  ('100', 'Cash and Cash Equivalents', 'Cash and bank accounts', 'Group', 'System', '1', 'Assets', 1, 0, 0, 0, 0, 0, 0, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Cash'),
  ('1000000', 'Cash on Hand', 'Petty cash', 'Account', 'System', '100', 'Cash and Cash Equivalents', 2, 0, 0, 0, 0, 0, 0, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Cash'),
  ('1000001', 'Bank', 'Main bank account', 'Account', 'User', '100', 'Cash and Cash Equivalents', 2, 0, 0, 0, 1, 0, 1, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Cash'),
  ('101', 'Accounts Receivable', 'Customer accounts', 'Group', 'System', '1', 'Assets', 1, 0, 0, 1, 0, 0, 1, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Customer'),
  ('10100', 'Customers', 'Customer group', 'Group', 'User', '101', 'Accounts Receivable', 2, 0, 0, 1, 0, 0, 0, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Customer'),
  ('102', 'Fixed Assets', 'Property and equipment', 'Group', 'User', '1', 'Assets', 1, 0, 0, 2, 0, 0, 2, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Acc Dep'),
  ('1020000', 'Equipment', 'Office equipment', 'Account', 'User', '102', 'Fixed Assets', 2, 0, 0, 2, 0, 0, 0, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Acc Dep'),
  ('1020001', 'Accumulated Depreciation', 'Depreciation charged on fixed assets', 'Account', 'User', '102', 'Fixed Assets', 2, 0, 0, 2, 1, 0, 1, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Acc Dep'),
  ('103', 'Prepayments', 'Expenses paid in advance', 'Group', 'User', '1', 'Assets', 1, 0, 0, 3, 0, 0, 3, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Prepaid'),
  ('1030000', 'Prepaid Expenses', 'Expenses of later periods paid now', 'Account', 'User', '103', 'Prepayments', 2, 0, 0, 3, 0, 0, 0, 'Balance Sheet', 'Asset', 'Open', '2015-01-01 00:00:00', 'Prepaid'),
  ('2', 'Liabilities', 'Liabilities', 'Group', 'System', '', NULL, 0, 0, 1, 0, 0, 0, 1, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', ''),
  ('200', 'Accounts Payable', 'Amounts owed to suppliers', 'Group', 'User', '2', 'Liabilities', 1, 0, 1, 0, 0, 0, 0, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'Vendor'),
  ('2000000', 'Suppliers', 'Trade payables', 'Account', 'User', '200', 'Accounts Payable', 2, 0, 1, 0, 0, 0, 0, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'Vendor'),
  ('201', 'Accrued Liabilities', 'Accruals', 'Group', 'User', '2', 'Liabilities', 1, 0, 1, 1, 0, 0, 1, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'Payable'),
  ('2010000', 'Wages Payable', 'Salaries owed', 'Account', 'User', '201', 'Accrued Liabilities', 2, 0, 1, 1, 0, 0, 0, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'Payable'),
  ('202', 'Loans', 'Borrowings', 'Group', 'User', '2', 'Liabilities', 1, 0, 1, 2, 0, 0, 2, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', ''),
  ('2020000', 'Bank Loans', 'Bank borrowings', 'Account', 'User', '202', 'Loans', 2, 0, 1, 2, 0, 0, 0, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', ''),
  ('203', 'Taxes Payable', 'Taxes owed', 'Group', 'System', '2', 'Liabilities', 1, 0, 1, 3, 0, 0, 3, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'Taxes Payable'),
  ('2030000', 'Withholding Taxes Payable', 'Taxes withheld on receipts', 'Account', 'System', '203', 'Taxes Payable', 2, 0, 1, 3, 0, 0, 0, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'Taxes Payable'),
  ('2030001', 'Income Tax Payable', 'Income tax owed', 'Account', 'User', '203', 'Taxes Payable', 2, 0, 1, 3, 1, 0, 1, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'Taxes Payable'),
  ('2030002', 'Sales Order Tax', 'Tax on sales orders', 'Account', 'System', '203', 'Taxes Payable', 2, 0, 1, 3, 2, 0, 2, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'Taxes Payable'),
  ('2030003', 'Sales Tax Payable', 'Tax on sales invoices', 'Account', 'System', '203', 'Taxes Payable', 2, 0, 1, 3, 3, 0, 3, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'Taxes Payable'),
  ('204', 'Shareholders', 'Amounts owed to shareholders', 'Group', 'User', '2', 'Liabilities', 1, 0, 1, 4, 0, 0, 4, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'S.H.'),
  ('2040000', 'Due to Shareholders', 'Expenses paid by shareholders', 'Account', 'User', '204', 'Shareholders', 2, 0, 1, 4, 0, 0, 0, 'Balance Sheet', 'Liability', 'Open', '2015-01-01 00:00:00', 'S.H.'),
  ('3', 'Equity', 'Equity', 'Group', 'System', '', NULL, 0, 0, 2, 0, 0, 0, 2, 'Balance Sheet', 'Equity', 'Open', '2015-01-01 00:00:00', ''),
  ('300', 'Capital', 'Share capital', 'Group', 'User', '3', 'Equity', 1, 0, 2, 0, 0, 0, 0, 'Balance Sheet', 'Equity', 'Open', '2015-01-01 00:00:00', ''),
  ('3000000', 'Paid-in Capital', 'Capital paid by shareholders', 'Account', 'User', '300', 'Capital', 2, 0, 2, 0, 0, 0, 0, 'Balance Sheet', 'Equity', 'Open', '2015-01-01 00:00:00', ''),
  ('301', 'Earnings', 'Accumulated results', 'Group', 'System', '3', 'Equity', 1, 0, 2, 1, 0, 0, 1, 'Balance Sheet', 'Equity', 'Open', '2015-01-01 00:00:00', ''),
  ('3010000', 'Retained Earnings', 'Results of past years', 'Account', 'System', '301', 'Earnings', 2, 0, 2, 1, 0, 0, 0, 'Balance Sheet', 'Equity', 'Open', '2015-01-01 00:00:00', ''),
  ('3010001', 'Current Year Earnings', 'Profit or loss of the year', 'Account', 'System', '301', 'Earnings', 2, 0, 2, 1, 1, 0, 1, 'Balance Sheet', 'Equity', 'Open', '2015-01-01 00:00:00', ''),
  ('5', 'Revenue', 'Revenue', 'Group', 'System', '', NULL, 0, 1, 0, 0, 0, 0, 0, 'Profit & Loss', 'Revenue', 'Open', '2015-01-01 00:00:00', ''),
  ('500', 'Sales Revenue', 'Revenue from sales', 'Group', 'User', '5', 'Revenue', 1, 1, 0, 0, 0, 0, 0, 'Profit & Loss', 'Revenue', 'Open', '2015-01-01 00:00:00', ''),
  ('5000000', 'Sales of Goods', 'Product sales', 'Account', 'User', '500', 'Sales Revenue', 2, 1, 0, 0, 0, 0, 0, 'Profit & Loss', 'Revenue', 'Open', '2015-01-01 00:00:00', ''),
  ('5000001', 'Sales of Services', 'Service sales', 'Account', 'User', '500', 'Sales Revenue', 2, 1, 0, 0, 1, 0, 1, 'Profit & Loss', 'Revenue', 'Open', '2015-01-01 00:00:00', ''),
  ('4', 'Cost of Sales', 'Cost of Sales', 'Group', 'System', '', NULL, 0, 1, 1, 0, 0, 0, 1, 'Profit & Loss', 'Cost', 'Open', '2015-01-01 00:00:00', ''),
  ('400', 'Cost of Goods Sold', 'Direct costs', 'Group', 'User', '4', 'Cost of Sales', 1, 1, 1, 0, 0, 0, 0, 'Profit & Loss', 'Cost', 'Open', '2015-01-01 00:00:00', ''),
  ('4000000', 'Purchases', 'Goods bought for resale', 'Account', 'User', '400', 'Cost of Goods Sold', 2, 1, 1, 0, 0, 0, 0, 'Profit & Loss', 'Cost', 'Open', '2015-01-01 00:00:00', ''),
  ('6', 'Expenses', 'Expenses', 'Group', 'System', '', NULL, 0, 1, 2, 0, 0, 0, 2, 'Profit & Loss', 'Expense', 'Open', '2015-01-01 00:00:00', ''),
  ('600', 'Operating Expenses', 'General and administrative expenses', 'Group', 'User', '6', 'Expenses', 1, 1, 2, 0, 0, 0, 0, 'Profit & Loss', 'Expense', 'Open', '2015-01-01 00:00:00', ''),
  ('6000000', 'Salaries and Wages', 'Staff costs', 'Account', 'User', '600', 'Operating Expenses', 2, 1, 2, 0, 0, 0, 0, 'Profit & Loss', 'Expense', 'Open', '2015-01-01 00:00:00', 'Wages'),
  ('6000001', 'Rent', 'Office rent', 'Account', 'User', '600', 'Operating Expenses', 2, 1, 2, 0, 1, 0, 1, 'Profit & Loss', 'Expense', 'Open', '2015-01-01 00:00:00', ''),
  ('6000002', 'Utilities', 'Electricity, water and telephone', 'Account', 'User', '600', 'Operating Expenses', 2, 1, 2, 0, 2, 0, 2, 'Profit & Loss', 'Expense', 'Open', '2015-01-01 00:00:00', ''),
  ('6000003', 'Depreciation', 'Depreciation of fixed assets', 'Account', 'User', '600', 'Operating Expenses', 2, 1, 2, 0, 3, 0, 3, 'Profit & Loss', 'Expense', 'Open', '2015-01-01 00:00:00', 'Dep'),
  ('7', 'Income Taxes', 'Income Taxes', 'Group', 'System', '', NULL, 0, 1, 3, 0, 0, 0, 3, 'Profit & Loss', 'Tax', 'Open', '2015-01-01 00:00:00', ''),
  ('700', 'Income Tax Expense', 'Taxes on profit', 'Group', 'User', '7', 'Income Taxes', 1, 1, 3, 0, 0, 0, 0, 'Profit & Loss', 'Tax', 'Open', '2015-01-01 00:00:00', 'Tax'),
  ('7000000', 'Income Tax', 'Income tax of the year', 'Account', 'User', '700', 'Income Tax Expense', 2, 1, 3, 0, 0, 0, 0, 'Profit & Loss', 'Tax', 'Open', '2015-01-01 00:00:00', 'Tax');

-- Help topics: 'Main' rows are the categories, 'Sub' rows the topics under them. URL is appended
-- to the product web address.
INSERT INTO Help_Index (Type, Category, Subcategory, Keywords, Topic, URL, LineOrder, TopicOrder) VALUES
  ('Main', 'Getting Started', NULL, NULL, 'Getting Started', '/documentation.html', 1, 1),
  ('Main', 'Chart of Accounts', NULL, NULL, 'Chart of Accounts', '/documentation.html', 2, 2),
  ('Main', 'Transactions', NULL, NULL, 'Transactions', '/documentation.html', 3, 3),
  ('Main', 'Reports', NULL, NULL, 'Reports', '/documentation.html', 4, 4),
  ('Sub', 'Getting Started', 'Database Configuration', 'database folder local network setup', 'Database Configuration', '/documentation.html#database', 1, 1),
  ('Sub', 'Getting Started', 'Company and Fiscal Year', 'company fiscal year months opening balances tax rate', 'Company and Fiscal Year', '/documentation.html#fiscal-year', 2, 2),
  ('Sub', 'Chart of Accounts', 'Accounts and Groups', 'account group create edit delete coa', 'Accounts and Groups', '/documentation.html#accounts', 1, 1),
  ('Sub', 'Chart of Accounts', 'Customers', 'customer receivable import', 'Customers', '/documentation.html#customers', 2, 2),
  ('Sub', 'Transactions', 'Journal Entries', 'journal entry je debit credit', 'Journal Entries', '/documentation.html#journal', 1, 1),
  ('Sub', 'Transactions', 'Sales Orders and Invoices', 'sales order invoice so si', 'Sales Orders and Invoices', '/documentation.html#sales', 2, 2),
  ('Sub', 'Transactions', 'Receipts', 'receipt collection payment rc', 'Receipts', '/documentation.html#receipts', 3, 3),
  ('Sub', 'Reports', 'Financial Statements', 'balance sheet profit loss report statement', 'Financial Statements', '/documentation.html#statements', 1, 1),
  ('Sub', 'Reports', 'Account Statements', 'account customer statement ledger', 'Account Statements', '/documentation.html#account-statements', 2, 2);
