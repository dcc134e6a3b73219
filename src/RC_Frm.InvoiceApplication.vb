' Handles the part of the receipt form where a customer's unpaid sales invoices are loaded and a
' receipt amount is applied to them. Choosing a customer fills DG_Entry from the SI table, one row
' per invoice, followed by two footer rows for "Total Applied" and "Total Unapplied". Column 0
' holds a True/False applied flag, column 6 the open balance and column 7 the amount applied.
' Amount_Txt supplies the receipt total in TransAmount. CellEndEdit caps each typed amount against
' the balance and the receipt, and keeps AppliedAmount, UnappliedAmount and the footers in step.
' Each change re-enables Validate_Btm and disables Save_Btm, so validation has to run again before
' saving.
Imports Microsoft.Office.Interop
Imports ADODB
Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the invoice grid for the chosen customer. Any amounts applied earlier to the
    ''' previous customer's invoices are discarded, and if a receipt amount is already typed it
    ''' starts out wholly unapplied.
    ''' </summary>
    Private Sub Customer_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Customer_Cbx.SelectedIndexChanged
        Dim oConn As ADODB.Connection = Nothing
        Dim oRS1 As ADODB.Recordset = Nothing
        Try


            ' Outside edit mode a customer change leaves the grid and the totals untouched.
            If EditMode = True Then

                ' A new customer invalidates any earlier validation, so Save stays off until
                ' Validate is run again.
                Save_Btm.Enabled = False
                Validate_Btm.Enabled = True

                oConn = New ADODB.Connection
                Dim oConn2 As New ADODB.Connection
                oRS1 = New ADODB.Recordset
                Dim oRS2 As New ADODB.Recordset
                Dim Strsql As String
                Dim INVRow As Integer
                Dim CountItem As Integer
                Dim Cell1 As Int32

                If Customer_Cbx.Text <> "" Then
                    ' Clearing the rows and zeroing AppliedAmount together keeps the footer totals
                    ' consistent with an empty set of applications.
                    DG_Entry.Rows.Clear()
                    AppliedAmount = 0

                    ' Selects every invoice of the customer whose Status is not 'Paid', oldest
                    ' Trans_Date first. Single quotes in the account id are doubled so they stay
                    ' inside the SQL string literal.
                    Strsql = "select * from SI where SI.CustomerAcc_ID ='" & Replace(CStr(GetAcc_ID(Customer_Cbx.Text)), "'", "''") & "'and SI.Status <> 'Paid' order by SI.Trans_Date"

                    oConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                    oConn.Open()

                    ' A static cursor reports a real RecordCount, which the loop below needs to
                    ' know how many rows to add.
                    oRS1.Open(Strsql, oConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                    If oRS1.RecordCount > 0 Then
                        oRS1.MoveFirst()
                        ' Fills columns 1 to 5 from the record, in order Trans_ID, SI_No,
                        ' Trans_Date, Due_Date and Total. Column 6 gets the open balance and
                        ' column 7 starts at zero applied.
                        For CountItem = 0 To oRS1.RecordCount - 1
                            DG_Entry.Rows.Add()

                            DG_Entry(1, CountItem).Value = oRS1.Fields("Trans_ID").Value
                            DG_Entry(2, CountItem).Value = oRS1.Fields("SI_No").Value
                            DG_Entry(3, CountItem).Value = oRS1.Fields("Trans_Date").Value
                            DG_Entry(4, CountItem).Value = oRS1.Fields("Due_Date").Value
                            DG_Entry(5, CountItem).Value = oRS1.Fields("Total").Value
                            DG_Entry(5, CountItem).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                            If oRS1.Fields("AmtPaid").Value Is DBNull.Value Then 'if there was no previous payment this value is set
                                DG_Entry(6, CountItem).Value = oRS1.Fields("Total").Value
                            Else
                                ' The open balance is the total less what was already paid. For
                                ' example, Total 1000 with AmtPaid 250 shows 750.
                                DG_Entry(6, CountItem).Value = oRS1.Fields("Total").Value - oRS1.Fields("AmtPaid").Value
                            End If

                            DG_Entry(6, CountItem).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                            DG_Entry(7, CountItem).Value = 0 'applied
                            DG_Entry(7, CountItem).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                            oRS1.MoveNext()

                        Next
                    End If
                    ' The footer rows and totals below use only the grid, so the database is
                    ' released first.
                    oRS1.Close()
                    oConn.Close()


                    ' After the For loop, CountItem equals RecordCount. With three invoices it is
                    ' 3 and footers are added; with none it stays 0 and the grid gets no footers.
                    If CountItem > 0 Then

                        ' The two footer rows must stay the last two rows. Other handlers treat
                        ' RowCount - 2 and RowCount - 1 as these totals and skip them for editing.
                        DG_Entry.Rows.Add() 'add an empty row
                        CountItem = DG_Entry.RowCount - 1


                        DG_Entry(1, CountItem).Value = "Total Applied"
                        DG_Entry(1, CountItem).Style.BackColor = Color.CornflowerBlue

                        DG_Entry(2, CountItem).Style.BackColor = Color.CornflowerBlue
                        DG_Entry(3, CountItem).Style.BackColor = Color.CornflowerBlue
                        DG_Entry(4, CountItem).Style.BackColor = Color.CornflowerBlue
                        DG_Entry(5, CountItem).Style.BackColor = Color.CornflowerBlue
                        DG_Entry(6, CountItem).Style.BackColor = Color.CornflowerBlue
                        DG_Entry(7, CountItem).Style.BackColor = Color.CornflowerBlue

                        DG_Entry(1, CountItem).Style.ForeColor = Color.Yellow
                        DG_Entry(7, CountItem).Style.ForeColor = Color.Yellow
                        DG_Entry(7, CountItem).Value = 0

                        ' The flag and amount cells of the footer rows are read-only, so they
                        ' can't be toggled or typed into.
                        DG_Entry(0, CountItem).ReadOnly = True
                        DG_Entry(7, CountItem).ReadOnly = True
                        DG_Entry(7, CountItem).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                        DG_Entry.Rows.Add() 'add an empty row
                        CountItem = DG_Entry.RowCount - 1

                        DG_Entry(1, CountItem).Value = "Total Unapplied"
                        DG_Entry(1, CountItem).Style.BackColor = Color.Yellow
                        DG_Entry(2, CountItem).Style.BackColor = Color.Yellow
                        DG_Entry(3, CountItem).Style.BackColor = Color.Yellow
                        DG_Entry(4, CountItem).Style.BackColor = Color.Yellow
                        DG_Entry(5, CountItem).Style.BackColor = Color.Yellow
                        DG_Entry(6, CountItem).Style.BackColor = Color.Yellow
                        DG_Entry(7, CountItem).Style.BackColor = Color.Yellow

                        DG_Entry(1, CountItem).Style.ForeColor = Color.Blue
                        DG_Entry(7, CountItem).Style.ForeColor = Color.Blue
                        DG_Entry(7, CountItem).Value = 0
                        DG_Entry(0, CountItem).ReadOnly = True
                        DG_Entry(7, CountItem).ReadOnly = True
                        DG_Entry(7, CountItem).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                    End If

                    '----------------------------------
                    If Amount_Txt.Text <> "" Then
                        If DG_Entry.RowCount > 0 Then
                            ' CountItem now indexes the last row added, which is the "Total
                            ' Unapplied" footer when invoices were loaded. AppliedAmount was just
                            ' zeroed, so the whole receipt shows as unapplied.
                            TransAmount = Amount_Txt.Text
                            UnappliedAmount = TransAmount 'initial value for unapplied = Receipt amount

                            UnappliedAmount = TransAmount

                            DG_Entry(7, CountItem).Value = UnappliedAmount

                            ' Auto-apply is offered only while the customer can still be changed.
                            If Customer_Cbx.Enabled = True Then
                                AutoApply_Btm.Enabled = True
                            End If
                            DG_Entry.ClearSelection()
                        End If

                    End If
                End If
            End If 'end if of edit mode checking

        Catch ex As Exception
            ' Closes whatever ADO objects are still open, reports the error and then disposes the
            ' form.
            If oRS1 IsNot Nothing AndAlso oRS1.State <> ADODB.ObjectStateEnum.adStateClosed Then oRS1.Close()
            If oConn IsNot Nothing AndAlso oConn.State <> ADODB.ObjectStateEnum.adStateClosed Then oConn.Close()
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
            Dispose()
            GC.Collect()
        End Try

    End Sub

    ''' <summary>
    ''' Runs as editing of an applied-amount cell starts. It reformats the value for editing,
    ''' highlights the AmtRec header and caches the amount before the edit.
    ''' </summary>
    Private Sub DG_Entry_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DG_Entry.CellBeginEdit
        On Error Resume Next

        If DG_Entry.CurrentCell.ColumnIndex = 7 Then
            If IsNumeric(DG_Entry.CurrentCell.Value) Then
                ' The three TriState arguments add a leading zero, show negatives in parentheses
                ' and group digits. The number of decimals comes from regional settings.
                DG_Entry.CurrentCell.Value = FormatNumber(DG_Entry.CurrentCell.Value, , TriState.True, TriState.True, TriState.True)
            End If

            AmtRec.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
            AmtRec.HeaderCell.Style.ForeColor = Color.White
            Dim boldFont As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            AmtRec.HeaderCell.Style.Font = boldFont
            ' If the value can't convert to Decimal, On Error Resume Next leaves CurrentCellAmt at
            ' its previous value.
            CurrentCellAmt = CType(DG_Entry.CurrentRow.Cells(7).Value, Decimal)

        End If

    End Sub

    ''' <summary>
    ''' Clicking the flag in column 0 of an invoice row toggles it. Checking applies the full open
    ''' balance, and unchecking sets the applied amount back to zero.
    ''' </summary>
    Private Sub DG_Entry_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellContentClick
        On Error Resume Next

        If e.ColumnIndex = 0 Then
            ' Clicks on the two footer rows are ignored.
            If e.RowIndex = DG_Entry.RowCount - 1 Or e.RowIndex = DG_Entry.RowCount - 2 Then
            Else
                ' A blank flag compares as not True, so it is treated as unchecked.
                If DG_Entry.CurrentRow.Cells(0).Value = True Then

                    DG_Entry.CurrentRow.Cells(0).Value = False

                    DG_Entry.CurrentRow.Cells(7).Value = 0
                    ' Moving the current cell to column 7 raises CellEnter, which caches the
                    ' amount just written into CurrentCellAmt. Moving back to column 0 keeps the
                    ' focus on the flag.
                    DG_Entry.CurrentCell = DG_Entry.CurrentRow.Cells(7)
                    DG_Entry.CurrentCell.Selected = True
                    DG_Entry.CurrentCell = DG_Entry.CurrentRow.Cells(0)
                    DG_Entry.CurrentCell.Selected = True

                    DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Else
                    DG_Entry.CurrentRow.Cells(0).Value = True
                    ' Applies the whole open balance. For example, a row with balance 750 gets 750
                    ' in column 7.
                    DG_Entry.CurrentRow.Cells(7).Value = DG_Entry.CurrentRow.Cells(6).Value
                    DG_Entry.CurrentCell = DG_Entry.CurrentRow.Cells(7)
                    DG_Entry.CurrentCell.Selected = True
                    DG_Entry.CurrentCell = DG_Entry.CurrentRow.Cells(0)
                    DG_Entry.CurrentCell.Selected = True

                    DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Highlights the amount label while editing. It replaces the currency text that LostFocus
    ''' wrote with the plain number held in TransAmount.
    ''' </summary>
    Private Sub Amount_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount_Txt.GotFocus
        On Error Resume Next
        If EditMode = True Then
            Dim boldFont As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            Amount_Lbl.Font = boldFont
            Amount_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Amount_Lbl.ForeColor = Color.White
            If Amount_Txt.Text <> "" Then
                Amount_Txt.Text = FormatNumber(TransAmount, , TriState.True, TriState.True, TriState.True)
            End If

        End If

    End Sub

    Private Sub Amount_Txt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Amount_Txt.KeyDown

    End Sub

    ''' <summary>
    ''' Net effect: digits, a single decimal point, Backspace, Escape and Enter are accepted. Every
    ''' other key is swallowed by setting e.Handled.
    ''' </summary>
    Private Sub Amount_Txt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Amount_Txt.KeyPress

        On Error Resume Next

        Dim txtbox As TextBox = CType(sender, TextBox)

        If Char.IsDigit(e.KeyChar) = False Then
            ' Any non-digit is rejected by default and only re-allowed by the checks that follow.
            e.Handled = True
            If e.KeyChar = "." Then 'check for decimal point
                If txtbox.Text.Contains(".") Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            Else
                'If we type any character except 0 through 9, "." or
                'a control character like backspace, escape, or enter,
                'we do not accept it
                If e.KeyChar <> ControlChars.Back And e.KeyChar <> ControlChars.Cr And e.KeyChar <> Chr(Keys.Escape) Then
                    e.Handled = True
                End If

            End If
        End If

        ' Blocks redundant leading zeros. With text "0" and the caret after it, a second 0 is
        ' rejected. With "0.5" the value is not zero, so the 0 is allowed.
        If e.KeyChar = "0" Then
            'If the first character is 0,
            'we will not accept any other 0 following it
            If txtbox.SelectionStart = 0 Then
                'fine, 0 is permitted as a first character
                e.Handled = False
            ElseIf txtbox.SelectionStart = 1 Then
                'If there already is a 0 as a first character,
                'we won't allow another
                If CDbl(Mid(txtbox.Text, 1)) = 0 Then
                    e.Handled = True
                End If
            ElseIf txtbox.SelectionStart = 2 Then
                'If there already are "-0" as the first 2 characters,
                'we won't allow another 0 as a third character
                If Mid(txtbox.Text, 1, 2) = "-0" Then
                    e.Handled = True
                End If
            End If
        End If

        'If we did not refuse the entry (by setting e.Handled to True),
        'we check for control characters
        If e.KeyChar = ControlChars.Back Or e.KeyChar = Chr(Keys.Escape) Then
            ' Control keys are re-allowed last, so no earlier check can block them.
            e.Handled = False
        End If
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Restores the label style. In edit mode it stores the receipt amount, shows it as currency
    ''' and recomputes the unapplied total in the last grid row.
    ''' </summary>
    Private Sub Amount_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount_Txt.LostFocus
        On Error Resume Next

        Dim normFont As System.Drawing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Amount_Lbl.Font = normFont
        Amount_Lbl.BackColor = Color.WhiteSmoke
        Amount_Lbl.ForeColor = Color.Black
        If EditMode = True Then
            If Amount_Txt.Text <> "" Then
                TransAmount = Amount_Txt.Text
                Amount_Txt.Text = FormatCurrency(TransAmount, , TriState.True, TriState.True, TriState.True)
                ' For example, a receipt of 1000 with 600 already applied leaves 400, which is
                ' written to the "Total Unapplied" footer.
                UnappliedAmount = TransAmount - AppliedAmount
                If DG_Entry.RowCount > 0 Then
                    AutoApply_Btm.Enabled = True
                End If
                'if there were previous payments always assign unapplied payments to the last row
                'there is no more need to get the row of unapplied field
                If DG_Entry.RowCount > 0 Then
                    DG_Entry(7, DG_Entry.RowCount - 1).Value = UnappliedAmount
                End If


            Else
                ' Clearing the receipt zeroes both amounts and runs the reset handler directly.
                ' Nothing remains to auto-apply.
                TransAmount = 0
                UnappliedAmount = TransAmount
                Reset_Btm_Click(Reset_Btm, AcceptButton)
                AutoApply_Btm.Enabled = False
            End If

            ' If the receipt is lowered below what is already applied, say 500 against 600, the
            ' user is told and auto-apply is clicked to spread the receipt again.
            If TransAmount < AppliedAmount Then
                NewInfo = "Receipt amount is less than previously applied amounts! applied amount was revised!"
                Console.Beep()
                Main_Frm.ToolStripStatusLabel.Text = NewInfo
                Main_Frm.InfoTimer.Enabled = True
                AutoApply_Btm.PerformClick()
            End If


        End If

    End Sub

    ''' <summary>
    ''' Any edit of the receipt amount forces validation again. Auto-apply is available only when
    ''' there is text, the box is enabled and the grid has rows.
    ''' </summary>
    Private Sub Amount_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Amount_Txt.TextChanged
        On Error Resume Next

        If EditMode = True Then
            If Amount_Txt.Text <> "" Then
                If Amount_Txt.Enabled = True Then
                    If DG_Entry.RowCount > 0 Then
                        AutoApply_Btm.Enabled = True
                    End If
                End If
            Else
                AutoApply_Btm.Enabled = False
            End If
            Save_Btm.Enabled = False
            Validate_Btm.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking any cell of an invoice row toggles its flag and applied amount, the same way
    ''' CellContentClick does for column 0.
    ''' </summary>
    Private Sub DG_Entry_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellDoubleClick
        On Error Resume Next

        If e.RowIndex = DG_Entry.RowCount - 1 Or e.RowIndex = DG_Entry.RowCount - 2 Then
        Else
            If DG_Entry.CurrentRow.Cells(0).Value = True Then

                DG_Entry.CurrentRow.Cells(0).Value = False

                DG_Entry.CurrentRow.Cells(7).Value = 0
                DG_Entry.CurrentCell = DG_Entry.CurrentRow.Cells(7)
                DG_Entry.CurrentCell.Selected = True
                DG_Entry.CurrentCell = DG_Entry.CurrentRow.Cells(0)
                DG_Entry.CurrentCell.Selected = True

                DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Else
                DG_Entry.CurrentRow.Cells(0).Value = True
                DG_Entry.CurrentRow.Cells(7).Value = DG_Entry.CurrentRow.Cells(6).Value
                DG_Entry.CurrentCell = DG_Entry.CurrentRow.Cells(7)
                DG_Entry.CurrentCell.Selected = True
                DG_Entry.CurrentCell = DG_Entry.CurrentRow.Cells(0)
                DG_Entry.CurrentCell.Selected = True

                DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Checks a typed applied amount against the row's balance (column 6) and the receipt
    ''' (TransAmount), revising it when needed. It then updates AppliedAmount, UnappliedAmount and
    ''' the footers.
    ''' </summary>
    Private Sub DG_Entry_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellEndEdit
        On Error Resume Next

        Dim c As Integer

        ' Edits on the footer rows skip the checks and only resync the flag and totals below.
        If e.RowIndex = DG_Entry.RowCount - 1 Or e.RowIndex = DG_Entry.RowCount - 2 Then

        Else
            If e.ColumnIndex = 7 Then
                ' Without a receipt amount, nothing can be applied. The cell is zeroed and
                ' unchecked, and the method exits before the totals are touched.
                If Amount_Txt.Text = "" And EditMode = True Then
                    DG_Entry.CurrentCell = DG_Entry.CurrentRow.Cells(7)
                    DG_Entry.CurrentRow.Cells(7).Value = 0
                    DG_Entry.CurrentRow.Cells(0).Value = False

                    DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    MsgBox("Please enter the Receipt Amount first and then apply it to the invoices", MsgBoxStyle.OkOnly, "Receipt")
                    Amount_Txt.Focus()
                    Exit Sub
                Else

                    ' Adds up column 7 of every invoice row, excluding the two footers. The sum
                    ' includes the value just typed. Validation is a shared field and must start
                    ' at zero.
                    For c = 0 To DG_Entry.RowCount - 3 'compute for the total applied amount in the invoice
                        Validation += DG_Entry(7, c).Value
                    Next

                    ' Below, x is the typed amount, the other rows hold Validation - x, and the
                    ' case turns on whether the total now exceeds the receipt.
                    If Validation > TransAmount Then
                        ' True when the other rows together are still below the receipt, so some
                        ' room remains for this row.
                        If DG_Entry.CurrentRow.Cells(7).Value > (Validation - TransAmount) Then
                            If DG_Entry.CurrentRow.Cells(7).Value <= DG_Entry.CurrentRow.Cells(6).Value Then
                                AppliedAmount = TransAmount
                                UnappliedAmount = 0.0
                                ' Clamps x to the remaining room. For example, receipt 1000,
                                ' others 700, x 500 and balance 600 give x = 300, Applied 1000 and
                                ' Unapplied 0.
                                DG_Entry.CurrentRow.Cells(7).Value = TransAmount - (Validation - DG_Entry.CurrentRow.Cells(7).Value)
                                DG_Entry.CurrentRow.Cells(0).Value = True
                                DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                            Else

                                ' x exceeds the balance. The full balance is used if it fits in
                                ' the room. For example, receipt 1000, others 200, balance 300 and
                                ' x 900 give x = 300 and Applied 500.
                                If DG_Entry.CurrentRow.Cells(6).Value <= (TransAmount - (Validation - DG_Entry.CurrentRow.Cells(7).Value)) Then
                                    AppliedAmount = (Validation - DG_Entry.CurrentRow.Cells(7).Value) + DG_Entry.CurrentRow.Cells(6).Value
                                    UnappliedAmount = TransAmount - AppliedAmount
                                    DG_Entry.CurrentRow.Cells(7).Value = DG_Entry.CurrentRow.Cells(6).Value
                                    DG_Entry.CurrentRow.Cells(0).Value = True
                                    DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                                Else
                                    ' The balance does not fit in the room, so the row gets
                                    ' nothing. For example, receipt 1000, others 800, balance 300
                                    ' and x 400 give x = 0 and Unapplied 200.
                                    AppliedAmount = Validation - DG_Entry.CurrentRow.Cells(7).Value
                                    UnappliedAmount = TransAmount - AppliedAmount
                                    DG_Entry.CurrentRow.Cells(7).Value = 0

                                    DG_Entry.CurrentRow.Cells(0).Value = False
                                    DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                                End If

                            End If
                            NewInfo = "No sufficient balance to be applied to this invoice! applied amount was revised!"
                            Console.Beep()
                            Main_Frm.ToolStripStatusLabel.Text = NewInfo
                            Main_Frm.InfoTimer.Enabled = True

                        Else
                            ' The other rows already use the whole receipt, so this row is reset
                            ' to zero and unchecked.
                            AppliedAmount = Validation - DG_Entry.CurrentRow.Cells(7).Value
                            UnappliedAmount = TransAmount - AppliedAmount
                            DG_Entry.CurrentRow.Cells(7).Value = 0
                            DG_Entry.CurrentRow.Cells(0).Value = False

                            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                            NewInfo = "No sufficient balance to be applied to this invoice!"
                            Console.Beep()
                            Main_Frm.ToolStripStatusLabel.Text = NewInfo
                            Main_Frm.InfoTimer.Enabled = True

                        End If
                    Else
                        ' Within the receipt, a value up to the balance is kept as typed and the
                        ' totals are taken from the sum.
                        If DG_Entry.CurrentRow.Cells(7).Value <= DG_Entry.CurrentRow.Cells(6).Value Then
                            AppliedAmount = Validation
                            UnappliedAmount = TransAmount - AppliedAmount
                        Else
                            ' A value above the balance is cut to the balance. For example, others
                            ' 200, balance 300 and x 500 give x = 300 and Applied 500.
                            AppliedAmount = Validation - DG_Entry.CurrentRow.Cells(7).Value + DG_Entry.CurrentRow.Cells(6).Value
                            UnappliedAmount = TransAmount - AppliedAmount
                            DG_Entry.CurrentRow.Cells(7).Value = DG_Entry.CurrentRow.Cells(6).Value
                            DG_Entry.CurrentRow.Cells(0).Value = True
                            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                            NewInfo = "No sufficient balance to be applied to this invoice!"
                            Console.Beep()
                            Main_Frm.ToolStripStatusLabel.Text = NewInfo
                            Main_Frm.InfoTimer.Enabled = True
                        End If

                    End If

                    'validating payment applied entry-------------
                    If IsNumeric(DG_Entry.CurrentCell.Value) Then
                        ' The final amount is shown as currency. Non-numeric input becomes a zero
                        ' amount.
                        DG_Entry.CurrentCell.Value = FormatCurrency(DG_Entry.CurrentCell.Value, , TriState.True, TriState.True, TriState.True)
                    Else
                        DG_Entry.CurrentCell.Value = FormatCurrency(0, , TriState.True, TriState.True, TriState.True)
                    End If

                End If

            End If
        End If
