' Saves edits to an existing transaction against a Jet database through ADO. It first rewrites the
' Transactions row, then each GL line and the GE header, from the form's fields and the Dr_Entry
' and Cr_Entry grids. It then corrects the per-month columns of the Movements table: each line's
' earlier amount (LineDrAmount, LineCrAmount, OldTaxAmount) is backed out and its current amount
' posted. This happens inside the Period column, or moves from the OldPeriod column to Period when
' they differ. Accounts 3010001 and 2030003 collect running totals from the lines, and
' CalculateBalance runs per touched account after commit. Two shared helpers bind every ?
' placeholder as text, in order, and open updatable static recordsets.
Imports ADODB
Partial Public Class GE_Frm
    Inherits Form

    Sub SaveChanges()
        On Error GoTo ErrHandler
        ' All three Decimals start at 0. NewTaxAmount sums the Dr tax lines met in the GL loop.
        ' OldUDR and NewUDR are seeded from account 3010001's OldPeriod and Period cells and then
        ' adjusted by every revenue, expense, cost or tax line.
        Dim NewUDR, NewTaxAmount, OldUDR As Decimal

        'Update GE and Periodic entry table
        Dim dbCon = New ADODB.Connection
        ' dbCon carries the Transactions update and every recordset that writes below. AccInfo1 is
        ' reopened for each grid line only to read a COA category.
        Dim cmd = New ADODB.Command
        Dim rs = New ADODB.Recordset
        Dim objCon = New ADODB.Connection
        Dim objcmd = New ADODB.Command
        Dim objrs = New ADODB.Recordset
        Dim AccInfo1 = New ADODB.Connection
        Dim objcmd_AccInfo1 = New ADODB.Command
        Dim objrs_AccInfo1 = New ADODB.Recordset
        Dim objCon1 = New ADODB.Connection
        Dim objcmd1 = New ADODB.Command
        Dim objrs1 = New ADODB.Recordset
        Dim UDR = New ADODB.Connection
        Dim objcmd_UDR = New ADODB.Command
        Dim objrs_UDR = New ADODB.Recordset
        Dim objCon2 = New ADODB.Connection
        Dim objcmd2 = New ADODB.Command
        Dim objrs2 = New ADODB.Recordset
        Dim objConGE = New ADODB.Connection
        Dim objcmdGE = New ADODB.Command
        Dim objrsGE = New ADODB.Recordset

        ' Every connection here points at the same file built from FolderPath and DBFileName. A
        ' recordset later opened on dbCon sees rows this transaction has already added, which the
        ' final 3010001 write relies on when the row was created earlier in the same save.
        dbCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & FolderPath & DBFileName _
        & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        dbCon.Open()
        ' Everything up to SavingIsOver2 runs inside this transaction, and ErrHandler rolls it
        ' back if any statement before the commit raises an error.
        dbCon.BeginTrans() 'Begin transaction...

        cmd.ActiveConnection = dbCon
        ' Amount is written into the SQL text with the invariant culture, so its decimal separator
        ' is a dot whatever the user's locale. The four ? placeholders are bound by position
        ' through the next four appends, so their order must match the placeholders'.
        cmd.CommandText = "Update Transactions set Amount=" & Convert.ToString(TransAmount, System.Globalization.CultureInfo.InvariantCulture) _
            & ", Trans_Date=?, Trans_Desc=?, Last_Updated=? where Transactions.Trans_ID=?"
        AppendTextParameter(cmd, TransDate_Dtp.Value)
        AppendTextParameter(cmd, TransDesc_Txt.Text)
        ' Last_Updated receives the current date and time joined into one text value in the local
        ' format, leaving the conversion to the provider.
        AppendTextParameter(cmd, Today & " " & TimeOfDay)
        AppendTextParameter(cmd, TransID)
        cmd.Execute()

        ' Ordering by DrCr puts all Cr lines before all Dr lines, since "Cr" sorts first. Within a
        ' side, each grid row's lines are grouped by Line_Position and ordered by Tax_Position.
        Dim s_SQL_entry = "select * from GL where GL.Trans_ID = ? order by GL.DrCr, GL.Line_Position, GL.Tax_Position"

        objCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                & "Data Source=" & FolderPath & DBFileName _
                & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

        objCon.Open()
        objCon.BeginTrans()

        OpenRecordset(objrs, dbCon, s_SQL_entry, TransID)

        If objrs.RecordCount > 0 Then
            objrs.MoveFirst()
            ' The loop runs RecordCount times and advances with MoveNext, relying on the static
            ' cursor from OpenRecordset for an exact count. Each row is updated in place before
            ' moving on.
            For i3 = 0 To objrs.RecordCount - 1
                objrs.Fields("Trans_Date").Value = TransDate_Dtp.Value
                objrs.Fields("Description").Value = TransDesc_Txt.Text
                objrs.Fields("Fiscal_Year").Value = FiscalYear
                objrs.Fields("TransMonth").Value = TransMonth
                ' DrCr picks which grid supplies the values, and Line_Position is used as the row
                ' index into that grid. A GL row's Line_Position must therefore still match the
                ' grid row that now shows that line.
                If objrs.Fields("DrCr").Value = "Dr" Then
                    ' Tax_Position 0 marks the line's own amount, taken from column 3. Any other
                    ' value marks its tax line, which takes column 5 and a description built from
                    ' column 0.
                    If objrs.Fields("Tax_Position").Value = 0 Then
                        objrs.Fields("Debit").Value = Dr_Entry.Item(3, objrs.Fields("Line_Position").Value).Value
                        objrs.Fields("Line_Desc").Value = Dr_Entry.Item(4, objrs.Fields("Line_Position").Value).Value
                    Else
                        objrs.Fields("Debit").Value = Dr_Entry.Item(5, objrs.Fields("Line_Position").Value).Value
                        ' Each Dr tax amount is added to NewTaxAmount, e.g. tax lines of 7.50 and
                        ' 2.50 give 10.00. The tax block later posts this total to account
                        ' 2030003, and Cr lines add nothing to it.
                        NewTaxAmount += Dr_Entry.Item(5, objrs.Fields("Line_Position").Value).Value
                        objrs.Fields("Line_Desc").Value = "Sales Tax Paid: " & Dr_Entry.Item(0, objrs.Fields("Line_Position").Value).Value
                    End If
                Else
                    objrs.Fields("Credit").Value = Cr_Entry.Item(3, objrs.Fields("Line_Position").Value).Value
                    objrs.Fields("Line_Desc").Value = Cr_Entry.Item(4, objrs.Fields("Line_Position").Value).Value
                End If
                objrs.Update()
