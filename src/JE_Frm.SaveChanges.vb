' Saves edits to an existing journal entry back to the Jet database and then refreshes account
' balances. SaveChanges rewrites the Transactions header and each GL line from the DG_Entry grid,
' then adjusts per-period columns in the Movements table for each valid grid line that has a
' Movements row, and for account 3010001, whose period columns gather the net effect of expense,
' cost, tax and revenue lines. It takes one of two paths: when Period equals OldPeriod it corrects
' one column by the change in amount; otherwise it removes the old amount from the OldPeriod
' column and adds the new one to the Period column. After committing, it calls CalculateBalance
' for each touched account and updates the form and status bar.
Imports ADODB

Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns Value into a string (Nothing gives an empty string) and doubles each apostrophe so the
    ''' text can sit inside a single-quoted SQL literal; for example it's becomes it''s.
    ''' </summary>
    Private Shared Function SqlText(ByVal Value As Object) As String
        Return Replace(Value & "", "'", "''")
    End Function

    Sub SaveChanges()
        Dim PeriodDebit As Decimal
        Dim i, j As Integer
        Dim PeriodCredit As Decimal
        Dim OldDebit As Decimal
        Dim OldCredit As Decimal

        ' Any runtime error jumps to Err, which rolls back whichever transactions are still open;
        ' once CN has been committed and closed, a later failure, for example in CalculateBalance,
        ' leaves the saved data in place and only shows the error message.
        On Error GoTo Err
        Dim CN As New ADODB.Connection
        Dim CMD As New ADODB.Command
        Dim JE_RS As New ADODB.Recordset
        Dim GL_RS As New ADODB.Recordset
        Dim CN_GL As New ADODB.Connection
        Dim COA_RS As New ADODB.Recordset
        Dim CN_COA As New ADODB.Connection
        Dim StrCOA As String
        Dim Mov_RSChild As New ADODB.Recordset
        Dim CN_MovChild As New ADODB.Connection
        Dim StrMovChild As String
        Dim Mov_RS As New ADODB.Recordset
        Dim CN_Mov As New ADODB.Connection

        ' Every write goes through CN and its one transaction; CN_GL and CN_MovChild commit empty
        ' transactions. CN_Mov and CN_COA run without one.
        CN.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        CN.Open()
        CN.BeginTrans()
        CMD.ActiveConnection = CN
        ' Amount is formatted with the invariant culture so its decimal separator is a dot, while
        ' the date and Last_Updated values are concatenated in the current culture's default
        ' string form.
        CMD.CommandText = "Update Transactions set" &
        " Amount=" & TransAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Trans_Date='" & TransDate_Dtp.Value &
        "', Trans_Desc='" & ReplaceApost(TransDesc_Txt.Text) &
        "', Last_Updated='" & Today & " " & TimeOfDay &
        "' where Transactions.Trans_ID='" & SqlText(TransID) & "'"
        CMD.Execute()
        'Update GL
        Dim GLStat As String = "select * from GL where GL.Trans_ID ='" & SqlText(TransID) & "' order by GL.Line_Position"
        CN_GL.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        CN_GL.Open()
        CN_GL.BeginTrans()
        ' GL_RS is opened on CN rather than CN_GL, so its edits join CN's transaction and are
        ' undone by CN.RollbackTrans on error.
        GL_RS.Open(GLStat, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If GL_RS.RecordCount > 0 Then
            GL_RS.MoveFirst()
            ' GL rows, sorted by Line_Position, are paired with grid rows by index: GL row j takes
            ' its values from DG_Entry row j, so the grid must list lines in the same order and
            ' have at least as many rows as the query returns.
            For j = 0 To GL_RS.RecordCount - 1
                GL_RS.Fields("Trans_Date").Value = TransDate_Dtp.Value
                GL_RS.Fields("Description").Value = TransDesc_Txt.Text
                GL_RS.Fields("Fiscal_Year").Value = FiscalYear
                GL_RS.Fields("TransMonth").Value = TransMonth
                ' Column 2 holds Dr or Cr and column 3 the amount; only the matching Debit or
                ' Credit field is written, and the other keeps its stored value.
                If DG_Entry.Item(2, j).Value = "Dr" Then
                    GL_RS.Fields("Debit").Value = DG_Entry.Item(3, j).Value
                Else
                    GL_RS.Fields("Credit").Value = DG_Entry.Item(3, j).Value
                End If
                GL_RS.Fields("Line_Desc").Value = DG_Entry.Item(4, j).Value
                GL_RS.Update()
                GL_RS.MoveNext()
            Next
        End If

        'Update Movement
        Dim StrMov As String
        ' Maps the entry's calendar month to its fiscal-month index and then to a Movements column
        ' name; Period and OldPeriod are used as field names from here on.
        Period = PeriodCol(InitialSettings.FYMthsNoToIndex.Item(TransDate_Dtp.Value.Month))
        ' Account 3010001 has one Movements row per fiscal year, which receives the combined
        ' profit-and-loss effect of this entry.
        StrMov = "select * from Movements where Movements.Acc_ID = '3010001'" &
         " and Movements.FiscalYear ='" & SqlText(FiscalYear) & "'"
        CN_Mov.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        CN_Mov.Open()
        Mov_RS.Open(StrMov, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Mov_RS.RecordCount > 0 Then
            Mov_RS.MoveFirst()
            ' Seeds the equity accumulators from stored values, PeriodCredit from the OldPeriod
            ' column and PeriodDebit from the Period column, with DBNull read as 0; the loops
            ' below add deltas to these and write them back at the end.
            If Mov_RS.Fields(OldPeriod).Value Is DBNull.Value Then
                PeriodCredit = 0
            Else
                PeriodCredit = Mov_RS.Fields(OldPeriod).Value
            End If
            If Mov_RS.Fields(Period).Value Is DBNull.Value Then
                PeriodDebit = 0
            Else
                PeriodDebit = Mov_RS.Fields(Period).Value
            End If
        Else
            ' With no row for the year, a new one holding only Acc_ID and FiscalYear is added on
            ' CN, so both accumulators stay at 0 and the equity update below finds this row in the
            ' same transaction.
            Mov_RS.AddNew()
            Mov_RS.Fields("Acc_ID").Value = "3010001"
            Mov_RS.Fields("FiscalYear").Value = FiscalYear
            Mov_RS.Update()
        End If
        'CLose Movement
        Mov_RS.Close()
        CN_Mov.Close()

        ' Same-period edit: each account's Period column is corrected by the difference between
        ' LineAmount(i) and the grid amount.
        If Period = OldPeriod Then
            CN_MovChild.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            CN_MovChild.Open()
            CN_MovChild.BeginTrans()
            For i = 0 To DG_Entry.RowCount - 1
                OldDebit = 0 : OldCredit = 0
                ' A row counts only when its column 0 text and Dr/Cr are non-empty and its account
                ' ID and amount are non-zero; the same test picks the accounts passed to
                ' CalculateBalance after commit.
                If DG_Entry.Item(0, i).Value <> "" And DG_Entry.Item(1, i).Value <> 0 And DG_Entry.Item(2, i).Value <> "" And DG_Entry.Item(3, i).Value <> 0 Then
                    StrMovChild = "select * from Movements where Movements.Acc_ID = '" & SqlText(DG_Entry.Item(1, i).Value) & "'" &
                            " and Movements.FiscalYear ='" & SqlText(FiscalYear) & "'"
                    ' Opened on CN so the Movements edits share the main transaction.
                    Mov_RSChild.Open(StrMovChild, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    CN_COA.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
                    StrCOA = "select COA.Cat from COA where COA.Acc_ID= '" & SqlText(DG_Entry.Item(1, i).Value) & "'"
                    CN_COA.Open()
                    COA_RS.Open(StrCOA, CN_COA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    ' An account with no COA row makes MoveFirst raise an error, so the whole save
                    ' rolls back through Err.
                    COA_RS.MoveFirst()
                    ' An account with no Movements row for the fiscal year is skipped; no row is
                    ' created for it.
                    If Mov_RSChild.RecordCount > 0 Then
                        Mov_RSChild.MoveFirst()
                        If Mov_RSChild.Fields(Period).Value Is DBNull.Value Then
                            OldDebit = 0
                        Else
                            OldDebit = Mov_RSChild.Fields(Period).Value
                        End If
                        ' Assets keep debits positive: with 500 stored, a Dr line changed from 100
                        ' to 150 gives 500 - 100 + 150 = 550, and a Cr line changed the same way
                        ' gives 500 + 100 - 150 = 450.
                        If COA_RS.Fields("Cat").Value = "Asset" Then
                            If DG_Entry.Item(2, i).Value = "Dr" Then
                                Mov_RSChild.Fields(Period).Value = OldDebit - LineAmount(i) + DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                            ElseIf DG_Entry.Item(2, i).Value = "Cr" Then
                                Mov_RSChild.MoveFirst()
                                Mov_RSChild.Fields(Period).Value = OldDebit + LineAmount(i) - DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                            End If
                        ElseIf COA_RS.Fields("Cat").Value = "Expense" Or COA_RS.Fields("Cat").Value = "Cost" Or COA_RS.Fields("Cat").Value = "Tax" Then
                            If DG_Entry.Item(2, i).Value = "Dr" Then
                                Mov_RSChild.Fields(Period).Value = OldDebit - LineAmount(i) + DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                                PeriodDebit = PeriodDebit + LineAmount(i) - DG_Entry.Item(3, i).Value
                            ElseIf DG_Entry.Item(2, i).Value = "Cr" Then
                                Mov_RSChild.MoveFirst()
                                Mov_RSChild.Fields(Period).Value = OldDebit + LineAmount(i) - DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                                PeriodDebit = PeriodDebit - LineAmount(i) + DG_Entry.Item(3, i).Value
                            End If
                        ElseIf COA_RS.Fields("Cat").Value = "Revenue" Then
                            If DG_Entry.Item(2, i).Value = "Cr" Then
                                Mov_RSChild.Fields(Period).Value = OldDebit - LineAmount(i) + DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                                PeriodDebit = PeriodDebit - LineAmount(i) + DG_Entry.Item(3, i).Value
                            ElseIf DG_Entry.Item(2, i).Value = "Dr" Then
                                Mov_RSChild.Fields(Period).Value = OldDebit + LineAmount(i) - DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                                PeriodDebit = PeriodDebit + LineAmount(i) - DG_Entry.Item(3, i).Value
                            End If
                        Else
                            ' Every other category is treated as credit-positive and leaves the
                            ' equity accumulator unchanged.
                            If DG_Entry.Item(2, i).Value = "Cr" Then
                                Mov_RSChild.Fields(Period).Value = OldDebit - LineAmount(i) + DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                            ElseIf DG_Entry.Item(2, i).Value = "Dr" Then
                                Mov_RSChild.Fields(Period).Value = OldDebit + LineAmount(i) - DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                            End If
                        End If
                    End If
                    Mov_RSChild.Close()
                    COA_RS.Close()
                    CN_COA.Close()
                End If
            Next
            'Update Equity

            StrMovChild = "select * from Movements where Movements.Acc_ID = '3010001'" &
                    " and Movements.FiscalYear ='" & SqlText(FiscalYear) & "'"
            ' The equity row's Period column is overwritten with the accumulated PeriodDebit,
            ' which started from the stored value.
            Mov_RSChild.Open(StrMovChild, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Mov_RSChild.RecordCount > 0 Then
                Mov_RSChild.MoveFirst()
                Mov_RSChild.Fields(Period).Value = PeriodDebit
                Mov_RSChild.Update()
            End If

        Else
            ' Period changed: each line's old amount is taken out of the OldPeriod column and its
            ' new amount added to the Period column.
            CN_MovChild.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            CN_MovChild.Open()
            CN_MovChild.BeginTrans()
            For i = 0 To DG_Entry.RowCount - 1
                ' OldCredit needs no reset because it is reloaded before use for every row that
                ' reaches the arithmetic.
                OldDebit = 0
                If DG_Entry.Item(0, i).Value <> "" And DG_Entry.Item(1, i).Value <> 0 And DG_Entry.Item(2, i).Value <> "" And DG_Entry.Item(3, i).Value <> 0 Then
                    StrMovChild = "select * from Movements where Movements.Acc_ID = '" & SqlText(DG_Entry.Item(1, i).Value) & "'" &
                            " and Movements.FiscalYear ='" & SqlText(FiscalYear) & "'"
                    Mov_RSChild.Open(StrMovChild, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    CN_COA.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
                    StrCOA = "select COA.Cat from COA where COA.Acc_ID= '" & SqlText(DG_Entry.Item(1, i).Value) & "'"
                    CN_COA.Open()
                    COA_RS.Open(StrCOA, CN_COA, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    COA_RS.MoveFirst()
                    If Mov_RSChild.RecordCount > 0 Then
                        Mov_RSChild.MoveFirst()
                        If Mov_RSChild.Fields(OldPeriod).Value Is DBNull.Value Then
                            OldCredit = 0
                        Else
                            OldCredit = Mov_RSChild.Fields(OldPeriod).Value
                        End If
                        If Mov_RSChild.Fields(Period).Value Is DBNull.Value Then
                            OldDebit = 0
                        Else
                            OldDebit = Mov_RSChild.Fields(Period).Value
                        End If
                        If COA_RS.Fields("Cat").Value = "Asset" Then
                            If DG_Entry.Item(2, i).Value = "Dr" Then
                                ' Example for an asset Dr line moved from 100 in the old period to
                                ' 150 in the new one, with 500 and 200 stored: OldPeriod becomes
                                ' 500 - 100 = 400 and Period becomes 200 + 150 = 350.
                                Mov_RSChild.Fields(OldPeriod).Value = OldCredit - LineAmount(i)

                                Mov_RSChild.Fields(Period).Value = OldDebit + DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                            ElseIf DG_Entry.Item(2, i).Value = "Cr" Then
                                Mov_RSChild.MoveFirst()
                                Mov_RSChild.Fields(OldPeriod).Value = OldCredit + LineAmount(i)
                                Mov_RSChild.Fields(Period).Value = OldDebit - DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                            End If
                        ElseIf COA_RS.Fields("Cat").Value = "Expense" Or COA_RS.Fields("Cat").Value = "Cost" Or COA_RS.Fields("Cat").Value = "Tax" Then
                            If DG_Entry.Item(2, i).Value = "Dr" Then
                                Mov_RSChild.Fields(OldPeriod).Value = OldCredit - LineAmount(i)
                                Mov_RSChild.Fields(Period).Value = OldDebit + DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                                ' For expense-type lines the equity accumulators mirror the
                                ' account: the old period's equity gets LineAmount(i) back in
                                ' PeriodCredit and the new period's equity loses the new amount
                                ' from PeriodDebit.
                                PeriodCredit = PeriodCredit + LineAmount(i)
                                PeriodDebit = PeriodDebit - DG_Entry.Item(3, i).Value
                            ElseIf DG_Entry.Item(2, i).Value = "Cr" Then
                                Mov_RSChild.MoveFirst()
                                Mov_RSChild.Fields(OldPeriod).Value = OldCredit + LineAmount(i)
                                Mov_RSChild.Fields(Period).Value = OldDebit - DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                                PeriodCredit = PeriodCredit - LineAmount(i)
                                PeriodDebit = PeriodDebit + DG_Entry.Item(3, i).Value
                            End If
                        ElseIf COA_RS.Fields("Cat").Value = "Revenue" Then
                            ' Revenue lines shift equity in step with the account: a Cr line takes
                            ' LineAmount(i) off PeriodCredit and adds the new amount to
                            ' PeriodDebit, and a Dr line does the reverse.
                            If DG_Entry.Item(2, i).Value = "Cr" Then
                                Mov_RSChild.Fields(OldPeriod).Value = OldCredit - LineAmount(i)
                                Mov_RSChild.Fields(Period).Value = OldDebit + DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                                PeriodCredit = PeriodCredit - LineAmount(i)
                                PeriodDebit = PeriodDebit + DG_Entry.Item(3, i).Value
                            ElseIf DG_Entry.Item(2, i).Value = "Dr" Then
                                Mov_RSChild.Fields(OldPeriod).Value = OldCredit + LineAmount(i)
                                Mov_RSChild.Fields(Period).Value = OldDebit - DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                                PeriodCredit = PeriodCredit + LineAmount(i)
                                PeriodDebit = PeriodDebit - DG_Entry.Item(3, i).Value
                            End If
                        Else
                            ' Other categories are credit-positive here too and leave both equity
                            ' accumulators unchanged.
                            If DG_Entry.Item(2, i).Value = "Cr" Then
                                Mov_RSChild.Fields(OldPeriod).Value = OldCredit - LineAmount(i)
                                Mov_RSChild.Fields(Period).Value = OldDebit + DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                            ElseIf DG_Entry.Item(2, i).Value = "Dr" Then
                                Mov_RSChild.Fields(OldPeriod).Value = OldCredit + LineAmount(i)
                                Mov_RSChild.Fields(Period).Value = OldDebit - DG_Entry.Item(3, i).Value
                                Mov_RSChild.Update()
                            End If
                        End If
                    End If
                    Mov_RSChild.Close()
                    COA_RS.Close()
                    CN_COA.Close()
                End If
            Next
            'Update Equity

            StrMovChild = "select * from Movements where Movements.Acc_ID = '3010001'" &
                    " and Movements.FiscalYear ='" & SqlText(FiscalYear) & "'"
            Mov_RSChild.Open(StrMovChild, CN, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If Mov_RSChild.RecordCount > 0 Then
                Mov_RSChild.MoveFirst()
                ' Both equity columns are overwritten from the accumulators, which began as the
                ' stored OldPeriod and Period values.
                Mov_RSChild.Fields(OldPeriod).Value = PeriodCredit
                Mov_RSChild.Fields(Period).Value = PeriodDebit
                Mov_RSChild.Update()
            End If

        End If
        ' CN is committed and closed only after every GL and Movements edit above has succeeded.
        If CN.State = ObjectStateEnum.adStateOpen Then
            CN.CommitTrans()
            CN.Close()
        End If
        If CN_GL.State = ObjectStateEnum.adStateOpen Then
            CN_GL.CommitTrans()
            CN_GL.Close()
        End If
        If CN_MovChild.State = ObjectStateEnum.adStateOpen Then
            CN_MovChild.CommitTrans()
            CN_MovChild.Close()
        End If

        ' Runs after commit, once per valid grid row, so an account that appears on two rows is
        ' recalculated twice.
        For i = 0 To DG_Entry.RowCount - 1
            If DG_Entry.Item(0, i).Value <> "" And DG_Entry.Item(1, i).Value <> 0 And DG_Entry.Item(2, i).Value <> "" And DG_Entry.Item(3, i).Value <> 0 Then
                CalculateBalance(FiscalYear, DG_Entry.Item(1, i).Value)
            End If
        Next
        ' The equity account is recalculated separately since it is never a grid line here but its
        ' period columns were rewritten above.
        CalculateBalance(FiscalYear, "3010001")
        TransNo_Txt.Text = TransNo
        FiscalYear_Cbx.Text = FiscalYear
        ' SavedDone runs before the confirmation box; the status text is then set, InfoTimer
        ' enabled and the text copied into InfoAll.
        SavedDone()
        MsgBox("Transaction updated successfully!", MsgBoxStyle.OkOnly, Me.Text)
        NewInfo = "Transaction saved!"
        TransID_Txt.Text = TransID
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Exit Sub
Err:
        ' Each transaction-holding connection still open is rolled back and closed; the recordsets
        ' and connections opened without a transaction are only closed.
        If CN.State = ObjectStateEnum.adStateOpen Then
            CN.RollbackTrans()
            CN.Close()
        End If
        If CN_GL.State = ObjectStateEnum.adStateOpen Then
            CN_GL.RollbackTrans()
            CN_GL.Close()
        End If
        If CN_MovChild.State = ObjectStateEnum.adStateOpen Then
            CN_MovChild.RollbackTrans()
            CN_MovChild.Close()
        End If
        If COA_RS.State = ObjectStateEnum.adStateOpen Then COA_RS.Close()
        If CN_COA.State = ObjectStateEnum.adStateOpen Then CN_COA.Close()
        If Mov_RS.State = ObjectStateEnum.adStateOpen Then Mov_RS.Close()
        If CN_Mov.State = ObjectStateEnum.adStateOpen Then CN_Mov.Close()

        DBCheckCommunicated()

        ' When DBConnected is False after DBCheckCommunicated, the form is disposed and the
        ' generic retry message is skipped.
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
    End Sub

End Class
