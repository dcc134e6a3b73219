' Handles the entry form's Cancel, Info and Copy actions. Cancel goes on to CancelDone only after
' the user answers Yes. Info shows or hides the information panel on each click. Copy first
' refreshes the shared DBConnected flag through DBCheckCommunicated. It then keeps the displayed
' transaction type, description and grid rows, but blanks the identity and audit fields and sets
' EditMode and Origin. Finally it picks default DrAccount and CrAccount values and editable
' reference fields from the transaction type, and restyles both grids for input.
Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

#Region " General Entry "

    Private Sub Cancel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click

        ' With YesNoCancel, only Yes continues; No, Cancel or closing the box all return without
        ' touching the entry.
        If MsgBox("Are you sure you want to cancel this entry?", MsgBoxStyle.YesNoCancel, Me.Text) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        CancelDone()

    End Sub

    Private Sub Info_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Info_Btm.Click

        If Info_Pnl.Visible = True Then
            Info_Pnl.Visible = False
        Else
            Info_Pnl.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Turns the currently displayed transaction into an editable copy. Grid rows and the
    ''' description are not cleared, so they carry over; only the ID, number, fiscal year and audit
    ''' labels are reset.
    ''' </summary>
    Sub Copy()
        ' Any runtime error jumps to Err, shows a generic message and leaves the controls in
        ' whatever partly updated state they had reached.
        On Error GoTo Err

        Call DBCheckCommunicated()
        ' When the database check fails, the form is disposed and Copy returns at once, so callers
        ' must not use the form after this path.
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If

        ' Both values are set before any control changes, so they are already in place if a later
        ' step raises an error.
        EditMode = True
        Origin = "Copied"

        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""
        TransactionType_Cbx.Enabled = True
        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        FiscalYear_Cbx.Enabled = False
        FiscalYear_Cbx.SelectedItem = Nothing

        TransNo_Txt.Enabled = False
        TransDate_Dtp.Enabled = True
        FiscalYear_Cbx.Enabled = False
        TransNavigation_Pnl.Enabled = False
        FindTrans_Btm.Enabled = False

        TransDesc_Txt.ReadOnly = False
        TransDesc_Txt.Focus()

        ' Only Validate, Save and Cancel stay usable. This blocks New, Edit, Delete or another
        ' Copy while the copied entry is still pending.
        New_Btm.Enabled = False
        Validate_Btm.Enabled = True
        Save_Btm.Enabled = True
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Copy_Btm.Enabled = False

        TransDesc_Txt.BackColor = Color.White
        ' The copy takes today's date rather than the source transaction's date.
        TransDate_Dtp.Value = Today
        TransDate_Dtp.Focus()

        ' The exact text of the type selects the defaults. For example, "Vendor Invoice" unlocks
        ' the invoice number and invoice due date and leaves DrAccount empty. The payment types
        ' unlock the check number and payment due date. Any unlisted text falls to the final Else,
        ' which clears both accounts and locks every reference field.
        If TransactionType_Cbx.Text = "Depreciation" Then

            DrAccount = "Dep"
            CrAccount = "Acc Dep"

            CheckNo_Txt.ReadOnly = True
            CheckNo_Txt.BackColor = Color.WhiteSmoke

            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = False
            InvoiceDueDate_Dtp.Enabled = False

        ElseIf TransactionType_Cbx.Text = "Wages Payable" Then
            DrAccount = "Wages"
            CrAccount = "Payable"

            CheckNo_Txt.ReadOnly = True
            CheckNo_Txt.BackColor = Color.WhiteSmoke


            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = False
            InvoiceDueDate_Dtp.Enabled = False

        ElseIf TransactionType_Cbx.Text = "Income Tax" Then
            DrAccount = "Tax"
            CrAccount = "Taxes Payable"

            CheckNo_Txt.ReadOnly = True
            CheckNo_Txt.BackColor = Color.WhiteSmoke


            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = False
            InvoiceDueDate_Dtp.Enabled = False

        ElseIf TransactionType_Cbx.Text = "Accruals/Payables" Then
            CrAccount = "Payable"
            DrAccount = "Expense"

            CheckNo_Txt.ReadOnly = True
            CheckNo_Txt.BackColor = Color.WhiteSmoke


            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = False
            InvoiceDueDate_Dtp.Enabled = False

        ElseIf TransactionType_Cbx.Text = "Vendor Invoice" Then
            CrAccount = "Vendor"
            DrAccount = ""

            CheckNo_Txt.ReadOnly = True
            CheckNo_Txt.BackColor = Color.WhiteSmoke

            InvoiceNo_Txt.ReadOnly = False
            InvoiceNo_Txt.BackColor = Color.White

            PaymentDueDate_Dtp.Enabled = False
            InvoiceDueDate_Dtp.Enabled = True

        ElseIf TransactionType_Cbx.Text = "Prepaid Expenses" Then
            CrAccount = "Cash"
            DrAccount = "Prepaid"

            CheckNo_Txt.ReadOnly = False
            CheckNo_Txt.BackColor = Color.White

            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = True
            InvoiceDueDate_Dtp.Enabled = False

        ElseIf TransactionType_Cbx.Text = "Expenses Payment" Then
            CrAccount = "Cash"
            DrAccount = "Expense"

            CheckNo_Txt.ReadOnly = False
            CheckNo_Txt.BackColor = Color.White

            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = True
            InvoiceDueDate_Dtp.Enabled = False

        ElseIf TransactionType_Cbx.Text = "Expenses Paid by Shareholders" Then
            CrAccount = "S.H."
            DrAccount = "Expense"

            CheckNo_Txt.ReadOnly = False
            CheckNo_Txt.BackColor = Color.White

            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = True
            InvoiceDueDate_Dtp.Enabled = False

        ElseIf TransactionType_Cbx.Text = "Payment to Vendor" Then
            CrAccount = "Cash"
            DrAccount = "Vendor"

            CheckNo_Txt.ReadOnly = False
            CheckNo_Txt.BackColor = Color.White

            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = True
            InvoiceDueDate_Dtp.Enabled = False

        ElseIf TransactionType_Cbx.Text = "Other Payments" Then
            CrAccount = "Cash"
            DrAccount = ""

            ' This is the only branch that also blanks the debit account label and the type
            ' information label.
            DrAccount_Lbl.Text = ""
            TransTypeInfo_Lbl.Text = ""


            CheckNo_Txt.ReadOnly = False
            CheckNo_Txt.BackColor = Color.White

            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = True
            InvoiceDueDate_Dtp.Enabled = False
        Else
            CrAccount = ""
            DrAccount = ""

            CheckNo_Txt.ReadOnly = True
            CheckNo_Txt.BackColor = Color.WhiteSmoke

            InvoiceNo_Txt.ReadOnly = True
            InvoiceNo_Txt.BackColor = Color.WhiteSmoke

            PaymentDueDate_Dtp.Enabled = False
            InvoiceDueDate_Dtp.Enabled = False
        End If

        ' Header font for every column of both grids: regular weight, 8.25 points.
        Dim bold As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        'DEBIT
        GridCtr_Pnl.Enabled = True
        ' AllowUserToAddRows adds the grid's new-row placeholder, which RowCount then includes, so
        ' the loop below also whitens that row.
        GridCtr2_Pnl.Enabled = True
        Dr_Entry.AllowUserToAddRows = True
        Dr_Entry.ReadOnly = False
        Dr_Entry.GridColor = Color.DodgerBlue
        Dr_Entry.BackgroundColor = Color.White
        Dr_Entry.DefaultCellStyle.BackColor = Color.White
        Dr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White

        Dim i, j As Integer
        ' Cell-level styles override the grid defaults, so each existing cell is reset to white on
        ' its own. A grid with 3 rows and 4 columns gets 12 assignments.
        For i = 0 To Dr_Entry.RowCount - 1
            For j = 0 To Dr_Entry.Columns.Count - 1
                Dr_Entry(j, i).Style.BackColor = Color.White
            Next
        Next

        ' col has no declared type and the collection is non-generic, so it is an Object. The
        ' header-style calls are therefore bound at run time, which is why their casing does not
        ' matter.
        For Each col In Dr_Entry.Columns
            col.headercell.style.backcolor = Color.CadetBlue
            col.HeaderCell.Style.Font = bold
            col.HeaderCell.style.forecolor = Color.White
        Next

        ' Clears any highlighted cells so that nothing in the copied grid appears selected.
        If Not Dr_Entry.CurrentCell Is Nothing Then
            Dr_Entry.ClearSelection()
        End If

        'CREDIT
        Cr_Entry.AllowUserToAddRows = True
        ' The credit grid gets the same editable styling and header treatment as the debit grid.
        Cr_Entry.ReadOnly = False
        Cr_Entry.GridColor = Color.DodgerBlue
        Cr_Entry.BackgroundColor = Color.White
        Cr_Entry.DefaultCellStyle.BackColor = Color.White
        Cr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White

        Dim a, b As Integer
        For a = 0 To Cr_Entry.RowCount - 1
            For b = 0 To Cr_Entry.Columns.Count - 1
                Cr_Entry(b, a).Style.BackColor = Color.White
            Next
        Next

        For Each col In Cr_Entry.Columns
            col.headercell.style.backcolor = Color.CadetBlue
            col.HeaderCell.Style.Font = bold
            col.HeaderCell.style.forecolor = Color.White
        Next

        If Not Cr_Entry.CurrentCell Is Nothing Then
            Cr_Entry.ClearSelection()
        End If

        ' Focus is set again after the grid changes, so the date picker ends up focused instead of
        ' the description box.
        TransDate_Dtp.Focus()

        Exit Sub
' Only reports the failure; nothing done before the error is undone.
Err:    MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
    End Sub
#End Region

End Class