50:
                objrs.MoveNext()
            Next
        End If

        Dim s_SQL = "select * from GE where GE.Trans_ID = ?"

        objConGE.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                & "Data Source=" & FolderPath & DBFileName _
                & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

        objConGE.Open()
        objConGE.BeginTrans()

        ' Only the first GE row for TransID is changed. With none found, the header is left as it
        ' is and the method carries on.
        OpenRecordset(objrsGE, dbCon, s_SQL, TransID)

        If objrsGE.RecordCount > 0 Then
            objrsGE.MoveFirst()
            objrsGE.Fields("Trans_Date").Value = TransDate_Dtp.Value
            objrsGE.Fields("Trans_Desc").Value = TransDesc_Txt.Text
            objrsGE.Fields("Fiscal_Year").Value = FiscalYear
            objrsGE.Fields("Invoice_No").Value = InvoiceNo_Txt.Text
            objrsGE.Fields("InvoiceDue_Date").Value = InvoiceDueDate_Dtp.Value
            objrsGE.Fields("Check_No").Value = CheckNo_Txt.Text
            objrsGE.Fields("CheckDue_Date").Value = PaymentDueDate_Dtp.Value

            objrsGE.Update()
        End If

        objrsGE.Close()

        ' Period becomes the Movements column name for the new date's month, through
        ' InitialSettings.FYMthsNoToIndex and the PeriodCol lookup. Comparing it with OldPeriod,
        ' the column the earlier amounts are backed out of, picks one of the two posting branches
        ' below.
        Period = PeriodCol(InitialSettings.FYMthsNoToIndex(TransDate_Dtp.Value.Month))

        'Unearned Deferred Revenue
        Dim s_SQL_UDR As String
        ' Account 3010001 is read before any line is posted. Its OldPeriod and Period cells seed
        ' OldUDR and NewUDR, which the line loops adjust before the totals are written back.
        s_SQL_UDR = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear = ?"

        UDR.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                & "Data Source=" & FolderPath & DBFileName _
                & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

        ' A row added below is written through dbCon, so it rolls back with the later steps.
        UDR.Open()

        OpenRecordset(objrs_UDR, dbCon, s_SQL_UDR, FiscalYear)
        If objrs_UDR.RecordCount > 0 Then
            objrs_UDR.MoveFirst()
            ' A DBNull cell counts as 0, so an empty month column starts its running total at
            ' zero.
            If objrs_UDR.Fields(OldPeriod).Value Is DBNull.Value Then
                OldUDR = 0
            Else
                OldUDR = objrs_UDR.Fields(OldPeriod).Value
            End If
            If objrs_UDR.Fields(Period).Value Is DBNull.Value Then
                NewUDR = 0
            Else
                NewUDR = objrs_UDR.Fields(Period).Value
            End If
        Else
            ' With no row for the fiscal year, an empty one is added so the later write to 3010001
            ' finds a row. OldUDR and NewUDR then stay 0.
            objrs_UDR.AddNew()
            objrs_UDR.Fields("Acc_ID").Value = "3010001"
            objrs_UDR.Fields("FiscalYear").Value = FiscalYear
            objrs_UDR.Update()
        End If
        objrs_UDR.Close()
        UDR.Close()

        'Run entry for accounts other than cash
        If Period = OldPeriod Then 'Posted in the same month

            ' Same-month branch: each line's effect is corrected within the single Period column,
            ' by subtracting its earlier amount and adding its current one.
            objCon1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                    & "Data Source=" & FolderPath & DBFileName _
                    & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

            objCon1.Open()
            objCon1.BeginTrans()

            For a = 0 To Dr_Entry.RowCount - 1
                Dim NewDr_amount As Decimal = 0
                Dim OldDr_amount As Decimal = 0

                ' A grid row counts only with text in columns 0 and 2 and nonzero values in
                ' columns 1 and 3, the same filter used later for CalculateBalance. VB's And
                ' evaluates all four tests rather than stopping at the first false one.
                If Dr_Entry.Item(0, a).Value <> "" And Dr_Entry.Item(1, a).Value <> 0 And Dr_Entry.Item(2, a).Value <> "" And Dr_Entry.Item(3, a).Value <> 0 Then
                    Dim sSql_Dr = "select * from Movements where Movements.Acc_ID = ? and Movements.FiscalYear = ?"

                    ' Column 1 holds the account ID and column 2 the line's side, Dr or Cr. The
                    ' Movements row for that account and year is opened on dbCon, so its writes
                    ' join the transaction.
                    OpenRecordset(objrs1, dbCon, sSql_Dr, Dr_Entry.Item(1, a).Value, FiscalYear)

                    AccInfo1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & FolderPath & DBFileName _
                        & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

                    Dim s_SQL_Acc_Dr = "select COA.Cat from COA where COA.Acc_ID= ?"

                    AccInfo1.Open()
                    ' The category comes from COA on the separate AccInfo1 connection. MoveFirst
                    ' on an empty result raises an error, so an account missing from COA sends the
                    ' whole save to ErrHandler.
                    OpenRecordset(objrs_AccInfo1, AccInfo1, s_SQL_Acc_Dr, Dr_Entry.Item(1, a).Value)
                    objrs_AccInfo1.MoveFirst()

                    ' An account with no Movements row for this fiscal year gets one here. The line
                    ' then counts as new to the year: its earlier amount is taken as 0, so only the
                    ' new amount is posted, as Save does for a new entry.
                    If objrs1.RecordCount = 0 Then
                        objrs1.AddNew()
                        objrs1.Fields("Acc_ID").Value = Dr_Entry.Item(1, a).Value
                        objrs1.Fields("FiscalYear").Value = FiscalYear
                        objrs1.Update()
                        LineDrAmount(a) = 0
                    End If
                    If objrs1.RecordCount > 0 Then
                        objrs1.MoveFirst()
                        ' A DBNull Period cell is read as 0, so the first posting into an empty
                        ' month starts from zero.
                        If objrs1.Fields(Period).Value Is DBNull.Value Then
                            NewDr_amount = 0
                        Else
                            NewDr_amount = CDec(objrs1.Fields(Period).Value)
                        End If

                        ' Category and side set the sign. For Asset, Expense, Cost and Tax
                        ' accounts a Dr line raises the cell and a Cr line lowers it. For Revenue
                        ' and any other category the reverse holds.
                        If objrs_AccInfo1.Fields("Cat").Value = "Asset" Then
                            'Nature of asset
                            If Dr_Entry.Item(2, a).Value = "Dr" Then
                                ' Example: Period cell 1000, line earlier 200 now 250 Dr gives
                                ' 1000 - 200 + 250 = 1050, so only the 50 difference lands. As a
                                ' Cr line it would give 1000 + 200 - 250 = 950.
                                objrs1.Fields(Period).Value = NewDr_amount - LineDrAmount(a) + Dr_Entry.Item(3, a).Value
                                objrs1.Update()

                            ElseIf Dr_Entry.Item(2, a).Value = "Cr" Then
                                objrs1.MoveFirst()
                                objrs1.Fields(Period).Value = NewDr_amount + LineDrAmount(a) - Dr_Entry.Item(3, a).Value
                                objrs1.Update()
                            End If

                        ElseIf objrs_AccInfo1.Fields("Cat").Value = "Expense" Or objrs_AccInfo1.Fields("Cat").Value = "Cost" Or objrs_AccInfo1.Fields("Cat").Value = "Tax" Then
                            'Account has to do with sales tax or purchase tax
                            If Dr_Entry.Item(2, a).Value = "Dr" Then
                                objrs1.Fields(Period).Value = NewDr_amount - LineDrAmount(a) + Dr_Entry.Item(3, a).Value
                                objrs1.Update()
                                ' NewUDR moves opposite to the expense-type account. A Dr line
                                ' earlier 100 now 150 takes NewUDR from 500 to 500 + 100 - 150 =
                                ' 450.
                                NewUDR = NewUDR + LineDrAmount(a) - Dr_Entry.Item(3, a).Value
                            ElseIf Dr_Entry.Item(2, a).Value = "Cr" Then
                                objrs1.MoveFirst()
                                objrs1.Fields(Period).Value = NewDr_amount + LineDrAmount(a) - Dr_Entry.Item(3, a).Value
                                objrs1.Update()
                                NewUDR = NewUDR - LineDrAmount(a) + Dr_Entry.Item(3, a).Value
                            End If
                        Else 'It's a revenue account
                            If objrs_AccInfo1.Fields("Cat").Value = "Revenue" Then
                                If Dr_Entry.Item(2, a).Value = "Cr" Then
                                    objrs1.Fields(Period).Value = NewDr_amount - LineDrAmount(a) + Dr_Entry.Item(3, a).Value
                                    objrs1.Update()
                                    ' Revenue moves NewUDR the same way as the revenue account: a
                                    ' Cr line earlier 300 now 500 adds 200. NewUDR thus tracks
                                    ' revenue less expense, cost and tax, while Asset, Liability
                                    ' and Equity lines leave it unchanged.
                                    NewUDR = NewUDR - LineDrAmount(a) + Dr_Entry.Item(3, a).Value
                                ElseIf Dr_Entry.Item(2, a).Value = "Dr" Then
                                    objrs1.Fields(Period).Value = NewDr_amount + LineDrAmount(a) - Dr_Entry.Item(3, a).Value
                                    objrs1.Update()
                                    NewUDR = NewUDR + LineDrAmount(a) - Dr_Entry.Item(3, a).Value
                                End If

                            Else 'It doesn't relate to 3 main account type, Asset, Expense/Cost/Tax or Revenue
                                'which means it must be Liability or Equity
                                If Dr_Entry.Item(2, a).Value = "Cr" Then
                                    ' Any category not matched above, including an unrecognised or
                                    ' empty one, lands here and follows the rule where Cr raises
                                    ' the cell.
                                    objrs1.Fields(Period).Value = NewDr_amount - LineDrAmount(a) + Dr_Entry.Item(3, a).Value
                                    objrs1.Update()
                                ElseIf Dr_Entry.Item(2, a).Value = "Dr" Then
                                    objrs1.Fields(Period).Value = NewDr_amount + LineDrAmount(a) - Dr_Entry.Item(3, a).Value
                                    objrs1.Update()
                                End If
                            End If
                        End If

                    End If

                    ' The recordset and AccInfo1 are closed on each pass, so the same objects can
                    ' be opened again for the next grid row.
                    objrs1.Close()
                    objrs_AccInfo1.Close()
                    AccInfo1.Close()
                End If
            Next

            ' This block runs only while the Tax control is visible. It swaps OldTaxAmount for
            ' NewTaxAmount in account 2030003's Period cell, e.g. a cell of 40 with OldTaxAmount
            ' 10 and NewTaxAmount 12 becomes 42.
            If Tax.Visible Then
                Dim sSql_TaxAmount = "select * from Movements where Movements.Acc_ID = '2030003' and Movements.FiscalYear = ?"
                OpenRecordset(objrs1, dbCon, sSql_TaxAmount, FiscalYear)

                If objrs1.RecordCount > 0 Then
                    objrs1.MoveFirst()
                    ' An empty cell takes NewTaxAmount alone, with nothing subtracted.
                    If objrs1.Fields(Period).Value Is DBNull.Value Then
                        objrs1.Fields(Period).Value = NewTaxAmount
                    Else
                        objrs1.Fields(Period).Value = objrs1.Fields(Period).Value - OldTaxAmount + NewTaxAmount
                    End If

                    objrs1.Update()
                Else
                    ' With no row for the year, a new row holds just NewTaxAmount.
                    objrs1.AddNew()
                    objrs1.Fields("Acc_ID").Value = "2030003"
                    objrs1.Fields("FiscalYear").Value = FiscalYear
                    objrs1.Fields(Period).Value = NewTaxAmount
                    objrs1.Update()
                End If

                objrs1.Close()

            End If

            ' Credit lines go through the same category and sign rules as the debit loop, with
            ' LineCrAmount as the earlier amounts. The side comes from column 2 and not from the
            ' grid, so a row marked Dr in Cr_Entry follows the Dr rules.
            For a = 0 To Cr_Entry.RowCount - 1
                Dim NewCr_amount As Decimal = 0
                Dim OldCr_amount As Decimal = 0

                If Cr_Entry.Item(0, a).Value <> "" And Cr_Entry.Item(1, a).Value <> 0 And Cr_Entry.Item(2, a).Value <> "" And Cr_Entry.Item(3, a).Value <> 0 Then
                    Dim sSql_Cr = "select * from Movements where Movements.Acc_ID = ? and Movements.FiscalYear = ?"

                    OpenRecordset(objrs1, dbCon, sSql_Cr, Cr_Entry.Item(1, a).Value, FiscalYear)

                    AccInfo1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & FolderPath & DBFileName _
                        & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

                    Dim s_SQL_Acc_Cr = "select COA.Cat from COA where COA.Acc_ID= ?"

                    AccInfo1.Open()
                    OpenRecordset(objrs_AccInfo1, AccInfo1, s_SQL_Acc_Cr, Cr_Entry.Item(1, a).Value)
                    objrs_AccInfo1.MoveFirst()

                    ' A missing Movements row is added, and the line counts as new to the year.
                    If objrs1.RecordCount = 0 Then
                        objrs1.AddNew()
                        objrs1.Fields("Acc_ID").Value = Cr_Entry.Item(1, a).Value
                        objrs1.Fields("FiscalYear").Value = FiscalYear
                        objrs1.Update()
                        LineCrAmount(a) = 0
                    End If
                    If objrs1.RecordCount > 0 Then
                        objrs1.MoveFirst()

                        If objrs1.Fields(Period).Value Is DBNull.Value Then
                            NewCr_amount = 0
                        Else
                            NewCr_amount = CDec(objrs1.Fields(Period).Value)
                        End If

                        If objrs_AccInfo1.Fields("Cat").Value = "Asset" Then
                            'Nature of asset
                            If Cr_Entry.Item(2, a).Value = "Dr" Then
                                objrs1.Fields(Period).Value = NewCr_amount - LineCrAmount(a) + Cr_Entry.Item(3, a).Value
                                objrs1.Update()
                            ElseIf Cr_Entry.Item(2, a).Value = "Cr" Then
                                objrs1.MoveFirst()
                                objrs1.Fields(Period).Value = NewCr_amount + LineCrAmount(a) - Cr_Entry.Item(3, a).Value
                                objrs1.Update()
                            End If

                        ElseIf objrs_AccInfo1.Fields("Cat").Value = "Expense" Or objrs_AccInfo1.Fields("Cat").Value = "Cost" Or objrs_AccInfo1.Fields("Cat").Value = "Tax" Then
                            'Account has to do with sales tax or purchase tax
                            If Cr_Entry.Item(2, a).Value = "Dr" Then
                                objrs1.Fields(Period).Value = NewCr_amount - LineCrAmount(a) + Cr_Entry.Item(3, a).Value
                                objrs1.Update()
                                NewUDR = NewUDR + LineCrAmount(a) - Cr_Entry.Item(3, a).Value
                            ElseIf Cr_Entry.Item(2, a).Value = "Cr" Then
                                objrs1.MoveFirst()
                                objrs1.Fields(Period).Value = NewCr_amount + LineCrAmount(a) - Cr_Entry.Item(3, a).Value
                                objrs1.Update()
                                NewUDR = NewUDR - LineCrAmount(a) + Cr_Entry.Item(3, a).Value
                            End If
                        Else 'It's a revenue account
                            If objrs_AccInfo1.Fields("Cat").Value = "Revenue" Then
                                If Cr_Entry.Item(2, a).Value = "Cr" Then
                                    objrs1.Fields(Period).Value = NewCr_amount - LineCrAmount(a) + Cr_Entry.Item(3, a).Value
                                    objrs1.Update()
                                    NewUDR = NewUDR - LineCrAmount(a) + Cr_Entry.Item(3, a).Value
                                ElseIf Cr_Entry.Item(2, a).Value = "Dr" Then
                                    objrs1.Fields(Period).Value = NewCr_amount + LineCrAmount(a) - Cr_Entry.Item(3, a).Value
                                    objrs1.Update()
                                    NewUDR = NewUDR + LineCrAmount(a) - Cr_Entry.Item(3, a).Value
                                End If

                            Else 'It doesn't relate to 3 main account type, Asset, Expense/Cost/Tax or Revenue
                                'which means it must be Liability or Equity
                                If Cr_Entry.Item(2, a).Value = "Cr" Then
                                    objrs1.Fields(Period).Value = NewCr_amount - LineCrAmount(a) + Cr_Entry.Item(3, a).Value
                                    objrs1.Update()
                                ElseIf Cr_Entry.Item(2, a).Value = "Dr" Then
                                    objrs1.Fields(Period).Value = NewCr_amount + LineCrAmount(a) - Cr_Entry.Item(3, a).Value
                                    objrs1.Update()
                                End If
                            End If
                        End If

                    End If

                    objrs1.Close()
                    objrs_AccInfo1.Close()
                    AccInfo1.Close()

                End If

            Next
            ' Every line has adjusted NewUDR by this point, so it overwrites the Period cell of
            ' 3010001 rather than adding to it. The row exists because the earlier step added it
            ' if it was missing.
            Dim s_SQL_Cash_Old = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear = ?"

            OpenRecordset(objrs1, dbCon, s_SQL_Cash_Old, FiscalYear)
            If objrs1.RecordCount > 0 Then
                objrs1.MoveFirst()
                objrs1.Fields(Period).Value = NewUDR
                objrs1.Update()
            End If

            ' Jumping to the commit skips the cross-month branch, which would otherwise post every
            ' line a second time.
            GoTo SavingIsOver2

        End If

        'Run entry for accounts other than cash
        objCon1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                & "Data Source=" & FolderPath & DBFileName _
                & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

        ' Cross-month branch, reached only when Period differs from OldPeriod. Each line's earlier
        ' amount is removed from the OldPeriod cell and its current amount added to the Period
        ' cell, with both changes made in one Update.
        objCon1.Open()
        objCon1.BeginTrans()

        For a2 = 0 To Dr_Entry.RowCount - 1
            Dim NewDr_amount As Decimal = 0
            Dim OldDr_amount As Decimal

            If Dr_Entry.Item(0, a2).Value <> "" And Dr_Entry.Item(1, a2).Value <> 0 And Dr_Entry.Item(2, a2).Value <> "" And Dr_Entry.Item(3, a2).Value <> 0 Then
                Dim sSql_Dr = "select * from Movements where Movements.Acc_ID = ? and Movements.FiscalYear = ?"

                OpenRecordset(objrs1, dbCon, sSql_Dr, Dr_Entry.Item(1, a2).Value, FiscalYear)

                AccInfo1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                    & "Data Source=" & FolderPath & DBFileName _
                    & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

                Dim s_SQL_Acc_Dr = "select COA.Cat from COA where COA.Acc_ID= ?"

                AccInfo1.Open()
                OpenRecordset(objrs_AccInfo1, AccInfo1, s_SQL_Acc_Dr, Dr_Entry.Item(1, a2).Value)
                objrs_AccInfo1.MoveFirst()

                ' A missing Movements row is added, and the line counts as new to the year.
                If objrs1.RecordCount = 0 Then
                    objrs1.AddNew()
                    objrs1.Fields("Acc_ID").Value = Dr_Entry.Item(1, a2).Value
                    objrs1.Fields("FiscalYear").Value = FiscalYear
                    objrs1.Update()
                    LineDrAmount(a2) = 0
                End If
                If objrs1.RecordCount > 0 Then
                    objrs1.MoveFirst()
                    ' Both cells are read before any write, and DBNull counts as 0. For a row just
                    ' added, both read 0 and the earlier amount was set to 0, so OldPeriod is
                    ' written as 0.
                    If objrs1.Fields(OldPeriod).Value Is DBNull.Value Then
                        OldDr_amount = 0
                    Else
                        OldDr_amount = CDec(objrs1.Fields(OldPeriod).Value)
                    End If

                    If objrs1.Fields(Period).Value Is DBNull.Value Then
                        NewDr_amount = 0
                    Else
                        NewDr_amount = CDec(objrs1.Fields(Period).Value)
                    End If

                    If objrs_AccInfo1.Fields("Cat").Value = "Asset" Then
                        'Nature of asset
                        If Dr_Entry.Item(2, a2).Value = "Dr" Then
                            ' Example: OldPeriod cell 800, Period cell 300, asset line earlier 200
                            ' now 250 Dr. OldPeriod becomes 600 and Period becomes 550.
                            objrs1.Fields(OldPeriod).Value = OldDr_amount - LineDrAmount(a2)
                            objrs1.Fields(Period).Value = NewDr_amount + Dr_Entry.Item(3, a2).Value
                            objrs1.Update()

                        ElseIf Dr_Entry.Item(2, a2).Value = "Cr" Then
                            objrs1.MoveFirst()
                            objrs1.Fields(OldPeriod).Value = OldDr_amount + LineDrAmount(a2)
                            objrs1.Fields(Period).Value = NewDr_amount - Dr_Entry.Item(3, a2).Value
                            objrs1.Update()
                        End If

                    ElseIf objrs_AccInfo1.Fields("Cat").Value = "Expense" Or objrs_AccInfo1.Fields("Cat").Value = "Cost" Or objrs_AccInfo1.Fields("Cat").Value = "Tax" Then
                        'Account has to do with sales tax or purchase tax
                        If Dr_Entry.Item(2, a2).Value = "Dr" Then
                            objrs1.Fields(OldPeriod).Value = OldDr_amount - LineDrAmount(a2)
                            objrs1.Fields(Period).Value = NewDr_amount + Dr_Entry.Item(3, a2).Value
                            objrs1.Update()
                            ' The running totals split across the months the same way. An expense
                            ' Dr line earlier 100 now 150 raises OldUDR by 100 and lowers NewUDR
                            ' by 150.
                            OldUDR += LineDrAmount(a2)
                            NewUDR += -Dr_Entry.Item(3, a2).Value

                        ElseIf Dr_Entry.Item(2, a2).Value = "Cr" Then
                            objrs1.MoveFirst()
                            objrs1.Fields(OldPeriod).Value = OldDr_amount + LineDrAmount(a2)
                            objrs1.Fields(Period).Value = NewDr_amount - Dr_Entry.Item(3, a2).Value
                            objrs1.Update()
                            OldUDR += -LineDrAmount(a2)
                            NewUDR += Dr_Entry.Item(3, a2).Value
                        End If
                    Else 'It's a revenue account
                        If objrs_AccInfo1.Fields("Cat").Value = "Revenue" Then
                            If Dr_Entry.Item(2, a2).Value = "Cr" Then
                                objrs1.Fields(OldPeriod).Value = OldDr_amount - LineDrAmount(a2)
                                objrs1.Fields(Period).Value = NewDr_amount + Dr_Entry.Item(3, a2).Value
                                objrs1.Update()
                                ' For revenue the direction reverses: a Cr line earlier 300 now
                                ' 500 lowers OldUDR by 300 and raises NewUDR by 500.
                                OldUDR += -LineDrAmount(a2)
                                NewUDR += Dr_Entry.Item(3, a2).Value
                            ElseIf Dr_Entry.Item(2, a2).Value = "Dr" Then
                                objrs1.Fields(OldPeriod).Value = OldDr_amount + LineDrAmount(a2)
                                objrs1.Fields(Period).Value = NewDr_amount - Dr_Entry.Item(3, a2).Value
                                objrs1.Update()
                                OldUDR += LineDrAmount(a2)
                                NewUDR += -Dr_Entry.Item(3, a2).Value
                            End If

                        Else 'It doesn't relate to 3 main account type, Asset, Expense/Cost/Tax or Revenue
                            'which means it must be Liability or Equity
                            If Dr_Entry.Item(2, a2).Value = "Cr" Then
                                objrs1.Fields(OldPeriod).Value = OldDr_amount - LineDrAmount(a2)
                                objrs1.Fields(Period).Value = NewDr_amount + Dr_Entry.Item(3, a2).Value
                                objrs1.Update()
                            ElseIf Dr_Entry.Item(2, a2).Value = "Dr" Then
                                objrs1.Fields(OldPeriod).Value = OldDr_amount + LineDrAmount(a2)
                                objrs1.Fields(Period).Value = NewDr_amount - Dr_Entry.Item(3, a2).Value
                                objrs1.Update()
                            End If
                        End If
                    End If

                End If

                objrs1.Close()
                objrs_AccInfo1.Close()
                AccInfo1.Close()
            End If
        Next

        ' Tax also moves month: NewTaxAmount is added to Period and OldTaxAmount taken from
        ' OldPeriod, and an empty OldPeriod cell becomes -OldTaxAmount. A newly added row gets
        ' only NewTaxAmount, with nothing removed from OldPeriod.
        If Tax.Visible Then
            Dim sSql_TaxAmount = "select * from Movements where Movements.Acc_ID = '2030003' and Movements.FiscalYear = ?"
            OpenRecordset(objrs1, dbCon, sSql_TaxAmount, FiscalYear)

            If objrs1.RecordCount > 0 Then
                objrs1.MoveFirst()
                If objrs1.Fields(Period).Value Is DBNull.Value Then
                    objrs1.Fields(Period).Value = NewTaxAmount
                Else
                    ' Here only NewTaxAmount is added, with no subtraction as in the same-month
                    ' branch, because OldTaxAmount is taken from the OldPeriod cell just below.
                    objrs1.Fields(Period).Value = objrs1.Fields(Period).Value + NewTaxAmount
                End If
                If objrs1.Fields(OldPeriod).Value Is DBNull.Value Then
                    objrs1.Fields(OldPeriod).Value = -OldTaxAmount
                Else
                    objrs1.Fields(OldPeriod).Value = objrs1.Fields(OldPeriod).Value - OldTaxAmount
                End If

                objrs1.Update()
            Else
                objrs1.AddNew()
                objrs1.Fields("Acc_ID").Value = "2030003"
                objrs1.Fields("FiscalYear").Value = FiscalYear
                objrs1.Fields(Period).Value = NewTaxAmount
                objrs1.Update()
            End If

            objrs1.Close()

        End If

        ' Credit lines follow the same cross-month rules as the debit loop, using LineCrAmount for
        ' the earlier amounts.
        For a2 = 0 To Cr_Entry.RowCount - 1
            Dim NewCr_amount As Decimal = 0
            Dim OldCr_amount As Decimal

            If Cr_Entry.Item(0, a2).Value <> "" And Cr_Entry.Item(1, a2).Value <> 0 And Cr_Entry.Item(2, a2).Value <> "" And Cr_Entry.Item(3, a2).Value <> 0 Then
                Dim sSql_Cr = "select * from Movements where Movements.Acc_ID = ? and Movements.FiscalYear = ?"

                OpenRecordset(objrs1, dbCon, sSql_Cr, Cr_Entry.Item(1, a2).Value, FiscalYear)

                AccInfo1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                    & "Data Source=" & FolderPath & DBFileName _
                    & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

                Dim s_SQL_Acc_Cr = "select COA.Cat from COA where COA.Acc_ID= ?"

                AccInfo1.Open()
                OpenRecordset(objrs_AccInfo1, AccInfo1, s_SQL_Acc_Cr, Cr_Entry.Item(1, a2).Value)
                objrs_AccInfo1.MoveFirst()

                ' A missing Movements row is added, and the line counts as new to the year.
                If objrs1.RecordCount = 0 Then
                    objrs1.AddNew()
                    objrs1.Fields("Acc_ID").Value = Cr_Entry.Item(1, a2).Value
                    objrs1.Fields("FiscalYear").Value = FiscalYear
                    objrs1.Update()
                    LineCrAmount(a2) = 0
                End If
                If objrs1.RecordCount > 0 Then
                    objrs1.MoveFirst()

                    If objrs1.Fields(OldPeriod).Value Is DBNull.Value Then
                        OldCr_amount = 0
                    Else
                        OldCr_amount = CDec(objrs1.Fields(OldPeriod).Value)
                    End If

                    If objrs1.Fields(Period).Value Is DBNull.Value Then
                        NewCr_amount = 0
                    Else
                        NewCr_amount = CDec(objrs1.Fields(Period).Value)
                    End If

                    If objrs_AccInfo1.Fields("Cat").Value = "Asset" Then
                        'Nature of asset
                        If Cr_Entry.Item(2, a2).Value = "Dr" Then
                            objrs1.Fields(OldPeriod).Value = OldCr_amount - LineCrAmount(a2)
                            objrs1.Fields(Period).Value = NewCr_amount + Cr_Entry.Item(3, a2).Value
                            objrs1.Update()
                        ElseIf Cr_Entry.Item(2, a2).Value = "Cr" Then
                            objrs1.MoveFirst()
                            objrs1.Fields(OldPeriod).Value = OldCr_amount + LineCrAmount(a2)
                            objrs1.Fields(Period).Value = NewCr_amount - Cr_Entry.Item(3, a2).Value
                            objrs1.Update()
                        End If

                    ElseIf objrs_AccInfo1.Fields("Cat").Value = "Expense" Or objrs_AccInfo1.Fields("Cat").Value = "Cost" Or objrs_AccInfo1.Fields("Cat").Value = "Tax" Then
                        'Account has to do with sales tax or purchase tax
                        If Cr_Entry.Item(2, a2).Value = "Dr" Then
                            objrs1.Fields(OldPeriod).Value = OldCr_amount - LineCrAmount(a2)
                            objrs1.Fields(Period).Value = NewCr_amount + Cr_Entry.Item(3, a2).Value
                            objrs1.Update()
                            OldUDR += LineCrAmount(a2)
                            NewUDR += -Cr_Entry.Item(3, a2).Value
                        ElseIf Cr_Entry.Item(2, a2).Value = "Cr" Then
                            objrs1.MoveFirst()
                            objrs1.Fields(OldPeriod).Value = OldCr_amount + LineCrAmount(a2)
                            objrs1.Fields(Period).Value = NewCr_amount - Cr_Entry.Item(3, a2).Value
                            objrs1.Update()
                            OldUDR += -LineCrAmount(a2)
                            NewUDR += Cr_Entry.Item(3, a2).Value
                        End If
                    Else 'It's a revenue account
                        If objrs_AccInfo1.Fields("Cat").Value = "Revenue" Then
                            If Cr_Entry.Item(2, a2).Value = "Cr" Then
                                objrs1.Fields(OldPeriod).Value = OldCr_amount - LineCrAmount(a2)
                                objrs1.Fields(Period).Value = NewCr_amount + Cr_Entry.Item(3, a2).Value
                                objrs1.Update()
                                OldUDR += -LineCrAmount(a2)
                                NewUDR += Cr_Entry.Item(3, a2).Value
                            ElseIf Cr_Entry.Item(2, a2).Value = "Dr" Then
                                objrs1.Fields(OldPeriod).Value = OldCr_amount + LineCrAmount(a2)
                                objrs1.Fields(Period).Value = NewCr_amount - Cr_Entry.Item(3, a2).Value
                                objrs1.Update()
                                OldUDR += LineCrAmount(a2)
                                NewUDR += -Cr_Entry.Item(3, a2).Value
                            End If

                        Else 'It doesn't relate to 3 main account type, Asset, Expense/Cost/Tax or Revenue
                            'which means it must be Liability or Equity
                            If Cr_Entry.Item(2, a2).Value = "Cr" Then
                                objrs1.Fields(OldPeriod).Value = OldCr_amount - LineCrAmount(a2)
                                objrs1.Fields(Period).Value = NewCr_amount + Cr_Entry.Item(3, a2).Value
                                objrs1.Update()
                            ElseIf Cr_Entry.Item(2, a2).Value = "Dr" Then
                                objrs1.Fields(OldPeriod).Value = OldCr_amount + LineCrAmount(a2)
                                objrs1.Fields(Period).Value = NewCr_amount - Cr_Entry.Item(3, a2).Value
                                objrs1.Update()
                            End If
                        End If
                    End If

                End If

                objrs1.Close()
                objrs_AccInfo1.Close()
                AccInfo1.Close()

            End If
        Next

        'Run entry for cash accounts
        Dim s_SQL_Cash = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear = ?"
        ' Both running totals overwrite account 3010001's cells: OldUDR goes into OldPeriod and
        ' NewUDR into Period.
        OpenRecordset(objrs1, dbCon, s_SQL_Cash, FiscalYear)
        If objrs1.RecordCount > 0 Then
            objrs1.MoveFirst()
            objrs1.Fields(OldPeriod).Value = OldUDR
            objrs1.Fields(Period).Value = NewUDR
            objrs1.Update()
        End If

