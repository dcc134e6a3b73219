' Deletes the transaction currently loaded on the form from a Jet database and reverses its effect
' on the per-period balances in Movements. It first refuses the delete if the transaction date
' falls inside a fiscal year whose Status is "Locked", then asks for confirmation. It deletes the
' Transactions, GE and GL rows for TransID inside a transaction on Profityr_Cn. It then walks
' every valid row of the Dr_Entry and Cr_Entry grids, reads each account's category from COA and
' undoes its amount in the Movements column named by Period. A running balance for account
' '3010001', and a tax total for account '2030003' when Tax is visible, are also written back.
' After commit it calls CalculateBalance for each touched account, and any runtime error lands in
' RollBackTrans.
Imports ADODB
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works entirely from form state: TransID, FiscalYear, TransDate_Dtp and the two entry grids
    ''' must still describe the transaction being deleted, because the balance reversal is computed
    ''' from the grid rows rather than from the rows removed from the database.
    ''' </summary>
    Public Sub Delete()

        ' Every runtime error from here on, including errors raised before the transaction starts,
        ' jumps to RollBackTrans.
        On Error GoTo RollBackTrans
        ' Decimals start at zero, so CurrentPeriodTaxBalance can accumulate directly and
        ' CurrentPeriodRevBalance stays 0 when no '3010001' row exists.
        Dim CurrentPeriodTaxBalance, CurrentPeriodBalance, CurrentPeriodRevBalance As Decimal

        Dim Profityr_Cn As New ADODB.Connection
        Dim Profityr_Cmd As New ADODB.Command
        Dim Profityr_RS As New ADODB.Recordset
        Dim ProfityrSQL As String
        ' Stays False until BeginTrans succeeds, so the handler does not call RollbackTrans on
        ' Profityr_Cn when the error came from the fiscal-year check, where the connection is open
        ' without a transaction.
        Dim TransBegun As Boolean

        Dim PeriodCn As New ADODB.Connection
        Dim PeriodCmd As New ADODB.Command
        Dim PeriodRS As New ADODB.Recordset
        Dim PeriodSQL As String

        Dim CatCn As New ADODB.Connection
        Dim CatCmd As New ADODB.Command
        Dim CatRS As New ADODB.Recordset
        Dim CatSQL As String

        Dim Mov_Profityr_Cn As New ADODB.Connection
        Dim Mov_Profityr_Cmd As New ADODB.Command
        Dim Mov_Profityr_RS As New ADODB.Recordset

        Dim Mov_Newprofityr_Cn As New ADODB.Connection
        Dim Mov_Newprofityr_Cmd As New ADODB.Command
        Dim Mov_Newprofityr_RS As New ADODB.Recordset

        Dim Acc_Cn As New ADODB.Connection
        Dim Acc_Cmd As New ADODB.Command
        Dim Acc_RS As New ADODB.Recordset

        Dim Bal_Cn As New ADODB.Connection
        Dim Bal_Cmd As New ADODB.Command
        Dim Bal_RS As New ADODB.Recordset

        ProfityrSQL = "select * from FiscalYears"

        Profityr_Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Profityr_Cn.Open()
        Profityr_RS.Open(ProfityrSQL, Profityr_Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' With no fiscal years defined, the lock check is skipped and control goes straight to the
        ' confirmation prompt.
        If Not Profityr_RS.RecordCount > 0 Then GoTo 100

        Profityr_RS.MoveFirst()

        ' Stops at the first year whose range contains the date. An unlocked year exits the loop,
        ' and a date outside every year also falls through, so only a matching "Locked" year
        ' blocks the delete. Example: a date of 15 March with a year running 1 January to 31
        ' December and Status "Open" exits the loop and continues.
        For counter = 0 To Profityr_RS.RecordCount - 1

            ' Both bounds are inclusive. A date equal to FirstDayinFY or LastDayinFY belongs to
            ' that year.
            If (TransDate_Dtp.Value.Date >= Profityr_RS.Fields("FirstDayinFY").Value) And (TransDate_Dtp.Value.Date <= Profityr_RS.Fields("LastDayinFY").Value) Then

                If Profityr_RS.Fields("Status").Value <> "Locked" Then Exit For

                ' The message shows the form's FiscalYear value, not a field read from the matched
                ' row.
                MsgBox("This Transaction can not be deleted because Fiscal Year: " & FiscalYear & " is closed!", MsgBoxStyle.Critical, Me.Text)
                TransDate_Dtp.Focus()
                Profityr_RS.Close()
                Profityr_Cn.Close()
                Exit Sub

            End If
            Profityr_RS.MoveNext()

        Next
100:
        ' Both paths meet at label 100. The lookup is closed before the prompt, so no connection
        ' stays open while the dialog waits.
        Profityr_RS.Close()
        Profityr_Cn.Close()

        ' Only Yes continues. No and Cancel both return with nothing changed.
        If MsgBox("Are you sure you want to delete this transaction?", MsgBoxStyle.YesNoCancel, Me.Text) <> MsgBoxResult.Yes Then Exit Sub

        Profityr_Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Profityr_Cn.Open()
        ' From here the writes run inside one transaction on this connection. It is committed at
        ' the end or rolled back under RollBackTrans.
        Profityr_Cn.BeginTrans()
        TransBegun = True

        Profityr_Cmd.ActiveConnection = Profityr_Cn
        ' Trans_Id is compared as text. Single quotes in the ID are doubled so it fits inside the
        ' SQL literal.
        Profityr_Cmd.CommandText = "Delete from Transactions where Transactions.Trans_Id='" & Replace(Convert.ToString(TransID), "'", "''") & "'"
        Profityr_Cmd.Execute()

        Mov_Profityr_Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Mov_Profityr_Cn.Open()
        Mov_Profityr_Cn.BeginTrans()

        ' This command is bound to Profityr_Cn, so the GE delete runs inside the transaction begun
        ' on that connection.
        Mov_Profityr_Cmd.ActiveConnection = Profityr_Cn
        Mov_Profityr_Cmd.CommandText = "Delete from GE where GE.Trans_Id='" & Replace(Convert.ToString(TransID), "'", "''") & "'"
        Mov_Profityr_Cmd.Execute()

        ' Reuses Profityr_Cmd with new text, so this delete also belongs to the Profityr_Cn
        ' transaction.
        Profityr_Cmd.CommandText = "Delete from GL where GL.Trans_Id='" & Replace(Convert.ToString(TransID), "'", "''") & "'"
        Profityr_Cmd.Execute()

        ' Maps the transaction month through FYMthsNoToIndex to an index into PeriodCol. The
        ' resulting name is the Movements column that every later Fields(Period) read and write
        ' uses.
        Period = PeriodCol(InitialSettings.FYMthsNoToIndex.Item(TransDate_Dtp.Value.Month))

        ' Reads the starting period balance of account '3010001' on CatCn, a separate connection
        ' outside the transaction. This happens after the GE and GL deletes but before any
        ' Movements row is changed.
        CatSQL = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear ='" & Replace(Convert.ToString(FiscalYear), "'", "''") & "'"
        CatCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        CatCn.Open()
        CatRS.Open(CatSQL, CatCn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If CatRS.RecordCount > 0 Then
            CatRS.MoveFirst()
            ' A null period value counts as 0.
            If CatRS.Fields(Period).Value Is System.DBNull.Value Then
                CurrentPeriodRevBalance = 0
            Else
                CurrentPeriodRevBalance = CatRS.Fields(Period).Value
            End If
        End If
        CatRS.Close()
        CatCn.Close()


        Mov_Newprofityr_Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Mov_Newprofityr_Cn.Open()
        Mov_Newprofityr_Cn.BeginTrans()

        ' A row is used only when columns 0, 1 and 2 are non-empty and the amount in column 3 is
        ' non-zero. Column 1 holds the account, column 2 the side ("Dr" or "Cr") and column 3 the
        ' amount, so blank trailing rows are skipped.
        For x = 0 To Dr_Entry.RowCount - 1

            ' Reset for each row so a balance from the previous account is never reused.
            CurrentPeriodBalance = 0
            If Dr_Entry.Item(0, x).Value <> "" And Dr_Entry.Item(1, x).Value <> "" And Dr_Entry.Item(2, x).Value <> "" And Dr_Entry.Item(3, x).Value <> 0 Then

                PeriodSQL = "select * from Movements where Movements.Acc_ID = '" & Replace(Convert.ToString(Dr_Entry.Item(1, x).Value), "'", "''") & "' and Movements.FiscalYear ='" & Replace(Convert.ToString(FiscalYear), "'", "''") & "'"
                ' Opened on Profityr_Cn, so each Update below is part of the same transaction as
                ' the deletes.
                Mov_Newprofityr_RS.Open(PeriodSQL, Profityr_Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                CatCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                CatSQL = "select COA.Cat from COA where COA.Acc_ID= '" & Replace(Convert.ToString(Dr_Entry.Item(1, x).Value), "'", "''") & "'"
                CatCn.Open()
                CatRS.Open(CatSQL, CatCn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' The category comes from the first COA row for the account.
                CatRS.MoveFirst()

                ' When the account has no Movements row for this fiscal year, the row is skipped
                ' and no balance changes.
                If Mov_Newprofityr_RS.RecordCount > 0 Then
                    Mov_Newprofityr_RS.MoveFirst()

                    If Mov_Newprofityr_RS.Fields(Period).Value Is System.DBNull.Value Then
                        CurrentPeriodBalance = 0
                    Else
                        CurrentPeriodBalance = Mov_Newprofityr_RS.Fields(Period).Value
                    End If

                    ' Assets reverse with debit-normal sign: deleting a Dr of 200 from a period
                    ' balance of 500 leaves 300, and deleting a Cr of 200 leaves 700.
                    If CatRS.Fields("Cat").Value = "Asset" Then

                        If Dr_Entry.Item(2, x).Value = "Dr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance - Dr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                        ElseIf Dr_Entry.Item(2, x).Value = "Cr" Then
                            Mov_Newprofityr_RS.MoveFirst()
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance + Dr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                        End If

                    ElseIf (CatRS.Fields("Cat").Value = "Expense") Or (CatRS.Fields("Cat").Value = "Cost") Or (CatRS.Fields("Cat").Value = "Tax") Then

                        ' Expense, Cost and Tax change their own balance the same way as assets,
                        ' and also move the '3010001' running total the opposite way. Example:
                        ' deleting a Dr expense of 100 lowers the account by 100 and raises
                        ' CurrentPeriodRevBalance from 1000 to 1100.
                        If Dr_Entry.Item(2, x).Value = "Dr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance - Dr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                            CurrentPeriodRevBalance = CurrentPeriodRevBalance + Dr_Entry.Item(3, x).Value
                        ElseIf Dr_Entry.Item(2, x).Value = "Cr" Then
                            Mov_Newprofityr_RS.MoveFirst()
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance + Dr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                            CurrentPeriodRevBalance = CurrentPeriodRevBalance - Dr_Entry.Item(3, x).Value
                        End If

                    ElseIf (CatRS.Fields("Cat").Value = "Revenue") Then

                        ' Revenue reverses with credit-normal sign. Deleting a Cr of 250 takes the
                        ' account from 800 to 550 and lowers CurrentPeriodRevBalance from 1100 to
                        ' 850.
                        If Dr_Entry.Item(2, x).Value = "Cr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance - Dr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                            CurrentPeriodRevBalance = CurrentPeriodRevBalance - Dr_Entry.Item(3, x).Value
                        ElseIf Dr_Entry.Item(2, x).Value = "Dr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance + Dr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                            CurrentPeriodRevBalance = CurrentPeriodRevBalance + Dr_Entry.Item(3, x).Value
                        End If

                    Else
                        ' Any other category reverses with credit-normal sign and leaves the
                        ' running total alone. Categories and sides are exact string matches, so a
                        ' side other than "Dr" or "Cr" changes nothing.
                        If Dr_Entry.Item(2, x).Value = "Cr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance - Dr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                        ElseIf Dr_Entry.Item(2, x).Value = "Dr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance + Dr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                        End If

                    End If

                End If

                ' Both recordsets and CatCn are closed on every iteration so the same objects can
                ' be reopened for the next row.
                Mov_Newprofityr_RS.Close()
                CatRS.Close()
                CatCn.Close()

            End If

        Next

        ' Runs only while the Tax control is visible. It sums column 5 of every debit row,
        ' including rows skipped above, and subtracts the total from account '2030003'. Example:
        ' tax cells of 10 and 5 subtract 15. A null period value on that account is left
        ' unchanged.
        If Tax.Visible = True Then
            For x = 0 To Dr_Entry.RowCount - 1
                CurrentPeriodTaxBalance = CurrentPeriodTaxBalance + Dr_Entry.Item(5, x).Value
            Next
            PeriodSQL = "select * from Movements where Movements.Acc_ID = '2030003' and Movements.FiscalYear ='" & Replace(Convert.ToString(FiscalYear), "'", "''") & "'"
            Mov_Newprofityr_RS.Open(PeriodSQL, Profityr_Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Mov_Newprofityr_RS.RecordCount > 0 Then
                Mov_Newprofityr_RS.MoveFirst()
                If Not Mov_Newprofityr_RS.Fields(Period).Value Is System.DBNull.Value Then
                    Mov_Newprofityr_RS.Fields(Period).Value = Mov_Newprofityr_RS.Fields(Period).Value - CurrentPeriodTaxBalance
                    Mov_Newprofityr_RS.Update()
                End If
            End If
            Mov_Newprofityr_RS.Close()
        End If

        'Credit Entries
        For x = 0 To Cr_Entry.RowCount - 1

            CurrentPeriodBalance = 0
            ' Credit rows follow exactly the debit-row rules. The direction comes from each row's
            ' side column, not from which grid holds the row.
            If Cr_Entry.Item(0, x).Value <> "" And Cr_Entry.Item(1, x).Value <> "" And Cr_Entry.Item(2, x).Value <> "" And Cr_Entry.Item(3, x).Value <> 0 Then

                PeriodSQL = "select * from Movements where Movements.Acc_ID = '" & Replace(Convert.ToString(Cr_Entry.Item(1, x).Value), "'", "''") & "' and Movements.FiscalYear ='" & Replace(Convert.ToString(FiscalYear), "'", "''") & "'"
                Mov_Newprofityr_RS.Open(PeriodSQL, Profityr_Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                CatCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                CatSQL = "select COA.Cat from COA where COA.Acc_ID= '" & Replace(Convert.ToString(Cr_Entry.Item(1, x).Value), "'", "''") & "'"
                CatCn.Open()
                CatRS.Open(CatSQL, CatCn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                CatRS.MoveFirst()

                If Mov_Newprofityr_RS.RecordCount > 0 Then
                    Mov_Newprofityr_RS.MoveFirst()

                    If Mov_Newprofityr_RS.Fields(Period).Value Is System.DBNull.Value Then
                        CurrentPeriodBalance = 0
                    Else
                        CurrentPeriodBalance = Mov_Newprofityr_RS.Fields(Period).Value
                    End If

                    If CatRS.Fields("Cat").Value = "Asset" Then

                        If Cr_Entry.Item(2, x).Value = "Dr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance - Cr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                        ElseIf Cr_Entry.Item(2, x).Value = "Cr" Then
                            Mov_Newprofityr_RS.MoveFirst()
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance + Cr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                        End If

                    ElseIf (CatRS.Fields("Cat").Value = "Expense") Or (CatRS.Fields("Cat").Value = "Cost") Or (CatRS.Fields("Cat").Value = "Tax") Then

                        If Cr_Entry.Item(2, x).Value = "Dr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance - Cr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                            CurrentPeriodRevBalance = CurrentPeriodRevBalance + Cr_Entry.Item(3, x).Value
                        ElseIf Cr_Entry.Item(2, x).Value = "Cr" Then
                            Mov_Newprofityr_RS.MoveFirst()
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance + Cr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                            CurrentPeriodRevBalance = CurrentPeriodRevBalance - Cr_Entry.Item(3, x).Value
                        End If

                    ElseIf (CatRS.Fields("Cat").Value = "Revenue") Then

                        If Cr_Entry.Item(2, x).Value = "Cr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance - Cr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                            CurrentPeriodRevBalance = CurrentPeriodRevBalance - Cr_Entry.Item(3, x).Value
                        ElseIf Cr_Entry.Item(2, x).Value = "Dr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance + Cr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                            CurrentPeriodRevBalance = CurrentPeriodRevBalance + Cr_Entry.Item(3, x).Value
                        End If

                    Else
                        If Cr_Entry.Item(2, x).Value = "Cr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance - Cr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                        ElseIf Cr_Entry.Item(2, x).Value = "Dr" Then
                            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodBalance + Cr_Entry.Item(3, x).Value
                            Mov_Newprofityr_RS.Update()
                        End If

                    End If

                End If

                Mov_Newprofityr_RS.Close()
                CatRS.Close()
                CatCn.Close()

            End If

        Next

        ' Overwrites the '3010001' period value with the running total, which is the value read
        ' earlier plus the adjustments from both grids. Nothing is written when the row is
        ' missing.
        PeriodSQL = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear ='" & Replace(Convert.ToString(FiscalYear), "'", "''") & "'"
        Mov_Newprofityr_RS.Open(PeriodSQL, Profityr_Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Mov_Newprofityr_RS.RecordCount > 0 Then
            Mov_Newprofityr_RS.MoveFirst()
            Mov_Newprofityr_RS.Fields(Period).Value = CurrentPeriodRevBalance
            Mov_Newprofityr_RS.Update()
        End If
        Mov_Newprofityr_RS.Close()

        ' Committing Profityr_Cn makes every delete and Movements update in this method permanent.
        If Profityr_Cn.State = ObjectStateEnum.adStateOpen Then
            Profityr_Cn.CommitTrans()
            Profityr_Cn.Close()
        End If

        If Mov_Newprofityr_Cn.State = ObjectStateEnum.adStateOpen Then
            Mov_Newprofityr_Cn.CommitTrans()
            Mov_Newprofityr_Cn.Close()
        End If

        If Mov_Profityr_Cn.State = ObjectStateEnum.adStateOpen Then
            Mov_Profityr_Cn.CommitTrans()
            Mov_Profityr_Cn.Close()
        End If

        ' Runs after commit, outside any transaction. Every grid row's account is recalculated,
        ' including skipped blank rows, and an account that appears on several rows is
        ' recalculated once per row.
        For x = 0 To Dr_Entry.RowCount - 1
            Call CalculateBalance(FiscalYear, Dr_Entry.Item(1, x).Value)
        Next

        For x = 0 To Cr_Entry.RowCount - 1
            Call CalculateBalance(FiscalYear, Cr_Entry.Item(1, x).Value)
        Next

        ' The running-total account is always recalculated, and the tax account only when its
        ' balance was adjusted above.
        Call CalculateBalance(FiscalYear, "3010001")
        If Tax.Visible = True Then Call CalculateBalance(FiscalYear, "2030003")

        ' Clears the identifiers of the deleted transaction before DeleteDone runs.
        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""

        DeleteDone()

        MsgBox("Transaction Deleled successfully!")
        Exit Sub

' Rolls back and closes whichever connections are still open, so a failure mid-way leaves the
' deletes and balance updates uncommitted. Profityr_Cn is rolled back only when TransBegun shows
' its transaction started.
RollBackTrans:
        If Profityr_Cn.State = ObjectStateEnum.adStateOpen Then
            If TransBegun Then Profityr_Cn.RollbackTrans()
            Profityr_Cn.Close()
        End If
        If Mov_Newprofityr_Cn.State = ObjectStateEnum.adStateOpen Then
            Mov_Newprofityr_Cn.RollbackTrans()
            Mov_Newprofityr_Cn.Close()
        End If
        If Mov_Profityr_Cn.State = ObjectStateEnum.adStateOpen Then
            Mov_Profityr_Cn.RollbackTrans()
            Mov_Profityr_Cn.Close()
        End If
        ' CatCn and CatRS can still be open if the error occurred inside a grid loop.
        If CatRS.State = ObjectStateEnum.adStateOpen Then CatRS.Close()
        If CatCn.State = ObjectStateEnum.adStateOpen Then CatCn.Close()
        ' After DBCheckCommunicated, DBConnected decides the outcome: when it is False the form is
        ' disposed, otherwise the user sees a generic error message.
        Call DBCheckCommunicated()
        If Not DBConnected Then
            MyBase.Dispose()
            Call GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If

    End Sub

End Class
