' Puts the entry form into a view-only state: header fields, the debit and credit grids and their
' tool panels are locked and recolored WhiteSmoke with Silver borders. Only New, transaction
' lookup, fiscal year and navigation stay usable. The transaction number box is then reopened and
' focused, and FindEntry runs last, once the form is already locked. Under On Error Resume Next, a
' statement that fails is skipped and the ones after it still run.
Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    Public Sub SavedDone()

        On Error Resume Next

        Call Focus_Txt.Focus()
        ' Cleared before any control changes, so the flag reads as not editing even if a later
        ' styling statement fails.
        Me.EditMode = False

        Me.TransDesc_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TransNo_Txt.BackColor = System.Drawing.Color.White
        Me.TransDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransDesc_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.TransDate_Dtp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TransDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.InvoiceNo_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.CheckNo_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.InvoiceDueDate_Lbl.BackColor = System.Drawing.Color.Transparent
        Me.PaymentDueDate_Lbl.BackColor = System.Drawing.Color.Transparent

        ' Read-only and disabled states are set again further down; the repeats give the same
        ' final state.
        Me.CheckNo_Txt.ReadOnly = True
        Me.CheckNo_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.InvoiceNo_Txt.ReadOnly = True
        Me.InvoiceNo_Txt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PaymentDueDate_Dtp.Enabled = False

        Me.TransNo_Txt.ReadOnly = False
        Me.TransNavigation_Pnl.Enabled = True
        Me.FindTrans_Btm.Enabled = True
        Me.TransDate_Dtp.Enabled = False
        Me.TransactionType_Cbx.Enabled = False
        Me.TransDesc_Txt.ReadOnly = True
        Me.FiscalYear_Cbx.Enabled = True
        Me.InvoiceNo_Txt.ReadOnly = True
        Me.InvoiceDueDate_Dtp.Enabled = False
        Me.CheckNo_Txt.ReadOnly = True
        Me.PaymentDueDate_Dtp.Enabled = False

        Me.Cancel_Btm.Enabled = False
        Me.New_Btm.Enabled = True
        Me.Save_Btm.Enabled = False
        Me.Validate_Btm.Enabled = False

        Me.DeleteDrRow_Btm.Enabled = False
        Me.ClearDrGrid_Btm.Enabled = False
        Me.SelectDrAcc_Btm.Enabled = False
        Me.PLugDrDiff_Btm.Enabled = False

        Me.GridCtr_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        ' The loop variable is declared as Object, so FlatAppearance is resolved at run time; a
        ' child control without that property raises an error, and On Error Resume Next skips it.
        For Each x As Object In Me.GridCtr_Pnl.Controls
            x.FlatAppearance.BorderColor = Color.Silver
        Next
        Me.GridCtr2_Pnl.BackColor = System.Drawing.Color.WhiteSmoke
        For Each x As Object In Me.GridCtr2_Pnl.Controls
            x.FlatAppearance.BorderColor = Color.Silver
        Next

        Me.Save_Btm.Enabled = False

        ' One font object is shared by the header cells of both grids, so both grids get the same
        ' regular 8.25 header.
        Dim hdrfont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Me.Dr_Entry.ReadOnly = True
        Me.Dr_Entry.ClearSelection()
        NoNewRow(Me.Dr_Entry)
        Me.Dr_Entry.BackgroundColor = Color.WhiteSmoke
        Me.Dr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Me.Dr_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Me.Dr_Entry.GridColor = Color.Silver
        ' Loop Thru DrDataGrid Backcolor
        For Each c As DataGridViewColumn In Me.Dr_Entry.Columns
            c.HeaderCell.Style.BackColor = Color.WhiteSmoke
            c.HeaderCell.Style.ForeColor = Color.Black
            c.HeaderCell.Style.Font = hdrfont
        Next
        ' Item takes the column index first and then the row index; a grid with 3 columns and 4
        ' rows gets 12 cell styles reset. A cell's own style overrides the grid defaults set
        ' above, so this clears any per-cell colors left from editing.
        For i As Integer = 0 To Me.Dr_Entry.ColumnCount - 1
            For j As Integer = 0 To Me.Dr_Entry.RowCount - 1
                Me.Dr_Entry.Item(i, j).Style.BackColor = Color.WhiteSmoke
            Next
        Next

        Me.Cr_Entry.ReadOnly = True
        Me.Cr_Entry.ClearSelection()
        NoNewRow(Me.Cr_Entry)
        Me.Cr_Entry.BackgroundColor = Color.WhiteSmoke
        Me.Cr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Me.Cr_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Me.Cr_Entry.GridColor = Color.Silver
        ' Loop Thru CrDataGrid Backcolor
        For Each c As DataGridViewColumn In Me.Cr_Entry.Columns
            c.HeaderCell.Style.BackColor = Color.WhiteSmoke
            c.HeaderCell.Style.ForeColor = Color.Black
            c.HeaderCell.Style.Font = hdrfont
        Next
        For i As Integer = 0 To Me.Cr_Entry.ColumnCount - 1
            For j As Integer = 0 To Me.Cr_Entry.RowCount - 1
                Me.Cr_Entry.Item(i, j).Style.BackColor = Color.WhiteSmoke
            Next
        Next

        If Me.CurrentCell IsNot Nothing Then
            Me.Cr_Entry.ClearSelection()
        End If

        ' The tool panels are disabled after their borders are recolored, so their grid buttons
        ' can't be used while viewing.
        Me.GridCtr_Pnl.Enabled = False
        Me.GridCtr_Pnl.BackColor = Color.WhiteSmoke
        Me.GridCtr2_Pnl.Enabled = False
        Me.GridCtr2_Pnl.BackColor = Color.WhiteSmoke

        ' The transaction number box is made editable again, unlike the other header fields, so a
        ' user can type a number to look up.
        Me.TransNo_Txt.Enabled = True
        Me.TransNo_Txt.ReadOnly = False
        Me.TransNo_Txt.BackColor = System.Drawing.Color.White
        Me.FindTrans_Btm.Enabled = True
        Me.TransNo_Txt.Focus()

        Call FindEntry()

    End Sub

End Class
