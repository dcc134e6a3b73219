' Loads a saved sales-order entry into the form, and handles label highlighting and key filtering
' for its fields. FindEntry builds the transaction key from the shared FiscalYear, TransType and
' TransNo values. It then reads the Transactions header, the SO record and the SO_Details lines,
' in that order, into the controls and the DG_Entry grid, and returns focus to TransNo_Txt. Enter
' in TransNo_Txt sets TransNo and runs that lookup, and F2 clicks the matching find button. The
' other handlers colour a field's label on focus, restore it on leave, and limit the keys the tax
' and order-number boxes accept.
Imports ADODB

Partial Public Class SO_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from three queries on one database file. A missing Transactions row stops the
    ''' load and resets the form. A missing SO row clears only the order fields. Missing detail rows
    ''' leave the grid empty. Every exit path ends at SetFocus, unless the error handler runs.
    ''' </summary>
    Sub FindEntry()
        On Error GoTo ErrorHandler
        ' A found entry is always shown read-only; editing has to be switched on again afterwards.
        EditMode = False
        If FiscalYear_Cbx.Text = "" Then
            MsgBox("Please select a Fiscal Year!", , Me.Text)
            Exit Sub
        End If
        TransID_Txt.Text = ""
        TransDesc_Txt.Text = ""
        DG_Entry.Rows.Clear()
        ' For example, FiscalYear "24", TransType "SO" and TransNo 7 give the key "24-SO-7", which
        ' Trans_ID must match exactly.
        TransID = FiscalYear & "-" & TransType & "-" & TransNo
        Dim conn As New Connection
        Dim conn1 As New Connection
        Dim rs As New Recordset
        Dim rs2 As New Recordset
        ' The SQL is built as text, so every single quote in a value is doubled to keep the
        ' literal intact, e.g. O'Neil becomes O''Neil.
        Dim strSQL As String = "select * from Transactions where Transactions.Trans_ID ='" &
                                        Replace(TransID, "'", "''") & "' and Transactions.Type='" & Replace(TransType, "'", "''") & "'"
        conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        conn.Open()
        ' A static cursor is used because the RecordCount checks and the detail loop need a real
        ' row count.
        rs.Open(strSQL, conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs.RecordCount > 0 Then
            Delete_Btm.Enabled = True
            Edit_Btm.Enabled = True
            Copy_Btm.Enabled = True

            rs.MoveFirst()
            TransDate_Dtp.Value = rs.Fields("Trans_Date").Value
            TransID_Txt.Text = rs.Fields("Trans_ID").Value
            FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
            TransDesc_Txt.Text = rs.Fields("Trans_Desc").Value
            TransNo_Txt.Text = rs.Fields("Trans_No").Value
            DateCreated_Lbl.Text = rs.Fields("Date_Created").Value
            If IsDBNull(rs.Fields("Created_By").Value) = False Then
                CreatedBy_Lbl.Text = rs.Fields("Created_By").Value
            Else
                CreatedBy_Lbl.Text = ""
            End If
            If IsDBNull(rs.Fields("Last_Updated").Value) = False Then
                LastUpdated_Lbl.Text = rs.Fields("Last_Updated").Value
            Else
                LastUpdated_Lbl.Text = ""
            End If
        Else
            TransNo_Txt.Text = ""
            Console.Beep()
            NewInfo = "Please enter a valid transaction number!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            ' This branch jumps past the Close calls further down, so the recordset and connection
            ' are closed here first.
            rs.Close()
            conn.Close()
            Reset()
            ' Skips the SO and detail queries and only returns focus to the number box.
            GoTo SetFocus
        End If

        ' The same Connection and Recordset objects are reopened for the SO query below, so both
        ' must be closed before their source or SQL changes.
        rs.Close()
        conn.Close()

        strSQL = "select * from SO where SO.Trans_ID ='" &
                   Replace(TransID, "'", "''") & "'"
        conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        conn.Open()
        rs.Open(strSQL, conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs.RecordCount > 0 Then
            Edit_Btm.Enabled = True
            Copy_Btm.Enabled = True
            Delete_Btm.Enabled = True
            TransID_Txt.Text = rs.Fields("Trans_ID").Value
            TransDate_Dtp.Value = rs.Fields("Trans_Date").Value
            TransDesc_Txt.Text = rs.Fields("Trans_Desc").Value
            ' The stored account IDs are passed through GetAccount before being shown in the two
            ' combo boxes.
            Customer_Cbx.Text = GetAccount(rs.Fields("CustomerAcc_ID").Value)
            SalesAcc_Cbx.Text = GetAccount(rs.Fields("SalesAcc_ID").Value)
            OrderNo_Txt.Text = rs.Fields("SO_No").Value
            OrderDate_Dtp.Text = rs.Fields("SO_Date").Value
            CustomerID_Txt.Text = rs.Fields("Customer_ID").Value
            Job_Txt.Text = rs.Fields("Job").Value
            Salesperson_Txt.Text = rs.Fields("Salesperson").Value
            PaymentTerms_Txt.Text = rs.Fields("Payment_Terms").Value
            DueDate_Dtp.Value = rs.Fields("Due_Date").Value
            ' These three values are kept in the form's shared fields as well as shown, because
            ' the tax-override check and the currency labels below read them.
            InvSubtotal = rs.Fields("Subtotal").Value
            InvTotal = rs.Fields("Total").Value
            InvTax = rs.Fields("Tax").Value
            Status_Lbl.Text = rs.Fields("Status").Value

            ' Compares the stored tax with the tax the current rate would give. Subtotal 200 at a
            ' rate of 8 gives 16, so a stored 16 unchecks the override and a stored 15 checks it.
            ' The test is exact equality, so any fractional difference also counts as an override.
            If InvTax <> InvSubtotal * (InitialSettings.TaxRate / 100) Then
                TaxOverride_Chx.Checked = True
            Else
                TaxOverride_Chx.Checked = False
            End If
        Else
            ' With no SO row, every order and customer field is reset, and the totals are set to 0
            ' so the currency labels below show zero.
            Customer_Cbx.Text = ""
            CustomerName_Lbl.Text = ""
            CustomerStreetNo_Lbl.Text = ""
            CustomerCity_Lbl.Text = ""
            CustomerZipCode_Lbl.Text = ""
            CustomerPhoneNo_Lbl.Text = ""
            SalesAcc_Cbx.SelectedItem = Nothing
            OrderNo_Txt.Text = ""
            OrderDate_Dtp.Value = Today
            DueDate_Dtp.Value = Today
            CustomerID_Txt.Text = ""
            Job_Txt.Text = ""
            Salesperson_Txt.Text = ""
            PaymentTerms_Txt.Text = ""
            Status_Lbl.Text = ""
            InvSubtotal = 0
            InvTotal = 0
            InvTax = 0
            TaxOverride_Chx.Checked = False
        End If

        rs.Close()
        conn.Close()

        ' Ordering by Line_Index puts the grid rows in the same order the lines were stored.
        strSQL = "select * from SO_Details where SO_Details.Trans_ID ='" & Replace(TransID, "'", "''") & "' order by SO_Details.Line_Index"
        conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        conn1.Open()
        rs2.Open(strSQL, conn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If rs2.RecordCount > 0 Then
            rs2.MoveFirst()
            Dim I As Integer
            ' Columns are filled by position: 0 quantity, 1 description, 2 unit price, 3 line
            ' total. Numeric columns are centred or right-aligned for each cell.
            For I = 0 To rs2.RecordCount - 1
                DG_Entry.Rows.Add()
                DG_Entry.Item(1, I).Value = rs2.Fields("Item_Desc").Value
                DG_Entry.Item(0, I).Value = rs2.Fields("Qty").Value
                DG_Entry.Item(0, I).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                DG_Entry.Item(2, I).Value = rs2.Fields("Unit_Price").Value
                DG_Entry.Item(2, I).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Entry.Item(3, I).Value = rs2.Fields("Item_Total").Value
                DG_Entry.Item(3, I).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                rs2.MoveNext()
            Next
        End If

        rs2.Close()
        conn1.Close()

        ' The three TriState.True arguments request a leading zero, parentheses for negatives and
        ' digit grouping. For example, -5 is shown as a negative amount in parentheses rather than
        ' with a minus sign.
        Subtotal_Lbl.Text = FormatCurrency(InvSubtotal, , TriState.True, TriState.True, TriState.True)
        Tax_Txt.Text = FormatCurrency(InvTax, , TriState.True, TriState.True, TriState.True)
        Total_Lbl.Text = FormatCurrency(InvTotal, , TriState.True, TriState.True, TriState.True)

SetFocus:
100:
        ' Removes the grid highlight only when a current cell exists.
        If Not DG_Entry.CurrentCell Is Nothing Then
            DG_Entry.ClearSelection()
        End If
        ' Focus always returns to the number box with its text selected, so the next number typed
        ' replaces the old one.
        TransNo_Txt.Focus()
        TransNo_Txt.SelectAll()
        Exit Sub

ErrorHandler:
        ' Each object is closed only if its State has the open bit set. This handler can be
        ' reached at any point, with none, some or all of these objects open.
        If Not rs Is Nothing AndAlso (rs.State And ObjectStateEnum.adStateOpen) = ObjectStateEnum.adStateOpen Then rs.Close()
        If Not rs2 Is Nothing AndAlso (rs2.State And ObjectStateEnum.adStateOpen) = ObjectStateEnum.adStateOpen Then rs2.Close()
        If Not conn Is Nothing AndAlso (conn.State And ObjectStateEnum.adStateOpen) = ObjectStateEnum.adStateOpen Then conn.Close()
        If Not conn1 Is Nothing AndAlso (conn1.State And ObjectStateEnum.adStateOpen) = ObjectStateEnum.adStateOpen Then conn1.Close()
        ' After DBCheckCommunicated, DBConnected decides between disposing the form and showing a
        ' retry message.
        DBCheckCommunicated()
        If DBConnected = False Then
            MyBase.Dispose()
            System.GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Marks the number label with bold white text on an amber background while the box has focus.
    ''' This is the same highlight the other focus handlers use.
    ''' </summary>
    Private Sub TransNo_Txt_GotFocus(sender As Object, e As System.EventArgs) Handles TransNo_Txt.GotFocus
        On Error Resume Next
        Dim F As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        TransNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        TransNo_Lbl.Font = F
        TransNo_Lbl.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Any exception from the lookup or the button click is caught and discarded here, so the key
    ''' press never raises an error.
    ''' </summary>
    Private Sub TransNo_Txt_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TransNo_Txt.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TransNo_Txt.Text <> "" Then
                    ' Val reads only the leading numeric part, so "12abc" gives 12 and "abc" gives
                    ' 0.
                    TransNo = Val(TransNo_Txt.Text)
                    FindEntry()
                End If
            ElseIf e.KeyCode = Keys.F2 Then
                ' F2 opens the transaction search through the find button's own click handler.
                FindTrans_Btm.PerformClick()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtEdit_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtEdit.KeyDown
        On Error Resume Next
        If DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 1 Then
            If e.KeyCode = Keys.Enter Then
            End If
        End If
    End Sub

    Private Sub ViewTrans_Btm_Click(sender As System.Object, e As System.EventArgs)
        On Error Resume Next
        FindEntry()
    End Sub

    Private Sub Customer_Cbx_GotFocus(sender As Object, e As System.EventArgs) Handles Customer_Cbx.GotFocus
        On Error Resume Next
        Dim F As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        Customer_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        Customer_Lbl.Font = F
        Customer_Lbl.ForeColor = Color.White
    End Sub

    Private Sub Customer_Cbx_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Customer_Cbx.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F2 Then
            ' F2 runs the customer search through the button's click handler.
            FindCustomer_Btm.PerformClick()
        End If
    End Sub

    Private Sub Customer_Cbx_LostFocus(sender As Object, e As System.EventArgs) Handles Customer_Cbx.LostFocus
        On Error Resume Next
        Dim F As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Customer_Lbl.BackColor = Color.Transparent
        Customer_Lbl.Font = F
        Customer_Lbl.ForeColor = Color.Black
        ' In edit mode, a customer change disables Save and enables Validate, so Save is
        ' unavailable until Validate is used.
        If EditMode Then
            Save_Btm.Enabled = False
            Validate_Btm.Enabled = True
        End If

        ' A non-empty customer text triggers GetCustomersInfo; an empty one blanks the customer
        ' detail labels and the customer ID box.
        If Customer_Cbx.Text <> "" Then
            GetCustomersInfo()
        Else
            CustomerName_Lbl.Text = ""
            CustomerStreetNo_Lbl.Text = ""
            CustomerCity_Lbl.Text = ""
            CustomerZipCode_Lbl.Text = ""
            CustomerPhoneNo_Lbl.Text = ""
            CustomerID_Txt.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs the same edit-mode and customer-detail logic as the LostFocus handler, so a pick from
    ''' the list updates the details at once.
    ''' </summary>
    Private Sub Customer_Cbx_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Customer_Cbx.SelectedIndexChanged
        On Error Resume Next
        If EditMode Then
            Save_Btm.Enabled = False
            Validate_Btm.Enabled = True
        End If

        If Customer_Cbx.Text <> "" Then
            GetCustomersInfo()
        Else
            CustomerName_Lbl.Text = ""
            CustomerStreetNo_Lbl.Text = ""
            CustomerCity_Lbl.Text = ""
            CustomerZipCode_Lbl.Text = ""
            CustomerPhoneNo_Lbl.Text = ""
            CustomerID_Txt.Text = ""
        End If
    End Sub

    Private Sub SalesAcc_Cbx_GotFocus(sender As Object, e As System.EventArgs) Handles SalesAcc_Cbx.GotFocus
        On Error Resume Next
        Dim F As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        SalesAcc_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        SalesAcc_Lbl.Font = F
        SalesAcc_Lbl.ForeColor = Color.White
    End Sub

    Private Sub SalesAcc_Cbx_LostFocus(sender As Object, e As System.EventArgs) Handles SalesAcc_Cbx.LostFocus
        On Error Resume Next
        Dim F As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        SalesAcc_Lbl.BackColor = Color.Transparent
        SalesAcc_Lbl.Font = F
        SalesAcc_Lbl.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' One handler serves six text boxes and finds the label to highlight from the sender's Name.
    ''' Labels are highlighted only in edit mode.
    ''' </summary>
    Private Sub Job_Txt_GotFocus(sender As Object, e As System.EventArgs) Handles TransDesc_Txt.GotFocus, OrderNo_Txt.GotFocus, CustomerID_Txt.GotFocus, Job_Txt.GotFocus, Salesperson_Txt.GotFocus, PaymentTerms_Txt.GotFocus
        On Error Resume Next
        Dim Ctrl As Control = sender
        Dim F As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        If EditMode Then
            If Ctrl.Name = "TransDesc_Txt" Then
                TransDesc_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                TransDesc_Lbl.Font = F
                TransDesc_Lbl.ForeColor = Color.White
            ElseIf Ctrl.Name = "OrderNo_Txt" Then
                OrderNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                OrderNo_Lbl.Font = F
                OrderNo_Lbl.ForeColor = Color.White
            ElseIf Ctrl.Name = "CustomerID_Txt" Then
                CustomerID_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustomerID_Lbl.Font = F
                CustomerID_Lbl.ForeColor = Color.White
            ElseIf Ctrl.Name = "Job_Txt" Then
                Job_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                Job_Lbl.Font = F
                Job_Lbl.ForeColor = Color.White
            ElseIf Ctrl.Name = "Salesperson_Txt" Then
                Salesperson_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                Salesperson_Lbl.Font = F
                Salesperson_Lbl.ForeColor = Color.White
            ElseIf Ctrl.Name = "PaymentTerms_Txt" Then
                PaymentTerms_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                PaymentTerms_Lbl.Font = F
                PaymentTerms_Lbl.ForeColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' In edit mode, replaces the currency text with a plain number of the same value and selects
    ''' all of it. Grouping and parentheses are kept; the number of decimals comes from the regional
    ''' settings.
    ''' </summary>
    Private Sub Tax_Txt_GotFocus(sender As Object, e As System.EventArgs) Handles Tax_Txt.GotFocus
        On Error Resume Next
        If EditMode Then
            Dim F As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            Tax_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Tax_Lbl.Font = F
            Tax_Lbl.ForeColor = Color.White
            Tax_Txt.Text = FormatNumber(InvTax, , TriState.True, TriState.True, TriState.True)
            ' Keeping HideSelection off leaves the selected text visibly highlighted.
            Tax_Txt.HideSelection = False
            Tax_Txt.SelectionStart = 0
            Tax_Txt.SelectionLength = Tax_Txt.TextLength
            Tax_Txt.Select()
        End If
    End Sub

    Private Sub Tax_Txt_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Tax_Txt.KeyPress
        On Error Resume Next
        ' Non-digit keys are limited to '-', Backspace, Enter, Escape, and '.' when the box has no
        ' '.' yet. The '-' is accepted at any position and any number of times.
        If Char.IsDigit(e.KeyChar) = False Then
            If e.KeyChar = "-" Then
                e.Handled = False
            ElseIf e.KeyChar = "." Then
                If Tax_Txt.Text.Contains(".") Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            ElseIf e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr Then
                e.Handled = False
            ElseIf e.KeyChar = ChrW(Keys.Escape) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Else
            ' A '0' is refused whenever the text starts with "0" and holds no '.', anywhere in the
            ' box. For example, "05" cannot become "050", and a selected "0" cannot be retyped as "0".
            If e.KeyChar = "0" Then
                If Tax_Txt.Text.StartsWith("0") AndAlso Not Tax_Txt.Text.Contains(".") Then
                    e.Handled = True
                End If
            Else
                e.Handled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only digits, Backspace, Enter and Escape get through, so the order number can be typed only
    ''' as digits.
    ''' </summary>
    Private Sub OrderNo_Txt_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles OrderNo_Txt.KeyPress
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
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Restores labels by the sender's Name, and only in edit mode. Job, salesperson, payment-terms
    ''' and due-date labels go back to CadetBlue with a regular font, and their text colour is left
    ''' as it is. Name branches for controls not in the Handles list are never reached from this
    ''' handler.
    ''' </summary>
    Private Sub Job_Txt_LostFocus(sender As Object, e As System.EventArgs) Handles TransDesc_Txt.LostFocus, OrderNo_Txt.LostFocus, CustomerID_Txt.LostFocus, Job_Txt.LostFocus, Salesperson_Txt.LostFocus, PaymentTerms_Txt.LostFocus, DueDate_Dtp.LostFocus
        On Error Resume Next
        Dim Ctrl As Control = sender
        Dim F As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        If EditMode Then
            If Ctrl.Name = "TransDesc_Txt" Then
                TransDesc_Lbl.BackColor = Color.Transparent
                TransDesc_Lbl.Font = F
                TransDesc_Lbl.ForeColor = Color.Black
            ElseIf Ctrl.Name = "TransID_Txt" Then
                TransNo_Lbl.BackColor = Color.Transparent
                TransNo_Lbl.Font = F
                TransNo_Lbl.ForeColor = Color.Black
            ElseIf Ctrl.Name = "OrderNo_Txt" Then
                OrderNo_Lbl.BackColor = Color.Transparent
                OrderNo_Lbl.Font = F
                OrderNo_Lbl.ForeColor = Color.Black
            ElseIf Ctrl.Name = "CustomerID_Txt" Then
                CustomerID_Lbl.BackColor = Color.Transparent
                CustomerID_Lbl.Font = F
                CustomerID_Lbl.ForeColor = Color.Black
            ElseIf Ctrl.Name = "Tax_Txt" Then
                Tax_Lbl.BackColor = Color.Transparent
                Tax_Lbl.Font = F
                Tax_Lbl.ForeColor = Color.Black
            ElseIf Ctrl.Name = "TransNo_Txt" Then
                TransNo_Lbl.BackColor = Color.Transparent
                TransNo_Lbl.Font = F
                TransNo_Lbl.ForeColor = Color.Black
            ElseIf Ctrl.Name = "Job_Txt" Then
                Job_Lbl.BackColor = Color.CadetBlue
                Job_Lbl.Font = F
            ElseIf Ctrl.Name = "Salesperson_Txt" Then
                Salesperson_Lbl.BackColor = Color.CadetBlue
                Salesperson_Lbl.Font = F
            ElseIf Ctrl.Name = "PaymentTerms_Txt" Then
                PaymentTerms_Lbl.BackColor = Color.CadetBlue
                PaymentTerms_Lbl.Font = F
            ElseIf Ctrl.Name = "DueDate_Dtp" Then
                DueDate_Lbl.BackColor = Color.CadetBlue
                DueDate_Lbl.Font = F
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs whatever the edit mode is. DueDate_Dtp is also handled by Job_Txt_LostFocus, so in edit
    ''' mode both handlers set its label to CadetBlue.
    ''' </summary>
    Private Sub Date_Dtp_LostFocus(sender As Object, e As System.EventArgs) Handles TransDate_Dtp.LostFocus, OrderDate_Dtp.LostFocus, DueDate_Dtp.LostFocus
        On Error Resume Next
        Dim F As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim C As Control = sender
        If C.Name = "TransDate_Dtp" Then
            TransDate_Lbl.BackColor = Color.Transparent
            TransDate_Lbl.Font = F
            TransDate_Lbl.ForeColor = Color.Black
        ElseIf C.Name = "OrderDate_Dtp" Then
            OrderDate_Lbl.BackColor = Color.Transparent
            OrderDate_Lbl.Font = F
            OrderDate_Lbl.ForeColor = Color.Black
        ElseIf C.Name = "DueDate_Dtp" Then
            DueDate_Lbl.BackColor = Color.CadetBlue
            DueDate_Lbl.Font = F
        End If
    End Sub

End Class