' Both branches meet here, the same-month branch through its GoTo and the cross-month branch by
' falling through.
SavingIsOver2:
        ' Every write above went through dbCon, so its commit saves the whole change as one unit.
        ' The other connections commit empty transactions.
        If dbCon.State = ObjectStateEnum.adStateOpen Then
            dbCon.CommitTrans()
            dbCon.Close()
        End If

        If objCon.State = ObjectStateEnum.adStateOpen Then
            objCon.CommitTrans()
            objCon.Close()
        End If

        If objCon1.State = ObjectStateEnum.adStateOpen Then
            objCon1.CommitTrans()
            objCon1.Close()
        End If

        If objConGE.State = ObjectStateEnum.adStateOpen Then
            objConGE.CommitTrans()
            objConGE.Close()
        End If

        ' Balances are recalculated only after the commit and close, once per line that passes the
        ' four-cell filter, so an account on several lines is recalculated more than once. An
        ' error from here on still reaches ErrHandler, but every connection is already closed, so
        ' nothing is rolled back.
        For R = 0 To Dr_Entry.RowCount - 1
            If Dr_Entry.Item(0, R).Value <> "" And Dr_Entry.Item(1, R).Value <> 0 And Dr_Entry.Item(2, R).Value <> "" And Dr_Entry.Item(3, R).Value <> 0 Then
                CalculateBalance(FiscalYear, Dr_Entry.Item(1, R).Value)
            End If
        Next

        For R = 0 To Cr_Entry.RowCount - 1
            If Cr_Entry.Item(0, R).Value <> "" And Cr_Entry.Item(1, R).Value <> 0 And Cr_Entry.Item(2, R).Value <> "" And Cr_Entry.Item(3, R).Value <> 0 Then
                CalculateBalance(FiscalYear, Cr_Entry.Item(1, R).Value)
            End If
        Next

        ' Account 3010001 is always recalculated, and 2030003 only when the tax block may have
        ' changed it.
        CalculateBalance(FiscalYear, "3010001")

        If Tax.Visible Then
            CalculateBalance(FiscalYear, "2030003")
        End If

        ' The form's number, year and ID fields are refreshed from the saved values, and SavedDone
        ' and the status-bar update run only on this success path.
        TransNo_Txt.Text = TransNo
        FiscalYear_Cbx.Text = FiscalYear

        SavedDone()

        MsgBox("Transaction updated successfully!", MsgBoxStyle.OkOnly, Me.Text)

        ' The status text is set before InfoTimer is enabled, and InfoAll keeps a copy of that
        ' text.
        NewInfo = "Transaction saved!"
        TransID_Txt.Text = TransID
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        ' Exit Sub keeps the success path from running on into ErrHandler.
        Exit Sub
