-- Blank SCS_Main.mdb: the expense catalogue searched from the account selection screen
-- (AccountScr2_Frm). Level is 0 for a Category, 1 for a Subcategory and 2 for an Expense;
-- Level1..Level3 number the category, subcategory and expense, for sorting.
CREATE TABLE Exp_M (Account TEXT COLLATE NOCASE, Type TEXT COLLATE NOCASE, Level LONG, Level1 LONG, Level2 LONG,
  Level3 LONG);

INSERT INTO Exp_M (Account, Type, Level, Level1, Level2, Level3) VALUES
  ('Office Expenses', 'Category', 0, 1, 0, 0),
  ('Office Supplies', 'Subcategory', 1, 1, 1, 0),
  ('Printer Paper', 'Expense', 2, 1, 1, 1),
  ('Stationery', 'Expense', 2, 1, 1, 2),
  ('Utilities', 'Subcategory', 1, 1, 2, 0),
  ('Electricity', 'Expense', 2, 1, 2, 1),
  ('Water', 'Expense', 2, 1, 2, 2),
  ('Telephone and Internet', 'Expense', 2, 1, 2, 3),
  ('Travel Expenses', 'Category', 0, 2, 0, 0),
  ('Transportation', 'Subcategory', 1, 2, 1, 0),
  ('Airfare', 'Expense', 2, 2, 1, 1),
  ('Taxi and Car Hire', 'Expense', 2, 2, 1, 2),
  ('Accommodation', 'Subcategory', 1, 2, 2, 0),
  ('Hotels', 'Expense', 2, 2, 2, 1);
