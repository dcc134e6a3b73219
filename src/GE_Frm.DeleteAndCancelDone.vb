' Puts the general-entry form back into its idle, read-only browse state after a delete or a
' cancel, and highlights the date and description labels while those fields have focus. DeleteDone
' and CancelDone follow the same sequence: drop edit mode, reset the toolbar buttons, grey out the
' header fields and both grid panels, empty the debit grid and blank the credit grid. CancelDone
' also locks the payment and invoice fields, posts a status message on Main_Frm, and calls
' FindEntry when the transaction-number box is not empty. The focus handlers share EditMode with
' these two methods, and in edit mode they swap Save for Validate.
Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The focus handlers reuse these two fonts instead of creating a new Font on every GotFocus
    ''' and LostFocus.
    ''' </summary>
    Private ReadOnly LabelBoldFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
    Private ReadOnly LabelRegularFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

    Public Sub DeleteDone()

        ' Any statement that throws is skipped and the reset continues, so one failing control
        ' does not leave the form half in edit mode.
        On Error Resume Next

        ' Focus moves to Focus_Txt before the edit controls are disabled, so their LostFocus
        ' handlers run and their labels go back to the regular style.
        Focus_Txt.Focus()

        EditMode = False
        New_Btm.Enabled = True
        Save_Btm.Enabled = False
        Cancel_Btm.Enabled = False
        Validate_Btm.Enabled = False

        TransDate_Dtp.Enabled = False

        Dr_Entry.ReadOnly = True

        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        TransNo_Txt.Enabled = True

        PopulateFiscalYear()
        TransDate_Dtp.Value = Today
        TransDesc_Txt.Text = ""

        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Dtp.BackColor = Color.WhiteSmoke

        TransDesc_Lbl.BackColor = Color.Transparent
        TransDate_Lbl.BackColor = Color.Transparent

        TransNo_Txt.BackColor = Color.White

        TransactionType_Cbx.Enabled = False

        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        'Grid Entry
        GridCtr_Pnl.Enabled = False
        GridCtr_Pnl.BackColor = Color.WhiteSmoke

        ' ctrl is typed Object here, so FlatAppearance is resolved at run time; a child control
        ' without that property raises an error that On Error Resume Next skips.
        For Each ctrl In GridCtr_Pnl.Controls
            ctrl.FlatAppearance.BorderColor = Color.Silver
        Next

        'Grid Entry #2
        GridCtr2_Pnl.Enabled = False
        GridCtr2_Pnl.BackColor = Color.WhiteSmoke

        For Each ctrl In GridCtr2_Pnl.Controls
            ctrl.FlatAppearance.BorderColor = Color.Silver
        Next

        FindTrans_Btm.Enabled = True
        DeleteDrRow_Btm.Enabled = False
        ClearDrGrid_Btm.Enabled = False
        SelectDrAcc_Btm.Enabled = False
        PLugDrDiff_Btm.Enabled = False

        ' This font is created on each call and applied to every header cell of both grids.
        Dim GridFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        'Dr Entry
        Dr_Entry.CancelEdit()
        Dr_Entry.ClearSelection()
        ' The debit grid loses all its rows, and AllowUserToAddRows is turned off so no empty
        ' new-row line is left behind.
        Dr_Entry.Rows.Clear()
        Dr_Entry.AllowUserToAddRows = False
        Dr_Entry.ReadOnly = True

        Dr_Entry.BackgroundColor = Color.WhiteSmoke
        Dr_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Dr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Dr_Entry.GridColor = Color.Silver

        For Each Col As DataGridViewColumn In Dr_Entry.Columns
            Col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Col.HeaderCell.Style.ForeColor = Color.Black
            Col.HeaderCell.Style.Font = GridFont
        Next

        'Cr Entry
        Cr_Entry.AllowUserToAddRows = False
        Cr_Entry.CancelEdit()

        Dim iCol As Integer, iRow As Integer

        ' The credit grid keeps its rows and only has each cell blanked and tinted. For example, a
        ' grid with 3 columns and 2 rows gets 6 cells cleared.
        For iCol = 0 To Cr_Entry.ColumnCount - 1
            For iRow = 0 To Cr_Entry.RowCount - 1
                Cr_Entry.Item(iCol, iRow).Value = Nothing
                Cr_Entry.Item(iCol, iRow).Style.BackColor = Color.WhiteSmoke
            Next
        Next

        Cr_Entry.ClearSelection()

        ' AllowUserToAddRows is set again after the cell loop, repeating the setting made before
        ' CancelEdit.
        Cr_Entry.AllowUserToAddRows = False
        Cr_Entry.ReadOnly = True

        Cr_Entry.BackgroundColor = Color.WhiteSmoke
        Cr_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Cr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Cr_Entry.GridColor = Color.Silver

        For Each Col As DataGridViewColumn In Cr_Entry.Columns
            Col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Col.HeaderCell.Style.ForeColor = Color.Black
            Col.HeaderCell.Style.Font = GridFont
        Next

        ' After the transaction number is cleared, the form shows no current transaction. The
        ' cursor is left in this box for the next lookup.
        TransNo_Txt.Text = ""
        TransNo_Txt.Focus()

        FiscalYear_Cbx.Enabled = True

    End Sub

    ''' <summary>
    ''' This method differs from DeleteDone in several ways. It leaves TransNo_Txt untouched, and it
    ''' also locks the description, check, invoice and due-date fields. It resets the transaction
    ''' type to its first entry and then refreshes the view from TransNo.
    ''' </summary>
    Public Sub CancelDone()

        On Error Resume Next

        Focus_Txt.Focus()

        EditMode = False
        New_Btm.Enabled = True
        Save_Btm.Enabled = False
        Cancel_Btm.Enabled = False
        Validate_Btm.Enabled = False

        TransDate_Dtp.Enabled = False

        Dr_Entry.ReadOnly = True
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        FiscalYear_Cbx.Enabled = True
        TransDesc_Txt.ReadOnly = True
        TransNo_Txt.Enabled = True

        PaymentDueDate_Dtp.Enabled = False
        CheckNo_Txt.ReadOnly = True
        InvoiceDueDate_Dtp.Enabled = False
        InvoiceNo_Txt.ReadOnly = True

        PopulateFiscalYear()
        TransDate_Dtp.Value = Today
        TransDesc_Txt.Text = ""

        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Dtp.BackColor = Color.WhiteSmoke

        TransDesc_Lbl.BackColor = Color.Transparent
        TransDate_Lbl.BackColor = Color.Transparent

        CheckNo_Txt.BackColor = Color.WhiteSmoke
        InvoiceNo_Txt.BackColor = Color.WhiteSmoke
        TransNo_Txt.BackColor = Color.White

        TransactionType_Cbx.Enabled = False

        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        ' Index 0 assumes the combo box has at least one item. If it has none, the error is
        ' skipped.
        TransactionType_Cbx.SelectedIndex = 0

        'Grid Entry
        GridCtr_Pnl.Enabled = False
        GridCtr_Pnl.BackColor = Color.WhiteSmoke

        For Each ctrl In GridCtr_Pnl.Controls
            ctrl.FlatAppearance.BorderColor = Color.Silver
        Next

        'Grid Entry #2
        GridCtr2_Pnl.Enabled = False
        GridCtr2_Pnl.BackColor = Color.WhiteSmoke

        For Each ctrl In GridCtr2_Pnl.Controls
            ctrl.FlatAppearance.BorderColor = Color.Silver
        Next

        FindTrans_Btm.Enabled = True
        DeleteDrRow_Btm.Enabled = False
        ClearDrGrid_Btm.Enabled = False
        SelectDrAcc_Btm.Enabled = False
        PLugDrDiff_Btm.Enabled = False

        Dim GridFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        'Dr Entry
        Dr_Entry.CancelEdit()
        Dr_Entry.ClearSelection()
        Dr_Entry.Rows.Clear()
        Dr_Entry.AllowUserToAddRows = False
        Dr_Entry.ReadOnly = True

        Dr_Entry.BackgroundColor = Color.WhiteSmoke
        Dr_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Dr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Dr_Entry.GridColor = Color.Silver

        For Each Col As DataGridViewColumn In Dr_Entry.Columns
            Col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Col.HeaderCell.Style.ForeColor = Color.Black
            Col.HeaderCell.Style.Font = GridFont
        Next

        'Cr Entry
        NoNewRow(Cr_Entry)
        Cr_Entry.CancelEdit()

        Dim iCol As Integer, iRow As Integer

        For iCol = 0 To Cr_Entry.ColumnCount - 1
            For iRow = 0 To Cr_Entry.RowCount - 1
                Cr_Entry.Item(iCol, iRow).Value = Nothing
                Cr_Entry.Item(iCol, iRow).Style.BackColor = Color.WhiteSmoke
            Next
        Next

        Cr_Entry.ClearSelection()

        Cr_Entry.AllowUserToAddRows = False
        Cr_Entry.ReadOnly = True

        Cr_Entry.BackgroundColor = Color.WhiteSmoke
        Cr_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Cr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Cr_Entry.GridColor = Color.Silver

        For Each Col As DataGridViewColumn In Cr_Entry.Columns
            Col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Col.HeaderCell.Style.ForeColor = Color.Black
            Col.HeaderCell.Style.Font = GridFont
        Next

        ' The message goes into NewInfo and the status bar of Main_Frm. Enabling InfoTimer hands
        ' the message over to that timer.
        NewInfo = "Transaction is cancelled!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True

        TransNo_Txt.Focus()
        ' EditMode was set to False at the top of this method, so this test depends only on the
        ' box text. If the text is non-empty, the box is overwritten with TransNo and FindEntry is
        ' called.
        If TransNo_Txt.Text <> "" And EditMode = False Then
            TransNo_Txt.Text = TransNo
            FindEntry()
        End If

        FiscalYear_Cbx.Enabled = True

    End Sub

    ''' <summary>
    ''' In edit mode, entering the date field enables Validate and disables Save, so a changed entry
    ''' must be validated again before it can be saved.
    ''' </summary>
    Private Sub TransDate_Dtp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.GotFocus

        On Error Resume Next

        If EditMode = True Then
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False
        End If

        TransDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        TransDate_Lbl.ForeColor = Color.White
        TransDate_Lbl.Font = LabelBoldFont

        ' When Settings.FromAccSelection is True, focus passes straight on to the debit grid. The
        ' label still keeps its highlight until LostFocus fires.
        If Settings.FromAccSelection = True Then
            Dr_Entry.Focus()
        End If

    End Sub

    ''' <summary>
    ''' This resets the label whatever the mode, which undoes the highlight set on GotFocus.
    ''' </summary>
    Private Sub TransDate_Dtp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.LostFocus

        On Error Resume Next

        TransDate_Lbl.BackColor = Color.Transparent
        TransDate_Lbl.ForeColor = Color.Black
        TransDate_Lbl.Font = LabelRegularFont

    End Sub

    Private Sub TransDesc_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransDesc_Txt.GotFocus

        On Error Resume Next

        ' Entering the description clears any selected cells in both grids, so no grid row looks
        ' active while the header is edited.
        Dr_Entry.ClearSelection()
        Cr_Entry.ClearSelection()

        ' Unlike the date handler, the label is highlighted only in edit mode. Entering the field
        ' also enables Validate and disables Save.
        If EditMode = True Then
            TransDesc_Lbl.Font = LabelBoldFont
            TransDesc_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            TransDesc_Lbl.ForeColor = Color.White
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The regular style is restored even outside edit mode, where it simply sets the same values
    ''' again.
    ''' </summary>
    Private Sub TransDesc_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransDesc_Txt.LostFocus

        On Error Resume Next

        TransDesc_Lbl.Font = LabelRegularFont
        TransDesc_Lbl.BackColor = Color.Transparent
        TransDesc_Lbl.ForeColor = Color.Black

    End Sub

End Class
