Imports Microsoft.Office.Interop
Public Class CustStatement_Frm
    Public FiscalYear As String
    Public AccFound As Boolean = False
    Public AccCheckType As String
    Public AccCheck As String
    Public OBPeriodNo As Integer
    Public ToPeriod As Date
    Public FromPeriod As Date
    Public Counter As Integer
    Public AutoRefresh As Boolean = Settings.AutoRefresh

    ''' <summary>
    ''' Each activation points the shared main-form caption and navigation items at this form, and
    ''' puts focus in the account name box.
    ''' </summary>
    Private Sub CustStatement_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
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

    Private Sub CustStatement_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        ' On close, the main form's Save and Copy items are disabled and its caption cleared.
        Main_Frm.Save_Tsm.Enabled = False
        Main_Frm.Copy_Tsm.Enabled = False
        Main_Frm.FormTxt.Text = ""
    End Sub

    Sub Resizing()
        On Error Resume Next
        'Set the main panel size
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height

        'Resize the report grid
        Grid_Pnl.Width = Main_Pnl.Width - 40
        ' The 40 leaves a 20-pixel margin on each side, matching the grid panel's left of 20, and
        ' the 75 is the height of the top control panel. A 1317 x 469 form gives a 1277 x 354
        ' panel and a 1274 x 351 grid.
        Grid_Pnl.Height = Main_Pnl.Height - 40 - 75
        DG_Report.Width = Grid_Pnl.Width - 3
        DG_Report.Height = Grid_Pnl.Height - 3

    End Sub

    Private Sub CustStatement_Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Dock = DockStyle.Fill
        ' Sizing the box again fits it back in its place (Mono's font scaling widens it over the Find button).
        Account_Txt.Size = Account_Txt.Size
        ' Enable the Close all menu item
        Main_Frm.FormTxt.Text = Me.Text
        Main_Frm.CloseAllToolStripMenuItem.Enabled = True

        'Set the main panel size
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height

        'Resize the report grid
        Grid_Pnl.Width = Main_Pnl.Width - 40
        Grid_Pnl.Height = Main_Pnl.Height - 40 - 75
        DG_Report.Width = Grid_Pnl.Width - 3
        DG_Report.Height = Grid_Pnl.Height - 3

        Account_Txt.Focus()

        Account_Txt.Focus()

        GetSettings()
        ' AutoRefresh is read again after GetSettings, so the toggle reflects the settings just
        ' loaded.
        AutoRefresh = Settings.AutoRefresh
        If AutoRefresh = True Then
            AutoRefresh_Btm.Checked = True
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh Off"
        Else
            AutoRefresh_Btm.Checked = False
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh On"
        End If

        PopulatefiscalYear()

    End Sub

    ''' <summary>
    ''' Fills the twelve months from the one-based FYMthsName. It selects the current fiscal year
    ''' when CurrentFY is set, and otherwise the last entry of FYs. Setting the combo text raises
    ''' SelectedIndexChanged, which stores FiscalYear.
    ''' </summary>
    Sub PopulatefiscalYear()
        On Error Resume Next
        Dim I As Integer
        'Clear the fiscal years combobox
        FiscalYear_Cbx.Items.Clear()
        FromPeriod_Cbx.Items.Clear()
        ToPeriod_Cbx.Items.Clear()
        'Get Fiscal Year settings
        If FYSet Then
            'Fill in the months comboboxes
            For I = 1 To 12
                FromPeriod_Cbx.Items.Add(FYMthsName(I).ToString)
                ToPeriod_Cbx.Items.Add(FYMthsName(I).ToString)
            Next I

            'By default set the From period and To Period combobox to the first and last months
            FromPeriod_Cbx.Text = FYMthsName(1).ToString
            ToPeriod_Cbx.Text = FYMthsName(12).ToString

            'Set the date interval
            FromDate_Dtp.Value = FirstDayinCurrFY
            ToDate_Dtp.Value = LastDayinCurrFY

            'Populate the fiscal year combobox with available fiscal years
            For I = 0 To FYs.Count - 1

                FiscalYear_Cbx.Items.Add(FYs(I))

                'Make the current fiscal year the current selection
                If CurrentFY <> "" Then
                    FiscalYear_Cbx.Text = CurrentFY
                    FiscalYear = FiscalYear_Cbx.Text
                End If

            Next I

            'If no current fiscal year found set the selection to the recent fiscal year
            If FiscalYear_Cbx.Text = "" Then
                FiscalYear_Cbx.SelectedIndex = FYs.Count - 1
            End If

        Else    'If fiscal year is not set display setup
            ' Without fiscal year settings the combo holds a single "...Setup..." item. Choosing
            ' it opens the fiscal year settings on the control form.
            FiscalYear_Cbx.Items.Add("...Setup...")
        End If

    End Sub

    Sub ResetAccount()
        On Error Resume Next
        ' AccFound is left to the caller. Reset_Btm_Click clears it right after.
        AccID_Txt.Text = ""
        Account_Txt.Text = ""
        CustCompanyName_Txt.Text = ""
        Parent_Txt.Text = ""
        CustCity_Txt.Text = ""
        CustCountry_Txt.Text = ""
        AccID_Txt.ReadOnly = False
        Account_Txt.ReadOnly = False
        DG_Report.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Every value is bound as a text parameter of up to 255 characters, in the order given, to the
    ''' ? marks of SQL. The static cursor is what makes RecordCount a real count, which callers test
    ''' before reading.
    ''' </summary>
    Private Sub OpenRecordset(ByVal Rs As ADODB.Recordset, ByVal Cn As ADODB.Connection, ByVal SQL As String, ByVal ParamArray Values() As Object)
        'Open the recordset with the values passed as query parameters
        Dim Cmd As New ADODB.Command
        Dim Value As Object
        Cmd.ActiveConnection = Cn
        Cmd.CommandText = SQL
        For Each Value In Values
            Cmd.Parameters.Append(Cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CStr(Value)))
        Next
        Rs.Open(Cmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
    End Sub

    Sub CheckAccount()
        On Error Resume Next

        Dim Cn As New ADODB.Connection
        Dim CnCust As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim RsCust As New ADODB.Recordset
        Dim SQL As String
        Dim SQLValues() As Object
        Dim SQLCust As String

        DG_Report.Rows.Clear()

        ' AccCheckType is set by the GotFocus handlers and cleared on LostFocus. With any other
        ' value, no query runs.
        If AccCheckType = "ID" Then 'create the SQL string based on the AccCheckType
            'If AccCheckType = "ID" Then set the Check and SQL values based on Account ID
            AccCheck = AccID_Txt.Text
            SQL = "select * from COA where COA.Acc_ID = ?"
            SQLValues = New Object() {AccCheck}
        ElseIf AccCheckType = "Account" Then
            'If AccCheckType = "Account" then set the Check and SQL values based on Account Name
            AccCheck = Account_Txt.Text
            SQL = "select * from COA where COA.Account = ?"
            SQLValues = New Object() {AccCheck}
        Else
            Exit Sub
        End If

        Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        'open connection to the database
        Cn.Open()

        OpenRecordset(Rs, Cn, SQL, SQLValues)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            AccID_Txt.Text = Rs("Acc_ID").Value
            Account_Txt.Text = Rs("Account").Value
            If Not IsDBNull(Rs("ParentName").Value) Then
                Parent_Txt.Text = Rs("ParentName").Value
            Else
                Parent_Txt.Text = ""
            End If

            SQLCust = "select * from Customers_Details where Customers_Details.Acc_ID = ?"

            CnCust.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            CnCust.Open()

            ' Customer details are looked up by the Acc_ID read from COA, not by the typed text,
            ' so a lookup by name still reaches them.
            OpenRecordset(RsCust, CnCust, SQLCust, Rs("Acc_ID").Value)
            If RsCust.RecordCount > 0 Then
                RsCust.MoveFirst()
                CustCompanyName_Txt.Text = RsCust("CustCompanyName").Value
                If Not IsDBNull(RsCust("CustCountry").Value) Then
                    CustCountry_Txt.Text = RsCust("CustCountry").Value
                Else
                    CustCountry_Txt.Text = ""
                End If
                If Not IsDBNull(RsCust("CustCity").Value) Then
                    CustCity_Txt.Text = RsCust("CustCity").Value
                Else
                    CustCity_Txt.Text = ""
                End If
            End If
            ' Locking both boxes marks the account as chosen. Find_Btm_Click reads ReadOnly to
            ' decide whether to seed the search, and ResetAccount unlocks them.
            AccID_Txt.ReadOnly = True
            Account_Txt.ReadOnly = True
            AccFound = True

            If AutoRefresh = True Then   'Refresh the report if automatic refresh status is on
                Run()
            End If

        Else                        'If the account not found
            ' An unmatched ID or name opens the customer search list instead of showing an error.
            Find_Btm.PerformClick()
        End If
        Rs.Close()
        Cn.Close()

    End Sub

    ''' <summary>
    ''' Same lookup as CheckAccount, but used when a box loses focus, so a miss does nothing rather
    ''' than opening the search dialog.
    ''' </summary>
    Sub CheckAccountOnFocus()
        On Error Resume Next

        Dim Cn As New ADODB.Connection
        Dim CnCust As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim RsCust As New ADODB.Recordset
        Dim SQL As String
        Dim SQLValues() As Object
        Dim SQLCust As String

        DG_Report.Rows.Clear()

        If AccCheckType = "ID" Then 'create the SQL string based on the AccCheckType
            'If AccCheckType = "ID" Then set the Check and SQL values based on Account ID
            AccCheck = AccID_Txt.Text
            SQL = "select * from COA where COA.Acc_ID = ?"
            SQLValues = New Object() {AccCheck}
        ElseIf AccCheckType = "Account" Then
            'If AccCheckType = "Account" then set the Check and SQL values based on Account Name
            AccCheck = Account_Txt.Text
            SQL = "select * from COA where COA.Account = ?"
            SQLValues = New Object() {AccCheck}
        Else
            Exit Sub
        End If

        Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        'open connection to the database
        Cn.Open()

        OpenRecordset(Rs, Cn, SQL, SQLValues)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            AccID_Txt.Text = Rs("Acc_ID").Value
            Account_Txt.Text = Rs("Account").Value
            If Not IsDBNull(Rs("ParentName").Value) Then
                Parent_Txt.Text = Rs("ParentName").Value
            Else
                Parent_Txt.Text = ""
            End If

            SQLCust = "select * from Customers_Details where Customers_Details.Acc_ID = ?"

            CnCust.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            CnCust.Open()

            OpenRecordset(RsCust, CnCust, SQLCust, Rs("Acc_ID").Value)
            If RsCust.RecordCount > 0 Then
                RsCust.MoveFirst()
                CustCompanyName_Txt.Text = RsCust("CustCompanyName").Value
                CustCountry_Txt.Text = RsCust("CustCountry").Value
                CustCity_Txt.Text = RsCust("CustCity").Value
            End If
            AccID_Txt.ReadOnly = True
            Account_Txt.ReadOnly = True
            AccFound = True

            If AutoRefresh = True Then   'Refresh the report if automatic refresh status is on
                Run()
            End If

        End If
        Rs.Close()
        Cn.Close()

    End Sub

    Private Sub Run_Btm_Click(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        Run()
    End Sub

    Sub Run()

        Try

            ' AccFound is set True only by a successful account lookup and is cleared by Reset.
            If AccFound = False Then
                MsgBox("Please select a valid account!", , Me.Text)
                Exit Sub
            End If


            'This report only used for a group and will not be used for accounts. 
            'A ledger view must be used for a specific account
            If Parent_Txt.Text = "" Then
                ' An empty customer group stops the run. Both boxes are highlighted and the form
                ' is reset through Reset_Btm, which also clears AccFound. Timer1 then removes the
                ' highlight.
                AccID_Txt.BackColor = Color.DeepSkyBlue
                Account_Txt.BackColor = Color.DeepSkyBlue
                MsgBox("Account statement can not be produced on that level. Please select an account or a group of accounts!", , Me.Text)

                Reset_Btm.PerformClick()
                Account_Txt.Focus()

                Timer1.Enabled = True
                Exit Sub
            End If

            'If Date options selection is not to run report by transaction dates (Default) then find from and to transaction dates 
            'Verify that the date at least falls in the current fiscal year
            Dim Cn As New ADODB.Connection
            Dim Rs As New ADODB.Recordset
            Dim SQL As String
            Dim OBBalance As Decimal
            Dim I As Integer
            Dim FiscalYear1 As String
            Dim FiscalYear2 As String
            Dim Cat As String
            Dim PeriodCol As String
            Dim OBDate As Date
            Dim OBPeriodDate As Date
            Dim LineDebit As Decimal
            Dim LineCredit As Decimal
            Dim Row As Integer
            OBBalance = 0

            If Period_Rbn.Checked = True Then 'Assume FromDate = 1st day in a month
                ' OBPeriodNo is the zero-based position of the From month in the fiscal year. 0
                ' means the first fiscal month, whose brought-forward figure is read from the
                ' Balances OB column below.
                OBPeriodNo = FromPeriod_Cbx.SelectedIndex
                ' Fiscal months that come numerically before the first fiscal month fall in the
                ' next calendar year. If the fiscal year starts in month 7 and FiscalYear is Y,
                ' picking month 3 gives Y + 1, while month 9 stays in Y.
                If FYMthsNo(FromPeriod_Cbx.SelectedIndex + 1).ToString < FYMthsNo(1) Then
                    FiscalYear1 = FiscalYear + 1
                Else
                    FiscalYear1 = FiscalYear
                End If
                If FYMthsNo(ToPeriod_Cbx.SelectedIndex + 1).ToString < FYMthsNo(1) Then
                    FiscalYear2 = FiscalYear + 1
                Else
                    FiscalYear2 = FiscalYear
                End If
                FromPeriod = DateSerial(FiscalYear1, FYMthsNo(FromPeriod_Cbx.SelectedIndex + 1).ToString, 1)
                ' DateSerial with day 0 gives the last day of the month before, so asking for the
                ' month after the chosen one gives the chosen month's last day. For month 2 this
                ' is DateSerial(Y, 3, 0), the last day of February. For month 12, DateSerial(Y,
                ' 13, 0) rolls over to the last day of December in Y.
                ToPeriod = DateSerial(FiscalYear2, FYMthsNo(ToPeriod_Cbx.SelectedIndex + 1).ToString + 1, 0) 'Last day of the month
            Else
                'To calculate the OB balance find the first day of the From date's month, in the
                'next calendar year when that month comes before the first fiscal month
                If Month(FromDate_Dtp.Value) < FYMthsNo(1) Then
                    FiscalYear1 = FiscalYear + 1
                Else
                    FiscalYear1 = FiscalYear
                End If
                OBDate = (DateSerial(FiscalYear1, Month(FromDate_Dtp.Value), 1))
                ' The opening balance takes in every line up to the day before the From date, so
                ' no day is counted both in the opening balance and in the listed lines.
                OBPeriodDate = FromDate_Dtp.Value.AddDays(-1)
                FromPeriod = FromDate_Dtp.Value
                ToPeriod = ToDate_Dtp.Value
                ' In date mode the balance column index is the fiscal month of the From date's
                ' calendar month, less one.
                OBPeriodNo = FYMthsNoToIndex(Month(FromDate_Dtp.Value)).ToString - 1
            End If

            ' Find the type of account (Asset, Liability...).
            ' We need to know this since the operation that will be used to calculate the periodic balance and the open balance depends on the type
            'Credit Nature = Credit - Debit (L, I, C, T)
            'Debit Nature = Debit - Credit ( A, ex, C, T)
            SQL = "select COA.Cat from COA where COA.Acc_ID = ?"

            Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            Cn.Open()
            OpenRecordset(Rs, Cn, SQL, AccID_Txt.Text)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                ' Cat stays empty when no COA row matches, and the nature tests below then treat
                ' the account as credit-natured.
                Cat = Rs("Cat").Value
            End If
            Rs.Clone()
            Cn.Close()
            'Create bold font for the open balance line
            Dim BoldFont As New Font("Microsoft Sans Serif", 8.5, FontStyle.Bold)

            'Find the period column
            PeriodCol = GlobalSubs.PeriodCol(OBPeriodNo)

            'Empty the flex grid
            DG_Report.Rows.Clear()
            ' Find all the GL entries and Fx balances between the from date and the To date (entered by the user using the calendar)

            'Note that we want to locate all the accounts for this customer (the accounts whose ID starts with the customer ID) and
            'collect all of its recorded transactions, Hence, we use instr(GL.Acc_ID, AccID) = 1 in the sql statement
            '_______________________________________________________________________________________________________________________________________
            SQL = "select * from GL where instr(GL.Acc_ID, ?) =1  and GL.Fiscal_Year = ? and GL.Trans_Date Between #" & _
            Format(OBDate, "yyyy/MM/dd") & "# and #" & _
               Format(OBPeriodDate, "yyyy/MM/dd") & "# order by GL.Trans_Date"

            ' The date bounds are written into the SQL text as # literals. Only the account ID and
            ' fiscal year travel as parameters.
            Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            'open connection to the database
            Cn.Open()
            ' instr(GL.Acc_ID, ?) = 1 is a prefix match. An ID of 1201 also takes in 120101 and
            ' 120102, so the statement covers every account under the selected one. The bound
            ' values follow the order of the ? marks: account ID, then fiscal year.
            OpenRecordset(Rs, Cn, SQL, AccID_Txt.Text, FiscalYear)
            'Calculate total OB by summing up the balances of all accounts subject to this report
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                For I = 0 To Rs.RecordCount - 1
                    'Summ the OB balances
                    If Cat = "Asset" Or Cat = "Expense" Or Cat = "Cost" Or Cat = "Tax" Then
                        ' Asset, Expense, Cost and Tax accounts are debit-natured and grow by
                        ' Debit - Credit. Every other category grows by Credit - Debit.
                        OBBalance = OBBalance + Rs("Debit").Value - Rs("Credit").Value
                    Else
                        OBBalance = OBBalance + Rs("Credit").Value - Rs("Debit").Value
                    End If

                    Rs.MoveNext()
                Next I
            End If

            Rs.Clone()
            Cn.Close()

            'Then TO calculate the open balances befor the from period we need the fx balance field to find the opening balance
            'if the FromPeriod_Cbx.SelectedIndex = 0 then we don't need any calculations by adding fx balances
            If OBPeriodNo = 0 Then
                'The fx balance field is labeled OB
                SQL = "select sum(Balances.OB)" & " from Balances where instr(balances.Acc_ID, ?) =1  and Balances.FiscalYear = ? "
            Else
                'The fx balance field is labeled for all other cases
                SQL = "select sum(Balances." & PeriodCol & ") from Balances where instr(balances.Acc_ID, ?) =1  and Balances.FiscalYear = ? "
            End If

            Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            'open connection to the database
            Cn.Open()
            ' Same parameter order as the GL query: account ID prefix, then fiscal year.
            OpenRecordset(Rs, Cn, SQL, AccID_Txt.Text, FiscalYear)
            'Calculate total OB by summing up the balances of all accounts subject to this report
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                'Display the opening balance
                DG_Report.Rows.Add()
                ' Column indexes follow the designer order: 0 date, 1 transaction ID, 2
                ' description, 3 invoice, 4 receipt, 5 debit, 6 credit, 7 balance.
                DG_Report(2, 0).Value = "Opening Balances as at " & FromPeriod
                DG_Report(2, 0).Style.BackColor = Color.Yellow

                'Display Accumulative balance
                DG_Report(7, 0).Value = If(IsDBNull(Rs(0).Value), 0, Rs(0).Value) + OBBalance
                DG_Report(7, 0).Style.BackColor = Color.Yellow
            Else 'If no balance found then there is no transactions for this account and we can just exit from the sub
                Console.Beep()
                Main_Frm.ToolStripStatusLabel.Text = "No Transactions found!"
                Main_Frm.InfoTimer.Enabled = True
                Exit Sub
            End If

            Rs.Clone()
            Cn.Close()

            ' Transaction rows start at 1 because row 0 is the opening balance. Each running
            ' balance reads column 7 of the row above.
            Row = 0
            'Now do the same thing for all transactions in the period of the report from the FromPeriod till the ToPeriod
            SQL = "select * from GL where instr(GL.Acc_ID, ?) =1  and GL.Fiscal_Year = ? and GL.Trans_Date Between #" & _
            Format(FromPeriod, "yyyy/MM/dd") & "# and #" & _
               Format(ToPeriod, "yyyy/MM/dd") & "# order by GL.Trans_Date, GL.Trans_ID, GL.Line_Position"

            Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            'open connection to the database
            Cn.Open()
            ' Ordering by date, then Trans_ID, then Line_Position keeps the lines of one entry
            ' together and in entry order, so the running balance comes out the same on every run.
            OpenRecordset(Rs, Cn, SQL, AccID_Txt.Text, FiscalYear)
            'List the transactions with the running balance
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                For I = 0 To Rs.RecordCount - 1
                    DG_Report.Rows.Add()
                    Row = Row + 1
                    LineDebit = 0
                    LineCredit = 0
                    DG_Report(0, Row).Value = Rs("Trans_Date").Value
                    DG_Report(1, Row).Value = Rs("Trans_ID").Value
                    DG_Report(1, Row).Style.ForeColor = Color.Blue
                    DG_Report(2, Row).Value = Rs("Line_Desc").Value
                    ' A zero amount leaves the Debit or Credit cell empty instead of showing 0.00,
                    ' while still counting as 0 in the balance.
                    If Rs("Debit").Value = 0 Then
                        LineDebit = 0
                    Else
                        LineDebit = Rs("Debit").Value
                        DG_Report(5, Row).Value = Rs("Debit").Value
                    End If
                    If Rs("Credit").Value = 0 Then
                        LineCredit = 0
                    Else
                        LineCredit = Rs("Credit").Value
                        DG_Report(6, Row).Value = Rs("Credit").Value
                    End If
                    If Cat = "Asset" Or Cat = "Expense" Or Cat = "Cost" Or Cat = "Tax" Then
                        ' For a debit-natured account, a previous balance of 1,000.00 and a line
                        ' debit of 250.00 with no credit give 1,250.00. A credit-natured account
                        ' would show 750.00.
                        DG_Report(7, Row).Value = DG_Report(7, Row - 1).Value + LineDebit - LineCredit
                    Else
                        DG_Report(7, Row).Value = DG_Report(7, Row - 1).Value + LineCredit - LineDebit
                    End If

                    ' Moving on before the last-row test is harmless because the static cursor
                    ' keeps RecordCount fixed.
                    Rs.MoveNext()

                    'Highlight the balance of the last row
                    If I = Rs.RecordCount - 1 Then
                        DG_Report(7, Row).Style.BackColor = Color.CornflowerBlue
                        DG_Report(7, Row).Style.ForeColor = Color.White
                    End If
                Next I
            End If

            Rs.Close()
            Cn.Close()
            ' Clearing the current cell leaves nothing selected, so it is a later click on an ID
            ' that sets CurrentCell for JumpToDoc.
            If Not DG_Report.CurrentCell Is Nothing Then
                DG_Report.CurrentCell.Selected = False
                DG_Report.CurrentCell = Nothing
            End If

        Catch ex As Exception
            ' Any failure first checks the database link. When DBConnected is False, the form
            ' disposes itself instead of showing a message.
            DBCheckCommunicated()
            If DBConnected = False Then
                Me.Dispose()
                GC.Collect()
            Else
                MsgBox("An error has occurred. Please try again later!", , Me.Text)
                Exit Sub
            End If
        End Try
    End Sub

    Private Sub DG_Report_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellClick
        On Error Resume Next
        ' Only the Transaction ID column opens a document. An empty cell, such as the one in the
        ' opening-balance row, does nothing.
        If e.ColumnIndex = 1 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                DG_Report.Cursor = Cursors.AppStarting
                JumpToDoc()
            End If
        End If

    End Sub

    Sub JumpToDoc()
        On Error Resume Next
        Dim Frm As System.Windows.Forms.Form
        Dim DocType As String
        'Select the form and set the document type
        If Mid(DG_Report.CurrentCell.Value, 6, 2) = "JE" Then
            Frm = JE_Frm
            ' A form with an entry in progress is never loaded with another document. Only a Yes
            ' answer brings that form forward; No or Cancel leave it as is.
            If JE_Frm.EditMode = True Then 'Another entry is in progress on this form
                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbCrLf & vbCrLf _
                          & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, Frm.Text) = MsgBoxResult.Yes Then
                    Frm.MdiParent = Main_Frm
                    Frm.Show()
                    Frm.Focus()
                End If
                Exit Sub
            Else
                DocType = "Transactions"
            End If
        ElseIf Mid(DG_Report.CurrentCell.Value, 6, 2) = "GE" Then
            Frm = GE_Frm
            If GE_Frm.EditMode = True Then 'Another entry is in progress on this form
                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbCrLf & vbCrLf _
                          & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, Frm.Text) = MsgBoxResult.Yes Then
                    Frm.MdiParent = Main_Frm
                    Frm.Show()
                    Frm.Focus()
                End If
                Exit Sub
            Else
                DocType = "GE"
            End If
        ElseIf Mid(DG_Report.CurrentCell.Value, 6, 2) = "SI" Then
            Frm = SI_Frm
            If SI_Frm.EditMode = True Then 'Another entry is in progress on this form
                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbCrLf & vbCrLf _
                          & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, Frm.Text) = MsgBoxResult.Yes Then
                    Frm.MdiParent = Main_Frm
                    Frm.Show()
                    Frm.Focus()
                End If
                Exit Sub
            Else
                DocType = "SI"
            End If
        ElseIf Mid(DG_Report.CurrentCell.Value, 6, 2) = "RC" Then
            Frm = RC_Frm
            If RC_Frm.EditMode = True Then 'Another entry is in progress on this form
                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbCrLf & vbCrLf _
                          & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, Frm.Text) = MsgBoxResult.Yes Then
                    Frm.MdiParent = Main_Frm
                    Frm.Show()
                    Frm.Focus()
                End If
                Exit Sub
            Else
                DocType = "RC"
            End If
        End If

        If DG_Report.RowCount > 0 Then
            Dim Cn As New ADODB.Connection
            Dim Rs As New ADODB.Recordset
            Dim SQL As String

            If DG_Report.CurrentCell.ColumnIndex = 1 Then
                ' DocType comes only from the branches above. The transaction ID itself is bound
                ' as a parameter.
                SQL = "select * from " & DocType & "  where " & DocType & ".Trans_ID = ?"

                Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                Cn.Open()
                OpenRecordset(Rs, Cn, SQL, DG_Report.CurrentCell.Value)

                If Rs.RecordCount > 0 Then
                    Rs.MoveFirst()
                    Frm.MdiParent = Main_Frm
                    Frm.Show()
                    ' The default instance field is compared so the branch matches the form picked
                    ' by prefix. Fiscal year and transaction number are set on that form before
                    ' its FindEntry is called.
                    If Frm Is My.Forms.m_JE_Frm Then
                        JE_Frm.FiscalYear_Cbx.Text = Rs("Fiscal_Year").Value
                        JE_Frm.TransNo_Txt.Text = Rs("Trans_No").Value
                        JE_Frm.TransNo = Rs("Trans_No").Value
                        JE_Frm.FindEntry()
                    ElseIf Frm Is My.Forms.m_GE_Frm Then
                        GE_Frm.FiscalYear_Cbx.Text = Rs("Fiscal_Year").Value
                        GE_Frm.TransNo_Txt.Text = Rs("Trans_No").Value
                        GE_Frm.TransNo = Rs("Trans_No").Value
                        GE_Frm.FindEntry()
                    ElseIf Frm Is My.Forms.m_SI_Frm Then
                        SI_Frm.FiscalYear_Cbx.Text = Rs("Fiscal_Year").Value
                        SI_Frm.TransNo_Txt.Text = Rs("Trans_No").Value
                        SI_Frm.TransNo = Rs("Trans_No").Value
                        SI_Frm.FindEntry()
                    ElseIf Frm Is My.Forms.m_RC_Frm Then
                        RC_Frm.FiscalYear_Cbx.Text = Rs("Fiscal_Year").Value
                        RC_Frm.TransNo_Txt.Text = Rs("Trans_No").Value
                        RC_Frm.TransNo = Rs("Trans_No").Value
                        RC_Frm.FindEntry()
                    End If
                    Frm.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub DG_Report_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.CellMouseDown
        On Error Resume Next
        ' The hand cursor marks IDs that open a document.
        If e.ColumnIndex = 1 And e.RowIndex >= 0 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                DG_Report.Cursor = Cursors.Hand
            End If
        End If
    End Sub

    Private Sub DG_Report_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.CellMouseMove
        On Error Resume Next
        If e.ColumnIndex = 1 And e.RowIndex >= 0 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                DG_Report.Cursor = Cursors.Hand
            Else
                DG_Report.Cursor = Cursors.Default
            End If
        Else
            DG_Report.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub DG_Report_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.CellMouseUp
        On Error Resume Next
        If e.ColumnIndex = 1 And e.RowIndex >= 0 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                ' Mouse-up switches to AppStarting while the document form loads.
                DG_Report.Cursor = Cursors.AppStarting
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Timer1 keeps its default 100 ms interval. Counter rises 100 per tick and is tested
        ' before the increment, so the first highlight clears on the eighth tick. Because the
        ' increment still runs after the reset, the next highlight starts from 100 and clears one
        ' tick sooner.
        If Counter = 700 Then
            AccID_Txt.BackColor = Color.White
            Account_Txt.BackColor = Color.White
            Counter = 0
            Timer1.Enabled = False
        End If
        Counter += 100
    End Sub

    Private Sub Parent_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub Select_Btm_Click(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        CheckAccount()
        If AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If FiscalYear_Cbx.Text <> "" Then
            FromPeriod_Cbx.Text = FYMthsName(1).ToString
            ToPeriod_Cbx.Text = FYMthsName(12).ToString

            FromDate_Dtp.Value = FirstDayinCurrFY
            ToDate_Dtp.Value = LastDayinCurrFY

            FiscalYear = FiscalYear_Cbx.Text
            'Display the report if the customer is selected.
            If AccFound = True And AutoRefresh = True Then
                Run()
            End If

        Else
            FromPeriod_Cbx.Enabled = False
            ToPeriod_Cbx.Enabled = False
            FromDate_Dtp.Enabled = False
            ToDate_Dtp.Enabled = False
        End If
    End Sub

    Private Sub Account_Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Account_Txt.GotFocus
        On Error Resume Next
        AccCheckType = "Account"
    End Sub

    Private Sub Account_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Account_Txt.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If Account_Txt.Text <> "" Then
                CheckAccount()
            End If
        End If
    End Sub

    Private Sub AccID_Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccID_Txt.GotFocus
        On Error Resume Next
        AccCheckType = "ID"
    End Sub

    Private Sub AccID_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles AccID_Txt.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If AccID_Txt.Text <> "" Then
                CheckAccount()
            End If
        End If
    End Sub

    Private Sub AccID_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccID_Txt.LostFocus
        On Error Resume Next
        ' Only an unresolved entry is looked up. After a match both boxes are read-only, and
        ' AccFound stays True until Reset.
        If AccFound = False Then
            If AccID_Txt.Text <> "" Then
                CheckAccountOnFocus()
            End If
        End If
        ' AccCheckType is cleared only after the lookup, because CheckAccountOnFocus reads it to
        ' choose between ID and name.
        AccCheckType = ""
    End Sub

    Private Sub Account_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Account_Txt.LostFocus
        On Error Resume Next
        If AccFound = False Then
            If Account_Txt.Text <> "" Then
                CheckAccountOnFocus()
            End If
        End If
        AccCheckType = ""
    End Sub

    Private Sub FromDate_Dtp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FromDate_Dtp.ValueChanged
        On Error Resume Next
        'If the end date is before the from date set it to the from date
        If ToDate_Dtp.Value < FromDate_Dtp.Value Then
            ' Setting ToDate_Dtp.Value raises ToDate_Dtp_ValueChanged, so with auto refresh on,
            ' Run can execute from both handlers for one change.
            ToDate_Dtp.Value = FromDate_Dtp.Value
            Main_Frm.ToolStripStatusLabel.Text = "Invalid Date Selection!"
            Main_Frm.InfoTimer.Enabled = True
        End If
        Dim Cn As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim SQL As String

        If FiscalYear_Cbx.Text <> "" Then
            SQL = "select * from FiscalYears where FiscalYears.FY = ? "

            Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            Cn.Open()
            OpenRecordset(Rs, Cn, SQL, FiscalYear)

            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                If FromDate_Dtp.Value < Rs("FirstDayinFY").Value Or FromDate_Dtp.Value > Rs("LastDayinFY").Value Then
                    Console.Beep()

                    Main_Frm.ToolStripStatusLabel.Text = "Please select a date that falls in the " & _
                    FiscalYear & " Fiscal Year!"
                    Main_Frm.InfoTimer.Enabled = True
                    ' A From date outside the selected fiscal year is pulled back to its first
                    ' day. The assignment re-enters this handler, which then finds the date in
                    ' range.
                    FromDate_Dtp.Value = Rs("FirstDayinFY").Value

                End If

            End If
            Rs.Close()
            Cn.Close()

        End If
        'Display the report if the customer is selected.
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub ToDate_Dtp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToDate_Dtp.ValueChanged
        On Error Resume Next
        'If the end date is before the from date set it to the from date
        If ToDate_Dtp.Value < FromDate_Dtp.Value Then
            ToDate_Dtp.Value = FromDate_Dtp.Value
            Main_Frm.ToolStripStatusLabel.Text = "Invalid Date Selection!"
            Main_Frm.InfoTimer.Enabled = True
        End If
        Dim Cn As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim SQL As String

        If FiscalYear_Cbx.Text <> "" Then
            SQL = "select * from FiscalYears where FiscalYears.FY = ? "

            Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            Cn.Open()
            OpenRecordset(Rs, Cn, SQL, FiscalYear)

            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                If ToDate_Dtp.Value < Rs("FirstDayinFY").Value Or ToDate_Dtp.Value > Rs("LastDayinFY").Value Then
                    Console.Beep()

                    Main_Frm.ToolStripStatusLabel.Text = "Please select a date that falls in the " & _
                    FiscalYear & " Fiscal Year!"
                    Main_Frm.InfoTimer.Enabled = True
                    ' A To date outside the selected fiscal year is moved to its last day,
                    ' re-entering this handler the same way.
                    ToDate_Dtp.Value = Rs("LastDayinFY").Value
                End If

            End If
            Rs.Close()
            Cn.Close()

        End If
        'Display the report if the customer is selected.
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub Reset_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Reset_Btm.Click
        On Error Resume Next
        ResetAccount()
        AccFound = False
        Account_Txt.Focus()
    End Sub

    Private Sub ExportToExcel_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.Click
        Dim Col As Integer, Col1 As Integer

        'Verify that a customer is selected
        On Error GoTo Error_Handler

        ' An account counts as selected here when the customer group is filled, the same test Run
        ' uses.
        If Parent_Txt.Text = "" Then
            MsgBox("Please select an Account!", , "Account Statement")
            Account_Txt.BackColor = Color.DeepSkyBlue
            Timer1.Enabled = True
            Account_Txt.Focus()
            Exit Sub
        End If

        ExcelApplication.Visible = True
        ExcelWorkbook = ExcelApplication.Workbooks.Add
        Dim xlWorkSheet As Excel.Worksheet = ExcelWorkbook.ActiveSheet

        Dim I As Integer, J As Integer
        Col = 0
        ' Headers go to sheet row 1, and Col1 counts visible columns only, so hidden grid columns
        ' leave no gap.
        For I = 0 To DG_Report.Columns.Count - 1
            If DG_Report.Columns(Col).Visible = True Then
                Col1 = Col1 + 1
                xlWorkSheet.Cells(1, Col1).Value = DG_Report.Columns(Col).HeaderText
                xlWorkSheet.Cells(1, Col1).font.bold = True
            End If
            Col = Col + 1

        Next I
        'Select the Excel cell, in the range with the defaults settings.
        xlWorkSheet.Rows(2).select()
        Col1 = 0
        'Write all the grid values to the spread sheet
        For J = 0 To DG_Report.Rows.Count - 1
            Col = 0
            Col1 = 0
            For I = 0 To DG_Report.Columns.Count - 1
                If DG_Report.Columns(Col).Visible = True Then
                    Col1 = Col1 + 1
                    If DG_Report(Col, J).Value Is Nothing Then
                        xlWorkSheet.Cells(J + 2, Col1).value = ""
                    Else
                        xlWorkSheet.Cells(J + 2, Col1).value = DG_Report(Col, J).Value
                        If Col1 = 4 Or Col1 = 5 Or Col1 = 6 Then
                            xlWorkSheet.Cells(J + 2, Col1).NumberFormat = "#,###,###"
                        End If
                    End If
                End If
                Col = Col + 1

            Next I
        Next J

        For I = 0 To DG_Report.Columns.Count - 1
            Col1 = I + 1
            If DG_Report.Columns(I).Visible = True Then
                xlWorkSheet.Columns(Col1).AutoFit()
            End If
        Next
        ExcelApplication.Visible = True
        ExcelApplication.UserControl = True
        Exit Sub
Error_Handler:
        MsgBox("An error has occurred. Please try again later!", , Me.Text)

    End Sub


    Private Sub AutoRefresh_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AutoRefresh_Btm.Click
        On Error Resume Next
        ' Only this form's field changes here; Settings.AutoRefresh is not written.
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

    Private Sub Refresh_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Run_Btm.Click
        On Error Resume Next
        ' Only the name box is checked here. Run itself rejects an account not confirmed by a
        ' lookup.
        If Account_Txt.Text <> "" Then
            Run()
        Else
            MsgBox("Please select an account!", , Me.Text)
        End If
    End Sub

    Private Sub FromPeriod_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FromPeriod_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FromPeriod_Cbx.SelectedIndex > ToPeriod_Cbx.SelectedIndex Then
            ' Keeps From at or before To by copying the text across. That change raises the other
            ' combo's SelectedIndexChanged, which may run the report as well.
            ToPeriod_Cbx.Text = FromPeriod_Cbx.Text
            Main_Frm.ToolStripStatusLabel.Text = "Invalid Date Selection!"
            Main_Frm.InfoTimer.Enabled = True
        End If
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub ToPeriod_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ToPeriod_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FromPeriod_Cbx.SelectedIndex > ToPeriod_Cbx.SelectedIndex Then
            ' Same rule from the other side: From is pulled back to To, raising the From combo's
            ' handler.
            FromPeriod_Cbx.Text = ToPeriod_Cbx.Text
            Main_Frm.ToolStripStatusLabel.Text = "Invalid Date Selection!"
            Main_Frm.InfoTimer.Enabled = True
        End If
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub Period_Rbn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Period_Rbn.CheckedChanged
        On Error Resume Next
        ' Switching options raises CheckedChanged on both radio buttons, one being cleared and one
        ' set. With auto refresh on, Run can therefore execute twice.
        FromDate_Dtp.Enabled = False
        ToDate_Dtp.Enabled = False
        FromPeriod_Cbx.Enabled = True
        ToPeriod_Cbx.Enabled = True
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub TransDate_Rbn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TransDate_Rbn.CheckedChanged
        On Error Resume Next
        FromDate_Dtp.Enabled = True
        ToDate_Dtp.Enabled = True
        FromPeriod_Cbx.Enabled = False
        ToPeriod_Cbx.Enabled = False
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub FiscalYear_Cbx_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FiscalYear_Cbx.Text <> "" Then
            If FiscalYear_Cbx.Text = "...Setup..." Then
                Main_Frm.Control_Btm.PerformClick()          'Invoke the control form

                Control_Frm.Focus()
                Control_Frm.Activate()

                Control_Frm.InitialSetup_Btm.PerformClick()         'Invoke FY section menu   
                Control_Frm.FiscalYear_Btm.PerformClick()           'Show Fiscal year button section
                Control_Frm.FYSettings_Btm.PerformClick()           'Show FY Settings menu button

                FiscalYear_Cbx.SelectedIndex = 0
            Else
                ' FiscalYear is what every query binds, so it must follow the combo before Run.
                FiscalYear = FiscalYear_Cbx.Text
            End If
        End If
        DG_Report.Focus()
        If AccFound = True And AutoRefresh = True Then
            Run()
        End If
    End Sub

    Private Sub Find_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Find_Btm.Click
        On Error Resume Next
        ' The typed name seeds the search only while the box is editable.
        If Account_Txt.Text <> "" And Account_Txt.ReadOnly = False Then     'If the ReadOnly property = true then the Account is already selected
            SearchTxt = Account_Txt.Text                                    'This means it was selected from the Search List
            CustomerList_Frm.Search_Txt.Text = SearchTxt
        Else
            SearchTxt = ""
        End If

        ' The list form is told which form opened it, then shown modally.
        CustomerList_Frm.FromForm = Me.Name
        CustomerList_Frm.ShowDialog()
    End Sub

    Private Sub Grid_Pnl_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid_Pnl.SizeChanged
        On Error Resume Next
        DG_Report.Size = Grid_Pnl.Size
    End Sub

    Private Sub AccID_Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AccID_Txt.KeyPress
        On Error Resume Next
        ' Only digits, Backspace, Enter and Escape pass as keystrokes. Enter still reaches KeyDown
        ' to start the lookup.
        If Not Char.IsDigit(e.KeyChar) Then
            If e.KeyChar = Chr(Keys.Back) Or e.KeyChar = Chr(Keys.Enter) Then
                e.Handled = False
            ElseIf e.KeyChar = Chr(Keys.Escape) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Else
            e.Handled = False   'A digit Accepted
        End If

    End Sub
End Class 'Class CustStatement_Frm
