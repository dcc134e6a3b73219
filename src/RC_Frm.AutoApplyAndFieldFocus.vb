' Runs the receipt allocation grid and the field focus cues of RC_Frm. Reset and Auto Apply move
' money between the amount column (7) and the shared fields TransAmount, AppliedAmount and
' UnappliedAmount, and the Sorted handler puts the two totals rows back at the bottom after each
' sort. Every method that writes totals assumes the last two grid rows are "Total Applied" then
' "Total Unapplied", so RowCount - 2 and RowCount - 1 address them and data rows run from 0 to
' RowCount - 3. CancelDone and DeleteDone return the form to a read-only browse state with zeroed
' amounts and an empty grid. Most handlers use On Error Resume Next, so a failing statement is
' skipped and the rest of the handler still runs.
Imports System.Data.OleDb
Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A sort moves the totals rows in among the data rows, so they are removed and added again at
    ''' the end to restore the RowCount - 2 and RowCount - 1 layout.
    ''' </summary>
    Private Sub DG_Entry_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DG_Entry.Sorted
        On Error Resume Next
        Dim ctr As Integer
        ' Walks backwards so removing a row does not shift the rows still to be checked. A forward
        ' loop would skip the row that follows each removed one.
        For ctr = DG_Entry.RowCount - 1 To 0 Step -1 'Remove rowcount 
            ' Matches on the column 1 label only, and also removes rows labelled plain "Total".
            If DG_Entry.Item(1, ctr).Value = "Total" Or DG_Entry.Item(1, ctr).Value = "Total Applied" Or DG_Entry.Item(1, ctr).Value = "Total Unapplied" Then
                DG_Entry.Rows.Remove(DG_Entry.Rows(ctr))
            End If
        Next ctr

        'add rowcount for RFA Applied
        DG_Entry.Rows.Add()
        ' The row just added is the last one, so its index is RowCount - 1.
        ctr = DG_Entry.RowCount - 1
        DG_Entry.Item(1, ctr).Value = "Total Applied"
        DG_Entry.Item(1, ctr).Style.BackColor = Color.CornflowerBlue
        DG_Entry.Item(2, ctr).Style.BackColor = Color.CornflowerBlue
        DG_Entry.Item(3, ctr).Style.BackColor = Color.CornflowerBlue
        DG_Entry.Item(4, ctr).Style.BackColor = Color.CornflowerBlue
        DG_Entry.Item(5, ctr).Style.BackColor = Color.CornflowerBlue
        DG_Entry.Item(6, ctr).Style.BackColor = Color.CornflowerBlue
        DG_Entry.Item(7, ctr).Style.BackColor = Color.CornflowerBlue
        DG_Entry.Item(1, ctr).Style.ForeColor = Color.Yellow
        DG_Entry.Item(7, ctr).Style.ForeColor = Color.Yellow
        ' Locks the checkbox column and the amount column on the totals row, so neither can be
        ' ticked or typed over like a data row.
        DG_Entry.Item(0, ctr).ReadOnly = True
        DG_Entry.Item(7, ctr).ReadOnly = True
        DG_Entry.Item(7, ctr).Style.Alignment = DataGridViewContentAlignment.MiddleRight

        'add rowcount for RFA Unapplied
        DG_Entry.Rows.Add()
        ctr = DG_Entry.RowCount - 1
        DG_Entry.Item(1, ctr).Value = "Total Unapplied"
        DG_Entry.Item(1, ctr).Style.BackColor = Color.Yellow
        DG_Entry.Item(2, ctr).Style.BackColor = Color.Yellow
        DG_Entry.Item(3, ctr).Style.BackColor = Color.Yellow
        DG_Entry.Item(4, ctr).Style.BackColor = Color.Yellow
        DG_Entry.Item(5, ctr).Style.BackColor = Color.Yellow
        DG_Entry.Item(6, ctr).Style.BackColor = Color.Yellow
        DG_Entry.Item(7, ctr).Style.BackColor = Color.Yellow
        DG_Entry.Item(1, ctr).Style.ForeColor = Color.Blue
        DG_Entry.Item(7, ctr).Style.ForeColor = Color.Blue
        DG_Entry.Item(0, ctr).ReadOnly = True
        DG_Entry.Item(7, ctr).ReadOnly = True
        DG_Entry.Item(7, ctr).Style.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The totals are copied from the shared fields, not summed from the grid, so a sort shows
        ' the same figures as before. For example, AppliedAmount 1000 and UnappliedAmount 0 land
        ' in column 7 of the last two rows.
        DG_Entry.Item(7, DG_Entry.RowCount - 2).Value = AppliedAmount
        DG_Entry.Item(7, DG_Entry.RowCount - 1).Value = UnappliedAmount
    End Sub

    ''' <summary>
    ''' Highlights the label only in EditMode, with a bold font and a gold back colour. The matching
    ''' LostFocus handler restores the regular look.
    ''' </summary>
    Private Sub ReceiptType_Cbx_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptType_Cbx.GotFocus
        On Error Resume Next
        If EditMode = True Then
            Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            Dim oldFont As System.Drawing.Font = Me.ReceiptType_Lbl.Font
            Me.ReceiptType_Lbl.Font = newFont
            ' Disposes the replaced font only when it is a different object from the new one and
            ' is not the parent's font. A font shared through the parent must stay alive.
            If oldFont IsNot Me.ReceiptType_Lbl.Font AndAlso Me.ReceiptType_Lbl.Parent IsNot Nothing AndAlso oldFont IsNot Me.ReceiptType_Lbl.Parent.Font Then oldFont.Dispose()
            Me.ReceiptType_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Me.ReceiptType_Lbl.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Restores the label unconditionally, even outside EditMode, so it never stays highlighted.
    ''' </summary>
    Private Sub ReceiptType_Cbx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptType_Cbx.LostFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Dim oldFont As System.Drawing.Font = Me.ReceiptType_Lbl.Font
        Me.ReceiptType_Lbl.Font = newFont
        If oldFont IsNot Me.ReceiptType_Lbl.Font AndAlso Me.ReceiptType_Lbl.Parent IsNot Nothing AndAlso oldFont IsNot Me.ReceiptType_Lbl.Parent.Font Then oldFont.Dispose()
        Me.ReceiptType_Lbl.BackColor = Color.WhiteSmoke
        Me.ReceiptType_Lbl.ForeColor = Color.Black
    End Sub

    Private Sub ReceiptType_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiptType_Cbx.SelectedIndexChanged

    End Sub

    Private Sub Trans_Pnl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Trans_Pnl.Paint

    End Sub

    ''' <summary>
    ''' Clears every allocation. Each row's tick is cleared, its amount is set to 0, and the totals
    ''' are rewritten so the whole transaction amount shows as unapplied.
    ''' </summary>
    Private Sub Reset_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_Btm.Click
        On Error Resume Next
        Dim ctr As Integer
        ' Runs over every row, including the two totals rows. Their column 7 is then set again
        ' from the shared fields just below.
        For ctr = 0 To DG_Entry.RowCount - 1
            'RFA
            DG_Entry.Item(0, ctr).Value = False
            DG_Entry.Item(7, ctr).Value = 0
            ' With nothing applied, UnappliedAmount equals TransAmount, for example 1000 - 0 =
            ' 1000.
            AppliedAmount = 0
            UnappliedAmount = TransAmount - AppliedAmount
            UnappliedAmount = UnappliedAmount

            DG_Entry.Item(7, DG_Entry.RowCount - 2).Value = AppliedAmount
            DG_Entry.Item(7, DG_Entry.RowCount - 1).Value = UnappliedAmount

            'Data Grid
            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
        Next ctr
        ' ClearSelection runs only when the grid has a current cell.
        If Not DG_Entry.CurrentCell Is Nothing Then
            DG_Entry.ClearSelection()
        End If
        ' Nothing is left to undo, so Reset is turned off. Validate is turned on and Save is
        ' turned off.
        Me.Reset_Btm.Enabled = False
        Me.Validate_Btm.Enabled = True
        Me.Save_Btm.Enabled = False
    End Sub

    ''' <summary>
    ''' Spreads TransAmount over the data rows from top to bottom, paying each row's column 6 amount
    ''' in full while money remains. For example, with TransAmount 1000 and rows due 600, 700 and
    ''' 300, the rows get 600, 400 and 0. That leaves AppliedAmount 1000 and UnappliedAmount 0.
    ''' </summary>
    Private Sub AutoAlloc_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoApply_Btm.Click
        On Error GoTo error_handler
        ' Resets first so AppliedAmount starts at 0. UnappliedAmount is recomputed below as
        ' TransAmount - AppliedAmount, so a leftover applied total would be counted twice.
        Reset_Btm_Click(Reset_Btm, AcceptButton)

        'RFA
        If DG_Entry.RowCount > 2 Then
            'allocate repayment to principal due. interest due is excluded
            Dim ctr As Integer
            ' Stops at RowCount - 3 so the two totals rows are not allocated to.
            For ctr = 0 To DG_Entry.RowCount - 3
                If UnappliedAmount > 0 Then
                    ' Pays the whole column 6 amount if it fits in what is left, and otherwise
                    ' pays only the remainder. This makes the remainder reach exactly 0 and stay
                    ' there.
                    If DG_Entry.Item(6, ctr).Value <= UnappliedAmount Then
                        DG_Entry.Item(7, ctr).Value = DG_Entry.Item(6, ctr).Value 'Debit
                    Else
                        DG_Entry.Item(7, ctr).Value = UnappliedAmount 'Debit
                    End If
                    ' Column 7 now holds the amount just paid, so adding it keeps AppliedAmount
                    ' equal to the sum of the allocated cells.
                    AppliedAmount += DG_Entry.Item(7, ctr).Value  'Debit
                    UnappliedAmount = TransAmount - AppliedAmount
                    'RFA
                    DG_Entry.CurrentCell = DG_Entry.Item(7, ctr)
                    DG_Entry.Item(7, ctr).Selected = True
                    DG_Entry.Item(0, ctr).Value = True
                    DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Else
                    ' Once the money runs out, each later row is set to 0 and left unticked, so
                    ' earlier allocations are cleared as well.
                    DG_Entry.CurrentCell = DG_Entry.Item(7, ctr)
                    DG_Entry.Item(7, ctr).Selected = True
                    DG_Entry.Item(7, ctr).Value = 0
                    DG_Entry.Item(0, ctr).Value = False
                    DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                End If
            Next ctr

            'RFA
            DG_Entry.Item(7, DG_Entry.RowCount - 2).Value = AppliedAmount
            ' Writes the final totals into the last two rows, as the Sorted handler expects.
            DG_Entry.Item(7, DG_Entry.RowCount - 1).Value = UnappliedAmount

            ' An allocation now exists, so Reset is turned on. Save stays off and Validate stays
            ' on.
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False
            Reset_Btm.Enabled = True
            ' Clears the current cell so no row stays highlighted by the selection moves made in
            ' the loop. The edit begun on entering the cell is cancelled first: Mono cannot turn
            ' the unchanged currency text back into a value, and the cell would stay current.
            If DG_Entry.CurrentCell IsNot Nothing Then
                DG_Entry.CurrentCell.Selected = False
                DG_Entry.CancelEdit()
                DG_Entry.CurrentCell = Nothing
            End If
        End If
        ' Exit Sub keeps the normal path from running into the error handler below.
        Exit Sub
