' Loads a saved sales invoice into the form, and manages label highlighting and key filtering for
' its inputs. FindEntry reads three tables in turn: the Transactions header, the SI invoice row
' and the SI_Details lines. It fills the controls and the shared InvSubtotal, InvTax and InvTotal
' fields from them, and only then formats those totals. The GotFocus and LostFocus handlers
' recolour each input's label, and several act only while the shared EditMode flag is set, which
' FindEntry clears. KeyPress handlers limit the tax and invoice-number boxes to numeric input, and
' F2 clicks the matching find button.
Imports ADODB
Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides Main_Frm's status label, the same label FindEntry uses for its not-found message.
    ''' </summary>
    Private Sub Close_Lbl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        On Error Resume Next
        Main_Frm.ToolStripStatusLabel.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the transaction named by the shared FiscalYear, TransType and TransNo fields. Each
    ''' table is opened with a static cursor so that RecordCount holds the real row count; with a
    ''' forward-only cursor ADO reports -1, and the found checks and the detail loop depend on that
    ''' count. Any runtime error jumps to ErrorHandler.
    ''' </summary>
    Sub FindEntry()
        On Error GoTo ErrorHandler
        ' Clearing edit mode first means the EditMode-guarded focus handlers below stop
        ' highlighting labels while a loaded record is shown.
        EditMode = False
        ' Only the combo text is checked here; the ID itself is built from the FiscalYear field,
        ' not from FiscalYear_Cbx.Text.
        If FiscalYear_Cbx.Text = "" Then
            MsgBox("Please select a Fiscal Year!", vbOKOnly, Me.Text)
            Exit Sub
        End If
        TransID_Txt.Text = ""
        TransDesc_Txt.Text = ""
        ' The grid is emptied before loading, so in the detail loop row Ctr is always the row just
        ' added.
        DG_Entry.Rows.Clear()

        ' Example: FiscalYear "FY1", TransType "SI" and TransNo 7 give "FY1-SI-7".
        TransID = FiscalYear & "-" & TransType & "-" & TransNo
        Dim TransConn As New Connection
        Dim DetailsConn As New Connection
        Dim TempTrans As New Recordset
        Dim TempDetails As New Recordset

        ' Single quotes inside the values are doubled, so A'B becomes A''B. The header row must
        ' match both Trans_ID and Type.
        Dim SQL As String = "select * from Transactions where Transactions.Trans_ID ='" & Replace(TransID, "'", "''") & "' and Transactions.Type='" & Replace(TransType, "'", "''") & "'"

        TransConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        TransConn.Open()
        TempTrans.Open(SQL, TransConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' Found: enable editing and deleting and copy the header fields. Created_By and
        ' Last_Updated may be null, so each falls back to an empty label.
        If TempTrans.RecordCount > 0 Then
            Delete_Btm.Enabled = True
            Edit_Btm.Enabled = True
            TempTrans.MoveFirst()
            TransDate_Dtp.Value = TempTrans.Fields("Trans_Date").Value
            TransID_Txt.Text = TempTrans.Fields("Trans_ID").Value
            FiscalYear_Cbx.Text = TempTrans.Fields("Fiscal_Year").Value
            TransDesc_Txt.Text = TempTrans.Fields("Trans_Desc").Value
            TransNo_Txt.Text = TempTrans.Fields("Trans_No").Value
            DateCreated_Lbl.Text = TempTrans.Fields("Date_Created").Value
            If Not IsDBNull(TempTrans.Fields("Created_By").Value) Then
                CreatedBy_Lbl.Text = TempTrans.Fields("Created_By").Value
            Else
                CreatedBy_Lbl.Text = ""
            End If
            If Not IsDBNull(TempTrans.Fields("Last_Updated").Value) Then
                LastUpdated_Lbl.Text = TempTrans.Fields("Last_Updated").Value
            Else
                LastUpdated_Lbl.Text = ""
            End If
        Else
            ' Not found: report through the main form's status label and InfoTimer, close both
            ' objects and call Reset. The jump to label 100 skips the SI and detail reads, but
            ' focus still returns to the number box.
            TransNo_Txt.Text = ""
            Console.Beep()
            NewInfo = "Please enter a valid transaction number!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TempTrans.Close()
            TransConn.Close()
            Reset()
            GoTo 100
        End If
        ' Both objects are closed here because the same Connection and Recordset are opened again
        ' for the SI query, and ADO raises an error when opening an object that is already open.
        TempTrans.Close()
        TransConn.Close()

        ' The same connection object is reopened for the SI table. If an SI row exists, its values
        ' overwrite the header fields loaded from Transactions; if not, the invoice fields are
        ' cleared.
        SQL = "select * from SI where SI.Trans_ID ='" & Replace(TransID, "'", "''") & "'"
        TransConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        TransConn.Open()
        TempTrans.Open(SQL, TransConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' The combo texts come from GetAccount applied to the stored account IDs.
        If TempTrans.RecordCount > 0 Then
            Edit_Btm.Enabled = True
            Delete_Btm.Enabled = True
            TransID_Txt.Text = TempTrans.Fields("Trans_ID").Value
            TransDate_Dtp.Value = TempTrans.Fields("Trans_Date").Value
            TransDesc_Txt.Text = TempTrans.Fields("Trans_Desc").Value
            Customer_Cbx.Text = GetAccount(TempTrans.Fields("CustomerAcc_ID").Value)
            SalesAcc_Cbx.Text = GetAccount(TempTrans.Fields("SalesAcc_ID").Value)
            SalesOrder_Txt.Text = TempTrans.Fields("SO_ID").Value
            InvoiceNo_Txt.Text = TempTrans.Fields("SI_No").Value
            InvoiceDate_Dtp.Text = TempTrans.Fields("SI_Date").Value
            CustomerID_Txt.Text = TempTrans.Fields("Customer_ID").Value
            Job_Txt.Text = TempTrans.Fields("Job").Value
            Salesperson_Txt.Text = TempTrans.Fields("Salesperson").Value
            PaymentTerms_Txt.Text = TempTrans.Fields("Payment_Terms").Value
            DueDate_Dtp.Value = TempTrans.Fields("Due_Date").Value
            ' These shared totals are formatted into the labels only after the detail lines are
            ' loaded.
            InvSubtotal = TempTrans.Fields("Subtotal").Value
            InvTotal = TempTrans.Fields("Total").Value
            InvTax = TempTrans.Fields("Tax").Value

            Status_Lbl.Text = TempTrans.Fields("Status").Value
            ' The tax counts as overridden when it differs from the subtotal times the configured
            ' rate. Example: a subtotal of 200 at rate 8 gives 16; a stored tax of 16 leaves the
            ' box unchecked, while 15 checks it.
            If InvTax <> InvSubtotal * (InitialSettings.TaxRate / 100) Then
                TaxOverride_Chx.Checked = True
            Else
                TaxOverride_Chx.Checked = False
            End If
        Else
            ' No SI row: clear the customer, account and invoice fields, set both dates to today
            ' and zero the totals, so nothing from a previously shown invoice remains.
            Customer_Cbx.Text = ""
            CustomerName_Lbl.Text = ""
            CustomerStreetNo_Lbl.Text = ""
            CustomerCity_Lbl.Text = ""
            CustomerZipCode_Lbl.Text = ""
            CustomerPhoneNo_Lbl.Text = ""
            SalesAcc_Cbx.SelectedItem = Nothing
            SalesOrder_Txt.Text = ""
            InvoiceNo_Txt.Text = ""
            InvoiceDate_Dtp.Value = Today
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
        TempTrans.Close()
        TransConn.Close()

        ' Lines are sorted by Line_Index so the grid shows them in stored order; they are read on
        ' a separate connection.
        SQL = "select * from SI_Details where SI_Details.Trans_ID ='" & Replace(TransID, "'", "''") & "' order by SI_Details.Line_Index"
        DetailsConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        DetailsConn.Open()
        TempDetails.Open(SQL, DetailsConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If TempDetails.RecordCount > 0 Then
            TempDetails.MoveFirst()
            ' Columns are filled as 0 Qty, 1 Item_Desc, 2 Unit_Price and 3 Item_Total. The
            ' quantity is centred and the money columns right-aligned. The loop runs to
            ' RecordCount - 1, so it relies on the exact count from the static cursor.
            For Ctr As Integer = 0 To TempDetails.RecordCount - 1
                DG_Entry.Rows.Add()
                DG_Entry.Item(1, Ctr).Value = TempDetails.Fields("Item_Desc").Value
                DG_Entry.Item(0, Ctr).Value = TempDetails.Fields("Qty").Value
                DG_Entry.Item(0, Ctr).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                DG_Entry.Item(2, Ctr).Value = TempDetails.Fields("Unit_Price").Value
                DG_Entry.Item(2, Ctr).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Entry.Item(3, Ctr).Value = TempDetails.Fields("Item_Total").Value
                DG_Entry.Item(3, Ctr).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                TempDetails.MoveNext()
            Next
        End If
        TempDetails.Close()
        DetailsConn.Close()

        ' FormatCurrency with -1 uses the locale's default decimal places, keeps a leading zero,
        ' shows negatives in parentheses and groups digits. For example, 1234.5 shows as 1,234.50
        ' with the locale's currency symbol, and -5 shows as (5.00).
        Subtotal_Lbl.Text = FormatCurrency(InvSubtotal, -1, TriState.True, TriState.True, TriState.True)
        Tax_Txt.Text = FormatCurrency(InvTax, -1, TriState.True, TriState.True, TriState.True)
        Total_Lbl.Text = FormatCurrency(InvTotal, -1, TriState.True, TriState.True, TriState.True)
100:
        ' ClearSelection runs only when the grid has a current cell, so no loaded line is left
        ' looking selected.
        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.ClearSelection()
        End If
        ' Both the found and not-found paths end here, leaving the number box focused with its
        ' text selected so the next number types over it.
        TransNo_Txt.Focus()
        TransNo_Txt.SelectAll()
        Exit Sub
ErrorHandler:
        ' Each object is closed only if still open, since the error may arise before or after any
        ' of the opens.
        If TempTrans IsNot Nothing AndAlso TempTrans.State = ObjectStateEnum.adStateOpen Then TempTrans.Close()
        If TempDetails IsNot Nothing AndAlso TempDetails.State = ObjectStateEnum.adStateOpen Then TempDetails.Close()
        If TransConn IsNot Nothing AndAlso TransConn.State = ObjectStateEnum.adStateOpen Then TransConn.Close()
        If DetailsConn IsNot Nothing AndAlso DetailsConn.State = ObjectStateEnum.adStateOpen Then DetailsConn.Close()
        ' After DBCheckCommunicated, a false DBConnected disposes the form; otherwise the user
        ' gets a generic message and the form stays open.
        DBCheckCommunicated()
        If Not DBConnected Then
            MyBase.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", vbOKOnly + MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Highlights the number label in bold white on orange while the box has focus, whether or not
    ''' EditMode is set.
    ''' </summary>
    Private Sub TransNo_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransNo_Txt.GotFocus
        On Error Resume Next
        Dim Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        TransNo_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
        TransNo_Lbl.Font = Font
        TransNo_Lbl.ForeColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Val reads only the leading digits, so "12a" looks up 12 and "abc" looks up 0. An empty box
    ''' is ignored.
    ''' </summary>
    Private Sub TransNo_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TransNo_Txt.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            ' Enter searches only when the box has text; the parsed number goes into the shared
            ' TransNo that FindEntry reads.
            If TransNo_Txt.Text <> "" Then
                TransNo = Val(TransNo_Txt.Text)
                FindEntry()
            End If
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 clicks the find button instead of searching directly.
            FindTrans_Btm.PerformClick()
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
    ''' Runs the same lookup as Enter in the number box, using whatever TransNo was last set.
    ''' </summary>
    Private Sub ViewTrans_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        FindEntry()
    End Sub

    Private Sub Customer_Cbx_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Customer_Cbx.GotFocus
        On Error Resume Next
        Dim Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Customer_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
        Customer_Lbl.Font = Font
        Customer_Lbl.ForeColor = System.Drawing.Color.White
    End Sub

    Private Sub Customer_Cbx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Customer_Cbx.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F2 Then
            ' F2 opens the customer lookup by clicking its button.
            FindCustomer_Btm.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Restores the label, then repeats the SelectedIndexChanged steps, so a customer typed rather
    ''' than picked is also looked up when focus leaves.
    ''' </summary>
    Private Sub Customer_Cbx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Customer_Cbx.LostFocus
        On Error Resume Next
        Dim Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Customer_Lbl.BackColor = System.Drawing.Color.Transparent
        Customer_Lbl.Font = Font
        Customer_Lbl.ForeColor = System.Drawing.Color.Black
        ' In edit mode, a customer change turns Save off and Validate on.
        If EditMode Then
            Save_Btm.Enabled = False
            Validate_Btm.Enabled = True
        End If
        ' A non-empty entry is looked up through GetCustomersInfo; an empty one clears every
        ' customer label and the customer ID.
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
    ''' Same steps as the LostFocus handler, run when a customer is picked from the list, so picking
    ''' and then leaving the box runs GetCustomersInfo twice.
    ''' </summary>
    Private Sub Customer_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Customer_Cbx.SelectedIndexChanged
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
    ''' <summary>
    ''' Highlights the sales account label while its combo has focus; the LostFocus handler below
    ''' restores transparent black.
    ''' </summary>
    Private Sub SalesAcc_Cbx_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalesAcc_Cbx.GotFocus
        On Error Resume Next
        Dim Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        SalesAcc_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
        SalesAcc_Lbl.Font = Font
        SalesAcc_Lbl.ForeColor = System.Drawing.Color.White
    End Sub
    Private Sub SalesAcc_Cbx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalesAcc_Cbx.LostFocus
        On Error Resume Next
        Dim Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        SalesAcc_Lbl.BackColor = System.Drawing.Color.Transparent
        SalesAcc_Lbl.Font = Font
        SalesAcc_Lbl.ForeColor = System.Drawing.Color.Black
    End Sub

    ''' <summary>
    ''' Shared GotFocus for several text boxes: the sender's Name picks which label to highlight,
    ''' and nothing changes outside edit mode.
    ''' </summary>
    Private Sub Job_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransDesc_Txt.GotFocus, PaymentTerms_Txt.GotFocus, Salesperson_Txt.GotFocus, Job_Txt.GotFocus, CustomerID_Txt.GotFocus, InvoiceNo_Txt.GotFocus, SalesOrder_Txt.GotFocus
        On Error Resume Next
        Dim temp As Control = sender
        Dim Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        If EditMode Then
            If temp.Name = "TransDesc_Txt" Then
                TransDesc_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
                TransDesc_Lbl.Font = Font
                TransDesc_Lbl.ForeColor = System.Drawing.Color.White
            ElseIf temp.Name = "InvoiceNo_Txt" Then
                InvoiceNo_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
                InvoiceNo_Lbl.Font = Font
                InvoiceNo_Lbl.ForeColor = System.Drawing.Color.White
            ElseIf temp.Name = "CustomerID_Txt" Then
                CustomerID_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
                CustomerID_Lbl.Font = Font
                CustomerID_Lbl.ForeColor = System.Drawing.Color.White
            ElseIf temp.Name = "Job_Txt" Then
                Job_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
                Job_Lbl.Font = Font
                Job_Lbl.ForeColor = System.Drawing.Color.White
            ElseIf temp.Name = "SalesOrder_Txt" Then
                ' The sales order label is highlighted only while the box is editable.
                If Not SalesOrder_Txt.ReadOnly Then
                    SalesOrder_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
                    SalesOrder_Lbl.Font = Font
                    SalesOrder_Lbl.ForeColor = System.Drawing.Color.White
                End If
            ElseIf temp.Name = "Salesperson_Txt" Then
                Salesperson_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
                Salesperson_Lbl.Font = Font
                Salesperson_Lbl.ForeColor = System.Drawing.Color.White
            ElseIf temp.Name = "PaymentTerms_Txt" Then
                PaymentTerms_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
                PaymentTerms_Lbl.Font = Font
                PaymentTerms_Lbl.ForeColor = System.Drawing.Color.White
            End If
        End If
    End Sub
    Private Sub Tax_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tax_Txt.GotFocus
        On Error Resume Next
        ' In edit mode, the currency text is replaced with FormatNumber output, which has no
        ' currency symbol, so a plain number is edited. The whole text is then selected, and
        ' HideSelection False keeps the highlight visible.
        If EditMode Then
            Dim Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            Tax_Lbl.BackColor = System.Drawing.Color.FromArgb(242, 180, 9)
            Tax_Lbl.Font = Font
            Tax_Lbl.ForeColor = System.Drawing.Color.White

            Tax_Txt.Text = FormatNumber(InvTax, -1, TriState.True, TriState.True, TriState.True)


            Tax_Txt.HideSelection = False
            Tax_Txt.SelectionStart = 0
            Tax_Txt.SelectionLength = Tax_Txt.TextLength
            Tax_Txt.Select()
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, '-', a single '.', Backspace, Enter and Escape, and drops every other
    ''' character. The minus sign is accepted at any position and any number of times.
    ''' </summary>
    Private Sub Tax_Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tax_Txt.KeyPress
        On Error Resume Next
        If Char.IsDigit(e.KeyChar) = False Then
            If e.KeyChar = "-" Then
                e.Handled = False
            ElseIf e.KeyChar = "." Then
                ' A second point is refused; for example, with "1.5" already typed, another '.' is
                ' dropped.
                If Tax_Txt.Text.Contains(".") Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                e.Handled = False
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Else
            ' This check looks at the whole text, not the caret position. Once the text begins
            ' with '0' and holds no '.', no further '0' can be typed anywhere in it.
            If e.KeyChar = "0" Then
                If Tax_Txt.Text.StartsWith("0") AndAlso Not Tax_Txt.Text.Contains(".") Then
                    e.Handled = True
                End If
            Else
                e.Handled = False
            End If
        End If
    End Sub

    Private Sub InvoiceNo_Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles InvoiceNo_Txt.KeyPress
        On Error Resume Next

        ' Invoice numbers accept only digits plus Backspace, Enter and Escape; every other
        ' character is dropped.
        If Char.IsDigit(e.KeyChar) = False Then
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                e.Handled = False
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Shared LostFocus that undoes the focus highlight chosen by the sender's Name, again only in
    ''' edit mode. The Job, Salesperson, PaymentTerms and DueDate labels return to CadetBlue rather
    ''' than transparent, and their ForeColor is left as it was.
    ''' </summary>
    Private Sub Job_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransDesc_Txt.LostFocus, DueDate_Dtp.LostFocus, PaymentTerms_Txt.LostFocus, Salesperson_Txt.LostFocus, Job_Txt.LostFocus, CustomerID_Txt.LostFocus, InvoiceNo_Txt.LostFocus, SalesOrder_Txt.LostFocus
        On Error Resume Next
        Dim temp As Control = sender
        Dim Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        If EditMode Then
            If temp.Name = "TransDesc_Txt" Then
                TransDesc_Lbl.BackColor = System.Drawing.Color.Transparent
                TransDesc_Lbl.Font = Font
                TransDesc_Lbl.ForeColor = System.Drawing.Color.Black
            ElseIf temp.Name = "TransID_Txt" Then
                TransNo_Lbl.BackColor = System.Drawing.Color.Transparent
                TransNo_Lbl.Font = Font
                TransNo_Lbl.ForeColor = System.Drawing.Color.Black
            ElseIf temp.Name = "InvoiceNo_Txt" Then
                InvoiceNo_Lbl.BackColor = System.Drawing.Color.Transparent
                InvoiceNo_Lbl.Font = Font
                InvoiceNo_Lbl.ForeColor = System.Drawing.Color.Black
            ElseIf temp.Name = "CustomerID_Txt" Then
                CustomerID_Lbl.BackColor = System.Drawing.Color.Transparent
                CustomerID_Lbl.Font = Font
                CustomerID_Lbl.ForeColor = System.Drawing.Color.Black
            ElseIf temp.Name = "Tax_Txt" Then
                Tax_Lbl.BackColor = System.Drawing.Color.Transparent
                Tax_Lbl.Font = Font
                Tax_Lbl.ForeColor = System.Drawing.Color.Black
            ElseIf temp.Name = "SalesOrder_Txt" Then
                If Not SalesOrder_Txt.ReadOnly Then
                    SalesOrder_Lbl.BackColor = System.Drawing.Color.Transparent
                    SalesOrder_Lbl.Font = Font
                    SalesOrder_Lbl.ForeColor = System.Drawing.Color.Black
                End If
                ' Leaving an editable, non-empty sales order box runs FindSO.
                If Not SalesOrder_Txt.ReadOnly And SalesOrder_Txt.Text <> "" Then
                    FindSO()
                End If
            ElseIf temp.Name = "TransNo_Txt" Then
                TransNo_Lbl.BackColor = System.Drawing.Color.Transparent
                TransNo_Lbl.Font = Font
                TransNo_Lbl.ForeColor = System.Drawing.Color.Black
            ElseIf temp.Name = "Job_Txt" Then
                Job_Lbl.BackColor = System.Drawing.Color.CadetBlue
                Job_Lbl.Font = Font
            ElseIf temp.Name = "Salesperson_Txt" Then
                Salesperson_Lbl.BackColor = System.Drawing.Color.CadetBlue
                Salesperson_Lbl.Font = Font
            ElseIf temp.Name = "PaymentTerms_Txt" Then
                PaymentTerms_Lbl.BackColor = System.Drawing.Color.CadetBlue
                PaymentTerms_Lbl.Font = Font
            ElseIf temp.Name = "DueDate_Dtp" Then
                DueDate_Lbl.BackColor = System.Drawing.Color.CadetBlue
                DueDate_Lbl.Font = Font
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the date labels whatever EditMode is. The transaction and invoice date labels return
    ''' to transparent black, and the due date label to CadetBlue.
    ''' </summary>
    Private Sub Date_Dtp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.LostFocus, DueDate_Dtp.LostFocus, InvoiceDate_Dtp.LostFocus
        On Error Resume Next
        Dim Font As Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Dim temp As Control = sender
        If temp.Name = "TransDate_Dtp" Then
            TransDate_Lbl.BackColor = System.Drawing.Color.Transparent
            TransDate_Lbl.Font = Font
            TransDate_Lbl.ForeColor = System.Drawing.Color.Black
        ElseIf temp.Name = "InvoiceDate_Dtp" Then
            InvoiceDate_Lbl.BackColor = System.Drawing.Color.Transparent
            InvoiceDate_Lbl.Font = Font
            InvoiceDate_Lbl.ForeColor = System.Drawing.Color.Black
        ElseIf temp.Name = "DueDate_Dtp" Then
            DueDate_Lbl.BackColor = System.Drawing.Color.CadetBlue
            DueDate_Lbl.Font = Font
        End If
    End Sub

End Class
