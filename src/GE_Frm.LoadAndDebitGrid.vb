' Builds the GE transaction form when it loads and drives the debit grid (Dr_Entry) as the user
' edits it. The load handler sizes the window, loads settings and fiscal years, and builds two
' grids from the same column pattern: eight columns on the debit grid and five on the credit grid.
' The debit grid's handlers take each edit through one path: highlight the active header, open
' AccountList_Frm for a blank account cell, split or rebuild Amount, Tax and Total, and look up
' the typed account in the COA table. Each edit ends with a call to Calculate. Several handlers
' share form-level state: EditMode gates all editing behaviour, GridType records the active grid,
' and DrAccount, SearchTxt and ShowAccID are handed to the account picker.
Option Explicit On
Imports ADODB

Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    Private Sub GE_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'setup the window
            Me.Dock = DockStyle.Fill
            ' The main form's title box shows this form's caption, and Close All is enabled now
            ' that a child form is open.
            Main_Frm.FormTxt.Text = Me.Text
            Main_Frm.CloseAllToolStripMenuItem.Enabled = True

            ' Main_Pnl spans the full width and ends 3 pixels above the Control_Stp strip, so the
            ' strip is not covered.
            Main_Pnl.Left = 0
            Main_Pnl.Width = Me.Width
            Main_Pnl.Height = Me.Height - Control_Stp.Height - 3

            ' Info_Pnl visibility follows the shared ShowInfo flag each time the form loads.
            If ShowInfo = True Then
                Info_Pnl.Visible = True
            Else
                Info_Pnl.Visible = False
            End If
            Dim ColumnFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            TransType = "GE"

            'Start: Date Grid headers and settings 
            Dr_Entry.EnableHeadersVisualStyles = False
            ' Settings are loaded only when DBConnected is True; with no connection the grids are
            ' still built, but GetInitialSettings is skipped.
            If DBConnected = True Then
                GetInitialSettings()
            End If

            'Dr_Entry
            Account.HeaderCell.Style.BackColor = Color.WhiteSmoke
            AccID.HeaderCell.Style.BackColor = Color.WhiteSmoke
            DrCR.HeaderCell.Style.BackColor = Color.WhiteSmoke

            Account.HeaderCell.Style.ForeColor = Color.Black
            AccID.HeaderCell.Style.ForeColor = Color.Black
            DrCR.HeaderCell.Style.ForeColor = Color.Black

            Amount.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Amount.HeaderCell.Style.ForeColor = Color.Black
            ' The "C" currency format applies only to numeric cell values, which is why the edit
            ' handlers write Amount, Tax and Total back as Decimal.
            Amount.DefaultCellStyle.Format = "C"

            Desc.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Desc.HeaderCell.Style.ForeColor = Color.Black

            Tax.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Tax.HeaderCell.Style.ForeColor = Color.Black
            Tax.DefaultCellStyle.Format = "C"

            Total.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Total.HeaderCell.Style.ForeColor = Color.Black
            Total.DefaultCellStyle.Format = "C"

            AutoCalculateAmt.HeaderCell.Style.BackColor = Color.WhiteSmoke
            AutoCalculateAmt.HeaderCell.Style.ForeColor = Color.Black
            AutoCalculateAmt.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            'Account
            Account.HeaderText = "Account Name"
            Account.Name = "Account"
            Account.Width = 150
            Account.SortMode = DataGridViewColumnSortMode.NotSortable
            'Account ID
            AccID.HeaderText = "Account ID"
            AccID.Name = "AccountID"
            AccID.Width = 80
            AccID.SortMode = DataGridViewColumnSortMode.NotSortable
            'Dr /CR
            DrCR.HeaderText = "Dr/Cr"
            DrCR.Width = 40
            DrCR.ReadOnly = True
            DrCR.Visible = False
            DrCR.SortMode = DataGridViewColumnSortMode.NotSortable
            'Amount
            Amount.HeaderText = "Amount"
            Amount.Name = "Amount"
            Amount.Width = 75
            Amount.SortMode = DataGridViewColumnSortMode.NotSortable
            'Desc
            Desc.Name = "Line Description"
            Desc.SortMode = DataGridViewColumnSortMode.NotSortable
            Desc.MaxInputLength = 255
            Desc.Width = 360
            'Tax
            Tax.HeaderText = "Tax"
            Tax.Name = "Tax"
            Tax.Width = 60
            Tax.SortMode = DataGridViewColumnSortMode.NotSortable
            ' Tax, Total and the Calc column start hidden, so at load the grid shows only account,
            ' amount and description.
            Tax.Visible = False
            'Total
            Total.HeaderText = "Total"
            Total.Name = "Total"
            Total.Width = 75
            Total.SortMode = DataGridViewColumnSortMode.NotSortable
            Total.Visible = False
            'AutoCalculateAmt
            AutoCalculateAmt.HeaderText = "Calc"
            AutoCalculateAmt.Name = "AutoCalculateAmt"
            AutoCalculateAmt.Width = 30
            AutoCalculateAmt.SortMode = DataGridViewColumnSortMode.NotSortable
            AutoCalculateAmt.Visible = False

            Dr_Entry.AllowUserToResizeRows = False
            Dr_Entry.CellBorderStyle = DataGridViewCellBorderStyle.Raised
            Dr_Entry.GridColor = Color.Silver
            Dr_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Dr_Entry.DefaultCellStyle.SelectionBackColor = Color.CadetBlue
            ' The add order fixes the column indices the handlers rely on: Account 0, AccountID 1,
            ' Dr/Cr 2, Amount 3, description 4, Tax 5, Total 6, Calc 7. Reordering these lines
            ' would break every numeric cell reference below.
            Dr_Entry.Columns.Add(Account)
            Dr_Entry.Columns.Add(AccID)
            Dr_Entry.Columns.Add(DrCR)
            Dr_Entry.Columns.Add(Amount)
            Dr_Entry.Columns.Add(Desc)
            Dr_Entry.Columns.Add(Tax)
            Dr_Entry.Columns.Add(Total)
            Dr_Entry.Columns.Add(AutoCalculateAmt)

            'Cr Grid
            Cr_Entry.EnableHeadersVisualStyles = False
            Account2.HeaderCell.Style.BackColor = Color.WhiteSmoke
            AccID2.HeaderCell.Style.BackColor = Color.WhiteSmoke
            DrCr2.HeaderCell.Style.BackColor = Color.WhiteSmoke

            Account2.HeaderCell.Style.ForeColor = Color.Black
            AccID2.HeaderCell.Style.ForeColor = Color.Black
            DrCr2.HeaderCell.Style.ForeColor = Color.Black

            Amount2.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Amount2.HeaderCell.Style.ForeColor = Color.Black
            Amount2.DefaultCellStyle.Format = "C"

            Desc2.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Desc2.HeaderCell.Style.ForeColor = Color.Black

            Tax.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Tax.HeaderCell.Style.ForeColor = Color.Black
            Tax.DefaultCellStyle.Format = "C"

            Total.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Total.HeaderCell.Style.ForeColor = Color.Black
            Total.DefaultCellStyle.Format = "C"

            Account2.HeaderText = "Account Name"
            Account2.Name = "Account"
            Account2.Width = 150
            Account2.SortMode = DataGridViewColumnSortMode.NotSortable

            'Account ID
            AccID2.HeaderText = "Account ID"
            AccID2.Name = "AccountID"
            AccID2.Width = 80
            AccID2.SortMode = DataGridViewColumnSortMode.NotSortable

            'Dr /CR
            DrCr2.HeaderText = "Dr/Cr"
            DrCr2.Width = 40
            DrCr2.ReadOnly = True
            DrCr2.Visible = False
            DrCr2.SortMode = DataGridViewColumnSortMode.NotSortable

            'Amount
            Amount2.HeaderText = "Amount"
            Amount2.Name = "Amount"
            Amount2.Width = 75
            Amount2.SortMode = DataGridViewColumnSortMode.NotSortable

            'Desc
            Desc2.Name = "Line Description"
            Desc2.SortMode = DataGridViewColumnSortMode.NotSortable
            Desc2.MaxInputLength = 255
            Desc2.Width = 360

            Cr_Entry.AllowUserToResizeRows = False
            Cr_Entry.CellBorderStyle = DataGridViewCellBorderStyle.Raised
            Cr_Entry.GridColor = Color.Silver
            Cr_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
            Cr_Entry.DefaultCellStyle.SelectionBackColor = Color.CadetBlue
            ' Cr_Entry gets only the first five columns in the same order, so indices 0–4 match
            ' the debit grid and it has no Tax, Total or Calc column.
            Cr_Entry.Columns.Add(Account2)
            Cr_Entry.Columns.Add(AccID2)
            Cr_Entry.Columns.Add(DrCr2)
            Cr_Entry.Columns.Add(Amount2)
            Cr_Entry.Columns.Add(Desc2)

            Cr_Entry.ClearSelection()
            PopulateFiscalYear()

            ' The prompt appears in the main status bar and is also kept in InfoAll.
            NewInfo = "Click the New Button to create a new transaction"
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            InfoAll = Main_Frm.ToolStripStatusLabel.Text

            TransNo_Txt.Focus()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs when a debit cell enters edit mode. It makes sure a new row is started, blocks saving
    ''' during the edit, and highlights the header of the column being edited.
    ''' </summary>
    Private Sub Dr_Entry_CellBeginEdit1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles Dr_Entry.CellBeginEdit
        ' With On Error Resume Next, a failing statement such as a CurrentCell access is skipped
        ' silently instead of ending the handler.
        On Error Resume Next
        BeginNewRow(Dr_Entry)
        Dim ColumnFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim ActiveColumnFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        ' Save stays disabled while a cell is being edited.
        Save_Btm.Enabled = False

        ' All headers are reset to the regular font first, so at most one header is left bold
        ' after the If chain below.
        Account.HeaderCell.Style.Font = ColumnFont
        AccID.HeaderCell.Style.Font = ColumnFont
        DrCR.HeaderCell.Style.Font = ColumnFont
        Amount.HeaderCell.Style.Font = ColumnFont
        Desc.HeaderCell.Style.Font = ColumnFont
        Tax.HeaderCell.Style.Font = ColumnFont
        Total.HeaderCell.Style.Font = ColumnFont

        ' Highlighting happens only in EditMode and only when the current column is not ReadOnly:
        ' orange background, white bold text.
        If EditMode = True Then
            If Dr_Entry.CurrentCell.ColumnIndex = 0 And Dr_Entry.Columns(0).ReadOnly = False Then
                Account.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Account.HeaderCell.Style.ForeColor = Color.White
                Account.HeaderCell.Style.Font = ActiveColumnFont
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 1 And Dr_Entry.Columns(1).ReadOnly = False Then
                AccID.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                AccID.HeaderCell.Style.ForeColor = Color.White
                AccID.HeaderCell.Style.Font = ActiveColumnFont
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 2 And Dr_Entry.Columns(2).ReadOnly = False Then
                DrCR.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                DrCR.HeaderCell.Style.ForeColor = Color.White
                DrCR.HeaderCell.Style.Font = ActiveColumnFont
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 3 And Dr_Entry.Columns(3).ReadOnly = False Then
                Amount.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Amount.HeaderCell.Style.ForeColor = Color.White
                Amount.HeaderCell.Style.Font = ActiveColumnFont
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 4 And Dr_Entry.Columns(4).ReadOnly = False Then
                Desc.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Desc.HeaderCell.Style.ForeColor = Color.White
                Desc.HeaderCell.Style.Font = ActiveColumnFont
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 5 And Dr_Entry.Columns(5).ReadOnly = False Then
                Tax.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Tax.HeaderCell.Style.ForeColor = Color.White
                Tax.HeaderCell.Style.Font = ActiveColumnFont
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 6 And Dr_Entry.Columns(6).ReadOnly = False Then
                Total.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Total.HeaderCell.Style.ForeColor = Color.White
                Total.HeaderCell.Style.Font = ActiveColumnFont
            End If
            ' Marks the debit grid as the one last being edited.
            GridType = "DrGrid"
        End If
    End Sub

    ' Making a grid read-only (Save, Cancel) clears the ReadOnly that Edit sets on its columns, as
    ' .NET does itself; Mono keeps it, so New and Copy would get read-only account columns.
    Private Sub Entry_ReadOnlyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dr_Entry.ReadOnlyChanged, Cr_Entry.ReadOnlyChanged
        ' Only the change to read-only is handled; sender is late-bound, so the same loop serves
        ' both grids.
        If sender.ReadOnly Then
            For Each TheColumn As DataGridViewColumn In sender.Columns
                TheColumn.ReadOnly = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' A click on a blank account-name or account-ID cell opens the account picker, telling it
    ''' which form called it and passing DrAccount as its tag.
    ''' </summary>
    Private Sub Dr_Entry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dr_Entry.CellClick
        On Error Resume Next

        If EditMode = True Then
            Dr_Entry.CurrentCell.Selected = True
            If e.ColumnIndex = 1 And Dr_Entry.Columns(1).ReadOnly = False Then
                ' Comparing with "" is also True for an empty (Nothing) cell, so the picker opens
                ' for blank cells and a filled cell can be retyped directly.
                If Dr_Entry.CurrentCell.Value = "" Then
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.AccTag = DrAccount
                    AccountList_Frm.ShowDialog()
                End If
            ElseIf e.ColumnIndex = 0 And Dr_Entry.Columns(0).ReadOnly = False Then
                If Dr_Entry.CurrentCell.Value = "" Then
                    ' ShowAccID is cleared only when the picker is opened from the name column.
                    ShowAccID = False
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.AccTag = DrAccount
                    AccountList_Frm.ShowDialog()
                End If
            End If
            GridType = "DrGrid"
        End If
    End Sub

    ''' <summary>
    ''' A click on the Calc column (index 7) treats the row's Total as tax-inclusive and splits it
    ''' into Amount and Tax using TaxRate as a percentage.
    ''' </summary>
    Private Sub Dr_Entry_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dr_Entry.CellContentClick
        On Error Resume Next
        If EditMode = True Then
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 7 Then
                    If IsNumeric(Dr_Entry(6, e.RowIndex).Value) = True Then
                        Dim Total As Decimal = CDec(Dr_Entry(6, e.RowIndex).Value)
                        ' Example: Total 110 with TaxRate 10 gives Amount 110 / 1.1 = 100 and Tax
                        ' 110 − 100 = 10. A non-numeric Total leaves the row unchanged.
                        Dim Amount As Decimal = Total / (1 + (TaxRate / 100))
                        Dim Tax As Decimal = Total - Amount
                        Dr_Entry(3, e.RowIndex).Value = Amount
                        Dr_Entry(5, e.RowIndex).Value = Tax
                        Dr_Entry(2, e.RowIndex).Value = "Dr"
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same picker logic as a single click, but the picker's group filter combo is disabled, so the
    ''' list cannot be switched to another group.
    ''' </summary>
    Private Sub Dr_Entry_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dr_Entry.CellContentDoubleClick
        On Error Resume Next
        If EditMode = True Then
            If e.ColumnIndex = 1 And Dr_Entry.Columns(1).ReadOnly = False Then
                If Dr_Entry.CurrentCell.Value = "" Then
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.AccTag = DrAccount
                    AccountList_Frm.GroupFilter_Cbx.Enabled = False
                    AccountList_Frm.ShowDialog()
                End If
            ElseIf e.ColumnIndex = 0 And Dr_Entry.Columns(0).ReadOnly = False Then
                If Dr_Entry.CurrentCell.Value = "" Then
                    ShowAccID = False
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.AccTag = DrAccount
                    AccountList_Frm.GroupFilter_Cbx.Enabled = False
                    AccountList_Frm.ShowDialog()
                End If
            End If
            GridType = "DrGrid"
        End If
    End Sub

    ''' <summary>
    ''' Runs after a debit cell edit is committed. It recolours the edited header, keeps Amount, Tax
    ''' and Total consistent, updates the Clear button, and resolves the account.
    ''' </summary>
    Private Sub Dr_Entry_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dr_Entry.CellEndEdit
        On Error Resume Next
        If EditMode = True Then
            ' The edited header turns CadetBlue with white text, marking a column that has been
            ' edited.
            If Dr_Entry.CurrentCell.ColumnIndex = 0 And Dr_Entry.Columns(0).ReadOnly = False Then
                Account.HeaderCell.Style.BackColor = Color.CadetBlue
                Account.HeaderCell.Style.ForeColor = Color.White
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 1 And Dr_Entry.Columns(1).ReadOnly = False Then
                AccID.HeaderCell.Style.BackColor = Color.CadetBlue
                AccID.HeaderCell.Style.ForeColor = Color.White
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 3 And Dr_Entry.Columns(3).ReadOnly = False Then
                Amount.HeaderCell.Style.BackColor = Color.CadetBlue
                Amount.HeaderCell.Style.ForeColor = Color.White
                If IsNumeric(Dr_Entry(3, e.RowIndex).Value) = True Then
                    Dim Amount As Decimal = CDec(Dr_Entry(3, e.RowIndex).Value)
                    ' The value is written back as a Decimal so that a typed string becomes a
                    ' number and takes the currency format.
                    Dr_Entry(3, e.RowIndex).Value = Amount
                    ' Total is rebuilt as Amount + Tax; for example, 100 + 10 gives 110. An empty
                    ' Tax converts to 0, so Total equals Amount.
                    Dim Total As Decimal = CDec(Dr_Entry(3, e.RowIndex).Value) + CDec(Dr_Entry(5, e.RowIndex).Value)
                    Dr_Entry(6, e.RowIndex).Value = Total
                    Dr_Entry(2, e.RowIndex).Value = "Dr"
                End If
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 4 And Dr_Entry.Columns(4).ReadOnly = False Then
                Desc.HeaderCell.Style.BackColor = Color.CadetBlue
                Desc.HeaderCell.Style.ForeColor = Color.White
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 5 And Dr_Entry.Columns(5).ReadOnly = False Then
                Tax.HeaderCell.Style.BackColor = Color.CadetBlue
                Tax.HeaderCell.Style.ForeColor = Color.White
                If IsNumeric(Dr_Entry(5, e.RowIndex).Value) = True Then
                    Dim Tax As Decimal = CDec(Dr_Entry(5, e.RowIndex).Value)
                    Dr_Entry(5, e.RowIndex).Value = Tax
                    Dim Total As Decimal = CDec(Dr_Entry(3, e.RowIndex).Value) + CDec(Dr_Entry(5, e.RowIndex).Value)
                    Dr_Entry(6, e.RowIndex).Value = Total
                End If
            ElseIf Dr_Entry.CurrentCell.ColumnIndex = 6 And Dr_Entry.Columns(6).ReadOnly = False Then
                Total.HeaderCell.Style.BackColor = Color.CadetBlue
                Total.HeaderCell.Style.ForeColor = Color.White
                ' A non-numeric or zero Total zeroes Amount, Tax and Total together, so the row
                ' never keeps a partial amount.
                If Not IsNumeric(Dr_Entry(6, e.RowIndex).Value) = True Or Dr_Entry(6, e.RowIndex).Value = 0 Then
                    Dr_Entry(3, e.RowIndex).Value = 0
                    Dr_Entry(5, e.RowIndex).Value = 0
                    Dr_Entry(6, e.RowIndex).Value = 0
                Else
                    Dim Total As Decimal = CDec(Dr_Entry(6, e.RowIndex).Value)
                    Dr_Entry(6, e.RowIndex).Value = Total
                    ' When the new Total no longer equals Amount + Tax, the whole Total moves into
                    ' Amount and Tax becomes 0. For example, with Amount 50 and Tax 5, a Total
                    ' typed as 60 gives Amount 60 and Tax 0.
                    Dim Track As Decimal = CDec(Dr_Entry(3, e.RowIndex).Value + Dr_Entry(5, e.RowIndex).Value)
                    If Not Track = Total Then
                        Dr_Entry(3, e.RowIndex).Value = Dr_Entry(6, e.RowIndex).Value
                        Dr_Entry(5, e.RowIndex).Value = 0
                    End If
                End If
            End If

            ' All header fonts return to regular once editing ends, undoing the bold set in
            ' CellBeginEdit.
            Dim ColumnFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
            Account.HeaderCell.Style.Font = ColumnFont
            AccID.HeaderCell.Style.Font = ColumnFont
            DrCR.HeaderCell.Style.Font = ColumnFont
            Amount.HeaderCell.Style.Font = ColumnFont
            Desc.HeaderCell.Style.Font = ColumnFont
            Tax.HeaderCell.Style.Font = ColumnFont
            Total.HeaderCell.Style.Font = ColumnFont


            Dim conn As Connection = New ADODB.Connection
            Dim rs As Recordset = New ADODB.Recordset
            Dim SQL As String
            Dim I, C As Integer

            ' The Clear button is enabled if any cell holds data: text columns 0, 2 and 4 are
            ' compared with "" and the others with 0. An empty cell equals both, so it does not
            ' count as data.
            ClearDrGrid_Btm.Enabled = False
            For I = Dr_Entry.RowCount - 1 To 0 Step -1
                For C = 0 To Dr_Entry.ColumnCount - 1
                    If C = 0 Or C = 2 Or C = 4 Then
                        If Dr_Entry(C, I).Value <> "" Then
                            ClearDrGrid_Btm.Enabled = True
                        End If
                    Else
                        If Dr_Entry(C, I).Value <> 0 Then
                            ClearDrGrid_Btm.Enabled = True
                        End If
                    End If
                Next
            Next I

            ' A typed account name is checked against the COA rows whose type is 'Account'; each
            ' lookup opens and closes its own Jet connection.
            If e.ColumnIndex = 0 And Dr_Entry.Columns(0).ReadOnly = False Then
                If Dr_Entry.CurrentCell.Value <> "" Then
                    SQL = "select * from COA where COA.Account ='" & ReplaceApost(Dr_Entry.CurrentCell.Value) & "' and COA.type = 'Account'"
                    conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    conn.Open()

                    ' A static cursor is used so that RecordCount gives the real number of matches
                    ' rather than an unknown count.
                    rs.Open(SQL, conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    Dim rowcount As Integer = -1
                    rowcount = rs.RecordCount
                    ' With no match, the text turns red, the typed name moves into SearchTxt, the
                    ' cell is cleared, and the picker opens so the user can choose an existing
                    ' account.
                    If rowcount = 0 Then
                        Dr_Entry.CurrentCell.Style.ForeColor = Color.Red
                        AccountList_Frm.FromForm = Me.Name
                        AccountList_Frm.AccTag = DrAccount
                        SearchTxt = Dr_Entry.CurrentCell.Value
                        Dr_Entry.CurrentCell.Value = Nothing
                        AccountList_Frm.GroupFilter_Cbx.Enabled = False
                        AccountList_Frm.ShowDialog()
                    ElseIf rowcount > 0 Then
                        Dr_Entry.CurrentCell.Style.ForeColor = Color.Black
                        Dr_Entry.Rows(Dr_Entry.CurrentCell.RowIndex).Cells(1).Value = rs.Fields("Acc_Id").Value
                        Dr_Entry(2, e.RowIndex).Value = "Dr"
                    End If

                    rs.Close()
                    conn.Close()
                Else
                    Dr_Entry(1, e.RowIndex).Value = Nothing
                    Dr_Entry(3, e.RowIndex).Value = Nothing
                    Dr_Entry(4, e.RowIndex).Value = Nothing
                    Dr_Entry(5, e.RowIndex).Value = Nothing
                End If
            ElseIf e.ColumnIndex = 1 Then
                If IsNumeric(Dr_Entry.CurrentCell.Value) = True Then
                    SQL = "select * from COA where COA.Acc_ID = ? and COA.type = 'Account'"
                    conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    conn.Open()

                    Dim cmd As New ADODB.Command
                    cmd.ActiveConnection = conn
                    cmd.CommandText = SQL
                    ' The ID is passed as a 255-character text parameter, so the typed value is
                    ' bound rather than joined into the SQL string.
                    cmd.Parameters.Append(cmd.CreateParameter("AccID", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CStr(Dr_Entry.CurrentCell.Value)))
                    rs.Open(cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    Dim rowcount As Integer = -1
                    rowcount = rs.RecordCount
                    If rowcount = 0 Then
                        Dr_Entry.CurrentCell.Style.ForeColor = Color.Red
                        AccountList_Frm.FromForm = Me.Name
                        AccountList_Frm.AccTag = DrAccount
                        SearchTxt = Dr_Entry.CurrentCell.Value
                        Dr_Entry.CurrentCell.Value = Nothing
                        AccountList_Frm.GroupFilter_Cbx.Enabled = False
                        AccountList_Frm.ShowDialog()
                    ElseIf rowcount > 0 Then
                        Dr_Entry.CurrentCell.Style.ForeColor = Color.Black
                        Dr_Entry.Rows(Dr_Entry.CurrentCell.RowIndex).Cells(0).Value = rs.Fields("Account").Value
                        Dr_Entry(2, e.RowIndex).Value = "Dr"
                    End If

                    rs.Close()
                    conn.Close()
                Else
                    Dr_Entry(0, e.RowIndex).Value = Nothing
                    Dr_Entry(3, e.RowIndex).Value = Nothing
                    Dr_Entry(4, e.RowIndex).Value = Nothing
                    Dr_Entry(5, e.RowIndex).Value = Nothing
                End If
            End If
            ' Calculate runs after every end-edit in EditMode, whichever column was edited and
            ' whether or not the account lookup matched.
            Calculate()
        End If
    End Sub

End Class
