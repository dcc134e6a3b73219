Imports ADODB
Imports Microsoft.Office.Interop

''' <summary>
''' Account statement screen. An account is resolved by ID or by exact name into the read-only
''' header boxes. Run then fills the grid with an opening balance row, one row per GL line in the
''' chosen range, a totals row and an ending balance row. AccFound and AutoRefresh together decide
''' whether a filter change (fiscal year, periods, dates or mode) rebuilds the statement at once.
''' Each database step opens its own Jet connection to FolderPath &amp; DBFileName and closes it
''' when done.
''' </summary>
Public Class AccStatement_Frm
    ''' <summary>
    ''' Fiscal year text used as the Fiscal_Year / FiscalYear filter in the queries. Run also adds 1
    ''' to it as a number for periods that fall in the next calendar year.
    ''' </summary>
    Public FiscalYear As String
    ''' <summary>
    ''' Set only when a lookup matches a COA row, and cleared by Reset. Run refuses to build a
    ''' statement while it is False, and the change handlers rerun Run only when it is True.
    ''' </summary>
    Public AccFound As Boolean = False
    ''' <summary>
    ''' Chooses which box the lookup reads, "ID" or "Account". It is set when that box gains focus
    ''' and cleared to "" when it loses focus. With any other value, CheckAccount and
    ''' CheckAccountOnFocus exit without querying.
    ''' </summary>
    Public AccCheckType As String
    ''' <summary>
    ''' The text last looked up. In the Account path of CheckAccount it holds the name with its
    ''' apostrophes already escaped.
    ''' </summary>
    Public AccCheck As String
    ''' <summary>
    ''' Zero-based fiscal position of the starting period. At 0 the opening balance is read from the
    ''' Balances OB column; above 0 it is read from the column that PeriodCol returns.
    ''' </summary>
    Public OBPeriodNo As Integer
    ''' <summary>
    ''' Inclusive statement range. In period mode it runs from the first day of the From period to
    ''' the last day of the To period; in date mode it is the two picker values.
    ''' </summary>
    Public ToPeriod As Date
    Public FromPeriod As Date
    ''' <summary>
    ''' Tick counter for Timer1, stepped by 100, that times how long the lookup boxes stay
    ''' highlighted blue.
    ''' </summary>
    Public Counter As Integer
    ''' <summary>
    ''' When True, a successful lookup and most filter changes rebuild the statement immediately. It
    ''' is seeded from Settings on load and flipped by the toolbar button.
    ''' </summary>
    Public AutoRefresh As Boolean

#Region "Open, Close Forms, Resize"
    ''' <summary>
    ''' Each time this form comes to the front, it points the main window's title box, navigation
    ''' buttons and status text at itself. Any exception is swallowed, so activation never raises.
    ''' </summary>
    Private Sub AccStatement_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            Main_Frm.FormTxt.Text = Me.Text
            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"
            Account_Txt.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On close, the main window's Save and Copy items are turned off and its title box is cleared.
    ''' </summary>
    Private Sub AccStatement_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next

        Main_Frm.Save_Tsm.Enabled = False
        Main_Frm.Copy_Tsm.Enabled = False
        Main_Frm.FormTxt.Text = ""
    End Sub

    ''' <summary>
    ''' Lays out the same sizes as Load. Setting Grid_Pnl's size raises Grid_Pnl_SizeChanged, which
    ''' sizes the grid to the whole panel. The two grid lines that follow then trim it by 3 pixels,
    ''' so this order leaves the grid at panel size minus 3.
    ''' </summary>
    Sub Resizing()
        On Error Resume Next

        'Main_Pnl is a panel on the form with Dock = Fill
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height

        ' Leaves 40 pixels of margin on the width and 40 plus 75 on the height for the filter
        ' area. Example: an 800 by 600 form gives a 760 by 485 panel and a 757 by 482 grid.
        Grid_Pnl.Width = Main_Pnl.Width - 40
        Grid_Pnl.Height = Main_Pnl.Height - 40 - 75

        DG_Report.Width = (Grid_Pnl.Width - 3)
        DG_Report.Height = (Grid_Pnl.Height - 3)

    End Sub


    ''' <summary>
    ''' Docks the form, lays out the panels, loads the saved settings and fills the fiscal year and
    ''' period lists.
    ''' </summary>
    Private Sub AccStatement_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        Me.Dock = DockStyle.Fill
        ' Sizing the box again fits it back in its place (Mono's font scaling widens it over the Find button).
        Account_Txt.Size = Account_Txt.Size

        Main_Frm.FormTxt.Text = Me.Text
        Main_Frm.CloseAllToolStripMenuItem.Enabled = True

        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height

        Grid_Pnl.Width = Main_Pnl.Width - 40
        Grid_Pnl.Height = Main_Pnl.Height - 40 - 75

        DG_Report.Width = (Grid_Pnl.Width - 3)
        DG_Report.Height = (Grid_Pnl.Height - 3)

        Account_Txt.Focus()
        Account_Txt.Focus()
        ' GetSettings must run before Settings.AutoRefresh is read, so that the toggle button
        ' shows the loaded value.
        GetSettings()

        AutoRefresh = Settings.AutoRefresh
        If AutoRefresh = True Then
            AutoRefresh_Btm.Checked = True
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh Off"
        Else
            AutoRefresh_Btm.Checked = False
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh On"
        End If

        ' Called last. Selecting a year inside it raises the fiscal-year change handler, which
        ' sets FiscalYear while AccFound is still False, so no statement runs yet.
        PopulateFiscalYear()

    End Sub
#End Region

#Region "Populate Fiscal Years and periods"
    ''' <summary>
    ''' Fills the year, From period and To period lists from the shared fiscal tables. This happens
    ''' only when FYSet is True. Otherwise the year list gets a single "...Setup..." entry, which
    ''' FiscalYear_Cbx_SelectedIndexChanged_1 turns into a jump to the setup screens.
    ''' </summary>
    Sub PopulateFiscalYear()
        On Error Resume Next

        FiscalYear_Cbx.Items.Clear()
        FromPeriod_Cbx.Items.Clear()
        ToPeriod_Cbx.Items.Clear()

        If FYSet = True Then
            'Populate the periods
            For i = 1 To 12
                ' FYMthsName is read from index 1 to 12 in fiscal order, so list position n holds
                ' period n+1. Run relies on this when it adds 1 to SelectedIndex.
                FromPeriod_Cbx.Items.Add(FYMthsName(i).ToString)
                ToPeriod_Cbx.Items.Add(FYMthsName(i).ToString)
            Next i

            ' The default range is the whole year: periods 1 to 12, with the date pickers spanning
            ' FirstDayinCurrFY to LastDayinCurrFY.
            FromPeriod_Cbx.Text = FYMthsName(1).ToString
            ToPeriod_Cbx.Text = FYMthsName(12).ToString


            FromDate_Dtp.Value = FirstDayinCurrFY
            ToDate_Dtp.Value = LastDayinCurrFY

            'populate the fiscal years
            For i = 0 To (FYs.Count - 1)
                FiscalYear_Cbx.Items.Add(FYs(i))
                ' Setting Text to CurrentFY is repeated on every pass. It takes effect once the
                ' matching item has been added, and the change handler then copies the selection
                ' into FiscalYear.
                If CurrentFY <> "" Then
                    FiscalYear_Cbx.Text = CurrentFY
                    FiscalYear = FiscalYear_Cbx.Text
                End If
            Next

            ' With no current fiscal year, the last entry of FYs is selected instead.
            If FiscalYear_Cbx.Text = "" Then
                FiscalYear_Cbx.SelectedIndex = (FYs.Count - 1)
            End If
        Else
            FiscalYear_Cbx.Items.Add("...Setup...")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Clears the header boxes and the grid, and makes both lookup boxes editable again. AccFound
    ''' is left to the caller; Reset_Btm_Click clears it.
    ''' </summary>
    Sub ResetAccount()
        On Error Resume Next

        AccID_Txt.Text = ""
        Account_Txt.Text = ""
        AccDesc_Txt.Text = ""
        Parent_Txt.Text = ""
        Type_Txt.Text = ""
        Category_Txt.Text = ""

        AccID_Txt.ReadOnly = False
        Account_Txt.ReadOnly = False

        DG_Report.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Looks up one COA row by ID or by exact name, depending on AccCheckType. On a match it fills
    ''' the header boxes, locks both lookup boxes, sets AccFound, and runs the statement when
    ''' AutoRefresh is on. With no match it opens the account finder through Find_Btm.
    ''' </summary>
    Sub CheckAccount()
        On Error Resume Next

        Dim Conn As ADODB.Connection = New ADODB.Connection
        Dim AccSet As ADODB.Recordset = New ADODB.Recordset

        Dim sql As String

        DG_Report.Rows.Clear()

        If AccCheckType = "ID" Then
            AccCheck = AccID_Txt.Text
            ' Doubling each apostrophe keeps the value inside the SQL string literal; for example,
            ' a'b is sent as a''b.
            sql = "select * from COA where COA.Acc_ID ='" & Replace(AccCheck, "'", "''") & "'"
        ElseIf AccCheckType = "Account" Then
            AccCheck = ReplaceApost(Account_Txt.Text)
            sql = "select * from COA where COA.Account ='" & AccCheck & "'"
        Else : Exit Sub


        End If

        With Conn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
        End With

        AccSet.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' A static cursor is opened so that RecordCount is known before reading. Only the first
        ' matching row is used.
        If AccSet.RecordCount > 0 Then
            AccSet.MoveFirst()
            AccID_Txt.Text = AccSet("Acc_ID").Value
            Account_Txt.Text = AccSet("Account").Value
            AccDesc_Txt.Text = AccSet("Acc_Desc").Value
            ' ParentName may be null and is then shown as empty. An empty Parent_Txt later makes
            ' Run refuse the account.
            If Not IsDBNull(AccSet("ParentName").Value) Then
                Parent_Txt.Text = AccSet("ParentName").Value
            Else
                Parent_Txt.Text = ""
            End If

            Type_Txt.Text = AccSet("Type").Value
            Category_Txt.Text = AccSet("Cat").Value

            ' Locking both boxes marks the account as chosen. Only ResetAccount makes them
            ' editable again.
            AccID_Txt.ReadOnly = True
            Account_Txt.ReadOnly = True
            AccFound = True
            If AutoRefresh = True Then
                Run()
            End If

        Else
            ' When nothing matches, the finder dialog opens instead. It is seeded with the typed
            ' name if the name box is still editable.
            Find_Btm.PerformClick()

        End If

        AccSet.Close()
        Conn.Close()

    End Sub

    ''' <summary>
    ''' Same query and header fill as CheckAccount, used when a lookup box loses focus. A miss
    ''' leaves the boxes as typed and opens nothing, so tabbing away never pops up the finder.
    ''' </summary>
    Sub CheckAccountOnFocus()
        On Error Resume Next

        Dim Conn As ADODB.Connection = New ADODB.Connection
        Dim AccSet As ADODB.Recordset = New ADODB.Recordset

        Dim sql As String

        DG_Report.Rows.Clear()

        If AccCheckType = "ID" Then
            AccCheck = AccID_Txt.Text
            sql = "select * from COA where COA.Acc_ID ='" & Replace(AccCheck, "'", "''") & "'"
        ElseIf AccCheckType = "Account" Then
            ' Here AccCheck keeps the raw text, and only the SQL receives the escaped form.
            AccCheck = Account_Txt.Text
            sql = "select * from COA where COA.Account ='" & ReplaceApost(AccCheck) & "'"
        Else : Exit Sub


        End If

        With Conn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
        End With

        AccSet.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If AccSet.RecordCount > 0 Then
            AccSet.MoveFirst()
            AccID_Txt.Text = AccSet("Acc_ID").Value
            Account_Txt.Text = AccSet("Account").Value
            AccDesc_Txt.Text = AccSet("Acc_Desc").Value
            If Not IsDBNull(AccSet("ParentName").Value) Then
                Parent_Txt.Text = AccSet("ParentName").Value
            Else
                Parent_Txt.Text = ""
            End If

            Type_Txt.Text = AccSet("Type").Value
            Category_Txt.Text = AccSet("Cat").Value

            AccID_Txt.ReadOnly = True
            Account_Txt.ReadOnly = True
            AccFound = True
            If AutoRefresh = True Then
                Run()
            End If

        End If

        AccSet.Close()
        Conn.Close()

    End Sub

#Region "Run"
    Private Sub Run_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Run()

    End Sub

    ''' <summary>
    ''' Builds the statement in the following order. First it validates the account. Then it works
    ''' out the date range and OBPeriodNo, reads the account's category, sums GL lines from the
    ''' start of the From date's month up to the day before it, and writes the opening row. Last it
    ''' adds one row per GL line in range, followed by the totals and ending rows. Every query
    ''' filters on the selected fiscal year.
    ''' </summary>
    Sub Run()

        Try

            If AccFound = False Then
                MsgBox("Please select a valid account or group of accounts!", MsgBoxStyle.OkOnly, Me.Text)
                Exit Sub
            End If

            ' A missing category highlights both lookup boxes blue and starts Timer1, which turns
            ' them white again after a few ticks.
            If Category_Txt.Text = "" Then
                AccID_Txt.BackColor = Color.DeepSkyBlue
                Account_Txt.BackColor = Color.DeepSkyBlue
                MsgBox("Please select an Account!", MsgBoxStyle.Critical, Me.Text)
                Account_Txt.Focus()
                Timer1.Enabled = True
                Exit Sub
            End If

            ' An account with no parent gets no statement. The form is reset so that another
            ' account can be chosen.
            If Parent_Txt.Text = "" Then
                AccID_Txt.BackColor = Color.DeepSkyBlue
                Account_Txt.BackColor = Color.DeepSkyBlue
                MsgBox("Account statement can not be produced on that level. Please select an account or a group of accounts!", MsgBoxStyle.OkOnly, "Account Statement")
                Reset_Btm.PerformClick()
                Account_Txt.Focus()
                Timer1.Enabled = True
                Exit Sub
            End If

            'Opening balances
            'fiscal year
            Dim FY As String
            Dim FY_2 As String

            'Fiscal periods
            Dim TmpDate As Date
            Dim TmpDate_2 As Date

            'Opening balance

            Dim Conn As ADODB.Connection = New ADODB.Connection
            Dim AccSet As ADODB.Recordset = New ADODB.Recordset

            Dim sql As String

            Dim Income_Exp As String

            Dim TransactionBalance As Decimal = CDec(0.0)

            Dim BeginBalance As Decimal
            Dim DebitSum As Decimal
            Dim CreditSum As Decimal
            Dim Debit As Decimal
            Dim Credit As Decimal
            Dim Balance As Decimal
            Dim i As Integer
            Dim j As Integer


            Dim AccPer As String

            ' In period mode, a period whose calendar month is lower than the fiscal year's first
            ' month lies in the next calendar year. Example: in a year starting in month 7, From
            ' index 8 (period 9, month 3) gives FY = FiscalYear + 1, while index 0 (month 7) keeps
            ' FiscalYear.
            If Period_Rbn.Checked = True Then

                OBPeriodNo = FromPeriod_Cbx.SelectedIndex
                'From Period
                If FYMthsNo(FromPeriod_Cbx.SelectedIndex + 1) < FYMthsNo(1) Then
                    FY = FiscalYear + 1
                Else
                    FY = FiscalYear
                End If
                'To Period
                If FYMthsNo(ToPeriod_Cbx.SelectedIndex + 1) < FYMthsNo(1) Then
                    FY_2 = FiscalYear + 1
                Else
                    FY_2 = FiscalYear
                End If

                FromPeriod = DateSerial(FY, FYMthsNo(FromPeriod_Cbx.SelectedIndex + 1), 1)
                ' Day 0 of the month after the To period rolls back to that period's last day, so
                ' ToPeriod always lands on month end whatever the month's length. For month 12,
                ' month 13 day 0 gives 31 December of the same year.
                ToPeriod = DateSerial(FY_2, FYMthsNo(ToPeriod_Cbx.SelectedIndex + 1) + 1, 0)

            Else

                ' In date mode, OBPeriodNo is the zero-based fiscal position of the month that
                ' holds the From date.
                OBPeriodNo = FYMthsNoToIndex(Month(FromDate_Dtp.Value)) - 1

                If FromDate_Dtp.Value.Month < FYMthsNo(1) Then
                    FY = FiscalYear + 1
                Else
                    FY = FiscalYear

                End If
                ' TmpDate is the first day of the From date's month, and TmpDate_2 is the day
                ' before the From date. GL lines between them are summed into TransactionBalance.
                ' Example: a From date on the 10th adds days 1 to 9 of that month to the opening
                ' row.
                TmpDate = DateSerial(FY, FromDate_Dtp.Value.Month, 1)
                TmpDate_2 = FromDate_Dtp.Value.AddDays(-1)
                FromPeriod = FromDate_Dtp.Value
                ToPeriod = ToDate_Dtp.Value

            End If


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'What type of account is that?
            'Get Category
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            sql = "select COA.Cat from COA where COA.Acc_ID = '" & Replace(AccID_Txt.Text, "'", "''") & "'"

            With Conn
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
            End With

            AccSet.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            ' The account's category decides whether debits or credits raise its balance, both in
            ' the partial-month sum and in the running balance.
            If AccSet.RecordCount > 0 Then
                AccSet.MoveFirst()
                Income_Exp = AccSet("Cat").Value
            End If

            AccSet.Clone(LockTypeEnum.adLockUnspecified)

            Conn.Close()

            'set grid fonts
            Dim Font As New Font("Microsoft Sans Serif", 8.5, FontStyle.Regular)
            Dim Font2 As New Font("Microsoft Sans Serif", 8.5, FontStyle.Underline)

            ' AccPer is the Balances column name that PeriodCol returns for OBPeriodNo. Only the
            ' opening query for a period after the first uses it.
            AccPer = PeriodCol(OBPeriodNo)

            DG_Report.Rows.Clear()

            'get total from transactions
            sql = "select * from GL where instr(GL.Acc_ID,'" & Replace(AccID_Txt.Text, "'", "''") & "') =1 " & _
                  " and GL.Fiscal_Year = '" & Replace(FiscalYear, "'", "''") & "' and GL.Trans_Date " & _
                  "Between #" & Format(TmpDate, "yyyy/MM/dd") & "# and #" & Format(TmpDate_2, "yyyy/MM/dd") & "# order by GL.Trans_Date, GL.Trans_ID, GL.Line_Position"

            ' instr(...)=1 is a prefix match, so the selected ID also pulls in every account whose
            ' ID begins with it. Example: ID 11 covers 11, 1101 and 1150. This is how a group
            ' account gets one combined statement.
            With Conn
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
            End With

            AccSet.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If AccSet.RecordCount > 0 Then
                AccSet.MoveFirst()


                For i = 0 To AccSet.RecordCount - 1
                    ' Asset, Expense, Cost and Tax accounts grow with debits; all other categories
                    ' grow with credits. Example: a line with Debit 100 and Credit 40 adds 60 for
                    ' an Asset account and subtracts 60 for any other category.
                    If (Income_Exp = "Asset") Or (Income_Exp = "Expense") Or (Income_Exp = "Cost") Or (Income_Exp = "Tax") Then
                        TransactionBalance = TransactionBalance + AccSet("Debit").Value - AccSet("Credit").Value
                    Else
                        TransactionBalance = TransactionBalance + AccSet("Credit").Value - AccSet("Debit").Value
                    End If

                    AccSet.MoveNext()
                Next

            End If

            AccSet.Clone(LockTypeEnum.adLockUnspecified)

            Conn.Close()

            'get opening balance
            'if fiscal period is the first period, then get opening balance from OB field
            If OBPeriodNo = 0 Then
                ' The sum adds up the stored balance of every account under the prefix for the
                ' selected fiscal year.
                sql = "select sum(Balances.OB) from Balances where instr(balances.Acc_ID,'" & Replace(AccID_Txt.Text, "'", "''") & "') =1 " & _
                      " and Balances.FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' "

            Else '...else, get it from the previous month
                sql = "select sum(Balances." & AccPer & ") from Balances where instr(balances.Acc_ID,'" & Replace(AccID_Txt.Text, "'", "''") & "') =1 " & _
                      " and Balances.FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' "

            End If

            With Conn
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
            End With

            AccSet.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If AccSet.RecordCount > 0 Then
                AccSet.MoveFirst()

                'Opening Balance Line
                DG_Report.Rows.Add()

                ' Row 0 is the opening line. Every transaction row's balance is built on top of
                ' its column 5 value.
                DG_Report.Item(2, 0).Value = "Opening Balance as of " & FromPeriod
                DG_Report.Item(2, 0).Style.BackColor = Color.Yellow
                DG_Report.Item(2, 0).Style.Font = Font

                'Get theRunning balance
                DG_Report.Item(5, 0).Value = If(IsDBNull(AccSet(0).Value), 0, AccSet(0).Value) + TransactionBalance
                DG_Report.Item(5, 0).Style.Font = Font
                DG_Report.Item(5, 0).Style.BackColor = Color.Yellow

            Else
                ' When the balance query returns no row, the grid stays empty and only the main
                ' window's status bar reports it.
                Main_Frm.ToolStripStatusLabel.Text = "No Transactions found!"
                Main_Frm.InfoTimer.Enabled = True

                Exit Sub

            End If

            'get the transactions
            AccSet.Clone(LockTypeEnum.adLockUnspecified)

            Conn.Close()

            ' j counts transaction rows. Row 0 is the opening line, so transaction n sits in grid
            ' row n.
            j = 0

            sql = "select * from GL where instr(GL.Acc_ID,'" & Replace(AccID_Txt.Text, "'", "''") & "') =1 " & _
                  " and GL.Fiscal_Year = '" & Replace(FiscalYear, "'", "''") & "' and GL.Trans_Date " & _
                  "Between #" & Format(FromPeriod, "yyyy/MM/dd") & "# and #" & Format(ToPeriod, "yyyy/MM/dd") & "# order by GL.Trans_Date , GL.Trans_ID, GL.Line_Position"

            With Conn
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
            End With

            AccSet.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If AccSet.RecordCount > 0 Then
                AccSet.MoveFirst()


                For i = 0 To AccSet.RecordCount - 1

                    'Get balance
                    DG_Report.Rows.Add()
                    j = j + 1

                    Debit = 0
                    Credit = 0

                    ' Grid columns are: 0 date, 1 transaction ID (underlined blue so it reads as a
                    ' link for JumpToDoc), 2 line description, 3 debit, 4 credit, 5 running
                    ' balance.
                    DG_Report.Item(0, j).Value = AccSet("Trans_Date").Value
                    DG_Report.Item(1, j).Value = AccSet("Trans_ID").Value
                    DG_Report.Item(1, j).Style.Font = Font2
                    DG_Report.Item(1, j).Style.ForeColor = Color.Blue

                    DG_Report.Item(2, j).Value = AccSet("Line_Desc").Value

                    ' A zero amount leaves its cell empty rather than showing 0. The Excel export
                    ' writes such Nothing cells as blanks.
                    If AccSet("Debit").Value = 0 Then
                        Debit = 0
                    Else
                        Debit = AccSet("Debit").Value
                        DG_Report.Item(3, j).Value = AccSet("Debit").Value
                    End If

                    If AccSet("Credit").Value = 0 Then
                        Credit = 0
                    Else
                        Credit = AccSet("Credit").Value
                        DG_Report.Item(4, j).Value = AccSet("Credit").Value
                    End If

                    'Get Running Balance

                    If (Income_Exp = "Asset") Or (Income_Exp = "Expense") Or (Income_Exp = "Cost") Or (Income_Exp = "Tax") Then
                        ' Each running balance is the row above plus this line's signed amount, so
                        ' the rows must be added in the query's date, transaction and line order.
                        ' Example: opening 500 on an Asset account, then Debit 100, gives 600.
                        DG_Report.Item(5, j).Value = DG_Report.Item(5, j - 1).Value + Debit - Credit
                    Else
                        DG_Report.Item(5, j).Value = DG_Report.Item(5, j - 1).Value + Credit - Debit
                    End If

                    DebitSum = DebitSum + Debit
                    CreditSum = CreditSum + Credit

                    AccSet.MoveNext()


                Next

                ' The totals row's balance cell shows debits minus credits over the range,
                ' whatever the account's category.
                BeginBalance = DebitSum - CreditSum


                'totals line
                If j > 0 Then
                    ' Totals go in row j+1, and the ending line in row j+2.
                    DG_Report.Rows.Add()

                    DG_Report.Item(2, j + 1).Value = "Total"

                    DG_Report.Item(3, j + 1).Value = DebitSum
                    DG_Report.Item(4, j + 1).Value = CreditSum
                    DG_Report.Item(5, j + 1).Value = BeginBalance

                    'Totals Line
                    DG_Report.Item(2, j + 1).Style.Font = Font
                    DG_Report.Item(2, j + 1).Style.BackColor = Color.CornflowerBlue
                    DG_Report.Item(2, j + 1).Style.ForeColor = Color.White

                    DG_Report.Item(3, j + 1).Style.Font = Font
                    DG_Report.Item(3, j + 1).Style.BackColor = Color.CornflowerBlue
                    DG_Report.Item(3, j + 1).Style.ForeColor = Color.White

                    DG_Report.Item(4, j + 1).Style.Font = Font
                    DG_Report.Item(4, j + 1).Style.BackColor = Color.CornflowerBlue
                    DG_Report.Item(4, j + 1).Style.ForeColor = Color.White

                    DG_Report.Item(5, j + 1).Style.Font = Font
                    DG_Report.Item(5, j + 1).Style.BackColor = Color.CornflowerBlue
                    DG_Report.Item(5, j + 1).Style.ForeColor = Color.White

                    'Closing Balance Line
                    DG_Report.Rows.Add()

                    ' The ending balance repeats the last transaction row's running balance. When
                    ' no GL line falls in the range, neither the totals row nor the ending row is
                    ' added.
                    DG_Report.Item(2, j + 2).Value = "Ending Balances as of " & ToPeriod
                    DG_Report.Item(2, j + 2).Style.BackColor = Color.Yellow
                    DG_Report.Item(2, j + 2).Style.Font = Font

                    'Get theRunning balance
                    DG_Report.Item(5, j + 2).Value = DG_Report.Item(5, j).Value
                    DG_Report.Item(5, j + 2).Style.Font = Font
                    DG_Report.Item(5, j + 2).Style.BackColor = Color.Yellow

                End If

            End If

            AccSet.Close()
            Conn.Close()

            ' Clears the grid's default selection after the rebuild, so no row shows as selected.
            If Not DG_Report.CurrentCell Is Nothing Then
                DG_Report.ClearSelection()
            End If

        Catch ex As Exception
            ' On any failure the database link is checked. If DBConnected then reads False, the
            ' form disposes itself; otherwise a generic message is shown.
            DBCheckCommunicated()

            If DBConnected = False Then
                Me.Dispose()
                GC.Collect()
                Exit Sub
            End If

            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)


        End Try

    End Sub
