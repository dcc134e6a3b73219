''' <summary>
''' Lists sales orders, sales invoices or receipts from the Jet database, chosen by TransType, and
''' lets the user filter them by number text, customer, status, fiscal year and month. Load fills
''' the filter combos first and then calls PopulateOrderList. Every later filter change calls
''' PopulateOrderList again, which rebuilds a WHERE clause and refills DG_Report from scratch. The
''' grid keeps Trans_ID, Trans_No and Fiscal_Year in columns 3, 10 and 11, and Ok_Btm_Click reads
''' them to open the document in SI_Frm, SO_Frm or RC_Frm, or to hand an order to SI_Frm.FindSO when
''' TransType is SI_SO. Callers set TransType, and optionally FiscalYear and FromForm, before the
''' form loads.
''' </summary>
Public Class SO_SI_List_Frm
    ''' <summary>
    ''' One of SO, SI_SO, SI or RC. It picks the table, grid captions, status choices and the form
    ''' that receives the selection.
    ''' </summary>
    Public TransType As String
    Public FromForm As String
    ''' <summary>
    ''' Fiscal year to preselect on load. The fiscal-year filter in PopulateOrderList uses this
    ''' field rather than the combo text, and FiscalYear_Cbx_SelectedIndexChanged keeps it updated.
    ''' </summary>
    Public FiscalYear As String
    ''' <summary>
    ''' Filled by Ok_Btm_Click from grid columns 10, 3 and 11 of the current row, just before the
    ''' document form is told to load it.
    ''' </summary>
    Public SelectedTrans_No As String
    Public SelectedTrans_ID As String
    Public SelectedFiscalYear As String
    Public TypeDict As New Dictionary(Of String, String)
    Public TransNO As Integer

    Private Sub SO_SI_List_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Pins the inner text box of the search field to at least the size it has at load, so
        ' layout changes cannot shrink it.
        Search_Txt.TextBox.MinimumSize = Search_Txt.Size

        'Populate Fiscal Year
        PopulateFiscalYear()

        ' Also applied after the year list is filled, because PopulateFiscalYear clears and
        ' refills the items.
        If FiscalYear <> "" Then
            FiscalYear_Cbx.Text = FiscalYear
        End If

        'Populate Status
        PopulateStatus()

        'Populate Customer
        PopulateCustomers()

        ' When another form opened the list, it serves only to pick an existing document, so
        ' creating a new one is blocked.
        If FromForm <> "" Then
            New_Btm.Enabled = False
        Else
            New_Btm.Enabled = True
        End If

        ' A search string left in Settings by the caller pre-filters the list. FormClosing clears
        ' it so the next opening starts unfiltered.
        If Settings.SearchTxt <> "" Then
            Search_Txt.Text = Settings.SearchTxt
        End If

        'Populate Order List
        PopulateOrderList()

        ' The combos above are filled first because PopulateOrderList reads their text to build
        ' its filters. Their change handlers may already reload the list while they fill, and this
        ' last call makes sure one pass runs with every filter in place.
        Search_Txt.Focus()
    End Sub

    Private Sub SO_SI_List_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next

        'Set Focus
        Search_Txt.Focus()
    End Sub

    Private Sub SO_SI_List_Frm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        On Error Resume Next

        'Release Resources
        DG_Report.Columns.Clear()
    End Sub

    Private Sub SO_SI_List_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next

        'Release Resources
        Me.Dispose()
        GC.Collect()

        ' Shared Settings values are reset so that the next list opened does not inherit this
        ' caller's search text or source form.
        Settings.SearchTxt = ""
        Settings.FromForm = Nothing
    End Sub

    Private Sub SO_SI_List_Frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next

        'Escape
        If e.KeyCode = Keys.Escape Then
            'Close Form
            Me.Close()

            'Release Resources
            Me.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Builds the month and fiscal-year choices from InitialSettings. The blank first month means
    ''' no month filter, and FYMthsName is read at indexes 1 through 12.
    ''' </summary>
    Sub PopulateFiscalYear()
        On Error Resume Next

        FiscalYear_Cbx.Items.Clear()

        Month_Cbx.Items.Clear()
        Month_Cbx.Items.Add("")

        ' Without fiscal-year setup, the only item is the "...Setup..." placeholder. Selecting it
        ' sends the user to the setup screens through FiscalYear_Cbx_SelectedIndexChanged.
        If InitialSettings.FYSet = True Then
            'Months
            For index As Integer = 1 To 12
                Month_Cbx.Items.Add(InitialSettings.FYMthsName(index).ToString)
            Next

            For index As Integer = 0 To InitialSettings.FYs.Count - 1
                FiscalYear_Cbx.Items.Add(InitialSettings.FYs.Item(index))

                ' The caller's FiscalYear wins over InitialSettings.CurrentFY. The assignment sits
                ' inside the loop, so it is retried after each item is added.
                If FiscalYear <> "" Then
                    FiscalYear_Cbx.Text = FiscalYear
                Else
                    If Not InitialSettings.CurrentFY = "" Then
                        FiscalYear_Cbx.Text = InitialSettings.CurrentFY
                    End If
                End If
            Next

            'If the text is empty
            If FiscalYear_Cbx.Text = "" Then
                ' If neither value produced a selection, the last year in the list is chosen. With
                ' three years, for example, index 2 is selected.
                FiscalYear_Cbx.SelectedIndex = InitialSettings.FYs.Count - 1
            End If
        Else 'FY has NOT been Set
            FiscalYear_Cbx.Items.Add("...Setup...")
        End If
    End Sub

    ''' <summary>
    ''' The blank first entry stands for "any status". Orders have Open and Invoiced, while invoices
    ''' and receipts get the payment states. Receipts hide the status box later in
    ''' PopulateOrderList.
    ''' </summary>
    Sub PopulateStatus()
        On Error Resume Next

        Status_Cbx.Items.Clear()
        Status_Cbx.Items.Add("")

        If TransType = "SO" Or TransType = "SI_SO" Then
            Status_Cbx.Items.Add("Open")
            Status_Cbx.Items.Add("Invoiced")
            ' Find SO on the invoice locks the list to open orders; the "Open" it sets before
            ' the items exist is lost on this drop-down list, so it is chosen here.
            If TransType = "SI_SO" Then Status_Cbx.SelectedItem = "Open"
        Else
            Status_Cbx.Items.Add("Open")
            Status_Cbx.Items.Add("Partially Paid")
            Status_Cbx.Items.Add("Paid")
        End If
    End Sub

    ''' <summary>
    ''' Fills the customer filter with the Account field of COA rows tagged Customer of type
    ''' Account, in COA.Index order. The leading blank item lets the user clear the filter.
    ''' </summary>
    Sub PopulateCustomers()
        Dim connection, connection_budget As New ADODB.Connection
        Try
            Dim RS As New ADODB.Recordset
            Dim RS_Budget As New ADODB.Recordset
            Dim SQL, CustomerStr, vendorstr As String
            Dim i, ic As Integer

            'Clear Combo
            Customer_Cbx.Items.Clear()
            Customer_Cbx.Items.Add("")
            SQL = "select * from COA where COA.Tag='Customer' and COA.Type='Account' Order by COA.Index"

            connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            connection.Open()

            'Recordset - Customers
            RS.Open(SQL, connection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            ' RecordCount is reliable here because the recordset is opened with a static cursor.
            ' The loop walks exactly that many rows with MoveNext.
            If RS.RecordCount > 0 Then
                RS.MoveFirst()

                For i = 0 To RS.RecordCount - 1
                    Customer_Cbx.Items.Add(RS.Fields("Account").Value)
                    RS.MoveNext()
                Next
            End If

            RS.Close()
            connection.Close()

        Catch ex As Exception
            If connection.State = ADODB.ObjectStateEnum.adStateOpen Then connection.Close()
            ' Without a database the order list, loaded next, tells the user and closes the form.
            DBCheck()
            ' An error message is shown only while the database is reachable. A lost connection is
            ' left for PopulateOrderList to report.
            If DBConnected Then MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the current TransType and filter values. The table name is both the
    ''' FROM source and the prefix for each field. For example, TransType SO with search text "12"
    ''' and status Open gives " Where SO.SO_No like '%12%' and SO.Status = 'Open'", and rows are
    ''' ordered by Trans_No, newest first.
    ''' </summary>
    Sub PopulateOrderList()
        On Error GoTo ErrorHandler

        Dim connection, connection_Acc As New ADODB.Connection
        Dim RS, RS_Acc As New ADODB.Recordset
        Dim Where, Trans, NoPrefix As String


        ' Rows are cleared first so the loop index i below matches the index of each newly added
        ' row.
        DG_Report.Rows.Clear()

        ' SI_SO reads the same SO table as SO. Only Ok_Btm_Click and the status preset treat it
        ' differently.
        If TransType = "SO" Or TransType = "SI_SO" Then
            Trans = "SO"
            NoPrefix = "SO"
            DG_Report.Columns(0).HeaderText = "Order No."
            DG_Report.Columns(1).HeaderText = "Order Date"
            Me.Text = "Sales Order List"
        ElseIf TransType = "SI" Then
            Trans = "SI"
            NoPrefix = "SI"
            DG_Report.Columns(0).HeaderText = "Invoice No."
            DG_Report.Columns(1).HeaderText = "Invoice Date"
            Me.Text = "Sales Invoice List"
        ElseIf TransType = "RC" Then
            ' Receipts reuse the order and invoice columns. Columns 5, 6 and 8 are renamed to hold
            ' receipt type, check number and cash account, and some widths are adjusted for them.
            Trans = "RC"
            NoPrefix = "RC"
            Status_Lbl.Visible = False
            Status_Cbx.Visible = False
            DG_Report.Columns(0).HeaderText = "Receipt No."
            DG_Report.Columns(1).HeaderText = "Receipt Date"
            DG_Report.Columns(5).HeaderText = "Receipt Type"
            DG_Report.Columns(6).HeaderText = "Check/Ref #"
            DG_Report.Columns(2).Width = 100
            DG_Report.Columns(8).Width = 100
            DG_Report.Columns(6).Width = 75
            DG_Report.Columns(8).HeaderText = "Cash Acc."
            Me.Text = "Receipt List"
        End If

        'Filters
        If Search_Txt.Text <> "" Or Status_Cbx.Text <> "" Or FiscalYear_Cbx.Text <> "" Or Customer_Cbx.Text <> "" Then
            Where = " Where "
        End If

        'Search Text
        If Search_Txt.Text <> "" Then
            ' Each clause checks whether Where is still exactly " Where " to decide if it is the
            ' first condition or needs a leading " and ".
            If Where = " Where " Then
                ' Apostrophes in the search text go through ReplaceApost before being placed
                ' inside the quoted LIKE pattern.
                Where = Where & Trans & "." & NoPrefix & "_No like '%" & ReplaceApost(Search_Txt.Text) & "%'"
            Else
                Where = Where & " and " & Trans & "." & NoPrefix & "_No like '%" & ReplaceApost(Search_Txt.Text) & "%'"
            End If
        End If

        'Customer
        If Customer_Cbx.Text <> "" Then
            If Where = " Where " Then
                ' The customer combo holds account text, so GetAcc_ID turns it into the value
                ' compared with the stored CustomerAcc_ID.
                Where = Where & Trans & ".CustomerAcc_ID ='" & GetAcc_ID(Customer_Cbx.Text) & "'"
            Else
                Where = Where & " and " & Trans & ".CustomerAcc_ID ='" & GetAcc_ID(Customer_Cbx.Text) & "'"
            End If
        End If

        'Status
        If Status_Cbx.Text <> "" Then
            If Where = " Where " Then
                Where = Where & Trans & ".Status = '" & Status_Cbx.Text & "'"
            Else
                Where = Where & " and " & Trans & ".Status = '" & Status_Cbx.Text & "'"
            End If
        End If

        'Fiscal Year
        If FiscalYear_Cbx.Text <> "" Then
            If Where = " Where " Then
                Where = Where & Trans & ".Fiscal_Year = '" & FiscalYear & "'"
            Else
                Where = Where & " and " & Trans & ".Fiscal_Year = '" & FiscalYear & "'"
            End If

            ' The month condition always starts with " and " because the fiscal-year clause is
            ' always added before it. Without a fiscal year, the month filter is ignored.
            If Month_Cbx.Text <> "" Then
                Where = Where & " and Month(" & Trans & ".Trans_Date) = " & InitialSettings.FYMthNameToMthNo(Month_Cbx.Text)
            End If
        End If

        Dim SQL As String = "select * from " & Trans & Where & " Order by " & Trans & ".Trans_No Desc"
        connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        connection.Open()

        'Recordset - Order
        RS.Open(SQL, connection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)


        If RS.RecordCount > 0 Then
            RS.MoveFirst()

            ' Orders and invoices fill columns 5 to 9 from salesperson, job, status and total.
            ' Receipts fill them from receipt type, check number, cash account and amount. Columns
            ' 0 to 4, 10 and 11 are filled the same way in both loops.
            If Not Trans = "RC" Then
                For i As Integer = 0 To RS.RecordCount - 1
                    DG_Report.Rows.Add()

                    DG_Report.Rows(i).Cells(0).Value = RS.Fields(Trans & "_No").Value
                    ' The number and date come from fields named after the table, such as SO_No
                    ' and SO_Date. Trans_Date, Trans_No and Trans_ID are common field names in
                    ' every table.
                    DG_Report.Rows(i).Cells(1).Value = FormatDateTime(RS.Fields(Trans & "_Date").Value, DateFormat.ShortDate)
                    DG_Report.Rows(i).Cells(2).Value = GetAccount(RS.Fields("CustomerAcc_ID").Value)
                    DG_Report.Rows(i).Cells(3).Value = RS.Fields("Trans_ID").Value
                    DG_Report.Rows(i).Cells(4).Value = FormatDateTime(RS.Fields("Trans_Date").Value, DateFormat.ShortDate)
                    DG_Report.Rows(i).Cells(5).Value = RS.Fields("Salesperson").Value
                    DG_Report.Rows(i).Cells(6).Value = RS.Fields("Job").Value
                    DG_Report.Rows(i).Cells(7).Value = FormatDateTime(RS.Fields("Due_Date").Value, DateFormat.ShortDate)
                    DG_Report.Rows(i).Cells(8).Value = RS.Fields("Status").Value
                    DG_Report.Rows(i).Cells(9).Value = RS.Fields("Total").Value
                    DG_Report.Rows(i).Cells(10).Value = RS.Fields("Trans_No").Value
                    DG_Report.Rows(i).Cells(11).Value = RS.Fields("Fiscal_Year").Value

                    RS.MoveNext()
                Next
            Else
                For i As Integer = 0 To RS.RecordCount - 1
                    DG_Report.Rows.Add()

                    DG_Report.Rows(i).Cells(0).Value = RS.Fields(Trans & "_No").Value
                    DG_Report.Rows(i).Cells(1).Value = FormatDateTime(RS.Fields(Trans & "_Date").Value, DateFormat.ShortDate)
                    DG_Report.Rows(i).Cells(2).Value = GetAccount(RS.Fields("CustomerAcc_ID").Value)
                    DG_Report.Rows(i).Cells(3).Value = RS.Fields("Trans_ID").Value
                    DG_Report.Rows(i).Cells(4).Value = FormatDateTime(RS.Fields("Trans_Date").Value, DateFormat.ShortDate)
                    DG_Report.Rows(i).Cells(5).Value = RS.Fields("ReceiptType").Value
                    DG_Report.Rows(i).Cells(6).Value = RS.Fields("CheckNo").Value
                    DG_Report.Rows(i).Cells(7).Value = FormatDateTime(RS.Fields("Due_Date").Value, DateFormat.ShortDate)
                    DG_Report.Rows(i).Cells(8).Value = GetAccount(RS.Fields("CashAcc_ID").Value)
                    DG_Report.Rows(i).Cells(9).Value = RS.Fields("Amount").Value
                    DG_Report.Rows(i).Cells(10).Value = RS.Fields("Trans_No").Value
                    DG_Report.Rows(i).Cells(11).Value = RS.Fields("Fiscal_Year").Value

                    RS.MoveNext()
                Next
            End If
        End If

        RS.Close()
        connection.Close()

        'Clear Selection
        If Not DG_Report.CurrentCell Is Nothing Then
            DG_Report.CurrentCell.Selected = False
            DG_Report.CurrentCell = Nothing
        End If
        Exit Sub

ErrorHandler:
        If connection.State = ADODB.ObjectStateEnum.adStateOpen Then connection.Close()
        ' If the database is no longer connected, the form disposes itself instead of showing the
        ' generic message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Typing already reloads through TextChanged. Enter forces one more reload with the text as it
    ''' stands.
    ''' </summary>
    Private Sub Customer_Cbx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Customer_Cbx.KeyDown
        On Error Resume Next

        'Enter
        If e.KeyCode = Keys.Enter Then
            PopulateOrderList()
        End If
    End Sub

    Private Sub Customer_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Customer_Cbx.SelectedIndexChanged
        On Error Resume Next

        'Populate Order List
        PopulateOrderList()
    End Sub

    ''' <summary>
    ''' Down moves from the search box into the grid, selecting the first row when it is current.
    ''' DG_Report_KeyDown sends Up on the first row back here.
    ''' </summary>
    Private Sub Search_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Search_Txt.KeyDown
        On Error Resume Next

        'Down
        If e.KeyCode = Keys.Down Then
            If Not DG_Report.CurrentRow Is Nothing Then
                If DG_Report.CurrentRow.Index = 0 Then
                    DG_Report.Rows(0).Selected = True
                End If
            End If

            DG_Report.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke runs a new query, so the list narrows as the user types.
    ''' </summary>
    Private Sub Search_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Search_Txt.TextChanged
        On Error Resume Next

        'Populate Order List
        PopulateOrderList()
    End Sub

    Private Sub Status_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status_Cbx.SelectedIndexChanged
        On Error Resume Next

        'Populate Order List
        PopulateOrderList()
    End Sub

    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        On Error Resume Next

        ' The placeholder selection opens the control form and steps through its setup buttons in
        ' order to reach fiscal-year settings. It then resets the selection and closes this list.
        If FiscalYear_Cbx.Text = "...Setup..." Then
            Main_Frm.Control_Btm.PerformClick()
            Control_Frm.Focus()
            Control_Frm.Activate()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.FiscalYear_Btm.PerformClick()
            Control_Frm.FYSettings_Btm.PerformClick()
            FiscalYear_Cbx.SelectedIndex = 0
            Me.Close()

            'Release Resources
            Me.Dispose()
            GC.Collect()
        Else
            ' The combo text is copied into FiscalYear here because the query's fiscal-year clause
            ' reads the field, not the combo.
            FiscalYear = FiscalYear_Cbx.Text
            Me.PopulateOrderList()
        End If
    End Sub

    Private Sub Cancel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click
        On Error Resume Next

        'Close Form
        Me.Close()

        'Release Resources
        Me.Dispose()
        GC.Collect()
    End Sub

    Private Sub Ok_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Btm.Click
        On Error Resume Next

        ' A current cell is required. Values come from the current row's hidden key columns, not
        ' from the clicked cell.
        If Not DG_Report.CurrentCell Is Nothing Then
            SelectedTrans_ID = DG_Report.Item(3, DG_Report.CurrentRow.Index).Value
            SelectedTrans_No = DG_Report.Item(10, DG_Report.CurrentRow.Index).Value
            SelectedFiscalYear = DG_Report.Item(11, DG_Report.CurrentRow.Index).Value
        Else
            MsgBox("Please select a Document from the list below.", , TransType & " Selection")
            Exit Sub
        End If

        If TransType = "SI" Then

            ' Loading an existing invoice is refused while SI_Frm is editing a new document, so
            ' that work is not replaced. The SO and RC branches apply the same rule to their own
            ' forms.
            If SI_Frm.EditMode = True Then
                MsgBox("Currently a new Document is being proccessed. This function is not allowed while a new document is in progress!", , "Selection")
                Exit Sub
            End If

            SI_Frm.MdiParent = Main_Frm
            SI_Frm.Show()
            SI_Frm.Focus()
            ' TransNo and the fiscal-year text are assigned before FindEntry, so they are in place
            ' for that call.
            SI_Frm.TransNo = SelectedTrans_No
            SI_Frm.FiscalYear_Cbx.Text = SelectedFiscalYear
            SI_Frm.FindEntry()

        ElseIf TransType = "SO" Then

            If SO_Frm.EditMode = True Then
                MsgBox("Currently a new Document is being proccessed. This function is not allowed while a new document is in progress!", , "Selection")
                Exit Sub
            End If

            SO_Frm.MdiParent = Main_Frm
            SO_Frm.Show()
            SO_Frm.Focus()
            SO_Frm.TransNo = SelectedTrans_No
            SO_Frm.FiscalYear_Cbx.Text = SelectedFiscalYear
            SO_Frm.FindEntry()

        ElseIf TransType = "SI_SO" Then

            ' In SI_SO mode the invoice form is already open. It receives the order's Trans_ID,
            ' not its number, and loads the order through FindSO.
            SI_Frm.Focus()
            SI_Frm.SalesOrder_Txt.Text = SelectedTrans_ID
            SI_Frm.FindSO()

        ElseIf TransType = "RC" Then

            If RC_Frm.EditMode = True Then
                MsgBox("Currently a new Document is being proccessed. This function is not allowed while a new document is in progress!", , "Selection")
                Exit Sub
            End If

            RC_Frm.MdiParent = Main_Frm
            RC_Frm.Show()
            RC_Frm.Focus()
            RC_Frm.FiscalYear_Cbx.Text = SelectedFiscalYear

            If TransType = "RC" Then

                RC_Frm.MdiParent = Main_Frm
                RC_Frm.Show()
                RC_Frm.Focus()
                RC_Frm.TransNo = SelectedTrans_No
                RC_Frm.FiscalYear_Cbx.Text = SelectedFiscalYear
                RC_Frm.FindEntry()
            End If
        End If

        'Close Form
        Me.Close()

        'Release Resources
        Me.Dispose()
        GC.Collect()
    End Sub

    Private Sub DG_Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG_Report.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Enter Then
            Ok_Btm.PerformClick()
        End If

        ' Up on the first row gives focus back to the search box and clears the grid selection,
        ' pairing with Search_Txt_KeyDown.
        If Not DG_Report.CurrentCell Is Nothing Then
            If e.KeyCode = Keys.Up And DG_Report.CurrentCell.RowIndex = 0 Then
                Search_Txt.Focus()
                DG_Report.ClearSelection()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Custom ordering for column sorts. Empty or DBNull cells sort after filled ones in ascending
    ''' order.
    ''' </summary>
    Private Sub DG_Report_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DG_Report.SortCompare
        Try
            If e.CellValue1 Is Nothing OrElse e.CellValue1.Equals(DBNull.Value) Then
                If e.CellValue2 Is Nothing OrElse e.CellValue2.Equals(DBNull.Value) Then
                    e.SortResult = 0
                Else
                    e.SortResult = 1
                End If
            Else
                If e.CellValue2 Is Nothing OrElse e.CellValue2.Equals(DBNull.Value) Then
                    e.SortResult = -1
                Else
                    ' Columns 1, 4 and 7 hold ShortDate text, so they are compared as dates. A
                    ' plain text comparison would order them by characters instead of by calendar.
                    ' Other columns use their own IComparable ordering.
                    If (e.Column.Index = 1 OrElse e.Column.Index = 4 OrElse e.Column.Index = 7) AndAlso IsDate(e.CellValue1) AndAlso IsDate(e.CellValue2) Then
                        e.SortResult = Date.Compare(CDate(e.CellValue1), CDate(e.CellValue2))
                    Else
                        e.SortResult = DirectCast(e.CellValue1, IComparable).CompareTo(DirectCast(e.CellValue2, IComparable))
                    End If
                End If
            End If

            ' Handled tells the grid to use SortResult instead of its default comparison.
            e.Handled = True
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub DG_Report_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellDoubleClick
        On Error Resume Next

        'Populate OK
        Ok_Btm.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the journal entry form in the main window, starts a new entry there, and then closes
    ''' this list.
    ''' </summary>
    Private Sub JE_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        'JE Form
        JE_Frm.MdiParent = Main_Frm
        JE_Frm.Show()
        JE_Frm.Focus()
        JE_Frm.New_Btm.PerformClick()

        'Close Form
        Me.Close()

        'Release Resources
        Me.Dispose()
        GC.Collect()
    End Sub

    Private Sub FiscalYear_Cbx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.Click

    End Sub

    Private Sub SI_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        'SI Form
        SI_Frm.MdiParent = Main_Frm
        SI_Frm.Show()
        SI_Frm.Focus()
        SI_Frm.New_Btm.PerformClick()

        'Close Form
        Me.Close()

        'Release Resources
        Me.Dispose()
        GC.Collect()
    End Sub

    Private Sub RC_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        RC_Frm.MdiParent = Main_Frm
        RC_Frm.Show()
        RC_Frm.Focus()
        RC_Frm.New_Btm.PerformClick()

        'Close Form
        Me.Close()

        'Release Resources
        Me.Dispose()
        GC.Collect()
    End Sub

    Private Sub Customer_Cbx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Customer_Cbx.TextChanged
        On Error Resume Next

        'Populate Order List
        PopulateOrderList()
    End Sub

    ''' <summary>
    ''' SO opens a new sales order. Every other TransType, including RC, opens a new sales invoice.
    ''' </summary>
    Private Sub New_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.Click
        On Error Resume Next

        If TransType = "SO" Then

            'SO Form
            SO_Frm.MdiParent = Main_Frm
            SO_Frm.Show()
            SO_Frm.Focus()
            SO_Frm.New_Btm.PerformClick()

            'Close Form
            Me.Close()

            'Release Resources
            Me.Dispose()
            GC.Collect()

        Else
            'SI Form
            SI_Frm.MdiParent = Main_Frm
            SI_Frm.Show()
            SI_Frm.Focus()
            SI_Frm.New_Btm.PerformClick()

            'Close Form
            Me.Close()

            'Release Resources
            Me.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Copies the grid into a new workbook of the shared Excel application. Headers go in row 1, in
    ''' bold, and data starts at row 2 (grid row 0 becomes sheet row 2).
    ''' </summary>
    Private Sub ExportToExcel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.Click
        Dim xSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim row, col, c As Integer

        Try
            'Open an EXCEL Sheet
            ExcelApplication.Visible = True
            ExcelWorkbook = ExcelApplication.Workbooks.Add

            xSheet = ExcelWorkbook.ActiveSheet

            'Header Caption
            col = 0

            ' col runs in step with idx, while c counts only visible columns. Hidden grid columns
            ' therefore leave no gap: if only grid column 3 is hidden, grid column 4 is written to
            ' sheet column 4.
            For idx As Integer = 0 To DG_Report.Columns.Count - 1
                If DG_Report.Columns(col).Visible = True Then
                    c = c + 1
                    xSheet.Cells(1, c).Value = DG_Report.Columns(col).HeaderText
                    xSheet.Cells(1, c).font.bold = True
                End If
                col = col + 1
            Next

            xSheet.Rows(2).select()

            'Populate Data
            c = 0

            For row = 0 To DG_Report.Rows.Count - 1

                col = 0
                c = 0

                For idx As Integer = 0 To DG_Report.Columns.Count - 1
                    If DG_Report.Columns(col).Visible = True Then
                        c = c + 1
                        ' Empty grid cells are written as empty strings.
                        If DG_Report.Item(col, row).Value Is Nothing Then
                            xSheet.Cells(row + 2, c).value = ""
                        Else
                            xSheet.Cells(row + 2, c).value = DG_Report.Item(col, row).Value
                        End If
                    End If
                    col = col + 1
                Next
            Next

            For col = 0 To DG_Report.Columns.Count - 1
                c = col + 1

                If DG_Report.Columns(col).Visible = True Then
                    xSheet.Columns(c).AutoFit()
                End If
            Next

            ' The workbook is left open, and UserControl hands it to the user instead of closing
            ' it with this form.
            ExcelApplication.Visible = True
            ExcelApplication.UserControl = True

        Catch ex As Exception
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        Finally

        End Try
    End Sub

    Private Sub Month_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Month_Cbx.SelectedIndexChanged
        On Error Resume Next
        ' A month change reloads the list. The month only takes effect while a fiscal year is
        ' selected.
        PopulateOrderList()
    End Sub


End Class
