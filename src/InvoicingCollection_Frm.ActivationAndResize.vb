' Keeps the main window's title text, navigation buttons, menu items and status label in step with
' this form as it gains focus and closes, and sizes its panels and report grid to the form.
' Activation reloads settings only while DBConnected is set, and both event handlers discard any
' exception. Resizing sizes each control from the one that contains it.
Partial Public Class InvoicingCollection_Frm
    Inherits System.Windows.Forms.Form

    Private Sub InvoicingCollection_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            If DBConnected Then
                GetInitialSettings()
            End If
            Main_Frm.FormTxt.Text = Me.Text
            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub InvoicingCollection_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Closing turns off Save and Copy and clears the title, but leaves Back and Home
            ' enabled.
            Main_Frm.Save_Tsm.Enabled = False
            Main_Frm.Copy_Tsm.Enabled = False
            Main_Frm.FormTxt.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Public Sub Resizing()
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height
        Grid_Pnl.Width = Main_Pnl.Width - 40
        ' The extra 75 leaves room below the grid; a 600-high form gives a 485-high grid panel and
        ' a 482-high grid.
        Grid_Pnl.Height = Main_Pnl.Height - 40 - 75
        DG_Report.Width = Grid_Pnl.Width - 3
        DG_Report.Height = Grid_Pnl.Height - 3
    End Sub

End Class
