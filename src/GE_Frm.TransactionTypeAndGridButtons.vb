' Drives a journal-entry form's layout and grid buttons from the chosen transaction type. Changing
' the type reshapes the debit grid columns, the guidance labels and the DrAccount/CrAccount codes.
' In edit mode it also resets the check, invoice and due-date inputs. CurrentTransType remembers
' the last applied type so a later change can be detected and, if rows exist, confirmed before
' both grids are emptied. The delete and clear buttons edit rows and then call Calculate, and the
' plug buttons read the totals that call leaves to fill the difference into one amount cell. The
' Edit button first looks up, in the database, the fiscal year containing the transaction date,
' and calls Edit only when that year is not Locked.
Imports ADODB
Imports Microsoft.Office.Interop
Imports System
Imports System.Math
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every type selection. Outside edit mode only the labels and grid column layout
    ''' change; in edit mode the account codes and header inputs are reset too.
    ''' </summary>
    Private Sub TransactionType_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransactionType_Cbx.SelectedIndexChanged

        ' Errors are skipped line by line, so a failing step still lets the rest of the layout be
        ' applied.
        On Error Resume Next

        If EditMode = True Then
            ' The prompt only appears when either grid holds more than one row and the chosen type
            ' differs from the last applied one.
            If Dr_Entry.RowCount > 1 Or Cr_Entry.RowCount > 1 Then
                If CurrentTransType <> TransactionType_Cbx.SelectedItem.ToString() Then

                    If MsgBox("Changing the transaction type will clear all accounts enterred already in the grids! Are you sure you want to proceed?" _
                           & vbNewLine & "Click yes to clear the grids and change the transaction type or click no/cancel to continue with the current entry.", MsgBoxStyle.YesNoCancel, Me.Text) = vbYes Then

                        ' Yes empties both grids before the new layout is applied, since existing
                        ' lines were entered under the old type's accounts.
                        Dr_Entry.ClearSelection()
                        Dr_Entry.Rows.Clear()
                        Cr_Entry.ClearSelection()
                        Cr_Entry.Rows.Clear()
                    Else
                        ' No or Cancel puts the combo back on the previous type, and leaving here
                        ' keeps CurrentTransType unchanged.
                        TransactionType_Cbx.Text = CurrentTransType
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Each branch follows one pattern: types that hide Tax, Total and AutoCalculateAmt widen
        ' Desc to 360, while types that show them narrow it to 195 so the grid width stays
        ' balanced.
        If TransactionType_Cbx.Text = "Depreciation" Then
            TransTypeInfo_Lbl.Text = "Depreciationb of fixed assets"
            CrAccount_Lbl.Text = "Accumulated Depreciation"
            DrAccount_Lbl.Text = "Depreciation Expenses"
            Tax.Visible = False
            Total.Visible = False
            AutoCalculateAmt.Visible = False
            Desc.Width = 360
            ' In edit mode the DrAccount and CrAccount codes are set for the type. Check number,
            ' invoice number and both due-date pickers are locked, reset to Today and blanked;
            ' only types that take a check or an invoice reopen those inputs.
            If EditMode = True Then
                DrAccount = "Dep"
                CrAccount = "Acc Dep"
                CheckNo_Txt.ReadOnly = True
                CheckNo_Txt.BackColor = Color.WhiteSmoke
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = False
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If
        ElseIf TransactionType_Cbx.Text = "Wages Payable" Then
            TransTypeInfo_Lbl.Text = "Recording of due Wages and salaries"
            CrAccount_Lbl.Text = "Wages Payable/Taxes Payable"
            DrAccount_Lbl.Text = "Salaries And Wages, Employee Benefits, etc.."
            Tax.Visible = False
            Total.Visible = False
            AutoCalculateAmt.Visible = False
            Desc.Width = 360
            If EditMode = True Then
                DrAccount = "Wages"
                CrAccount = "Payable"
                CheckNo_Txt.ReadOnly = True
                CheckNo_Txt.BackColor = Color.WhiteSmoke
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = False
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If

        ElseIf TransactionType_Cbx.Text = "Income Tax" Then
            TransTypeInfo_Lbl.Text = "Recording of Income Taxes Payable to the Government"
            CrAccount_Lbl.Text = "Withholding Taxes Payable"
            DrAccount_Lbl.Text = "Income Tax"
            Tax.Visible = False
            Total.Visible = False
            AutoCalculateAmt.Visible = False
            Desc.Width = 360
            If EditMode = True Then
                DrAccount = "Tax"
                CrAccount = "Taxes Payable"
                CheckNo_Txt.ReadOnly = True
                CheckNo_Txt.BackColor = Color.WhiteSmoke
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = False
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If
        ElseIf TransactionType_Cbx.Text = "Accruals/Payables" Then
            Tax.Visible = True
            Total.Visible = True
            AutoCalculateAmt.Visible = True
            Desc.Width = 195
            TransTypeInfo_Lbl.Text = "Expense related to current period but will be paid in future periods"
            CrAccount_Lbl.Text = "Accrued Liabilies/Payable Account"
            DrAccount_Lbl.Text = "Expenses"
            If EditMode = True Then
                CrAccount = "Payable"
                DrAccount = "Expense"
                CheckNo_Txt.ReadOnly = True
                CheckNo_Txt.BackColor = Color.WhiteSmoke
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = False
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If

        ElseIf TransactionType_Cbx.Text = "Vendor Invoice" Then 'expense, inventory or fixed assets
            Tax.Visible = True
            Total.Visible = True
            AutoCalculateAmt.Visible = True
            Desc.Width = 195
            TransTypeInfo_Lbl.Text = "Invoice received from a vendor related to a service cost, expense or purchase of an asset"
            CrAccount_Lbl.Text = "Vendor"
            DrAccount_Lbl.Text = "Cost or Expense or Asset Account, and Tax (if applicable)"
            If EditMode Then
                CrAccount = "Vendor"
                DrAccount = ""
                CheckNo_Txt.ReadOnly = True
                CheckNo_Txt.BackColor = Color.WhiteSmoke
                InvoiceNo_Txt.ReadOnly = False
                InvoiceNo_Txt.BackColor = Color.White
                PaymentDueDate_Dtp.Enabled = False
                InvoiceDueDate_Dtp.Enabled = True
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If
        ElseIf TransactionType_Cbx.Text = "Prepaid Expenses" Then
            Tax.Visible = True
            Total.Visible = True
            AutoCalculateAmt.Visible = True
            Desc.Width = 195
            CrAccount_Lbl.Text = "Cash Account"
            DrAccount_Lbl.Text = "Prepaid Expense"
            TransTypeInfo_Lbl.Text = "Expenses paid this period but they relate to future period(s)"
            ' Cash-paid types open the check number and payment due date instead of the invoice
            ' fields.
            If EditMode = True Then
                CrAccount = "Cash"
                DrAccount = "Prepaid"
                CheckNo_Txt.ReadOnly = False
                CheckNo_Txt.BackColor = Color.White
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = True
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If
        ElseIf TransactionType_Cbx.Text = "Expenses Payment" Then
            Tax.Visible = True
            Total.Visible = True
            AutoCalculateAmt.Visible = True
            Desc.Width = 195
            CrAccount_Lbl.Text = "Cash Account"
            DrAccount_Lbl.Text = "Expense Accounts"
            TransTypeInfo_Lbl.Text = "Expenses paid related to current period (example: Petty Cash, phone bills, utility bills, etc..)"
            If EditMode = True Then
                CrAccount = "Cash"
                DrAccount = "Expense"
                CheckNo_Txt.ReadOnly = False
                CheckNo_Txt.BackColor = Color.White
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = True
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If
        ElseIf TransactionType_Cbx.Text = "Expenses Paid by Shareholders" Then
            Tax.Visible = True
            Total.Visible = True
            AutoCalculateAmt.Visible = True
            Desc.Width = 195
            CrAccount_Lbl.Text = "Dues to Shareholder(s)"
            DrAccount_Lbl.Text = "Expense Accounts"
            TransTypeInfo_Lbl.Text = "Expenses paid by shareholder(s)"
            If EditMode = True Then
                CrAccount = "S.H."
                DrAccount = "Expense"
                CheckNo_Txt.ReadOnly = False
                CheckNo_Txt.BackColor = Color.White
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = True
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If
        ElseIf TransactionType_Cbx.Text = "Payment to Vendor" Then
            Tax.Visible = False
            Total.Visible = False
            AutoCalculateAmt.Visible = False
            Desc.Width = 360
            CrAccount_Lbl.Text = "Cash Account"
            DrAccount_Lbl.Text = "Vendor"
            TransTypeInfo_Lbl.Text = "Payment of an outstanding invoice to a vendor"
            If EditMode = True Then
                CrAccount = "Cash"
                DrAccount = "Vendor"
                CheckNo_Txt.ReadOnly = False
                CheckNo_Txt.BackColor = Color.White
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = True
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If
        ElseIf TransactionType_Cbx.Text = "Other Payments" Then
            Tax.Visible = False
            Total.Visible = False
            AutoCalculateAmt.Visible = False
            Desc.Width = 360
            CrAccount_Lbl.Text = "Cash Account"
            TransTypeInfo_Lbl.Text = ""
            ' Here the debit label is blanked only in edit mode, so outside edit mode it keeps
            ' whatever the previous type set.
            If EditMode = True Then
                CrAccount = "Cash"
                DrAccount = ""
                DrAccount_Lbl.Text = ""
                TransTypeInfo_Lbl.Text = ""
                CheckNo_Txt.ReadOnly = False
                CheckNo_Txt.BackColor = Color.White
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = True
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If
        Else
            Tax.Visible = False
            Total.Visible = False
            AutoCalculateAmt.Visible = False
            Desc.Width = 360
            CrAccount_Lbl.Text = ""
            DrAccount_Lbl.Text = ""
            TransTypeInfo_Lbl.Text = ""
            If EditMode = True Then
                CrAccount = ""
                DrAccount = ""
                CheckNo_Txt.ReadOnly = True
                CheckNo_Txt.BackColor = Color.WhiteSmoke
                InvoiceNo_Txt.ReadOnly = True
                InvoiceNo_Txt.BackColor = Color.WhiteSmoke
                PaymentDueDate_Dtp.Enabled = False
                InvoiceDueDate_Dtp.Enabled = False
                PaymentDueDate_Dtp.Value = Today
                InvoiceDueDate_Dtp.Value = Today
                CheckNo_Txt.Text = "" : InvoiceNo_Txt.Text = ""
            End If
        End If
        ' Stored last so the next change compares against the type whose layout is now on screen.
        CurrentTransType = TransactionType_Cbx.Text
    End Sub

    ''' <summary>
    ''' Removes the selected credit line, or empties the last row in place when that row is current,
    ''' then recalculates totals.
    ''' </summary>
    Private Sub DeleteCrRow_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteCrRow_Btm.Click

        On Error Resume Next

        ' With a single row left, the whole row collection is cleared rather than removing by
        ' index.
        If Cr_Entry.RowCount = 1 Then
            Cr_Entry.Rows.Clear()
            Exit Sub
        End If

        ' Rows above the last one are removed outright; CancelEdit discards any pending cell edit
        ' before the row goes.
        If Cr_Entry.CurrentRow.Index < (Cr_Entry.RowCount - 1) Then
            If (Not Cr_Entry.CurrentRow Is Nothing) Then
                Cr_Entry.CancelEdit()
                Cr_Entry.Rows.RemoveAt(Cr_Entry.CurrentRow.Index)

                NewInfo = "Row Deleted" : Main_Frm.InfoTimer.Enabled = True : Main_Frm.ToolStripStatusLabel.Text = NewInfo : InfoAll = Main_Frm.ToolStripStatusLabel.Text
            End If
        Else
            ' The last row is kept, but its first five cells are set to Nothing, so its entries
            ' disappear without removing the row.
            Cr_Entry(0, Cr_Entry.RowCount - 1).Value = Nothing
            Cr_Entry(1, Cr_Entry.RowCount - 1).Value = Nothing
            Cr_Entry(2, Cr_Entry.RowCount - 1).Value = Nothing
            Cr_Entry(3, Cr_Entry.RowCount - 1).Value = Nothing
            Cr_Entry(4, Cr_Entry.RowCount - 1).Value = Nothing
        End If
        ' Totals are recalculated after any change so the plug buttons work from the current grid.
        Calculate()
    End Sub

    ''' <summary>
    ''' Empties the credit grid and disables its row buttons until the grid is used again.
    ''' </summary>
    Private Sub ClearCrGrid_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearCrGrid_Btm.Click
        On Error Resume Next
        Cr_Entry.ClearSelection()
        Cr_Entry.Rows.Clear()
        ' DeleteCrRow_Btm comes back on through Cr_Entry_RowEnter when a credit row is next
        ' entered.
        ClearCrGrid_Btm.Enabled = False
        DeleteCrRow_Btm.Enabled = False
        PLugCrDiff_Btm.Enabled = False
        SelectCrAcc_Btm.Enabled = False
        NewInfo = "Grid Cleared" : Main_Frm.InfoTimer.Enabled = True : Main_Frm.ToolStripStatusLabel.Text = NewInfo : InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Calculate()
        ' Focus moves to Focus_Txt so no grid cell stays active after the clear.
        Focus_Txt.Focus()
    End Sub

    ''' <summary>
    ''' Re-enables row deletion whenever a debit row gains focus, undoing the disable done by the
    ''' clear button.
    ''' </summary>
    Private Sub Dr_Entry_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dr_Entry.RowEnter
        DeleteDrRow_Btm.Enabled = True
    End Sub

    Private Sub Cr_Entry_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Cr_Entry.RowEnter
        DeleteCrRow_Btm.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the difference between the totals into the first credit line that qualifies. A line
    ''' qualifies when it has an account, a numeric second column and a zero amount.
    ''' </summary>
    Private Sub PLugCrDiff_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PLugCrDiff_Btm.Click

        On Error Resume Next

        ' If the cursor sits in the amount column, that amount is zeroed first so its own value
        ' drops out of the difference before Calculate runs.
        If Cr_Entry.CurrentCell.ColumnIndex = 3 Then
            Cr_Entry.CurrentCell.Value = 0
        End If

        Calculate()

        Dim AbsAmtsDff As Decimal

        For LineNo As Integer = 0 To Cr_Entry.RowCount - 1
            ' Rows qualify only when column 0 is non-empty, column 1 is numeric and the amount in
            ' column 3 is zero, so existing amounts are not overwritten.
            If Cr_Entry(0, LineNo).Value <> "" And IsNumeric(Cr_Entry(1, LineNo).Value) And Cr_Entry(3, LineNo).Value = 0 Then
                ' Example: TotalAmounts -150 and TotalDr 1000 give a difference of 150, which does
                ' not exceed 1000, so the first qualifying row gets 150. TotalAmounts 1200 with
                ' TotalDr 1000 shows the message instead.
                AbsAmtsDff = Math.Abs(TotalAmounts)

                If AbsAmtsDff > TotalDr Then
                    ' The loop does not stop here, so each further qualifying row sets the same
                    ' message again.
                    NewInfo = "Invalid request. Total Debit amounts is bigger than Total Credit amounts!" : Main_Frm.InfoTimer.Enabled = True : Main_Frm.ToolStripStatusLabel.Text = NewInfo
                ElseIf AbsAmtsDff <> 0 Then
                    ' The value is written, then the cell is marked dirty and committed so the
                    ' grid takes the plug as an edit.
                    Cr_Entry(3, LineNo).Value = AbsAmtsDff
                    Cr_Entry(3, LineNo).Selected = True
                    Cr_Entry.NotifyCurrentCellDirty(True)
                    Cr_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    Cr_Entry.NotifyCurrentCellDirty(True)
                    ' Only one row receives the plug, and a zero difference leaves every row
                    ' untouched.
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works like the credit clear, except any pending debit cell edit is cancelled before the rows
    ''' are removed.
    ''' </summary>
    Private Sub ClearDrGrid_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearDrGrid_Btm.Click
        On Error Resume Next
        Dr_Entry.ClearSelection()
        Dr_Entry.CancelEdit()
        Dr_Entry.Rows.Clear()
        ClearDrGrid_Btm.Enabled = False
        DeleteDrRow_Btm.Enabled = False
        PLugDrDiff_Btm.Enabled = False
        SelectDrAcc_Btm.Enabled = False
        NewInfo = "Grid Cleared" : Main_Frm.InfoTimer.Enabled = True : Main_Frm.ToolStripStatusLabel.Text = NewInfo : InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Calculate()
        Focus_Txt.Focus()
    End Sub

    ''' <summary>
    ''' Tints the info panel WhiteSmoke while no creation date is shown and Snow once one is.
    ''' </summary>
    Private Sub DateCreated_Lbl_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateCreated_Lbl.TextChanged
        If DateCreated_Lbl.Text = "" Then
            Info_Pnl.BackColor = Color.WhiteSmoke
        Else
            Info_Pnl.BackColor = Color.Snow
        End If
    End Sub


    ''' <summary>
    ''' Each toolbar button's Enabled change calls ActivateMainMenu; these handlers differ only in
    ''' which button they listen to.
    ''' </summary>
    Private Sub New_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub
    Private Sub Edit_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub
    Private Sub Copy_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copy_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub
    Private Sub Reverse_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ActivateMainMenu()
    End Sub
    Private Sub Validate_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Validate_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub
    Private Sub Delete_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub
    Private Sub Save_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub
    Private Sub Cancel_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub

    ''' <summary>
    ''' Guards editing behind the fiscal-year status: the year whose date range holds the
    ''' transaction date must not be Locked.
    ''' </summary>
    Private Sub Edit_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_Btm.Click
        ' Any failure while opening or reading the database jumps to FiscalYearCheckFailed, so
        ' Edit is not called when the check cannot finish.
        On Error GoTo FiscalYearCheckFailed

        Dim Connection As New ADODB.Connection
        Dim Command As New ADODB.Command
        Dim RecordSet As New ADODB.Recordset
        Dim Sql As String

        Sql = "select * from FiscalYears"

        ' The database file is found by joining GlobalSubs.FolderPath and DBFileName.
        Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Connection.Open()

        ' A static cursor is used because the loop below relies on RecordCount; a forward-only ADO
        ' cursor reports -1 there.
        RecordSet.Open(Sql, Connection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' With no fiscal years stored, no year can be locked, so editing proceeds.
        If RecordSet.RecordCount > 0 Then
            RecordSet.MoveFirst()

            For Index As Integer = 0 To RecordSet.RecordCount - 1 Step +1

                ' Both date bounds are inclusive, so a transaction dated exactly on FirstDayinFY or
                ' LastDayinFY belongs to that fiscal year.
                If TransDate_Dtp.Value >= RecordSet.Fields("FirstDayinFY").Value And TransDate_Dtp.Value <= RecordSet.Fields("LastDayinFY").Value Then
                    ' Only the first year whose range matches is checked, since Exit For follows
                    ' whether or not it is locked. A date outside every stored year falls through
                    ' and editing proceeds.
                    If RecordSet.Fields("Status").Value = "Locked" Then
                        MsgBox("This Transaction can not be edited because Fiscal Year: " + FiscalYear + " is already closed!", MsgBoxStyle.Critical, Me.Text)
                        ' The recordset and connection are closed here because this exit path
                        ' bypasses both the normal close and the error handler.
                        TransDate_Dtp.Focus() : RecordSet.Close() : Connection.Close()
                        Exit Sub
                    End If
                    Exit For
                End If
                RecordSet.MoveNext()
            Next
        End If
100:
        RecordSet.Close() : Connection.Close()

        ' Error trapping is switched to resume-next before Edit, so a failure inside it does not
        ' jump back and report a fiscal-year error.
        On Error Resume Next
        Edit()
        Exit Sub
FiscalYearCheckFailed:
        ' State is tested as a bit mask against adStateOpen so only open objects are closed.
        ' Closing an already closed ADO object would raise another error inside the handler.
        If (RecordSet.State And ObjectStateEnum.adStateOpen) <> 0 Then RecordSet.Close()
        If (Connection.State And ObjectStateEnum.adStateOpen) <> 0 Then Connection.Close()
        ' Err.Description is appended so the user sees why the check failed.
        MsgBox("The fiscal year status could not be checked, so this transaction can not be edited now." & vbNewLine & Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Fills the difference between the totals into the current debit row, writing it into both
    ''' amount columns 3 and 6.
    ''' </summary>
    Private Sub PLugDrDiff_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PLugDrDiff_Btm.Click

        On Error Resume Next

        ' Zeroing the current amount in column 3 or 6 first removes it from the difference
        ' Calculate computes.
        If Dr_Entry.CurrentCell.ColumnIndex = 3 Or Dr_Entry.CurrentCell.ColumnIndex = 6 Then
            Dr_Entry.CurrentCell.Value = 0
        End If


        Calculate()
        ' Only a current row with both of its first two columns filled receives the plug.
        If Dr_Entry(0, Dr_Entry.CurrentCell.RowIndex).Value <> "" And Dr_Entry(1, Dr_Entry.CurrentCell.RowIndex).Value <> "" Then

            Dim AbsAmtsDff As Decimal
            AbsAmtsDff = Math.Abs(TotalAmounts)

            ' Example: TotalAmounts 80 with TotalCr 500 writes 80 into columns 6 and 3 of the
            ' current row. TotalAmounts 600 with TotalCr 500 only shows the message.
            If AbsAmtsDff > TotalCr Then
                NewInfo = "Invalid request. Total Credit amounts is bigger than Total Debit amounts!" : Main_Frm.InfoTimer.Enabled = True : Main_Frm.ToolStripStatusLabel.Text = NewInfo

            ElseIf AbsAmtsDff <> 0 Then
                Dr_Entry(6, Dr_Entry.CurrentCell.RowIndex).Value = AbsAmtsDff
                Dr_Entry(3, Dr_Entry.CurrentCell.RowIndex).Value = AbsAmtsDff
                ' The selected cell follows the visible layout: column 6 when the Total column is
                ' shown, column 3 otherwise.
                If Total.Visible = True Then
                    Dr_Entry(6, Dr_Entry.CurrentCell.RowIndex).Selected = True
                Else
                    Dr_Entry(3, Dr_Entry.CurrentCell.RowIndex).Selected = True
                End If
                Dr_Entry.NotifyCurrentCellDirty(True)
                Dr_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End If
    End Sub

End Class
