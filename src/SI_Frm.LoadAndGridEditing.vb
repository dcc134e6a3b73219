' Sets up and runs the line-item entry screen of a customer transaction form backed by an Access
' database read through ADODB. On load it fills the customer and revenue-account combos, reads
' company settings, builds the grid columns and fills the fiscal-year list. While a user edits, a
' key filter limits the numeric columns, CellBeginEdit and CellEndEdit highlight the active header
' and compute each line's total, and Calculations sums those totals and adds tax. The shared
' EditMode flag gates the edit behaviour and the unsaved-exit prompt. Main_Frm's entry menu
' mirrors this form's buttons through ActivateMainMenu and is hidden on Deactivate.
Imports System.Text
Imports ADODB

Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two shared header fonts, reused by CellBeginEdit (bold) and CellEndEdit (regular), so an
    ''' edit does not build a new Font object each time.
    ''' </summary>
    Private ReadOnly HeaderRegularFont As Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
    Private ReadOnly HeaderBoldFont As Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

#Region "Activate/Desactivate MenuStrip"
    ''' <summary>
    ''' Shows Main_Frm's entry menu under this form's caption and copies each toolbar button's
    ''' Enabled state onto the matching menu item, so the menu offers exactly the actions the
    ''' buttons offer at that moment.
    ''' </summary>
    Private Sub ActivateMainMenu()
        ' Any failure while touching Main_Frm is skipped and the remaining menu updates still run.
        On Error Resume Next
        'Reset Main Menu Entry
        Main_Frm.Entry_Mnu.Visible = True
        Main_Frm.Entry_Mnu.Text = Me.Text

        ' The same pattern repeats for each button: enabled button means enabled menu item,
        ' otherwise disabled.
        If New_Btm.Enabled = True Then
            Main_Frm.New_Tsm.Enabled = True
        Else
            Main_Frm.New_Tsm.Enabled = False
        End If
        If Edit_Btm.Enabled = True Then
            Main_Frm.Edit_tsm.Enabled = True
        Else
            Main_Frm.Edit_tsm.Enabled = False
        End If
        If Save_Btm.Enabled = True Then
            Main_Frm.Save_Tsm.Enabled = True
        Else
            Main_Frm.Save_Tsm.Enabled = False
        End If
        If Cancel_Btm.Enabled = True Then
            Main_Frm.Cancel_Tsm.Enabled = True
        Else
            Main_Frm.Cancel_Tsm.Enabled = False
        End If
        If Delete_Btm.Enabled = True Then
            Main_Frm.Delete_Tsm.Enabled = True
        Else
            Main_Frm.Delete_Tsm.Enabled = False
        End If
        If Validate_Btm.Enabled = True Then
            Main_Frm.Validate_Tsm.Enabled = True
        Else
            Main_Frm.Validate_Tsm.Enabled = False
        End If
        If ExportToExcel_Btm.Enabled = True Then
            Main_Frm.ExportToExcel_Tsm.Enabled = True
        Else
            Main_Frm.ExportToExcel_Tsm.Enabled = False
        End If
        If ExportToPdf_Btm.Enabled = True Then
            Main_Frm.ExportToPDF_Tsm.Enabled = True
        Else
            Main_Frm.ExportToPDF_Tsm.Enabled = False
        End If
        ' These visibilities are fixed for this form whatever the button states are: copy and both
        ' exports are shown, and reverse is hidden.
        Main_Frm.Copy_Tsm.Visible = True
        Main_Frm.Reverse_Tsm.Visible = False
        Main_Frm.ExportToExcel_Tsm.Visible = True
        Main_Frm.ExportToPDF_Tsm.Visible = True
        Main_Frm.ExportSeprator.Visible = True
    End Sub
#End Region

#Region "Close Form"
    ''' <summary>
    ''' Hides the entry menu when focus leaves this form; ActivateMainMenu shows it again.
    ''' </summary>
    Private Sub SI_Frm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        On Error Resume Next
        Main_Frm.Entry_Mnu.Visible = False
    End Sub
    ''' <summary>
    ''' After closing, clears this form's caption from Main_Frm and disables save and copy so they
    ''' do not act on a closed form.
    ''' </summary>
    Private Sub SI_FrmFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next

        Main_Frm.Save_Tsm.Enabled = False
        Main_Frm.Copy_Tsm.Enabled = False
        Main_Frm.FormTxt.Text = ""
    End Sub
    ''' <summary>
    ''' Only an entry in EditMode prompts. The dialog offers Yes, No and Cancel, and any answer
    ''' other than Yes cancels the close.
    ''' </summary>
    Private Sub SI_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next


        If EditMode = True Then
            If MsgBox("This entry is not saved yet. Are you sure you want to exit without saving this transaction?", MsgBoxStyle.YesNoCancel, Me.Text) <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the panel layout done at load so the panel fills the form width and the height left
    ''' above Control_Stp.
    ''' </summary>
    Public Sub Resizing()
        On Error Resume Next

        Main_Pnl.Left = 0
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height - Control_Stp.Height - 3
    End Sub
