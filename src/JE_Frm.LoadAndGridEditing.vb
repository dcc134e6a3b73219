' Runs the journal-entry form's lifecycle and the editing of its five-column entry grid. Load
' builds the grid columns, and Activated and GotFocus copy this form's state into Main_Frm's
' header, toolbar and menu. While EditMode is set, cell events highlight the header of the column
' being edited. Clicks open AccountList_Frm so an account can be picked, and the end of an edit
' looks up the chart of accounts to fill in the partner column before calling Calculate. A change
' to a total label sets TotalCheck_Lbl's text from TotalAmounts, and that change then recolours
' it.
Imports ADODB
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing

Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each activation reloads settings and refreshes the main menu. In edit mode it also rebuilds
    ''' the fiscal-year list from FYs while keeping the year that was shown.
    ''' </summary>
    Private Sub JE_Frm_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try

            Main_Frm.FormTxt.Text = Me.Text
            GetSettings()
            ActivateMainMenu()

            CreateNewfromAccSelect = False

            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"

            If EditMode = True And FiscalYear_Cbx.Text <> "" Then
                FiscalYear = FiscalYear_Cbx.Text
                ' Clearing Items can blank the combo's text, so the current year is kept in
                ' FiscalYear first and put back after the list is refilled.
                FiscalYear_Cbx.Items.Clear()
                If FYSet = True Then
                    For i As Integer = 0 To FYs.Count - 1
                        FiscalYear_Cbx.Items.Add(FYs(i))
                    Next
                    FiscalYear_Cbx.Text = FiscalYear
                End If
            End If

            ' Outside edit mode, the placeholder text "...Setup..." means no year has been chosen,
            ' so the list is loaded again.
            If EditMode = False And FiscalYear_Cbx.Text = "...Setup..." Then PopulateFiscalYear()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the Enabled state of each of the seven toolbar buttons to the matching Main_Frm menu
    ''' item, so menu and toolbar agree for whichever entry form is active. It also shows Copy and
    ''' Reverse and hides the export items.
    ''' </summary>
    Private Sub ActivateMainMenu()
        ' With Resume Next, a failing assignment is skipped and the remaining menu items are still
        ' updated.
        On Error Resume Next

        Main_Frm.Entry_Mnu.Visible = True
        Main_Frm.Entry_Mnu.Text = Me.Text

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

        If Reverse_Btm.Enabled = True Then
            Main_Frm.Reverse_Tsm.Enabled = True
        Else
            Main_Frm.Reverse_Tsm.Enabled = False
        End If

        Main_Frm.Copy_Tsm.Visible = True
        Main_Frm.Reverse_Tsm.Visible = True
        Main_Frm.ExportToExcel_Tsm.Visible = False
        Main_Frm.ExportToPDF_Tsm.Visible = False
        Main_Frm.ExportSeprator.Visible = False

    End Sub

    ''' <summary>
    ''' Hides the Entry menu that ActivateMainMenu shows, so it appears only while this form is
    ''' active.
    ''' </summary>
    Private Sub JE_Frm_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        On Error Resume Next
        Main_Frm.Entry_Mnu.Visible = False

    End Sub

    Private Sub Entry_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Main_Frm.Save_Tsm.Enabled = False
        Main_Frm.Copy_Tsm.Enabled = False
        Main_Frm.FormTxt.Text = ""
    End Sub

    ''' <summary>
    ''' While a transaction is being edited, closing asks first. Both No and Cancel set e.Cancel, so
    ''' only Yes lets the form close.
    ''' </summary>
    Private Sub JE_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If EditMode = True Then
            If MsgBox("This transaction is not saved yet. Are you sure you want to exit without saving this transaction?", MsgBoxStyle.YesNoCancel, Me.Text) <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the header and navigation part of Activated, but neither reloads settings nor
    ''' rebuilds the menu.
    ''' </summary>
    Private Sub JE_Frm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Try

            Main_Frm.FormTxt.Text = Me.Text
            CreateNewfromAccSelect = False

            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fits Main_Pnl to the form width and to the height left above Control_Stp, less 3 pixels. For
    ''' example, a 600-pixel form with a 25-pixel strip gives a 572-pixel panel.
    ''' </summary>
    Sub Resizing()
        On Error Resume Next
        Main_Pnl.Left = 0
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height - Control_Stp.Height - 3

    End Sub

    ''' <summary>
    ''' Sets up the form once: it docks it, sizes the panel as Resizing does, shows Info_Pnl per
    ''' ShowInfo, sets TransType to "JE", and reads settings only when DBConnected. It then styles
    ''' and adds the grid columns and fills the fiscal years.
    ''' </summary>
    Private Sub Entry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Dock = DockStyle.Fill

        Main_Frm.FormTxt.Text = Me.Text
        Main_Frm.CloseAllToolStripMenuItem.Enabled = True


        Main_Pnl.Left = 0
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height - Control_Stp.Height - 3

        If ShowInfo = True Then
            Info_Pnl.Visible = True
        Else
            Info_Pnl.Visible = False
        End If

        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        TransType = "JE"

        If DBConnected = True Then GetInitialSettings()

        ' Header BackColor and ForeColor are only drawn when visual styles are off; with them on,
        ' the system theme paints the headers.
        DG_Entry.EnableHeadersVisualStyles = False
        Account.HeaderCell.Style.BackColor = Color.WhiteSmoke
        AccID.HeaderCell.Style.BackColor = Color.WhiteSmoke
        DrCR.HeaderCell.Style.BackColor = Color.WhiteSmoke

        Account.HeaderCell.Style.ForeColor = Color.Black
        AccID.HeaderCell.Style.ForeColor = Color.Black
        DrCR.HeaderCell.Style.ForeColor = Color.Black

        Amount.HeaderCell.Style.BackColor = Color.WhiteSmoke
        Amount.HeaderCell.Style.ForeColor = Color.Black
        ' The "C" format shows Amount as currency in the current culture, but only once the cell
        ' holds a number rather than text.
        Amount.DefaultCellStyle.Format = "C"

        Desc.HeaderCell.Style.BackColor = Color.WhiteSmoke
        Desc.HeaderCell.Style.ForeColor = Color.Black

        DG_Entry.AllowUserToResizeRows = False
        DG_Entry.CellBorderStyle = DataGridViewCellBorderStyle.Raised

        DG_Entry.GridColor = Color.Silver
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.SelectionBackColor = Color.CadetBlue

        Account.HeaderText = "Account Name"
        Account.Name = "Account"
        Account.Width = 125
        Account.SortMode = DataGridViewColumnSortMode.NotSortable

        AccID.HeaderText = "Account ID"
        AccID.Name = "AccountID"
        AccID.Width = 100
        AccID.SortMode = DataGridViewColumnSortMode.NotSortable

        DrCR.HeaderText = "Dr/Cr"

        DrCR.Width = 50
        DrCR.SortMode = DataGridViewColumnSortMode.NotSortable

        Amount.HeaderText = "Amount"
        Amount.Name = "Amount"
        Amount.Width = 100
        Amount.SortMode = DataGridViewColumnSortMode.NotSortable

        Desc.Name = "Line Description"
        Desc.SortMode = DataGridViewColumnSortMode.NotSortable
        Desc.MaxInputLength = 255
        Desc.Width = 275

        ' The Dr/Cr column offers only the two choices "Dr" and "Cr".
        DrCR.DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton
        DrCR.FlatStyle = FlatStyle.Flat
        DrCR.Items.Add("Dr")
        DrCR.Items.Add("Cr")

        ' This add order fixes the column indexes 0 to 4 (Account, AccID, DrCR, Amount, Desc) that
        ' every grid handler below compares against.
        DG_Entry.Columns.Add(Account)
        DG_Entry.Columns.Add(AccID)
        DG_Entry.Columns.Add(DrCR)
        DG_Entry.Columns.Add(Amount)
        DG_Entry.Columns.Add(Desc)

        ' Fiscal years are filled after the grid is built, so the combo is ready when the user
        ' first presses New.
        PopulateFiscalYear()

        NewInfo = "Click the New Button to create a new transaction"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text

        TransNo_Txt.Focus()

    End Sub


    ' Making the grid read-only (Save, Cancel) clears the ReadOnly that Edit sets on its columns, as
    ' .NET does itself; Mono keeps it, so New and Copy would get read-only account columns.
    Private Sub DG_Entry_ReadOnlyChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG_Entry.ReadOnlyChanged
        ' Acts only when the grid becomes read-only; making it editable again leaves the column
        ' flags as they are.
        If DG_Entry.ReadOnly Then
            For Each TheColumn As DataGridViewColumn In DG_Entry.Columns
                TheColumn.ReadOnly = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Calls BeginNewRow first, then turns Save off while a cell is being edited and resets all
    ''' headers to the regular font. In edit mode it marks the current column's header in amber with
    ''' bold white text; CellEndEdit turns that header CadetBlue again.
    ''' </summary>
    Private Sub DG_Entry_CellBeginEdit1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DG_Entry.CellBeginEdit
        On Error Resume Next
        BeginNewRow(DG_Entry)
        Dim fn As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        Save_Btm.Enabled = False

        Account.HeaderCell.Style.Font = fn
        AccID.HeaderCell.Style.Font = fn
        DrCR.HeaderCell.Style.Font = fn
        Amount.HeaderCell.Style.Font = fn
        Desc.HeaderCell.Style.Font = fn


        If EditMode = True Then

            ' Every branch also requires the column to be editable, so columns locked elsewhere
            ' keep their plain header.
            If DG_Entry.CurrentCell.ColumnIndex = 0 And DG_Entry.Columns(0).ReadOnly = False Then
                Account.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Account.HeaderCell.Style.ForeColor = Color.White
                Account.HeaderCell.Style.Font = f

            ElseIf DG_Entry.CurrentCell.ColumnIndex = 1 And DG_Entry.Columns(1).ReadOnly = False Then
                AccID.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                AccID.HeaderCell.Style.ForeColor = Color.White
                AccID.HeaderCell.Style.Font = f

            ElseIf DG_Entry.CurrentCell.ColumnIndex = 2 And DG_Entry.Columns(2).ReadOnly = False Then
                DrCR.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                DrCR.HeaderCell.Style.ForeColor = Color.White
                DrCR.HeaderCell.Style.Font = f

            ElseIf DG_Entry.CurrentCell.ColumnIndex = 3 And DG_Entry.Columns(3).ReadOnly = False Then
                Amount.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Amount.HeaderCell.Style.ForeColor = Color.White
                Amount.HeaderCell.Style.Font = f

            ElseIf DG_Entry.CurrentCell.ColumnIndex = 4 And DG_Entry.Columns(4).ReadOnly = False Then
                Desc.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Desc.HeaderCell.Style.ForeColor = Color.White
                Desc.HeaderCell.Style.Font = f
            End If
        End If

    End Sub

    ''' <summary>
    ''' In edit mode, a click on an empty Account ID (column 1) or Account name (column 0) cell
    ''' opens AccountList_Frm modally, telling it this form's Name through FromForm. For the name
    ''' column, ShowAccID is cleared first.
    ''' </summary>
    Private Sub DG_Entry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellClick
        On Error Resume Next

        If EditMode = True Then
            DG_Entry.CurrentCell.Selected = True

            If e.ColumnIndex = 1 And DG_Entry.Columns(1).ReadOnly = False Then
                ' Value is an Object, and VB treats Nothing as equal to "", so a cell that was
                ' never filled also opens the list.
                If DG_Entry.CurrentCell.Value = "" Then
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.ShowDialog()
                End If
            ElseIf e.ColumnIndex = 0 And DG_Entry.Columns(0).ReadOnly = False Then
                If DG_Entry.CurrentCell.Value = "" Then
                    ShowAccID = False
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.ShowDialog()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Unlike a single click, a double-click opens the account list even when the cell already
    ''' holds a value, which lets the user replace the account.
    ''' </summary>
    Private Sub DG_Entry_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellContentDoubleClick
        On Error Resume Next

        If EditMode = True Then
            If e.ColumnIndex = 1 And DG_Entry.Columns(1).ReadOnly = False Then
                AccountList_Frm.FromForm = Me.Name
                AccountList_Frm.ShowDialog()
            ElseIf e.ColumnIndex = 0 And DG_Entry.Columns(0).ReadOnly = False Then
                ShowAccID = False
                AccountList_Frm.FromForm = Me.Name
                AccountList_Frm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' When an edit ends in edit mode, this handler restores the header colour and normalises a
    ''' numeric Amount. It then re-checks whether the grid holds anything and fills the partner
    ''' account column from COA. Calculate runs last.
    ''' </summary>
    Private Sub DG_Entry_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellEndEdit
        On Error Resume Next

        If EditMode = True Then
            If DG_Entry.CurrentCell.ColumnIndex = 0 And DG_Entry.Columns(0).ReadOnly = False Then
                Account.HeaderCell.Style.BackColor = Color.CadetBlue
                Account.HeaderCell.Style.ForeColor = Color.White
            ElseIf DG_Entry.CurrentCell.ColumnIndex = 1 And DG_Entry.Columns(1).ReadOnly = False Then
                AccID.HeaderCell.Style.BackColor = Color.CadetBlue
                AccID.HeaderCell.Style.ForeColor = Color.White
            ElseIf DG_Entry.CurrentCell.ColumnIndex = 2 And DG_Entry.Columns(2).ReadOnly = False Then
                DrCR.HeaderCell.Style.BackColor = Color.CadetBlue
                DrCR.HeaderCell.Style.ForeColor = Color.White
            ElseIf DG_Entry.CurrentCell.ColumnIndex = 3 And DG_Entry.Columns(3).ReadOnly = False Then
                Amount.HeaderCell.Style.BackColor = Color.CadetBlue
                Amount.HeaderCell.Style.ForeColor = Color.White

                ' Numeric text is turned into a Decimal and written back, so "12.5" becomes 12.5
                ' and shows as currency. Text that is not numeric stays as typed.
                If IsNumeric(DG_Entry.Item(3, e.RowIndex).Value) = True Then
                    Dim dAmount As Decimal = CDec(DG_Entry.Item(3, e.RowIndex).Value)
                    DG_Entry.Item(3, e.RowIndex).Value = dAmount
                End If
                ' Plug Diff is offered only when the edited row has Dr or Cr chosen.
                If DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value <> "" Then
                    PLugDiff_Btm.Enabled = True
                Else
                    PLugDiff_Btm.Enabled = False
                End If

            ElseIf DG_Entry.CurrentCell.ColumnIndex = 4 And DG_Entry.Columns(4).ReadOnly = False Then
                Desc.HeaderCell.Style.BackColor = Color.CadetBlue
                Desc.HeaderCell.Style.ForeColor = Color.White
            End If

            Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
            Account.HeaderCell.Style.Font = f
            AccID.HeaderCell.Style.Font = f
            DrCR.HeaderCell.Style.Font = f
            Amount.HeaderCell.Style.Font = f
            Desc.HeaderCell.Style.Font = f

            Dim rSQL As String
            Dim con As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim r, c As Integer

            ' ClearGrid is switched off and then turned back on if any cell holds data. Text
            ' columns 0, 2 and 4 are compared with "", and the numeric columns 1 and 3 with 0.
            ' Nothing equals both in VB, so empty cells count as empty.
            ClearGrid_Btm.Enabled = False

            For r = DG_Entry.RowCount - 1 To 0 Step -1
                For c = 0 To DG_Entry.ColumnCount - 1
                    If c = 0 Or c = 2 Or c = 4 Then
                        If DG_Entry.Item(c, r).Value <> "" Then ClearGrid_Btm.Enabled = True
                    Else
                        If DG_Entry.Item(c, r).Value <> 0 Then ClearGrid_Btm.Enabled = True
                    End If
                Next
            Next

            ' After a name is edited, the COA row of type 'Account' with that name is looked up.
            ' If found, the text turns black and Acc_Id goes into column 1. If not, the name turns
            ' red and column 1 is left unchanged. A blank name clears columns 1 to 4 of the row.
            If e.ColumnIndex = 0 Then
                If DG_Entry.CurrentCell.Value <> "" Then
                    rSQL = "select * from COA where COA.Account ='" & ReplaceApost(DG_Entry.CurrentCell.Value) & "' and COA.type = 'Account'"
                    con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    con.Open()

                    ' A static cursor makes RecordCount return the real number of rows; with a
                    ' forward-only cursor ADO reports -1, and the found/not-found test would fail.
                    rs.Open(rSQL, con, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.RecordCount = 0 Then
                        DG_Entry.CurrentCell.Style.ForeColor = Color.Red
                    Else
                        DG_Entry.CurrentCell.Style.ForeColor = Color.Black
                        DG_Entry.Rows(DG_Entry.CurrentCell.RowIndex).Cells(1).Value = rs.Fields("Acc_Id").Value
                    End If
                    rs.Close()
                    con.Close()
                Else
                    DG_Entry.Item(1, e.RowIndex).Value = Nothing
                    DG_Entry.Item(2, e.RowIndex).Value = Nothing
                    DG_Entry.Item(3, e.RowIndex).Value = Nothing
                    DG_Entry.Item(4, e.RowIndex).Value = Nothing
                End If

            ElseIf e.ColumnIndex = 1 Then
                ' After an ID is edited, a value of 0 or Nothing clears columns 0, 2, 3 and 4. Any
                ' other value is looked up as text against Acc_ID, and on a match the account name
                ' is copied into column 0.
                If DG_Entry.CurrentCell.Value <> 0 Then
                    rSQL = "select * from COA where COA.Acc_ID ='" & ReplaceApost(CStr(DG_Entry.CurrentCell.Value)) & "' and COA.type = 'Account'"

                    con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    con.Open()

                    rs.Open(rSQL, con, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    If rs.RecordCount = 0 Then
                        DG_Entry.CurrentCell.Style.ForeColor = Color.Red
                    Else
                        DG_Entry.CurrentCell.Style.ForeColor = Color.Black
                        DG_Entry.Rows(DG_Entry.CurrentCell.RowIndex).Cells(0).Value = rs.Fields("Account").Value
                    End If
                    rs.Close()
                    con.Close()
                Else
                    DG_Entry.Item(0, e.RowIndex).Value = Nothing
                    DG_Entry.Item(2, e.RowIndex).Value = Nothing
                    DG_Entry.Item(3, e.RowIndex).Value = Nothing
                    DG_Entry.Item(4, e.RowIndex).Value = Nothing
                End If
            End If

            ' Calculate is called only after the row's columns have been filled or cleared above,
            ' so it works on the final values of the row.
            Calculate()

        End If
    End Sub


    ''' <summary>
    ''' When either total label gets non-empty text, TotalCheck_Lbl shows TotalAmounts as currency,
    ''' with a leading digit, digit grouping and parentheses for negatives. Under en-US, -1234.5
    ''' shows as ($1,234.50).
    ''' </summary>
    Private Sub TotalCr_Lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TotalCr_Lbl.TextChanged
        On Error Resume Next

        If TotalCr_Lbl.Text <> "" Then TotalCheck_Lbl.Text = FormatCurrency(TotalAmounts, -1, TriState.True, TriState.True, TriState.True)
    End Sub

    Private Sub TotalDr_Lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TotalDr_Lbl.TextChanged
        On Error Resume Next

        If TotalDr_Lbl.Text <> "" Then TotalCheck_Lbl.Text = FormatCurrency(TotalAmounts, -1, TriState.True, TriState.True, TriState.True)
    End Sub

    ''' <summary>
    ''' Setting the check label's text leads here: a nonzero TotalAmounts turns it red, and exactly
    ''' zero turns it green.
    ''' </summary>
    Private Sub TotalCheck_Lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TotalCheck_Lbl.TextChanged
        On Error Resume Next

        If ((TotalAmounts) <> 0.0) Then
            TotalCheck_Lbl.ForeColor = Color.Red
        Else
            TotalCheck_Lbl.ForeColor = Color.Green
        End If
    End Sub

End Class
