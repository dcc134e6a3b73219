Imports Microsoft.Office.Interop
Imports System.ComponentModel
Partial Public Class GE_Frm
    Inherits Form

    ''' <summary>
    ''' Posts the on-screen entry in one pass. It inserts a header row into Transactions, one GL row
    ''' per valid line of Dr_Entry and Cr_Entry (plus a tax line per Dr_Entry row when the Tax
    ''' column is visible), and one GE row. It then adjusts the per-period totals in Movements for
    ''' each account, for "2030003" and for "3010001", commits, recalculates balances and refreshes
    ''' the form.
    ''' </summary>
    Public Sub Save()

        ' Any runtime error from here down jumps to errorHandler, which closes open recordsets and
        ' rolls back every open connection. An error raised inside the handler itself is not
        ' caught again here and passes to the caller.
        On Error GoTo errorHandler

        ' Conn carries almost all the work. Command, Command1, Command2 and Command5 are all bound
        ' to it, and RS3, RS4's first query and the later RS5 opens use it. Its single transaction
        ' therefore decides whether the header, GL, GE and Movements changes survive together.
        Dim Conn As New ADODB.Connection
        Dim Command As New ADODB.Command
        Dim RS As New ADODB.Recordset
        Dim Conn1 As New ADODB.Connection
        Dim Command1 As New ADODB.Command
        Dim RS1 As New ADODB.Recordset

        Dim Conn2 As New ADODB.Connection
        Dim Command2 As New ADODB.Command
        Dim RS2 As New ADODB.Recordset

        Dim Conn3 As New ADODB.Connection
        Dim RS3 As New ADODB.Recordset
        Dim QStr3 As String

        Dim Conn4 As New ADODB.Connection
        Dim RS4 As New ADODB.Recordset
        Dim Command4 As New ADODB.Command
        Dim QStr4 As String

        Dim Conn5 As New ADODB.Connection
        Dim RS5 As New ADODB.Recordset
        Dim Command5 As New ADODB.Command

        Dim QStr1 As String

        'transaction header
        Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Conn.Open()
        Conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Conn1.Open()

        ' Everything executed on Conn from here on stays uncommitted until CommitTrans near the
        ' end, or is undone by RollbackTrans in errorHandler.
        Conn.BeginTrans()
        Command.ActiveConnection = Conn
        Command1.ActiveConnection = Conn

        Conn1.BeginTrans()

        'Transaction Details
        QStr4 = "select max(Trans_No) from Transactions where Transactions.Type= '" & TransType & "' and Transactions.Fiscal_Year='" & FiscalYear & "'"

        Conn4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Conn4.Open()

        ' Gets the highest Trans_No for the same Type and Fiscal_Year, so numbering restarts for
        ' each type and year. It runs on Conn, inside its open transaction.
        RS4.Open(QStr4, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' MAX over no rows still returns one row holding Null, so the first transaction of a type
        ' in a year gets number 1. Otherwise the number is max + 1, e.g. 41 becomes 42.
        If RS4.Fields(0).Value Is DBNull.Value Then
            TransNo = 1
        Else
            TransNo = RS4.Fields(0).Value + 1
        End If

        ' TransID joins year, type and number with dashes; fiscal year F, type T and number 7 give
        ' "F-T-7". The same TransID is written into Transactions, every GL row and the GE row.
        TransID = FiscalYear & "-" & TransType & "-" & TransNo

        RS4.Close()
        Conn4.Close()

        ' Date_Created is stamped from the current date and time. Trans_Date is parsed from the
        ' picker text. Amount is formatted with the invariant culture so the decimal separator in
        ' the SQL text is always a period, whatever the machine's locale.
        Command.CommandText = "Insert into Transactions (Trans_ID, Trans_No,Fiscal_Year, Type, Date_Created, Created_By, Trans_Date, Amount, Trans_Desc, Origin) values ('" & TransID & "', " & TransNo & ", '" & FiscalYear & "', '" & TransType & "' ,'" & Today & " " & TimeOfDay & "','" & Username & "','" & Convert.ToDateTime(TransDate_Dtp.Text) & "'," & Convert.ToString(TransAmount, System.Globalization.CultureInfo.InvariantCulture) & ", '" &
        ReplaceApost(TransDesc_Txt.Text) & "','" & Origin & "')"
        Command.Execute()

        ' Dr_Amt and Cr_Amt are reset on every row so exactly one of them carries the row's
        ' amount. TotalTax accumulates across all Dr_Entry rows and is posted to Movements later
        ' only if it ends above zero.
        Dim Dr_Amt As Decimal, Cr_Amt As Decimal, TotalTax As Decimal

        TotalTax = 0

        'Dr Accounts
        For i = 0 To Dr_Entry.RowCount - 1
            Dr_Amt = 0
            Cr_Amt = 0
            ' A row counts only when column 0 is non-empty, column 1 (account) is non-zero, column
            ' 2 (side) is non-empty and column 3 (amount) is non-zero. The same four tests are
            ' repeated in every later loop, so GL, Movements and CalculateBalance all see the same
            ' set of rows.
            If Dr_Entry.Item(0, i).Value <> "" And Dr_Entry.Item(1, i).Value <> 0 And Dr_Entry.Item(2, i).Value <> "" And Dr_Entry.Item(3, i).Value <> 0 Then
                ' The side column picks the GL field. "Dr" with amount 150 gives Debit 150 and
                ' Credit 0; any other side text puts the 150 in Credit.
                If Dr_Entry.Item(2, i).Value = "Dr" Then
                    Dr_Amt = Dr_Entry.Item(3, i).Value
                Else
                    Cr_Amt = Dr_Entry.Item(3, i).Value

                End If
                ' Acc_ID and DrCr are the two ? placeholders, filled in that order by
                ' SetTextParameters from columns 1 and 2. Line_Position is the grid row index and
                ' Tax_Position 0 marks the main line.
                Command1.CommandText = "Insert into GL (Acc_ID, Trans_Type, Trans_ID,Description, Trans_Date, Fiscal_Year ,TransMonth, Debit, Credit, Line_Desc, Line_Position, Tax_Position, DrCr) values (?, '" & TransType & "' , '" & TransID & "', '" & ReplaceApost(TransDesc_Txt.Text) & "','" & Convert.ToDateTime(TransDate_Dtp.Text) & "','" & FiscalYear & "'," & TransMonth & "," & Convert.ToString(Dr_Amt, System.Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(Cr_Amt, System.Globalization.CultureInfo.InvariantCulture) & ", '" & ReplaceApost(Dr_Entry.Rows.Item(i).Cells(4).Value) & "', " & i & "," & 0 & ", ?)"
                SetTextParameters(Command1, Dr_Entry.Rows.Item(i).Cells(1).Value, Dr_Entry.Rows.Item(i).Cells(2).Value)
                Command1.Execute()

                ' When the Tax column is shown, each counted row also gets a GL debit to account
                ' "2030003" for its column 5 amount. That row has Tax_Position 1 and the same
                ' Line_Position as its main line.
                If Tax.Visible = True Then
                    ' Example: two counted rows with tax 5 and 7.5 leave TotalTax at 12.5, which
                    ' the VAT step below adds to the "2030003" period total.
                    TotalTax = TotalTax + Dr_Entry.Item(5, i).Value
                    Dr_Amt = Dr_Entry.Item(5, i).Value
                    Cr_Amt = 0

                    Command1.CommandText = "Insert into GL (Acc_ID, Trans_Type, Trans_ID,Description, Trans_Date, Fiscal_Year ,TransMonth, Debit, Credit, Line_Desc, Line_Position, Tax_Position, DrCr) values ('" & "2030003" & "', '" & TransType & "' , '" & TransID & "', '" & ReplaceApost(TransDesc_Txt.Text) & "','" & Convert.ToDateTime(TransDate_Dtp.Text) & "','" & FiscalYear & "'," & TransMonth & "," & Convert.ToString(Dr_Amt, System.Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(Cr_Amt, System.Globalization.CultureInfo.InvariantCulture) & ", '" & "Sales Tax Paid: " & ReplaceApost(Dr_Entry.Rows(i).Cells(0).Value) & "', " & i & "," & 1 & ", ?)"
                    ' This insert has only one placeholder (DrCr), so one value is passed.
                    ' SetTextParameters clears the two parameters left from the main-line insert
                    ' first.
                    SetTextParameters(Command1, Dr_Entry.Rows.Item(i).Cells(2).Value)
                    Command1.Execute()

                End If
            End If
        Next

        'Cr Accounts

        For i = 0 To Cr_Entry.RowCount - 1
            Dr_Amt = 0
            Cr_Amt = 0
            ' Mirror of the debit-grid loop with the test reversed: "Cr" goes to Credit and any
            ' other side goes to Debit. This insert has no Tax_Position column and no tax line is
            ' written.
            If Cr_Entry.Item(0, i).Value <> "" And Cr_Entry.Item(1, i).Value <> 0 And Cr_Entry.Item(2, i).Value <> "" And Cr_Entry.Item(3, i).Value <> 0 Then
                If Cr_Entry.Item(2, i).Value = "Cr" Then
                    Cr_Amt = Cr_Entry.Item(3, i).Value
                Else
                    Dr_Amt = Cr_Entry.Item(3, i).Value

                End If

                ' Placeholders are again Acc_ID then DrCr, matching the order of the two values
                ' passed on the next line.
                Command1.CommandText = "Insert into GL (Acc_ID, Trans_Type, Trans_ID,Description, Trans_Date, Fiscal_Year ,TransMonth, Debit, Credit, Line_Desc, Line_Position, DrCr) values (?, '" & TransType & "' , '" & TransID & "', '" & ReplaceApost(TransDesc_Txt.Text) & "','" & Convert.ToDateTime(TransDate_Dtp.Text) & "','" & FiscalYear & "'," & TransMonth & "," & Convert.ToString(Dr_Amt, System.Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(Cr_Amt, System.Globalization.CultureInfo.InvariantCulture) & ", '" & ReplaceApost(Cr_Entry.Rows.Item(i).Cells(4).Value) & "', " & i & ", ?)"
                SetTextParameters(Command1, Cr_Entry.Rows.Item(i).Cells(1).Value, Cr_Entry.Rows.Item(i).Cells(2).Value)
                Command1.Execute()

            End If

        Next

        'Advance expense/liability
        'Transaction Details
        Conn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Conn2.Open()

        Conn2.BeginTrans()

        ' Command2 is bound to Conn, not Conn2, so the GE row is committed or rolled back together
        ' with the header and GL rows.
        Command2.ActiveConnection = Conn

        ' Trans_Type is the only placeholder, taken from the combo box text. The invoice and
        ' payment due dates come from the pickers' Value properties and are concatenated as text.
        Command2.CommandText = "Insert into GE (Trans_ID, Fiscal_Year, Trans_No, Trans_Desc, Trans_Date, Trans_Type, Invoice_No, InvoiceDue_Date, Check_No, CheckDue_Date) values ('" & TransID & "', '" & FiscalYear & "'," & TransNo & ", '" & ReplaceApost(TransDesc_Txt.Text) & "',' " & Convert.ToDateTime(TransDate_Dtp.Text) & "', ? ,'" & ReplaceApost(InvoiceNo_Txt.Text) & "','" & InvoiceDueDate_Dtp.Value & "','" &
            ReplaceApost(CheckNo_Txt.Text) & "','" & PaymentDueDate_Dtp.Value & "')"
        SetTextParameters(Command2, TransactionType_Cbx.Text)
        Command2.Execute()
        Dim PrevAmt As Decimal

        ' Period is the name of the Movements field for the transaction's month, found by passing
        ' the month number through FYMthsNoToIndex and then PeriodCol. Every per-month read and
        ' write below uses this one field.
        Period = PeriodCol(FYMthsNoToIndex(TransDate_Dtp.Value.Month))
        QStr3 = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear ='" & FiscalYear & "'"
        Conn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Conn3.Open()
        ' Seeds PrevAmt with account "3010001"'s current value for the period, or 0 when the field
        ' is Null. The static cursor makes RecordCount an exact count.
        RS3.Open(QStr3, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If RS3.RecordCount > 0 Then
            RS3.MoveFirst()
            If RS3.Fields(Period).Value Is DBNull.Value Then
                PrevAmt = 0
            Else
                PrevAmt = RS3.Fields(Period).Value
            End If
        Else
            ' With no "3010001" row for the year, one is created holding only Acc_ID and
            ' FiscalYear, and PrevAmt keeps its default 0. This guarantees the final write of
            ' PrevAmt finds a row, since that row is added on Conn within the same transaction.
            RS3.AddNew()
            RS3.Fields("Acc_ID").Value = "3010001"
            RS3.Fields("FiscalYear").Value = FiscalYear
            RS3.Update()

        End If
        RS3.Close()
        Conn3.Close()

        ' PrevAmt2 holds the current period value of whichever account row is being adjusted. It
        ' is reset for every grid row.
        Dim PrevAmt2 As Decimal = 0
        Conn5.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Conn5.Open()
        Conn5.BeginTrans()
        ' Command5 runs the Movements lookup with Acc_ID as a parameter. Because it is bound to
        ' Conn, RS5 edits join Conn's transaction.
        Command5.ActiveConnection = Conn

        'Dr
        For i = 0 To Dr_Entry.RowCount - 1
            PrevAmt2 = 0
            If Dr_Entry.Item(0, i).Value <> "" And Dr_Entry.Item(1, i).Value <> 0 And Dr_Entry.Item(2, i).Value <> "" And Dr_Entry.Item(3, i).Value <> 0 Then
                QStr1 = "select * from Movements where Movements.Acc_ID = ? and Movements.FiscalYear ='" & FiscalYear & "'"
                Command5.CommandText = QStr1
                SetTextParameters(Command5, Dr_Entry.Item(1, i).Value)
                ' Opening RS5 from a Command uses the command's own connection, so no connection
                ' argument is given.
                RS5.Open(Command5, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                ' Each row reopens Conn4 for the account's COA category. If the account has no COA
                ' row, RS4.MoveFirst on the empty recordset raises an error and control goes to
                ' errorHandler.
                Conn4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                QStr4 = "select COA.Cat from COA where COA.Acc_ID= ?"
                Conn4.Open()
                Command4.ActiveConnection = Conn4
                Command4.CommandText = QStr4
                SetTextParameters(Command4, Dr_Entry.Item(1, i).Value)

                RS4.Open(Command4, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                RS4.MoveFirst()
                ' With an existing Movements row, the period value is adjusted in place. Otherwise
                ' the Else branch adds a row whose period field starts from this entry alone.
                If RS5.RecordCount > 0 Then
                    RS5.MoveFirst()
                    If RS5.Fields(Period).Value Is DBNull.Value Then
                        PrevAmt2 = 0
                    Else
                        PrevAmt2 = RS5.Fields(Period).Value
                    End If


                    ' Sign rules: Asset rises on Dr and falls on Cr. Expense, Cost and Tax rise on
                    ' Dr and fall on Cr while moving PrevAmt the opposite way. Revenue rises on Cr
                    ' and falls on Dr, moving PrevAmt with it. Any other category rises on Cr and
                    ' falls on Dr and leaves PrevAmt alone.
                    If RS4.Fields("Cat").Value = "Asset" Then
                        If Dr_Entry.Item(2, i).Value = "Dr" Then

                            RS5.Fields(Period).Value = PrevAmt2 + Dr_Entry.Item(3, i).Value
                            RS5.Update()

                        ElseIf Dr_Entry.Item(2, i).Value = "Cr" Then
                            RS5.MoveFirst()
                            RS5.Fields(Period).Value = PrevAmt2 - Dr_Entry.Item(3, i).Value
                            RS5.Update()

                        End If
                    ElseIf RS4.Fields("Cat").Value = "Expense" Or RS4.Fields("Cat").Value = "Cost" Or RS4.Fields("Cat").Value = "Tax" Then

                        If Dr_Entry.Item(2, i).Value = "Dr" Then

                            ' Example: an Expense account at 200 for the period with a Dr row of
                            ' 50 becomes 250, and PrevAmt drops by 50.
                            RS5.Fields(Period).Value = PrevAmt2 + Dr_Entry.Item(3, i).Value
                            RS5.Update()

                            PrevAmt = PrevAmt - Dr_Entry.Item(3, i).Value

                        ElseIf Dr_Entry.Item(2, i).Value = "Cr" Then
                            RS5.MoveFirst()
                            RS5.Fields(Period).Value = PrevAmt2 - Dr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt + Dr_Entry.Item(3, i).Value

                        End If


                    ElseIf RS4.Fields("Cat").Value = "Revenue" Then
                        If Dr_Entry.Item(2, i).Value = "Cr" Then


                            ' Example: a Revenue account at 0 with a Cr row of 80 becomes 80, and
                            ' PrevAmt rises by 80.
                            RS5.Fields(Period).Value = PrevAmt2 + Dr_Entry.Item(3, i).Value
                            RS5.Update()

                            PrevAmt = PrevAmt + Dr_Entry.Item(3, i).Value

                        ElseIf Dr_Entry.Item(2, i).Value = "Dr" Then

                            RS5.Fields(Period).Value = PrevAmt2 - Dr_Entry.Item(3, i).Value
                            RS5.Update()

                            PrevAmt = PrevAmt - Dr_Entry.Item(3, i).Value

                        End If
                    Else
                        If Dr_Entry.Item(2, i).Value = "Cr" Then


                            RS5.Fields(Period).Value = PrevAmt2 + Dr_Entry.Item(3, i).Value
                            RS5.Update()

                        ElseIf Dr_Entry.Item(2, i).Value = "Dr" Then

                            RS5.Fields(Period).Value = PrevAmt2 - Dr_Entry.Item(3, i).Value
                            RS5.Update()

                        End If
                    End If
                Else
                    ' New row case: the same sign table applies with a starting value of 0, so the
                    ' period field is set to +amount or -amount. Only Acc_ID, FiscalYear and the
                    ' one period field are filled.
                    If RS4.Fields("Cat").Value = "Asset" Then
                        If Dr_Entry.Item(2, i).Value = "Dr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Dr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = Dr_Entry.Item(3, i).Value
                            RS5.Update()

                        ElseIf Dr_Entry.Item(2, i).Value = "Cr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Dr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = -Dr_Entry.Item(3, i).Value
                            RS5.Update()

                        End If
                    ElseIf RS4.Fields("Cat").Value = "Expense" Or RS4.Fields("Cat").Value = "Cost" Or RS4.Fields("Cat").Value = "Tax" Then
                        If Dr_Entry.Item(2, i).Value = "Dr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Dr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = Dr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt - Dr_Entry.Item(3, i).Value

                        ElseIf Dr_Entry.Item(2, i).Value = "Cr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Dr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = -Dr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt + Dr_Entry.Item(3, i).Value

                        End If

                    ElseIf RS4.Fields("Cat").Value = "Revenue" Then
                        If Dr_Entry.Item(2, i).Value = "Cr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Dr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = Dr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt + Dr_Entry.Item(3, i).Value

                        ElseIf Dr_Entry.Item(2, i).Value = "Dr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Dr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = -Dr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt - Dr_Entry.Item(3, i).Value

                        End If

                    Else
                        If Dr_Entry.Item(2, i).Value = "Cr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Dr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = Dr_Entry.Item(3, i).Value
                            RS5.Update()


                        ElseIf Dr_Entry.Item(2, i).Value = "Dr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Dr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = -Dr_Entry.Item(3, i).Value
                            RS5.Update()
                        End If
                    End If


                End If

                ' Both recordsets and Conn4 must be closed here because the next counted row opens
                ' them again, and Open on an already open Recordset or Connection raises an error.
                RS5.Close()
                RS4.Close()
                Conn4.Close()
            End If
        Next

        'VAT
        If TotalTax > 0 Then
            ' Runs only when TotalTax is positive; TotalTax stays 0 when the Tax column was
            ' hidden. It adds TotalTax to the "2030003" period field, or creates the row with
            ' TotalTax as its value, e.g. 300 existing + 12.5 gives 312.5.
            QStr1 = "select * from Movements where Movements.Acc_ID = '2030003' and Movements.FiscalYear ='" & FiscalYear & "'"

            RS5.Open(QStr1, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If RS5.RecordCount > 0 Then
                RS5.MoveFirst()
                If RS5.Fields(Period).Value Is DBNull.Value Then
                    PrevAmt2 = 0
                Else
                    PrevAmt2 = RS5.Fields(Period).Value
                End If

                RS5.Fields(Period).Value = PrevAmt2 + TotalTax
                RS5.Update()
            Else
                RS5.AddNew()
                RS5.Fields("Acc_ID").Value = "2030003"
                RS5.Fields("FiscalYear").Value = FiscalYear
                RS5.Fields(Period).Value = TotalTax
                RS5.Update()

            End If
            RS5.Close()

        End If

        'Cr
        For i = 0 To Cr_Entry.RowCount - 1
            ' Same logic as the debit-grid Movements loop. The direction comes from each row's
            ' side column, not from which grid holds the row, so a "Dr" row here moves its account
            ' exactly as it would in Dr_Entry.
            PrevAmt2 = 0
            If Cr_Entry.Item(0, i).Value <> "" And Cr_Entry.Item(1, i).Value <> 0 And Cr_Entry.Item(2, i).Value <> "" And Cr_Entry.Item(3, i).Value <> 0 Then

                QStr1 = "select * from Movements where Movements.Acc_ID = ? and Movements.FiscalYear ='" & FiscalYear & "'"
                Command5.CommandText = QStr1
                SetTextParameters(Command5, Cr_Entry.Item(1, i).Value)

                RS5.Open(Command5, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                Conn4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                QStr4 = "select COA.Cat from COA where COA.Acc_ID= ?"
                Conn4.Open()
                Command4.ActiveConnection = Conn4
                Command4.CommandText = QStr4
                SetTextParameters(Command4, Cr_Entry.Item(1, i).Value)

                RS4.Open(Command4, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                RS4.MoveFirst()

                If RS5.RecordCount > 0 Then
                    RS5.MoveFirst()
                    If RS5.Fields(Period).Value Is DBNull.Value Then
                        PrevAmt2 = 0
                    Else
                        PrevAmt2 = RS5.Fields(Period).Value
                    End If


                    ' Same category and sign table as the Dr_Entry loop; PrevAmt keeps
                    ' accumulating across both grids.
                    If RS4.Fields("Cat").Value = "Asset" Then
                        If Cr_Entry.Item(2, i).Value = "Dr" Then

                            RS5.Fields(Period).Value = PrevAmt2 + Cr_Entry.Item(3, i).Value
                            RS5.Update()

                        ElseIf Cr_Entry.Item(2, i).Value = "Cr" Then
                            RS5.MoveFirst()
                            RS5.Fields(Period).Value = PrevAmt2 - Cr_Entry.Item(3, i).Value
                            RS5.Update()

                        End If
                    ElseIf RS4.Fields("Cat").Value = "Expense" Or RS4.Fields("Cat").Value = "Cost" Or RS4.Fields("Cat").Value = "Tax" Then

                        If Cr_Entry.Item(2, i).Value = "Dr" Then

                            RS5.Fields(Period).Value = PrevAmt2 + Cr_Entry.Item(3, i).Value
                            RS5.Update()

                            PrevAmt = PrevAmt - Cr_Entry.Item(3, i).Value

                        ElseIf Cr_Entry.Item(2, i).Value = "Cr" Then
                            RS5.MoveFirst()
                            RS5.Fields(Period).Value = PrevAmt2 - Cr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt + Cr_Entry.Item(3, i).Value

                        End If
                    ElseIf RS4.Fields("Cat").Value = "Revenue" Then
                        If Cr_Entry.Item(2, i).Value = "Cr" Then

                            RS5.Fields(Period).Value = PrevAmt2 + Cr_Entry.Item(3, i).Value
                            RS5.Update()

                            PrevAmt = PrevAmt + Cr_Entry.Item(3, i).Value

                        ElseIf Cr_Entry.Item(2, i).Value = "Dr" Then

                            RS5.Fields(Period).Value = PrevAmt2 - Cr_Entry.Item(3, i).Value
                            RS5.Update()

                            PrevAmt = PrevAmt - Cr_Entry.Item(3, i).Value

                        End If
                    Else
                        If Cr_Entry.Item(2, i).Value = "Cr" Then

                            RS5.Fields(Period).Value = PrevAmt2 + Cr_Entry.Item(3, i).Value
                            RS5.Update()

                        ElseIf Cr_Entry.Item(2, i).Value = "Dr" Then

                            RS5.Fields(Period).Value = PrevAmt2 - Cr_Entry.Item(3, i).Value
                            RS5.Update()

                        End If
                    End If
                Else
                    ' New-row case for the credit grid, following the same signs with a starting
                    ' value of 0.
                    If RS4.Fields("Cat").Value = "Asset" Then
                        If Cr_Entry.Item(2, i).Value = "Dr" Then

                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Cr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = Cr_Entry.Item(3, i).Value
                            RS5.Update()

                        ElseIf Cr_Entry.Item(2, i).Value = "Cr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Cr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = -Cr_Entry.Item(3, i).Value
                            RS5.Update()

                        End If
                    ElseIf RS4.Fields("Cat").Value = "Expense" Or RS4.Fields("Cat").Value = "Cost" Or RS4.Fields("Cat").Value = "Tax" Then
                        If Cr_Entry.Item(2, i).Value = "Dr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Cr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = Cr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt - Cr_Entry.Item(3, i).Value

                        ElseIf Cr_Entry.Item(2, i).Value = "Cr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Cr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = -Cr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt + Cr_Entry.Item(3, i).Value

                        End If

                    ElseIf RS4.Fields("Cat").Value = "Revenue" Then
                        If Cr_Entry.Item(2, i).Value = "Cr" Then

                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Cr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = Cr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt + Cr_Entry.Item(3, i).Value

                        ElseIf Cr_Entry.Item(2, i).Value = "Dr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Cr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = -Cr_Entry.Item(3, i).Value
                            RS5.Update()
                            PrevAmt = PrevAmt - Cr_Entry.Item(3, i).Value

                        End If

                    Else
                        If Cr_Entry.Item(2, i).Value = "Cr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Cr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = Cr_Entry.Item(3, i).Value
                            RS5.Update()

                        ElseIf Cr_Entry.Item(2, i).Value = "Dr" Then


                            RS5.AddNew()
                            RS5.Fields("Acc_ID").Value = Cr_Entry.Item(1, i).Value
                            RS5.Fields("FiscalYear").Value = FiscalYear
                            RS5.Fields(Period).Value = -Cr_Entry.Item(3, i).Value
                            RS5.Update()

                        End If

                    End If

                End If
                ' Closed before the next iteration reopens them, as in the debit-grid loop.
                RS5.Close()
                RS4.Close()
                Conn4.Close()

            End If

        Next


        'Advance
        QStr1 = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear ='" & FiscalYear & "'"
        ' PrevAmt already includes the starting value, so it replaces the field rather than being
        ' added. Example: start 1000, a Revenue Cr of 300 and an Expense Dr of 120 give 1000 + 300
        ' - 120 = 1180.
        RS5.Open(QStr1, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)


        If RS5.RecordCount > 0 Then
            RS5.MoveFirst()
            RS5.Fields(Period).Value = PrevAmt
            RS5.Update()

        End If
        RS5.Close()

        ' Commits only connections still open; Conn's commit is the one that makes the header, GL,
        ' GE and Movements changes permanent.
        If Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn.CommitTrans()
            Conn.Close()
        End If

        If Conn1.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn1.CommitTrans()
            Conn1.Close()

        End If

        If Conn2.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn2.CommitTrans()
            Conn2.Close()
        End If

        If Conn5.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn5.CommitTrans()
            Conn5.Close()
        End If

        ' Runs after commit, once per counted row. An account that appears on several rows is
        ' recalculated each time, and the two fixed accounts follow at the end.
        For i = 0 To Dr_Entry.RowCount - 1
            If Dr_Entry.Item(0, i).Value <> "" And Dr_Entry.Item(1, i).Value <> 0 And Dr_Entry.Item(2, i).Value <> "" And Dr_Entry.Item(3, i).Value <> 0 Then
                CalculateBalance(FiscalYear, Dr_Entry.Item(1, i).Value)

            End If
        Next

        For i = 0 To Cr_Entry.RowCount - 1
            If Cr_Entry.Item(0, i).Value <> "" And Cr_Entry.Item(1, i).Value <> 0 And Cr_Entry.Item(2, i).Value <> "" And Cr_Entry.Item(3, i).Value <> 0 Then
                CalculateBalance(FiscalYear, Cr_Entry.Item(1, i).Value)

            End If
        Next

        CalculateBalance(FiscalYear, "3010001")
        CalculateBalance(FiscalYear, "2030003")

        ' The form shows the assigned number, year and TransID, then SavedDone runs. The status
        ' text goes to Main_Frm's label, with InfoTimer enabled and InfoAll holding a copy.
        TransNo_Txt.Text = TransNo
        FiscalYear_Cbx.Text = FiscalYear

        SavedDone()

        MsgBox("Transaction saved successfully!", , Me.Text)
        NewInfo = "Transaction saved successfully!"
        Me.TransID_Txt.Text = TransID
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        ' Keeps the success path from falling through into errorHandler.
        Exit Sub
errorHandler:

        ' A recordset with an AddNew or edit still pending raises an error on Close, so the
        ' pending change is cancelled first.
        If RS5.State = ADODB.ObjectStateEnum.adStateOpen Then
            If RS5.EditMode <> ADODB.EditModeEnum.adEditNone Then RS5.CancelUpdate()
            RS5.Close()
        End If
        If RS4.State = ADODB.ObjectStateEnum.adStateOpen Then RS4.Close()
        If Conn4.State = ADODB.ObjectStateEnum.adStateOpen Then Conn4.Close()
        If Conn3.State = ADODB.ObjectStateEnum.adStateOpen Then Conn3.Close()

        ' Rolling back Conn undoes every header, GL, GE and Movements change made on it since
        ' BeginTrans. The other connections are rolled back only if still open.
        If Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn.RollbackTrans()
            Conn.Close()
        End If

        If Conn1.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn1.RollbackTrans()
            Conn1.Close()
        End If

        If Conn2.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn2.RollbackTrans()
            Conn2.Close()
        End If

        If Conn5.State = ADODB.ObjectStateEnum.adStateOpen Then
            Conn5.RollbackTrans()
            Conn5.Close()
        End If

        ' The same counted rows and account "3010001" are recalculated even though the transaction
        ' was rolled back.
        For i = 0 To Dr_Entry.RowCount - 1
            If Dr_Entry.Item(0, i).Value <> "" And Dr_Entry.Item(1, i).Value <> 0 And Dr_Entry.Item(2, i).Value <> "" And Dr_Entry.Item(3, i).Value <> 0 Then
                CalculateBalance(FiscalYear, Dr_Entry.Item(1, i).Value)

            End If
        Next

        For i = 0 To Cr_Entry.RowCount - 1
            If Cr_Entry.Item(0, i).Value <> "" And Cr_Entry.Item(1, i).Value <> 0 And Cr_Entry.Item(2, i).Value <> "" And Cr_Entry.Item(3, i).Value <> 0 Then
                CalculateBalance(FiscalYear, Cr_Entry.Item(1, i).Value)

            End If
        Next

        CalculateBalance(FiscalYear, "3010001")

        ' DBCheckCommunicated sets DBConnected. When it is False the form is disposed and a
        ' collection is forced; otherwise the user gets a generic error message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()


        Else

            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the command's parameter list from scratch, one input adVarWChar parameter per
    ''' value. Jet binds ? placeholders by position, so values must be passed in placeholder order.
    ''' Each value goes through Convert.ToString, which gives "" for Nothing or DBNull. Size is the
    ''' text length but at least 1, so ("ab", "Dr") gives two parameters of size 2 and an empty
    ''' value gets size 1.
    ''' </summary>
    Private Shared Sub SetTextParameters(Cmd As ADODB.Command, ParamArray Values() As Object)
        ' Clearing first stops parameters from a previous use of the same Command object, such as
        ' Command1 across loop iterations, from piling up ahead of the new ones.
        Do While Cmd.Parameters.Count > 0
            Cmd.Parameters.Delete(0)
        Loop
        For Each Value As Object In Values
            Dim Text As String = Convert.ToString(Value)
            Cmd.Parameters.Append(Cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Text.Length, 1), Text))
        Next
    End Sub

End Class
