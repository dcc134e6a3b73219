' Builds the DG_Report statement grid from the account tree already listed in DG_Details, filling
' each amount cell with sums read from the Balances or Movements table over an ADODB connection.
' Run first lays out columns from the period options, then adds one report row per Details row
' with indentation and level colours, then queries every amount cell. A column's Name carries the
' period number that becomes a PeriodN field, while summary columns all share the name Predefined
' and are told apart by header text. Report rows are matched to Details rows purely by index, so
' the layout and query loops rely on DG_Report being rebuilt from empty in the same order.
' Calculated rows (level -1) get figures derived from totals of fixed account-ID prefixes instead
' of their own ID.
Imports ADODB

Partial Public Class FinancialStatements_Frm
    Inherits Form

    ''' <summary>
    ''' Rebuilds the whole report each time it is called, replacing any earlier rows and columns;
    ''' reads DG_Details, the period controls and the shared colour and format settings, and writes
    ''' only to DG_Report.
    ''' </summary>
    Public Sub Run()


        ' Any failure jumps to ErrorHandler, which closes whatever ADODB objects are still open
        ' before deciding whether the form can stay open.
        On Error GoTo ErrorHandler

        Dim SQLCommand As String
        Dim SQLCommand1 As String
        Dim FilterCriteria As String
        Dim n As Integer
        Dim i As Integer
        Dim DG_Details_Row As Integer
        Dim Col2Sum As Integer
        Dim SumWhere As String
        Dim p As Integer
        Dim q As Integer
        Dim counter As Integer
        Dim CAccName As String
        Dim TableName As String
        Dim YearTotal As Decimal
        Dim GP As Decimal
        Dim NIBT As Decimal
        Dim NIAT As Decimal
        Dim sales As Decimal
        Dim CostOfSales As Decimal
        Dim Expenses As Decimal
        Dim OtherInc As Decimal
        Dim con As New ADODB.Connection
        Dim SourceCon As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset

        ' Without a fiscal year nothing is built, and the previous report is left untouched
        ' because the grid has not yet been cleared.
        If FiscalYear_Cbx.Text = "" Then
            Exit Sub
        End If

        ' Standard .NET numeric format strings, e.g. Decimals = 2 gives "c2" (currency, 1234.5
        ' shown with the currency symbol and two decimals) or "n2" (1,234.50).
        If ShowAsCurr = True Then
            NumFormat = "c" & Decimals
        Else
            NumFormat = "n" & Decimals
        End If

        ' Rows and columns are both cleared so that report row indexes start at 0 and line up with
        ' DG_Details row indexes in the loops below.
        DG_Report.Rows.Clear()
        DG_Report.Columns.Clear()

        ' Column 0 always holds the account label; every amount column starts at index 1, which is
        ' why the later loops run from 1.
        DG_Report.Columns.Add("Account", "Account")
        DG_Report.Columns("Account").Width = 200
        DG_Report.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG_Report.Columns(0).HeaderCell.Style.BackColor = Color.LightSteelBlue

        ' Month mode: column names are the month numbers themselves, and these names later pick
        ' the PeriodN field to sum.
        If Month_Rbt.Checked Then
            If Month_Cbx.Text <> "" Then
                ' n is the month's position within the fiscal year; e.g. the third month of the
                ' fiscal year gives n = 3.
                n = FYMthNameToNo(Month_Cbx.Text)
                ' With months shown, one column per month from 1 to n is added (named "1".."n"),
                ' so n = 3 yields Account plus three month columns; otherwise only month n
                ' appears, as column index 1.
                If ShowMonths_Chx.Checked Then
                    For counter = 1 To n
                        DG_Report.Columns.Add(counter, FYMthsName(counter))
                        DG_Report.Columns(counter).DefaultCellStyle.Format = NumFormat
                        DG_Report.Columns(counter).HeaderCell.Style.BackColor = Color.LightSteelBlue
                        DG_Report.Columns(counter).SortMode = DataGridViewColumnSortMode.NotSortable
                        If ReportNumAlignment = "Right" Then
                            DG_Report.Columns(counter).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            DG_Report.Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf ReportNumAlignment = "Left" Then
                            DG_Report.Columns(counter).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                            DG_Report.Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        Else
                            DG_Report.Columns(counter).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            DG_Report.Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If
                    Next counter
                Else
                    ' The single column is named n but sits at index 1, which is why its styling
                    ' addresses Columns(1) rather than Columns(n).
                    DG_Report.Columns.Add(n, FYMthsName(n))
                    DG_Report.Columns(1).DefaultCellStyle.Format = NumFormat
                    DG_Report.Columns(1).HeaderCell.Style.BackColor = Color.LightSteelBlue
                    DG_Report.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                    If ReportNumAlignment = "Right" Then
                        DG_Report.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        DG_Report.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf ReportNumAlignment = "Left" Then
                        DG_Report.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        DG_Report.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    Else
                        DG_Report.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        DG_Report.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If
                End If
            Else
            End If
        Else

            ' Predefined mode: each summary column is named "Predefined" with the period label as
            ' header; when months are shown, a numbered column follows for each month in the
            ' range, e.g. Q2 gives Q2, then columns "4", "5" and "6".
            If ShowMonths_Chx.Checked Then
                If Predefined_Cbx.Text = "Q1" Then
                    n = 1
                    DG_Report.Columns.Add("Predefined", "Q1")
                    For counter = 1 To 3
                        DG_Report.Columns.Add(n, FYQ1(n))
                        n = n + 1
                    Next counter
                ElseIf Predefined_Cbx.Text = "Q2" Then
                    n = 4
                    DG_Report.Columns.Add("Predefined", "Q2")
                    For counter = 1 To 3
                        DG_Report.Columns.Add(n, FYQ2(n))
                        n = n + 1
                    Next counter
                ElseIf Predefined_Cbx.Text = "Q3" Then
                    n = 7
                    DG_Report.Columns.Add("Predefined", "Q3")
                    For counter = 1 To 3
                        DG_Report.Columns.Add(n, FYQ3(n))
                        n = n + 1
                    Next counter
                ElseIf Predefined_Cbx.Text = "Q4" Then
                    n = 10
                    DG_Report.Columns.Add("Predefined", "Q4")
                    For counter = 1 To 3
                        DG_Report.Columns.Add(n, FYQ4(n))
                        n = n + 1
                    Next counter
                ElseIf Predefined_Cbx.Text = "H1" Then
                    n = 1
                    DG_Report.Columns.Add("Predefined", "H1")
                    For counter = 1 To 6
                        DG_Report.Columns.Add(n, FYH1(n))
                        n = n + 1
                    Next counter
                ElseIf Predefined_Cbx.Text = "H2" Then
                    n = 7
                    DG_Report.Columns.Add("Predefined", "H2")
                    For counter = 1 To 6
                        DG_Report.Columns.Add(n, FYH2(n))
                        n = n + 1
                    Next counter
                ElseIf Predefined_Cbx.Text = "FY" Then
                    n = 1
                    DG_Report.Columns.Add("Predefined", "FY")
                    For counter = 1 To 12
                        DG_Report.Columns.Add(n, FYMthsName(n))
                        n = n + 1
                    Next counter
                ElseIf Predefined_Cbx.Text = "FY/Quarters" Then
                    ' FY/Quarters places each quarter column just before its first month: FY, Q1,
                    ' 1-3, Q2, 4-6, Q3, 7-9, Q4, 10-12, which is 17 amount columns after Account.
                    n = 1
                    DG_Report.Columns.Add("Predefined", "FY")
                    DG_Report.Columns.Add("Predefined", "Q1")
                    For counter = 1 To 12
                        If counter = 4 Then
                            DG_Report.Columns.Add("Predefined", "Q2")
                        ElseIf counter = 7 Then
                            DG_Report.Columns.Add("Predefined", "Q3")
                        ElseIf counter = 10 Then
                            DG_Report.Columns.Add("Predefined", "Q4")
                        End If
                        DG_Report.Columns.Add(n, FYMthsName(n))
                        n = n + 1
                    Next counter
                End If
            Else
                ' Without months, only the summary columns are added; FY/Quarters then gives FY
                ' plus Q1 to Q4.
                If Predefined_Cbx.Text = "Q1" Then
                    DG_Report.Columns.Add("Predefined", "Q1")
                ElseIf Predefined_Cbx.Text = "Q2" Then
                    DG_Report.Columns.Add("Predefined", "Q2")
                ElseIf Predefined_Cbx.Text = "Q3" Then
                    DG_Report.Columns.Add("Predefined", "Q3")
                ElseIf Predefined_Cbx.Text = "Q4" Then
                    DG_Report.Columns.Add("Predefined", "Q4")
                ElseIf Predefined_Cbx.Text = "H1" Then
                    DG_Report.Columns.Add("Predefined", "H1")
                ElseIf Predefined_Cbx.Text = "H2" Then
                    DG_Report.Columns.Add("Predefined", "H2")
                ElseIf Predefined_Cbx.Text = "FY" Then
                    DG_Report.Columns.Add("Predefined", "FY")
                ElseIf Predefined_Cbx.Text = "FY/Quarters" Then
                    DG_Report.Columns.Add("Predefined", "FY")
                    DG_Report.Columns.Add("Predefined", "Q1")
                    DG_Report.Columns.Add("Predefined", "Q2")
                    DG_Report.Columns.Add("Predefined", "Q3")
                    DG_Report.Columns.Add("Predefined", "Q4")
                End If
            End If
            ' All predefined-mode columns get their styling in one pass here, since they were
            ' added without it above.
            For counter = 1 To DG_Report.ColumnCount - 1
                DG_Report.Columns(counter).DefaultCellStyle.Format = NumFormat
                DG_Report.Columns(counter).SortMode = DataGridViewColumnSortMode.NotSortable
                DG_Report.Columns(counter).HeaderCell.Style.BackColor = Color.LightSteelBlue
                If ReportNumAlignment = "Right" Then
                    DG_Report.Columns(counter).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    DG_Report.Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ElseIf ReportNumAlignment = "Left" Then
                    DG_Report.Columns(counter).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    DG_Report.Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    DG_Report.Columns(counter).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    DG_Report.Columns(counter).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
            Next counter
        End If

        'Copy data from Details into report

        'Fill Columns...

        For DG_Details_Row = 0 To DG_Details.Rows.Count - 1
            ' The optional account ID prefix is built once per row and prepended to the label for
            ' level 0 to 3 rows only; calculated rows keep their bare name so the label checks
            ' further down still match.
            Dim AccID As String
            If ShowAccountID_Chx.Checked Then
                AccID = DG_Details(0, DG_Details_Row).Value & " - "
            Else
                AccID = ""
            End If

            ' One report row is added per Details row, so the new row's index equals
            ' DG_Details_Row.
            DG_Report.Rows.Add()
            ' Group rows get a "-" or "+" marker in the row header, chosen by Details column 7
            ' being "Y" or not.
            If DG_Details(5, DG_Details_Row).Value = "Group" Then
                If DG_Details(7, DG_Details_Row).Value = "Y" Then
                    DG_Report.Rows(DG_Details_Row).HeaderCell.Value = "-"
                Else
                    DG_Report.Rows(DG_Details_Row).HeaderCell.Value = "+"
                End If
                DG_Report.Rows(DG_Details_Row).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If
            ' Details column 4 is the tree level: 0 to 3 get 0, 2, 4 or 5 leading spaces and the
            ' matching level colours across every column, and -1 marks a calculated row.
            If DG_Details(4, DG_Details_Row).Value = 0 Then 'level 1
                DG_Report(0, DG_Details_Row).Value = AccID & DG_Details(1, DG_Details_Row).Value
                DG_Report.Rows(DG_Details_Row).HeaderCell.Style.BackColor = Level1Color
                For i = 0 To DG_Report.Columns.Count - 1
                    DG_Report(i, DG_Details_Row).Style.BackColor = Level1Color
                    DG_Report(i, DG_Details_Row).Style.ForeColor = Level1FontColor
                Next i
            ElseIf DG_Details(4, DG_Details_Row).Value = 1 Then 'level 2
                DG_Report(0, DG_Details_Row).Value = "  " & AccID & DG_Details(1, DG_Details_Row).Value
                DG_Report.Rows(DG_Details_Row).HeaderCell.Style.BackColor = Level2Color
                For i = 0 To DG_Report.Columns.Count - 1
                    DG_Report(i, DG_Details_Row).Style.BackColor = Level2Color
                    DG_Report(i, DG_Details_Row).Style.ForeColor = Level2FontColor
                Next i
            ElseIf DG_Details(4, DG_Details_Row).Value = 2 Then 'level3
                DG_Report(0, DG_Details_Row).Value = "    " & AccID & DG_Details(1, DG_Details_Row).Value
                ' At level 2, rows whose type (column 5) is "Account" take the level 4 colours
                ' instead of level 3.
                If DG_Details(5, DG_Details_Row).Value <> "Account" Then
                    DG_Report.Rows(DG_Details_Row).HeaderCell.Style.BackColor = Level3Color
                    For i = 0 To DG_Report.Columns.Count - 1
                        DG_Report(i, DG_Details_Row).Style.BackColor = Level3Color
                        DG_Report(i, DG_Details_Row).Style.ForeColor = Level3FontColor
                    Next i
                Else
                    DG_Report.Rows(DG_Details_Row).HeaderCell.Style.BackColor = Level4Color
                    For i = 0 To DG_Report.Columns.Count - 1
                        DG_Report(i, DG_Details_Row).Style.BackColor = Level4Color
                        DG_Report(i, DG_Details_Row).Style.ForeColor = Level4FontColor
                    Next i
                End If
            ElseIf DG_Details(4, DG_Details_Row).Value = 3 Then 'level4
                DG_Report(0, DG_Details_Row).Value = "     " & AccID & DG_Details(1, DG_Details_Row).Value
                DG_Report.Rows(DG_Details_Row).HeaderCell.Style.BackColor = Level4Color
                For i = 0 To DG_Report.Columns.Count - 1
                    DG_Report(i, DG_Details_Row).Style.BackColor = Level4Color
                    DG_Report(i, DG_Details_Row).Style.ForeColor = Level4FontColor
                Next i
            ElseIf DG_Details(4, DG_Details_Row).Value = -1 Then 'calculated amounts
                DG_Report(0, DG_Details_Row).Value = DG_Details(1, DG_Details_Row).Value

                For i = 0 To DG_Report.Columns.Count - 1
                    If i = 0 Then
                        DG_Report(i, DG_Details_Row).Style.BackColor = PLCalcColor
                        DG_Report(i, DG_Details_Row).Style.ForeColor = PLCalcFontColor
                    End If
                Next i
            End If
        Next DG_Details_Row

        ' Queries run only when there is at least one row and one column to fill.
        If DG_Report.Rows.Count > 0 And DG_Report.Columns.Count > 0 Then

            ' The database file is FolderPath concatenated with DBFileName, so FolderPath is
            ' expected to end with a path separator.
            con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            con.Open()

            ' Iterates over report rows but reads DG_Details at the same index, relying on the
            ' one-to-one row order built above.
            For DG_Details_Row = 0 To DG_Report.Rows.Count - 1
                ' Ordinary rows are summed by their own account ID; calculated rows (level -1) go
                ' to the derived branch below.
                If DG_Details(4, DG_Details_Row).Value <> -1 Then
                    ' When Details column 3 is 0 the Balances table is always used; otherwise the
                    ' YTD checkbox chooses Balances or Movements.
                    If DG_Details(3, DG_Details_Row).Value = 0 And DG_Details(4, DG_Details_Row).Value <> -1 Then
                        TableName = "Balances"
                    Else
                        If YTD_Chx.Checked Then
                            TableName = "Balances"
                        Else
                            TableName = "Movements"
                        End If
                    End If
                    ' Summary columns set the month range p to q from their header text. Numbered
                    ' month columns leave p and q unchanged, which does not matter because they
                    ' use their own Name instead.
                    For i = 1 To DG_Report.Columns.Count - 1
                        If DG_Report.Columns(i).HeaderText = "Q1" Then
                            p = 1
                            q = 3
                        ElseIf DG_Report.Columns(i).HeaderText = "Q2" Then
                            p = 4
                            q = 6
                        ElseIf DG_Report.Columns(i).HeaderText = "Q3" Then
                            p = 7
                            q = 9
                        ElseIf DG_Report.Columns(i).HeaderText = "Q4" Then
                            p = 10
                            q = 12
                        ElseIf DG_Report.Columns(i).HeaderText = "H1" Then
                            p = 1
                            q = 6
                        ElseIf DG_Report.Columns(i).HeaderText = "H2" Then
                            p = 7
                            q = 12
                        ElseIf DG_Report.Columns(i).HeaderText = "FY" Then
                            p = 1
                            q = 12
                        ElseIf DG_Report.Columns(i).HeaderText = "FY/Quarters" Then
                            p = 1
                            q = 12
                        End If
                        ' A numbered column sums exactly one period; a Predefined column combines
                        ' every period from p to q.
                        If DG_Report.Columns(i).Name <> "Predefined" Then

                            ' Builds the field from the column name, e.g. column "3" on Movements
                            ' gives Movements.Period3.
                            SumWhere = TableName & ".Period" & DG_Report.Columns(i).Name
                            ' instr(...) = 1 matches every Acc_ID that starts with the row's ID,
                            ' so a group ID such as "41" totals "41", "410", "4105" and so on.
                            ' Single quotes are doubled so IDs and the year stay inside the SQL
                            ' string literals.
                            SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '" & Replace(DG_Details(0, DG_Details_Row).Value & "", "'", "''") & "') = 1"

                            ' A static cursor is used so RecordCount reports the real row count;
                            ' the aggregate query returns one row.
                            rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            If rs.RecordCount > 0 Then
                                rs.MoveFirst()
                                ' When no account matches, Sum returns Null and the cell receives
                                ' DBNull, which shows as blank and is skipped by the IsNumeric
                                ' colouring check.
                                DG_Report(i, DG_Details_Row).Value = rs.Fields(0).Value
                            End If

                            rs.Close()
                        Else

                            ' Accumulator for one summary cell, reset for each column.
                            YearTotal = 0

                            For counter = p To q
                                SumWhere = TableName & ".Period" & counter
                                SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '" & Replace(DG_Details(0, DG_Details_Row).Value & "", "'", "''") & "') = 1"

                                rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                                If rs.RecordCount > 0 Then
                                    rs.MoveFirst()
                                    ' Movements values are per-period amounts and are added
                                    ' together, so Q2 is period 4 plus 5 plus 6.
                                    If TableName = "Movements" Then
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            YearTotal = YearTotal + rs.Fields(0).Value
                                        End If
                                    Else
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            ' Balances values are running balances, so only the
                                            ' latest non-null period in the range is kept; for Q2
                                            ' that is normally period 6.
                                            YearTotal = rs.Fields(0).Value
                                        End If
                                    End If
                                End If
                                rs.Close()
                            Next

                            ' An all-null range leaves 0 here rather than blank.
                            DG_Report(i, DG_Details_Row).Value = YearTotal
                        End If
                    Next i
                Else
                    ' Calculated rows: each amount cell is derived from four prefix totals instead
                    ' of the row's own ID.
                    For i = 1 To DG_Report.Columns.Count - 1
                        If DG_Report.Columns(i).Name <> "Predefined" Then
                            If DG_Details(3, DG_Details_Row).Value = 0 And DG_Details(4, DG_Details_Row).Value <> -1 Then
                                TableName = "Balances"
                            Else
                                If YTD_Chx.Checked Then
                                    TableName = "Balances"
                                Else
                                    TableName = "Movements"
                                End If
                            End If
                            ' Every total is reset per column so no figure from the previous
                            ' column carries over.
                            sales = 0
                            CostOfSales = 0
                            Expenses = 0
                            OtherInc = 0
                            GP = 0
                            NIBT = 0
                            NIAT = 0
                            SumWhere = TableName & ".Period" & DG_Report.Columns(i).Name
                            ' Prefix totals for a single period: IDs starting with '5' go to
                            ' sales, '4' to cost of sales, '6' to expenses and '7' to other
                            ' income; a Null sum leaves 0.
                            SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '5') = 1"
                            rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            If rs.RecordCount > 0 Then
                                If IsDBNull(rs.Fields(0).Value) = False Then
                                    sales = rs.Fields(0).Value
                                End If
                            End If
                            rs.Close()
                            SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '4') = 1"
                            rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            If rs.RecordCount > 0 Then
                                If IsDBNull(rs.Fields(0).Value) = False Then
                                    CostOfSales = rs.Fields(0).Value
                                End If
                            End If
                            rs.Close()
                            SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '6') = 1"
                            rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                            If rs.RecordCount > 0 Then
                                If IsDBNull(rs.Fields(0).Value) = False Then
                                    Expenses = rs.Fields(0).Value
                                End If
                            End If
                            rs.Close()

                            SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '7') = 1"
                            rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            If rs.RecordCount > 0 Then
                                If IsDBNull(rs.Fields(0).Value) = False Then
                                    OtherInc = rs.Fields(0).Value
                                End If
                            End If
                            rs.Close()
                            ' E.g. sales 1000, cost of sales 600, expenses 250 and other income 30
                            ' give GP 400, NIBT 150 and NIAT 120.
                            GP = sales - CostOfSales
                            NIBT = GP - Expenses
                            NIAT = NIBT - OtherInc
                            ' The label set in column 0 picks which derived figure the row shows;
                            ' a calculated row with any other name keeps empty amount cells.
                            If DG_Report(0, DG_Details_Row).Value = "Gross Margin" Then
                                DG_Report(i, DG_Details_Row).Value = GP
                            ElseIf DG_Report(0, DG_Details_Row).Value = "Net Income Before Tax" Then
                                DG_Report(i, DG_Details_Row).Value = NIBT
                            ElseIf DG_Report(0, DG_Details_Row).Value = "Net Income After Tax" Then
                                DG_Report(i, DG_Details_Row).Value = NIAT
                            End If
                        Else
                            ' Summary columns of calculated rows use the same table choice and
                            ' then combine periods p to q for each prefix.
                            If DG_Details(3, DG_Details_Row).Value = 0 And DG_Details(4, DG_Details_Row).Value <> -1 Then
                                TableName = "Balances"
                            Else
                                If YTD_Chx.Checked Then
                                    TableName = "Balances"
                                Else
                                    TableName = "Movements"
                                End If
                            End If
                            sales = 0
                            CostOfSales = 0
                            Expenses = 0
                            OtherInc = 0
                            GP = 0
                            NIBT = 0
                            NIAT = 0
                            ' Each prefix has its own loop over p to q, summing Movements periods
                            ' or keeping the last non-null Balances period, as for ordinary
                            ' summary cells.
                            For counter = p To q
                                SumWhere = TableName & ".Period" & counter
                                SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '5') = 1"
                                rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                                If rs.RecordCount > 0 Then
                                    If TableName = "Movements" Then
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            sales = sales + rs.Fields(0).Value
                                        End If
                                    Else
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            sales = rs.Fields(0).Value
                                        End If
                                    End If
                                End If
                                rs.Close()
                            Next

                            For counter = p To q
                                SumWhere = TableName & ".Period" & counter
                                SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '4') = 1"
                                rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                                If rs.RecordCount > 0 Then
                                    If TableName = "Movements" Then
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            CostOfSales = CostOfSales + rs.Fields(0).Value
                                        End If
                                    Else
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            CostOfSales = rs.Fields(0).Value
                                        End If
                                    End If
                                End If
                                rs.Close()
                            Next

                            For counter = p To q
                                SumWhere = TableName & ".Period" & counter
                                SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '6') = 1"
                                rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                                If rs.RecordCount > 0 Then
                                    If TableName = "Movements" Then
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            Expenses = Expenses + rs.Fields(0).Value
                                        End If
                                    Else
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            Expenses = rs.Fields(0).Value
                                        End If
                                    End If
                                End If
                                rs.Close()
                            Next

                            For counter = p To q
                                SumWhere = TableName & ".Period" & counter
                                SQLCommand = "select Sum(" & SumWhere & ")" & " from " & TableName & " where " & TableName & ".FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(" & TableName & ".Acc_ID, '7') = 1"
                                rs.Open(SQLCommand, con, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                                If rs.RecordCount > 0 Then
                                    If TableName = "Movements" Then
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            OtherInc = OtherInc + rs.Fields(0).Value
                                        End If
                                    Else
                                        If IsDBNull(rs.Fields(0).Value) = False Then
                                            OtherInc = rs.Fields(0).Value
                                        End If

                                    End If
                                End If
                                rs.Close()
                            Next

                            ' Same derivation as for single-period columns, applied to the totals
                            ' for the whole range.
                            GP = sales - CostOfSales
                            NIBT = GP - Expenses
                            NIAT = NIBT - OtherInc
                            If DG_Report(0, DG_Details_Row).Value = "Gross Margin" Then
                                DG_Report(i, DG_Details_Row).Value = GP
                            ElseIf DG_Report(0, DG_Details_Row).Value = "Net Income Before Tax" Then
                                DG_Report(i, DG_Details_Row).Value = NIBT
                            ElseIf DG_Report(0, DG_Details_Row).Value = "Net Income After Tax" Then
                                DG_Report(i, DG_Details_Row).Value = NIAT
                            End If
                        End If
                    Next 'i for number of columns
                End If
            Next DG_Details_Row

            ' The connection is closed before the colouring pass, which needs no database access.
            con.Close()

            'formatting negative amounts
            For DG_Details_Row = 0 To DG_Details.Rows.Count - 1
                ' Only calculated rows are coloured by sign: zero or positive turns lime, negative
                ' turns red with white text.
                If DG_Details(4, DG_Details_Row).Value = -1 Then
                    For i = 1 To DG_Report.Columns.Count - 1
                        If IsNumeric(DG_Report(i, DG_Details_Row).Value) Then
                            If DG_Report(i, DG_Details_Row).Value >= 0 Then
                                DG_Report(i, DG_Details_Row).Style.BackColor = Color.Lime
                            Else
                                DG_Report(i, DG_Details_Row).Style.BackColor = Color.Red
                                DG_Report(i, DG_Details_Row).Style.ForeColor = Color.White
                            End If
                        End If
                    Next i

                End If
            Next DG_Details_Row
        End If

        ' Clears the automatic selection so the first cell is not shown highlighted after the
        ' rebuild.
        If DG_Report.CurrentCell IsNot Nothing Then
            DG_Report.CurrentCell.Selected = False
            DG_Report.CurrentCell = Nothing
        End If
        Exit Sub

' State checks avoid closing an ADODB object that is already closed, which would itself raise an
' error.
ErrorHandler:
        If rs.State <> ObjectStateEnum.adStateClosed Then
            rs.Close()
        End If
        If con.State <> ObjectStateEnum.adStateClosed Then
            con.Close()
        End If
        ' If the database check finds no connection, the form is disposed instead of showing a
        ' message; otherwise the user gets a generic error notice and the report is left partly
        ' built.
        GlobalSubs.DBCheckCommunicated()
        If Not GlobalSubs.DBConnected Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
        Exit Sub
    End Sub

End Class
