' Lets the user step through transactions, pick a fiscal year, and switch the form into edit mode.
' The four navigation buttons share one pattern: call TransNavigation, then read FirstTrans,
' NextTrans, LastTrans or PreviousTrans. A zero means there is nothing to show; any other value is
' written to TransNo_Txt and TransNo before FindEntry runs. The focus handlers highlight a label
' while its control has focus and restore it afterwards. Edit saves the current totals and period,
' locks navigation and unlocks the entry fields and grid.
Partial Public Class SI_Frm
    Inherits Form


    ''' <summary>
    ''' One GotFocus handler for all four navigation buttons turns TransNo_Lbl into bold white text
    ''' on amber. The LostFocus handler below undoes it, so the label is highlighted only while one
    ''' of these buttons has focus.
    ''' </summary>
    Private Sub TransFront_Btm_GotFocus(sender As Object, e As System.EventArgs) Handles TransNext_Btm.GotFocus, TransLast_Btm.GotFocus, TransFirst_Btm.GotFocus, TransPrevious_Btm.GotFocus
        ' If any statement raises a runtime error, execution moves on to the next statement, so
        ' this handler never throws.
        On Error Resume Next

        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        TransNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        TransNo_Lbl.Font = f
        TransNo_Lbl.ForeColor = Color.White

        '------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Puts back the transparent background, regular font and black text set when focus left,
    ''' matching the GotFocus handler above.
    ''' </summary>
    Private Sub TransBack_Btm_LostFocus(sender As Object, e As System.EventArgs) Handles TransNext_Btm.LostFocus, TransLast_Btm.LostFocus, TransFirst_Btm.LostFocus, TransPrevious_Btm.LostFocus
        On Error Resume Next

        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        TransNo_Lbl.BackColor = Color.Transparent
        TransNo_Lbl.Font = f
        TransNo_Lbl.ForeColor = Color.Black

        '------------------------------------------------------------------
    End Sub
    Private Sub TransFirst_Btm_Click(sender As Object, e As System.EventArgs) Handles TransFirst_Btm.Click
        On Error Resume Next

        ' The FirstTrans value tested below is whatever it holds after TransNavigation returns.
        TransNavigation()

        ' Zero means there is no transaction. The user gets a status-bar message on the main form,
        ' InfoTimer is enabled, and focus goes back to the number box.
        If FirstTrans = 0 Then
            NewInfo = "No Transactions found!"

            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TransNo_Txt.Focus()
        Else
            ' The number goes into the text box first and TransNo is copied from that text, so
            ' FindEntry sees both set the same. For example, FirstTrans 15 gives a text of "15",
            ' and TransNo is assigned from "15".
            TransNo_Txt.Text = FirstTrans
            TransNo = TransNo_Txt.Text
            FindEntry()
        End If
        '------------------------------------------------------------------
    End Sub

    Private Sub TransNext_Btm_Click(sender As Object, e As System.EventArgs) Handles TransNext_Btm.Click
        On Error Resume Next

        TransNavigation()

        ' The same zero test and load sequence as the First button, applied to NextTrans.
        If NextTrans = 0 Then
            NewInfo = "No Transactions found!"

            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()
        Else
            TransNo_Txt.Text = NextTrans
            TransNo = TransNo_Txt.Text
            FindEntry()
        End If

        '------------------------------------------------------------------

    End Sub

    Private Sub TransLast_Btm_Click(sender As Object, e As System.EventArgs) Handles TransLast_Btm.Click
        On Error Resume Next

        '----------------------------------------------------------------

        TransNavigation()

        ' The same zero test and load sequence, applied to LastTrans.
        If LastTrans = 0 Then
            NewInfo = "No Transactions found!"

            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()
        Else
            TransNo_Txt.Text = LastTrans
            TransNo = TransNo_Txt.Text
            FindEntry()
        End If
        '------------------------------------------------------------------
    End Sub

    Private Sub TransPrevious_Btm_Click(sender As Object, e As System.EventArgs) Handles TransPrevious_Btm.Click
        On Error Resume Next

        '----------------------------------------------------------------

        TransNavigation()

        ' The same zero test and load sequence, applied to PreviousTrans.
        If PreviousTrans = 0 Then
            NewInfo = "No Transactions found!"


            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()
        Else
            TransNo_Txt.Text = PreviousTrans
            TransNo = TransNo_Txt.Text
            FindEntry()
        End If
        '------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Highlights FiscalYear_Lbl in amber and bold while the combo has focus. LostFocus below
    ''' reverts it.
    ''' </summary>
    Private Sub FiscalYear_Cbx_GotFocus(sender As Object, e As System.EventArgs) Handles FiscalYear_Cbx.GotFocus
        On Error Resume Next

        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        FiscalYear_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        FiscalYear_Lbl.Font = f
        FiscalYear_Lbl.ForeColor = Color.White

    End Sub

    Private Sub FiscalYear_Cbx_LostFocus(sender As Object, e As System.EventArgs) Handles FiscalYear_Cbx.LostFocus
        On Error Resume Next

        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        FiscalYear_Lbl.BackColor = Color.Transparent
        FiscalYear_Lbl.Font = f
        FiscalYear_Lbl.ForeColor = Color.Black
    End Sub
    Private Sub FiscalYear_Cbx_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        On Error Resume Next

        ' Edit disables this combo, so a selection change made in code while it is disabled does
        ' nothing here.
        If FiscalYear_Cbx.Enabled = True Then
            ' The "...Setup..." item does not choose a year. It clicks the main form's Control
            ' button, then InitialSetup, FiscalYear and FYSettings on Control_Frm, in that order.
            If FiscalYear_Cbx.Text = "...Setup..." Then
                Main_Frm.Control_Btm.PerformClick()

                Control_Frm.Focus()
                Control_Frm.Activate()

                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()

                ' Moving the selection back to item 0 keeps "...Setup..." from staying selected.
                ' If the index actually changes, this handler runs again for item 0.
                FiscalYear_Cbx.SelectedIndex = 0
            Else
                ' Any other item becomes the current FiscalYear, and Reset runs after it is set.
                FiscalYear = FiscalYear_Cbx.Text

                Reset()


            End If
        End If
    End Sub

    ''' <summary>
    ''' The export buttons are on only when a transaction ID is shown and Cancel is disabled. While
    ''' Edit has Cancel enabled, both exports stay off.
    ''' </summary>
    Private Sub Cancel_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next

        If TransID_Txt.Text <> "" And Cancel_Btm.Enabled = False Then
            ExportToExcel_Btm.Enabled = True
            ExportToPdf_Btm.Enabled = True
        Else
            ExportToExcel_Btm.Enabled = False
            ExportToPdf_Btm.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Edit sets EditMode, saves the values that existed before editing, locks anything that could
    ''' switch records, and opens the fields for input.
    ''' </summary>
    Public Sub Edit()
        On Error Resume Next

        EditMode = True
        ' The subtotal, tax and total are saved as the text currently displayed, before any field
        ' becomes editable.
        BeforeEditInvSubtotal = Subtotal_Lbl.Text
        BeforeEditInvTax = Tax_Txt.Text
        BeforeEditInvTotal = Total_Lbl.Text
        ' The period is taken from the transaction date's month before the date picker is enabled,
        ' so it reflects the date as it was before editing. For example, month 7 goes through
        ' FYMthsNoToIndex to pick the PeriodCol entry.
        OldPeriod = PeriodCol(FYMthsNoToIndex(TransDate_Dtp.Value.Month))
        InvoiceDate_Dtp.Enabled = True
        InvoiceNo_Txt.ReadOnly = False
        InvoiceNo_Txt.BackColor = Color.White
        CustomerID_Txt.ReadOnly = False
        CustomerID_Txt.BackColor = Color.White
        Job_Txt.ReadOnly = False
        Job_Txt.BackColor = Color.White

        '-------------

        TransDate_Dtp.Enabled = True
        ' The transaction number, fiscal year, navigation panel and Find button are locked, so the
        ' loaded record cannot change during an edit.
        TransNo_Txt.ReadOnly = True
        FiscalYear_Cbx.Enabled = False
        TransNavigation_Pnl.Enabled = False
        InvoiceNo_Txt.ReadOnly = False
        CustomerID_Txt.ReadOnly = False
        FindTrans_Btm.Enabled = False
        '----------------------------------------------------------------------------
        TransDesc_Txt.ReadOnly = False
        ' Focus goes to the description box here, but the last statement of this method moves it
        ' to the date picker.
        TransDesc_Txt.Focus()
        '----------------------------------------------------------------------------

        New_Btm.Enabled = False
        ' Only Save and Cancel are available while editing. Export is switched off directly as
        ' well.
        Save_Btm.Enabled = True
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        ExportToExcel_Btm.Enabled = False
        ExportToPdf_Btm.Enabled = False


        TransDesc_Txt.BackColor = Color.White

        InvoiceDate_Dtp.Enabled = True
        InvoiceNo_Txt.BackColor = Color.White
        CustomerID_Txt.BackColor = Color.White
        TaxOverride_Chx.Enabled = True

        ' TaxOverride_Chx sets the tax box colour here. The box is editable only when the
        ' override is checked.
        If TaxOverride_Chx.Checked = True Then
            Tax_Txt.BackColor = Color.White
            Tax_Txt.ReadOnly = False
        Else
            Tax_Txt.BackColor = Color.WhiteSmoke
            Tax_Txt.ReadOnly = True
        End If
        Job_Txt.ReadOnly = False
        Job_Txt.ReadOnly = False
        Job_Txt.BackColor = Color.White
        Salesperson_Txt.ReadOnly = False
        Salesperson_Txt.BackColor = Color.White
        Salesperson_Txt.ReadOnly = False
        PaymentTerms_Txt.ReadOnly = False
        PaymentTerms_Txt.ReadOnly = False
        PaymentTerms_Txt.BackColor = Color.White
        DueDate_Dtp.Enabled = True
        DueDate_Dtp.BackColor = Color.White

        ' CadetBlue labels and column headers mark the fields and columns that are open for
        ' editing.
        Job_Lbl.BackColor = Color.CadetBlue
        Job_Lbl.ForeColor = Color.White
        Salesperson_Lbl.BackColor = Color.CadetBlue
        Salesperson_Lbl.ForeColor = Color.White
        PaymentTerms_Lbl.BackColor = Color.CadetBlue
        PaymentTerms_Lbl.ForeColor = Color.White
        DueDate_Lbl.BackColor = Color.CadetBlue
        DueDate_Lbl.ForeColor = Color.White

        Item.HeaderCell.Style.BackColor = Color.CadetBlue
        Item.HeaderCell.Style.ForeColor = Color.White

        Desc.HeaderCell.Style.BackColor = Color.CadetBlue
        Desc.HeaderCell.Style.ForeColor = Color.White
        Qty.HeaderCell.Style.BackColor = Color.CadetBlue
        Qty.HeaderCell.Style.ForeColor = Color.White
        UnitPrice.HeaderCell.Style.BackColor = Color.CadetBlue
        UnitPrice.HeaderCell.Style.ForeColor = Color.White
        Total.HeaderCell.Style.BackColor = Color.CadetBlue
        Total.HeaderCell.Style.ForeColor = Color.White


        ' The grid accepts changes and new rows. RowTemplate's white background applies only to
        ' rows created from now on.
        DG_Entry.AllowUserToAddRows = True
        DG_Entry.ReadOnly = False
        DG_Entry.GridColor = Color.LightSteelBlue
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White

        ' Styles set on individual cells override the default cell style, so each existing cell is
        ' set to white. The indexer takes the column first and then the row. RowCount also counts
        ' the new-row placeholder.
        For z = 0 To DG_Entry.RowCount - 1
            For y = 0 To DG_Entry.Columns.Count - 1
                DG_Entry(y, z).Style.BackColor = Color.White
            Next
        Next

        ' The edited column headers get a regular-weight font.
        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Item.HeaderCell.Style.Font = f
        UnitPrice.HeaderCell.Style.Font = f
        Qty.HeaderCell.Style.Font = f
        Total.HeaderCell.Style.Font = f
        Desc.HeaderCell.Style.Font = f

        ' Clears the selection so no cell appears selected when editing begins.
        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.ClearSelection()
        End If

        ' The date picker ends up with focus, after the earlier focus on the description box.
        TransDate_Dtp.Focus()

        '---------------

    End Sub
End Class
