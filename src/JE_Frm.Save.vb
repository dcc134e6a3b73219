Imports ADODB
Imports System.Security.AccessControl

Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts the journal entry in the grid as a new transaction. It allocates the next number,
    ''' inserts the Transactions header and one GL line for each filled grid row, adds each line
    ''' into its account's Movements column for the posting period, and adds the income-statement
    ''' net into account 3010001. The balances are recalculated only after the commit. Every write
    ''' runs on cnn, so a single CommitTrans or RollbackTrans on cnn keeps or discards the whole
    ''' posting.
    ''' </summary>
    Sub Save()

        ' Any run-time error from here on jumps to ErrorMsg. ErrorMsg rolls back each transacted
        ' connection that is still open and then recalculates balances.
        On Error GoTo ErrorMsg

        Dim cnn As New ADODB.Connection
        Dim cmd As New ADODB.Command
        Dim rs As New ADODB.Recordset
        ' In VB.NET, As New in a multi-variable Dim gives cnn2 and cnn3 each their own Connection
        ' instance.
        Dim cnn2, cnn3 As New ADODB.Connection
        Dim rsI As New ADODB.Recordset
        Dim cmdI As New ADODB.Command
        Dim rsRevEx As New ADODB.Recordset
        Dim sql, sql2, sql3 As String
        Dim RevEx As Decimal

        ' All of the connections in this method open the same database file, built from FolderPath
        ' and DBFileName.
        cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        cnn.Open()

        cnn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        cnn2.Open()
        cnn.BeginTrans()
        cmd.ActiveConnection = cnn
        cmdI.ActiveConnection = cnn2
        cnn2.BeginTrans()

        '''''''''''''''''''''''''''''''' For Transactions Table  '''''''''''''''''''''''
        sql = "select max(Trans_No) from Transactions where Transactions.Type= '" & TransType & "' and Transactions.Fiscal_Year='" & FiscalYear & "'"
        cnn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        cnn3.Open()
        ' The maximum is taken per type and fiscal year, so numbering restarts for each pair. The
        ' query runs on cnn, even though cnn3 was just opened.
        rs.Open(sql, cnn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

        ' With no earlier transaction of this type and year, MAX returns NULL and numbering starts
        ' at 1. Otherwise, a stored maximum of 41 gives TransNo 42, and the TransID ends in "-42".
        If rs.Fields(0).Value Is DBNull.Value Then
            TransNo = 1
        Else
            TransNo = rs.Fields(0).Value + 1
        End If

        TransID = FiscalYear & "-" & TransType & "-" & TransNo

        rs.Close()
        cnn3.Close()

        ' The amount is written with the invariant culture so the decimal separator is always a
        ' point. The description passes through ReplaceApost before it is placed inside the quoted
        ' literal.
        cmd.CommandText = "Insert into Transactions (Trans_ID, Trans_No,Fiscal_Year, Type, Date_Created, Created_By, Trans_Date, Amount, Trans_Desc, Origin) values ('" & TransID & "', " & TransNo & ", '" & FiscalYear & "', '" & TransType & "' ,'" & Today & " " & TimeOfDay & "','" & Username & "','" & Convert.ToDateTime(TransDate_Dtp.Text) & "'," & TransAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '" & ReplaceApost(TransDesc_Txt.Text) & "','" & Origin & "')"
        cmd.Execute()

        Dim DebitVal, CreditVal, RevExVal As Decimal

        ' A row is posted only when all four cells are filled and the account and amount are
        ' non-zero. The same test is repeated at 110, 274 and 312, and it must stay the same in
        ' all four places.
        For iRow = 0 To DG_Entry.RowCount - 1
            ' Both values are reset for each row, so a Dr line stores Credit 0 and a Cr line
            ' stores Debit 0.
            DebitVal = 0
            CreditVal = 0
            If DG_Entry(0, iRow).Value <> "" And DG_Entry(1, iRow).Value <> 0 And DG_Entry(2, iRow).Value <> "" And DG_Entry(3, iRow).Value <> 0 Then
                ' Any side other than "Dr" is written as a credit in GL.
                If DG_Entry(2, iRow).Value = "Dr" Then
                    DebitVal = DG_Entry(3, iRow).Value
                Else
                    CreditVal = DG_Entry(3, iRow).Value
                End If
                ' A fresh Command is made for each row so that parameters from the previous row do
                ' not pile up. It is bound to cnn, so the GL lines share the header's transaction.
                cmdI = New ADODB.Command
                cmdI.ActiveConnection = cnn
                ' The two ? markers are filled by position: Acc_ID from cell 1 first, then DrCr
                ' from cell 2. The AppendTextParameter calls below must keep that order.
                ' Line_Position is the grid row index, so a skipped row leaves a gap in the
                ' numbering.
                cmdI.CommandText = "Insert into GL (Acc_ID, Trans_Type, Trans_ID,Description, Trans_Date, Fiscal_Year ,TransMonth, Debit, Credit, Line_Desc, Line_Position, DrCr) values (?, '" & TransType & "' , '" & TransID & "', '" & ReplaceApost(TransDesc_Txt.Text) & "','" & Convert.ToDateTime(TransDate_Dtp.Text) & "','" & FiscalYear & "'," & TransMonth & "," & DebitVal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CreditVal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '" & ReplaceApost(DG_Entry.Rows(iRow).Cells(4).Value) & "', " & iRow & ",?)"
                AppendTextParameter(cmdI, DG_Entry.Rows(iRow).Cells(1).Value)
                AppendTextParameter(cmdI, DG_Entry.Rows(iRow).Cells(2).Value)
                cmdI.Execute()
            End If
        Next

        ' Period is the name of the Movements column for the transaction date's month, mapped
        ' through the fiscal-year month index. Every Movements read and write below uses this
        ' column.
        Period = PeriodCol(InitialSettings.FYMthsNoToIndex(TransDate_Dtp.Value.Month))

        sql2 = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear ='" & FiscalYear & "'"
        cnn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        cnn3.Open()
        rsRevEx.Open(sql2, cnn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        ' RevEx is seeded from the stored retained-earnings value for the period, with NULL
        ' counted as 0. When the year has no row for 3010001, a bare row is added so that the
        ' overwrite at 249 finds one, and RevEx stays at its default of 0.
        If rsRevEx.RecordCount > 0 Then
            rsRevEx.MoveFirst()
            If rsRevEx.Fields(Period).Value Is DBNull.Value Then
                RevEx = 0
            Else
                RevEx = rsRevEx.Fields(Period).Value
            End If
        Else
            rsRevEx.AddNew()
            rsRevEx.Fields("Acc_ID").Value = "3010001"
            rsRevEx.Fields("FiscalYear").Value = FiscalYear
            rsRevEx.Update()
        End If
        rsRevEx.Close()
        cnn3.Close()

        Dim cmd3 As String
        Dim rsCOA As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        Dim cnn4 As New ADODB.Connection
        Dim PastBal, Curr As Decimal
        PastBal = 0
        '' SQL 3
        '' taking the value before from movements Dr-Cr for each row in JE_Entry
        '' each row JE_Entry check its category, 
        '' in 'Movement I need the balance brought forward
        cnn4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        cnn4.Open()
        cnn4.BeginTrans()

        ' Second pass over the grid. It moves each posted amount into its account's Movements
        ' column and collects the income-statement effect in RevEx.
        For iRow = 0 To DG_Entry.RowCount - 1
            PastBal = 0
            If DG_Entry(0, iRow).Value <> "" And DG_Entry(1, iRow).Value <> 0 And DG_Entry(2, iRow).Value <> "" And DG_Entry(3, iRow).Value <> 0 Then
                cmd3 = "select * from Movements where Movements.Acc_ID = ? and Movements.FiscalYear = ?"
                Dim cmdMov As New ADODB.Command
                cmdMov.ActiveConnection = cnn
                cmdMov.CommandText = cmd3
                AppendTextParameter(cmdMov, DG_Entry(1, iRow).Value)
                AppendTextParameter(cmdMov, FiscalYear)
                ' The parameters bind by position, so the account must be appended before the
                ' fiscal year.
                rs2.Open(cmdMov, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

                cnn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

                Dim Sql4 As String = "select COA.Cat from COA where COA.Acc_ID= ?"
                cnn3.Open()
                Dim cmdCOA As New ADODB.Command
                cmdCOA.ActiveConnection = cnn3
                cmdCOA.CommandText = Sql4
                AppendTextParameter(cmdCOA, DG_Entry(1, iRow).Value)
                rsCOA.Open(cmdCOA, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

                ' MoveFirst raises an error when the account has no COA row. That sends the whole
                ' save to ErrorMsg, and the posting is rolled back.
                rsCOA.MoveFirst()

                ' An existing row is adjusted from its stored value. For an asset with 500 stored,
                ' a Dr of 100 gives 600 and a Cr of 100 gives 400.
                If rs2.RecordCount > 0 Then
                    rs2.MoveFirst()
                    If rs2.Fields(Period).Value Is DBNull.Value Then
                        PastBal = 0
                    Else
                        PastBal = rs2.Fields(Period).Value
                    End If

                    ' Asset, Expense, Cost and Tax grow on the Dr side. Revenue and every other
                    ' category grow on the Cr side. A side that is neither Dr nor Cr leaves the
                    ' Movements row unchanged.
                    If rsCOA.Fields("Cat").Value = "Asset" Then
                        If DG_Entry(2, iRow).Value = "Dr" Then
                            rs2.Fields(Period).Value = PastBal + DG_Entry(3, iRow).Value
                            rs2.Update()
                        ElseIf DG_Entry(2, iRow).Value = "Cr" Then
                            rs2.MoveFirst()
                            rs2.Fields(Period).Value = PastBal - DG_Entry(3, iRow).Value
                            rs2.Update()
                        End If
                    ElseIf rsCOA.Fields("Cat").Value = "Expense" Or rsCOA.Fields("Cat").Value = "Cost" Or rsCOA.Fields("Cat").Value = "Tax" Then
                        If DG_Entry(2, iRow).Value = "Dr" Then
                            rs2.Fields(Period).Value = PastBal + DG_Entry(3, iRow).Value
                            rs2.Update()
                            ' Expense, Cost and Tax move retained earnings the other way. With
                            ' RevEx at 1000, an expense Dr of 200 leaves 800.
                            RevEx = RevEx - DG_Entry(3, iRow).Value
                        ElseIf DG_Entry(2, iRow).Value = "Cr" Then
                            rs2.MoveFirst()
                            rs2.Fields(Period).Value = PastBal - DG_Entry(3, iRow).Value
                            rs2.Update()
                            RevEx = RevEx + DG_Entry(3, iRow).Value
                        End If
                    ElseIf rsCOA.Fields("Cat").Value = "Revenue" Then
                        If DG_Entry(2, iRow).Value = "Cr" Then
                            rs2.Fields(Period).Value = PastBal + DG_Entry(3, iRow).Value
                            rs2.Update()
                            ' Revenue moves retained earnings the same way as the revenue account,
                            ' so a Cr of 300 adds 300 to RevEx.
                            RevEx = RevEx + DG_Entry(3, iRow).Value
                        ElseIf DG_Entry(2, iRow).Value = "Dr" Then
                            rs2.Fields(Period).Value = PastBal - DG_Entry(3, iRow).Value
                            rs2.Update()
                            RevEx = RevEx - DG_Entry(3, iRow).Value
                        End If
                    Else
                        If DG_Entry(2, iRow).Value = "Cr" Then
                            rs2.Fields(Period).Value = PastBal + DG_Entry(3, iRow).Value
                            rs2.Update()
                        ElseIf DG_Entry(2, iRow).Value = "Dr" Then
                            rs2.Fields(Period).Value = PastBal - DG_Entry(3, iRow).Value
                            rs2.Update()
                        End If
                    End If
                Else
                    If rsCOA.Fields("Cat").Value = "Asset" Then
                        If DG_Entry(2, iRow).Value = "Dr" Then
                            rs2.AddNew()
                            rs2.Fields("Acc_ID").Value = DG_Entry(1, iRow).Value
                            rs2.Fields("FiscalYear").Value = FiscalYear
                            rs2.Fields(Period).Value = DG_Entry(3, iRow).Value
                            rs2.Update()
                        ElseIf DG_Entry(2, iRow).Value = "Cr" Then
                            rs2.AddNew()
                            rs2.Fields("Acc_ID").Value = DG_Entry(1, iRow).Value
                            rs2.Fields("FiscalYear").Value = FiscalYear
                            rs2.Fields(Period).Value = -DG_Entry(3, iRow).Value
                            rs2.Update()
                        End If
                    ElseIf rsCOA.Fields("Cat").Value = "Expense" Or rsCOA.Fields("Cat").Value = "Cost" Or rsCOA.Fields("Cat").Value = "Tax" Then
                        If DG_Entry(2, iRow).Value = "Dr" Then
                            rs2.AddNew()
                            rs2.Fields("Acc_ID").Value = DG_Entry(1, iRow).Value
                            rs2.Fields("FiscalYear").Value = FiscalYear
                            rs2.Fields(Period).Value = DG_Entry(3, iRow).Value
                            rs2.Update()
                            RevEx = RevEx - DG_Entry(3, iRow).Value
                        ElseIf DG_Entry(2, iRow).Value = "Cr" Then
                            rs2.AddNew()
                            rs2.Fields("Acc_ID").Value = DG_Entry(1, iRow).Value
                            rs2.Fields("FiscalYear").Value = FiscalYear
                            rs2.Fields(Period).Value = -DG_Entry(3, iRow).Value
                            rs2.Update()
                            RevEx = RevEx + DG_Entry(3, iRow).Value
                        End If
                    ElseIf rsCOA.Fields("Cat").Value = "Revenue" Then
                        If DG_Entry(2, iRow).Value = "Cr" Then
                            rs2.AddNew()
                            rs2.Fields("Acc_ID").Value = DG_Entry(1, iRow).Value
                            rs2.Fields("FiscalYear").Value = FiscalYear
                            rs2.Fields(Period).Value = DG_Entry(3, iRow).Value
                            rs2.Update()
                            RevEx = RevEx + DG_Entry(3, iRow).Value
                        ElseIf DG_Entry(2, iRow).Value = "Dr" Then
                            rs2.AddNew()
                            rs2.Fields("Acc_ID").Value = DG_Entry(1, iRow).Value
                            rs2.Fields("FiscalYear").Value = FiscalYear
                            rs2.Fields(Period).Value = -DG_Entry(3, iRow).Value
                            rs2.Update()
                            RevEx = RevEx - DG_Entry(3, iRow).Value
                        End If
                    Else
                        If DG_Entry(2, iRow).Value = "Cr" Then
                            rs2.AddNew()
                            rs2.Fields("Acc_ID").Value = DG_Entry(1, iRow).Value
                            rs2.Fields("FiscalYear").Value = FiscalYear
                            rs2.Fields(Period).Value = DG_Entry(3, iRow).Value
                            rs2.Update()
                        ElseIf DG_Entry(2, iRow).Value = "Dr" Then
                            rs2.AddNew()
                            rs2.Fields("Acc_ID").Value = DG_Entry(1, iRow).Value
                            rs2.Fields("FiscalYear").Value = FiscalYear
                            rs2.Fields(Period).Value = -DG_Entry(3, iRow).Value
                            rs2.Update()
                        End If
                    End If
                End If
                ' rs2, rsCOA and cnn3 are reopened for each posted row. They must be closed before
                ' the next iteration, or the next Open raises an error.
                rs2.Close()

                rsCOA.Close()
                cnn3.Close()

            End If
        Next
        sql3 = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear ='" & FiscalYear & "'"
        ' rs was closed at 46, so it can be reused here on the retained-earnings row.
        rs.Open(sql3, cnn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)

        If rs.RecordCount > 0 Then
            rs.MoveFirst()

            ' The column is overwritten, not added to. RevEx already holds the stored value read
            ' at 83 plus the effect of every line.
            rs.Fields(Period).Value = RevEx
            rs.Update()
        End If

        ' Only connections that are still open are committed, in this order. cnn3 carries no
        ' transaction and was already closed inside the loop.
        If cnn.State = ObjectStateEnum.adStateOpen Then
            cnn.CommitTrans()
            cnn.Close()
        End If

        If cnn2.State = ObjectStateEnum.adStateOpen Then
            cnn2.CommitTrans()
            cnn2.Close()
        End If

        If cnn4.State = ObjectStateEnum.adStateOpen Then
            cnn4.CommitTrans()
            cnn4.Close()
        End If

        ' Balances are recalculated after the commits and outside any transaction. An error from
        ' here on reaches ErrorMsg with the connections already closed, so nothing is rolled back.
        For iRow = 0 To DG_Entry.RowCount - 1
            If DG_Entry(0, iRow).Value <> "" And DG_Entry(1, iRow).Value <> 0 And DG_Entry(2, iRow).Value <> "" And DG_Entry(3, iRow).Value <> 0 Then
                CalculateBalance(FiscalYear, DG_Entry(1, iRow).Value)
            End If
        Next
        ' Account 3010001 is recalculated separately because its period column was written from
        ' RevEx, not from a grid row.
        CalculateBalance(FiscalYear, "3010001")

        ' The form shows the allocated number and TransID only after everything has succeeded.
        TransNo_Txt.Text = TransNo
        FiscalYear_Cbx.Text = FiscalYear
        SavedDone()
        MsgBox("Transaction saved successfully!", , Text)

        NewInfo = "Transaction saved successfully!"
        TransID_Txt.Text = TransID
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Exit Sub

ErrorMsg:
        ' ErrorMsg rolls back each transacted connection that is still open. cnn3 never began a
        ' transaction, so it is only closed.
        If cnn.State = ObjectStateEnum.adStateOpen Then
            cnn.RollbackTrans()
            cnn.Close()
        End If
        If cnn2.State = ObjectStateEnum.adStateOpen Then
            cnn2.RollbackTrans()
            cnn2.Close()
        End If

        If cnn3.State = ObjectStateEnum.adStateOpen Then
            cnn3.Close()
        End If

        If cnn4.State = ObjectStateEnum.adStateOpen Then
            cnn4.RollbackTrans()
            cnn4.Close()
        End If

        ' Balances are recalculated here as well, so the stored balances follow the Movements
        ' values that remain after the rollback.
        For iRow = 0 To DG_Entry.RowCount - 1
            If DG_Entry(0, iRow).Value <> "" And DG_Entry(1, iRow).Value <> 0 And DG_Entry(2, iRow).Value <> "" And DG_Entry(3, iRow).Value <> 0 Then
                CalculateBalance(FiscalYear, DG_Entry(1, iRow).Value)
            End If
        Next
        CalculateBalance(FiscalYear, "3010001")

        DBCheckCommunicated()
        ' When the database cannot be reached after DBCheckCommunicated, the form is disposed and
        ' no error message is shown.
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If
        MsgBox("An error has occurred. Please try again later!", , Text)
    End Sub

    ''' <summary>
    ''' Appends a positional input parameter with no name, so the order of calls must match the
    ''' order of the ? markers. The value is converted with CStr and sent as a wide variable-length
    ''' string. The size is the text length, kept at a minimum of 1 so that an empty string still
    ''' gets a positive size.
    ''' </summary>
    Private Sub AppendTextParameter(ByVal command As ADODB.Command, ByVal value As Object)
        Dim textValue As String = CStr(value)
        command.Parameters.Append(command.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(textValue)), textValue))
    End Sub

End Class
