' Part of the journal entry form that returns the screen to its idle, read-only state after a
' delete or cancel, styles the date and description labels on focus, and checks an entry before it
' may be saved. Validate reads the FiscalYears table through ADODB to find the open fiscal year
' that holds the transaction date, then checks the grid rows; only when every check passes does it
' enable Save and disable Validate. Calculate is the shared routine that rebuilds TotalDr,
' TotalCr, TotalAmounts and TransAmount from the grid. Validate, the plug button, Clear Grid and
' Reset all rely on those totals. EditMode is shared with the focus handlers: editing the date or
' description while EditMode is True re-enables Validate and disables Save, so any change after
' validation forces another validation.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared fonts used by the focus handlers, so that a new Font is not built on every focus
    ''' change.
    ''' </summary>
    Private ReadOnly FocusLblFontBold As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
    Private ReadOnly FocusLblFontRegular As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

    ''' <summary>
    ''' Puts the form back to browse mode after a transaction is deleted. It locks the grid and
    ''' header fields, re-enables navigation, reloads the fiscal years and clears every field,
    ''' including the transaction number, so no entry is left displayed.
    ''' </summary>
    Sub DeleteDone()

        On Error Resume Next

        ' Moving focus to Focus_Txt first lets the LostFocus handlers reset the label styling
        ' before the controls are disabled and cleared.
        Focus_Txt.Focus()

        EditMode = False

        New_Btm.Enabled = True
        Save_Btm.Enabled = False
        Cancel_Btm.Enabled = False
        Validate_Btm.Enabled = False
        TransDate_Dtp.Enabled = False
        DG_Entry.ReadOnly = True
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        FiscalYear_Cbx.Enabled = True
        TransNo_Txt.Enabled = True

        Call PopulateFiscalYear()

        TransDate_Dtp.Value = Today()
        TransDesc_Txt.Text = ""
        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        TransDesc_Lbl.BackColor = Color.Transparent
        TransDate_Lbl.BackColor = Color.Transparent
        TransNo_Txt.BackColor = Color.White
        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        GridCtr_Pnl.Enabled = False
        GridCtr_Pnl.BackColor = Color.WhiteSmoke

        ' Late-bound access; any control in the panel without FlatAppearance raises an error that
        ' On Error Resume Next skips.
        For Each ctl As Object In GridCtr_Pnl.Controls
            ctl.FlatAppearance.BorderColor = Color.Silver
        Next

        FindTrans_Btm.Enabled = True
        DeleteRow_Btm.Enabled = False
        ClearGrid_Btm.Enabled = False
        SelectAcc_Btm.Enabled = False
        PLugDiff_Btm.Enabled = False

        Dim Font As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim Column As DataGridViewColumn

        ' AllowUserToAddRows is turned off before Rows.Clear, so the clear leaves no blank
        ' new-entry row behind.
        DG_Entry.AllowUserToAddRows = False
        DG_Entry.CancelEdit()
        DG_Entry.ClearSelection()
        DG_Entry.Rows.Clear()

        DG_Entry.AllowUserToAddRows = False
        DG_Entry.ReadOnly = True

        DG_Entry.BackgroundColor = Color.WhiteSmoke

        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke

        DG_Entry.GridColor = Color.Silver

        For Each Column In DG_Entry.Columns
            Column.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Column.HeaderCell.Style.ForeColor = Color.Black
            Column.HeaderCell.Style.Font = Font
        Next

        TransNo_Txt.Text = ""
        TransNo_Txt.Focus()

        Validate_Btm.Enabled = False

    End Sub

    ''' <summary>
    ''' Does the same reset as DeleteDone, but also makes the description read-only and posts a
    ''' status message. It leaves TransNo_Txt as it was, so the previously loaded transaction can be
    ''' shown again.
    ''' </summary>
    Sub CancelDone()

        On Error Resume Next

        Focus_Txt.Focus()

        EditMode = False

        New_Btm.Enabled = True
        Save_Btm.Enabled = False
        Cancel_Btm.Enabled = False
        Validate_Btm.Enabled = False
        TransDate_Dtp.Enabled = False
        DG_Entry.ReadOnly = True
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        FiscalYear_Cbx.Enabled = True
        TransNo_Txt.Enabled = True
        TransDesc_Txt.ReadOnly = True

        Call PopulateFiscalYear()

        TransDate_Dtp.Value = Today()
        TransDesc_Txt.Text = ""
        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        TransDesc_Lbl.BackColor = Color.Transparent
        TransDate_Lbl.BackColor = Color.Transparent
        TransNo_Txt.BackColor = Color.White
        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        GridCtr_Pnl.Enabled = False
        GridCtr_Pnl.BackColor = Color.WhiteSmoke

        For Each ctl As Object In GridCtr_Pnl.Controls
            ctl.FlatAppearance.BorderColor = Color.Silver
        Next

        FindTrans_Btm.Enabled = True
        DeleteRow_Btm.Enabled = False
        ClearGrid_Btm.Enabled = False
        SelectAcc_Btm.Enabled = False
        PLugDiff_Btm.Enabled = False

        Dim Font As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim Column As DataGridViewColumn

        NoNewRow(DG_Entry)
        DG_Entry.CancelEdit()
        DG_Entry.ClearSelection()
        DG_Entry.Rows.Clear()

        DG_Entry.AllowUserToAddRows = False
        DG_Entry.ReadOnly = True

        DG_Entry.BackgroundColor = Color.WhiteSmoke

        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke


        DG_Entry.GridColor = Color.Silver

        For Each Column In DG_Entry.Columns
            Column.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Column.HeaderCell.Style.ForeColor = Color.Black
            Column.HeaderCell.Style.Font = Font
        Next

        ' NewInfo is shown in the main form's status bar, and InfoTimer is started for it.
        NewInfo = "Transaction is cancelled!"

        Main_Frm.ToolStripStatusLabel.Text = NewInfo

        Main_Frm.InfoTimer.Enabled = True

        TransNo_Txt.Focus()

        ' EditMode is already False here, so the test depends only on whether a transaction number
        ' is still present. If one is, TransNo is written back and FindEntry reloads that entry in
        ' place of the cancelled edits.
        If TransNo_Txt.Text <> "" And EditMode = False Then
            TransNo_Txt.Text = TransNo
            Call FindEntry()
        End If

        Validate_Btm.Enabled = False

    End Sub

    ''' <summary>
    ''' Highlights the date label while the picker has focus. In EditMode, focusing the date means
    ''' the entry must be validated again, so Save is disabled until Validate succeeds.
    ''' </summary>
    Private Sub TransDate_Dtp_GotFocus(sender As Object, e As System.EventArgs) Handles TransDate_Dtp.GotFocus

        On Error Resume Next

        If EditMode = True Then
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False
        End If

        TransDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        TransDate_Lbl.ForeColor = Color.White

        TransDate_Lbl.Font = FocusLblFontBold

        ' When Settings.FromAccSelection is True, focus is passed straight on to the grid rather
        ' than staying on the date picker.
        If ELLEVIO.Settings.FromAccSelection = True Then
            DG_Entry.Focus()
        End If

    End Sub

    Private Sub TransDate_Dtp_LostFocus(sender As Object, e As System.EventArgs) Handles TransDate_Dtp.LostFocus

        On Error Resume Next

        TransDate_Lbl.BackColor = Color.Transparent
        TransDate_Lbl.ForeColor = Color.Black
        TransDate_Lbl.Font = FocusLblFontRegular

    End Sub

    ''' <summary>
    ''' Clears the grid selection when the description is entered. Only in EditMode does it
    ''' highlight the label and force re-validation.
    ''' </summary>
    Private Sub TransDesc_Txt_GotFocus(sender As Object, e As System.EventArgs) Handles TransDesc_Txt.GotFocus

        On Error Resume Next

        DG_Entry.ClearSelection()

        If EditMode = True Then

            TransDesc_Lbl.Font = FocusLblFontBold
            TransDesc_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            TransDesc_Lbl.ForeColor = Color.White
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False

        End If

    End Sub

    Private Sub TransDesc_Txt_LostFocus(sender As Object, e As System.EventArgs) Handles TransDesc_Txt.LostFocus

        On Error Resume Next

        TransDesc_Lbl.Font = FocusLblFontRegular
        TransDesc_Lbl.BackColor = Color.Transparent
        TransDesc_Lbl.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order: date present, date not before the opening balances date,
    ''' date inside an unlocked fiscal year, at least two rows, debits equal credits, then each
    ''' row's consistency. The first failure shows a message and exits. Errors jump to VaErr, which
    ''' closes whatever ADODB objects are still open.
    ''' </summary>
    Sub Validate()

        On Error GoTo VaErr

        Dim FYConnection As New ADODB.Connection
        Dim FYConnection2 As New ADODB.Connection
        Dim FYRecordset As New ADODB.Recordset
        Dim FYRecordset2 As New ADODB.Recordset
        Dim Command As String
        Dim Count As Integer

        ' Moving focus off the grid and the header fields before their values are read.
        Focus_Txt.Focus()

        'Msg for No trans date
        If TransDate_Dtp.Text = "" Then
            NewInfo = "Please enter the transaction date!"
            Console.Beep()
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            InfoAll = Main_Frm.ToolStripStatusLabel.Text
            TransDate_Dtp.Focus()
            Main_Frm.InfoTimer.Enabled = True
            Exit Sub
        End If

        'Msg for Trans Made prior to opening first day
        If TransDate_Dtp.Value < InitialSettings.OBFirstDay Then
            MsgBox("No Transactions can be made prior to the opening balances date!" & vbNewLine & "Please select another date post the opening balances date.", vbOKOnly,
                   Text)
            ' Sends the user back to the date picker so the date can be corrected.
            TransDate_Dtp.Focus()
            Exit Sub
        End If

        Command = "select * " & "from FiscalYears order by FiscalYears.FY"

        FYConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
            GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"

        FYConnection.Open()

        ' A static cursor is used so RecordCount gives the real row count for the loop below.
        FYRecordset.Open(Command, FYConnection, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        'msg for fiscal year with no records (opening balance or closing entry have not been entered)
        If FYRecordset.RecordCount > 0 Then

            FYRecordset.MoveFirst()

            ' Walks the fiscal years in FY order, looking for the one whose FirstDayinFY to
            ' LastDayinFY range holds the transaction date, both ends inclusive.
            For Count = 0 To FYRecordset.RecordCount - 1

                If TransDate_Dtp.Value >= FYRecordset.Fields("FirstDayinFY").Value And
                    TransDate_Dtp.Value <= FYRecordset.Fields("LastDayinFY").Value Then

                    ' An unlocked match jumps to label 100 without MoveNext, so the recordset
                    ' stays on the matching year and Count holds its index.
                    If FYRecordset.Fields("Status").Value <> "Locked" Then
                        GoTo 100
                    End If

                    MsgBox("No Transactions can be made to a locked Fiscal Year! Fiscal Year: " _
                        & FYRecordset.Fields("FY").Value & " is locked." & vbNewLine _
                        & "To unlock a fiscal year go to control/tools/fiscal years ", vbOKOnly, Text)
                    TransDate_Dtp.Focus()
                    FYRecordset.Close()
                    FYConnection.Close()
                    Exit Sub

                End If

                FYRecordset.MoveNext()

            Next

            ' Reached only when no fiscal year range holds the date.
            MsgBox("Activation is required for any new fiscal year! After activating the fiscal year, you will be able to post entries to it.", vbOKOnly, Text)
            TransDate_Dtp.Focus()
            FYRecordset.Close()
            FYConnection.Close()
            Exit Sub

        End If
100:
        ' Reads from the matched row left current by the jump. TransMonth is the calendar month of
        ' the date, from 1 to 12.
        FiscalYear = FYRecordset.Fields("FY").Value

        TransMonth = Month(TransDate_Dtp.Value)

        FiscalYear_Cbx.Text = FiscalYear

        ' If the matched year is not the last one in FY order, the next year is checked for
        ' carried-forward opening balances. For example, with 3 years and a match at Count = 1, 1
        ' <> 2, so the year at index 2 is read, and OB_CF = "Y" there triggers the warning.
        If Count <> FYRecordset.RecordCount - 1 Then

            FYRecordset.MoveNext()

            If FYRecordset.Fields("OB_CF").Value = "Y" Then

                MsgBox("Opening Balances were previously carried forward to fiscal year " & FYRecordset.Fields("FY").Value & "." & vbNewLine & "Please note that you will need to re-run the balances carry forward function (in control/tools/fiscal years) so ELLEVIO can calculate the correct opening balances for " & FYRecordset.Fields("FY").Value & ".", MsgBoxStyle.OkOnly, Text)

            End If

        End If

        FYRecordset.Close()
        FYConnection.Close()

        'msg for missing line
        If DG_Entry.RowCount < 2 Then
            ' Fewer than two rows cannot hold both a debit line and a credit line.
            NewInfo = "Please enter both sides of the entry!"
            Console.Beep()

            Main_Frm.InfoTimer.Enabled = True

            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            InfoAll = Main_Frm.ToolStripStatusLabel.Text

            Main_Frm.InfoTimer.Enabled = True

            Exit Sub
        End If

        ' Calculate refreshes TotalDr, TotalCr and TotalAmounts from the grid before the balance
        ' checks read them.
        Call Calculate()

        'msg for debits not equal credits
        If TotalDr <> TotalCr Or TotalDr = 0 Or TotalCr = 0 Then

            ' Rejects unequal totals, and also an entry where either side is zero. For example, Dr
            ' 0 and Cr 0 are equal but are still refused.
            MsgBox("Total Debit amounts has to be equal total credit amounts. Please check all lines and try again!", vbOKOnly,
                   Text)
            Exit Sub
        End If

        'msg for net total amounts not equal zero
        If TotalAmounts <> 0 Then

            NewInfo = "Total Debits have to be equal total Credits. Please check the amounts enterred!"
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            Console.Beep()

            Main_Frm.InfoTimer.Enabled = True

            InfoAll = Main_Frm.ToolStripStatusLabel.Text

            DG_Entry.Focus()

            ' Points the user at the amount cell, column 3, of the first row.
            DG_Entry.CurrentCell = DG_Entry.Rows.Item(0).Cells(3)
            DG_Entry.CurrentCell.Selected = True
            Exit Sub

        End If

        For Count = 0 To DG_Entry.RowCount - 1

            'msg for missing/wrong entries
            If DG_Entry.Item(3, Count).Value <> 0 Then

                ' A row with a non-zero amount needs column 0 filled, column 1 non-zero and a
                ' Dr/Cr side in column 2. The first failing row gets focus at column 0.
                If DG_Entry.Item(0, Count).Value = "" Or DG_Entry.Item(1, Count).Value = 0 Or DG_Entry.Item(2, Count).Value = "" Then

                    NewInfo = "Please enter the GL account and select either Dr or Cr for the enterred amount in this selected row!"
                    Console.Beep()

                    Main_Frm.ToolStripStatusLabel.Text = NewInfo

                    Main_Frm.InfoTimer.Enabled = True

                    InfoAll = Main_Frm.ToolStripStatusLabel.Text

                    DG_Entry.Focus()

                    DG_Entry.CurrentCell = DG_Entry.Rows.Item(Count).Cells(0)
                    DG_Entry.CurrentCell.Selected = True
                    Exit Sub

                End If

            Else

                ' A zero-amount row must be completely empty (columns 0, 1, 2 and 4); a partly
                ' filled row without an amount is refused.
                If DG_Entry.Item(0, Count).Value <> "" Or DG_Entry.Item(1, Count).Value <> 0 Or DG_Entry.Item(2, Count).Value <> "" Or DG_Entry.Item(4, Count).Value <> "" Then
                    NewInfo = "Please enter all required details in the grid!"
                    Console.Beep()

                    Main_Frm.ToolStripStatusLabel.Text = NewInfo

                    Main_Frm.InfoTimer.Enabled = True

                    InfoAll = Main_Frm.ToolStripStatusLabel.Text

                    DG_Entry.Focus()

                    DG_Entry.CurrentCell = DG_Entry.Rows.Item(Count).Cells(0)
                    DG_Entry.CurrentCell.Selected = True
                    Exit Sub

                End If

            End If

        Next

        DG_Entry.ClearSelection()
        ' Save becomes available only here, after every check has passed.
        Save_Btm.Enabled = True
        Validate_Btm.Enabled = False

        NewInfo = "The transaction is validated. Please press the Save Button to save the Entry!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text

        Exit Sub

VaErr:
        ' Only ADODB objects that are still open are closed, since the error can come before or
        ' after they were opened or closed.
        If FYRecordset.State <> ADODB.ObjectStateEnum.adStateClosed Then FYRecordset.Close()
        If FYConnection.State <> ADODB.ObjectStateEnum.adStateClosed Then FYConnection.Close()
        MsgBox("An error has occurred. Please try again later!", vbOKOnly,
                   Text)
    End Sub

    ''' <summary>
    ''' Opens the account list as a dialog when the current cell is in column 1 or column 0. From
    ''' column 0, Settings.ShowAccID is set to False first; any other column does nothing.
    ''' </summary>
    Private Sub SelectAcc_Btm_Click(sender As Object, e As System.EventArgs) Handles SelectAcc_Btm.Click

        On Error Resume Next

        If DG_Entry.CurrentCell.ColumnIndex = 1 Then
            AccountList_Frm.FromForm = Me.Name
            AccountList_Frm.ShowDialog()

        ElseIf DG_Entry.CurrentCell.ColumnIndex = 0 Then

            Settings.ShowAccID = False
            AccountList_Frm.FromForm = Me.Name
            AccountList_Frm.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Fills the current row's amount with the difference needed to balance the entry. When the
    ''' current cell is the amount column, it is zeroed first so Calculate leaves it out of the
    ''' totals. For example, with Dr 100, Cr 250 and a Dr current row, the amount becomes 150.
    ''' </summary>
    Private Sub PLugDiff_Btm_Click(sender As Object, e As System.EventArgs) Handles PLugDiff_Btm.Click

        On Error Resume Next

        If DG_Entry.CurrentCell.ColumnIndex = 3 Then
            DG_Entry.CurrentCell.Value = 0
        End If

        Call Calculate()

        If TotalAmounts <> 0 Then
            If DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value = "Dr" Then

                ' The amount is written only when the difference is positive for that side. A Dr
                ' row is not changed when debits already exceed credits.
                If TotalCr - TotalDr > 0 Then
                    DG_Entry.Item(3, DG_Entry.CurrentCell.RowIndex).Value = TotalCr - TotalDr
                End If

            ElseIf DG_Entry.Item(2, DG_Entry.CurrentCell.RowIndex).Value = "Cr" Then

                If TotalDr - TotalCr > 0 Then
                    DG_Entry.Item(3, DG_Entry.CurrentCell.RowIndex).Value = TotalDr - TotalCr
                End If

            End If

        End If

        DG_Entry.Focus()

    End Sub

    ''' <summary>
    ''' Removes all grid rows, disables the row tools and recalculates so the total labels show
    ''' zero.
    ''' </summary>
    Private Sub ClearGrid_Btm_Click(sender As Object, e As System.EventArgs) Handles ClearGrid_Btm.Click

        On Error Resume Next

        DG_Entry.CancelEdit()
        DG_Entry.Rows.Clear()

        ClearGrid_Btm.Enabled = False
        DeleteRow_Btm.Enabled = False
        PLugDiff_Btm.Enabled = False
        SelectAcc_Btm.Enabled = False

        NewInfo = "Grid Cleared"

        Main_Frm.InfoTimer.Enabled = True

        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text

        Call Calculate()

    End Sub

    Private Sub DG_Entry_GotFocus(sender As Object, e As System.EventArgs) Handles DG_Entry.GotFocus

        On Error Resume Next

    End Sub

    Private Sub Close_Lbl_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

        On Error Resume Next

        Main_Frm.ToolStripStatusLabel.Visible = False

    End Sub

    ''' <summary>
    ''' Resets the totals and then sums column 3 over the rows where columns 0 and 1 are both
    ''' non-empty. Rows marked "Dr" in column 2 add to TotalDr; every other value, including empty,
    ''' adds to TotalCr.
    ''' </summary>
    Sub Calculate()

        On Error Resume Next

        TransAmount = Nothing
        TotalAmounts = Nothing
        TotalDr = Nothing
        TotalCr = Nothing

        For Count As Integer = 0 To DG_Entry.RowCount - 1

            If DG_Entry.Item(0, Count).Value <> "" And DG_Entry.Item(1, Count).Value <> "" Then

                If DG_Entry.Item(2, Count).Value = "Dr" Then

                    ' Each addition is rounded to 2 decimals, so small floating-point leftovers
                    ' cannot make balanced totals compare unequal.
                    TotalDr = Math.Round(TotalDr +
                                      DG_Entry.Item(3, Count).Value, 2)

                Else

                    TotalCr = Math.Round(TotalCr +
                                         DG_Entry.Item(3, Count).Value, 2)
                End If

                ' TransAmount carries the debit total, and TotalAmounts is the net, which is zero
                ' when the entry balances. For example, Dr 150 against Cr 100 and 50 gives 0.
                TransAmount = TotalDr
                TotalAmounts = TotalDr - TotalCr

            End If

        Next

        ' The labels are formatted as currency; the TriState.True arguments put a leading zero on
        ' values below 1, show negatives in parentheses and group the digits.
        TotalDr_Lbl.Text = FormatCurrency(TotalDr, -1, TriState.True, TriState.True, TriState.True)
        TotalCr_Lbl.Text = FormatCurrency(TotalCr, -1, TriState.True, TriState.True, TriState.True)

    End Sub

    ''' <summary>
    ''' Empties every header field and the grid, then calls Calculate so the total labels match the
    ''' empty grid.
    ''' </summary>
    Sub Reset()

        On Error Resume Next

        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""
        TransDate_Dtp.Value = Today()
        TransDesc_Txt.Text = ""
        DG_Entry.Rows.Clear()
        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        Calculate()

    End Sub

End Class