' Any runtime error in the method lands here. Each connection still open has its transaction
' rolled back and is closed, so an error before the commit leaves none of the edit stored.
ErrHandler:
        If dbCon.State = ObjectStateEnum.adStateOpen Then
            dbCon.RollbackTrans()
            dbCon.Close()
        End If

        If objCon.State = ObjectStateEnum.adStateOpen Then
            objCon.RollbackTrans()
            objCon.Close()
        End If

        If objCon1.State = ObjectStateEnum.adStateOpen Then
            objCon1.RollbackTrans()
            objCon1.Close()
        End If

        If objConGE.State = ObjectStateEnum.adStateOpen Then
            objConGE.RollbackTrans()
            objConGE.Close()
        End If

        ' The COA and UDR objects are closed only if still open, since an error can arrive
        ' mid-loop while they are open.
        If objrs_AccInfo1.State = ObjectStateEnum.adStateOpen Then
            objrs_AccInfo1.Close()
        End If

        If AccInfo1.State = ObjectStateEnum.adStateOpen Then
            AccInfo1.Close()
        End If

        If objrs_UDR.State = ObjectStateEnum.adStateOpen Then
            objrs_UDR.Close()
        End If

        If UDR.State = ObjectStateEnum.adStateOpen Then
            UDR.Close()
        End If

        ' The outcome depends on DBConnected after DBCheckCommunicated: when it is False the form
        ' disposes itself and GC.Collect runs, otherwise the user gets a generic error message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Binds one positional parameter. The value is turned into text, sent as adVarWChar up to 255
    ''' characters and as adLongVarWChar beyond that. The size is at least 1, so an empty string
    ''' still gets a valid length. Parameters have empty names, so only the order of appends ties
    ''' each one to its ? placeholder.
    ''' </summary>
    Private Shared Sub AppendTextParameter(command As ADODB.Command, value As Object)
        ' CStr formats dates and numbers in the current culture, so Jet receives them as locale
        ' text and converts them itself.
        Dim text As String = CStr(value)
        Dim paramType As DataTypeEnum = If(text.Length > 255, DataTypeEnum.adLongVarWChar, DataTypeEnum.adVarWChar)
        command.Parameters.Append(command.CreateParameter("", paramType, ParameterDirectionEnum.adParamInput, Math.Max(1, text.Length), text))
    End Sub

    ''' <summary>
    ''' Runs sql on con with each value bound as text in order. It opens rs with a static cursor and
    ''' optimistic locking, which gives RecordCount a real count for the callers' &gt; 0 tests and
    ''' allows AddNew and Update. The con passed in decides which transaction those writes join.
    ''' </summary>
    Private Shared Sub OpenRecordset(rs As ADODB.Recordset, con As ADODB.Connection, sql As String, ParamArray values() As Object)
        Dim command As New ADODB.Command
        command.ActiveConnection = con
        command.CommandType = CommandTypeEnum.adCmdText
        command.CommandText = sql
        For Each value As Object In values
            AppendTextParameter(command, value)
        Next
        rs.Open(command, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
    End Sub

End Class
