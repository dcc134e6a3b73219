' Sets up and runs a sales-order entry form. On load it fills the customer and revenue-account
' lists from the COA table through ADO, fills the fiscal-year list, styles a four-column line-item
' grid and shows its title in Main_Frm. While EditMode is set, grid edits highlight the edited
' column's header and recompute a row's Total as Qty (column 0) times Unit Price (column 2).
' Keystroke filtering limits the numeric columns to digits and one decimal point. Calculations
' later sums column 3 and adds tax for the total labels, and closing the form asks for
' confirmation while EditMode is set.
Imports System.Text
Partial Public Class SO_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared header fonts, reused by CellBeginEdit and CellEndEdit so that switching a header
    ''' between bold and regular does not build a new Font on every edit.
    ''' </summary>
    Private ReadOnly HeaderRegularFont As Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
    Private ReadOnly HeaderBoldFont As Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

    'Closing event of the form
    Private Sub SO_FrmFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Lets the remaining Main_Frm resets run even if one of these assignments throws.
        On Error Resume Next
        Main_Frm.Save_Tsm.Enabled = False
        Main_Frm.Copy_Tsm.Enabled = False
        Main_Frm.FormTxt.Text = ""
    End Sub

    Private Sub SO_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Only a Yes answer lets the close go ahead; No and Cancel both set e.Cancel, so the
        ' unsaved entry stays open.
        If EditMode Then
            If MsgBox("This entry is not saved yet. Are you sure you want to exit without saving this transaction?", MsgBoxStyle.YesNoCancel, Me.Text) = MsgBoxResult.Yes Then
                'The form will be closed
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub SO_FrmGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
    End Sub

    ''' <summary>
    ''' Sizes the panel the same way Load does: full form width, and the height minus Control_Stp
    ''' and a 3-pixel margin (form 600 high, strip 25 high gives a 572-pixel panel).
    ''' </summary>
    Public Sub Resizing()
        On Error Resume Next
        Main_Pnl.Left = 0
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height - Control_Stp.Height - 3
    End Sub

    Private Sub SO_FrmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Dock = DockStyle.Fill
        Main_Frm.FormTxt.Text = Me.Text
        Main_Frm.CloseAllToolStripMenuItem.Enabled = True
        Seperator_Pnl.Width = Order_Pnl.Width
        ' The ShowInfo check further down sets Info_Pnl.Visible again, so that later check decides
        ' the final visibility.
        If ShowInfoPnl Then
            Info_Pnl.Visible = True
        End If

        Populate_Customers()

        Populate_SalesAcc()
        TransNavigation()
        TransType = "SO"
        Main_Pnl.Left = 0
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height - Control_Stp.Height - 3

        ' GetInitialSettings runs only when connected; otherwise the company labels below show
        ' whatever InitialSettings and the Company values already hold.
        If DBConnected Then
            GetInitialSettings()
        End If

        CompanyName_Lbl.Text = InitialSettings.CompanyName
        CompanyStreet_Lbl.Text = CompanyStreet
        CompanyCity_Lbl.Text = CompanyCity
        CompanyZipCode_Lbl.Text = CompanyZipCode
        CompanyPhoneNo_Lbl.Text = CompanyPhoneNo

        If ShowInfo Then
            Info_Pnl.Visible = True
        Else
            Info_Pnl.Visible = False
        End If

        'Grid Settings
        Dim theFont As Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        ' Header BackColor and ForeColor only take effect once visual styles are turned off for
        ' the headers, so this line must stay ahead of the colour settings.
        DG_Entry.EnableHeadersVisualStyles = False
        Item.HeaderCell.Style.BackColor = Color.WhiteSmoke
        UnitPrice.HeaderCell.Style.BackColor = Color.WhiteSmoke
        Qty.HeaderCell.Style.BackColor = Color.WhiteSmoke
        Total.HeaderCell.Style.BackColor = Color.WhiteSmoke
        Desc.HeaderCell.Style.BackColor = Color.WhiteSmoke

        Qty.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        UnitPrice.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Total.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        Qty.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        UnitPrice.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Total.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Item.HeaderCell.Style.ForeColor = Color.Black
        Desc.HeaderCell.Style.ForeColor = Color.Black
        Qty.HeaderCell.Style.ForeColor = Color.Black
        UnitPrice.HeaderCell.Style.ForeColor = Color.Black
        Total.HeaderCell.Style.ForeColor = Color.Black


        ' C2 shows the price and total as currency with two decimals in the current culture; the
        ' cells keep their numeric values underneath.
        UnitPrice.DefaultCellStyle.Format = "C2"
        Total.DefaultCellStyle.Format = "C2"
        Total.ReadOnly = True
        Item.SortMode = DataGridViewColumnSortMode.NotSortable
        Desc.SortMode = DataGridViewColumnSortMode.NotSortable
        Qty.SortMode = DataGridViewColumnSortMode.NotSortable
        UnitPrice.SortMode = DataGridViewColumnSortMode.NotSortable
        Total.SortMode = DataGridViewColumnSortMode.NotSortable
        DG_Entry.AllowUserToResizeRows = False
        DG_Entry.CellBorderStyle = DataGridViewCellBorderStyle.Raised
        DG_Entry.GridColor = Color.Silver
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.SelectionBackColor = Color.FromArgb(192, 192, 0)
        Item.HeaderText = "Item"
        Item.Name = "Item"
        Item.Width = 100
        Item.MaxInputLength = 25
        Qty.HeaderText = "Qty"
        Qty.Width = 100
        Qty.Name = "Qty"
        Qty.MaxInputLength = 5
        UnitPrice.HeaderText = "Unit Price"
        UnitPrice.Width = 100
        UnitPrice.MaxInputLength = 15
        Total.HeaderText = "Total"
        Total.Name = "Total"
        Total.Width = 100
        Total.MaxInputLength = 15
        Desc.Name = "Item Desciption"
        Desc.Width = 405
        Desc.MaxInputLength = 100
        ' Item is configured but not added to DG_Entry below, so it never appears in the grid.
        Item.Visible = False

        ' The handlers in this form treat index 0 as Qty, 1 as the description, 2 as unit price
        ' and 3 as total, matching this add order, so reordering these adds means changing those
        ' indices too.
        DG_Entry.Columns.Add(Qty)
        DG_Entry.Columns.Add(Desc)
        DG_Entry.Columns.Add(UnitPrice)
        DG_Entry.Columns.Add(Total)

        PopulateFiscalYear()

        ' The status text is also copied into InfoAll.
        NewInfo = "Click the New Button to create a new Order"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        TransNo_Txt.Focus()
    End Sub

    ''' <summary>
    ''' Cell-formatting helper that turns any value DateTime.Parse accepts into
    ''' month/day/two-digit-year text, with month and day not zero-padded. A null value returns at
    ''' once, and text that does not parse leaves FormattingApplied false so the grid falls back to
    ''' its own formatting.
    ''' </summary>
    Private Shared Sub ShortFormDateFormat( _
          ByVal formatting As DataGridViewCellFormattingEventArgs)

        If formatting.Value Is Nothing Then Return

        Try
            'assume the value is datetime
            Dim CellDateValue As DateTime
            CellDateValue = DateTime.Parse(formatting.Value.ToString())

            Dim strDate As New StringBuilder
            strDate.Append(CellDateValue.Month)
            strDate.Append("/")
            strDate.Append(CellDateValue.Day)
            strDate.Append("/")

            'Use last 2 digits of year
            strDate.Append(CellDateValue.Year.ToString().Substring(2))

            formatting.Value = strDate.ToString()
            formatting.FormattingApplied = True

        Catch ex As FormatException
            ' Mark formatting as not applied when the value cast fails.
            formatting.FormattingApplied = False

        End Try
    End Sub

    Private Sub DG_Entry_CellBeginEdit1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DG_Entry.CellBeginEdit
        On Error Resume Next
        If EditMode Then
            ' Marks the column being edited with an amber bold header and disables Save until
            ' Validate has been used again.
            DG_Entry.Columns(e.ColumnIndex).HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
            DG_Entry.Columns(e.ColumnIndex).HeaderCell.Style.Font = HeaderBoldFont
            Save_Btm.Enabled = False
            Validate_Btm.Enabled = True
        End If
    End Sub


    Private Sub DG_Entry_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellEndEdit
        On Error Resume Next
        ' The header colour reset runs even outside EditMode, and all five header fonts go back to
        ' regular at the end of this handler.
        DG_Entry.Columns(e.ColumnIndex).HeaderCell.Style.BackColor = Color.CadetBlue
        DG_Entry.Columns(e.ColumnIndex).HeaderCell.Style.ForeColor = Color.White
        If EditMode Then
            ' Uses CurrentCell rather than e.ColumnIndex and only recomputes after a Qty or Unit
            ' Price edit; for example Qty 3 and price 12.5 give a Total of 37.5.
            If DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 2 Then
                If IsNumeric(DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Value) And IsNumeric(DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value) Then
                    Dim Q As Integer = DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Value
                    Dim P As Decimal = DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value
                    ' Writes the price back as the Decimal P, so the cell holds a number rather
                    ' than the edited text.
                    DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value = P
                    DG_Entry.Item(3, DG_Entry.CurrentCell.RowIndex).Value = DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Value * DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value
                Else
                    ' A Qty with an empty price sets both price and total to 0, so the row still
                    ' counts in Calculations.
                    If Len(DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Value) > 0 And Len(DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value) = 0 Then
                        DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value = 0
                        DG_Entry.Item(3, DG_Entry.CurrentCell.RowIndex).Value = 0
                    End If
                End If
                If DG_Entry.CurrentCell.ColumnIndex = 2 Then
                    ' A price typed with no Qty shows a status prompt, turns the Qty cell pink and
                    ' starts Main_Frm.InfoTimer and Timer1 with TimerCounter reset to 0.
                    If Len(DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value) > 0 And Len(DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Value) = 0 Then
                        NewInfo = "Pease enter the QTY"
                        Main_Frm.ToolStripStatusLabel.Text = NewInfo
                        DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Style.BackColor = Color.Pink
                        Main_Frm.InfoTimer.Enabled = True
                        TimerCounter = 0
                        Timer1.Enabled = True
                    End If
                End If
            End If
        End If
        Item.HeaderCell.Style.Font = HeaderRegularFont
        Qty.HeaderCell.Style.Font = HeaderRegularFont
        UnitPrice.HeaderCell.Style.Font = HeaderRegularFont
        Total.HeaderCell.Style.Font = HeaderRegularFont
        Desc.HeaderCell.Style.Font = HeaderRegularFont
    End Sub

    ''' <summary>
    ''' Rebuilds the fiscal-year list from FYs and selects CurrentFY when it is set. If nothing ends
    ''' up selected, the last entry (index FYs.Count - 1) is chosen, and when no fiscal years are
    ''' set up a single placeholder item is listed instead.
    ''' </summary>
    Public Sub PopulateFiscalYear()
        On Error Resume Next
        FiscalYear_Cbx.Items.Clear()
        If FYSet Then
            For I As Integer = 0 To FYs.Count - 1
                FiscalYear_Cbx.Items.Add(FYs.Item(I))
                If CurrentFY <> "" Then
                    FiscalYear_Cbx.Text = CurrentFY
                    FiscalYear = FiscalYear_Cbx.Text
                End If
            Next
            If FiscalYear_Cbx.Text = "" Then
                FiscalYear_Cbx.SelectedIndex = FYs.Count - 1
            End If
        Else
            FiscalYear_Cbx.Items.Add("...Setup...")
        End If
    End Sub

    ''' <summary>
    ''' Recomputes InvSubtotal, InvTax and InvTotal from the grid. Only rows whose Qty and price are
    ''' both numeric are counted, and their column-3 Total, already set by CellEndEdit, is summed.
    ''' </summary>
    Public Sub Calculations()
        On Error Resume Next
        InvSubtotal = 0.0
        InvTotal = 0.0

        'Sub Totals Calculations
        For i As Integer = 0 To DG_Entry.RowCount - 1
            If IsNumeric(DG_Entry.Item(0, i).Value) And IsNumeric(DG_Entry.Item(2, i).Value) Then
                InvSubtotal += DG_Entry.Item(3, i).Value
            End If
        Next

        'Tax Calculations
        If TaxOverride_Chx.Checked = False Then
            InvTax = 0.0
            ' TaxRate is a percentage: a 200 subtotal at rate 8 gives 16 tax and a 216 total.
            InvTax = InvSubtotal * (TaxRate / 100)
        Else
            ' With the override checked, the tax is whatever the user typed in Tax_Txt, and it is
            ' written back below in currency format.
            InvTax = FormatCurrency(Tax_Txt.Text)
        End If

        InvTotal = InvSubtotal + InvTax

        'Populate the labels of Subtotals and totals
        Subtotal_Lbl.Text = FormatCurrency(InvSubtotal)
        Tax_Txt.Text = FormatCurrency(InvTax)
        Total_Lbl.Text = FormatCurrency(InvTotal)

    End Sub

    ''' <summary>
    ''' Marks FromAccSelection false whenever the grid is editable. When a non-empty Unit Price cell
    ''' is entered, its value is reformatted with a leading digit and grouped thousands, so 0.5
    ''' shows as 0.5 with its zero and large amounts get separators.
    ''' </summary>
    Private Sub DG_Entry_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellEnter
        On Error Resume Next
        If DG_Entry.ReadOnly = False Then
            FromAccSelection = False
        End If
        If DG_Entry.ReadOnly = False Then
            If DG_Entry.CurrentCell.ColumnIndex = 2 Then
                If Len(DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value) > 0 Then
                    DG_Entry.CurrentCell.Value = FormatNumber(DG_Entry.CurrentCell.Value, , True, , True)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The grid reuses one TextBox editing control across cells, so each handler is removed before
    ''' it is added to keep it from being attached twice. The numeric columns get the KeyPress
    ''' filter and the description column gets txtEdit_KeyDown.
    ''' </summary>
    Private Sub DG_Entry_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DG_Entry.EditingControlShowing
        On Error Resume Next
        Dim tb As TextBox = CType(e.Control, TextBox)
        If (DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 2 Or DG_Entry.CurrentCell.ColumnIndex = 3) Then
            RemoveHandler tb.KeyPress, AddressOf txtEdit_KeyPress
            AddHandler tb.KeyPress, AddressOf txtEdit_KeyPress
        ElseIf (DG_Entry.CurrentCell.ColumnIndex = 1) Then
            RemoveHandler tb.KeyDown, AddressOf txtEdit_KeyDown
            AddHandler tb.KeyDown, AddressOf txtEdit_KeyDown
        End If
    End Sub

    ''' <summary>
    ''' The KeyPress handler can stay attached to the shared TextBox while column 1 is edited, so
    ''' the column is checked again here. Digits are accepted except a second 0 when the text is
    ''' exactly "0". One decimal point is allowed, Backspace, Enter and Escape pass through, and
    ''' every other key is rejected.
    ''' </summary>
    Private Sub txtEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        On Error Resume Next
        If (DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 2 Or DG_Entry.CurrentCell.ColumnIndex = 3) Then
            If Char.IsDigit(e.KeyChar) = False Then
                If e.KeyChar = "." Then
                    ' InStr returns the position of an existing point, which is non-zero and
                    ' therefore true, and that blocks a second point.
                    If InStr(DG_Entry.EditingControl.Text, ".", CompareMethod.Text) Then ' if there is already an decimal point do not allow another one
                        e.Handled = True
                    Else
                        e.Handled = False
                    End If
                Else
                    If e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr Then
                        e.Handled = False ' allow Back Space
                    ElseIf e.KeyChar = ChrW(Keys.Escape) Then
                        e.Handled = False ' allow Escape
                    Else
                        ' all other characters are invalid
                        e.Handled = True
                    End If
                End If
            Else
                If e.KeyChar = "0" Then
                    If DG_Entry.EditingControl.Text = "0" Then
                        e.Handled = True
                    End If
                Else
                    e.Handled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills Customer_Cbx with the Account name of every COA row tagged Customer with Type Account.
    ''' The static cursor makes RecordCount exact, so the loop steps through the rows exactly that
    ''' many times. Errors show a message box, and Finally closes the recordset and connection if
    ''' they are still open.
    ''' </summary>
    Public Sub Populate_Customers()
        Dim dbconn01 As ADODB.Connection
        Dim dbcust01 As ADODB.Connection
        Dim RS01 As ADODB.Recordset
        Dim RS02 As ADODB.Recordset
        Dim senq01 As String
        Dim counter As Integer


        Try
            dbconn01 = New ADODB.Connection
            dbcust01 = New ADODB.Connection
            RS01 = New ADODB.Recordset
            RS02 = New ADODB.Recordset
            Customer_Cbx.Items.Clear()
            senq01 = "select * from COA where COA.Tag ='Customer' and COA.Type= 'Account'"
            ' FolderPath and DBFileName are joined directly, so FolderPath must end with a path
            ' separator.
            dbconn01.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            dbconn01.Open()
            RS01.Open(senq01, dbconn01, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If (RS01.RecordCount > 0) Then
                RS01.MoveFirst()
                For counter = 0 To RS01.RecordCount - 1
                    Customer_Cbx.Items.Add(RS01.Fields("Account").Value)
                    RS01.MoveNext()
                Next
            End If
            RS01.Close()
            dbconn01.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        Finally
            ' State is a bit mask, so it is tested with And against adStateOpen rather than
            ' compared for equality.
            If RS01 IsNot Nothing AndAlso (RS01.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RS01.Close()
            If dbconn01 IsNot Nothing AndAlso (dbconn01.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then dbconn01.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Two-step lookup: the account name in Customer_Cbx gives its Acc_ID in COA, and that Acc_ID
    ''' gives the Customers_Details row whose fields fill the customer labels and CustomerID_Txt.
    ''' Apostrophes are doubled in both queries. If no account matches, CustomerList_Frm opens
    ''' modally, seeded with the typed text and this form's name, and the labels are cleared
    ''' afterwards.
    ''' </summary>
    Public Sub GetCustomersInfo()
        Dim dbconn01 As ADODB.Connection
        Dim dbcust01 As ADODB.Connection
        Dim RS01 As ADODB.Recordset
        Dim RS02 As ADODB.Recordset
        Dim senq01 As String
        Dim senq02 As String
        Dim CustAccID As String

        Try
            dbconn01 = New ADODB.Connection
            dbcust01 = New ADODB.Connection
            RS01 = New ADODB.Recordset
            RS02 = New ADODB.Recordset
            senq01 = "select * from COA where COA.Account='" + ReplaceApost(Customer_Cbx.Text) + "' and COA.Type='Account'"
            dbconn01.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            dbconn01.Open()
            RS01.Open(senq01, dbconn01, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If (RS01.RecordCount > 0) Then
                RS01.MoveFirst()
                CustAccID = RS01.Fields("Acc_ID").Value
                senq02 = "select * from Customers_Details where Customers_Details.Acc_ID='" + Replace(CustAccID, "'", "''") + "'"
                dbcust01.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
                dbcust01.Open()
                RS02.Open(senq02, dbcust01, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                If (RS02.RecordCount > 0) Then
                    RS02.MoveFirst()
                    ' A Null field cannot be converted to label text, so it throws, and the Catch
                    ' block clears every customer field without a message.
                    CustomerName_Lbl.Text = RS02.Fields("CustCompanyName").Value
                    CustomerStreetNo_Lbl.Text = RS02.Fields("CustStreet").Value
                    CustomerCity_Lbl.Text = RS02.Fields("CustCity").Value
                    CustomerZipCode_Lbl.Text = RS02.Fields("CustZipCode").Value
                    CustomerPhoneNo_Lbl.Text = RS02.Fields("CustPhoneNo").Value
                    CustomerID_Txt.Text = RS02.Fields("Customer_ID").Value
                Else
                    CustomerName_Lbl.Text = ""
                    CustomerStreetNo_Lbl.Text = ""
                    CustomerCity_Lbl.Text = ""
                    CustomerZipCode_Lbl.Text = ""
                    CustomerPhoneNo_Lbl.Text = ""
                    CustomerID_Txt.Text = ""
                End If
                RS02.Close()
                dbcust01.Close()
            Else
                CustomerList_Frm.Search_Txt.Text = Customer_Cbx.Text
                CustomerList_Frm.FromForm = Me.Name
                CustomerList_Frm.ShowDialog()
                CustomerName_Lbl.Text = ""
                CustomerStreetNo_Lbl.Text = ""
                CustomerCity_Lbl.Text = ""
                CustomerZipCode_Lbl.Text = ""
                CustomerPhoneNo_Lbl.Text = ""
                CustomerID_Txt.Text = ""
            End If

            RS01.Close()
            dbconn01.Close()

        Catch ex As Exception
            CustomerName_Lbl.Text = ""
            CustomerStreetNo_Lbl.Text = ""
            CustomerCity_Lbl.Text = ""
            CustomerZipCode_Lbl.Text = ""
            CustomerPhoneNo_Lbl.Text = ""
            CustomerID_Txt.Text = ""
        Finally
            If RS02 IsNot Nothing AndAlso (RS02.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RS02.Close()
            If dbcust01 IsNot Nothing AndAlso (dbcust01.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then dbcust01.Close()
            If RS01 IsNot Nothing AndAlso (RS01.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RS01.Close()
            If dbconn01 IsNot Nothing AndAlso (dbconn01.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then dbconn01.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills SalesAcc_Cbx with every Revenue account of Type Account and selects the first one.
    ''' </summary>
    Public Sub Populate_SalesAcc()
        Dim dbconn01 As ADODB.Connection
        Dim dbcust01 As ADODB.Connection
        Dim RS01 As ADODB.Recordset
        Dim RS02 As ADODB.Recordset
        Dim senq01 As String
        Dim counter As Integer


        Try
            dbconn01 = New ADODB.Connection
            dbcust01 = New ADODB.Connection
            RS01 = New ADODB.Recordset
            RS02 = New ADODB.Recordset
            SalesAcc_Cbx.Items.Clear()
            senq01 = "select * from COA where COA.Cat='Revenue' and COA.Type='Account'"
            dbconn01.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            dbconn01.Open()
            RS01.Open(senq01, dbconn01, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If (RS01.RecordCount > 0) Then
                RS01.MoveFirst()
                For counter = 0 To RS01.RecordCount - 1
                    SalesAcc_Cbx.Items.Add(RS01.Fields("Account").Value)
                    RS01.MoveNext()
                Next
            End If
            RS01.Close()
            dbconn01.Close()
            ' When no revenue accounts exist, index 0 is out of range; the empty catch below
            ' swallows that ArgumentOutOfRangeException, so no message box appears and the list
            ' stays empty.
            SalesAcc_Cbx.SelectedIndex = 0
        Catch ex As ArgumentOutOfRangeException

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

End Class
