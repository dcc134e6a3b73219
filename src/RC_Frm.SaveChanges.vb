' Saves edits to an existing receipt. It reads the account IDs of the chosen customer and cash
' accounts from COA, then rewrites the matching Transactions, RC and GL rows. Next it replaces the
' RC_Details lines from the grid while recomputing each invoice's paid amount and status in SI,
' and moves the receipt amount in the movements table between the old and new period columns. All
' of this runs in SaveChanges under one On Error handler, so any failure goes to the rollback
' block. BeforeEditTransAmount, BeforeEditInvAmount and OldPeriod are used as the amounts and
' period last stored, because the code subtracts them to undo the earlier posting.
Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

    ''' <summary>
    ''' Every table is changed through DBCOn, in its one transaction. Nothing is committed until
    ''' every step has run, and any error jumps to endOnError, which rolls back whatever
    ''' connection is still open.
    ''' </summary>
    Sub SaveChanges()
        ' Unstructured handler: any runtime error from here on, ADO errors included, jumps to
        ' endOnError, so no step below checks its own result.
        On Error GoTo endOnError

#Region "Declaration and Variables"
        ' Acc_ID values read from COA, with Credit for the customer account and Debit for the cash
        ' account. They choose which GL column and which movements row is changed, and they stay
        ' unset if no COA row matches.
        Dim Credit, Debit As String

        Dim DBCOn As New ADODB.Connection
        Dim DBCMD As New ADODB.Command
        Dim DBREAD As New ADODB.Recordset
        Dim sqlREAD As String
        Dim DBCOn1 As New ADODB.Connection
        Dim DBCMD1 As New ADODB.Command
        Dim DBREAD1 As New ADODB.Recordset
        Dim sqlREAD1 As String
        Dim DBCOn2 As New ADODB.Connection
        Dim DBCMD2 As New ADODB.Command
        Dim DBREAD2 As New ADODB.Recordset
        Dim sqlREAD2 As String
        Dim DBCOn3 As New ADODB.Connection
        Dim DBCMD3 As New ADODB.Command
        Dim DBREAD3 As New ADODB.Recordset
        Dim sqlREAD3 As String
        Dim DBCOn4 As New ADODB.Connection
        Dim DBCMD4 As New ADODB.Command
        Dim DBREAD4 As New ADODB.Recordset
        Dim sqlREAD4 As String
        Dim DBCOn5 As New ADODB.Connection
        Dim DBCMD5 As New ADODB.Command
        Dim DBREAD5 As New ADODB.Recordset
        Dim sqlREAD5 As String
        Dim DBCOn6 As New ADODB.Connection
        Dim DBCMD6 As New ADODB.Command
        Dim DBREAD6 As New ADODB.Recordset
        ' Running paid total for one invoice, cleared after each grid row.
        Dim NewAmount As Decimal
        ' J is the detail line counter in the grid loop and is later reused as the scan counter
        ' over movements rows.
        Dim Index, J As Integer

#End Region

#Region "Getting account ID of selected Accounts of Yearly table"

        ' One query fetches both accounts, with quotes escaped by ReplaceApost. The loop below
        ' tells the two rows apart by comparing Account with each combo's text.
        sqlREAD = "select * from COA where COA.Account ='" & ReplaceApost(Customer_Cbx.Text) & "' or COA.Account ='" & ReplaceApost(CashAcc_Cbx.Text) & "'"

        DBCOn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBCOn.Open()
        DBREAD.Open(sqlREAD, DBCOn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If DBREAD.RecordCount > 0 Then
            Do While DBREAD.EOF = False
                ' The customer test comes first. If both combos name the same account, only Credit
                ' is set and Debit stays empty.
                If DBREAD.Fields("Account").Value = Customer_Cbx.Text Then
                    Credit = DBREAD.Fields("Acc_ID").Value
                ElseIf DBREAD.Fields("Account").Value = CashAcc_Cbx.Text Then
                    Debit = DBREAD.Fields("Acc_ID").Value
                End If
                DBREAD.MoveNext()
            Loop
        End If
        DBREAD.Clone(-1)
        DBCOn.Close()
#End Region

#Region "Updating Transactions table"
        ' SqlText doubles quotes and compares Trans_ID as text.
        sqlREAD = "select * from Transactions where Transactions.Trans_ID ='" & SqlText(TransID) & "'"

        DBCOn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBCOn.Open()
        DBCOn.BeginTrans()
        DBREAD.Open(sqlREAD, DBCOn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Only the first matching row is changed. If none exists, nothing is written here, but the
        ' later steps still run.
        If DBREAD.RecordCount > 0 Then
            DBREAD.MoveFirst()
            DBREAD("Amount").Value = TransAmount
            DBREAD("Trans_Date").Value = TransDate_Dtp.Value
            DBREAD("Trans_Desc").Value = TransDesc_Txt.Text
            ' The timestamp is stored as text, with the date and time joined by a space in the
            ' current culture's format.
            DBREAD("Last_Updated").Value = CStr(Today) & " " & CStr(TimeOfDay)
            DBREAD.Update()
        End If
#End Region

#Region "Updating RC table"

        ' Header row of the receipt, keyed by the same Trans_ID.
        sqlREAD1 = "select * from RC where RC.Trans_ID ='" & SqlText(TransID) & "'"

        DBCOn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBCOn1.Open()
        DBCOn1.BeginTrans()
        DBREAD1.Open(sqlREAD1, DBCOn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If DBREAD1.RecordCount > 0 Then
            DBREAD1.MoveFirst()
            DBREAD1("Trans_Desc").Value = TransDesc_Txt.Text
            DBREAD1("Trans_Date").Value = TransDate_Dtp.Value
            DBREAD1("RC_No").Value = ReceiptNo_Txt.Text
            DBREAD1("RC_Date").Value = ReceiptDate_Dtp.Value
            DBREAD1("CustomerBank").Value = CustomerBank_Txt.Text
            DBREAD1("ReceiptType").Value = ReceiptType_Cbx.Text
            DBREAD1("CheckNo").Value = CheckNo_Txt.Text
            DBREAD1("Due_Date").Value = DueDate_Dtp.Value
            ' Status and TransAmount come from form state, not from controls, so they must be
            ' current before this method runs.
            DBREAD1("Status").Value = Status
            DBREAD1("Amount").Value = TransAmount
            DBREAD1.Update()
        End If
#End Region


#Region "Update GL table"

        ' Sorting by Line_Position makes the GL lines visit in a stable order. Each line gets the
        ' shared date, description, fiscal year and month.
        sqlREAD2 = "select * from GL where GL.Trans_ID ='" & SqlText(TransID) & "' order by GL.Line_Position"

        DBCOn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBCOn2.Open()
        DBCOn2.BeginTrans()
        DBREAD2.Open(sqlREAD2, DBCOn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If DBREAD2.RecordCount > 0 Then
            DBREAD2.MoveFirst()
            ' A static cursor gives an exact RecordCount, so the loop runs once per line and steps
            ' with MoveNext.
            For Index = 0 To DBREAD2.RecordCount - 1

                DBREAD2.Fields("Trans_Date").Value = TransDate_Dtp.Value
                DBREAD2.Fields("Description").Value = TransDesc_Txt.Text
                DBREAD2.Fields("Fiscal_Year").Value = FiscalYear

                DBREAD2.Fields("TransMonth").Value = TransMonth

                ' Only the Debit column of the cash line and the Credit column of the customer
                ' line are overwritten, and any other line keeps its amounts. For a receipt of
                ' 500, the cash line gets Debit 500 and the customer line gets Credit 500.
                If DBREAD2.Fields("Acc_ID").Value = Debit Then
                    DBREAD2.Fields("Debit").Value = TransAmount

                ElseIf DBREAD2.Fields("Acc_ID").Value = Credit Then
                    DBREAD2.Fields("Credit").Value = TransAmount
                End If

                DBREAD2.Update()
                DBREAD2.MoveNext()
            Next
        End If

        DBREAD2.Close()
#End Region

#Region "Deleting RC_Details table"

        DBCOn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBCOn3.Open()
        DBCOn3.BeginTrans()
        ' The existing detail rows for this receipt are removed so the grid's current lines can be
        ' written afresh.
        sqlREAD3 = "select * from RC_Details where RC_Details.Trans_ID = '" & SqlText(TransID) & "'"
        DBREAD3.Open(sqlREAD3, DBCOn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If DBREAD3.RecordCount > 0 Then
            DBREAD3.MoveFirst()
            For Index = 0 To DBREAD3.RecordCount - 1
                DBREAD3.Delete()
                DBREAD3.MoveNext()
            Next
        End If
#End Region

#Region "Entering data into RC_Details table"

        DBCOn4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBCOn4.Open()
        DBCOn4.BeginTrans()

        ' The upper bound RowCount - 3 leaves out the last two grid rows. With 5 rows, only
        ' indexes 0 to 2 are processed.
        For Index = 0 To DG_Entry.RowCount - 3

            ' Column 7 holds the amount received. A row with zero gets no detail line, but its
            ' invoice is still re-evaluated below.
            If DG_Entry.Item(7, Index).Value <> 0 Then

                ' DBREAD3 is still open from the delete step, so new detail rows join DBCOn's
                ' transaction, as the invoice updates do.
                DBREAD3.AddNew()
                DBREAD3.Fields("Trans_ID").Value = TransID
                DBREAD3.Fields("Trans_Date").Value = Convert.ToDateTime(TransDate_Dtp.Text)
                DBREAD3.Fields("Fiscal_Year").Value = FiscalYear
                DBREAD3.Fields("Inv_Trans_ID").Value = DG_Entry.Item(1, Index).Value
                DBREAD3.Fields("Balance").Value = DG_Entry.Item(6, Index).Value
                DBREAD3.Fields("AmtReceived").Value = DG_Entry.Item(7, Index).Value
                ' J rises for every grid row, not only saved ones, so Line_Index can skip numbers.
                ' With amounts 100, 0, 50, the saved lines get 0 and 2.
                DBREAD3.Fields("Line_Index").Value = J
                DBREAD3.Update()
            End If
            ' Column 1 holds the invoice Trans_ID that is looked up in SI.
            sqlREAD4 = "select * from SI where SI.Trans_ID = '" & SqlText(DG_Entry.Item(1, Index).Value) & "'"

            DBREAD4.Open(sqlREAD4, DBCOn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If DBREAD4.RecordCount > 0 Then
                DBREAD4.MoveFirst()

                ' When AmtPaid is 0, the grid amount is taken as is. Otherwise the row's earlier
                ' amount is backed out and the new one added: 300 - 100 + 150 = 350.
                ' BeforeEditInvAmount is indexed by grid row, so its order must match the grid's.
                If DBREAD4.Fields("AmtPaid").Value = 0 Then
                    NewAmount = DG_Entry.Item(7, Index).Value
                Else
                    NewAmount = DBREAD4.Fields("AmtPaid").Value - BeforeEditInvAmount(Index) + DG_Entry.Item(7, Index).Value
                End If

                DBREAD4.Fields("AmtPaid").Value = NewAmount
                ' The >= test comes first, so paying exactly or more than Total gives Paid. With
                ' Total 350 and NewAmount 350 the status is Paid, at 0 it is Open, and at 200 it
                ' is Partially Paid.
                If NewAmount >= DBREAD4.Fields("Total").Value Then
                    DBREAD4.Fields("Status").Value = "Paid"
                ElseIf NewAmount = 0 Then
                    DBREAD4.Fields("Status").Value = "Open"
                Else
                    DBREAD4.Fields("Status").Value = "Partially Paid"
                End If

                DBREAD4.Update()

            End If
            ' Closed on every pass so the same recordset can be reopened for the next invoice.
            DBREAD4.Close()
            ' Assigning Nothing to a Decimal sets it to 0.
            NewAmount = Nothing
            J = J + 1
        Next

        DBREAD3.Close()

#End Region

        ' Period is the movements column for the edited date's month and is used as a field name
        ' below.
        Period = PeriodCol(InitialSettings.FYMthsNoToIndex(TransDate_Dtp.Value.Month))

#Region "Updating Movements and Yearly tables"
        ' With the period unchanged, each account's column gets only the net change. Otherwise the
        ' old amount is reversed in OldPeriod and the new amount is added in Period.
        If Period = OldPeriod Then

            ' Fetches the fiscal year's movements rows for both accounts.
            sqlREAD5 = "select * from movements where movements.FiscalYear='" & SqlText(FiscalYear) & "' and (movements.Acc_ID ='" & SqlText(Credit) & "' or  movements.Acc_ID='" & SqlText(Debit) & "')"

            DBCOn5.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            DBCOn5.Open()
            DBCOn5.BeginTrans()
            DBREAD5.Open(sqlREAD5, DBCOn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If DBREAD5.RecordCount > 0 Then
                DBREAD5.MoveFirst()

            End If

            ' Scans for the cash row and stops at the first match. With the amount going from 500
            ' to 700 and the column holding 1,000, it becomes 1,200.
            For J = 0 To DBREAD5.RecordCount - 1
                If DBREAD5.Fields("Acc_ID").Value = Debit Then
                    If DBREAD5.Fields(Period).Value IsNot DBNull.Value Then

                        DBREAD5.Fields(Period).Value = DBREAD5.Fields(Period).Value - BeforeEditTransAmount + TransAmount
                        DBREAD5.Update()
                    Else
                        ' An empty column counts as zero: -500 + 700 = 200.
                        DBREAD5.Fields(Period).Value = -BeforeEditTransAmount + TransAmount
                        DBREAD5.Update()
                    End If
                    Exit For
                Else
                    DBREAD5.MoveNext()
                End If
            Next

10:         If DBREAD5.RecordCount > 0 Then
                ' Rewinds because the debit scan left the cursor on the debit row, or at EOF if no
                ' row matched.
                DBREAD5.MoveFirst()

            End If

            For J = 0 To DBREAD5.RecordCount - 1
                If DBREAD5.Fields("Acc_ID").Value = Credit Then
                    If DBREAD5.Fields(Period).Value IsNot DBNull.Value Then

                        ' The credit side moves the opposite way: 1,000 + 500 - 700 = 800.
                        DBREAD5.Fields(Period).Value = DBREAD5.Fields(Period).Value + BeforeEditTransAmount - TransAmount
                        DBREAD5.Update()
                    Else
                        DBREAD5.Fields(Period).Value = BeforeEditTransAmount - TransAmount
                        DBREAD5.Update()
                    End If
                    Exit For
                Else
                    DBREAD5.MoveNext()
                End If
            Next


            'OldPeriod <> Period
        Else

            sqlREAD5 = "select * from movements where movements.FiscalYear='" & SqlText(FiscalYear) & "' and (movements.Acc_ID ='" & SqlText(Credit) & "' or  movements.Acc_ID='" & SqlText(Debit) & "')"

            DBCOn5.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            DBCOn5.Open()
            DBCOn5.BeginTrans()
            DBREAD5.Open(sqlREAD5, DBCOn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If DBREAD5.RecordCount > 0 Then
                DBREAD5.MoveFirst()

            End If

            ' For an edit that moves 500 from March to 700 in April, the cash row loses 500 in the
            ' March column and gains 700 in April.
            For J = 0 To DBREAD5.RecordCount - 1
                If DBREAD5.Fields("Acc_ID").Value = Debit Then
                    If DBREAD5.Fields(OldPeriod).Value IsNot DBNull.Value Then

                        DBREAD5.Fields(OldPeriod).Value = DBREAD5.Fields(OldPeriod).Value - BeforeEditTransAmount
                        DBREAD5.Update()
                    Else
                        DBREAD5.Fields(OldPeriod).Value = -BeforeEditTransAmount
                        DBREAD5.Update()
                    End If

                    If DBREAD5.Fields(Period).Value IsNot DBNull.Value Then

                        DBREAD5.Fields(Period).Value = DBREAD5.Fields(Period).Value + TransAmount
                        DBREAD5.Update()
                    Else
                        DBREAD5.Fields(Period).Value = TransAmount
                        DBREAD5.Update()
                    End If
                    Exit For
                Else
                    DBREAD5.MoveNext()
                End If
            Next

15:         If DBREAD5.RecordCount > 0 Then
                ' Rewinds for the credit scan for the same reason as in the same-period branch.
                DBREAD5.MoveFirst()

            End If

            For J = 0 To DBREAD5.RecordCount - 1
                ' Mirrors the debit scan with the signs reversed: OldPeriod gains the old amount
                ' and Period loses the new one.
                If DBREAD5.Fields("Acc_ID").Value = Credit Then
                    If DBREAD5.Fields(OldPeriod).Value IsNot DBNull.Value Then

                        DBREAD5.Fields(OldPeriod).Value = DBREAD5.Fields(OldPeriod).Value + BeforeEditTransAmount
                        DBREAD5.Update()
                    Else
                        DBREAD5.Fields(OldPeriod).Value = BeforeEditTransAmount
                        DBREAD5.Update()
                    End If

                    If DBREAD5.Fields(Period).Value IsNot DBNull.Value Then

                        DBREAD5.Fields(Period).Value = DBREAD5.Fields(Period).Value - TransAmount
                        DBREAD5.Update()
                    Else
                        DBREAD5.Fields(Period).Value = -TransAmount
                        DBREAD5.Update()
                    End If
                    Exit For
                Else
                    DBREAD5.MoveNext()
                End If
            Next
        End If
#End Region

20:     If DBCOn.State = ADODB.ObjectStateEnum.adStateOpen Then
            ' DBREAD, still open from the Transactions step, is closed here after the commit.
            DBCOn.CommitTrans()
            DBREAD.Close()
            DBCOn.Close()
        End If
        If DBCOn1.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn1.CommitTrans()
            DBCOn1.Close()
        End If
        If DBCOn2.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn2.CommitTrans()

            DBCOn2.Close()
        End If
        If DBCOn3.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn3.CommitTrans()

            DBCOn3.Close()
        End If
        If DBCOn4.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn4.CommitTrans()

            DBCOn4.Close()
        End If
        If DBCOn5.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn5.CommitTrans()
            DBCOn5.Close()
        End If
        If DBCOn6.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn6.CommitTrans()
            DBREAD6.Close()
            DBCOn6.Close()
        End If
        ' Balances are recomputed only after the commits, once for each account.
        CalculateBalance(FiscalYear, Debit)
        CalculateBalance(FiscalYear, Credit)
        ' Feedback runs only on success: the message box, then the status bar text, whose timer is
        ' started.
        SavedDone()
        MsgBox("Receipt saved successfully!", , Me.Text)
        NewInfo = "Receipt saved!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text

        Exit Sub
' Reached from any error above. Every connection still open is rolled back and closed.
endOnError:
        MsgBox("One of your entries caused an error. Please check your inputs and try again!", , "Error on Invoice")
        ' GoTo -1 clears the active error so that a new handler can take effect. Resume Next then
        ' lets every rollback be tried even if an earlier one fails.
        On Error GoTo -1
        On Error Resume Next
        If DBCOn.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn.RollbackTrans()

            DBCOn.Close()
        End If
        If DBCOn1.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn1.RollbackTrans()

            DBCOn1.Close()
        End If
        If DBCOn2.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn2.RollbackTrans()

            DBCOn2.Close()
        End If
        If DBCOn3.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn3.RollbackTrans()

            DBCOn3.Close()
        End If
        If DBCOn4.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn4.RollbackTrans()

            DBCOn4.Close()
        End If
        If DBCOn5.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn5.RollbackTrans()

            DBCOn5.Close()
        End If
        If DBCOn6.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBCOn6.RollbackTrans()

            DBCOn6.Close()
        End If
        ' Default error handling is restored before the connection check, so errors from here on
        ' are raised to the caller.
        On Error GoTo 0
        DBCheckCommunicated()
        ' If the database is not reachable, the form is disposed. Otherwise the user gets a retry
        ' message.
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Joining with "" turns Nothing into an empty string, and single quotes are doubled for the
    ''' SQL literal, so a'b becomes a''b.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return CStr(value & "").Replace("'", "''")
    End Function

End Class