#End Region

#Region "Load Form"
    ''' <summary>
    ''' Load order matters: the combos are filled first, company settings are refreshed only when
    ''' the database is connected, and the fiscal years are filled after that because
    ''' PopulateFiscalYear reads InitialSettings.
    ''' </summary>
    Private Sub SI_FrmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Errors in any step are skipped, so one failing step does not stop the rest of the setup.
        Me.Dock = DockStyle.Fill
        Main_Frm.FormTxt.Text = Me.Text

        Main_Frm.CloseAllToolStripMenuItem.Enabled = True


        'Show separator
        Seperator_Pnl.Width = Order_Pnl.Width

        'Show Info
        If Settings.ShowInfo = True Then
            Info_Pnl.Visible = True
        Else
            Info_Pnl.Visible = False
        End If


        'load customers
        Populate_Customers()

        ' Fills and preselects the revenue account; an empty account list is caught silently
        ' inside.
        Populate_SalesAcc()

        TransNavigation()
        TransType = "SI"
        'Change Main Form Properties
        Main_Pnl.Left = 0
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height - Control_Stp.Height - 3

        ' Without a connection the company labels below show whatever InitialSettings already
        ' holds.
        If DBConnected = True Then
            InitialSettings.GetInitialSettings()
        End If
        CompanyName_Lbl.Text = InitialSettings.CompanyName
        CompanyStreet_Lbl.Text = InitialSettings.CompanyStreet
        CompanyCity_Lbl.Text = InitialSettings.CompanyCity
        CompanyZipCode_Lbl.Text = InitialSettings.CompanyZipCode
        CompanyPhoneNo_Lbl.Text = InitialSettings.CompanyPhoneNo


        Dim MyFontBold As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        ' Header visual styles must be off, or WinForms ignores the header BackColor and ForeColor
        ' set below and draws its own theme.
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


        ' Prices and totals show as currency with two decimals. Total is read-only because
        ' CellEndEdit computes it from quantity and unit price.
        UnitPrice.DefaultCellStyle.Format = "C2"
        Total.DefaultCellStyle.Format = "C2"
        Total.ReadOnly = True


        ' Sorting is turned off because the edit handlers address lines by row index and fixed
        ' column positions.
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

        ' MaxInputLength caps what the editing text box accepts, for example at most 5 characters
        ' of quantity.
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

        ' Item is hidden and is not among the columns added below.
        Item.Visible = False


        ' The order of these adds matches the positions the cell handlers assume: 0 quantity, 1
        ' description, 2 unit price and 3 total.
        DG_Entry.Columns.Add(Qty)
        DG_Entry.Columns.Add(Desc)
        DG_Entry.Columns.Add(UnitPrice)
        DG_Entry.Columns.Add(Total)
        PopulateFiscalYear()


        ' The prompt is kept in NewInfo and InfoAll as well as the status bar.
        NewInfo = "Click the New Button to create a new Order"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        TransNo_Txt.Focus()
    End Sub

    ''' <summary>
    ''' Rewrites a grid cell's value as month/day/two-digit year, with month and day carrying no
    ''' leading zero.
    ''' </summary>
    Private Shared Sub ShortFormDateFormat(ByVal formatting As DataGridViewCellFormattingEventArgs)
        If formatting.Value IsNot Nothing Then
            Try
                Dim newDate As StringBuilder = New StringBuilder()
                ' DateTime.Parse uses the current culture; text it cannot read raises
                ' FormatException, which is caught below.
                Dim thisDate As DateTime = DateTime.Parse(formatting.Value.ToString())
                newDate.Append(thisDate.Month)
                newDate.Append("/")
                newDate.Append(thisDate.Day)
                newDate.Append("/")
                ' Substring(2) keeps the year from its third digit on, so a year of 1999 becomes
                ' "99".
                newDate.Append(thisDate.Year.ToString().Substring(2))
                formatting.Value = newDate.ToString()
                formatting.FormattingApplied = True
            Catch ex As FormatException
                ' With FormattingApplied set to False the grid falls back to its own formatting of
                ' the raw value.
                formatting.FormattingApplied = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only in EditMode: marks the column being edited with an orange, bold header, disables Save
    ''' and enables Validate, so after any edit the Validate action is the one offered.
    ''' </summary>
    Private Sub DG_Entry_CellBeginEdit1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DG_Entry.CellBeginEdit
        On Error Resume Next
        If EditMode = True Then
            DG_Entry.Columns(e.ColumnIndex).HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
            DG_Entry.Columns(e.ColumnIndex).HeaderCell.Style.Font = HeaderBoldFont
            Save_Btm.Enabled = False

            Validate_Btm.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Ends an edit: recolours the header, recomputes the current row's total when quantity or unit
    ''' price changed, warns when a price has no quantity, and resets all header fonts.
    ''' </summary>
    Private Sub DG_Entry_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellEndEdit
        On Error Resume Next

        ' This recolour happens in every mode, not only in EditMode.
        DG_Entry.Columns(e.ColumnIndex).HeaderCell.Style.BackColor = Color.CadetBlue
        DG_Entry.Columns(e.ColumnIndex).HeaderCell.Style.ForeColor = Color.White

        If EditMode = True Then
            ' Only quantity (0) and unit price (2) feed the line total, so other columns skip the
            ' arithmetic.
            If DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 2 Then


                If IsNumeric(DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Value) = True And IsNumeric(DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value) = True Then
                    ' Both cells must be numeric before this point. Qty converts to an Integer and
                    ' UnitPrice to a Decimal.
                    Dim Qty As Integer = DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Value
                    Dim UnitPrice As Decimal = DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value
                    ' Writing the Decimal back replaces the typed text with a numeric value for
                    ' the C2 format to display.
                    DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value = UnitPrice
                    ' Total = quantity × unit price; for example 3 × 12.50 gives 37.50 in column
                    ' 3.
                    DG_Entry.Item(3, DG_Entry.CurrentCell.RowIndex).Value = DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Value * DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value
                ElseIf Len(DG_Entry.Item(0, DG_Entry.CurrentCell.RowIndex).Value) > 0 And Len(DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value) = 0 Then
                    ' A quantity with an empty price sets price and total to 0, so the row still
                    ' counts as numeric in Calculations.
                    DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value = 0
                    DG_Entry.Item(3, DG_Entry.CurrentCell.RowIndex).Value = 0
                End If
                If DG_Entry.CurrentCell.ColumnIndex = 2 Then
                    ' A price typed with no quantity posts a status message, turns the quantity
                    ' cell pink and restarts the info timers, with TimerCounter reset to 0.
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

        ' Returns every header to the regular font, undoing the bold set in CellBeginEdit.
        Item.HeaderCell.Style.Font = HeaderRegularFont
        Qty.HeaderCell.Style.Font = HeaderRegularFont
        UnitPrice.HeaderCell.Style.Font = HeaderRegularFont
        Total.HeaderCell.Style.Font = HeaderRegularFont
        Desc.HeaderCell.Style.Font = HeaderRegularFont

    End Sub
    ''' <summary>
    ''' Rebuilds the fiscal-year combo from InitialSettings. Without fiscal-year setup it holds only
    ''' a "...Setup..." placeholder.
    ''' </summary>
    Public Sub PopulateFiscalYear()
        On Error Resume Next
        FiscalYear_Cbx.Items.Clear()
        If InitialSettings.FYSet = True Then
            ' Each year is added in list order. When CurrentFY is set, the combo text and the
            ' FiscalYear variable take that value.
            For i As Integer = 0 To InitialSettings.FYs.Count - 1
                FiscalYear_Cbx.Items.Add(InitialSettings.FYs(i))

                If InitialSettings.CurrentFY <> "" Then
                    FiscalYear_Cbx.Text = InitialSettings.CurrentFY
                    FiscalYear = FiscalYear_Cbx.Text
                End If

            Next
            ' When no current year was set, the last year in the list is selected; with an empty
            ' list the index is -1, which clears the selection.
            If FiscalYear_Cbx.Text = "" Then
                FiscalYear_Cbx.SelectedIndex = InitialSettings.FYs.Count - 1

            End If
        Else
            FiscalYear_Cbx.Items.Add("...Setup...")
        End If


    End Sub
    ''' <summary>
    ''' Rebuilds subtotal, tax and total from the grid and writes them to the labels and the tax
    ''' box.
    ''' </summary>
    Public Sub Calculations()
        On Error Resume Next
        ' Zeroing first keeps repeated calls from adding onto earlier totals.
        InvSubtotal = 0
        InvTotal = 0

        ' Only rows whose quantity and unit price are both numeric add their column 3 total, so a
        ' blank new row is skipped.
        For X As Integer = 0 To DG_Entry.RowCount - 1
            If IsNumeric(DG_Entry.Item(0, X).Value) = True And IsNumeric(DG_Entry.Item(2, X).Value) = True Then
                InvSubtotal += DG_Entry.Item(3, X).Value
            End If
        Next


        ' Automatic tax is the subtotal times the percentage rate, for example 200 × 8 / 100 = 16,
        ' giving a total of 216.
        If TaxOverride_Chx.Checked = False Then
            InvTax = 0
            InvTax = InvSubtotal * (InitialSettings.TaxRate / 100)
        Else
            ' With the override checked, the amount typed in Tax_Txt is used as the tax instead.
            InvTax = FormatCurrency((Tax_Txt.Text))
        End If


        InvTotal = InvSubtotal + InvTax

        Subtotal_Lbl.Text = FormatCurrency(InvSubtotal)
        ' Writing the tax back puts it in currency form in the box for either branch.
        Tax_Txt.Text = FormatCurrency((InvTax))
        Total_Lbl.Text = FormatCurrency((InvTotal))
    End Sub

    ''' <summary>
    ''' On entering a cell of an editable grid, clears Settings.FromAccSelection, and a non-empty
    ''' unit-price cell has its value rewritten through FormatNumber.
    ''' </summary>
    Private Sub DG_Entry_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellEnter
        On Error Resume Next


        If DG_Entry.ReadOnly = False Then
            Settings.FromAccSelection = False
        End If
        If DG_Entry.ReadOnly = False Then
            If DG_Entry.CurrentCell.ColumnIndex = 2 Then
                If Len(DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value) > 0 Then

                    DG_Entry.CurrentCell.Value = FormatNumber(DG_Entry.CurrentCell.Value)

                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Hooks key handling onto the grid's editing text box according to the column about to be
    ''' edited.
    ''' </summary>
    Private Sub DG_Entry_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DG_Entry.EditingControlShowing
        On Error Resume Next
        ' A non-TextBox editing control fails this cast, and On Error Resume Next lets the handler
        ' continue.
        Dim validation As TextBox = CType(e.Control, TextBox)
        If DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 2 Or DG_Entry.CurrentCell.ColumnIndex = 3 Then


            ' The grid reuses one editing control, so the handler is removed before it is added
            ' again; otherwise each edit would attach one more copy and the handler would fire
            ' several times per key.
            RemoveHandler validation.KeyPress, AddressOf txtEdit_KeyPress
            AddHandler validation.KeyPress, AddressOf txtEdit_KeyPress
        ElseIf DG_Entry.CurrentCell.ColumnIndex = 1 Then
            RemoveHandler validation.KeyDown, AddressOf txtEdit_KeyDown
            AddHandler validation.KeyDown, AddressOf txtEdit_KeyDown

        End If


    End Sub
    ''' <summary>
    ''' Key filter for the quantity, unit price and total cells. Setting e.Handled to True rejects
    ''' the key.
    ''' </summary>
    Private Sub txtEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        On Error Resume Next



        If DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 2 Or DG_Entry.CurrentCell.ColumnIndex = 3 Then


            ' Among non-digits, a decimal point is allowed only while the text has none, so "12.5"
            ' accepts no second ".".
            If Char.IsDigit(e.KeyChar) = False Then
                If e.KeyChar = "." Then

                    If InStr(DG_Entry.EditingControl.Text, ".", CompareMethod.Text) <> 0 Then
                        e.Handled = True
                    Else
                        e.Handled = False
                    End If
                Else
                    ' Backspace, Enter and Escape pass through so editing, committing and
                    ' cancelling still work; every other non-digit is blocked.
                    If e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr Then
                        e.Handled = False

                    ElseIf e.KeyChar = ChrW(Keys.Escape) Then
                        e.Handled = False
                    Else
                        e.Handled = True
                    End If
                End If

            Else 'digit may be zero
                ' A zero is rejected only while the cell text is just "0". Otherwise the
                ' key passes through.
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
    ''' Fills Customer_Cbx with every COA account whose Tag is Customer and whose Type is Account.
    ''' </summary>
    Public Sub Populate_Customers()
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            Dim cn2 As New ADODB.Connection
            Dim rs2 As New ADODB.Recordset
            Dim Sql, Sql2, Sql3 As String
            Dim lineSplit As String
            Dim i, j, k As Integer


            Customer_Cbx.Items.Clear()

            Sql = "select * from COA where COA.Tag ='Customer' and COA.Type= 'Account'"


            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            cn.Open()
            ' A static cursor is needed so RecordCount holds the real row count that the loop
            ' below relies on.
            rs.Open(Sql, cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If rs.RecordCount > 0 Then
                rs.MoveFirst()

                ' Moves through exactly RecordCount rows, adding each Account value in the order
                ' the query returns them.
                For i = 0 To rs.RecordCount - 1
                    Customer_Cbx.Items.Add(rs("Account").Value)
                    rs.MoveNext()
                Next

            End If

            rs.Close()
            cn.Close()
        Catch ex As Exception
            ' An error is shown in a message box, and the combo keeps whatever was added before
            ' the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        Finally
            ' The bitwise test against adStateOpen closes only what is still open, which covers an
            ' exception thrown partway through.
            If (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            If (cn.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the customer named in Customer_Cbx and fills the customer labels. An unknown name
    ''' opens the customer list dialog, and any error blanks the labels and the ID.
    ''' </summary>
    Public Sub GetCustomersInfo()
        Dim cn As New ADODB.Connection
        Dim cn2 As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        Try


            Dim Sql, Sql2, Sql3, Accid As String
            Dim lineSplit As String
            Dim i, j, k As Integer


            ' The account name goes in as a parameter rather than being joined into the SQL text.
            Sql = "select * from COA where COA.Account=? and COA.Type='Account'"

            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            cn.Open()
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = cn
            cmd.CommandText = Sql
            cmd.Parameters.Append(cmd.CreateParameter("Account", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Customer_Cbx.Text))
            rs.Open(cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If rs.RecordCount > 0 Then

                rs.MoveFirst()
                ' Acc_ID from the matched COA row links the account to its Customers_Details row
                ' in the second query.
                Accid = CStr(rs("Acc_ID").Value)
                Sql2 = "select * from Customers_Details where Customers_Details.Acc_ID=?"
                cn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                cn2.Open()
                Dim cmd2 As New ADODB.Command
                cmd2.ActiveConnection = cn2
                cmd2.CommandText = Sql2
                cmd2.Parameters.Append(cmd2.CreateParameter("Acc_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Accid))
                rs2.Open(cmd2, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                If rs2.RecordCount > 0 Then
                    rs2.MoveFirst()

                    CustomerName_Lbl.Text = CStr(rs2("CustCompanyName").Value)
                    CustomerStreetNo_Lbl.Text = CStr(rs2("CustStreet").Value)
                    CustomerCity_Lbl.Text = CStr(rs2("CustCity").Value)
                    CustomerZipCode_Lbl.Text = CStr(rs2("CustZipCode").Value)
                    CustomerPhoneNo_Lbl.Text = CStr(rs2("CustPhoneNo").Value)
                    ' The customer ID is filled only when the box is empty, so an ID already
                    ' present is kept.
                    If CustomerID_Txt.Text = "" Then
                        CustomerID_Txt.Text = CStr(rs2("Customer_ID").Value)
                    End If
                Else

                    ' An account with no details row blanks the labels but leaves the customer ID
                    ' as it is.
                    CustomerName_Lbl.Text = ""
                    CustomerStreetNo_Lbl.Text = ""
                    CustomerCity_Lbl.Text = ""
                    CustomerZipCode_Lbl.Text = ""
                    CustomerPhoneNo_Lbl.Text = ""


                End If
                rs2.Close()
                cn2.Close()
            Else


                ' No matching account: CustomerList_Frm opens modally with the typed text as its
                ' search and this form's name in FromForm.
                CustomerList_Frm.Search_Txt.Text = Customer_Cbx.Text
                CustomerList_Frm.FromForm = Me.Name

                CustomerList_Frm.ShowDialog()

                ' After the dialog returns, the labels and the ID are cleared here.
                CustomerName_Lbl.Text = ""
                CustomerStreetNo_Lbl.Text = ""
                CustomerCity_Lbl.Text = ""
                CustomerZipCode_Lbl.Text = ""
                CustomerPhoneNo_Lbl.Text = ""
                CustomerID_Txt.Text = ""




            End If


            rs.Close()
            cn.Close()

        Catch ex As Exception
            ' Any error leaves the customer fields blank instead of partly filled.
            CustomerName_Lbl.Text = ""
            CustomerStreetNo_Lbl.Text = ""
            CustomerCity_Lbl.Text = ""
            CustomerZipCode_Lbl.Text = ""
            CustomerPhoneNo_Lbl.Text = ""
            CustomerID_Txt.Text = ""

        Finally
            ' Closes both recordsets and both connections if they are still open, whichever step
            ' failed.
            If (rs2.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs2.Close()
            If (cn2.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then cn2.Close()
            If (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            If (cn.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then cn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Fills SalesAcc_Cbx with every COA account in the Revenue category of Type Account and
    ''' selects the first one.
    ''' </summary>
    Public Sub Populate_SalesAcc()
        Try


            Dim cn As New ADODB.Connection
            Dim cn2 As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim rs2 As New ADODB.Recordset
            Dim Sql, Sql2, Sql3 As String
            Dim lineSplit As String
            Dim i, j, k As Integer


            SalesAcc_Cbx.Items.Clear()

            ' The filter uses COA.Cat, while Populate_Customers filters on COA.Tag.
            Sql = "select * from COA where COA.Cat='Revenue' and COA.Type='Account'"


            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            cn.Open()
            rs.Open(Sql, cn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If rs.RecordCount > 0 Then
                rs.MoveFirst()

                For i = 0 To rs.RecordCount - 1
                    SalesAcc_Cbx.Items.Add(rs("Account").Value)
                    rs.MoveNext()
                Next

            End If

            rs.Close()
            cn.Close()
            ' With no revenue accounts, index 0 is out of range; that exception is caught and
            ' ignored, leaving the combo empty with no message.
            SalesAcc_Cbx.SelectedIndex = 0

        Catch ex As ArgumentOutOfRangeException

        Catch ex As Exception
            ' Any other failure is shown in a message box.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try


    End Sub


#End Region


End Class