error_handler:
        ' On any error the user is told, and the grid is reset so no partial allocation is left on
        ' screen.
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        Reset_Btm_Click(Reset_Btm, AcceptButton)
    End Sub

    ''' <summary>
    ''' Bolds the label and gives it a gold back colour, only in EditMode. CheckNo_Txt_LostFocus
    ''' restores it.
    ''' </summary>
    Private Sub CheckNo_Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckNo_Txt.GotFocus
        On Error Resume Next
        If EditMode = True Then
            Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            Me.CheckNo_Lbl.Font = newFont
            Me.CheckNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Me.CheckNo_Lbl.ForeColor = Color.White
        End If
    End Sub

    Private Sub CustomerBank_Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerBank_Txt.GotFocus
        On Error Resume Next
        If EditMode = True Then
            Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            Me.CustomerBank_Lbl.Font = newFont
            Me.CustomerBank_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Me.CustomerBank_Lbl.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Unlike most of these handlers, this one highlights the label even outside EditMode, because
    ''' the transaction number can be typed while browsing.
    ''' </summary>
    Private Sub TransNo_Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNo_Txt.GotFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TransNo_Lbl.Font = newFont
        Me.TransNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        Me.TransNo_Lbl.ForeColor = Color.White
    End Sub

    Private Sub TransDate_Dtp_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.GotFocus
        On Error Resume Next
        If EditMode = True Then
            Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            Me.TransDate_Lbl.Font = newFont
            Me.TransDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Me.TransDate_Lbl.ForeColor = Color.White
        End If
    End Sub

    Private Sub TransDate_Dtp_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.LostFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TransDate_Lbl.Font = newFont
        Me.TransDate_Lbl.BackColor = Color.WhiteSmoke
        Me.TransDate_Lbl.ForeColor = Color.Black
    End Sub

    Private Sub CashAcc_Cbx_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashAcc_Cbx.GotFocus
        On Error Resume Next
        If EditMode = True Then
            Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            Me.CashAcc_Lbl.Font = newFont
            Me.CashAcc_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Me.CashAcc_Lbl.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Restores the label only in EditMode. Its GotFocus handler highlights it only in that mode
    ''' too.
    ''' </summary>
    Private Sub CashAcc_Cbx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CashAcc_Cbx.LostFocus
        On Error Resume Next
        If EditMode = True Then
            Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
            Me.CashAcc_Lbl.Font = newFont
            Me.CashAcc_Lbl.BackColor = Color.WhiteSmoke
            Me.CashAcc_Lbl.ForeColor = Color.Black
        End If
    End Sub

    Private Sub TransDesc_Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDesc_Txt.GotFocus
        On Error Resume Next
        If EditMode = True Then
            Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            Me.TransDesc_Lbl.Font = newFont
            Me.TransDesc_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Me.TransDesc_Lbl.ForeColor = Color.White
        End If
    End Sub

    Private Sub TransDesc_Txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDesc_Txt.LostFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TransDesc_Lbl.Font = newFont
        Me.TransDesc_Lbl.BackColor = Color.WhiteSmoke
        Me.TransDesc_Lbl.ForeColor = Color.Black
    End Sub

    Private Sub TransDesc_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDesc_Txt.TextChanged

    End Sub

    ''' <summary>
    ''' Enter loads the typed transaction through FindEntry, and F2 opens the find dialog through
    ''' its button. An empty box loads nothing.
    ''' </summary>
    Private Sub TransNo_Txt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TransNo_Txt.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If Not TransNo_Txt.Text = "" Then
                ' Val reads the leading digits as a number, so "0042" becomes 42.
                TransNo = Val(TransNo_Txt.Text)
                FindEntry()
            End If
        ElseIf e.KeyCode = Keys.F2 Then
            FindTrans_Btm.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Accepts only digits, Backspace, Enter and Escape. A "0" is refused once the text already
    ''' starts with "0". For example, after typing "0" a second "0" is dropped but "5" is accepted,
    ''' giving "05".
    ''' </summary>
    Private Sub TransNo_Txt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TransNo_Txt.KeyPress
        On Error Resume Next
        If Char.IsDigit(e.KeyChar) = False Then ' If Not Digit
            If e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr Then ' Allow backpace and enter
                e.Handled = False
            ElseIf e.KeyChar = Chr(Keys.Escape) Then ' Allow escape
                e.Handled = False
            Else
                e.Handled = True ' Ignore other characters
            End If
        Else
            If e.KeyChar = "0" Then
                If TransNo_Txt.Text.StartsWith("0") Then
                    e.Handled = True
                End If
            Else
                e.Handled = False
            End If
        End If
    End Sub

    Private Sub TransNo_Txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNo_Txt.LostFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.TransNo_Lbl.Font = newFont
        Me.TransNo_Lbl.BackColor = Color.WhiteSmoke
        Me.TransNo_Lbl.ForeColor = Color.Black
    End Sub

    Private Sub TransNo_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNo_Txt.TextChanged

    End Sub

    Private Sub FiscalYear_Cbx_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.GotFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        FiscalYear_Lbl.Font = newFont
        FiscalYear_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        FiscalYear_Lbl.ForeColor = Color.White
    End Sub

    Private Sub FiscalYear_Cbx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.LostFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        FiscalYear_Lbl.Font = newFont
        FiscalYear_Lbl.BackColor = Color.WhiteSmoke
        FiscalYear_Lbl.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Acts only while the combo is enabled. Its handler stays silent when the code changes the
    ''' selection with the combo disabled.
    ''' </summary>
    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FiscalYear_Cbx.Enabled Then
            ' The "...Setup..." entry opens the fiscal year settings screen by clicking through
            ' the main form's and the control form's buttons in order. It then selects index 0
            ' again so "...Setup..." is not left as the current year.
            If FiscalYear_Cbx.Text = "...Setup..." Then
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()
                FiscalYear_Cbx.SelectedIndex = 0
            Else
                ' Any other choice calls Reset and then stores the text as the current FiscalYear.
                Reset()
                FiscalYear = FiscalYear_Cbx.Text
            End If
        End If
    End Sub

    Private Sub DueDate_Dtp_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueDate_Dtp.GotFocus
        On Error Resume Next
        If EditMode = True Then
            Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            Me.DueDate_Lbl.Font = newFont
            Me.DueDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Me.DueDate_Lbl.ForeColor = Color.White
        End If
    End Sub

    Private Sub DueDate_Dtp_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueDate_Dtp.LostFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.DueDate_Lbl.Font = newFont
        Me.DueDate_Lbl.BackColor = Color.WhiteSmoke
        Me.DueDate_Lbl.ForeColor = Color.Black
    End Sub

    Private Sub DueDate_Dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueDate_Dtp.ValueChanged

    End Sub

    Private Sub CheckNo_Txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckNo_Txt.LostFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.CheckNo_Lbl.Font = newFont
        Me.CheckNo_Lbl.BackColor = Color.WhiteSmoke
        Me.CheckNo_Lbl.ForeColor = Color.Black
    End Sub

    Private Sub CustomerBank_Txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerBank_Txt.LostFocus
        On Error Resume Next
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Me.CustomerBank_Lbl.Font = newFont
        Me.CustomerBank_Lbl.BackColor = Color.WhiteSmoke
        Me.CustomerBank_Lbl.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Leaves editing without saving. It turns the browse buttons back on, makes every field
    ''' read-only or disabled, clears the values, zeroes the three amounts and empties the grid.
    ''' </summary>
    Sub CancelDone()
        On Error Resume Next
        Focus_Txt.Focus()
        EditMode = False
        Me.New_Btm.Enabled = True
        Me.Save_Btm.Enabled = False
        Me.Cancel_Btm.Enabled = False
        Me.Validate_Btm.Enabled = False
        Me.TransNo_Txt.Enabled = True
        Me.TransNavigation_Pnl.Enabled = True
        Me.FindTrans_Btm.Enabled = True
        Me.Cancel_Btm.Enabled = False
        Me.FindCustomer_Btm.Enabled = False
        Me.FindAccount_Btm.Enabled = False
        Me.Reset_Btm.Enabled = False
        Me.AutoApply_Btm.Enabled = False
        Amount_Txt.BackColor = Color.WhiteSmoke
        Me.FiscalYear_Cbx.Enabled = True
        Me.TransDate_Dtp.Enabled = False
        Me.TransDesc_Txt.ReadOnly = True
        Me.Amount_Txt.ReadOnly = True
        Me.DueDate_Dtp.Enabled = False
        Me.ReceiptDate_Dtp.Enabled = False
        Me.CheckNo_Txt.ReadOnly = True
        Me.ReceiptNo_Txt.ReadOnly = True
        Me.CustomerBank_Txt.ReadOnly = True
        Me.Customer_Cbx.Enabled = False
        Me.CashAcc_Cbx.Enabled = False
        Me.ReceiptType_Cbx.Enabled = False
        ' Shows the stored FiscalYear again, discarding any year shown during the edit.
        Me.FiscalYear_Cbx.Text = FiscalYear
        Me.TransDate_Dtp.Text = ""
        Me.TransDesc_Txt.Text = ""
        Me.DueDate_Dtp.Value = Today
        Me.ReceiptDate_Dtp.Value = Today
        Me.CheckNo_Txt.Text = ""
        Me.ReceiptNo_Txt.Text = ""
        Me.CustomerBank_Txt.Text = ""
        Me.Customer_Cbx.Text = ""
        Me.CashAcc_Cbx.Text = ""
        Me.Amount_Txt.Text = ""
        ' These amounts are zeroed because Reset, Auto Apply and the Sorted handler all read them.
        TransAmount = 0
        UnappliedAmount = 0
        AppliedAmount = 0
        ReceiptType_Cbx.Text = String.Empty
        ReceiptType_Cbx.SelectedItem = Nothing
        Me.FiscalYear_Cbx.BackColor = Color.White
        Me.TransDesc_Txt.BackColor = Color.WhiteSmoke
        Me.TransDate_Dtp.BackColor = Color.WhiteSmoke
        Me.DueDate_Dtp.BackColor = Color.WhiteSmoke
        Me.CheckNo_Txt.BackColor = Color.WhiteSmoke
        Me.ReceiptNo_Txt.BackColor = Color.WhiteSmoke
        Me.CustomerBank_Txt.BackColor = Color.WhiteSmoke
        Me.Customer_Cbx.BackColor = Color.WhiteSmoke
        Me.CashAcc_Cbx.BackColor = Color.WhiteSmoke
        Me.ReceiptType_Cbx.BackColor = Color.WhiteSmoke
        Dim col As DataGridViewColumn
        Dim newFont As System.Drawing.Font
        newFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        DG_Entry.ClearSelection()
        ' Removes every row, totals included. The Sorted handler or the entry loader must add the
        ' totals rows again before the RowCount - 2 and RowCount - 1 writes mean anything.
        DG_Entry.Rows.Clear()
        DG_Entry.Enabled = False
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver
        For Each col In DG_Entry.Columns
            col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            col.HeaderCell.Style.ForeColor = Color.Black
            col.HeaderCell.Style.Font = newFont
        Next col
        ' Posts a status message on the main form and starts its timer.
        NewInfo = "Transaction is cancelled!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        TransNo_Txt.Focus()
        ' EditMode is False at this point, so only the text matters. If a number is still shown,
        ' the stored TransNo is loaded again so the saved transaction reappears instead of a blank
        ' form.
        If Not TransNo_Txt.Text = "" And Not EditMode Then
            TransNo_Txt.Text = TransNo
            FindEntry()
        End If
        FiscalYear_Cbx.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs after a delete. It resets the form like CancelDone, but also calls Reset and empties
    ''' the transaction number so nothing is reloaded. No status message is posted.
    ''' </summary>
    Sub DeleteDone()
        On Error Resume Next
        Focus_Txt.Focus()
        EditMode = False
        Me.New_Btm.Enabled = True
        Me.Save_Btm.Enabled = False
        Me.Cancel_Btm.Enabled = False
        Me.Validate_Btm.Enabled = False
        Me.TransNo_Txt.Enabled = True
        Me.TransNavigation_Pnl.Enabled = True
        Me.FindTrans_Btm.Enabled = True
        Me.Cancel_Btm.Enabled = False
        Me.FindCustomer_Btm.Enabled = False
        Me.FindAccount_Btm.Enabled = False
        Me.Reset_Btm.Enabled = False
        Me.AutoApply_Btm.Enabled = False
        Amount_Txt.BackColor = Color.WhiteSmoke
        Me.FiscalYear_Cbx.Enabled = True
        Me.TransDate_Dtp.Enabled = False
        Me.TransDesc_Txt.ReadOnly = True
        Me.Amount_Txt.ReadOnly = True
        Me.DueDate_Dtp.Enabled = False
        Me.ReceiptDate_Dtp.Enabled = False
        Me.CheckNo_Txt.ReadOnly = True
        Me.ReceiptNo_Txt.ReadOnly = True
        Me.CustomerBank_Txt.ReadOnly = True
        Me.Customer_Cbx.Enabled = False
        Me.CashAcc_Cbx.Enabled = False
        Me.ReceiptType_Cbx.Enabled = False
        Me.FiscalYear_Cbx.Text = FiscalYear
        Me.TransDate_Dtp.Text = ""
        Me.TransDesc_Txt.Text = ""
        Me.DueDate_Dtp.Value = Today
        Me.ReceiptDate_Dtp.Value = Today
        Me.CheckNo_Txt.Text = ""
        Me.ReceiptNo_Txt.Text = ""
        Me.CustomerBank_Txt.Text = ""
        Me.Customer_Cbx.Text = ""
        Me.CashAcc_Cbx.Text = ""
        Me.Amount_Txt.Text = ""
        TransAmount = 0
        UnappliedAmount = 0
        AppliedAmount = 0
        ReceiptType_Cbx.Text = String.Empty
        ReceiptType_Cbx.SelectedItem = Nothing
        Me.FiscalYear_Cbx.BackColor = Color.White
        Me.TransDesc_Txt.BackColor = Color.WhiteSmoke
        Me.TransDate_Dtp.BackColor = Color.WhiteSmoke
        Me.DueDate_Dtp.BackColor = Color.WhiteSmoke
        Me.CheckNo_Txt.BackColor = Color.WhiteSmoke
        Me.ReceiptNo_Txt.BackColor = Color.WhiteSmoke
        Me.CustomerBank_Txt.BackColor = Color.WhiteSmoke
        Me.Customer_Cbx.BackColor = Color.WhiteSmoke
        Me.CashAcc_Cbx.BackColor = Color.WhiteSmoke
        Me.ReceiptType_Cbx.BackColor = Color.WhiteSmoke
        Dim col As DataGridViewColumn
        Dim newFont As System.Drawing.Font
        newFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        DG_Entry.ClearSelection()
        DG_Entry.Rows.Clear()
        DG_Entry.Enabled = False
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver
        For Each col In DG_Entry.Columns
            col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            col.HeaderCell.Style.ForeColor = Color.Black
            col.HeaderCell.Style.Font = newFont
        Next col
        Reset()
        TransNo_Txt.Focus()
        ' Clearing the number leaves the deleted transaction off screen, unlike CancelDone, which
        ' loads it again.
        TransNo_Txt.Text = ""
        FiscalYear_Cbx.Enabled = True
    End Sub

End Class
