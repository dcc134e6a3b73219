' Reverses a saved receipt in the Jet database, keeps the receipt form's controls in step with its
' saved state, and lets the user step through receipts. Delete records the grid's applied amounts
' and the receipt total, deletes the receipt's rows, lowers each invoice's paid amount, and backs
' the receipt total out of the cash and customer period movements. After the commit it refreshes
' both account balances and the form. TransNavigation queries this fiscal year's transactions of
' type TransType and fills the shared FirstTrans, LastTrans, CurrTrans, NextTrans and
' PreviousTrans fields. Each of the four navigation buttons calls it first, then reads those
' fields to choose the number it loads through FindEntry.
Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reverses a saved receipt. It deletes the transaction, receipt header, ledger lines and
    ''' receipt details, lowers each invoice's amount paid, and backs the receipt amount out of the
    ''' period movements of the cash and customer accounts. Every table is changed through DBConn and
    ''' its one transaction. It is committed after every step has run, so an error before the commit
    ''' block rolls every change back.
    ''' </summary>
    Public Sub Delete()
        ' Any runtime error jumps to Err, which rolls back whichever connections are still open.
        ' Errors raised after the commit block, for example in CalculateBalance or DeleteDone,
        ' also land there, but by then every connection is closed and nothing is undone.
        On Error GoTo Err
        Dim DBConn As New ADODB.Connection
        Dim cmd As New ADODB.Command
        Dim rs As New ADODB.Recordset
        Dim SQLString As String
        Dim DBConn_RC As New ADODB.Connection
        Dim cmd_RC As New ADODB.Command
        Dim rs_RC As New ADODB.Recordset
        Dim DBConn_GL As New ADODB.Connection
        Dim cmd_GL As New ADODB.Command
        Dim rs_GL As New ADODB.Recordset
        Dim DBConn_RCDet As New ADODB.Connection
        Dim cmd_RCDet As New ADODB.Command
        Dim rs_RCDet As New ADODB.Recordset
        Dim Diff As Decimal
        Dim InvNo As Integer
        Dim DBConn_SI As New ADODB.Connection
        Dim cmd_SI As New ADODB.Command
        Dim rs_SI As New ADODB.Recordset
        Dim SQLString_SI As String
        Dim DBConn_Mvmts As New ADODB.Connection
        Dim cmd_Mvmts As New ADODB.Command
        Dim rs_Mvmts As New ADODB.Recordset
        Dim SQLString_Mvmts As String
        Dim DBConn_RCRec As New ADODB.Connection
        Dim cmd_RCRec As New ADODB.Command
        Dim rs_RCRec As New ADODB.Recordset
        Dim DebitAccID As String
        Dim CreditAccID As String

        ' The list is cleared first so entries from an earlier call don't remain. It then gets one
        ' entry per grid row, holding column 7, and the invoice loop reads it back by the same row
        ' index i.
        BeforeEditInvAmount.Clear()

        ' CDec raises an error on non-numeric text, so a bad amount reaches Err before any
        ' connection has been opened.
        BeforeEditTransAmount = CDec(Amount_Txt.Text)

        If DG_Entry.RowCount > 0 Then
            For i = 0 To DG_Entry.RowCount - 1
                BeforeEditInvAmount.Add(i, CDec(DG_Entry.Item(7, i).Value))
            Next
        End If

        'Search for Account Names 
        SQLString = "select * from COA where COA.Account ='" & ReplaceApost(Customer_Cbx.Text) & "' or COA.Account ='" & ReplaceApost(CashAcc_Cbx.Text) & "'"
        ' The account lookup opens and closes DBConn on its own, outside any transaction. The same
        ' connection object is then reopened below for the deleting transaction.
        DBConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                "Data Source=" & FolderPath & DBFileName & ";" & _
                                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBConn.Open()
        ' A static cursor gives a usable RecordCount, which the check below relies on.
        rs.Open(SQLString, DBConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.RecordCount > 0 Then
            Do While rs.EOF = False
                ' The customer account's ID becomes CreditAccID and the cash account's ID becomes
                ' DebitAccID. If both combo boxes hold the same text, only the customer branch
                ' matches. If an account is not found, its ID stays unset, and the "& """ on the
                ' movement parameters turns it into an empty string.
                If rs("Account").Value = Customer_Cbx.Text Then
                    CreditAccID = rs("Acc_ID").Value
                ElseIf rs("Account").Value = CashAcc_Cbx.Text Then
                    DebitAccID = rs("Acc_ID").Value
                End If
                rs.MoveNext()
            Loop
        End If
        rs.Clone(-1)
        DBConn.Close()

        DBConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                "Data Source=" & FolderPath & DBFileName & ";" & _
                                "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBConn.Open()
        DBConn.BeginTrans()
        cmd.ActiveConnection = DBConn
        cmd.CommandText = "Delete from Transactions where Transactions.Trans_Id=?"
        ' The receipt is identified by the text in TransID_Txt, passed as a wide-string parameter.
        ' The delete commands for RC, GL and RC_DeTails below bind the same value.
        cmd.Parameters.Append(cmd.CreateParameter("Trans_Id", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, TransID_Txt.Text))
        cmd.Execute()

        DBConn_RC.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                   "Data Source=" & FolderPath & DBFileName & ";" & _
                                   "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBConn_RC.Open()
        DBConn_RC.BeginTrans()
        cmd_RC.ActiveConnection = DBConn
        cmd_RC.CommandText = "Delete from RC where RC.Trans_Id=?"
        cmd_RC.Parameters.Append(cmd_RC.CreateParameter("Trans_Id", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, TransID_Txt.Text))
        cmd_RC.Execute()

        DBConn_GL.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                    "Data Source=" & FolderPath & DBFileName & ";" & _
                                    "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBConn_GL.Open()
        DBConn_GL.BeginTrans()
        cmd_GL.ActiveConnection = DBConn
        cmd_GL.CommandText = "Delete from GL where GL.Trans_Id=?"
        cmd_GL.Parameters.Append(cmd_GL.CreateParameter("Trans_Id", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, TransID_Txt.Text))
        cmd_GL.Execute()

        DBConn_RCDet.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                    "Data Source=" & FolderPath & DBFileName & ";" & _
                                    "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBConn_RCDet.Open()
        DBConn_RCDet.BeginTrans()
        cmd_RCDet.ActiveConnection = DBConn
        cmd_RCDet.CommandText = "Delete from RC_DeTails where RC_DeTails.Trans_Id=?"
        cmd_RCDet.Parameters.Append(cmd_RCDet.CreateParameter("Trans_Id", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, TransID_Txt.Text))
        cmd_RCDet.Execute()

        'Update Invoices 
        DBConn_SI.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                    "Data Source=" & FolderPath & DBFileName & ";" & _
                                    "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBConn_SI.Open()
        DBConn_SI.BeginTrans()

        ' The parameter is created once with an empty value. Each pass of the loop overwrites it
        ' with the invoice ID from that grid row.
        SQLString_SI = "select * from SI where SI.Trans_ID = ?"
        cmd_SI.ActiveConnection = DBConn
        cmd_SI.CommandText = SQLString_SI
        cmd_SI.Parameters.Append(cmd_SI.CreateParameter("Trans_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, ""))
        ' The loop stops two rows short of the end, so the grid's last two rows are never looked
        ' up.
        For i = 0 To DG_Entry.RowCount - 3
            ' Column 1 holds the invoice's Trans_ID. Appending "" turns an empty cell into an
            ' empty string, which matches no invoice.
            cmd_SI.Parameters(0).Value = DG_Entry.Item(1, i).Value & ""
            ' Because this cursor is optimistic and opened through cmd_SI, rs_SI.Update writes
            ' back inside DBConn's transaction.
            rs_SI.Open(cmd_SI, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs_SI.RecordCount > 0 Then
                rs_SI.MoveFirst()
                ' The invoice's paid amount drops by what this receipt applied to it. For example,
                ' AmtPaid 500 with 200 applied leaves 300, so the status becomes "Partially Paid".
                ' With 500 applied the result is 0 and the status returns to "Open".
                Diff = rs_SI("AmtPaid").Value - BeforeEditInvAmount(i)
                rs_SI("AmtPaid").Value = Diff

                If Diff = 0 Then
                    rs_SI("Status").Value = "Open"
                Else
                    rs_SI("Status").Value = "Partially Paid"
                End If
                rs_SI.Update()
            End If
            ' The recordset is closed on every pass so the next row can reopen the same object
            ' with the new parameter value.
            rs_SI.Close()
            Diff = 0
            InvNo = InvNo + (InvNo + 1)
        Next

        'Update Movement
        Period = PeriodCol(FYMthsNoToIndex.Item(TransDate_Dtp.Value.Month))
        'Do a search/find

        SQLString_Mvmts = "select * from movements where movements.Acc_ID =? or  movements.Acc_ID=?"
        DBConn_Mvmts.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                        "Data Source=" & FolderPath & DBFileName & ";" & _
                                        "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBConn_Mvmts.Open()
        DBConn_Mvmts.BeginTrans()
        cmd_Mvmts.ActiveConnection = DBConn
        cmd_Mvmts.CommandText = SQLString_Mvmts
        ' Parameters are matched by position, so CreditAccID fills the first placeholder and
        ' DebitAccID the second. The query returns the movement rows of both accounts.
        cmd_Mvmts.Parameters.Append(cmd_Mvmts.CreateParameter("CreditAccID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CreditAccID & ""))
        cmd_Mvmts.Parameters.Append(cmd_Mvmts.CreateParameter("DebitAccID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, DebitAccID & ""))
        rs_Mvmts.Open(cmd_Mvmts, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs_Mvmts.RecordCount > 0 Then rs_Mvmts.MoveFirst()
        ' The loop walks forward until it reaches the cash account's row, updates it, and leaves.
        ' If no row matches, the cursor ends past the last record.
        For i = 0 To rs_Mvmts.RecordCount - 1
            If rs_Mvmts("Acc_ID").Value = DebitAccID Then
                If rs_Mvmts.Fields(Period).Value Is DBNull.Value = False Then
                    ' The receipt amount is subtracted from the cash account's period column. For
                    ' example, 1200 with a 300 receipt becomes 900, and an empty column becomes
                    ' -300.
                    rs_Mvmts.Fields(Period).Value = rs_Mvmts.Fields(Period).Value - BeforeEditTransAmount
                    rs_Mvmts.Update()
                Else
                    rs_Mvmts.Fields(Period).Value = -BeforeEditTransAmount
                    rs_Mvmts.Update()
                End If
                Exit For
            Else
                rs_Mvmts.MoveNext()
            End If
        Next
10:
        ' The cursor is rewound because the cash search may have left it mid-set or at the end.
        If rs_Mvmts.RecordCount > 0 Then rs_Mvmts.MoveFirst()
        For i = 0 To rs_Mvmts.RecordCount - 1
            If rs_Mvmts("Acc_ID").Value = CreditAccID Then
                If rs_Mvmts.Fields(Period).Value Is DBNull.Value = False Then
                    ' The receipt amount is added back to the customer account's period column.
                    ' For example, -300 with a 300 receipt becomes 0, and an empty column becomes
                    ' 300.
                    rs_Mvmts.Fields(Period).Value = rs_Mvmts.Fields(Period).Value + BeforeEditTransAmount
                    rs_Mvmts.Update()
                Else
                    rs_Mvmts.Fields(Period).Value = BeforeEditTransAmount
                    rs_Mvmts.Update()
                End If
                Exit For
            Else
                rs_Mvmts.MoveNext()
            End If
        Next
20:
        ' Every change above went through DBConn, so its commit saves the delete as one unit. The
        ' other connections commit empty transactions.
        If DBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn.CommitTrans()
            DBConn.Close()
        End If
        If DBConn_RC.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_RC.CommitTrans()
            DBConn_RC.Close()
        End If
        If DBConn_GL.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_GL.CommitTrans()
            DBConn_GL.Close()
        End If
        If DBConn_RCDet.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_RCDet.CommitTrans()
            DBConn_RCDet.Close()
        End If
        If DBConn_SI.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_SI.CommitTrans()
            DBConn_SI.Close()
        End If
        If DBConn_Mvmts.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_Mvmts.CommitTrans()
            DBConn_Mvmts.Close()
        End If
        If DBConn_RCRec.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_RCRec.CommitTrans()
            rs_RCRec.Close()
            DBConn_RCRec.Close()
        End If

        ' Both balances are recalculated only after every connection has been committed and
        ' closed. They use the two account IDs found at the start.
        CalculateBalance(FiscalYear, DebitAccID)
        CalculateBalance(FiscalYear, CreditAccID)

        DeleteDone()
        MsgBox("Receipt deleted successfully!", , Me.Text)
        ' The status bar shows the result while Main_Frm's InfoTimer runs, and InfoAll keeps a
        ' copy of that text.
        NewInfo = "Receipt deleted!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Exit Sub
' Each open connection is rolled back before it is closed, so no partial delete is saved.
Err:
        If DBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn.RollbackTrans()
            DBConn.Close()
        End If
        If DBConn_RC.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_RC.RollbackTrans()
            DBConn_RC.Close()
        End If
        If DBConn_GL.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_GL.RollbackTrans()
            DBConn_GL.Close()
        End If
        If DBConn_RCDet.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_RCDet.RollbackTrans()
            DBConn_RCDet.Close()
        End If
        If DBConn_SI.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_SI.RollbackTrans()
            DBConn_SI.Close()
        End If
        If DBConn_Mvmts.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_Mvmts.RollbackTrans()
            DBConn_Mvmts.Close()
        End If
        If DBConn_RCRec.State = ADODB.ObjectStateEnum.adStateOpen Then
            DBConn_RCRec.RollbackTrans()
            DBConn_RCRec.Close()
        End If

        ' If DBConnected is False after DBCheckCommunicated, the form is disposed instead of
        ' showing the retry message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub

    Public Sub SavedDone()
        ' Any statement that fails is skipped, so one missing or failing control does not stop the
        ' rest of the form from being locked.
        On Error Resume Next
        Focus_Txt.Focus()
        ' The form returns to browse mode. Record-level actions and navigation are enabled, while
        ' editing, lookup and saving controls are disabled or made read-only.
        EditMode = False
        New_Btm.Enabled = True
        Edit_Btm.Enabled = True
        Delete_Btm.Enabled = True
        Save_Btm.Enabled = False
        Validate_Btm.Enabled = False
        TransNo_Txt.Enabled = True
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        FindCustomer_Btm.Enabled = False
        FindAccount_Btm.Enabled = False
        Cancel_Btm.Enabled = False
        Reset_Btm.Enabled = False
        AutoApply_Btm.Enabled = False
        Amount_Txt.BackColor = Color.WhiteSmoke
        FiscalYear_Cbx.Enabled = True
        TransDate_Dtp.Enabled = False
        TransDesc_Txt.ReadOnly = True
        Amount_Txt.ReadOnly = True
        DueDate_Dtp.Enabled = False
        ReceiptDate_Dtp.Enabled = False
        CheckNo_Txt.ReadOnly = True
        ReceiptNo_Txt.ReadOnly = True
        CustomerBank_Txt.ReadOnly = True
        Customer_Cbx.Enabled = False
        CashAcc_Cbx.Enabled = False
        ReceiptType_Cbx.Enabled = False
        FiscalYear_Cbx.BackColor = Color.White
        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        CheckNo_Txt.BackColor = Color.WhiteSmoke
        ReceiptNo_Txt.BackColor = Color.WhiteSmoke
        CustomerBank_Txt.BackColor = Color.WhiteSmoke
        Customer_Cbx.BackColor = Color.WhiteSmoke
        CashAcc_Cbx.BackColor = Color.WhiteSmoke
        ReceiptType_Cbx.BackColor = Color.WhiteSmoke

        ' This regular font restyles every grid column header for the locked, read-only look.
        Dim LevelFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        DG_Entry.Enabled = False
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver
        DG_Entry.ClearSelection()

        For Each c As DataGridViewColumn In DG_Entry.Columns
            c.HeaderCell.Style.BackColor = Color.WhiteSmoke
            c.HeaderCell.Style.ForeColor = Color.Black
            c.HeaderCell.Style.Font = LevelFont
        Next

        TransNo_Txt.Focus()

        Status_Lbl.Text = Status

        ' An empty created label marks a record saved for the first time, so the creation time and
        ' Username are stamped. Later saves only update LastUpdated_Lbl.
        If DateCreated_Lbl.Text = "" Then
            DateCreated_Lbl.Text = Today & " " & TimeOfDay()
            CreatedBy_Lbl.Text = Username
        Else
            LastUpdated_Lbl.Text = Today & " " & TimeOfDay()
        End If
    End Sub

    ''' <summary>
    ''' While any of the four navigation buttons has focus, the transaction-number label is
    ''' highlighted in bold white on amber. The LostFocus handler below undoes this.
    ''' </summary>
    Private Sub TransFront_Btm_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNext_Btm.GotFocus, TransLast_Btm.GotFocus, TransFirst_Btm.GotFocus, TransPrevious_Btm.GotFocus
        On Error Resume Next
        Dim LevelFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        Dim OldFont As Font = TransNo_Lbl.Font
        TransNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        TransNo_Lbl.Font = LevelFont
        ' The old font is disposed only when it was replaced and is not the parent's font. A label
        ' with no font of its own shares its parent's font object, and disposing that would break
        ' the parent.
        If OldFont IsNot TransNo_Lbl.Font AndAlso TransNo_Lbl.Parent IsNot Nothing AndAlso OldFont IsNot TransNo_Lbl.Parent.Font Then OldFont.Dispose()
        TransNo_Lbl.ForeColor = Color.White
    End Sub

    Private Sub TransBack_Btm_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNext_Btm.LostFocus, TransLast_Btm.LostFocus, TransFirst_Btm.LostFocus, TransPrevious_Btm.LostFocus
        On Error Resume Next
        Dim LevelFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim OldFont As Font = TransNo_Lbl.Font
        TransNo_Lbl.BackColor = Color.Transparent
        TransNo_Lbl.Font = LevelFont
        If OldFont IsNot TransNo_Lbl.Font AndAlso TransNo_Lbl.Parent IsNot Nothing AndAlso OldFont IsNot TransNo_Lbl.Parent.Font Then OldFont.Dispose()
        TransNo_Lbl.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Loads this fiscal year's transactions of the current type in Trans_No order. From them it
    ''' sets FirstTrans, LastTrans, CurrTrans, NextTrans and PreviousTrans. With no rows, First, Last,
    ''' Next and Previous are cleared. With no row matching the typed number, these keep their earlier
    ''' values.
    ''' </summary>
    Public Sub TransNavigation()
        ' Errors are skipped statement by statement rather than reported. Callers see only
        ' whatever fields were set before a failure.
        On Error Resume Next
        Dim DBConn_Trans As New ADODB.Connection
        Dim DBConn_Entry As New ADODB.Connection
        Dim rs_Trans As New ADODB.Recordset
        Dim rs_Entry As New ADODB.Recordset
        Dim SQLString_Trans As String
        Dim cmd_Trans As New ADODB.Command

        SQLString_Trans = "select * from Transactions where Transactions.Fiscal_Year=? and Transactions.Type=? order by Transactions.Trans_No"
        DBConn_Trans.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                        "Data Source=" & FolderPath & DBFileName & ";" & _
                                        "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DBConn_Trans.Open()
        cmd_Trans.ActiveConnection = DBConn_Trans
        cmd_Trans.CommandText = SQLString_Trans
        ' The fiscal year and transaction type are passed as wide-string parameters, in the order
        ' of the placeholders.
        cmd_Trans.Parameters.Append(cmd_Trans.CreateParameter("Fiscal_Year", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, FiscalYear & ""))
        cmd_Trans.Parameters.Append(cmd_Trans.CreateParameter("Type", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, TransType & ""))
        rs_Trans.Open(cmd_Trans, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Example with rows numbered 3, 5 and 8: LastTrans becomes 8 and FirstTrans becomes 3, and
        ' the typed number is then looked up among them.
        If rs_Trans.RecordCount > 0 Then
            rs_Trans.MoveLast()
            LastTrans = rs_Trans("Trans_No").Value

            rs_Trans.MoveFirst()
            FirstTrans = rs_Trans("Trans_No").Value

            If TransNo_Txt.Text <> "" Then
                'Specific Record not the first or the Last
                For i = 0 To rs_Trans.RecordCount - 1
                    ' The recordset value is compared with the text box's text, so a typed "5"
                    ' matches the row numbered 5.
                    If rs_Trans("Trans_No").Value = TransNo_Txt.Text Then
                        CurrTrans = rs_Trans("Trans_No").Value 'Current record

                        ' When the match is not the last row, the next row gives NextTrans. With
                        ' 3, 5, 8 and "5" typed, NextTrans is 8 and the loop ends. A match on the
                        ' last row keeps NextTrans equal to LastTrans.
                        If i < rs_Trans.RecordCount - 1 Then
                            rs_Trans.MoveNext()
                            NextTrans = rs_Trans("Trans_No").Value 'Next record
                            Exit For
                        Else
                            NextTrans = LastTrans
                            If i > 1 Then
                                rs_Trans.MovePrevious()
                                rs_Trans.MovePrevious()
                                PreviousTrans = rs_Trans("Trans_No").Value 'Previous record

                            Else
                                If i > 0 Then
                                    rs_Trans.MovePrevious()
                                    PreviousTrans = rs_Trans("Trans_No").Value 'Previous record
                                Else
                                    PreviousTrans = FirstTrans
                                End If

                            End If
                        End If
                    End If
                    rs_Trans.MoveNext()
                Next
100:
                ' A second pass rewinds and sets PreviousTrans from the row just before the match.
                ' With 3, 5, 8 and "5" typed, it gives 3. A match on the first row sets
                ' PreviousTrans to FirstTrans, the current number itself.
                rs_Trans.MoveFirst()
                For i = 0 To rs_Trans.RecordCount - 1
                    If rs_Trans("Trans_No").Value = TransNo_Txt.Text Then
                        CurrTrans = rs_Trans("Trans_No").Value 'Current record

                        If i > 0 Then
                            rs_Trans.MovePrevious()
                            PreviousTrans = rs_Trans("Trans_No").Value 'Previous record
                            Exit For
                        Else
                            PreviousTrans = FirstTrans
                        End If
                    End If
                    rs_Trans.MoveNext()
                Next

            Else
                ' With an empty number box, browsing starts at the first row. With 3, 5, 8,
                ' CurrTrans and NextTrans both become 3, and PreviousTrans wraps to 8.
                CurrTrans = FirstTrans
                NextTrans = FirstTrans
                PreviousTrans = LastTrans
            End If
200:
        Else
            ' Zero is the signal the navigation buttons test for "no transactions". CurrTrans is
            ' not reset here.
            FirstTrans = 0
            LastTrans = 0
            NextTrans = 0
            PreviousTrans = 0
        End If
        rs_Trans.Clone(-1)
        DBConn_Trans.Close()
    End Sub

    Private Sub TransLast_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransLast_Btm.Click
        On Error Resume Next
        TransNavigation()
        ' The test is on NextTrans, which TransNavigation sets to zero when the query returns no
        ' rows. The Next and First buttons use the same test.
        If NextTrans <> 0 Then
            ' The number is placed in the text box and read back with CInt into TransNo, so
            ' FindEntry sees both values agree.
            TransNo_Txt.Text = LastTrans
            TransNo = CInt(TransNo_Txt.Text)
            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            ' Focus returns to the number box so the user can type a number directly.
            TransNo_Txt.Focus()
        End If
    End Sub

    Private Sub TransNext_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNext_Btm.Click
        On Error Resume Next
        TransNavigation()
        If NextTrans <> 0 Then
            TransNo_Txt.Text = NextTrans
            TransNo = CInt(TransNo_Txt.Text)
            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()
        End If
    End Sub

    Private Sub TransPrevious_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransPrevious_Btm.Click
        On Error Resume Next
        TransNavigation()
        ' This button tests PreviousTrans, the field it is about to load, rather than NextTrans.
        If PreviousTrans <> 0 Then
            TransNo_Txt.Text = PreviousTrans
            TransNo = CInt(TransNo_Txt.Text)
            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()
        End If
    End Sub

    Private Sub TransFirst_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransFirst_Btm.Click
        On Error Resume Next
        TransNavigation()
        If NextTrans <> 0 Then
            ' FirstTrans comes from the first row of the query, which is sorted by Trans_No.
            TransNo_Txt.Text = FirstTrans
            TransNo = CInt(TransNo_Txt.Text)
            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()
        End If
    End Sub

End Class
