' Handles typing in the DG_Entry journal grid and fills the fiscal-year list. On cell entry it
' turns the account-selection and plug buttons on or off by column, and may open account selection
' by itself. Any change means the grid must be validated again before saving. After a column 2
' change the cursor moves to column 3. Keystrokes in columns 1 and 3 are filtered through a
' KeyPress handler, which is attached whenever the grid shows its editing TextBox.
Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This only applies in edit mode on a writable grid. Column 0 clicks SelectAcc_Btm when the
    ''' cell is empty, and column 1 clicks it when the cell isn't numeric. Column 3 enables
    ''' PLugDiff_Btm only when column 2 of the same row has text. On Error Resume Next means any
    ''' failing step is skipped rather than raised.
    ''' </summary>
    Private Sub DG_Entry_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellEnter
        On Error Resume Next
        If EditMode = True Then
            If DG_Entry.ReadOnly = False Then
                If e.ColumnIndex = 0 Then
                    SelectAcc_Btm.Enabled = True
                    If DG_Entry.CurrentCell.Value = "" Then
                        SelectAcc_Btm.PerformClick()
                    End If
                ElseIf e.ColumnIndex = 1 Then
                    SelectAcc_Btm.Enabled = True
                    If IsNumeric(DG_Entry.CurrentCell.Value) = False Then
                        SelectAcc_Btm.PerformClick()
                    End If
                ElseIf e.ColumnIndex = 3 Then
                    SelectAcc_Btm.Enabled = False
                    If DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value <> "" Then
                        PLugDiff_Btm.Enabled = True
                    Else
                        PLugDiff_Btm.Enabled = False
                    End If
                Else
                    SelectAcc_Btm.Enabled = False
                    PLugDiff_Btm.Enabled = False
                End If
                Settings.FromAccSelection = False
            End If
        End If
        ' This runs even outside edit mode. It shows the amount with a leading digit, grouping,
        ' and parentheses for negatives. For example, "-1234.5" becomes "(1,234.50)" under
        ' regional settings that use two decimals and comma grouping.
        If DG_Entry.CurrentCell.ColumnIndex = 3 Then
            If Len(DG_Entry.Item(3, DG_Entry.CurrentCell.RowIndex).Value) > 0 Then
                DG_Entry.CurrentCell.Value = FormatNumber(DG_Entry.CurrentCell.Value, , TriState.True, TriState.True, TriState.True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any edit resets the text colour. In edit mode, disabling Save_Btm forces Validate_Btm to be
    ''' run again before saving.
    ''' </summary>
    Private Sub DG_Entry_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.CellValueChanged
        On Error Resume Next
        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.CurrentCell.Style.ForeColor = Color.Black
        End If
        If EditMode = True Then
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False
        End If
        ' After column 2 changes, focus goes to column 3 of the same row and its editor opens, so
        ' entry moves left to right.
        If DG_Entry.CurrentCell IsNot Nothing And e.ColumnIndex = 2 Then
            DG_Entry.Item(3, e.RowIndex).Selected = True
            DG_Entry.CurrentCell = DG_Entry.Item(3, e.RowIndex)
            DG_Entry.BeginEdit(True)
        End If
    End Sub
    ''' <summary>
    ''' The handler is removed before it is added, so only one subscription exists even when the
    ''' same TextBox is shown again. Without this, each shown edit would add another handler.
    ''' </summary>
    Private Sub DG_Entry_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DG_Entry.EditingControlShowing
        On Error Resume Next
        If DG_Entry.CurrentCell.ColumnIndex = 3 Or DG_Entry.CurrentCell.ColumnIndex = 1 Then
            Dim txt As TextBox = e.Control
            RemoveHandler txt.KeyPress, AddressOf txtEdit_KeyPress
            AddHandler txt.KeyPress, AddressOf txtEdit_KeyPress
        ElseIf DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 1 Then '''goes through all the columns that uses KeyDown
            Dim txt As TextBox = e.Control
            RemoveHandler txt.KeyDown, AddressOf txtEdit_KeyDown
            AddHandler txt.KeyDown, AddressOf txtEdit_KeyDown
        End If

    End Sub
    ''' <summary>
    ''' Setting e.Handled to True drops the key. Column 3 accepts digits, one decimal point,
    ''' Backspace, Enter and Escape. Column 1 accepts the same keys except the point.
    ''' </summary>
    Private Sub txtEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        On Error Resume Next
        If DG_Entry.CurrentCell.ColumnIndex = 3 Then
            If Char.IsDigit(e.KeyChar) = False Then
                If e.KeyChar = "." Then
                    ' This drops a second point. With "12.5" already typed, InStr returns 3, so
                    ' another "." is rejected.
                    If InStr(DG_Entry.EditingControl.Text, ".", CompareMethod.Text) <> 0 Then
                        e.Handled = True
                    Else
                        e.Handled = False
                    End If
                Else
                    If e.KeyChar = Chr(Keys.Back) Or e.KeyChar = Chr(Keys.Enter) Then
                        e.Handled = False
                    ElseIf e.KeyChar = Chr(Keys.Escape) Then
                        e.Handled = False
                    Else
                        e.Handled = True
                    End If
                End If
            Else
                ' A zero is rejected when the cell's text is only "0", so no repeated leading zero.
                If e.KeyChar = "0" Then
                    If DG_Entry.EditingControl.Text = "0" Then
                        e.Handled = True
                    End If
                Else
                    e.Handled = False
                End If
            End If
        ElseIf DG_Entry.CurrentCell.ColumnIndex = 1 Then
            If Char.IsDigit(e.KeyChar) = False Then
                If e.KeyChar = Chr(Keys.Back) Or e.KeyChar = Chr(Keys.Enter) Then
                    e.Handled = False
                ElseIf e.KeyChar = Chr(Keys.Escape) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            Else
                ' This is the same leading-zero rule as in column 3.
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
    ''' Rebuilds the list from InitialSettings. A non-empty CurrentFY becomes both the selection and
    ''' FiscalYear. When FYSet is False, the list holds only a placeholder item.
    ''' </summary>
    Public Sub PopulateFiscalYear()
        On Error Resume Next
        FiscalYear_Cbx.Items.Clear()
        If InitialSettings.FYSet = True Then
            For i As Integer = 0 To InitialSettings.FYs.Count - 1
                FiscalYear_Cbx.Items.Add(InitialSettings.FYs(i))
                If InitialSettings.CurrentFY <> "" Then
                    FiscalYear_Cbx.Text = InitialSettings.CurrentFY
                    FiscalYear = FiscalYear_Cbx.Text
                End If
            Next
            ' With no CurrentFY, the last year is selected. For example, with three years, index 2
            ' is chosen.
            If FiscalYear_Cbx.Text = "" Then
                FiscalYear_Cbx.SelectedIndex = InitialSettings.FYs.Count - 1
            End If
        Else
            FiscalYear_Cbx.Items.Add("...Setup...")
        End If
    End Sub

End Class
