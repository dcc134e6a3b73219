' Switches the invoice form between its editing and viewing states, and works out which
' transactions sit before and after the one shown. SavedDone locks the fields after a save but
' keeps the loaded record and its grid rows. DeleteDone and CancelDone also blank every field and
' empty the grid, and CancelDone then reloads the transaction held in TransNo through FindEntry.
' TransNavigation reads the transactions of the current fiscal year and type in Trans_No order,
' then fills the shared FirstTrans, LastTrans, CurrTrans, NextTrans and PreviousTrans values from
' the number in TransNo_Txt. The remaining handlers highlight labels on focus and edit the entry
' grid, whose column 0 holds Dr or Cr and column 2 the amount; every routine runs under On Error
' Resume Next, so a failing statement is skipped and the rest still run.
Imports ADODB
Partial Public Class SI_Frm
    Inherits Form

    ''' <summary>
    ''' Puts the form into its read-only viewing state after a save while leaving field values and
    ''' grid rows in place, so the saved record stays on screen. New, Edit and Delete are enabled
    ''' and Save and Cancel are disabled, and TransNo_Txt and the navigation panel are reopened so
    ''' another transaction can be picked.
    ''' </summary>
    Public Sub SavedDone()
        On Error Resume Next
        Focus_Txt.Focus()
        EditMode = False
        FiscalYear_Cbx.Enabled = True
        FindAccount_Btm.Enabled = False
        FindCustomer_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = True
        SalesOrder_Txt.ReadOnly = True
        TransDate_Dtp.Enabled = False
        Customer_Cbx.Enabled = False
        SalesAcc_Cbx.Enabled = False
        InvoiceDate_Dtp.Enabled = False
        CustomerID_Txt.ReadOnly = True
        InvoiceNo_Txt.ReadOnly = True
        Tax_Txt.ReadOnly = True
        DueDate_Dtp.Enabled = False
        Order_Pnl.BackColor = Color.WhiteSmoke
        SalesOrder_Txt.BackColor = Color.WhiteSmoke
        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Lbl.BackColor = Color.Transparent
        Customer_Lbl.BackColor = Color.Transparent
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        TransDate_Lbl.BackColor = Color.Transparent
        Customer_Cbx.BackColor = Color.WhiteSmoke
        SalesAcc_Cbx.BackColor = Color.WhiteSmoke
        CustomerID_Txt.BackColor = Color.WhiteSmoke
        InvoiceNo_Txt.BackColor = Color.WhiteSmoke
        Tax_Txt.BackColor = Color.WhiteSmoke
        TransDesc_Lbl.BackColor = Color.Transparent
        NoNewRow(DG_Entry)
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.RowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver
        Cancel_Btm.Enabled = False
        New_Btm.Enabled = True
        Save_Btm.Enabled = False
        Edit_Btm.Enabled = True
        Delete_Btm.Enabled = True
        Job_Txt.ReadOnly = True
        Job_Txt.BackColor = Color.WhiteSmoke
        Salesperson_Txt.ReadOnly = True
        Salesperson_Txt.BackColor = Color.WhiteSmoke
        PaymentTerms_Txt.ReadOnly = True
        PaymentTerms_Txt.BackColor = Color.WhiteSmoke
        DueDate_Dtp.BackColor = Color.WhiteSmoke
        Job_Lbl.BackColor = Color.Transparent
        Job_Lbl.ForeColor = Color.Black
        Salesperson_Lbl.BackColor = Color.Transparent
        Salesperson_Lbl.ForeColor = Color.Black
        PaymentTerms_Lbl.BackColor = Color.Transparent
        PaymentTerms_Lbl.ForeColor = Color.Black
        DueDate_Lbl.BackColor = Color.Transparent
        DueDate_Lbl.ForeColor = Color.Black
        DG_Entry.ReadOnly = True
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Save_Btm.Enabled = False
        Dim DGFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        ' Header cells get a regular 8.25 point font and black text on WhiteSmoke, matching the
        ' locked look of the rest of the grid.
        For Each Col As DataGridViewColumn In DG_Entry.Columns
            Col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Col.HeaderCell.Style.ForeColor = Color.Black
            Col.HeaderCell.Style.Font = DGFont
        Next
        ' A cell's own Style overrides the default and row-template styles set above, so each
        ' existing cell is recoloured one by one; in DG_Entry(i, j), i is the column index and j
        ' the row index.
        For i As Integer = 0 To DG_Entry.ColumnCount - 1
            For j As Integer = 0 To DG_Entry.RowCount - 1
                DG_Entry(i, j).Style.BackColor = Color.WhiteSmoke
            Next
        Next
        ' Selection is cleared only when the grid has a current cell, so no highlighted row
        ' remains once the record is locked.
        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.ClearSelection()
        End If
        TransNo_Txt.ReadOnly = False
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        TransNo_Txt.Focus()
        TaxOverride_Chx.Enabled = False
        Status_Lbl.Text = "Open"
        ' An empty DateCreated_Lbl marks a record with no creation stamp yet, so the current date
        ' and time plus Username are recorded as its creation. Any later save only refreshes
        ' LastUpdated_Lbl. Date and time are joined as strings, so their format follows the
        ' current culture.
        If DateCreated_Lbl.Text = "" Then
            DateCreated_Lbl.Text = Today & " " & TimeOfDay
            CreatedBy_Lbl.Text = Username
        Else
            LastUpdated_Lbl.Text = Today & " " & TimeOfDay
        End If
    End Sub
    ''' <summary>
    ''' Returns the form to a blank state after a delete by clearing the header fields, customer
    ''' labels, totals and grid rows. Edit and Delete are disabled because nothing is loaded,
    ''' leaving New and the transaction lookup as the ways forward.
    ''' </summary>
    Public Sub DeleteDone()
        On Error Resume Next
        Focus_Txt.Focus()
        EditMode = False
        Order_Pnl.BackColor = Color.WhiteSmoke
        TransNo_Txt.ReadOnly = False
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        FindAccount_Btm.Enabled = False
        FindCustomer_Btm.Enabled = False
        New_Btm.Enabled = True
        Save_Btm.Enabled = False
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Validate_Btm.Enabled = False
        Cancel_Btm.Enabled = False
        FindSO_Btm.Enabled = False
        SalesOrder_Txt.ReadOnly = True
        FiscalYear_Cbx.Enabled = True
        TransDate_Dtp.Enabled = False
        TransDesc_Txt.ReadOnly = True
        InvoiceDate_Dtp.Enabled = False
        InvoiceNo_Txt.ReadOnly = True
        CustomerID_Txt.ReadOnly = True
        Customer_Cbx.Enabled = False
        SalesAcc_Cbx.Enabled = False
        Tax_Txt.ReadOnly = True
        TaxOverride_Chx.Enabled = False
        Job_Txt.ReadOnly = True
        Salesperson_Txt.ReadOnly = True
        PaymentTerms_Txt.ReadOnly = True
        DueDate_Dtp.Enabled = False
        TaxOverride_Chx.Checked = False
        ' The fiscal year box goes back to the shared FiscalYear value, which is also what
        ' TransNavigation filters on.
        FiscalYear_Cbx.Text = FiscalYear
        TransDate_Dtp.Text = ""
        SalesOrder_Txt.Text = ""
        TransDesc_Txt.Text = ""
        InvoiceDate_Dtp.Text = ""
        InvoiceNo_Txt.Text = ""
        CustomerID_Txt.Text = ""
        Customer_Cbx.Text = ""
        SalesAcc_Cbx.SelectedItem = Nothing
        Job_Txt.Text = ""
        Salesperson_Txt.Text = ""
        PaymentTerms_Txt.Text = ""
        ' A DateTimePicker value cannot be empty, so the due date falls back to today while the
        ' other pickers only have their Text cleared.
        DueDate_Dtp.Value = Today
        CustomerName_Lbl.Text = ""
        CustomerStreetNo_Lbl.Text = ""
        CustomerCity_Lbl.Text = ""
        CustomerZipCode_Lbl.Text = ""
        CustomerPhoneNo_Lbl.Text = ""
        Subtotal_Lbl.Text = ""
        Tax_Txt.Text = ""
        Total_Lbl.Text = ""
        Job_Txt.BackColor = Color.WhiteSmoke
        Salesperson_Txt.BackColor = Color.WhiteSmoke
        PaymentTerms_Txt.BackColor = Color.WhiteSmoke
        DueDate_Dtp.BackColor = Color.WhiteSmoke
        Job_Lbl.BackColor = Color.Transparent
        Job_Lbl.ForeColor = Color.Black
        Salesperson_Lbl.BackColor = Color.Transparent
        Salesperson_Lbl.ForeColor = Color.Black
        PaymentTerms_Lbl.BackColor = Color.Transparent
        PaymentTerms_Lbl.ForeColor = Color.Black
        DueDate_Lbl.BackColor = Color.Transparent
        DueDate_Lbl.ForeColor = Color.Black
        InvoiceNo_Lbl.BackColor = Color.Transparent
        InvoiceNo_Lbl.ForeColor = Color.Black
        CustomerID_Lbl.BackColor = Color.Transparent
        CustomerID_Lbl.ForeColor = Color.Black
        FiscalYear_Cbx.BackColor = Color.White
        SalesOrder_Txt.BackColor = Color.WhiteSmoke
        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        InvoiceDate_Dtp.BackColor = Color.WhiteSmoke
        InvoiceNo_Txt.BackColor = Color.WhiteSmoke
        CustomerID_Txt.BackColor = Color.WhiteSmoke
        Customer_Cbx.BackColor = Color.WhiteSmoke
        SalesAcc_Cbx.BackColor = Color.WhiteSmoke
        Tax_Txt.BackColor = Color.WhiteSmoke
        Dim CtrlFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        TransDesc_Lbl.Font = CtrlFont
        CustomerID_Lbl.Font = CtrlFont
        Tax_Lbl.Font = CtrlFont
        Job_Lbl.Font = CtrlFont
        Salesperson_Lbl.Font = CtrlFont
        PaymentTerms_Lbl.Font = CtrlFont
        DueDate_Lbl.Font = CtrlFont
        Dim Col As DataGridViewColumn
        Dim DGFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        ' Adding rows is switched off, and any pending cell edit is cancelled and the selection
        ' cleared, before the rows are removed.
        DG_Entry.AllowUserToAddRows = False
        DG_Entry.CancelEdit()
        DG_Entry.ClearSelection()
        DG_Entry.Rows.Clear()
        DG_Entry.ReadOnly = True
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver
        For Each Col In DG_Entry.Columns
            Col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Col.HeaderCell.Style.ForeColor = Color.Black
            Col.HeaderCell.Style.Font = DGFont
        Next
        Reset()
        ' TransNo_Txt is emptied so the box no longer names the deleted transaction.
        TransNo_Txt.Text = ""
        TransNo_Txt.Focus()
        FiscalYear_Cbx.Enabled = True
    End Sub
    ''' <summary>
    ''' Performs the same clearing as DeleteDone, posts a cancellation message, and then reloads the
    ''' transaction that was shown before editing. Unlike DeleteDone it leaves TransNo_Txt's text in
    ''' place, which decides whether a reload happens.
    ''' </summary>
    Public Sub CancelDone()
        On Error Resume Next
        Focus_Txt.Focus()
        EditMode = False
        Order_Pnl.BackColor = Color.WhiteSmoke
        TransNo_Txt.ReadOnly = False
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        FindAccount_Btm.Enabled = False
        FindCustomer_Btm.Enabled = False
        New_Btm.Enabled = True
        Save_Btm.Enabled = False
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Validate_Btm.Enabled = False
        Cancel_Btm.Enabled = False
        FindSO_Btm.Enabled = False
        SalesOrder_Txt.ReadOnly = True
        FiscalYear_Cbx.Enabled = True
        TransDate_Dtp.Enabled = False
        TransDesc_Txt.ReadOnly = True
        InvoiceDate_Dtp.Enabled = False
        InvoiceNo_Txt.ReadOnly = True
        CustomerID_Txt.ReadOnly = True
        Customer_Cbx.Enabled = False
        SalesAcc_Cbx.Enabled = False
        Tax_Txt.ReadOnly = True
        TaxOverride_Chx.Enabled = False
        Job_Txt.ReadOnly = True
        Salesperson_Txt.ReadOnly = True
        PaymentTerms_Txt.ReadOnly = True
        DueDate_Dtp.Enabled = False
        TaxOverride_Chx.Checked = False
        FiscalYear_Cbx.Text = FiscalYear
        TransDate_Dtp.Text = ""
        SalesOrder_Txt.Text = ""
        TransDesc_Txt.Text = ""
        InvoiceDate_Dtp.Text = ""
        InvoiceNo_Txt.Text = ""
        CustomerID_Txt.Text = ""
        Customer_Cbx.Text = ""
        SalesAcc_Cbx.SelectedItem = Nothing
        Job_Txt.Text = ""
        Salesperson_Txt.Text = ""
        PaymentTerms_Txt.Text = ""
        DueDate_Dtp.Value = Today
        CustomerName_Lbl.Text = ""
        CustomerStreetNo_Lbl.Text = ""
        CustomerCity_Lbl.Text = ""
        CustomerZipCode_Lbl.Text = ""
        CustomerPhoneNo_Lbl.Text = ""
        Subtotal_Lbl.Text = ""
        Tax_Txt.Text = ""
        Total_Lbl.Text = ""
        Job_Txt.BackColor = Color.WhiteSmoke
        Salesperson_Txt.BackColor = Color.WhiteSmoke
        PaymentTerms_Txt.BackColor = Color.WhiteSmoke
        DueDate_Dtp.BackColor = Color.WhiteSmoke
        Job_Lbl.BackColor = Color.Transparent
        Job_Lbl.ForeColor = Color.Black
        Salesperson_Lbl.BackColor = Color.Transparent
        Salesperson_Lbl.ForeColor = Color.Black
        PaymentTerms_Lbl.BackColor = Color.Transparent
        PaymentTerms_Lbl.ForeColor = Color.Black
        DueDate_Lbl.BackColor = Color.Transparent
        DueDate_Lbl.ForeColor = Color.Black
        InvoiceNo_Lbl.BackColor = Color.Transparent
        InvoiceNo_Lbl.ForeColor = Color.Black
        CustomerID_Lbl.BackColor = Color.Transparent
        CustomerID_Lbl.ForeColor = Color.Black
        FiscalYear_Cbx.BackColor = Color.White
        SalesOrder_Txt.BackColor = Color.WhiteSmoke
        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        InvoiceDate_Dtp.BackColor = Color.WhiteSmoke
        InvoiceNo_Txt.BackColor = Color.WhiteSmoke
        CustomerID_Txt.BackColor = Color.WhiteSmoke
        Customer_Cbx.BackColor = Color.WhiteSmoke
        SalesAcc_Cbx.BackColor = Color.WhiteSmoke
        Tax_Txt.BackColor = Color.WhiteSmoke
        Dim CtrlFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        TransDesc_Lbl.Font = CtrlFont
        CustomerID_Lbl.Font = CtrlFont
        Tax_Lbl.Font = CtrlFont
        Job_Lbl.Font = CtrlFont
        Salesperson_Lbl.Font = CtrlFont
        PaymentTerms_Lbl.Font = CtrlFont
        DueDate_Lbl.Font = CtrlFont
        Dim Col As DataGridViewColumn
        Dim DGFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        NoNewRow(DG_Entry)
        DG_Entry.CancelEdit()
        DG_Entry.ClearSelection()
        DG_Entry.Rows.Clear()
        DG_Entry.ReadOnly = True
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver
        For Each Col In DG_Entry.Columns
            Col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Col.HeaderCell.Style.ForeColor = Color.Black
            Col.HeaderCell.Style.Font = DGFont
        Next
        ' The message appears in the main form's status strip, and that form's InfoTimer is
        ' started.
        NewInfo = "Transaction is cancelled!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        TransNo_Txt.Focus()
        ' EditMode was set to False at the start of this routine, so the reload depends only on
        ' TransNo_Txt holding text. The box is refilled from TransNo, for example 12 becomes "12",
        ' and FindEntry loads that transaction again to restore the values cleared above.
        If TransNo_Txt.Text <> "" And EditMode = False Then
            TransNo_Txt.Text = CStr(TransNo)
            FindEntry()
        End If
        FiscalYear_Cbx.Enabled = True
    End Sub
    ''' <summary>
    ''' Computes the neighbours of the transaction named in TransNo_Txt within the current fiscal
    ''' year and transaction type, storing them in the shared navigation values read elsewhere. It
    ''' opens its own connection and closes both the recordset and the connection at the end.
    ''' </summary>
    Public Sub TransNavigation()
        On Error Resume Next
        Dim CN As New Connection
        Dim DBR As New Connection
        Dim RS As New Recordset
        Dim Flush As New Recordset
        Dim P As Integer
        Dim Query As String
        ' The two ? placeholders are bound by position in the order the parameters are appended:
        ' FiscalYear first, then TransType.
        Query = "select * from Transactions where Transactions.Fiscal_Year=? and Transactions.Type=? order by Transactions.Trans_No"
        CN.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        CN.Open()
        Dim Cmd As New Command
        Cmd.ActiveConnection = CN
        Cmd.CommandText = Query
        Cmd.Parameters.Append(Cmd.CreateParameter("FiscalYear", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, FiscalYear))
        Cmd.Parameters.Append(Cmd.CreateParameter("TransType", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, TransType))
        ' A static cursor reports RecordCount and allows MovePrevious, and both are needed below.
        RS.Open(Cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' With no invoices of this type in the fiscal year, FirstTrans, LastTrans, NextTrans and
        ' PreviousTrans are cleared.
        If RS.RecordCount > 0 Then
            ' LastTrans is read by moving to the end first, and the cursor then returns to the top
            ' for FirstTrans and the scans.
            RS.MoveLast()
            LastTrans = RS.Fields("Trans_No").Value
            RS.MoveFirst()
            FirstTrans = RS.Fields("Trans_No").Value
            ' The first pass finds the row matching TransNo_Txt and takes the next row's Trans_No
            ' as NextTrans. With numbers 3, 5, 8 and "5" typed, NextTrans becomes 8. When the
            ' match is the last row, NextTrans stays at LastTrans.
            If TransNo_Txt.Text <> "" Then
                For P = 0 To RS.RecordCount - 1
                    If RS.Fields("Trans_No").Value = TransNo_Txt.Text Then
                        CurrTrans = RS.Fields("Trans_No").Value
                        If P < RS.RecordCount - 1 Then
                            RS.MoveNext()
                            NextTrans = RS.Fields("Trans_No").Value
                            Exit For
                        Else
                            NextTrans = LastTrans
                            If P > 1 Then
                                RS.MovePrevious()
                                RS.MovePrevious()
                                PreviousTrans = RS.Fields("Trans_No").Value
                            Else
                                If P > 0 Then
                                    RS.MovePrevious()
                                    PreviousTrans = RS.Fields("Trans_No").Value
                                Else
                                    PreviousTrans = FirstTrans
                                End If
                            End If
                        End If
                    End If
                    RS.MoveNext()
                Next
100:
                ' The second pass rescans from the top and sets PreviousTrans to the row before
                ' the match, or to FirstTrans when the match is the first row. It runs after the
                ' first pass, so its value is what remains. With 3, 5, 8 and "8" typed,
                ' PreviousTrans ends as 5.
                RS.MoveFirst()
                For P = 0 To RS.RecordCount - 1
                    If RS.Fields("Trans_No").Value = TransNo_Txt.Text Then
                        CurrTrans = RS.Fields("Trans_No").Value
                        If P > 0 Then
                            RS.MovePrevious()
                            PreviousTrans = RS.Fields("Trans_No").Value
                            Exit For
                        Else
                            PreviousTrans = FirstTrans
                        End If
                    End If
                    RS.MoveNext()
                Next
            Else
                ' With nothing typed, CurrTrans and NextTrans point to the first transaction and
                ' PreviousTrans to the last.
                CurrTrans = FirstTrans
                NextTrans = FirstTrans
                PreviousTrans = LastTrans
            End If
200:
        Else
            FirstTrans = 0
            LastTrans = 0
            NextTrans = 0
            PreviousTrans = 0
        End If
        RS.Close()
        CN.Close()
    End Sub
    ''' <summary>
    ''' One handler serves all three date pickers, and the sender's control name picks which label
    ''' to highlight in bold white.
    ''' </summary>
    Private Sub Date_Dtp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.GotFocus, DueDate_Dtp.GotFocus, InvoiceDate_Dtp.GotFocus
        On Error Resume Next
        Dim FontBold As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        Dim Cont As Control
        Cont = CType(sender, Control)
        If Cont.Name = "TransDate_Dtp" Then
            TransDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            TransDate_Lbl.Font = FontBold
            TransDate_Lbl.ForeColor = Color.White
        ElseIf Cont.Name = "InvoiceDate_Dtp" Then
            InvoiceDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            InvoiceDate_Lbl.Font = FontBold
            InvoiceDate_Lbl.ForeColor = Color.White
        ElseIf Cont.Name = "DueDate_Dtp" Then
            DueDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            DueDate_Lbl.Font = FontBold
            DueDate_Lbl.ForeColor = Color.White
        End If
        ' When Settings.FromAccSelection is True, focus moves straight on to the grid after the
        ' label is highlighted.
        If Settings.FromAccSelection = True Then
            DG_Entry.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Highlights Customer_Lbl, not TransDesc_Lbl, in bold with the coloured background; the
    ''' LostFocus routine below reverses this.
    ''' </summary>
    Private Sub TransDesc_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim FontBold As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        On Error Resume Next
        Customer_Lbl.Font = FontBold
        Customer_Lbl.BackColor = Color.FromArgb(242, 180, 9)
    End Sub

    ''' <summary>
    ''' Restores Customer_Lbl to a regular font and a transparent background.
    ''' </summary>
    Private Sub TransDesc_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim FontReg As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        On Error Resume Next
        Customer_Lbl.Font = FontReg
        Customer_Lbl.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' BalAmt is total debits minus total credits over every grid row. Any row whose column 0 is
    ''' not "Dr" is summed as a credit.
    ''' </summary>
    Private Sub PLugDiff_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim BalAmt As Decimal
        Dim SumDr As Decimal
        Dim SumCr As Decimal
        For i As Integer = 0 To DG_Entry.RowCount - 1
            If DG_Entry.Item(0, i).Value = "Dr" Then
                BalAmt += DG_Entry.Item(2, i).Value
                SumDr += DG_Entry.Item(2, i).Value
            Else
                BalAmt -= DG_Entry.Item(2, i).Value
                SumCr += DG_Entry.Item(2, i).Value
            End If
        Next
        ' The first row with a zero amount receives the whole difference. With Dr 100, Cr 60 and Cr 0,
        ' the zero credit row becomes 100 - 60 = 40. When the lines already balance, nothing
        ' changes.
        If BalAmt <> 0 Then
            ' Only a zero-amount row marked exactly "Dr" or "Cr" can be filled. With Dr 50, Cr 80
            ' and Dr 0, the zero debit row becomes SumCr - SumDr = 80 - 50 = 30.
            For i As Integer = 0 To DG_Entry.RowCount - 1
                If DG_Entry.Item(0, i).Value = "Dr" And DG_Entry.Item(2, i).Value = 0 Then
                    DG_Entry.Item(2, i).Value = SumCr - SumDr
                    Exit For
                ElseIf DG_Entry.Item(0, i).Value = "Cr" And DG_Entry.Item(2, i).Value = 0 Then
                    DG_Entry.Item(2, i).Value = SumDr - SumCr
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Removes every grid row and posts a status message, and InfoAll keeps a copy of the status
    ''' text that was shown.
    ''' </summary>
    Private Sub ClearGrid_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        DG_Entry.Rows.Clear()
        NewInfo = "Grid Cleared"
        Main_Frm.InfoTimer.Enabled = True
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
    End Sub

    ''' <summary>
    ''' Removes the grid's current row and reports it in the main form's status strip.
    ''' </summary>
    Private Sub DeleteRow_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' The last grid row is never removed; when the grid allows adding rows, that last row is
        ' its new-row line. With RowCount 4, only rows 0 to 2 can be deleted.
        If DG_Entry.CurrentRow.Index < DG_Entry.RowCount - 1 Then
            If DG_Entry.CurrentRow IsNot Nothing Then
                ' Any pending edit in the current cell is discarded before its row is removed.
                DG_Entry.CancelEdit()
                DG_Entry.Rows.RemoveAt(DG_Entry.CurrentRow.Index)
                NewInfo = "Row Deleted"
                Main_Frm.InfoTimer.Enabled = True
                Main_Frm.ToolStripStatusLabel.Text = NewInfo
                InfoAll = Main_Frm.ToolStripStatusLabel.Text
            End If
        End If
    End Sub

End Class
