' Loads a stored sales order into the invoice entry screen, resets the screen for a new invoice,
' proposes the next invoice number, filters keys typed into the transaction number box, and keeps
' grid alignment and totals in step. FindSO reads the SO header row, then its SO_Details lines
' ordered by Line_Index into DG_Entry, and shows the header's InvSubtotal, InvTax and InvTotal as
' currency. CreateNew checks the database link and fiscal year settings before clearing and
' enabling the controls, and calls GetInvoiceNo when AutoOrderNo is set. EditMode, set by
' CreateNew, decides whether leaving the tax box runs Calculations.
Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    Sub FindSO()
        ' Any runtime error jumps to ErrorCatch, which checks the database link and either
        ' disposes the form or shows a generic message.
        On Error GoTo ErrorCatch

        Dim SOConn As New ADODB.Connection
        Dim SODetConn As New ADODB.Connection
        Dim SOCommand As New ADODB.Recordset
        Dim SODetCommand As New ADODB.Recordset
        Dim queryString, querySO As String

        ' Single quotes in the typed ID are doubled so the value stays inside the SQL literal,
        ' e.g. O'Neil becomes O''Neil.
        querySO = "select * from SO where SO.Trans_ID ='" & Replace(SalesOrder_Txt.Text, "'", "''") & "'"

        SOConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
        SOConn.Open()
        ' A static cursor is used so RecordCount returns the real row count that the branch below
        ' tests.
        SOCommand.Open(querySO, SOConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If SOCommand.RecordCount > 0 Then
            ' With AllowUserToAddRows on, one grid row is the empty new-row placeholder, so more
            ' than one row means items are already entered.
            If DG_Entry.RowCount > 1 Then
                ' Only Yes continues; No or Cancel clear the order box and leave the grid
                ' untouched.
                If MsgBox("Loading this Sales Order will override your existing Invoice items. Would you like to proceed and upload this Sales Order?", vbYesNoCancel, Me.Text) = vbYes Then
                    GoTo Proceed
                Else
                    SalesOrder_Txt.Text = ""
                    Exit Sub
                End If
            End If
Proceed:
            ' An order already marked Invoiced needs a second confirmation, with the same Yes-only
            ' rule.
            If SOCommand.Fields("Status").Value = "Invoiced" Then
                If MsgBox("This Sales Order was invoiced before. Would you like to proceed and upload this Sales Order?", vbYesNoCancel, Me.Text) = vbYes Then
                    GoTo Reset
                Else
                    SalesOrder_Txt.Text = ""
                    Exit Sub
                End If
            End If
' Transaction fields and the grid are cleared before the header values are copied in, so nothing
' from the earlier entry remains.
Reset:
            TransID_Txt.Text = ""
            TransDesc_Txt.Text = ""
            DG_Entry.Rows.Clear()
            TransDate_Dtp.Value = Today
            TransDesc_Txt.Text = SOCommand.Fields("Trans_Desc").Value
            ' Account IDs from the order row pass through GetAccount and its result becomes the
            ' combo text.
            Customer_Cbx.Text = GetAccount(SOCommand.Fields("CustomerAcc_ID").Value)
            SalesAcc_Cbx.Text = GetAccount(SOCommand.Fields("SalesAcc_ID").Value)
            CustomerID_Txt.Text = SOCommand.Fields("Customer_ID").Value
            Job_Txt.Text = SOCommand.Fields("Job").Value
            Salesperson_Txt.Text = SOCommand.Fields("Salesperson").Value
            PaymentTerms_Txt.Text = SOCommand.Fields("Payment_Terms").Value
            DueDate_Dtp.Value = SOCommand.Fields("Due_Date").Value
            ' The totals come from the stored header, not from the detail lines; they are shown at
            ' the end of the method.
            InvTax = SOCommand.Fields("Tax").Value
            InvSubtotal = SOCommand.Fields("Subtotal").Value
            InvTotal = SOCommand.Fields("Total").Value
            ' Locking customer and order number keeps the header and the lines tied to one order
            ' until CreateNew unlocks them.
            Customer_Cbx.Enabled = False
            SalesOrder_Txt.ReadOnly = True
            TransNo_Txt.ReadOnly = True
        Else
            ' An empty box means no lookup was asked for, so no message is shown.
            If SalesOrder_Txt.Text <> "" Then
                MsgBox("Please enter a valid Sales Order ID!")
                SalesOrder_Txt.Text = ""
                SalesOrder_Txt.Focus()
            End If
            SOCommand.Close()
            SOConn.Close()
            ' Label 100 only drops the grid selection and exits.
            GoTo 100
        End If
        SOCommand.Close()
        SOConn.Close()

        ' The order number is read again from SalesOrder_Txt, which was made read-only above and
        ' so still holds the loaded ID.
        queryString = "select * from SO_Details where SO_Details.Trans_ID ='" & Replace(SalesOrder_Txt.Text, "'", "''") & "' order by SO_Details.Line_Index"

        SODetConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
        SODetConn.Open()
        SODetCommand.Open(queryString, SODetConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If SODetCommand.RecordCount > 0 Then
            SODetCommand.MoveFirst()
            Dim j As Integer
            ' The grid was cleared in Reset, so row j of the recordset lands in grid row j: qty in
            ' column 0, description in 1, unit price in 2, line total in 3.
            For j = 0 To SODetCommand.RecordCount - 1
                DG_Entry.Rows.Add()
                DG_Entry.Item(1, j).Value = SODetCommand.Fields("Item_Desc").Value
                DG_Entry.Item(0, j).Value = SODetCommand.Fields("Qty").Value
                DG_Entry.Item(0, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                DG_Entry.Item(2, j).Value = SODetCommand.Fields("Unit_Price").Value
                DG_Entry.Item(2, j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Entry.Item(3, j).Value = SODetCommand.Fields("Item_Total").Value
                DG_Entry.Item(3, j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                SODetCommand.MoveNext()
            Next
        End If
        SODetCommand.Close()
        SODetConn.Close()
        ' FormatCurrency with -1 digits uses the regional default; the flags add a leading zero,
        ' parentheses for negatives and digit grouping, e.g. -1234.5 shows as ($1,234.50) under US
        ' settings.
        Subtotal_Lbl.Text = FormatCurrency(InvSubtotal, -1, vbTrue, vbTrue, vbTrue)
        Tax_Txt.Text = FormatCurrency(InvTax, -1, vbTrue, vbTrue, vbTrue)
        Total_Lbl.Text = FormatCurrency(InvTotal, -1, vbTrue, vbTrue, vbTrue)
        ' Clearing the current cell leaves no highlighted row after the load.
        If Not DG_Entry.CurrentCell Is Nothing Then
            DG_Entry.CurrentCell.Selected = False
            DG_Entry.CurrentCell = Nothing
        End If
        InvoiceDate_Dtp.Focus()
        Exit Sub
100:
        If Not DG_Entry.CurrentCell Is Nothing Then
            DG_Entry.CurrentCell.Selected = False
            DG_Entry.CurrentCell = Nothing
        End If
        Exit Sub
ErrorCatch:
        ' DBConnected is read after DBCheckCommunicated runs; False closes the form instead of
        ' showing the message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub
    Sub CreateNew()
        ' A failing statement is skipped and the rest of the reset still runs.
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If
        ' Without fiscal year settings the method exits whether or not the user starts setup, so
        ' the form is never reset in that case.
        If FYSet = False Then
            If MsgBox("Fiscal Years settings need to be completed first before posting any entries!" & vbCrLf & vbCrLf & "The setup will take just few seconds. Would you like to start it now?", vbYesNoCancel, Me.Text) = vbYes Then
                ' The clicks open Control_Frm and step through its setup buttons in this order to
                ' reach the fiscal year settings.
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()
            End If
            Exit Sub
        End If
        Reset()
        ' EditMode True lets Tax_Txt_LostFocus recalculate totals.
        EditMode = True
        ToolTip2.SetToolTip(SalesOrder_Txt, "")
        SalesOrder_Txt.ForeColor = Color.Black
        SalesOrder_Txt.Cursor = Cursors.IBeam
        Order_Pnl.BackColor = Color.LightSteelBlue
        FindAccount_Btm.Enabled = True
        FindCustomer_Btm.Enabled = True
        Status_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""
        TransID_Txt.Text = ""
        TransID_Txt.BackColor = Color.WhiteSmoke
        SalesOrder_Txt.Text = ""
        SalesOrder_Txt.ReadOnly = False
        FiscalYear_Cbx.Text = ""
        FiscalYear_Cbx.Enabled = False
        FiscalYear_Cbx.BackColor = Color.WhiteSmoke
        TransNo_Txt.ReadOnly = True
        TransNavigation_Pnl.Enabled = False
        TransDate_Dtp.Enabled = True
        InvoiceDate_Dtp.Enabled = True
        Customer_Cbx.Enabled = True
        FindSO_Btm.Enabled = True
        SalesAcc_Cbx.Enabled = True
        InvoiceNo_Txt.ReadOnly = False
        CustomerID_Txt.ReadOnly = False
        FindTrans_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = False
        TransDesc_Txt.ReadOnly = False
        TaxOverride_Chx.Enabled = True
        New_Btm.Enabled = False
        Validate_Btm.Enabled = True
        ' The same hint is kept in NewInfo and shown in the main form's status bar.
        NewInfo = "Please click on the Validate button after you are done entering all details"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        TransDesc_Txt.BackColor = Color.White
        TransDate_Dtp.Value = Today
        TransDate_Dtp.Focus()
        TransDesc_Txt.Text = ""
        ' Customers are reloaded before the text is cleared so the combo starts with no customer
        ' chosen.
        Populate_Customers()
        Customer_Cbx.Text = ""
        Populate_SalesAcc()
        ' Index 0 needs at least one sales account; if the list is empty the error is skipped by
        ' Resume Next.
        SalesAcc_Cbx.SelectedIndex = 0
        InvoiceDate_Dtp.Value = Today
        InvoiceNo_Txt.Text = ""
        CustomerID_Txt.Text = ""
        Job_Txt.Text = ""
        Salesperson_Txt.Text = ""
        PaymentTerms_Txt.Text = ""
        DueDate_Dtp.Value = Today
        TaxOverride_Chx.Checked = False
        ' Totals are zeroed before formatting so the labels show zero amounts for the new invoice.
        InvSubtotal = 0.0
        InvTax = 0.0
        InvTotal = 0.0
        Subtotal_Lbl.Text = FormatCurrency(InvSubtotal, -1, vbTrue, vbTrue, vbTrue)
        Tax_Txt.Text = FormatCurrency(InvTax, -1, vbTrue, vbTrue, vbTrue)
        Total_Lbl.Text = FormatCurrency(InvTotal, -1, vbTrue, vbTrue, vbTrue)
        SalesOrder_Txt.BackColor = Color.White
        Customer_Cbx.BackColor = Color.White
        SalesAcc_Cbx.BackColor = Color.White
        InvoiceNo_Txt.BackColor = Color.White
        CustomerID_Txt.BackColor = Color.White
        Tax_Txt.BackColor = Color.White
        Item.HeaderCell.Style.BackColor = Color.CadetBlue
        Item.HeaderCell.Style.ForeColor = Color.White
        Desc.HeaderCell.Style.BackColor = Color.CadetBlue
        Desc.HeaderCell.Style.ForeColor = Color.White
        Qty.HeaderCell.Style.BackColor = Color.CadetBlue
        Qty.HeaderCell.Style.ForeColor = Color.White
        UnitPrice.HeaderCell.Style.BackColor = Color.CadetBlue
        UnitPrice.HeaderCell.Style.ForeColor = Color.White
        Total.HeaderCell.Style.BackColor = Color.CadetBlue
        Total.HeaderCell.Style.ForeColor = Color.White
        Job_Txt.ReadOnly = False
        Job_Txt.ReadOnly = False
        Job_Txt.BackColor = Color.White
        Salesperson_Txt.ReadOnly = False
        Salesperson_Txt.BackColor = Color.White
        Salesperson_Txt.ReadOnly = False
        PaymentTerms_Txt.ReadOnly = False
        PaymentTerms_Txt.ReadOnly = False
        PaymentTerms_Txt.BackColor = Color.White
        DueDate_Dtp.Enabled = True
        DueDate_Dtp.BackColor = Color.White
        Job_Lbl.BackColor = Color.CadetBlue
        Job_Lbl.ForeColor = Color.White
        Salesperson_Lbl.BackColor = Color.CadetBlue
        Salesperson_Lbl.ForeColor = Color.White
        PaymentTerms_Lbl.BackColor = Color.CadetBlue
        PaymentTerms_Lbl.ForeColor = Color.White
        DueDate_Lbl.BackColor = Color.CadetBlue
        DueDate_Lbl.ForeColor = Color.White
        ' The grid becomes editable with a new-row placeholder, which is why FindSO treats one row
        ' as empty.
        DG_Entry.AllowUserToAddRows = True
        DG_Entry.ReadOnly = False
        DG_Entry.GridColor = Color.DodgerBlue
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        Dim AmountFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Item.HeaderCell.Style.Font = AmountFont
        UnitPrice.HeaderCell.Style.Font = AmountFont
        Qty.HeaderCell.Style.Font = AmountFont
        Total.HeaderCell.Style.Font = AmountFont
        Desc.HeaderCell.Style.Font = AmountFont
        TransDesc_Txt.Text = ""
        DG_Entry.Rows.Clear()
        TransNo_Txt.Text = ""
        CustomerName_Lbl.Text = ""
        CustomerStreetNo_Lbl.Text = ""
        CustomerCity_Lbl.Text = ""
        CustomerZipCode_Lbl.Text = ""
        CustomerPhoneNo_Lbl.Text = ""
        Populate_SalesAcc()
        ' Only with AutoOrderNo is a next invoice number proposed; otherwise InvoiceNo_Txt stays
        ' empty for manual entry.
        If AutoOrderNo = True Then
            GetInvoiceNo()
        End If
        Customer_Cbx.Focus()
    End Sub
    ''' <summary>
    ''' Proposes the highest stored SI_No plus one, e.g. 1041 gives 1042; with no invoices Max
    ''' returns Null and the box is left as it was. Any exception is swallowed, leaving the box
    ''' unchanged.
    ''' </summary>
    Sub GetInvoiceNo()
        Dim SIConn As New ADODB.Connection
        Dim SICommand As New ADODB.Recordset
        Dim queryString As String
        Dim i, j, k As Integer
        Try
            queryString = "select Max(SI.SI_No) from SI"
            SIConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
            SIConn.Open()
            SICommand.Open(queryString, SIConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If IsDBNull(SICommand.Fields(0).Value) = False Then
                InvoiceNo_Txt.Text = SICommand.Fields(0).Value + 1
            End If
            SICommand.Close()
            SIConn.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Allows digits, Backspace, Enter and Escape and blocks every other key. A 0 is blocked only
    ''' while the whole text starts with 0, not by caret position: empty to 0 is allowed, 0 to 00 is
    ''' blocked, 1 to 10 is allowed.
    ''' </summary>
    Private Sub TransNo_Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TransNo_Txt.KeyPress
        On Error Resume Next
        If Char.IsDigit(e.KeyChar) = False Then
            If e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr Then
                e.Handled = False
            ElseIf e.KeyChar = ChrW(Keys.Escape) Then
                e.Handled = False
            Else
                e.Handled = True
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
    ''' <summary>
    ''' Reapplies column alignment each time a row is entered, so rows the user adds match loaded
    ''' rows: column 0 centred, columns 2 and 3 right-aligned.
    ''' </summary>
    Private Sub DG_Entry_RowEnter(ByVal sender As Object, _
     ByVal e As DataGridViewCellEventArgs) Handles DG_Entry.RowEnter
        ' A row index outside the grid raises an error that is skipped here.
        On Error Resume Next
        DG_Entry.Rows(e.RowIndex).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DG_Entry.Rows(e.RowIndex).Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DG_Entry.Rows(e.RowIndex).Cells(3).Style.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
    ''' <summary>
    ''' Restores the tax label's look when the tax box loses focus and recalculates totals only
    ''' while EditMode is on, so a viewed invoice is not recomputed.
    ''' </summary>
    Private Sub Tax_Txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tax_Txt.LostFocus
        On Error Resume Next
        Dim Amount2Font As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Tax_Lbl.BackColor = Color.Transparent
        Tax_Lbl.Font = Amount2Font
        Tax_Lbl.ForeColor = Color.Black
        If EditMode = True Then
            Calculations()
        End If
    End Sub
End Class
