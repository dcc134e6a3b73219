' Handles this form's button and grid events: reversing an entry by copying it and swapping Dr and
' Cr in grid column 2, deleting or blanking grid rows and then recalculating, and enabling the
' edit, delete, copy and reverse buttons only while a transaction ID is shown. Each change to a
' toolbar button's Enabled state calls ActivateMainMenu. The handlers share the form fields
' Origin, TransID, NewInfo and InfoAll.
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    Private Sub TransNo_Txt_TextChanged(sender As Object, e As EventArgs) Handles TransNo_Txt.TextChanged

    End Sub

    '========================================

    Private Sub Reverse_Btm_Click(sender As Object, e As EventArgs) Handles Reverse_Btm.Click
        ' Copy runs before the sides are flipped, and Origin is set to "Reversal" before the grid
        ' changes.
        Copy()
        Origin = "Reversal"
        For row As Integer = 0 To DG_Entry.RowCount - 1

            ' The ElseIf keeps a row that was just changed from Dr to Cr from being flipped back
            ' in the same pass. Any other value, including an empty cell, is left as it is.
            If DG_Entry(2, row).Value = "Dr" Then
                DG_Entry(2, row).Value = "Cr"

            ElseIf DG_Entry(2, row).Value = "Cr" Then
                DG_Entry(2, row).Value = "Dr"

            End If

        Next


    End Sub

    '============================================

    Private Sub TransactionID_Txt_TextChanged(sender As Object, e As EventArgs) Handles TransID_Txt.TextChanged
        On Error Resume Next


        ' All four buttons change together. Each change fires its EnabledChanged handler below,
        ' which refreshes the main menu.
        If TransID_Txt.Text <> "" Then
            Edit_Btm.Enabled = True
            Delete_Btm.Enabled = True
            Copy_Btm.Enabled = True
            Reverse_Btm.Enabled = True

        Else
            Edit_Btm.Enabled = False
            Delete_Btm.Enabled = False
            Copy_Btm.Enabled = False
            Reverse_Btm.Enabled = False
        End If

        ' Clearing the box leaves TransID holding its last non-empty value.
        If TransID_Txt.Text <> "" Then
            TransID = TransID_Txt.Text
        End If


    End Sub

    Private Sub Delete_Btm_Click(sender As Object, e As EventArgs) Handles Delete_Btm.Click
        Delete()
    End Sub

    Private Sub DG_Entry_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Entry.RowEnter
        On Error Resume Next
        ' Entering any row enables row deletion.
        DeleteRow_Btm.Enabled = True
    End Sub

    Private Sub DG_Entry_RowLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DG_Entry.RowLeave

    End Sub

    Private Sub DeleteRow_Btm_Click(sender As Object, e As EventArgs) Handles DeleteRow_Btm.Click
        On Error Resume Next

        ' With only one row, the grid is cleared and Calculate is not called.
        If DG_Entry.RowCount = 1 Then
            DG_Entry.Rows.Clear()
        Else

            ' The last row is never removed; its five cells are emptied instead. With 3 rows,
            ' current index 1 is removed, but index 2 is blanked.
            If DG_Entry.CurrentRow.Index < DG_Entry.RowCount - 1 Then
                If DG_Entry.CurrentRow IsNot Nothing Then
                    ' Any pending cell edit is discarded before the row is removed.
                    DG_Entry.CancelEdit()
                    DG_Entry.Rows.RemoveAt(DG_Entry.CurrentRow.Index)

                    NewInfo = "Row Deleted"

                    Main_Frm.InfoTimer.Enabled = True
                    Main_Frm.ToolStripStatusLabel.Text = NewInfo
                    InfoAll = Main_Frm.ToolStripStatusLabel.Text
                End If
            Else
                DG_Entry(0, DG_Entry.RowCount - 1).Value = Nothing
                DG_Entry(1, DG_Entry.RowCount - 1).Value = Nothing
                DG_Entry(2, DG_Entry.RowCount - 1).Value = Nothing
                DG_Entry(3, DG_Entry.RowCount - 1).Value = Nothing
                DG_Entry(4, DG_Entry.RowCount - 1).Value = Nothing

            End If
            ' Totals are recalculated after both removal and blanking.
            Calculate()

        End If
    End Sub

    Private Sub New_Btm_EnabledChanged(sender As Object, e As EventArgs) Handles New_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub

    Private Sub Edit_Btm_EnabledChanged(sender As Object, e As EventArgs) Handles Edit_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub

    Private Sub Copy_Btm_EnabledChanged(sender As Object, e As EventArgs) Handles Copy_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub

    Private Sub Reverse_Btm_EnabledChanged(sender As Object, e As EventArgs) Handles Reverse_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub

    Private Sub Delete_Btm_EnabledChanged(sender As Object, e As EventArgs) Handles Delete_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub

    Private Sub Save_Btm_EnabledChanged(sender As Object, e As EventArgs) Handles Save_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub

    Private Sub Validate_Btm_EnabledChanged(sender As Object, e As EventArgs) Handles Validate_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub

    Private Sub Cancel_Btm_EnabledChanged(sender As Object, e As EventArgs) Handles Cancel_Btm.EnabledChanged
        ActivateMainMenu()
    End Sub


End Class
