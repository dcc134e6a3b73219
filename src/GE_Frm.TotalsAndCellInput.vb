' Keeps the journal entry form's debit and credit grids consistent while the user types and
' supplies the totals the rest of the form shows. Entering a cell switches amount columns to plain
' numbers for editing, and leaving the cell turns them back into currency text. The keystroke
' filters attached by EditingControlShowing limit amount and reference cells to digits. Any edit,
' or any entry into a debit cell in edit mode, turns Validate on and Save off, so a change must be
' validated before it can be saved. Calculate reads both grids into the shared totals and labels,
' and PopulateFiscalYear fills the year selector from InitialSettings.
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Frees the native icon handle made by Bitmap.GetHicon, which Icon.FromHandle does not take
    ''' ownership of; without it each painted cell would leave a handle behind.
    ''' </summary>
    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    Public Sub Calculate()
        ' Any cell value that cannot be added is skipped without an error, so the totals carry on
        ' with the rows that remain.
        On Error Resume Next
        TransAmount = Nothing
        TotalAmounts = Nothing
        TotalDr = Nothing
        TotalCr = Nothing
        ' Only rows with both an account (column 0) and a reference (column 1) count. An empty
        ' cell compares equal to "", so blank rows are left out.
        For i As Integer = 0 To Dr_Entry.RowCount - 1 'Calculate the total Debit amount
            If Dr_Entry.Item(0, i).Value <> "" And Dr_Entry.Item(1, i).Value <> "" Then
                ' The total is rounded to two places after each addition. For example, debit rows
                ' of 100.25 and 50.10 give 150.35.
                TotalDr = Math.Round(TotalDr + Dr_Entry.Item(6, i).Value, 2)
            End If
        Next
        For j As Integer = 0 To Cr_Entry.RowCount - 1 'Calculate the total Credit amount
            ' A credit row counts only when its column 1 is numeric, and its amount is read from
            ' column 3 rather than column 6.
            If Cr_Entry.Item(0, j).Value <> "" And IsNumeric(Cr_Entry.Item(1, j).Value) Then
                TotalCr = Math.Round(TotalCr + Cr_Entry.Item(3, j).Value, 2)
            End If
        Next
        TransAmount = TotalDr
        ' TotalAmounts is the remaining imbalance. With debits of 150.35 and credits of 120, it is
        ' 30.35, and it is zero only when the sides match.
        TotalAmounts = TotalDr - TotalCr 'Calculate the Total Amount
        ' The arguments give a leading zero, parentheses for negative numbers and digit grouping,
        ' so a total of -30.35 shows in brackets.
        TotalDr_Lbl.Text = FormatCurrency(TotalDr, , True, True, True) ' Format Numbers
        TotalCr_Lbl.Text = FormatCurrency(TotalCr, , True, True, True)
    End Sub

    Private Sub Dr_Entry_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dr_Entry.CellEnter
        On Error Resume Next
        ' Clearing the credit grid's selection leaves only one grid looking active at a time.
        Cr_Entry.ClearSelection()
        If EditMode Then
            'Activating the Accounts selector under proper circumstances
            'Dr_Entry variables
            GridType = "DrGrid"
            If Dr_Entry.ReadOnly = False Then
                If e.ColumnIndex = 0 And Dr_Entry.Columns(0).ReadOnly = False Then
                    SelectDrAcc_Btm.Enabled = True
                    ' An empty account cell opens the account selector at once, so the user picks
                    ' from the list instead of typing.
                    If Dr_Entry.CurrentCell.Value = "" Then SelectDrAcc_Btm.PerformClick()
                ElseIf e.ColumnIndex = 1 And Dr_Entry.Columns(1).ReadOnly = False Then
                    SelectDrAcc_Btm.Enabled = True
                    ' The reference column opens the selector as well, until the cell holds a
                    ' number.
                    If IsNumeric(Dr_Entry.CurrentCell.Value) = False Then SelectDrAcc_Btm.PerformClick()
                ElseIf e.ColumnIndex = 3 Or e.ColumnIndex = 6 Then
                    SelectDrAcc_Btm.Enabled = False
                    'PLug Difference button is enabled only in debit side and whene made sure at least an account is selected
                    If (Dr_Entry.Item(0, Dr_Entry.CurrentCell.RowIndex).Value <> "") Then
                        PLugDrDiff_Btm.Enabled = True
                    Else
                        PLugDrDiff_Btm.Enabled = False
                    End If
                Else
                    SelectDrAcc_Btm.Enabled = False
                    PLugDrDiff_Btm.Enabled = False
                End If
                ' Entering a cell by hand resets the flag that marks the account selector as the
                ' source of the change.
                Settings.FromAccSelection = False
            End If
            ' Any entry into a cell in edit mode forces the entry to be validated again before
            ' Save is offered.
            Validate_Btm.Enabled = True : Save_Btm.Enabled = False
        End If

        ' Entering an amount cell (column 3, 5 or 6) changes its text to a plain number without a
        ' currency symbol, so editing starts from bare digits. CellLeave reverses this.
        If Dr_Entry.CurrentCell.ColumnIndex = 3 Then
            If Len(Dr_Entry.Item(3, Dr_Entry.CurrentCell.RowIndex).Value) > 0 Then
                Dr_Entry.CurrentCell.Value = FormatNumber(Dr_Entry.CurrentCell.Value, , True, True, True)
            End If
        ElseIf Dr_Entry.CurrentCell.ColumnIndex = 5 Then
            If Len(Dr_Entry.Item(5, Dr_Entry.CurrentCell.RowIndex).Value) > 0 Then
                Dr_Entry.CurrentCell.Value = FormatNumber(Dr_Entry.CurrentCell.Value, , True, True, True)
            End If
        ElseIf Dr_Entry.CurrentCell.ColumnIndex = 6 Then
            If Len(Dr_Entry.Item(6, Dr_Entry.CurrentCell.RowIndex).Value) > 0 Then
                Dr_Entry.CurrentCell.Value = FormatNumber(Dr_Entry.CurrentCell.Value, , True, True, True)
            End If
        End If
    End Sub
    Private Sub Dr_Entry_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dr_Entry.CellLeave
        On Error Resume Next
        ' Leaving an amount cell formats its text as currency with the same leading-zero,
        ' parentheses and grouping options as the totals. Empty cells are left blank.
        If Dr_Entry.CurrentCell.ColumnIndex = 3 Then
            If Len(Dr_Entry.Item(3, Dr_Entry.CurrentCell.RowIndex).Value) > 0 Then
                Dr_Entry.CurrentCell.Value = FormatCurrency(Dr_Entry.CurrentCell.Value, , True, True, True)
            End If
        ElseIf Dr_Entry.CurrentCell.ColumnIndex = 5 Then
            If Len(Dr_Entry.Item(5, Dr_Entry.CurrentCell.RowIndex).Value) > 0 Then
                Dr_Entry.CurrentCell.Value = FormatCurrency(Dr_Entry.CurrentCell.Value, , True, True, True)
            End If
        ElseIf Dr_Entry.CurrentCell.ColumnIndex = 6 Then
            If Len(Dr_Entry.Item(6, Dr_Entry.CurrentCell.RowIndex).Value) > 0 Then
                Dr_Entry.CurrentCell.Value = FormatCurrency(Dr_Entry.CurrentCell.Value, , True, True, True)
            End If
        End If
    End Sub
    Private Sub Dr_Entry_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Dr_Entry.CellPainting
        On Error Resume Next
        ' Row index -1 is the header, so the icon is drawn only in data cells of column 7.
        If e.ColumnIndex = 7 AndAlso e.RowIndex >= 0 Then
            ' The normal cell is painted first and the icon is drawn on top of it, 3 pixels in
            ' from the top-left corner.
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)

            Dim copy As Bitmap = My.Resources.run16x16
            Dim hIcon As IntPtr = copy.GetHicon()
            Dim newIcon As Icon = Icon.FromHandle(hIcon)
            e.Graphics.DrawIcon(newIcon, e.CellBounds.Left + 3, e.CellBounds.Top + 3)
            newIcon.Dispose()
            DestroyIcon(hIcon)
            ' The bitmap, the icon and its native handle are all released on every paint, so
            ' repeated redraws do not pile up resources.
            copy.Dispose()

            ' Marking the event handled stops the grid from painting the cell again over the icon.
            e.Handled = True
        End If
    End Sub
    Private Sub Dr_Entry_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dr_Entry.CellValueChanged
        On Error Resume Next
        ' An edited cell goes back to black text, and in edit mode Save stays off until the entry
        ' is validated again.
        If Not Dr_Entry.CurrentCell Is Nothing Then Dr_Entry.CurrentCell.Style.ForeColor = Color.Black
        If EditMode Then Validate_Btm.Enabled = True : Save_Btm.Enabled = False
    End Sub
    Private Sub Dr_Entry_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Dr_Entry.EditingControlShowing
        On Error Resume Next
        ' The grid reuses one editing TextBox for many cells. Removing the handler before adding
        ' it keeps a single KeyPress subscription however often editing starts.
        If Dr_Entry.CurrentCell.ColumnIndex = 3 Or Dr_Entry.CurrentCell.ColumnIndex = 1 Or Dr_Entry.CurrentCell.ColumnIndex = 5 Or Dr_Entry.CurrentCell.ColumnIndex = 6 Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            RemoveHandler tb.KeyPress, AddressOf txtEdit_KeyPress
            AddHandler tb.KeyPress, AddressOf txtEdit_KeyPress
        ElseIf Dr_Entry.CurrentCell.ColumnIndex = 0 Or Dr_Entry.CurrentCell.ColumnIndex = 1 Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            RemoveHandler tb.KeyDown, AddressOf txtEdit_KeyDown
            AddHandler tb.KeyDown, AddressOf txtEdit_KeyDown
        End If
    End Sub
    ''' <summary>
    ''' Setting Handled to True throws the key away. Amount cells (column 3) accept digits, one
    ''' decimal point, Backspace, Enter and Escape, and reference cells (column 1) accept digits and
    ''' the same control keys.
    ''' </summary>
    Private Sub txtEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        On Error Resume Next
        If Dr_Entry.CurrentCell.ColumnIndex = 3 Then
            If Char.IsDigit(e.KeyChar) = False Then  'Avoiding non digit characters
                If e.KeyChar = "." Then
                    ' InStr returns 0 when no dot is found, so a second "." is dropped. Typing
                    ' 12.5 and then "." leaves 12.5.
                    If InStr(Dr_Entry.EditingControl.Text, ".", vbTextCompare) Then  'We only allow one dot in the amount
                        e.Handled = True
                    Else
                        e.Handled = False
                    End If
                ElseIf e.KeyChar = Chr(Keys.Back) Or e.KeyChar = Chr(Keys.Enter) Then
                    e.Handled = False
                ElseIf e.KeyChar = Chr(Keys.Escape) Then 'Clearing the amount upon pressing the Esc Key
                    e.Handled = False
                Else
                    e.Handled = True
                End If

            Else
                If e.KeyChar = "0" Then
                    ' The zero check reads the cell being edited, and it drops a zero only
                    ' while that text is empty.
                    If Dr_Entry.EditingControl.Text = "" Then    'Avoiding start with zero
                        e.Handled = True
                    End If
                Else
                    e.Handled = False
                End If
            End If
        ElseIf Dr_Entry.CurrentCell.ColumnIndex = 1 Then 'If we're in a number cell to handle reference numbers
            If Char.IsDigit(e.KeyChar) = False Then  'Avoiding non digit characters for reference numbers
                If e.KeyChar = Chr(Keys.Back) Or e.KeyChar = Chr(Keys.Enter) Then
                    e.Handled = False
                ElseIf e.KeyChar = Chr(Keys.Escape) Then 'Clearing the reference number upon pressing the Esc Key
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            Else
                ' Reference numbers cannot start with zero either, so typing 0 into an empty cell
                ' does nothing, while 10 is accepted.
                If e.KeyChar = "0" Then
                    If Dr_Entry.EditingControl.Text = "" Then    'Avoiding start with zero
                        e.Handled = True
                    End If
                Else
                    e.Handled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same rules as txtEdit_KeyPress but reads the current cell and editing text of
    ''' Cr_Entry.
    ''' </summary>
    Private Sub txtEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        On Error Resume Next
        If Cr_Entry.CurrentCell.ColumnIndex = 3 Then
            If Char.IsDigit(e.KeyChar) = False Then  'Avoiding non digit characters
                If e.KeyChar = "." Then
                    If InStr(Cr_Entry.EditingControl.Text, ".", vbTextCompare) Then  'We only allow one dot in the amount
                        e.Handled = True
                    Else
                        e.Handled = False
                    End If
                ElseIf e.KeyChar = Chr(Keys.Back) Or e.KeyChar = Chr(Keys.Enter) Then
                    e.Handled = False
                ElseIf e.KeyChar = Chr(Keys.Escape) Then 'Clearing the amount upon pressing the Esc Key
                    e.Handled = False
                Else
                    e.Handled = True
                End If

            Else
                If e.KeyChar = "0" Then
                    If Cr_Entry.EditingControl.Text = "" Then    'Avoiding start with zero
                        e.Handled = True
                    End If
                Else
                    e.Handled = False
                End If
            End If
        ElseIf Cr_Entry.CurrentCell.ColumnIndex = 1 Then 'If we're in a number cell to handle reference numbers
            If Char.IsDigit(e.KeyChar) = False Then  'Avoiding non digit characters for reference numbers
                If e.KeyChar = Chr(Keys.Back) Or e.KeyChar = Chr(Keys.Enter) Then
                    e.Handled = False
                ElseIf e.KeyChar = Chr(Keys.Escape) Then 'Clearing the reference number upon pressing the Esc Key
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            Else
                If e.KeyChar = "0" Then
                    If Cr_Entry.EditingControl.Text = "" Then    'Avoiding start with zero
                        e.Handled = True
                    End If
                Else
                    e.Handled = False
                End If
            End If
        End If
    End Sub
    Public Sub PopulateFiscalYear()
        On Error Resume Next
        ' Clearing the list first keeps years from being added twice when this runs again.
        FiscalYear_Cbx.Items.Clear()
        If InitialSettings.FYSet Then
            For i As Integer = 0 To InitialSettings.FYs.Count - 1
                FiscalYear_Cbx.Items.Add(InitialSettings.FYs.Item(i))
                ' When a current year is stored it is selected, and the FiscalYear field is
                ' updated to match.
                If InitialSettings.CurrentFY <> "" Then
                    FiscalYear_Cbx.Text = InitialSettings.CurrentFY
                    FiscalYear = FiscalYear_Cbx.Text
                End If
            Next
            ' If no current year was selected, the last year in the list is chosen.
            If FiscalYear_Cbx.Text = "" Then FiscalYear_Cbx.SelectedIndex = InitialSettings.FYs.Count - 1

        Else
            ' With no fiscal years configured, the list shows only a setup placeholder.
            FiscalYear_Cbx.Items.Add("...Setup...")
        End If
    End Sub
End Class
