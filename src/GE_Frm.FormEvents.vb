' Keeps the shared main window in step with this entry form. On activation it shows the form's
' title in the main window, resets the shared CreateNewfromAccSelect flag, reloads settings,
' copies each toolbar button's enabled state onto the matching main-menu item and refreshes the
' fiscal-year list. Deactivation hides the entry menu, and closing disables the save and copy
' items and clears the title box. Closing while in edit mode needs the user's confirmation.
Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    Private Sub GE_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Any error here is swallowed, so a failure partway leaves the later menu and list updates
        ' undone.
        Try
            Main_Frm.FormTxt.Text = Me.Text
            CreateNewfromAccSelect = False
            GetSettings()
            ActivateMainMenu()
            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"
            If EditMode And FiscalYear_Cbx.Text <> "" Then
                ' The chosen year is kept in FiscalYear before Items.Clear so it can be put back
                ' after the list is refilled from FYs.
                FiscalYear = FiscalYear_Cbx.Text
                FiscalYear_Cbx.Items.Clear()
                If FYSet Then
                    For i = 0 To FYs.Count - 1
                        FiscalYear_Cbx.Items.Add(FYs(i))
                    Next
                    FiscalYear_Cbx.Text = FiscalYear
                End If
            End If
            ' Outside edit mode, the placeholder "...Setup..." text triggers a fresh fill of the
            ' year list.
            If EditMode = False And FiscalYear_Cbx.Text = "...Setup..." Then PopulateFiscalYear()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ActivateMainMenu()
        ' Lets every following mirror step run even if an earlier one raises an error.
        On Error Resume Next
        Main_Frm.Entry_Mnu.Visible = True
        Main_Frm.Entry_Mnu.Text = Me.Text
        ' Each block copies one button's Enabled onto its menu item, so a menu command is
        ' available only while the matching button on this form is.
        If New_Btm.Enabled = True Then
            Main_Frm.New_Tsm.Enabled = True
        Else
            Main_Frm.New_Tsm.Enabled = False
        End If
        If Edit_Btm.Enabled = True Then
            Main_Frm.Edit_tsm.Enabled = True
        Else
            Main_Frm.Edit_tsm.Enabled = False
        End If
        If Save_Btm.Enabled = True Then
            Main_Frm.Save_Tsm.Enabled = True
        Else
            Main_Frm.Save_Tsm.Enabled = False
        End If
        If Cancel_Btm.Enabled = True Then
            Main_Frm.Cancel_Tsm.Enabled = True
        Else
            Main_Frm.Cancel_Tsm.Enabled = False
        End If
        If Delete_Btm.Enabled = True Then
            Main_Frm.Delete_Tsm.Enabled = True
        Else
            Main_Frm.Delete_Tsm.Enabled = False
        End If
        If Validate_Btm.Enabled = True Then
            Main_Frm.Validate_Tsm.Enabled = True
        Else
            Main_Frm.Validate_Tsm.Enabled = False
        End If
        Main_Frm.ExportToPDF_Tsm.Visible = False 'make this visible for testing
        Main_Frm.Copy_Tsm.Visible = True
        Main_Frm.Reverse_Tsm.Visible = False
        Main_Frm.ExportToExcel_Tsm.Visible = False
        Main_Frm.ExportToPDF_Tsm.Visible = False
        Main_Frm.ExportSeprator.Visible = False
    End Sub
    Private Sub GE_Frm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        Main_Frm.Entry_Mnu.Visible = False

    End Sub
    Private Sub GE_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Main_Frm.Save_Tsm.Enabled = False
        Main_Frm.Copy_Tsm.Enabled = False
        Main_Frm.FormTxt.Text = ""
    End Sub
    Private Sub GE_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.EditMode = True Then

            ' With YesNoCancel, both No and Cancel keep the form open; only Yes lets it close.
            If MsgBox("This transaction is not saved yet. Are you sure you want to exit without saving this transaction?",
            MsgBoxStyle.YesNoCancel, Me.Text) <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Repeats the first part of the activation handler but does not reload settings, rebuild the
    ''' menu or touch the year list.
    ''' </summary>
    Private Sub GE_Frm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Try
            Main_Frm.FormTxt.Text = Me.Text
            CreateNewfromAccSelect = False
            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"
        Catch ex As Exception

        End Try
    End Sub
    Sub Resizing()
        On Error Resume Next
        Me.Main_Pnl.Left = 0
        Me.Main_Pnl.Width = Me.Width
        ' Leaves 3 pixels below the control strip, for example a 600-high form with a 25-high
        ' strip gives 600 - 25 - 3 = 572.
        Me.Main_Pnl.Height = Me.Height - Me.Control_Stp.Height - 3
    End Sub
End Class
