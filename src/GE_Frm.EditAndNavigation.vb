' Puts the form into edit mode, filters and highlights the transaction-number and fiscal-year
' inputs, and moves between transactions. Edit unlocks the header fields that fit the transaction
' type, greys the fixed grid columns, and records the original line amounts and period. The four
' navigation buttons call TransNavigation, which fills FirstTrans, LastTrans, NextTrans and
' PreviousTrans from the Transactions table for the current FiscalYear and TransType. Each button
' copies the chosen number into TransNo_Txt and TransNo before calling FindEntry. EditMode, set by
' Edit, is read by the date handler, and Save_Btm chooses between Save and SaveChanges by whether
' TransID_Txt is empty.
Imports System.Drawing.Printing
Imports ADODB
Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the loaded transaction into editing. Navigation, lookup, fiscal year, New, Edit,
    ''' Delete and Copy are locked so the record cannot change under the edit; Validate, Save and
    ''' Cancel are enabled.
    ''' </summary>
    Public Sub Edit()
        'On Error Resume Next
        If Origin_Lbl.Text <> "" Then
            ' Origin is overwritten only when the label has text, so an empty label keeps the
            ' earlier Origin value.
            Origin = Origin_Lbl.Text
        End If
        EditMode = True
        ' Captures the period of the date as loaded, before the user can change TransDate_Dtp. The
        ' month goes through FYMthsNoToIndex to index PeriodCol.
        OldPeriod = PeriodCol(FYMthsNoToIndex(TransDate_Dtp.Value.Month))
        TransNo_Txt.Enabled = False
        TransDate_Dtp.Enabled = True
        FiscalYear_Cbx.Enabled = False
        TransNavigation_Pnl.Enabled = False
        FindTrans_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = False
        TransDesc_Txt.Focus()
        New_Btm.Enabled = False
        Validate_Btm.Enabled = True
        Save_Btm.Enabled = True
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Copy_Btm.Enabled = False
        ' Disabled here for every type; the Vendor Invoice branch below turns it back on.
        InvoiceDueDate_Dtp.Enabled = False
        TransNo_Txt.BackColor = Color.WhiteSmoke
        TransDesc_Txt.BackColor = Color.White
        
        ' Entering Edit clears the check and invoice numbers and resets the due dates to today,
        ' except for the fields that the transaction type edits. Which fields are editable differs by type.
        If TransactionType_Cbx.Text = "Depreciation" Then
            ' Depreciation, Accruals/Payables and any type not named below lock and clear both
            ' check and invoice fields. Vendor Invoice opens only the invoice fields. Prepaid
            ' Expenses, Expenses Payment, Payment to Vendor and Other Payments open only the check
            ' fields.
            CheckNo_Txt.ReadOnly = True
            CheckNo_Txt.BackColor = Color.WhiteSmoke
            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke
            PaymentDueDate_Dtp.Enabled = False
            InvoiceDueDate_Dtp.Enabled = False
            PaymentDueDate_Dtp.Value = Today
            InvoiceDueDate_Dtp.Value = Today
            CheckNo_Txt.Text = ""
            InvoiceNo_Txt.Text = ""
        Else
            If TransactionType_Cbx.Text = "Accruals/Payables" Then
                CheckNo_Txt.ReadOnly = True
                CheckNo_Txt.BackColor = Color.WhiteSmoke
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = False
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = ""
                InvoiceNo_Txt.Text = ""
            Else
                If TransactionType_Cbx.Text = "Vendor Invoice" Then
                    CheckNo_Txt.ReadOnly = True
                    CheckNo_Txt.BackColor = Color.WhiteSmoke
                    InvoiceNo_Txt.ReadOnly = False
                    InvoiceNo_Txt.BackColor = Color.White
                    PaymentDueDate_Dtp.Enabled = False
                    InvoiceDueDate_Dtp.Enabled = True
                    PaymentDueDate_Dtp.Value = Today
                    CheckNo_Txt.Text = ""
                Else
                    If TransactionType_Cbx.Text = "Prepaid Expenses" Then
                        CheckNo_Txt.ReadOnly = False
                        CheckNo_Txt.BackColor = Color.White
                        InvoiceNo_Txt.ReadOnly = True
                        InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                        PaymentDueDate_Dtp.Enabled = True
                        InvoiceDueDate_Dtp.Enabled = False
                        InvoiceDueDate_Dtp.Value = Today
                        InvoiceNo_Txt.Text = ""
                    Else
                        If TransactionType_Cbx.Text = "Expenses Payment" Then
                            CheckNo_Txt.ReadOnly = False
                            CheckNo_Txt.BackColor = Color.White
                            InvoiceNo_Txt.ReadOnly = True
                            InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                            PaymentDueDate_Dtp.Enabled = True
                            InvoiceDueDate_Dtp.Enabled = False
                            InvoiceDueDate_Dtp.Value = Today
                            InvoiceNo_Txt.Text = ""
                        Else
                            If TransactionType_Cbx.Text = "Payment to Vendor" Then
                                CheckNo_Txt.ReadOnly = False
                                CheckNo_Txt.BackColor = Color.White
                                InvoiceNo_Txt.ReadOnly = True
                                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                                PaymentDueDate_Dtp.Enabled = True
                                InvoiceDueDate_Dtp.Enabled = False
                                InvoiceDueDate_Dtp.Value = Today
                                InvoiceNo_Txt.Text = ""
                            Else
                                If TransactionType_Cbx.Text = "Other Payments" Then
                                    CheckNo_Txt.ReadOnly = False
                                    CheckNo_Txt.BackColor = Color.White
                                    InvoiceNo_Txt.ReadOnly = True
                                    InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                                    PaymentDueDate_Dtp.Enabled = True
                                    InvoiceDueDate_Dtp.Enabled = False
                                    InvoiceDueDate_Dtp.Value = Today
                                    InvoiceNo_Txt.Text = ""
                                Else
                                    CheckNo_Txt.ReadOnly = True
                                    CheckNo_Txt.BackColor = Color.WhiteSmoke
                                    InvoiceNo_Txt.ReadOnly = True
                                    InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                                    PaymentDueDate_Dtp.Enabled = False
                                    InvoiceDueDate_Dtp.Enabled = False
                                    PaymentDueDate_Dtp.Value = Today
                                    InvoiceDueDate_Dtp.Value = Today
                                    CheckNo_Txt.Text = ""
                                    InvoiceNo_Txt.Text = ""
                                End If

                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' The grid control panels are disabled so rows cannot be added or removed during edit,
        ' only existing cells changed.
        GridCtr_Pnl.Enabled = False
        GridCtr2_Pnl.Enabled = False
        ''Grid1
        Dr_Entry.ClearSelection()
        ' Set before the colouring loop so RowCount no longer counts the blank new-row
        ' placeholder, and the loop reads column 3 only from real rows.
        Dr_Entry.AllowUserToAddRows = False
        Dr_Entry.ReadOnly = False
        Dr_Entry.GridColor = Color.DodgerBlue
        Dr_Entry.BackgroundColor = Color.White
        Dr_Entry.DefaultCellStyle.BackColor = Color.White
        Dr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        ' The account ID, account and Dr/Cr columns stay read-only; the colouring loop greys
        ' columns 0–2 to match and leaves the editable columns white.
        AccID.ReadOnly = True
        Account.ReadOnly = True
        DrCR.ReadOnly = True
        ' OldTaxAmount and LineDrAmount are rebuilt from scratch on every Edit. They snapshot the
        ' amounts as loaded, keyed by row index, so later code can compare against them.
        OldTaxAmount = 0
        LineDrAmount.Clear()
        Dim blank As System.Drawing.Font
        Dim i As Integer, j As Integer
        For i = 0 To (Dr_Entry.RowCount - 1)
            For j = 0 To (Dr_Entry.Columns.Count - 1)
                If j = 0 Or j = 1 Or j = 2 Then
                    Dr_Entry.Item(j, i).Style.BackColor = Color.WhiteSmoke
                Else
                    Dr_Entry.Item(j, i).Style.BackColor = Color.White
                End If
            Next
            ' Row index i is the key, so rows must not be reordered while editing. For two rows
            ' with amounts 100 and 50, the keys are 0→100 and 1→50.
            LineDrAmount.Add(i, Dr_Entry.Item(3, i).Value)
            If Tax.Visible Then
                ' Column 5 is summed only while the Tax column is shown; otherwise OldTaxAmount
                ' stays 0.
                OldTaxAmount += Dr_Entry.Item(5, i).Value
            End If
        Next
        ' One regular font object is shared by the header cells of both grids.
        blank = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
        For Each TheColumn In Dr_Entry.Columns
            TheColumn.headercell.style.backcolor = Color.CadetBlue
            TheColumn.HeaderCell.Style.Font = blank
            TheColumn.HeaderCell.style.forecolor = Color.White
        Next
        ''End Grid 1

        ''Grid2
        Cr_Entry.ClearSelection()
        Cr_Entry.ReadOnly = False
        Account2.ReadOnly = True
        AccID2.ReadOnly = True
        DrCr2.ReadOnly = True
        ' The credit grid keeps only line amounts; no tax total is taken from it.
        LineCrAmount.Clear()
        ' Set before the loop below for the same reason as in the debit grid: the placeholder row
        ' is excluded from RowCount.
        Cr_Entry.AllowUserToAddRows = False
        Cr_Entry.GridColor = Color.DodgerBlue
        Cr_Entry.BackgroundColor = Color.White
        Cr_Entry.DefaultCellStyle.BackColor = Color.White
        Cr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White

        Dim x As Integer, y As Integer
        'Grid2
        For x = 0 To (Cr_Entry.RowCount - 1)
            For y = 0 To (Cr_Entry.Columns.Count - 1)
                If y = 0 Or y = 1 Or y = 2 Then
                    Cr_Entry.Item(y, x).Style.BackColor = Color.WhiteSmoke
                Else
                    Cr_Entry.Item(y, x).Style.BackColor = Color.White
                End If
            Next
            ' Like LineDrAmount, keyed by row index with the column 3 value as loaded.
            LineCrAmount.Add(x, Cr_Entry.Item(3, x).Value)
        Next
        For Each TheColumn In Cr_Entry.Columns
            TheColumn.headercell.style.backcolor = Color.CadetBlue
            TheColumn.HeaderCell.Style.Font = blank
            TheColumn.HeaderCell.style.forecolor = Color.White
        Next
        If Dr_Entry.CurrentCell IsNot Nothing Then
            Dr_Entry.ClearSelection()
        End If
        If Cr_Entry.CurrentCell IsNot Nothing Then
            Cr_Entry.ClearSelection()
        End If
        ' Final focus lands on the date picker, replacing the focus given to the description at
        ' the start.
        TransDate_Dtp.Focus()
    End Sub

    ''' <summary>
    ''' Highlights the label while the number box has focus; LostFocus below restores the normal
    ''' look.
    ''' </summary>
    Private Sub TransNo_Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNo_Txt.GotFocus
        'On Error Resume Next
        Dim TransNoFont As System.Drawing.Font
        TransNoFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)
        TransNo_Lbl.Font = TransNoFont
        TransNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        TransNo_Lbl.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Enter loads the typed transaction. Val keeps only the leading numeric part, so "12" gives
    ''' 12. F2 opens the find dialog through its button.
    ''' </summary>
    Private Sub TransNo_Txt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TransNo_Txt.KeyDown
        'On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If TransNo_Txt.Text <> "" Then
                TransNo = Val(TransNo_Txt.Text)
                FindEntry()
            End If
        End If
        If e.KeyCode = Keys.F2 Then
            FindTrans_Btm.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Allows digits plus Backspace, Enter and Escape; every other key is swallowed. A "0" is
    ''' refused whenever the text already starts with "0", whatever the caret position. So "0" then
    ''' "0" is blocked, while "10" then "0" gives "100".
    ''' </summary>
    Private Sub TransNo_Txt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TransNo_Txt.KeyPress
        'On Error Resume Next
        If Char.IsDigit(e.KeyChar) = False Then
            If e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr Then
                e.Handled = False
            ElseIf e.KeyChar = Chr(Keys.Escape) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Else
            If e.KeyChar = "0" Then
                If TransNo_Txt.Text.StartsWith("0") Then
                    e.Handled = True
                End If
            Else : e.Handled = False
            End If
        End If
    End Sub

    Private Sub TransNo_Txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNo_Txt.LostFocus
        'On Error Resume Next
        Dim TransNoFont As System.Drawing.Font
        TransNoFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
        TransNo_Lbl.Font = TransNoFont
        TransNo_Lbl.BackColor = Color.Transparent
        TransNo_Lbl.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' While the current debit-grid cell is in column 0 or 1, Enter opens the account list as a
    ''' modal dialog. The dialog is told which form called it through FromForm.
    ''' </summary>
    Private Sub txtEdit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEdit.KeyDown
        'On Error Resume Next
        If Dr_Entry.CurrentCell.ColumnIndex = 0 Or Dr_Entry.CurrentCell.ColumnIndex = 1 Then
            If e.KeyCode = Keys.Enter Then
                AccountList_Frm.FromForm = Me.Name
                AccountList_Frm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the transaction for the current TransNo value through FindEntry.
    ''' </summary>
    Private Sub ViewTrans_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindEntry()
    End Sub

    ''' <summary>
    ''' TransNavigation sets FirstTrans to 0 when no transactions match, so 0 means an empty list
    ''' rather than a transaction number.
    ''' </summary>
    Private Sub TransFirst_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransFirst_Btm.Click
        'On Error Resume Next
        TransNavigation()
        ' The number is written to the text box first, then TransNo is read back from it, so both
        ' agree before FindEntry runs.
        If FirstTrans <> 0 Then
            TransNo_Txt.Text = FirstTrans
            TransNo = TransNo_Txt.Text
            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TransNo_Txt.Focus()
        End If
    End Sub

    ''' <summary>
    ''' NextTrans comes from TransNavigation. For the last transaction it equals LastTrans, so this
    ''' reloads the same record.
    ''' </summary>
    Private Sub TransNext_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNext_Btm.Click
        'On Error Resume Next
        TransNavigation()
        If NextTrans <> 0 Then
            TransNo_Txt.Text = NextTrans
            TransNo = TransNo_Txt.Text
            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TransNo_Txt.Focus()
        End If
    End Sub

    Private Sub TransLast_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransLast_Btm.Click
        'On Error Resume Next
        TransNavigation()
        If LastTrans <> 0 Then
            TransNo_Txt.Text = LastTrans
            TransNo = TransNo_Txt.Text
            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TransNo_Txt.Focus()
        End If
    End Sub

    ''' <summary>
    ''' PreviousTrans equals FirstTrans when the first transaction is current, so this reloads the
    ''' same record.
    ''' </summary>
    Private Sub TransPrevious_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransPrevious_Btm.Click
        'On Error Resume Next
        TransNavigation()
        If PreviousTrans <> 0 Then
            TransNo_Txt.Text = PreviousTrans
            TransNo = TransNo_Txt.Text
            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TransNo_Txt.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens its own connection and a static cursor so RecordCount is known and
    ''' MoveLast/MovePrevious work. Rows are ordered by Trans_No ascending. Neighbours are found by
    ''' matching TransNo_Txt against each row. With numbers 5, 8, 12 and text "8": NextTrans=12,
    ''' PreviousTrans=5. Text "12" gives NextTrans=12, PreviousTrans=8. Text "5" gives NextTrans=8,
    ''' PreviousTrans=5.
    ''' </summary>
    Sub TransNavigation()
        On Error GoTo L1
        Dim dbconnect1 As New Connection
        Dim dbconnect2 As New Connection
        Dim RFindTrans1 As New Recordset
        Dim RFindtrans2 As New Recordset
        Dim SelectTrans1 As String
        ' Single quotes in the fiscal year and type are doubled so they stay inside the SQL string
        ' literals.
        SelectTrans1 = "select * from Transactions where Transactions.Fiscal_Year='" & Replace(FiscalYear, "'", "''") & "' and Transactions.Type='" & Replace(TransType, "'", "''") & "' order by Transactions.Trans_No"

        dbconnect1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        dbconnect1.Open()

        RFindTrans1.Open(SelectTrans1, dbconnect1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' With no matching rows, FirstTrans, LastTrans, NextTrans and PreviousTrans are cleared.
        If RFindTrans1.RecordCount > 0 Then
            RFindTrans1.MoveLast()
            LastTrans = RFindTrans1.Fields("Trans_No").Value
            RFindTrans1.MoveFirst()
            FirstTrans = RFindTrans1.Fields("Trans_No").Value
            ' When the text matches no row, CurrTrans, NextTrans and PreviousTrans keep whatever
            ' values they held before this call.
            If Me.TransNo_Txt.Text <> "" Then
                Dim i As Integer
                For i = 0 To (RFindTrans1.RecordCount - 1)
                    If RFindTrans1.Fields("Trans_No").Value = Me.TransNo_Txt.Text Then
                        CurrTrans = RFindTrans1.Fields("Trans_No").Value
                        ' On a match that is not the last row, the next row is read and the pass
                        ' stops. On the last row, NextTrans is clamped to LastTrans and the pass
                        ' runs out.
                        If i < RFindTrans1.RecordCount - 1 Then
                            RFindTrans1.MoveNext()
                            NextTrans = RFindTrans1.Fields("Trans_No").Value
                            Exit For
                        Else
                            NextTrans = LastTrans
                            If i > 1 Then
                                RFindTrans1.MovePrevious()
                                RFindTrans1.MovePrevious()
                                PreviousTrans = RFindTrans1.Fields("Trans_No").Value
                            Else
                                If i > 0 Then
                                    RFindTrans1.MovePrevious()
                                    PreviousTrans = RFindTrans1.Fields("Trans_No").Value
                                Else
                                    PreviousTrans = FirstTrans
                                End If
                            End If
                        End If
                    End If
                    RFindTrans1.MoveNext()
                Next
                '100:
                RFindTrans1.MoveFirst()
                For i = 0 To (RFindTrans1.RecordCount - 1)
                    If RFindTrans1.Fields("Trans_No").Value = Me.TransNo_Txt.Text Then
                        CurrTrans = RFindTrans1.Fields("Trans_No").Value
                        If i > 0 Then
                            RFindTrans1.MovePrevious()
                            PreviousTrans = RFindTrans1.Fields("Trans_No").Value
                            Exit For
                        Else
                            PreviousTrans = FirstTrans
                        End If
                    End If
                    RFindTrans1.MoveNext()
                Next
            Else
                ' With an empty box, Next wraps to the first transaction and Previous to the last.
                ' For 5, 8, 12: CurrTrans=5, NextTrans=5, PreviousTrans=12.
                CurrTrans = FirstTrans
                NextTrans = FirstTrans
                PreviousTrans = LastTrans
            End If
            '200:
        Else
            FirstTrans = 0
            LastTrans = 0
            NextTrans = 0
            PreviousTrans = 0
        End If

        RFindTrans1.Close()
        dbconnect1.Close()
        Exit Sub
' On any error, whatever ADO objects are still open are closed. DBCheckCommunicated then decides
' the outcome. A lost database disposes the form; otherwise the user sees a generic message and
' the navigation values are left as they were.
L1:
        If RFindTrans1.State = ObjectStateEnum.adStateOpen Then RFindTrans1.Close()
        If dbconnect1.State = ObjectStateEnum.adStateOpen Then dbconnect1.Close()
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same highlight pattern as the transaction-number label, applied to the fiscal-year label.
    ''' </summary>
    Private Sub FiscalYear_Cbx_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.GotFocus
        Dim FYFont As System.Drawing.Font
        FYFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)
        FiscalYear_Lbl.Font = FYFont
        FiscalYear_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        FiscalYear_Lbl.ForeColor = Color.White

    End Sub

    Private Sub FiscalYear_Cbx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.LostFocus
        Dim FYFont As System.Drawing.Font
        FYFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
        FiscalYear_Lbl.Font = FYFont
        FiscalYear_Lbl.BackColor = Color.Transparent
        FiscalYear_Lbl.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Ignored while the combo is disabled, which Edit arranges. Picking "...Setup..." clicks
    ''' through the control form's buttons to its fiscal-year settings, then selects index 0. If
    ''' that changes the index, this handler runs again for that item.
    ''' </summary>
    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        'On Error Resume Next
        If FiscalYear_Cbx.Enabled = True Then
            If FiscalYear_Cbx.Text = "...Setup..." Then
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()
                FiscalYear_Cbx.SelectedIndex = 0
            Else
                ' Reset runs before FiscalYear is updated, clearing the old year's transaction
                ' from the form.
                Reset()
                FiscalYear = FiscalYear_Cbx.Text

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears every header field and both grids and sets the dates to today. Calculate is called
    ''' last, after the rows are gone, so whatever it derives from the grids sees no rows.
    ''' </summary>
    Sub Reset()
        'On Error Resume Next
        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""
        TransDate_Dtp.Value = Today
        TransDesc_Txt.Text = ""
        TransactionType_Cbx.Text = ""
        InvoiceNo_Txt.Text = ""
        InvoiceDueDate_Dtp.Value = Today
        CheckNo_Txt.Text = ""
        PaymentDueDate_Dtp.Value = Today
        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""
        Dr_Entry.Rows.Clear()
        Cr_Entry.Rows.Clear()
        Calculate()
    End Sub

    ''' <summary>
    ''' During edit, any date change disables Save and re-enables Validate, so a changed date must
    ''' be validated before saving. Reset's date change does the same when EditMode is set.
    ''' Exceptions are swallowed.
    ''' </summary>
    Private Sub TransDate_Dtp_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.ValueChanged
        Try
            If EditMode = True Then
                Validate_Btm.Enabled = True
                Save_Btm.Enabled = False
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub Dr_Entry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dr_Entry.LostFocus
        'On Error Resume Next
        Dr_Entry.ClearSelection()
    End Sub

    Private Sub CreateNew_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.Click
        CreateNew()
    End Sub

    ''' <summary>
    ''' An empty TransID_Txt means the record was never stored, so Save inserts it. Otherwise
    ''' SaveChanges updates it. The wait cursor covers either call.
    ''' </summary>
    Private Sub Save_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Btm.Click
        'On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If TransID_Txt.Text = "" Then
            Save()
        Else
            SaveChanges()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Validate_Btm is re-enabled by Edit and by date changes during edit; clicking it runs
    ''' Validate.
    ''' </summary>
    Private Sub Validate_Btm_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Validate_Btm.Click
        Validate()
    End Sub

End Class
