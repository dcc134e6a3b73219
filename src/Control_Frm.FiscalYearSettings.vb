' Sets up and maintains fiscal years in a password-protected Jet database through ADO.
' ViewFYSettings fills the year and first-month combos and a grid from the TimePeriod table.
' SaveFYSettings rewrites the 12 TimePeriod months starting from FYFirstPeriod, stores the opening
' balance year in InitialSettings, seeds two Balances rows and inserts a FiscalYears row, each
' step on its own connection and transaction, then reloads the view and locks the inputs.
' ViewFYStatus lists FiscalYears with their lock state and fills the closing and activation
' combos. OBCarryForward takes the year picked in the closing combo, writes opening balances for
' it into Movements from the prior year's Balances, and marks the year as carried forward. The
' procedures share the form-level values OBYear, FYSet, FYindex, DBConnected, FolderPath and
' DBFileName.
Option Explicit On
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form
    '
    'Form Code Start Here!
    '
#Region "(V.X.X) Parameters"

    'Fiscal Year Parameters
#End Region

#Region "Setting Procedures"

    'Procedure: ViewFYSettings
    'Use: Used to view the fiscal year values from the initial setting.
    'Created: 13 March 2011
    'Last Update: 31 March 2011
    Public Sub ViewFYSettings()
        ' With On Error Resume Next, any failing step, including opening the connection, is
        ' skipped and the lines after it still run, so the grid can stay empty without any
        ' message.
        On Error Resume Next
        '***Check the database connection***
        DBCheckCommunicated()

        If DBConnected = False Then Exit Sub

        If DBConnected = True Then
            ' Initial settings are reloaded before OBYear is read below, so the year list matches
            ' the stored opening balance year.
            InitialSettings.GetInitialSettings()
        Else
            Exit Sub
        End If

        Dim DB_con As New ADODB.Connection
        Dim Setting_Rs As New ADODB.Recordset
        Dim SQL As String
        Dim x As Integer
        Dim rCount As Integer
        Dim ThisYear As Integer
        Dim LastYear As Integer
        Dim NextYear As Integer

        FirstYear_Cbx.Items.Clear()
        ' If the current year is Y, the list offers Y-1, Y and Y+1 with Y selected; this applies
        ' only while no opening balance year has been saved.
        ThisYear = Year(Date.Today.Date)
        NextYear = ThisYear + 1
        LastYear = ThisYear - 1
        ' Once OBYear is set, it is the only year offered, so a saved opening balance year cannot
        ' be swapped for another from this combo.
        If OBYear <> "" Then
            FirstYear_Cbx.Items.Add(OBYear)
            FirstYear_Cbx.Text = OBYear
        Else
            FirstYear_Cbx.Items.Add(LastYear)
            FirstYear_Cbx.Items.Add(ThisYear)
            FirstYear_Cbx.Items.Add(NextYear)
            FirstYear_Cbx.Text = ThisYear
        End If


        FY_Dgv.Rows.Clear()

        SQL = "select * from TimePeriod"

        ' Every procedure in this file builds the same Jet 4.0 connection string from FolderPath
        ' and DBFileName, so a change to the path or password has to be repeated in each copy.
        DB_con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        DB_con.Open()

        ' A static cursor is opened so that RecordCount gives the real number of rows, which the
        ' loop below uses as its bound.
        Setting_Rs.Open(SQL, DB_con, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If Setting_Rs.RecordCount > 0 Then

            Setting_Rs.MoveFirst()
            ' The first row's Mth decides the first-month combo; a null Mth, as in a table that
            ' has never been saved, falls back to the first item.
            If Setting_Rs.Fields("Mth").Value Is System.DBNull.Value Then
                FirstMonth_Cbx.SelectedIndex = 0
            Else
                ' Assigning Text only selects an item when the stored Mth matches one of the
                ' combo's month entries exactly.
                FirstMonth_Cbx.Text = Setting_Rs.Fields("Mth").Value
            End If
            ' rCount is the last zero-based row index, so 12 records give x = 0 to 11, one grid
            ' row per record in table order.
            rCount = Setting_Rs.RecordCount - 1

            For x = 0 To rCount

                FY_Dgv.Rows.Add()
                FY_Dgv.Item(0, x).Value = Setting_Rs.Fields("Index").Value
                FY_Dgv.Item(1, x).Value = Setting_Rs.Fields("Mth").Value
                ' The month cell colour shows whether the settings are already saved: blue once
                ' OBYear exists, yellow before that.
                If OBYear <> "" Then
                    FY_Dgv(1, x).Style.BackColor = Color.Blue
                Else
                    FY_Dgv(1, x).Style.BackColor = Color.Yellow
                End If

                FY_Dgv.Item(2, x).Value = Setting_Rs.Fields("H1_H2").Value
                FY_Dgv.Item(3, x).Value = Setting_Rs.Fields("Quarter").Value

                Setting_Rs.MoveNext()
            Next
        End If

        Setting_Rs.Close()
        DB_con.Close()
        ' Clearing the current cell removes the default highlight; if the grid has no current
        ' cell, the resulting error is skipped under Resume Next.
        FY_Dgv.CurrentCell.Selected = False
        FY_Dgv.CurrentCell = Nothing
    End Sub

    'Procedure: SaveFYSettings
    'Use: Used to save fiscal year settings after each edit entry on the setting form.
    'Created: 01 January 2009
    'Last Update: 20 January 2013
    Public Sub SaveFYSettings()
        'This Sub is used to save the edits on fiscal year settings.
        On Error GoTo err_handler

        ' Four connections to the same file each get their own transaction. They are committed one
        ' by one only after every step has succeeded, and an error before that point rolls all of
        ' them back.
        Dim TimePeriod_con As New ADODB.Connection
        Dim TimePeriod_Rs As New ADODB.Recordset
        Dim Command_sdt As New ADODB.Command
        Dim InitSetting_con As New ADODB.Connection
        Dim InitSet_Rs As New ADODB.Recordset
        Dim FiscalY_con As New ADODB.Connection
        Dim FiscalY_cmd As New ADODB.Command
        Dim Balance_con As New ADODB.Connection
        Dim Balance_Rs As New ADODB.Recordset
        Dim FirstDayInFY As Date
        Dim LastDayinFY As Date
        Dim i As Integer
        Dim SQL As String

        ' The grid is emptied here and refilled by ViewFYSettings at the end of a successful save.
        FY_Dgv.Rows.Clear()

        '***Start the temp database transaction***
        TimePeriod_con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        TimePeriod_con.Open()
        TimePeriod_con.BeginTrans()

        Command_sdt.ActiveConnection = TimePeriod_con

        ' FYindex is a zero-based item index into FirstMonth_Cbx and wraps from 11 to 0. Example:
        ' FYFirstPeriod = 3 gives row 1 item 3 with MthNo 4, row 9 item 11 with MthNo 12, row 10
        ' item 0 with MthNo 1, and row 12 item 2 with MthNo 3.
        FYindex = FYFirstPeriod

        i = 1
        Do Until i > 12
            ' TimePeriod rows are addressed by index 1 to 12. MthNo stores the calendar month
            ' number, FYindex + 1, while Mth stores the month text taken from the combo.
            Command_sdt.CommandText = "update TimePeriod set Timeperiod.Mth='" & FirstMonth_Cbx.Items.Item(FYindex).ToString _
            & "', timeperiod.MthNo=" & CStr(FYindex + 1) & _
            " where timeperiod.index =" & CStr(i)
            Command_sdt.Execute()
            If FYindex < 11 Then
                FYindex = FYindex + 1
            Else
                If FYindex = 11 Then
                    FYindex = 0
                End If
            End If

            i = i + 1
        Loop

        '***End the temp database transaction***
        '*Start the initial settings database transaction*
        SQL = "select * from InitialSettings"

        InitSetting_con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        InitSetting_con.Open()
        InitSetting_con.BeginTrans()

        ' Only the first InitialSettings row is updated; if the table is empty, neither OBYear nor
        ' the in-memory FYSet changes.
        InitSet_Rs.Open(SQL, InitSetting_con, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If InitSet_Rs.RecordCount > 0 Then

            InitSet_Rs.MoveFirst()
            InitSet_Rs.Fields("OBYear").Value = FirstYear_Cbx.Text
            InitSet_Rs.Fields("FYSet").Value = True
            FYSet = True
            InitSet_Rs.Update()

        End If
        InitSet_Rs.Close()
        '*End the initial settings database transaction*
        '**Start the balances sheet database transaction**
        Balance_con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' Single quotes in the year text are doubled so the value stays inside the SQL literal.
        ' The presence of account 3010001 for the year decides whether the seed rows are added.
        SQL = "select * from Balances where Balances.FiscalYear='" & Replace(FirstYear_Cbx.Text, "'", "''") & "' and Balances.Acc_ID = '3010001'"

        Balance_con.Open()
        Balance_con.BeginTrans()

        Balance_Rs.Open(SQL, Balance_con, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' The 3010001 and 3010000 rows are added only when 3010001 is missing, so saving again for
        ' the same year does not duplicate them.
        If Balance_Rs.RecordCount > 0 Then
            'If OBYear does exit in Balance sheet will do nothing
        Else
            ' Calling AddNew a second time makes ADO save the pending first row, and the final
            ' Update saves the second, so both accounts get a row for the year.
            Balance_Rs.AddNew()
            Balance_Rs.Fields("FiscalYear").Value = FirstYear_Cbx.Text
            Balance_Rs.Fields("Acc_ID").Value = "3010001"
            Balance_Rs.AddNew()
            Balance_Rs.Fields("FiscalYear").Value = FirstYear_Cbx.Text
            Balance_Rs.Fields("Acc_ID").Value = "3010000"
            Balance_Rs.Update()
        End If

10:
        Balance_Rs.Close()
        '*End the balances sheet database transaction*
        '**Start the FiscalYears database transaction**
        FirstDayInFY = New Date(FirstYear_Cbx.Text, (FirstMonth_Cbx.SelectedIndex) + 1, 1)
        ' The last day is one day before the same start month a year later. Example: year Y with
        ' month index 3 gives a first day of 1 April Y and a last day of 31 March Y+1. The year
        ' text is converted to an integer implicitly in the line above.
        LastDayinFY = FirstDayInFY.AddMonths(12).AddDays(-1)

        FiscalY_con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        FiscalY_con.Open()
        FiscalY_con.BeginTrans()

        FiscalY_cmd.ActiveConnection = FiscalY_con
        ' The dates are written as text in the current culture's format. A new year starts as
        ' Unlocked with OB_CF 'N' and an empty OB_Refresh; these are the values ViewFYStatus
        ' checks when building the closing list.
        FiscalY_cmd.CommandText = "Insert into FiscalYears (FY, Status,FirstDayinFY,LastDayinFY, OB_CF, OB_Refresh) values ('" _
        & FirstYear_Cbx.Text & "' ,'" & "Unlocked" & "','" & FirstDayInFY & "','" & LastDayinFY & "', 'N', '' )"
        FiscalY_cmd.Execute()

        '**End the FiscalYears database transaction**
        If TimePeriod_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            TimePeriod_con.CommitTrans()
            TimePeriod_con.Close()
        End If

        If InitSetting_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            InitSetting_con.CommitTrans()
            InitSetting_con.Close()
        End If

        If Balance_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            Balance_con.CommitTrans()
            Balance_con.Close()
        End If

        If FiscalY_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            FiscalY_con.CommitTrans()
            FiscalY_con.Close()
        End If

        ' Reloads the grid and combos from the tables just written, then refreshes the in-memory
        ' initial settings when the database is reachable.
        ViewFYSettings()
        If DBConnected = True Then
            InitialSettings.GetInitialSettings()
        Else
            Exit Sub
        End If
        ' Disabling the inputs stops a second save from this form until the controls are enabled
        ' again elsewhere.
        FirstMonth_Cbx.Enabled = False
        FirstYear_Cbx.Enabled = False
        SaveFY_Btm.Enabled = False
        'Refresh other forms when OBYear set
        If Not FinancialStatements_Frm Is Nothing Then FinancialStatements_Frm.PopulateFiscalYear()
        If Not AccStatement_Frm Is Nothing Then AccStatement_Frm.PopulateFiscalYear()
        If Not CustStatement_Frm Is Nothing Then CustStatement_Frm.PopulatefiscalYear()
        If Not SalesAnalysis_Frm Is Nothing Then SalesAnalysis_Frm.PopulateFiscalYear()
        If Not ProfitAndLoss_Frm Is Nothing Then ProfitAndLoss_Frm.PopulateFiscalYear()

        Exit Sub

' Each connection still in the open state has its transaction rolled back; connections never
' opened are closed and are skipped.
err_handler:

        If TimePeriod_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            TimePeriod_con.RollbackTrans()
            TimePeriod_con.Close()
        End If

        If InitSetting_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            InitSetting_con.RollbackTrans()
            InitSetting_con.Close()
        End If

        If Balance_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            Balance_con.RollbackTrans()
            Balance_con.Close()
        End If

        If FiscalY_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            FiscalY_con.RollbackTrans()
            FiscalY_con.Close()
        End If

        '***Check the database connection***
        DBCheckCommunicated()
        ' The error message is shown only when the database is still reachable; otherwise the
        ' failure passes silently.
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    'Procedure: ViewFYStatus
    'Use: Used to open FY td file, set the data grid view, and popup the FY status data to the data grid view.
    'Last Update: 18 October 2012
    Public Sub ViewFYStatus()
        ' Errors are skipped here as well, so a failed query leaves the grid and combos partly
        ' filled.
        On Error Resume Next
        Dim DBCon As New ADODB.Connection
        Dim OBCon As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim accSet_Rs As New ADODB.Recordset
        Dim SQL As String
        Dim MaxYear, i As Integer
        Dim ThisYear As Integer
        '***Check the database connection***
        DBCheckCommunicated()

        If DBConnected = False Then Exit Sub

        FYStatus_Dgv.Rows.Clear()
        ' Column 3 shows the status and column 4 the opposite action (Lock or Unlock) on a silver
        ' background.
        FYStatus_Dgv.Columns(3).HeaderCell.Style.BackColor = Color.White
        FYStatus_Dgv.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        FYStatus_Dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        FYStatus_Dgv.Columns(4).DefaultCellStyle.BackColor = Color.Silver
        FYClosing_Cbx.Items.Clear()
        ' The blank first item means no year is preselected; the close button stays disabled until
        ' a year is chosen elsewhere.
        FYClosing_Cbx.Items.Add("")
        FYClose_Btm.Enabled = False
        '***Start the database connection***
        SQL = "select * from FiscalYears order by FiscalYears.FY"

        DBCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        DBCon.Open()

        ' Ordering by FY makes the last record the highest year, which MaxYear is taken from
        ' below.
        Rs.Open(SQL, DBCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If Rs.RecordCount > 0 Then

            Rs.MoveFirst()

            For i = 0 To Rs.RecordCount - 1

                FYStatus_Dgv.Rows.Add()
                FYStatus_Dgv.Item(0, i).Value = Rs.Fields("FY").Value
                FYStatus_Dgv.Item(1, i).Value = Rs.Fields("OB_CF").Value
                FYStatus_Dgv.Item(2, i).Value = Rs.Fields("OB_Refresh").Value
                ' Any status other than "Unlocked" is shown as Locked in red, and the action
                ' column then offers Unlock.
                If Rs.Fields("Status").Value = "Unlocked" Then
                    FYStatus_Dgv.Item(3, i).Value = "Unlocked"
                    FYStatus_Dgv.Item(3, i).Style.BackColor = Color.Lime
                    FYStatus_Dgv.Item(3, i).Style.ForeColor = Color.Black
                    FYStatus_Dgv.Item(3, i).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    FYStatus_Dgv.Item(4, i).Value = "Lock"
                Else
                    FYStatus_Dgv.Item(3, i).Value = "Locked"
                    FYStatus_Dgv.Item(3, i).Style.BackColor = Color.Red
                    FYStatus_Dgv.Item(3, i).Style.ForeColor = Color.White
                    FYStatus_Dgv.Item(3, i).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    FYStatus_Dgv.Item(4, i).Value = "Unlock"
                End If
                ' A year is offered for closing only if it has already started and either its
                ' balances were never carried forward (OB_CF 'N') or it is flagged for refresh
                ' (OB_Refresh 'Y'); a started year with OB_CF 'Y' and OB_Refresh 'N' is left out.
                If Rs.Fields("FirstDayinFY").Value < Date.Today.Date Then
                    If Rs.Fields("OB_CF").Value = "N" Then
                        FYClosing_Cbx.Items.Add(Rs.Fields("FY").Value)
                    Else
                        If Rs.Fields("OB_Refresh").Value = "Y" Then
                            FYClosing_Cbx.Items.Add(Rs.Fields("FY").Value)
                        End If
                    End If


                End If
                Rs.MoveNext()

            Next
            Rs.MoveLast()
            ' FY is stored as text and converted implicitly, so MaxYear is the highest year plus
            ' one.
            MaxYear = Rs.Fields("FY").Value + 1
        End If

        ThisYear = Year(Date.Today.Date)
        FYActivation_Cbx.Items.Clear()
        FYActivation_Cbx.Items.Add("")
        FYActivation_Btm.Enabled = False

        ' MaxYear stays 0 when FiscalYears is empty, so nothing is offered. Otherwise the next
        ' year is offered only if it is at most one year ahead: with current year Y, a highest FY
        ' of Y gives Y+1 (offered), but Y+1 gives Y+2 (not offered).
        If MaxYear <> 0 Then
            If (MaxYear - ThisYear) < 2 Then
                FYActivation_Cbx.Items.Add(MaxYear)
            End If
        End If
        Rs.Close()
        DBCon.Close()
        FYStatus_Dgv.ClearSelection()

    End Sub

    ''' <summary>
    ''' Opening balances for the chosen year PYear come from the Period12 values of PYear-1 in
    ''' Balances and are written to Movements.OB. CalculateBalance is then run for every Movements
    ''' account of PYear.
    ''' </summary>
    Public Sub OBCarryForward()
        'This sub is used to caryforward the balances of the current open year to the next year
        On Error GoTo err_handler
        Dim DBCon As New ADODB.Connection
        Dim DBCon1 As New ADODB.Connection
        Dim InitSettings_con As New ADODB.Connection
        Dim OB_Rs As New ADODB.Recordset
        Dim alter_rs As New ADODB.Recordset
        Dim cmd As New ADODB.Command
        Dim Sql As String
        Dim LastYear, PYear As String
        Dim s, SB As Integer
        Dim OB, SCF As Decimal
        PYear = FYClosing_Cbx.Text
        ' LastYear relies on implicit numeric conversion of the combo text; a blank selection
        ' cannot be converted and jumps to err_handler.
        LastYear = PYear - 1

        ' Any answer other than Yes, including No and Cancel, stops the procedure before anything
        ' is written.
        If MsgBox("This function will caryy forward the balances from " & LastYear & " to " & PYear _
                & ControlChars.NewLine & "Would you like to proceed?", MsgBoxStyle.YesNoCancel, Me.Text) <> MsgBoxResult.Yes Then
            MsgBox("Carry forward function is cancelled!")
            Exit Sub
        End If

        MsgBox("This might take few minutes. Please wait...", MsgBoxStyle.OkOnly, Me.Text)

        'First check the financial year Status
        FYActivation(PYear)

        '***Start the database connection***
        DBCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' DBCon is used only for reading, with no transaction; DBCon1 carries the Movements writes
        ' inside a transaction.
        DBCon.Open()

        DBCon1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBCon1.Open()
        DBCon1.BeginTrans()

        '***Start actuall carry forward***
        Sql = "select * from Balances where Balances.FiscalYear='" & LastYear & "' and Balances.Acc_ID='3010001'"
        OB_Rs.Open(Sql, DBCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If OB_Rs.RecordCount > 0 Then
            ' SCF holds the prior year's Period12 for account 3010001 and stays 0 when that row is
            ' missing.
            SCF = OB_Rs.Fields("Period12").Value
        End If
        OB_Rs.Close()

        Sql = "select * from Balances where Balances.FiscalYear='" & LastYear & "'"
        OB_Rs.Open(Sql, DBCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If OB_Rs.RecordCount > 0 Then
            OB_Rs.MoveFirst()
            For s = 0 To OB_Rs.RecordCount - 1
                ' SB is the account's first digit. Accounts starting below 4 carry Period12
                ' forward and the others restart at 0. Account 3010000 also receives SCF and
                ' 3010001 is reset. Example: 3010000 at 500 and 3010001 at 120 give opening
                ' balances of 620 and 0.
                SB = Mid(OB_Rs.Fields("Acc_ID").Value, 1, 1)
                CalculateBalance(LastYear, OB_Rs.Fields("Acc_ID").Value)
                If OB_Rs.Fields("Acc_ID").Value = "3010000" Then
                    ' A null Period12 is treated as 0 only for account 3010000.
                    OB = If(IsDBNull(OB_Rs.Fields("Period12").Value), 0, OB_Rs.Fields("Period12").Value) + SCF
                ElseIf OB_Rs.Fields("Acc_ID").Value = "3010001" Then
                    OB = 0
                Else
                    If SB < 4 Then
                        OB = OB_Rs.Fields("Period12").Value
                    Else
                        OB = 0
                    End If
                End If
                Sql = "select * from Movements where Movements.Acc_ID = '" & OB_Rs.Fields("Acc_ID").Value _
                        & "' and Movements.FiscalYear='" & PYear & "'"
                alter_rs.Open(Sql, DBCon1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                ' An existing Movements row for the account and year is overwritten, otherwise a
                ' new one is added, so running the procedure again replaces opening balances
                ' instead of duplicating them.
                If alter_rs.RecordCount > 0 Then
                    alter_rs.MoveFirst()
                    alter_rs.Fields("OB").Value = OB
                Else
                    alter_rs.AddNew()
                    alter_rs.Fields("Acc_ID").Value = OB_Rs.Fields("Acc_ID").Value
                    alter_rs.Fields("FiscalYear").Value = PYear
                    alter_rs.Fields("OB").Value = OB
                End If
                alter_rs.Update()
                alter_rs.Close()
                OB_Rs.MoveNext()
            Next
        End If
        OB_Rs.Close()

        '***Start Initial Settings connection and transaction***
        InitSettings_con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        InitSettings_con.Open()
        InitSettings_con.BeginTrans()

        'Next Period is open for OB entry
        cmd.ActiveConnection = InitSettings_con
        ' Setting OB_CF to 'Y' and OB_Refresh to 'N' keeps the year out of the closing list until
        ' it is flagged for refresh again.
        cmd.CommandText = "Update FiscalYears set OB_CF = 'Y' , OB_Refresh='N' where FiscalYears.FY='" & PYear & "'"
        cmd.Execute()

        ' The Movements writes are committed before the recalculation pass below starts.
        If DBCon1.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCon1.CommitTrans()
            DBCon1.Close()
        End If

        If InitSettings_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            InitSettings_con.CommitTrans()
            InitSettings_con.Close()
        End If

        '***Refresh the balance in the new fiscal year***
        'update closing balances with total figures
        Sql = "select * from Movements where Movements.FiscalYear='" & PYear & "'"
        ' The second pass calls CalculateBalance once for each Movements row of PYear, including
        ' rows that already existed before this run.
        OB_Rs.Open(Sql, DBCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If OB_Rs.RecordCount > 0 Then
            OB_Rs.MoveFirst()
            For s = 0 To OB_Rs.RecordCount - 1

                'calculate balance each period for account
                CalculateBalance(PYear, OB_Rs.Fields("Acc_ID").Value)

                OB_Rs.MoveNext()
            Next
        End If
        OB_Rs.Close()

        DBCon.Close()

        MsgBox("Balances carry forward completed successfully!", MsgBoxStyle.OkOnly, Me.Text)
        ' The status view is rebuilt so the year just carried forward drops out of the closing
        ' combo.
        ViewFYStatus()
        FYClosing_Cbx.Text = ""
        FYClose_Btm.Enabled = False

        Exit Sub

err_handler:

        ' Only connections that were actually opened are rolled back.
        If DBCon1.State = ADODB.ObjectStateEnum.adStateOpen Then
            ' DBCon has no transaction, so it is only closed below, while the two transactional
            ' connections are rolled back.
            DBCon1.RollbackTrans()
            DBCon1.Close()
        End If

        If InitSettings_con.State = ADODB.ObjectStateEnum.adStateOpen Then
            InitSettings_con.RollbackTrans()
            InitSettings_con.Close()
        End If

        If DBCon.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCon.Close()
        End If
        '***Check the database connection***
        DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

#End Region

End Class
