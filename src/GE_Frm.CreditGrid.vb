' Manages the credit side of an entry form: the toolbar buttons, the column header highlighting,
' and the Cr_Entry grid. Each grid row holds an account name, an account ID, a Dr/Cr marker, an
' amount and a description. Entering or clicking an empty account cell opens AccountList_Frm so
' the user can pick an account. Finishing an edit looks up the typed name or ID in the COA table,
' fills in the matching column, marks the row "Cr" and then calls Calculate. The total labels
' chain their TextChanged handlers so that TotalCheck_Lbl is rewritten and recolored from
' TotalAmounts. Most handlers use On Error Resume Next, so a failing step is skipped and the rest
' of the handler still runs.
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System
Imports System.Math

Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    Private Sub DateCreated_Lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The panel color only tracks whether the creation date label holds any text, which gives
        ' a visual cue without inspecting other fields.
        If DateCreated_Lbl.Text = "" Then
            Info_Pnl.BackColor = Color.WhiteSmoke
        Else
            Info_Pnl.BackColor = Color.Snow
        End If

    End Sub

    Private Sub Search_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindTrans_Btm.Click
        On Error Resume Next

        ' Focus is moved before the modal list opens, so TransNo_Txt is the active control again
        ' once the dialog closes.
        TransNo_Txt.Focus()
        ' The caller name and fiscal year must be assigned before ShowDialog, because that call
        ' blocks until the dialog is closed.
        DocList_Frm.FromForm = Me.Name
        DocList_Frm.FiscalYear = FiscalYear
        DocList_Frm.ShowDialog()

    End Sub

    Private Sub Copy_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copy_Btm.Click
        Copy()
    End Sub

    Private Sub Reverse_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' FindReverse runs before Copy, and Origin is assigned only after both calls, so it holds
        ' "Reversal" when the handler ends whatever Copy assigned.
        FindReverse()
        Copy()
        Origin = "Reversal"

    End Sub

    Private Sub TransactionID_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransID_Txt.TextChanged
        On Error Resume Next

        'Toolbar buttons Activation & Deactivation
        If TransID_Txt.Text <> "" Then
            ' Edit, Delete and Copy are enabled only while a transaction ID is shown; an empty ID
            ' disables all three.
            Edit_Btm.Enabled = True
            Delete_Btm.Enabled = True
            Copy_Btm.Enabled = True
        Else
            Edit_Btm.Enabled = False
            Delete_Btm.Enabled = False
            Copy_Btm.Enabled = False
        End If

        If TransID_Txt.Text <> "" Then
            ' TransID keeps its last nonempty value when the box is cleared, so clearing the text
            ' does not reset the field.
            TransID = TransID_Txt.Text
        End If

    End Sub

    Private Sub Delete_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_Btm.Click
        Delete()
    End Sub


    Private Sub TransactionType_Cbx_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionType_Cbx.GotFocus

        ' The Static font is created once and reused on every focus, so no new Font object is
        ' built per event.
        Static TransTypeSelectfont As New Font("Microsoft Sans Serif", 8.25!, (FontStyle.Bold))

        TransactionType_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        TransactionType_Lbl.Font = TransTypeSelectfont
        TransactionType_Lbl.ForeColor = Color.White

    End Sub

    Private Sub TransactionType_Cbx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionType_Cbx.LostFocus
        ' A separate static regular font restores the label to its normal look when focus leaves
        ' the combo box.
        Static TransTypeSelectfont As New Font("Microsoft Sans Serif", 8.25!, (FontStyle.Regular))

        TransactionType_Lbl.BackColor = Color.Transparent
        TransactionType_Lbl.Font = TransTypeSelectfont
        TransactionType_Lbl.ForeColor = Color.Black

    End Sub

    Private Sub Cr_Entry_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles Cr_Entry.CellBeginEdit
        On Error Resume Next
        ' BeginNewRow runs before any header styling; under On Error Resume Next, a failure inside
        ' it does not stop the styling below.
        BeginNewRow(Cr_Entry)

        Static Fontsize As New Font("Microsoft Sans Serif", 8.25!, (FontStyle.Regular))
        Static Fontsize2 As New Font("Microsoft Sans Serif", 8.25!, (FontStyle.Bold))
        ' Saving stays disabled while a cell is edited; CellValueChanged and CellEnter likewise
        ' disable Save and enable Validate.
        Save_Btm.Enabled = False

        ' All five headers are reset to the regular font first, so only the header of the column
        ' being edited ends up bold.
        Account2.HeaderCell.Style.Font = Fontsize
        AccID2.HeaderCell.Style.Font = Fontsize
        DrCr2.HeaderCell.Style.Font = Fontsize
        Amount2.HeaderCell.Style.Font = Fontsize
        Desc2.HeaderCell.Style.Font = Fontsize

        If Me.EditMode = True Then

            ' Column indexes 0 to 4 map to Account2, AccID2, DrCr2, Amount2 and Desc2. A header is
            ' highlighted only if its column is not ReadOnly; for example, editing column 3 makes
            ' the Amount2 header bold with white text.
            If Cr_Entry.CurrentCell.ColumnIndex = 0 And Cr_Entry.Columns(0).ReadOnly = False Then
                Account2.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Account2.HeaderCell.Style.ForeColor = Color.White
                Account2.HeaderCell.Style.Font = Fontsize2
            ElseIf Cr_Entry.CurrentCell.ColumnIndex = 1 And Cr_Entry.Columns(1).ReadOnly = False Then
                AccID2.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                AccID2.HeaderCell.Style.ForeColor = Color.White
                AccID2.HeaderCell.Style.Font = Fontsize2
            ElseIf Cr_Entry.CurrentCell.ColumnIndex = 2 And Cr_Entry.Columns(2).ReadOnly = False Then
                DrCr2.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                DrCr2.HeaderCell.Style.ForeColor = Color.White
                DrCr2.HeaderCell.Style.Font = Fontsize2
            ElseIf Cr_Entry.CurrentCell.ColumnIndex = 3 And Cr_Entry.Columns(3).ReadOnly = False Then
                Amount2.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Amount2.HeaderCell.Style.ForeColor = Color.White
                Amount2.HeaderCell.Style.Font = Fontsize2
            ElseIf Cr_Entry.CurrentCell.ColumnIndex = 4 And Cr_Entry.Columns(4).ReadOnly = False Then
                Desc2.HeaderCell.Style.BackColor = Color.FromArgb(242, 180, 9)
                Desc2.HeaderCell.Style.ForeColor = Color.White
                Desc2.HeaderCell.Style.Font = Fontsize2
            End If
            ' GridType records that the credit grid is the active one; the account picker flow and
            ' other handlers read this shared field.
            GridType = "CrGrid"
        End If

    End Sub


    Private Sub Cr_Entry_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Cr_Entry.CellClick
        On Error Resume Next

        'Firel cell click in an arbitrary cell of the Credit grid entry - GE4
        If Me.EditMode = True Then

            Cr_Entry.CurrentCell.Selected = True
            ' Clicking an empty account-ID or account-name cell opens the picker with AccTag set
            ' to CrAccount and the group filter disabled; a cell that already holds a value is
            ' left alone.
            If e.ColumnIndex = 1 And Cr_Entry.Columns(1).ReadOnly = False Then
                If Cr_Entry.CurrentCell.Value = "" Then
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.AccTag = CrAccount
                    AccountList_Frm.GroupFilter_Cbx.Enabled = False
                    AccountList_Frm.ShowDialog()
                End If
            ElseIf e.ColumnIndex = 0 And Cr_Entry.Columns(0).ReadOnly = False Then
                If Cr_Entry.CurrentCell.Value = "" Then
                    ' ShowAccID is cleared only on the account-name path, before the picker opens.
                    ShowAccID = False
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.AccTag = CrAccount
                    AccountList_Frm.GroupFilter_Cbx.Enabled = False
                    AccountList_Frm.ShowDialog()
                End If
            End If

            GridType = "CrGrid"

        End If

    End Sub

    Private Sub Cr_Entry_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Cr_Entry.CellContentDoubleClick
        On Error Resume Next

        If EditMode = True Then

            ' Uses the same rules as CellClick, so double-clicking an empty editable name or ID
            ' cell also opens the account picker.
            If e.ColumnIndex = 1 And Cr_Entry.Columns(1).ReadOnly = False Then
                If Cr_Entry.CurrentCell.Value = "" Then
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.AccTag = CrAccount
                    AccountList_Frm.GroupFilter_Cbx.Enabled = False
                    AccountList_Frm.ShowDialog()
                End If
            ElseIf e.ColumnIndex = 0 And Cr_Entry.Columns(0).ReadOnly = False Then
                If Cr_Entry.CurrentCell.Value = "" Then
                    ShowAccID = False
                    AccountList_Frm.FromForm = Me.Name
                    AccountList_Frm.GroupFilter_Cbx.Enabled = False
                    AccountList_Frm.AccTag = CrAccount
                    AccountList_Frm.ShowDialog()
                End If
            End If

            GridType = "CrGrid"

        End If

    End Sub

    Private Sub Cr_Entry_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Cr_Entry.CellEndEdit
        On Error Resume Next

        If Me.EditMode = True Then

            ' Checkamt receives the amount converted to Decimal, so the cell ends up holding a
            ' number rather than the typed text.
            Dim Checkamt As Decimal

            'Column Cell edit end formatting - SF3
            If Cr_Entry.CurrentCell.ColumnIndex = 0 And Cr_Entry.Columns(0).ReadOnly = False Then
                ' When the edit ends, the highlighted header goes back to CadetBlue. Column 2, the
                ' Dr/Cr marker, has no branch here.
                Account2.HeaderCell.Style.BackColor = Color.CadetBlue
                Account2.HeaderCell.Style.ForeColor = Color.White
            ElseIf Cr_Entry.CurrentCell.ColumnIndex = 1 And Cr_Entry.Columns(1).ReadOnly = False Then
                AccID2.HeaderCell.Style.BackColor = Color.CadetBlue
                AccID2.HeaderCell.Style.ForeColor = Color.White
            ElseIf Cr_Entry.CurrentCell.ColumnIndex = 3 And Cr_Entry.Columns(3).ReadOnly = False Then
                Amount2.HeaderCell.Style.BackColor = Color.CadetBlue
                Amount2.HeaderCell.Style.ForeColor = Color.White
                ' Only numeric text is converted; for example, typing "12.50" stores the Decimal
                ' 12.5 and marks the row "Cr". Non-numeric text is left as typed.
                If IsNumeric(Cr_Entry.Item(3, e.RowIndex).Value) Then
                    Checkamt = Cr_Entry.Item(3, e.RowIndex).Value
                    Cr_Entry.Item(3, e.RowIndex).Value = Checkamt
                    Cr_Entry.Item(2, e.RowIndex).Value = "Cr"
                End If
            ElseIf Cr_Entry.CurrentCell.ColumnIndex = 4 And Cr_Entry.Columns(4).ReadOnly = False Then
                Desc2.HeaderCell.Style.BackColor = Color.CadetBlue
                Desc2.HeaderCell.Style.ForeColor = Color.White
            End If

            ' All headers return to the regular font, which undoes the bold set in CellBeginEdit.
            Static FontSize As New Font("Microsoft Sans Serif", 8.25!, (FontStyle.Regular))
            Account2.HeaderCell.Style.Font = FontSize
            AccID2.HeaderCell.Style.Font = FontSize
            DrCr2.HeaderCell.Style.Font = FontSize
            Amount2.HeaderCell.Style.Font = FontSize
            Desc2.HeaderCell.Style.Font = FontSize

            'Internal subscripts
            Dim RS As New ADODB.Connection
            ' RS is the connection and RS2 the recordset opened from Cmd, a parameterized command
            ' built fresh for each edit.
            Dim RS2 As New ADODB.Recordset
            Dim Cmd As New ADODB.Command
            Dim SQL As String
            Dim I As Integer
            Dim II As Integer

            ' The Clear button starts disabled and is re-enabled if any cell in any row holds
            ' data.
            ClearCrGrid_Btm.Enabled = False

            'Clear button activation

            For I = Cr_Entry.RowCount - 1 To 0 Step -1
                For II = 0 To Cr_Entry.ColumnCount - 1
                    ' Columns 0, 2 and 4 are tested as text and columns 1 and 3 against zero; for
                    ' example, a row holding only an amount of 5 enables the button. The loop
                    ' keeps scanning after the first hit.
                    If II = 0 Or II = 2 Or II = 4 Then
                        If Cr_Entry.Item(II, I).Value <> "" Then
                            ClearCrGrid_Btm.Enabled = True
                        End If
                    Else
                        If Cr_Entry.Item(II, I).Value <> 0 Then
                            ClearCrGrid_Btm.Enabled = True
                        End If
                    End If
                Next II
            Next I

            ' A name-column edit is resolved against COA entries of type 'Account'; the ID column
            ' is handled in the next branch.
            If e.ColumnIndex = 0 And Cr_Entry.Columns(0).ReadOnly = False Then

                If Cr_Entry.CurrentCell.Value <> "" Then

                    ' The ? placeholder is bound by position to the single parameter appended
                    ' below, so the typed text is never spliced into the SQL string.
                    SQL = "select * from COA where COA.Account = ? and COA.type = 'Account'"
                    Err.Clear()
                    RS.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    RS.Open()
                    Cmd.ActiveConnection = RS
                    Cmd.CommandText = SQL
                    ' The parameter size is the text length but at least 1; for example, "Cash"
                    ' gives a size of 4.
                    Cmd.Parameters.Append(Cmd.CreateParameter("Account", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Max(1, Len(CStr(Cr_Entry.CurrentCell.Value))), CStr(Cr_Entry.CurrentCell.Value)))
                    ' A static cursor is used so that RecordCount returns a real count for the
                    ' no-match test below.
                    RS2.Open(Cmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' Err is cleared before the connection is opened, so Err.Number reflects only
                    ' the open and the query. On failure, the message is shown and the handler
                    ' exits before Calculate runs.
                    If Err.Number <> 0 Then
                        MsgBox(Err.Description, MsgBoxStyle.Critical)
                        RS.Close()
                        Exit Sub
                    End If

                    ' With no match, the cell turns red, the typed text is kept in SearchTxt, the
                    ' cell is emptied and the picker opens so the user can choose an account.
                    If RS2.RecordCount = 0 Then
                        Cr_Entry.CurrentCell.Style.ForeColor = Color.Red
                        AccountList_Frm.FromForm = Me.Name
                        AccountList_Frm.AccTag = CrAccount
                        SearchTxt = Cr_Entry.CurrentCell.Value
                        Cr_Entry.CurrentCell.Value = Nothing
                        AccountList_Frm.GroupFilter_Cbx.Enabled = False
                        AccountList_Frm.ShowDialog()
                    Else
                        Cr_Entry.CurrentCell.Style.ForeColor = Color.Black
                        ' On a match, the Acc_Id of the first returned row fills column 1 and the
                        ' row is marked "Cr".
                        Cr_Entry.Rows(Cr_Entry.CurrentCell.RowIndex).Cells(1).Value = RS2.Fields("Acc_Id").Value
                        Cr_Entry.Item(2, e.RowIndex).Value = "Cr"
                    End If

                    RS2.Close()
                    RS.Close()
                Else
                    ' Emptying the name clears the row's ID, amount and description, while column
                    ' 2 keeps its marker.
                    Cr_Entry.Item(1, e.RowIndex).Value = Nothing
                    Cr_Entry.Item(3, e.RowIndex).Value = Nothing
                    Cr_Entry.Item(4, e.RowIndex).Value = Nothing
                End If

            ElseIf e.ColumnIndex = 1 Then

                ' The ID column is looked up only when the cell holds a number; empty or
                ' non-numeric input goes to the Else branch.
                If IsNumeric(Cr_Entry.CurrentCell.Value) Then

                    SQL = "select * from COA where COA.Acc_ID = ? and COA.type = 'Account'"
                    Err.Clear()
                    RS.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    RS.Open()
                    Cmd.ActiveConnection = RS
                    Cmd.CommandText = SQL
                    ' The ID is bound as a text parameter; for example, 1010 gives a size of 4.
                    Cmd.Parameters.Append(Cmd.CreateParameter("Acc_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Max(1, Len(CStr(Cr_Entry.CurrentCell.Value))), CStr(Cr_Entry.CurrentCell.Value)))
                    RS2.Open(Cmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    If Err.Number <> 0 Then
                        MsgBox(Err.Description, MsgBoxStyle.Critical)
                        RS.Close()
                        Exit Sub
                    End If

                    If RS2.RecordCount = 0 Then
                        Cr_Entry.CurrentCell.Style.ForeColor = Color.Red
                        AccountList_Frm.FromForm = Me.Name
                        AccountList_Frm.AccTag = CrAccount
                        SearchTxt = Cr_Entry.CurrentCell.Value
                        Cr_Entry.CurrentCell.Value = Nothing
                        AccountList_Frm.GroupFilter_Cbx.Enabled = False
                        AccountList_Frm.ShowDialog()
                    Else
                        Cr_Entry.CurrentCell.Style.ForeColor = Color.Black
                        ' On a match, the account name from the first row fills column 0,
                        ' mirroring the name branch above.
                        Cr_Entry.Rows(Cr_Entry.CurrentCell.RowIndex).Cells(0).Value = RS2.Fields("Account").Value
                        Cr_Entry.Item(2, e.RowIndex).Value = "Cr"
                    End If

                    RS2.Close()
                    RS.Close()
                Else
                    ' A non-numeric or empty ID clears the row's name, amount and description.
                    Cr_Entry.Item(0, e.RowIndex).Value = Nothing
                    Cr_Entry.Item(3, e.RowIndex).Value = Nothing
                    Cr_Entry.Item(4, e.RowIndex).Value = Nothing
                End If

            End If

            ' Calculate runs after every edit made in EditMode, whatever the column and even after
            ' the picker was shown.
            Calculate()

        End If

    End Sub

    Private Sub Cr_Entry_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Cr_Entry.CellEnter

        On Error Resume Next

        ' Clearing the debit grid's selection means only the grid being entered shows selected
        ' cells.
        Dr_Entry.ClearSelection()

        If Me.EditMode = True Then
            GridType = "CrGrid"

            ' Entering an empty name cell, or an ID cell that holds no number, clicks
            ' SelectCrAcc_Btm automatically and opens the picker.
            If Not Cr_Entry.ReadOnly Then
                If e.ColumnIndex = 0 Then
                    SelectCrAcc_Btm.Enabled = True
                    If Cr_Entry.CurrentCell.Value = "" Then
                        SelectCrAcc_Btm.PerformClick()
                    End If
                ElseIf e.ColumnIndex = 1 Then
                    SelectCrAcc_Btm.Enabled = True
                    If Not IsNumeric(Cr_Entry.CurrentCell.Value) Then
                        SelectCrAcc_Btm.PerformClick()
                    End If
                ElseIf e.ColumnIndex = 3 Then

                    SelectCrAcc_Btm.Enabled = False
                    ' The plug button is enabled on the amount column only once the row already
                    ' has a Dr/Cr marker, which the lookups and amount edits set to "Cr".
                    If Cr_Entry.Item(2, Cr_Entry.CurrentCell.RowIndex).Value <> "" Then
                        PLugCrDiff_Btm.Enabled = True
                    Else
                        PLugCrDiff_Btm.Enabled = False
                    End If

                Else
                    SelectCrAcc_Btm.Enabled = False
                    PLugCrDiff_Btm.Enabled = False
                End If
                ' FromAccSelection is reset every time a cell in the editable grid is entered.
                FromAccSelection = False
            End If

            'Button Activation/deactivation
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False

        End If

        ' This step runs even outside EditMode. FormatNumber with -1 uses the regional default
        ' digit count, adds a leading zero, shows negatives in parentheses and groups digits.
        If Cr_Entry.CurrentCell.ColumnIndex = 3 Then
            If Len(Cr_Entry.Item(3, Cr_Entry.CurrentCell.RowIndex).Value) > 0 Then
                Cr_Entry.CurrentCell.Value = FormatNumber(Cr_Entry.CurrentCell.Value, -1, TriState.True, TriState.True, TriState.True)
            End If
        End If

    End Sub

    Private Sub Cr_Entry_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Cr_Entry.CellValueChanged
        On Error Resume Next

        ' CurrentCell can be Nothing when values change without a selected cell, so the color
        ' reset is guarded.
        If Cr_Entry.CurrentCell IsNot Nothing Then
            ' Any change in value clears the red color left by a failed account lookup.
            Cr_Entry.CurrentCell.Style.ForeColor = Color.Black
        End If

        If Me.EditMode = True Then

            'Button Activation/deactivation
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False
        End If

    End Sub

    Private Sub Cr_Entry_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Cr_Entry.EditingControlShowing
        On Error Resume Next

        ' Columns 1 and 3 get the txtEdit2_KeyPress handler, and column 0 gets txtEdit2_KeyDown.
        ' The handler is removed before it is added because the grid reuses its editing TextBox,
        ' which would otherwise collect duplicate handlers.
        If Cr_Entry.CurrentCell.ColumnIndex = 3 Or Cr_Entry.CurrentCell.ColumnIndex = 1 Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            RemoveHandler tb.KeyPress, AddressOf Me.txtEdit2_KeyPress
            AddHandler tb.KeyPress, AddressOf Me.txtEdit2_KeyPress
        ElseIf Cr_Entry.CurrentCell.ColumnIndex = 0 Or Cr_Entry.CurrentCell.ColumnIndex = 1 Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            RemoveHandler tb.KeyDown, AddressOf Me.txtEdit2_KeyDown
            AddHandler tb.KeyDown, AddressOf Me.txtEdit2_KeyDown
        End If

    End Sub

    Private Sub Cr_Entry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cr_Entry.LostFocus

        ' Leaving the grid clears its selection, so a grid without focus shows no highlighted
        ' cells.
        Cr_Entry.ClearSelection()

    End Sub

    Private Sub txtEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEdit2.KeyDown
        On Error Resume Next

        ' Enter in a name or ID editor opens the picker; unlike the click paths, this one does not
        ' set AccTag or disable the group filter.
        If Cr_Entry.CurrentCell.ColumnIndex = 0 Or Cr_Entry.CurrentCell.ColumnIndex = 1 Then
            If e.KeyCode = Keys.Enter Then
                AccountList_Frm.FromForm = Me.Name
                AccountList_Frm.ShowDialog()
            End If
        End If

    End Sub

    Private Sub SelectCrAcc_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectCrAcc_Btm.Click
        On Error Resume Next

        ' The picker opens for the current column. The group filter is disabled only when
        ' CrAccount is nonempty, so with an empty tag the filter stays usable.
        If Cr_Entry.CurrentCell.ColumnIndex = 1 Then
            AccountList_Frm.FromForm = Me.Name
            AccountList_Frm.AccTag = CrAccount
            If CrAccount <> "" Then
                AccountList_Frm.GroupFilter_Cbx.Enabled = False
            End If
            AccountList_Frm.ShowDialog()
        ElseIf Cr_Entry.CurrentCell.ColumnIndex = 0 Then
            ShowAccID = False
            AccountList_Frm.FromForm = Me.Name
            AccountList_Frm.AccTag = CrAccount
            If CrAccount <> "" Then
                AccountList_Frm.GroupFilter_Cbx.Enabled = False
            End If
            AccountList_Frm.ShowDialog()
        End If

        ' After the picker closes, GridType is left set to "DrGrid".
        GridType = "DrGrid"

    End Sub

    Private Sub TotalCr_Lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalCr_Lbl.TextChanged
        On Error Resume Next

        ' A change to either total label rewrites TotalCheck_Lbl from TotalAmounts as currency,
        ' which in turn fires TotalCheck_Lbl_TextChanged.
        If TotalCr_Lbl.Text <> "" Then
            TotalCheck_Lbl.Text = FormatCurrency(TotalAmounts, -1, TriState.True, TriState.True, TriState.True)
        End If

    End Sub

    Private Sub TotalDr_Lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalDr_Lbl.TextChanged
        On Error Resume Next

        If TotalDr_Lbl.Text <> "" Then
            TotalCheck_Lbl.Text = FormatCurrency(TotalAmounts, -1, TriState.True, TriState.True, TriState.True)
        End If

    End Sub

    Private Sub TotalCheck_Lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalCheck_Lbl.TextChanged
        On Error Resume Next

        ' The color follows TotalAmounts rather than the label text, so it reflects that value at
        ' the moment the label changed.
        If Me.TotalAmounts <> 0 Then
            TotalCheck_Lbl.ForeColor = Color.Red
        Else
            TotalCheck_Lbl.ForeColor = Color.Green
        End If

    End Sub

End Class
