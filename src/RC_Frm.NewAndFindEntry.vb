' Sets up and looks up entries on this form, which are stored in the RC table. It fills the
' fiscal-year and cash-account lists, prepares or clears the input controls, and loads a saved
' entry into the form. FindEntry reads the Transactions table for the header, then the RC table
' for the entry's own fields, then RC_Details for the applied lines. For each line it looks up the
' invoice in the SI table and ends the grid with two total rows. CreateNew and FindEntry both
' reset the shared form state that other handlers read: EditMode, TransAmount, AppliedAmount and
' UnappliedAmount.
Imports ADODB

Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the fiscal-year list from InitialSettings.FYs. If a current year is set, that year is
    ''' selected and copied into FiscalYear. Otherwise the last year in the list is chosen; for
    ''' example, with three years and no current year, SelectedIndex becomes 2. Any error is
    ''' swallowed and leaves the list as it stands.
    ''' </summary>
    Public Sub PopulateFiscalYear()
        Try
            FiscalYear_Cbx.Items.Clear()
            If InitialSettings.FYSet = True Then
                For i = 0 To InitialSettings.FYs.Count - 1
                    FiscalYear_Cbx.Items.Add(InitialSettings.FYs(i))
                    ' The assignment repeats on every pass of the loop but always writes the same
                    ' value, so the result is the same as setting it once after the loop.
                    If Not InitialSettings.CurrentFY = "" Then
                        FiscalYear_Cbx.Text = InitialSettings.CurrentFY
                        FiscalYear = FiscalYear_Cbx.Text
                    End If
                Next
                If FiscalYear_Cbx.Text = "" Then
                    FiscalYear_Cbx.SelectedIndex = InitialSettings.FYs.Count - 1
                End If
            Else
                ' When fiscal years are not configured, this placeholder is the only item, so no
                ' real year can be picked.
                FiscalYear_Cbx.Items.Add("...Setup...")
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Loads the cash-account choices from COA. They are the names of accounts whose Acc_ID starts
    ''' with '100' and whose Type is 'Account', in COA.Index order. CreateNew calls this just before
    ''' it selects the first item. On failure the user sees the error text under the form's caption.
    ''' </summary>
    Public Sub Populate_CashAccs()
        Dim ConRC As Connection
        Dim ConCoA As Connection
        Dim RsRC As Recordset
        Dim RsCoA As Recordset
        Dim StrSQL, StrSQL1, StrSQL2 As String
        Dim Col, i, N As Integer
        Try
            ConRC = New Connection
            ConCoA = New Connection
            RsRC = New Recordset
            RsCoA = New Recordset
            CashAcc_Cbx.Items.Clear()

            ' InStr is 1-based, so "= 1" means a match at the very start: '10020' is kept, while
            ' '20100' returns 3 and is left out.
            StrSQL = "select * from COA where instr(COA.Acc_ID,'100') = 1 and COA.Type='Account' Order by COA.Index"
            ConRC.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ConRC.Open()
            ' A static cursor is used because it reports a real RecordCount, and the loop below
            ' counts its steps from that number.
            RsCoA.Open(StrSQL, ConRC, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If RsCoA.RecordCount > 0 Then
                RsCoA.MoveFirst()
                For i = 0 To RsCoA.RecordCount - 1
                    CashAcc_Cbx.Items.Add(RsCoA.Fields("Account").Value)
                    RsCoA.MoveNext()
                Next
            End If

            RsCoA.Close()
            ConRC.Close()
        Catch ex As Exception
            MsgBox("Cash accounts could not be loaded: " & ex.Message, , Text)
        End Try

    End Sub

    Public Sub CreateNew()
        '***************************************************
        'description:   initializes components when a new record is created
        '
        'parameters:    none
        'returns:       none
        'date created:  9-7-09

        On Error Resume Next

        'CHECK server connection
        DBCheckCommunicated()
        ' DBCheckCommunicated refreshes DBConnected; when the database cannot be reached, the form
        ' closes itself instead of opening a blank entry.
        If DBConnected = False Then
            Dispose()
            GC.Collect()
            Exit Sub
        End If

        ' New entries are blocked until fiscal years are configured. Answering Yes clicks through
        ' the Main_Frm and Control_Frm buttons in this order to open the fiscal-year settings. Any
        ' answer ends CreateNew.
        If InitialSettings.FYSet = False Then
            If MsgBox("Fiscal Years settings need to be completed first before posting any entries!" & vbNewLine & vbNewLine & "The setup will take just few seconds. Would you like to start it now?", vbYesNoCancel, Text) = vbYes Then
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()
            End If
            Exit Sub
        End If

        ' EditMode = True lets Customer_Cbx_GotFocus highlight the customer label, and the three
        ' running amounts start from zero for the new entry.
        EditMode = True
        TransAmount = 0
        UnappliedAmount = 0
        AppliedAmount = 0

        FindAccount_Btm.Enabled = True
        FindCustomer_Btm.Enabled = True

        Status_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        TransID_Txt.BackColor = Color.WhiteSmoke

        ' The fiscal year, transaction number and navigation stay locked while a new entry is
        ' typed, so FindEntry cannot be triggered halfway through.
        FiscalYear_Cbx.Enabled = False
        FiscalYear_Cbx.BackColor = Color.WhiteSmoke
        TransNo_Txt.Enabled = False
        TransNavigation_Pnl.Enabled = False

        TransDate_Dtp.Enabled = True
        DueDate_Dtp.Enabled = True
        ReceiptDate_Dtp.Enabled = True
        Customer_Cbx.Enabled = True
        CashAcc_Cbx.Enabled = True
        CheckNo_Txt.ReadOnly = False
        ReceiptNo_Txt.ReadOnly = False
        CustomerBank_Txt.ReadOnly = False
        FindTrans_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = False
        Amount_Txt.ReadOnly = False

        ' Save stays off and Validate is switched on, so the entry must pass through Validate
        ' before it can be saved, as the status-bar text tells the user.
        New_Btm.Enabled = False
        ReceiptType_Cbx.Enabled = True
        Save_Btm.Enabled = False
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        TransDesc_Txt.BackColor = Color.White

        TransDate_Dtp.Value = Today
        Validate_Btm.Enabled = True

        NewInfo = "Please click on the Validate button after you are done entering all details"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo

        TransID_Txt.Text = ""
        FiscalYear_Cbx.Text = ""

        TransDesc_Txt.Text = ""
        CustomerBank_Txt.Text = ""

        Customer_Cbx.Text = ""
        ' The cash-account list is rebuilt before index 0 is selected. If the query returns no
        ' accounts, the selection raises an error that On Error Resume Next skips, and the combo
        ' stays empty.
        Populate_CashAccs()
        CashAcc_Cbx.SelectedIndex = 0

        Customer_Cbx.Focus()
        Amount_Txt.Text = ""
        ReceiptType_Cbx.SelectedIndex = 0

        DueDate_Dtp.Value = Today
        ReceiptDate_Dtp.Value = Today
        CheckNo_Txt.Text = ""
        ReceiptNo_Txt.Text = ""

        Customer_Cbx.Text = ""
        Populate_Customers()

        Customer_Cbx.BackColor = Color.White
        CashAcc_Cbx.BackColor = Color.White
        CheckNo_Txt.BackColor = Color.White
        ReceiptNo_Txt.BackColor = Color.White
        CustomerBank_Txt.BackColor = Color.White

        Amount_Txt.BackColor = Color.White
        ReceiptType_Cbx.BackColor = Color.White

        DG_Entry.Enabled = True
        DG_Entry.GridColor = Color.Silver
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        Dim CS As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        ' Restyles every grid header with a bold font on a CadetBlue background, matching the
        ' white cells set above.
        For Each Col In DG_Entry.Columns
            Col.HeaderCell.Style.BackColor = Color.CadetBlue
            Col.HeaderCell.Style.ForeColor = Color.White
            Col.HeaderCell.Style.Font = CS
        Next

        TransDesc_Txt.Text = ""
        ' Clears the grid, which also removes the total rows that FindEntry may have added.
        DG_Entry.Rows.Clear()

        TransNo_Txt.Text = ""

    End Sub
    Public Sub Reset()
        '********************************************************************************
        'description:   this resets the main boxes to their initial values.
        '               This is generally performed prior to creating a new record
        '
        'updates:       none
        'date created:  9-7-09

        On Error Resume Next

        ' Only clears fields and labels. Button states, EditMode and the running amounts keep the
        ' values they had before the call.
        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""

        TransDesc_Txt.Text = ""
        TransDesc_Txt.Text = ""
        TransDate_Dtp.Value = Today
        DueDate_Dtp.Value = Today
        ReceiptDate_Dtp.Text = Today
        CheckNo_Txt.Text = ""
        CustomerBank_Txt.Text = ""
        Customer_Cbx.Text = ""
        CashAcc_Cbx.Text = ""
        Amount_Txt.Text = ""
        ReceiptNo_Txt.Text = ""
        DG_Entry.Rows.Clear()
        Status_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

    End Sub
    Public Sub FindEntry()
        '********************************************************************************
        'description:   Finds specific RC journal entry and displays its content
        '               on the form based on Fiscal year, Trans Type, and Trans No
        '
        'updates:       none
        'date created:  9-21-09
        On Error GoTo L1

        ' EditMode = False stops Customer_Cbx_GotFocus from highlighting the label while a saved
        ' entry is only being viewed.
        EditMode = False
        If FiscalYear_Cbx.Text = "" Then
            MsgBox("Please select a Fiscal Year!", , Text)
            Exit Sub
        End If

        If FiscalYear_Cbx.Text = "" Then
            MsgBox("Please select a Fiscal Year!", , Text)
            Exit Sub
        End If

        ' The key is built as year, type and number joined by hyphens; for example FiscalYear
        ' "FY1", TransType "T" and TransNo "7" give "FY1-T-7". It uses the FiscalYear and TransNo
        ' variables, not the control text.
        TransID = FiscalYear & "-" & TransType & "-" & TransNo

        Dim ConTrans, ConRC, ConSI As New Connection
        Dim RsTrans, RsTransDetails, RsSIDetails As New Recordset
        Dim StrSQL As String

        'Get stored transaction info from transaction table
        StrSQL = "select * from Transactions where Transactions.Trans_ID ='" & Replace(TransID, "'", "''") & "' and Transactions.Type='" & Replace(TransType, "'", "''") & "'"
        ConTrans.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ConTrans.Open()
        RsTrans.Open(StrSQL, ConTrans, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' A match clears the previous entry and zeroes the amounts before the stored header is
        ' copied in, and it enables Edit and Delete.
        If RsTrans.RecordCount > 0 Then
            Delete_Btm.Enabled = True
            Edit_Btm.Enabled = True
            TransID_Txt.Text = ""
            TransDesc_Txt.Text = ""
            DG_Entry.Rows.Clear()
            TransAmount = 0
            UnappliedAmount = 0
            AppliedAmount = 0

            RsTrans.MoveFirst()
            TransDate_Dtp.Value = RsTrans.Fields("Trans_Date").Value
            TransID_Txt.Text = RsTrans.Fields("Trans_ID").Value
            FiscalYear_Cbx.Text = RsTrans.Fields("Fiscal_Year").Value
            TransDesc_Txt.Text = RsTrans.Fields("Trans_Desc").Value
            TransNo_Txt.Text = RsTrans.Fields("Trans_No").Value
            DateCreated_Lbl.Text = RsTrans.Fields("Date_Created").Value

            ' Created_By and Last_Updated are checked for null. The other fields are assigned
            ' directly, so a null in any of them raises an error and jumps to L1.
            If Not IsDBNull(RsTrans.Fields("Created_By").Value) Then
                CreatedBy_Lbl.Text = RsTrans.Fields("Created_By").Value

            Else
                CreatedBy_Lbl.Text = ""
            End If

            If Not IsDBNull(RsTrans.Fields("Last_Updated").Value) Then
                LastUpdated_Lbl.Text = RsTrans.Fields("Last_Updated").Value

            Else
                LastUpdated_Lbl.Text = ""
            End If

        Else
            ' With no match, the user hears a beep and gets a status message with its timer
            ' started. The objects are closed, Reset blanks the form, and the jump to 100 skips
            ' every later query.
            TransNo_Txt.Text = ""
            Console.Beep()
            NewInfo = "Please enter a valid Transaction number!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            RsTrans.Close()
            ConTrans.Close()
            Reset()
            GoTo 100
        End If

        RsTrans.Close()
        ConTrans.Close()

        'now get transaction info from RC table
        StrSQL = "select * from RC where RC.Trans_ID ='" & Replace(TransID, "'", "''") & "'"
        ' The same connection object is reopened with the same connection string for the second
        ' query.
        ConTrans.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ConTrans.Open()
        RsTrans.Open(StrSQL, ConTrans, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' If there is no RC row, the fields from Transactions stay on screen and TransAmount stays
        ' 0, so the Unapplied total later equals minus the applied sum.
        If RsTrans.RecordCount > 0 Then
            Edit_Btm.Enabled = True
            Delete_Btm.Enabled = True
            TransID_Txt.Text = RsTrans.Fields("Trans_ID").Value
            TransDate_Dtp.Value = RsTrans.Fields("Trans_Date").Value
            DueDate_Dtp.Value = RsTrans.Fields("Due_Date").Value
            ReceiptDate_Dtp.Value = RsTrans.Fields("RC_Date").Value

            TransDesc_Txt.Text = RsTrans.Fields("Trans_Desc").Value

            ' The stored CustomerAcc_ID and CashAcc_ID are passed through GlobalSubs.GetAccount,
            ' and its results become the text of the two combos.
            Customer_Cbx.Text = GlobalSubs.GetAccount(RsTrans.Fields("CustomerAcc_ID").Value)
            CashAcc_Cbx.Text = GlobalSubs.GetAccount(RsTrans.Fields("CashAcc_ID").Value)
            ReceiptType_Cbx.Text = RsTrans.Fields("ReceiptType").Value
            ReceiptNo_Txt.Text = RsTrans.Fields("RC_No").Value
            ReceiptDate_Dtp.Value = RsTrans.Fields("RC_Date").Value
            CheckNo_Txt.Text = RsTrans.Fields("CheckNo").Value

            CustomerBank_Txt.Text = RsTrans.Fields("CustomerBank").Value
            Status_Lbl.Text = RsTrans.Fields("Status").Value
            ' The FormatCurrency arguments turn on a leading zero, parentheses for negative
            ' numbers and digit grouping. TransAmount keeps the raw number for the Unapplied total
            ' below.
            Amount_Txt.Text = FormatCurrency(RsTrans.Fields("Amount").Value, , TriState.True, TriState.True, TriState.True)
            TransAmount = RsTrans.Fields("Amount").Value

        End If

        RsTrans.Close()
        ConTrans.Close()

        'Connect to SI table, and get details of SI's
        ConSI.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' ConSI stays open for the whole loop so each invoice lookup can reuse it. RsSIDetails is
        ' closed after every lookup so it can be opened again for the next line.
        ConSI.Open()
        ' The detail key is rebuilt from the fiscal-year and number controls, which were just
        ' filled from the stored Transactions row.
        StrSQL = "select * from RC_Details where RC_Details.Trans_ID ='" & Replace(FiscalYear_Cbx.Text & "-" & TransType & "-" & TransNo_Txt.Text, "'", "''") & "' order by RC_Details.Line_Index"
        ConRC.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ConRC.Open()
        RsTransDetails.Open(StrSQL, ConRC, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If RsTransDetails.RecordCount > 0 Then
            RsTransDetails.MoveFirst()
            Dim StrSQL2 As String
            Dim DGCount As Integer
            ' Grid columns: 0 is the check box (set True), 1 the invoice Trans_ID, 2 to 5 the
            ' invoice number, date, due date and total from SI, 6 the stored Balance, and 7 the
            ' amount received, which is added to AppliedAmount.
            For DGCount = 0 To RsTransDetails.RecordCount - 1
                DG_Entry.Rows.Add()
                DG_Entry.Item(0, DGCount).Value = True
                DG_Entry.Item(1, DGCount).Value = RsTransDetails.Fields("Inv_Trans_ID").Value
                DG_Entry.Item(6, DGCount).Value = RsTransDetails.Fields("Balance").Value 'This is actually the Accounts Receivable
                DG_Entry.Item(6, DGCount).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Entry.Item(7, DGCount).Value = RsTransDetails.Fields("AmtReceived").Value 'This the Applied Amount
                DG_Entry.Item(7, DGCount).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                AppliedAmount += RsTransDetails.Fields("AmtReceived").Value

                StrSQL2 = "select * from SI where SI.Trans_ID ='" & Replace(RsTransDetails.Fields("Inv_Trans_ID").Value & "", "'", "''") & "' order by SI.Trans_Date"
                RsSIDetails.Open(StrSQL2, ConSI, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                ' When no SI row matches the invoice ID, columns 2 to 5 of that line stay empty,
                ' but its amounts are still counted.
                If RsSIDetails.RecordCount > 0 Then
                    'Populate the Invoice row in DG
                    RsSIDetails.MoveFirst()
                    DG_Entry.Item(2, DGCount).Value = RsSIDetails.Fields("SI_No").Value
                    DG_Entry.Item(3, DGCount).Value = RsSIDetails.Fields("Trans_Date").Value
                    DG_Entry.Item(4, DGCount).Value = RsSIDetails.Fields("Due_Date").Value
                    DG_Entry.Item(5, DGCount).Value = RsSIDetails.Fields("Total").Value
                    DG_Entry.Item(5, DGCount).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
                RsSIDetails.Close()

                RsTransDetails.MoveNext()
            Next

            'add summary of applied and unapplied amounts
            If DG_Entry.RowCount > 0 Then
                ' Adds two total rows: Total Applied shows AppliedAmount, and Total Unapplied
                ' shows TransAmount − AppliedAmount. For example, an amount of 500 with lines of
                ' 200 and 150 gives 350 applied and 150 unapplied. Columns 0 and 7 are read-only
                ' in these rows.
                DG_Entry.Rows.Add()

                DGCount = DG_Entry.RowCount - 1
                DG_Entry.Item(1, DGCount).Value = "Total Applied"
                DG_Entry.Item(1, DGCount).Style.BackColor = Color.CornflowerBlue
                DG_Entry.Item(2, DGCount).Style.BackColor = Color.CornflowerBlue
                DG_Entry.Item(3, DGCount).Style.BackColor = Color.CornflowerBlue
                DG_Entry.Item(4, DGCount).Style.BackColor = Color.CornflowerBlue
                DG_Entry.Item(5, DGCount).Style.BackColor = Color.CornflowerBlue
                DG_Entry.Item(6, DGCount).Style.BackColor = Color.CornflowerBlue
                DG_Entry.Item(7, DGCount).Style.BackColor = Color.CornflowerBlue

                DG_Entry.Item(1, DGCount).Style.ForeColor = Color.Yellow
                DG_Entry.Item(7, DGCount).Style.ForeColor = Color.Yellow
                DG_Entry.Item(7, DGCount).Value = AppliedAmount
                DG_Entry.Item(0, DGCount).ReadOnly = True
                DG_Entry.Item(7, DGCount).ReadOnly = True
                DG_Entry.Item(7, DGCount).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                DG_Entry.Rows.Add()
                DGCount = DG_Entry.RowCount - 1
                DG_Entry.Item(1, DGCount).Value = "Total Unapplied"
                DG_Entry.Item(1, DGCount).Style.BackColor = Color.Yellow
                DG_Entry.Item(2, DGCount).Style.BackColor = Color.Yellow
                DG_Entry.Item(3, DGCount).Style.BackColor = Color.Yellow
                DG_Entry.Item(4, DGCount).Style.BackColor = Color.Yellow
                DG_Entry.Item(5, DGCount).Style.BackColor = Color.Yellow
                DG_Entry.Item(6, DGCount).Style.BackColor = Color.Yellow
                DG_Entry.Item(7, DGCount).Style.BackColor = Color.Yellow

                DG_Entry.Item(1, DGCount).Style.ForeColor = Color.Blue
                DG_Entry.Item(7, DGCount).Style.ForeColor = Color.Blue
                DG_Entry.Item(7, DGCount).Value = TransAmount - AppliedAmount
                DG_Entry.Item(0, DGCount).ReadOnly = True
                DG_Entry.Item(7, DGCount).ReadOnly = True
                DG_Entry.Item(7, DGCount).Style.Alignment = DataGridViewContentAlignment.MiddleRight

            End If

        End If

        ' Closes everything opened in the details step once the grid is complete.
        ConSI.Close()
        RsTransDetails.Close()
        ConRC.Close()
100:
        ' Clears the grid's selection only when a current cell exists. The number box then gets
        ' focus with its text selected, ready for the next lookup.
        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.ClearSelection()
        End If

        TransNo_Txt.Focus()
        TransNo_Txt.SelectAll()

        Exit Sub
' Any error above lands here. If the connection is gone the form disposes itself, otherwise only a
' general message is shown. Connections and recordsets opened before the error are closed first.
L1:
        ' Each object is closed only if it is still open, because closing a closed ADO object
        ' raises an error. An error inside this handler would not be caught by On Error GoTo L1.
        CloseIfOpen(RsSIDetails)
        CloseIfOpen(RsTransDetails)
        CloseIfOpen(RsTrans)
        CloseIfOpen(ConSI)
        CloseIfOpen(ConRC)
        CloseIfOpen(ConTrans)
        'check communication once again
        GlobalSubs.DBCheckCommunicated()
        If DBConnected = False Then
            Dispose()
            GC.Collect()
            Exit Sub
        End If

        MsgBox("An error has occurred. Please try again later!", , Text)
    End Sub

    ''' <summary>
    ''' Tests State as a bit mask because ADO can combine adStateOpen with other flags such as
    ''' fetching or executing.
    ''' </summary>
    Private Sub CloseIfOpen(ByVal Rs As Recordset)
        If Rs IsNot Nothing AndAlso (Rs.State And ObjectStateEnum.adStateOpen) <> 0 Then Rs.Close()
    End Sub

    Private Sub CloseIfOpen(ByVal Con As Connection)
        If Con IsNot Nothing AndAlso (Con.State And ObjectStateEnum.adStateOpen) <> 0 Then Con.Close()
    End Sub

    ''' <summary>
    ''' Highlights the customer label with a bold font and a coloured background, but only while an
    ''' entry is being edited.
    ''' </summary>
    Private Sub Customer_Cbx_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Customer_Cbx.GotFocus
        On Error Resume Next
        If EditMode = True Then

            Dim f8pt As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            Customer_Lbl.Font = f8pt
            Customer_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Customer_Lbl.ForeColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Always puts the label back to its normal look. When the customer box is left empty, it runs
    ''' the Reset button's handler, clears the grid and disables AutoApply, since no invoices can be
    ''' applied without a customer.
    ''' </summary>
    Private Sub Customer_Cbx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Customer_Cbx.LostFocus
        On Error Resume Next

        Dim f8pt As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Customer_Lbl.Font = f8pt
        Customer_Lbl.BackColor = Color.WhiteSmoke
        Customer_Lbl.ForeColor = Color.Black

        If Customer_Cbx.Text = "" Then
            Reset_Btm_Click(Reset_Btm, AcceptButton)
            DG_Entry.Rows.Clear()
            AutoApply_Btm.Enabled = False
        End If

    End Sub

End Class
