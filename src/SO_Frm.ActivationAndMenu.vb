' Keeps the shared main window's menus and navigation in step with this entry form. Each time the
' form is activated, it reloads settings when a database connection is flagged, copies the form's
' own button states onto the matching Main_Frm menu items, and enables back and home navigation.
' In edit mode it also rebuilds the fiscal-year list from FYs. On deactivation it hides the entry
' menu again, so that menu is shown only while this form is active.
Partial Class SO_Frm
    Inherits System.Windows.Forms.Form

#Region " Main Form Events "

    Private Sub SO_FrmActivated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Any exception ends the handler with its message in the status bar, and the steps after
        ' the failing one are not run.
        Try
            If DBConnected = True Then
                GetInitialSettings()
                GetSettings()
            End If
            ActivateMainMenu()
            Main_Frm.FormTxt.Text = Me.Text
            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"

            TransNo_Txt.Focus()

            If EditMode = True And FiscalYear_Cbx.Text <> "" Then
                ' The selected year is saved before Items.Clear and written back once the list is
                ' refilled. If FYSet is false, the list is left empty.
                FiscalYear = FiscalYear_Cbx.Text
                FiscalYear_Cbx.Items.Clear()
                If FYSet = True Then
                    For i = 0 To FYs.Count - 1
                        FiscalYear_Cbx.Items.Add(FYs(i))
                    Next
                    FiscalYear_Cbx.Text = FiscalYear
                End If
            End If

            ' In new-entry mode, the placeholder text "...Setup..." is what triggers
            ' PopulateFiscalYear to fill the combo box.
            If EditMode = False And FiscalYear_Cbx.Text = "...Setup..." Then PopulateFiscalYear()
        Catch ex As Exception
            Main_Frm.ToolStripStatusLabel.Text = "Error: " & ex.Message
        End Try
    End Sub
    Private Sub ActivateMainMenu()
        ' A failing assignment is skipped, so the rest of the menu items are still set.
        On Error Resume Next
        Main_Frm.Entry_Mnu.Visible = True
        Main_Frm.Entry_Mnu.Text = Me.Text

        ' Each block copies one form button's Enabled state to its main-menu counterpart, keeping
        ' the menu commands and toolbar in agreement.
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

        If ExportToExcel_Btm.Enabled Then
            Main_Frm.ExportToExcel_Tsm.Enabled = True
        Else
            Main_Frm.ExportToExcel_Tsm.Enabled = False
        End If

        If ExportToPdf_Btm.Enabled Then
            Main_Frm.ExportToPDF_Tsm.Enabled = True
        Else
            Main_Frm.ExportToPDF_Tsm.Enabled = False
        End If

        ' This form offers Copy and the export commands but never Reverse.
        Main_Frm.Copy_Tsm.Visible = True
        Main_Frm.Reverse_Tsm.Visible = False

        Main_Frm.ExportToExcel_Tsm.Visible = True
        Main_Frm.ExportToPDF_Tsm.Visible = True
        Main_Frm.ExportSeprator.Visible = True
    End Sub

    Private Sub SO_Frm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        On Error Resume Next
        ' This undoes the Entry_Mnu.Visible = True set in ActivateMainMenu.
        Main_Frm.Entry_Mnu.Visible = False
    End Sub


#End Region
End Class