#End Region

    Private Sub DG_Report_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellClick
        On Error Resume Next

        ' Only column 1, the transaction ID, acts as a link. A non-empty ID opens its source
        ' document.
        If e.ColumnIndex = 1 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                DG_Report.Cursor = System.Windows.Forms.Cursors.AppStarting
                JumpToDoc()
            End If
        End If

    End Sub

    'Jump to the document
    Sub JumpToDoc()
        On Error Resume Next

        Dim JumpForm As Form
        Dim JumpTable As String

        ' Characters 6 and 7 of the transaction ID choose the entry form and the table that holds
        ' its header. JE maps to JE_Frm and Transactions; GE, SI and RC map to their own forms and
        ' to tables of the same name.
        If Mid(DG_Report.CurrentCell.Value, 6, 2) = "JE" Then

            JumpForm = JE_Frm

            ' A form that is in EditMode is not replaced. The user is told, and on Yes is only
            ' brought to that form. The jump stops either way.
            If JE_Frm.EditMode = True Then
                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbCrLf & vbCrLf & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, JumpForm.Text) = vbYes Then

                    JumpForm.MdiParent = Main_Frm
                    JumpForm.Show()
                    JumpForm.Focus()

                End If
                Exit Sub
            End If
            JumpTable = "Transactions"

        ElseIf Mid(DG_Report.CurrentCell.Value, 6, 2) = "GE" Then
            JumpForm = GE_Frm

            If GE_Frm.EditMode = True Then
                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbCrLf & vbCrLf & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, JumpForm.Text) = vbYes Then
                    JumpForm.MdiParent = Main_Frm
                    JumpForm.Show()
                    JumpForm.Focus()
                End If
                Exit Sub
            End If
            JumpTable = "GE"

        ElseIf Mid(DG_Report.CurrentCell.Value, 6, 2) = "SI" Then
            JumpForm = SI_Frm

            If SI_Frm.EditMode = True Then
                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbCrLf & vbCrLf & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, JumpForm.Text) = vbYes Then
                    JumpForm.MdiParent = Main_Frm
                    JumpForm.Show()
                    JumpForm.Focus()
                End If
                Exit Sub
            End If
            JumpTable = "SI"

        ElseIf Mid(DG_Report.CurrentCell.Value, 6, 2) = "RC" Then
            JumpForm = RC_Frm

            If RC_Frm.EditMode = True Then
                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbCrLf & vbCrLf & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, JumpForm.Text) = vbYes Then
                    JumpForm.MdiParent = Main_Frm
                    JumpForm.Show()
                    JumpForm.Focus()
                End If
                Exit Sub
            End If
            JumpTable = "RC"

        End If

        If DG_Report.RowCount > 0 Then
            Dim Conn As ADODB.Connection = New ADODB.Connection
            Dim JESet As ADODB.Recordset = New ADODB.Recordset

            Dim sql As String

            ' Reads the grid's current cell, so the lookup uses whichever ID cell the click made
            ' current.
            If DG_Report.CurrentCell.ColumnIndex = 1 Then

                sql = "select * from " & JumpTable & "  where " & JumpTable & ".Trans_ID='" & Replace(DG_Report.CurrentCell.Value, "'", "''") & "'"

                With Conn
                    .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    .Open()
                End With

                JESet.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                ' When the header row is found, the target form is shown inside Main_Frm. It is
                ' then given the fiscal year and transaction number, and FindEntry is called last
                ' to load the entry from them.
                If JESet.RecordCount > 0 Then
                    JESet.MoveFirst()
                    JumpForm.MdiParent = Main_Frm
                    JumpForm.Show()


                    ' Comparing against the My.Forms m_ backing fields tells which default
                    ' instance JumpForm holds.
                    If JumpForm Is My.Forms.m_JE_Frm Then
                        JE_Frm.FiscalYear_Cbx.Text = JESet("Fiscal_Year").Value
                        JE_Frm.TransNo_Txt.Text = JESet("Trans_No").Value
                        JE_Frm.TransNo = JESet("Trans_No").Value
                        JE_Frm.FindEntry()

                    ElseIf JumpForm Is My.Forms.m_GE_Frm Then
                        GE_Frm.FiscalYear_Cbx.Text = JESet("Fiscal_Year").Value
                        GE_Frm.TransNo_Txt.Text = JESet("Trans_No").Value
                        GE_Frm.TransNo = JESet("Trans_No").Value
                        GE_Frm.FindEntry()

                    ElseIf JumpForm Is My.Forms.m_SI_Frm Then
                        SI_Frm.FiscalYear_Cbx.Text = JESet("Fiscal_Year").Value
                        SI_Frm.TransNo_Txt.Text = JESet("Trans_No").Value
                        SI_Frm.TransNo = JESet("Trans_No").Value
                        SI_Frm.FindEntry()

                    ElseIf JumpForm Is My.Forms.m_RC_Frm Then
                        RC_Frm.FiscalYear_Cbx.Text = JESet("Fiscal_Year").Value
                        RC_Frm.TransNo_Txt.Text = JESet("Trans_No").Value
                        RC_Frm.TransNo = JESet("Trans_No").Value
                        RC_Frm.FindEntry()

                    End If

                    JumpForm.Focus()


                End If

            End If

        End If

    End Sub

    Private Sub DG_Report_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.CellMouseDown
        On Error Resume Next
        ' Shows the hand cursor over non-empty ID cells. Row index -1, the header row, is
        ' excluded.
        If e.ColumnIndex = 1 And e.RowIndex >= 0 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                DG_Report.Cursor = System.Windows.Forms.Cursors.Hand
            End If
        End If

    End Sub

    Private Sub DG_Report_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.CellMouseMove
        On Error Resume Next
        ' Any other cell, or an empty ID cell, returns the cursor to the default.
        If e.ColumnIndex = 1 And e.RowIndex >= 0 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                DG_Report.Cursor = System.Windows.Forms.Cursors.Hand
            Else
                DG_Report.Cursor = System.Windows.Forms.Cursors.Default
            End If
        Else
            DG_Report.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub DG_Report_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.CellMouseUp
        On Error Resume Next
        ' Releasing the mouse on an ID cell switches to the busy-arrow cursor while CellClick
        ' opens the document.
        If e.ColumnIndex = 1 And e.RowIndex >= 0 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                DG_Report.Cursor = System.Windows.Forms.Cursors.AppStarting
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' Counter rises by 100 per tick, and the highlight clears on the tick that finds it at
        ' 700, which is the eighth tick from 0. Because the increment runs after the reset,
        ' Counter is left at 100, so later highlights clear after seven ticks.
        If Counter = 700 Then
            AccID_Txt.BackColor = Color.White
            Account_Txt.BackColor = Color.White
            Counter = 0
            Timer1.Enabled = False
        End If

        Counter = Counter + 100

    End Sub

    Private Sub Parent_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub Select_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        CheckAccount()
        If AutoRefresh = True Then
            Run()
        End If
    End Sub


    ''' <summary>
    ''' The typed name is passed as search text only when the name box is non-empty and still
    ''' editable; otherwise SearchTxt is cleared. FromForm is set to this form's Name before the
    ''' modal dialog opens.
    ''' </summary>
    Private Sub Search_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Find_Btm.Click
        On Error Resume Next
        If Not Account_Txt.Text = "" And Account_Txt.ReadOnly = False Then
            SearchTxt = Account_Txt.Text
            AccountList_Frm.Search_Txt.Text = SearchTxt
        Else
            SearchTxt = ""
        End If

        AccountList_Frm.FromForm = Name
        AccountList_Frm.ShowDialog()

    End Sub

    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If FiscalYear_Cbx.Text <> "" Then
            FromPeriod_Cbx.Text = FYMthsName(1).ToString
            ToPeriod_Cbx.Text = FYMthsName(12).ToString
            FromDate_Dtp.Value = FirstDayinCurrFY
            ToDate_Dtp.Value = LastDayinCurrFY
            FiscalYear = FiscalYear_Cbx.Text
            If AccFound = True And AutoRefresh = True Then
                Run()
            End If
        Else : FromPeriod_Cbx.Enabled = False : ToPeriod_Cbx.Enabled = False : FromDate_Dtp.Enabled = False : ToDate_Dtp.Enabled = False
        End If


    End Sub

    Private Sub Account_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Account_Txt.GotFocus
        On Error Resume Next
        ' Routes the next lookup to the name box.
        AccCheckType = "Account"

    End Sub

    Private Sub Account_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Account_Txt.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If Not Account_Txt.Text = "" Then
                CheckAccount()
            End If
        End If

    End Sub

    Private Sub AccID_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccID_Txt.GotFocus
        On Error Resume Next
        ' Routes the next lookup to the ID box.
        AccCheckType = "ID"

    End Sub

    Private Sub AccID_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AccID_Txt.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If Not AccID_Txt.Text = "" Then
                ' Enter on a non-empty ID runs the full lookup, which opens the finder on a miss.
                CheckAccount()
            End If
        End If
    End Sub

    Private Sub AccID_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccID_Txt.LostFocus
        On Error Resume Next
        ' A silent lookup runs only while no account is found. AccCheckType is cleared afterwards
        ' because CheckAccountOnFocus still needs to read it.
        If AccFound = False And Not AccID_Txt.Text = "" Then
            CheckAccountOnFocus()
        End If
        AccCheckType = ""

    End Sub

    Private Sub Account_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Account_Txt.LostFocus
        On Error Resume Next
        ' Same rule as the ID box: look up silently if nothing is chosen yet, then clear the
        ' lookup type.
        If AccFound = False And Not Account_Txt.Text = "" Then
            CheckAccountOnFocus()
        End If
        AccCheckType = ""

    End Sub

    Private Sub FromDate_Dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromDate_Dtp.ValueChanged
        On Error Resume Next

        'Prevent user from selecting a From Date greater than Transaction To Date
        If FromDate_Dtp.Value > ToDate_Dtp.Value Then
            ToDate_Dtp.Value = FromDate_Dtp.Value
            Main_Frm.ToolStripStatusLabel.Text = "Invalid Date Selection!"
            Main_Frm.InfoTimer.Enabled = True
        End If
        Dim Conn As ADODB.Connection = New ADODB.Connection
        Dim PeriodSet As ADODB.Recordset = New ADODB.Recordset

        Dim sql As String
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Make sure date selected falls within the selected fiscal year
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        If FiscalYear_Cbx.Text <> "" Then
            ' The FiscalYears row supplies FirstDayinFY and LastDayinFY, the bounds the From date
            ' must stay within.
            sql = "select * from FiscalYears where FiscalYears.FY='" & FiscalYear & "' "

            With Conn
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
            End With

            PeriodSet.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If PeriodSet.RecordCount > 0 Then
                PeriodSet.MoveFirst()

                ' A From date outside the fiscal year beeps, shows a status message, and snaps
                ' back to the year's first day.
                If FromDate_Dtp.Value < PeriodSet("FirstDayinFY").Value Or FromDate_Dtp.Value > PeriodSet("LastDayinFY").Value Then
                    Console.Beep()
                    Main_Frm.ToolStripStatusLabel.Text = "Please select a date that falls in the " & FiscalYear & " Fiscal Year!"
                    Main_Frm.InfoTimer.Enabled = True
                    FromDate_Dtp.Value = PeriodSet("FirstDayinFY").Value
                End If

            End If

            PeriodSet.Close()
            Conn.Close()

        End If
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If

    End Sub

    Private Sub ToDate_Dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToDate_Dtp.ValueChanged
        On Error Resume Next

        'Prevent user from selecting a To Transaction Date less than Transaction From Date
        If ToDate_Dtp.Value < FromDate_Dtp.Value Then
            ToDate_Dtp.Value = FromDate_Dtp.Value
            Main_Frm.ToolStripStatusLabel.Text = "Invalid Date Selection!"
            Main_Frm.InfoTimer.Enabled = True
        End If

        Dim Conn As ADODB.Connection = New ADODB.Connection
        Dim PeriodSet As ADODB.Recordset = New ADODB.Recordset

        Dim sql As String

        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Make sure date selected falls within the selected fiscal year
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        If FiscalYear_Cbx.Text <> "" Then
            sql = "select * from FiscalYears where FiscalYears.FY='" & FiscalYear & "' "

            With Conn
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
            End With

            PeriodSet.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If PeriodSet.RecordCount > 0 Then
                PeriodSet.MoveFirst()

                ' A To date outside the fiscal year snaps to the year's last day.
                If ToDate_Dtp.Value < PeriodSet("FirstDayinFY").Value Or ToDate_Dtp.Value > PeriodSet("LastDayinFY").Value Then
                    Console.Beep()
                    Main_Frm.ToolStripStatusLabel.Text = "Please select a date that falls in the " & FiscalYear & " Fiscal Year!"
                    Main_Frm.InfoTimer.Enabled = True
                    ToDate_Dtp.Value = PeriodSet("LastDayinFY").Value
                End If

            End If

            PeriodSet.Close()
            Conn.Close()

        End If
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If

    End Sub


    ''' <summary>
    ''' Clears the header boxes and the grid, forgets the chosen account, and returns focus to the
    ''' name box.
    ''' </summary>
    Private Sub Reset_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_Btm.Click
        On Error Resume Next
        ResetAccount()
        AccFound = False
        Account_Txt.Focus()

    End Sub

    ''' <summary>
    ''' Copies the visible grid columns into a new Excel workbook: headers in row 1 and grid rows
    ''' from row 2. Excel is left open for the user to save. Any error jumps to L0.
    ''' </summary>
    Private Sub ExportToExcel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.Click

        On Error GoTo L0

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        ' An empty Parent_Txt means no usable account is chosen. The name box is highlighted, and
        ' Timer1 later clears the highlight.
        If Parent_Txt.Text = "" Then
            MsgBox("Please select an Account!", MsgBoxStyle.OkOnly, "Account Statement")
            Account_Txt.BackColor = Color.DeepSkyBlue
            Timer1.Enabled = True
            Account_Txt.Focus()
            Exit Sub
        End If

        ExcelApplication.Visible = True

        ' Make Excel visible 
        ExcelWorkbook = ExcelApplication.Workbooks.Add


        Dim objWorkSheet As Excel.Worksheet = ExcelWorkbook.ActiveSheet

        ' Setup the column names
        For k = 0 To DG_Report.Columns.Count - 1

            If DG_Report.Columns.Item(k).Visible = True Then
                ' j counts only visible columns, so hidden grid columns leave no gap in the sheet.
                ' Excel indexes from 1.
                j = j + 1

                objWorkSheet.Cells(1, j).Value = DG_Report.Columns.Item(k).HeaderText  ' Note that row and column indexes start at 1
                objWorkSheet.Cells(1, j).font.bold = True  ' Header bold
            End If
        Next

        ' Gets rid of the selected cells style on the first sheet

        objWorkSheet.Rows(2).select()

        'populate cells

        j = 0

        ' Grid row i goes to sheet row i+2, below the header row.
        For i = 0 To DG_Report.Rows.Count - 1
            k = 0
            j = 0
            For k = 0 To DG_Report.Columns.Count - 1

                If DG_Report.Columns.Item(k).Visible = True Then
                    j = j + 1

                    If DG_Report.Item(k, i).Value Is Nothing Then
                        objWorkSheet.Cells(i + 2, j).value = ""
                    Else

                        objWorkSheet.Cells(i + 2, j).value = DG_Report.Item(k, i).Value

                        If j = 4 Or j = 5 Or j = 6 Then


                            ' Sheet columns 4 to 6 get "#,###,###", which shows thousands
                            ' separators and no decimals; for example, 1234567.5 displays as
                            ' 1,234,568. With every grid column visible, these are debit, credit
                            ' and balance.
                            objWorkSheet.Cells(i + 2, j).NumberFormat = "#,###,###"

                        End If
                    End If
                End If
            Next

        Next


        For k = 0 To DG_Report.Columns.Count - 1
            j = k + 1
            If DG_Report.Columns.Item(k).Visible = True Then
                ' AutoFit is applied to sheet column k+1 for each visible grid column k.
                objWorkSheet.Columns(j).AutoFit() 'this was added to fix the column widths

            End If

        Next

        'member to allow user to save
        ExcelApplication.Visible = True
        ' UserControl keeps Excel open under the user's control after the export finishes.
        ExcelApplication.UserControl = True

        Exit Sub

L0:
        ' Any error raised after On Error GoTo L0 lands here with a generic message.
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)

    End Sub

    Private Sub AutoRefresh_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoRefresh_Btm.Click
        On Error Resume Next

        ' Flips AutoRefresh and keeps the button's check mark and tooltip in step with it. This
        ' only affects later changes and does not rebuild by itself.
        If AutoRefresh = True Then
            AutoRefresh = False
            AutoRefresh_Btm.Checked = False
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh On"

        Else
            AutoRefresh = True
            AutoRefresh_Btm.Checked = True
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh Off"

        End If
    End Sub

    Private Sub Refresh_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Run_Btm.Click
        On Error Resume Next

        ' Requires a non-empty name box. Run still checks AccFound and the category itself.
        If Not Account_Txt.Text = "" Then
            Run()
        Else
            MsgBox("Please select an account!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    Private Sub FromPeriod_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromPeriod_Cbx.SelectedIndexChanged
        On Error Resume Next

        ' Keeps From at or before To. Example: From index 5 with To at index 2 moves To to period
        ' 6. Setting To's text raises its own handler, which then finds the order valid and may
        ' run once more.
        If FromPeriod_Cbx.SelectedIndex > ToPeriod_Cbx.SelectedIndex Then
            ToPeriod_Cbx.Text = FromPeriod_Cbx.Text
            Main_Frm.ToolStripStatusLabel.Text = "Invalid Date Selection!"
            Main_Frm.InfoTimer.Enabled = True
        End If

        If AccFound = True And AutoRefresh = True Then
            Run()
        End If

    End Sub

    Private Sub ToPeriod_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToPeriod_Cbx.SelectedIndexChanged
        On Error Resume Next

        ' Mirror rule: a To period earlier than From pulls From down to match it.
        If FromPeriod_Cbx.SelectedIndex > ToPeriod_Cbx.SelectedIndex Then
            FromPeriod_Cbx.Text = ToPeriod_Cbx.Text
            Main_Frm.ToolStripStatusLabel.Text = "Invalid Date Selection!"
            Main_Frm.InfoTimer.Enabled = True

        End If

        If AccFound = True And AutoRefresh = True Then
            Run()
        End If

    End Sub

    Private Sub Period_Rbn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Period_Rbn.CheckedChanged
        On Error Resume Next
        ' Run reads Period_Rbn.Checked to choose period mode, so only the period lists stay
        ' editable here.
        FromDate_Dtp.Enabled = False
        ToDate_Dtp.Enabled = False
        FromPeriod_Cbx.Enabled = True
        ToPeriod_Cbx.Enabled = True

        If AccFound = True And AutoRefresh = True Then
            Run()
        End If

    End Sub

    Private Sub TransDate_Rbn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDate_Rbn.CheckedChanged
        On Error Resume Next
        ' Date mode: only the two date pickers stay editable.
        FromDate_Dtp.Enabled = True
        ToDate_Dtp.Enabled = True
        FromPeriod_Cbx.Enabled = False
        ToPeriod_Cbx.Enabled = False

        If AccFound = True And AutoRefresh = True Then
            Run()
        End If

    End Sub

    Private Sub FiscalYear_Cbx_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FiscalYear_Cbx.Text <> "" Then
            ' The "...Setup..." entry opens the control screen and clicks through to the fiscal
            ' year settings. The list is then set back to its first item.
            If FiscalYear_Cbx.Text = "...Setup..." Then
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()
                FiscalYear_Cbx.SelectedIndex = 0


            Else
                FiscalYear = FiscalYear_Cbx.Text
            End If
        End If

        DG_Report.Focus()

        If AccFound = True And AutoRefresh = True Then
            Run()
        End If

    End Sub

    Private Sub Grid_Pnl_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid_Pnl.SizeChanged
        On Error Resume Next
        ' Keeps the grid filling the panel on every panel resize.
        DG_Report.Size = Grid_Pnl.Size
    End Sub

    Private Sub AccID_Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AccID_Txt.KeyPress
        On Error Resume Next
        ' Allows: digits, backspace (8), enter (13) and escape (27)
        ' Cancel everything else

        If Not Char.IsDigit(e.KeyChar) Then
            If e.KeyChar = Chr(Keys.Back) Or e.KeyChar = Chr(Keys.Enter) Then
                e.Handled = False
            Else
                If e.KeyChar = Chr(Keys.Escape) Then
                    e.Handled = False
                Else
                    ' Setting Handled to True drops the character before the box shows it.
                    e.Handled = True
                End If
            End If
        Else
            e.Handled = False
        End If


    End Sub


End Class