100:
        ' Runs after every end edit, including other columns and footer rows. The flag is checked
        ' exactly when the row's applied amount is nonzero.
        If DG_Entry.CurrentRow.Cells(7).Value = 0 Then
            DG_Entry.CurrentRow.Cells(0).Value = False
            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Else

            DG_Entry.CurrentRow.Cells(0).Value = True
            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If

        Validate_Btm.Enabled = True
        Save_Btm.Enabled = False
        ' Validation is accumulated with +=, so without this reset the next edit would add its sum
        ' on top of this one.
        Validation = 0

        'always put the total applied and unapplied amount in the last 2 rows
        DG_Entry(7, DG_Entry.RowCount - 2).Value = AppliedAmount
        ' Copies the shared totals into the two footer rows. They are the last two rows, as set up
        ' when the customer was chosen.
        DG_Entry(7, DG_Entry.RowCount - 1).Value = UnappliedAmount

        ' Reset is offered only when something has been applied.
        If AppliedAmount > 0 Then
            Reset_Btm.Enabled = True
        Else
            Reset_Btm.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Caches the amount in an applied-amount cell when it becomes current. Values that can't
    ''' convert leave the cache unchanged.
    ''' </summary>
    Private Sub DG_Entry_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellEnter
        On Error Resume Next
        If DG_Entry.CurrentCell.ColumnIndex = 7 Then
            CurrentCellAmt = CType(DG_Entry.CurrentCell.Value, Decimal)
        End If

    End Sub

    Private Sub DG_Entry_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellLeave

    End Sub

    ''' <summary>
    ''' Chooses a key handler for the grid's text editing control. The same control is reused across
    ''' columns, so a KeyPress handler added for column 7 can stay attached for others, and
    ''' txtEdit_KeyPress checks the column itself.
    ''' </summary>
    Private Sub DG_Entry_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DG_Entry.EditingControlShowing
        On Error Resume Next
        Dim editBox As Windows.Forms.TextBox = CType(e.Control, TextBox)
        If DG_Entry.CurrentCell.ColumnIndex = 7 Then
            ' Remove an existing event-handler, if present, to avoid 
            ' adding multiple handlers when the editing control is reused.
            RemoveHandler editBox.KeyPress, AddressOf txtEdit_KeyPress
            ' Add the event handler. 
            AddHandler editBox.KeyPress, AddressOf txtEdit_KeyPress
        Else
            ' Remove an existing event-handler, if present, to avoid 
            ' adding multiple handlers when the editing control is reused.
            RemoveHandler editBox.KeyDown, AddressOf txtEdit_KeyDown
            ' Add the event handler. 
            AddHandler editBox.KeyDown, AddressOf txtEdit_KeyDown
        End If

    End Sub

    Private Sub txtEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEdit.KeyDown
        On Error Resume Next

        If DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 1 Then

            If e.KeyCode = Keys.Enter Then

            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies the same key filter as Amount_Txt_KeyPress to typing in column 7. An exception here
    ''' ends the filter early, and the Catch swallows it, keeping whatever e.Handled held at that
    ''' point.
    ''' </summary>
    Private Sub txtEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEdit.KeyPress

        Try

            ' The handler may still be attached when the shared editing control edits another
            ' column, so non-amount columns are left unfiltered.
            If DG_Entry.CurrentCell.ColumnIndex = 7 Then

                Dim txtbox As TextBox = CType(sender, TextBox)

                If Char.IsDigit(e.KeyChar) = False Then
                    e.Handled = True
                    If e.KeyChar = "." Then 'check for decimal point
                        If txtbox.Text.Contains(".") Then
                            e.Handled = True
                        Else
                            e.Handled = False
                        End If
                    Else
                        'If we type any character except 0 through 9, "." or
                        'a control character like backspace, escape, or enter,
                        'we do not accept it
                        If e.KeyChar <> ControlChars.Back And e.KeyChar <> ControlChars.Cr And e.KeyChar <> Chr(Keys.Escape) Then
                            e.Handled = True
                        End If

                    End If
                End If

                If e.KeyChar = "0" Then
                    'If the first character is 0,
                    'we will not accept any other 0 following it
                    If txtbox.SelectionStart = 0 Then
                        'fine, 0 is permitted as a first character
                        e.Handled = False
                    ElseIf txtbox.SelectionStart = 1 Then
                        'If there already is a 0 as a first character,
                        'we won't allow another
                        If CDbl(Mid(txtbox.Text, 1)) = 0 Then
                            e.Handled = True
                        End If
                    ElseIf txtbox.SelectionStart = 2 Then
                        'If there already are "-0" as the first 2 characters,
                        'we won't allow another 0 as a third character
                        If Mid(txtbox.Text, 1, 2) = "-0" Then
                            e.Handled = True
                        End If
                    End If
                End If

                'If we did not refuse the entry (by setting e.Handled to True),
                'we check for control characters
                If e.KeyChar = ControlChars.Back Or e.KeyChar = Chr(Keys.Escape) Then
                    e.Handled = False
                End If
                If e.KeyChar = ControlChars.Cr Then
                    e.Handled = False
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Sorts a column numerically when both values parse as Double. If either parse fails, for
    ''' example on a date or an empty cell, control jumps to err_handler with e.Handled still False,
    ''' and the grid uses its default comparison.
    ''' </summary>
    Private Sub DG_Entry_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DG_Entry.SortCompare
        On Error GoTo err_handler

        'Try to sort based on the cells in the current column.
        If Double.Parse(CStr(e.CellValue1)) > Double.Parse(CStr(e.CellValue2)) Then
            e.SortResult = 1
        ElseIf Double.Parse(CStr(e.CellValue1)) < Double.Parse(CStr(e.CellValue2)) Then
            e.SortResult = -1
        Else
            e.SortResult = 0
        End If
        ' Setting Handled tells the grid to use SortResult instead of its own comparison.
        e.Handled = True
        Exit Sub

err_handler:
    End Sub

End Class
