Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form back into browse mode after a save: editing is switched off, the header fields
    ''' and entry grid are locked and greyed, and the transaction number and navigation controls are
    ''' enabled again.
    ''' </summary>
    Public Sub SavedDone()
        ' Any statement that raises an error is skipped and the method carries on, so a failure in
        ' one step leaves the remaining steps still applied.
        On Error Resume Next
        Focus_Txt.Focus()
        EditMode = False

        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransNo_Txt.BackColor = Color.White
        TransDate_Lbl.BackColor = Color.Transparent
        TransDesc_Lbl.BackColor = Color.Transparent
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        TransDate_Lbl.BackColor = Color.Transparent

        TransNo_Txt.ReadOnly = False

        TransNo_Txt.Enabled = True
        TransDesc_Txt.Enabled = True
        NoNewRow(DG_Entry)
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        TransDate_Dtp.Enabled = False
        FiscalYear_Cbx.Enabled = True
        DG_Entry.ReadOnly = True
        Cancel_Btm.Enabled = False
        New_Btm.Enabled = True
        Save_Btm.Enabled = False
        Validate_Btm.Enabled = False
        DeleteRow_Btm.Enabled = False
        ClearGrid_Btm.Enabled = False
        SelectAcc_Btm.Enabled = False
        PLugDiff_Btm.Enabled = False
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver

        GridCtr_Pnl.BackColor = Color.WhiteSmoke
        ' R is typed As Object, so FlatAppearance is looked up at run time; a child control
        ' without that property raises an error that is silently skipped.
        For Each R As Object In GridCtr_Pnl.Controls
            R.FlatAppearance.BorderColor = Color.Silver
        Next

        Save_Btm.Enabled = False

        Dim headerFont As New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular)
        For Each c As DataGridViewColumn In DG_Entry.Columns
            c.HeaderCell.Style.BackColor = Color.WhiteSmoke
            c.HeaderCell.Style.ForeColor = Color.Black
            c.HeaderCell.Style.Font = headerFont
        Next

        ' Cell-level styles override the column and default styles set above, so each existing
        ' cell is repainted; with no rows or columns the loop does nothing.
        For col As Integer = 0 To DG_Entry.ColumnCount - 1
            For row As Integer = 0 To DG_Entry.RowCount - 1
                DG_Entry.Item(col, row).Style.BackColor = Color.WhiteSmoke
            Next
        Next

        ' ClearSelection runs only when the grid has a current cell.
        If (DG_Entry.CurrentCell IsNot Nothing) Then
            DG_Entry.ClearSelection()
        End If

        GridCtr_Pnl.Enabled = False

        GridCtr_Pnl.BackColor = Color.WhiteSmoke

        TransNo_Txt.Enabled = True
        TransNo_Txt.ReadOnly = False
        TransNo_Txt.BackColor = Color.White
        FindTrans_Btm.Enabled = True
        ' Focus ends on the transaction number box, replacing the earlier focus on Focus_Txt.
        TransNo_Txt.Focus()

        ' FindEntry runs last, after the controls are in their browse state.
        FindEntry()
    End Sub
End Class
