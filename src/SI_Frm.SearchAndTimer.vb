' In edit mode, a tax edit turns validation back on and blocks saving, and leaving a grid row
' reruns Calculations. A button opens the SO_SI_List_Frm dialog for SI transactions of the current
' FiscalYear, and Timer1 later repaints every DG_Entry cell white.
Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    Private Sub Tax_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tax_Txt.TextChanged
        On Error Resume Next
        If EditMode = True Then
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False
        End If
    End Sub

    Private Sub SearchTransNo_Lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindTrans_Btm.Click
        On Error Resume Next
        TransNo_Txt.Focus()
        ' The dialog's properties are set before ShowDialog so it opens already knowing the
        ' calling form, the SI type and the year.
        SO_SI_List_Frm.FromForm = Me.Name
        SO_SI_List_Frm.TransType = "SI"
        SO_SI_List_Frm.FiscalYear = FiscalYear
        SO_SI_List_Frm.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' TimerCounter gains 100 per tick, so starting from 0 the cells turn white on the eleventh
        ' tick, when it reads 1000.
        If TimerCounter >= 1000 Then
            For iRow As Integer = 0 To DG_Entry.RowCount - 1
                For iCol As Integer = 0 To DG_Entry.ColumnCount - 1
                    DG_Entry.Item(iCol, iRow).Style.BackColor = Color.White
                Next
            Next
            TimerCounter = 0
            Timer1.Enabled = False
        End If
        TimerCounter += 100
    End Sub

    Private Sub DG_Entry_RowLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Entry.RowLeave
        On Error Resume Next
        If EditMode = True Then
            Calculations()
        End If
    End Sub

    Private Sub DG_Entry_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Entry.CellContentClick

    End Sub
End Class
