' Handles the Control form's options, database-configuration, opening-balance and import
' navigation. Option controls write each change through Settings.SaveSettings once FormLoaded is
' set, and the status bar and toolbar boxes also update Main_Frm. Panel buttons share one pattern:
' show the target panel, highlight its button and hide every other panel in MainBody_Pnl. The
' database section keeps DBLocal_Rbt, DBNetwork_Rbt, DBFolder_Txt and the Save/Edit/Cancel buttons
' in step with ConnStrFound, DBConnected, SubFolderPath and FolderPath. Saving moves or seeds the
' database folder and then records SubFolderPath in the connection-string file.
Option Explicit On

Imports System.IO

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Events raised before FormLoaded is True are ignored, so the value shown at load is not
    ''' written straight back; On Error Resume Next makes a failed save silent.
    ''' </summary>
    Private Sub ExcludeZeros_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcludeZeros_Chx.CheckedChanged
        'Save Setting
        On Error Resume Next
        If FormLoaded Then Settings.SaveSettings(Username, "ExcludeZeros", ExcludeZeros_Chx.Checked)
    End Sub

    Private Sub ShowAsCur_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAsCur_Chx.CheckedChanged
        'Save Setting
        On Error Resume Next
        If FormLoaded Then Settings.SaveSettings(Username, "ShowAsCurr", ShowAsCur_Chx.Checked)
    End Sub

    Private Sub Decimals_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Decimals_Cbx.SelectedIndexChanged
        'Save Setting
        On Error Resume Next
        ' The combo box text goes in a later argument of SaveSettings, with True in the boolean
        ' slot, unlike the check box handlers.
        If FormLoaded Then Settings.SaveSettings(Username, "Decimals", True, , Decimals_Cbx.Text)
    End Sub

    Private Sub ExpandLevel_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandLevel_Cbx.SelectedIndexChanged
        'Save Setting
        On Error Resume Next
        If FormLoaded Then Settings.SaveSettings(Username, "ExpandLevel", True, , ExpandLevel_Cbx.Text)
    End Sub

    ''' <summary>
    ''' Shows the reports options panel. The target is made visible first and skipped by name in the
    ''' loop that hides the rest of MainBody_Pnl, so renaming the panel would make it hide itself.
    ''' </summary>
    Private Sub OptionsReports_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsReports_Btm.Click
        On Error Resume Next
        OptionsReports_Pnl.Visible = True
        ' The dark grey back colour marks the active button; every other button in Options_Pnl is
        ' reset to black below.
        OptionsReports_Btm.BackColor = Color.FromArgb(64, 64, 64)
        Dim myCtrl As Control
        For Each myCtrl In Options_Pnl.Controls
            If myCtrl.Name <> "OptionsReports_Btm" Then myCtrl.BackColor = Color.Black
        Next
        For Each myCtrl In MainBody_Pnl.Controls
            If myCtrl.Name <> "OptionsReports_Pnl" Then myCtrl.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Same navigation pattern as the reports button, aimed at the other-options panel and its
    ''' button.
    ''' </summary>
    Private Sub OptionsOther_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsOther_Btm.Click
        On Error Resume Next
        OptionsOther_Pnl.Visible = True
        OptionsOther_Btm.BackColor = Color.FromArgb(64, 64, 64)
        Dim myCtrl As Control
        For Each myCtrl In Options_Pnl.Controls
            If myCtrl.Name <> "OptionsOther_Btm" Then myCtrl.BackColor = Color.Black
        Next
        For Each myCtrl In MainBody_Pnl.Controls
            If myCtrl.Name <> "OptionsOther_Pnl" Then myCtrl.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Besides saving the setting, mirrors the choice on Main_Frm so its status strip and the
    ''' matching menu check stay in step with this box.
    ''' </summary>
    Private Sub Statusbar_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Statusbar_Chx.CheckedChanged
        'Save Setting
        On Error Resume Next
        If FormLoaded Then
            Main_Frm.StatusStrip.Visible = Statusbar_Chx.Checked
            Main_Frm.StatusBarToolStripMenuItem.Checked = Statusbar_Chx.Checked
            Settings.SaveSettings(Username, "Statusbar", Statusbar_Chx.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Same as the status bar handler, applied to Main_Frm's toolbar strip and its menu item.
    ''' </summary>
    Private Sub Toolbar_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Toolbar_Chx.CheckedChanged
        'Save Setting
        On Error Resume Next
        If FormLoaded Then
            Main_Frm.Main_Tsp.Visible = Toolbar_Chx.Checked
            Main_Frm.ToolBarToolStripMenuItem.Checked = Toolbar_Chx.Checked
            Settings.SaveSettings(Username, "Toolbar", Toolbar_Chx.Checked)
        End If
    End Sub

    Private Sub Enable3D_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enable3D_Chx.CheckedChanged
        'Save Setting
        On Error Resume Next
        If FormLoaded Then Settings.SaveSettings(Username, "Enable3D", Enable3D_Chx.Checked)
    End Sub

    Private Sub ChartType_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartType_Cbx.SelectedIndexChanged
        'Save Setting
        On Error Resume Next
        ' Here the combo text is passed as the fourth argument, one place earlier than in the
        ' Decimals and ExpandLevel handlers.
        If FormLoaded Then Settings.SaveSettings(Username, "ChartType", True, ChartType_Cbx.Text)
    End Sub

    Private Sub FYClosing_Cbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FYClosing_Cbx.TextChanged
        On Error Resume Next
        ' The fiscal-year close button is usable only while the combo holds some text; clearing it
        ' disables the button again.
        If FYClosing_Cbx.Text <> "" Then FYClose_Btm.Enabled = True Else FYClose_Btm.Enabled = False
    End Sub

    ''' <summary>
    ''' When the chart-of-accounts panel is hidden, its edit buttons are disabled, its fields
    ''' cleared and both mode flags reset, so returning to it starts clean.
    ''' </summary>
    Private Sub COA_Pnl_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COA_Pnl.VisibleChanged
        On Error Resume Next
        If Not COA_Pnl.Visible Then
            Cancel_Btm.Enabled = False
            Save_Btm.Enabled = False
            Edit_Btm.Enabled = False
            Delete_Btm2.Enabled = False
            PlusMinus_Btm.Enabled = True
            ClearAll()
            ' EditMode and CreateMode are shared with the customer panel below and the company
            ' info handler, so hiding either panel clears the flags for all of them.
            EditMode = False
            CreateMode = False
        End If
    End Sub

    ''' <summary>
    ''' Customer-panel counterpart of the handler above; it also leaves CustNew_Btm enabled so a new
    ''' record can be started on return.
    ''' </summary>
    Private Sub Customer_Pnl_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Customer_Pnl.VisibleChanged
        On Error Resume Next
        If Not Customer_Pnl.Visible Then
            CustCancel_Btm.Enabled = False
            CustSave_Btm.Enabled = False
            CustEdit_Btm.Enabled = False
            CustNew_Btm.Enabled = True
            CustDelete_Btm2.Enabled = False
            CustPlusMinus_Btm.Enabled = True
            CustClearAll()
            EditMode = False
            CreateMode = False
        End If
    End Sub

    ''' <summary>
    ''' Updates the location caption on Main_Frm and the local FormTxt field whenever the options
    ''' panel appears.
    ''' </summary>
    Private Sub Options_Pnl_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Options_Pnl.VisibleChanged
        On Error Resume Next
        If Options_Pnl.Visible Then
            Main_Frm.FormTxt.Text = "Control\Options"
            FormTxt = "Control\Options"
        End If
    End Sub

    ''' <summary>
    ''' Keeps the current folder text so that cancelling the folder dialog restores it. Any raised
    ''' error clears the path and disables Save.
    ''' </summary>
    Private Sub DBBrowse_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DBBrowse_Btm.Click
        On Error GoTo DBBrowse_Btm_Click_Error
        Dim DBFolderPath As String
        If DBFolder_Txt.Text <> "" Then DBFolderPath = DBFolder_Txt.Text

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DBFolder_Txt.Text = FolderBrowserDialog1.SelectedPath
            DBConfigSave_Btm.Enabled = True
        Else
            If DBFolderPath <> "" Then DBFolder_Txt.Text = DBFolderPath Else DBFolder_Txt.Text = ""

        End If

        ' Save is enabled whenever a folder is present, including one kept from before after the
        ' dialog was cancelled.
        If DBFolder_Txt.Text <> "" Then DBConfigSave_Btm.Enabled = True
        Exit Sub

DBBrowse_Btm_Click_Error:
        DBFolder_Txt.Text = ""
        DBConfigSave_Btm.Enabled = False
        If Err.Number = 0 Then MsgBox("Please select a valid folder path!") Else MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Opens the opening-balance panel only after three checks in order: database connection,
    ''' unsaved chart-of-accounts entry, and a completed fiscal year.
    ''' </summary>
    Private Sub OB_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OB_Btm.Click
        On Error Resume Next
        DBCheck()
        If DBConnected = False Then
            DBCheckCommunicated()
            Exit Sub
        End If

        'Check for unsaved change before leaving the form
        If EditMode = True Or CreateMode = True Then
            If MsgBox("You have to press the Save button to complete your entry! Would you like to cancel this entry? " & _
                      "If you clicked Yes, the entry will not be saved.", MsgBoxStyle.YesNoCancel, _
                      "Accounts -- Chart of Accounts") = MsgBoxResult.Yes Then
                Cancel()
                ClearAll()
            Else
                Exit Sub
            End If

        End If

        InitialSettings.GetInitialSettings()
        ' An empty OBYear means fiscal-year settings are missing, so the user is sent back and the
        ' fiscal-year settings button is clicked for them.
        If InitialSettings.OBYear = "" Then
            MsgBox("Fiscal Year settings need to be completed before importing the Opening Balances." & vbNewLine & _
                   "Please complete the Fiscal Year settings first.")
            Main_Frm.Back_Btm.PerformClick()
            FYSettings_Btm.PerformClick()
            Exit Sub
        End If

        OB_Pnl.Visible = True
        OB_Btm.BackColor = Color.FromArgb(64, 64, 64)
        Dim myCtrl As Control
        For Each myCtrl In Imports_Pnl.Controls
            If myCtrl.Name <> "OB_Btm" Then myCtrl.BackColor = Color.Black
        Next
        For Each myCtrl In MainBody_Pnl.Controls
            If myCtrl.Name <> "OB_Pnl" Then myCtrl.Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Any edit to the tax rate enables the company Save button, which is the flag DBConfig_Btm and
    ''' Imports_Btm test before leaving the company info panel.
    ''' </summary>
    Private Sub SalesTaxRate_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxRate_Txt.TextChanged
        'Set to edit mode
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub

    ''' <summary>
    ''' Opens the database configuration panel after offering to discard unsaved company info edits,
    ''' then shows the live connection state.
    ''' </summary>
    Private Sub DBConfig_Btm_Click(sender As System.Object, e As System.EventArgs) Handles DBConfig_Btm.Click
        On Error Resume Next
        'Check for unsaved changes in Company Info panel before leaving it
        If CompanyInfo_Pnl.Visible Then
            If CompanySave_Btm.Enabled = True Then
                If MsgBox("You have to click on the save button to save the changs you made! " & _
                          "Would you like to cancel and not save these changes?" & vbNewLine & vbNewLine & _
                          "If you clicked Yes, the changes will not be saved.", MsgBoxStyle.YesNoCancel, _
                          "Initial Settings -- Company Info") = MsgBoxResult.Yes Then
                    ' Yes reloads the stored company info over the edited fields before the Save
                    ' button is turned off; No and Cancel abort the switch.
                    Call ViewCompanyInfo()
                    CompanySave_Btm.Enabled = False
                Else
                    Exit Sub
                End If
            End If
        End If

        DBConfig_Pnl.Visible = True
        DBConfig_Btm.BackColor = Color.FromArgb(64, 64, 64)
        Dim myCtrl As Control
        For Each myCtrl In InitialSetup_Pnl.Controls
            If myCtrl.Name <> "DBConfig_Btm" Then myCtrl.BackColor = Color.Black
        Next
        For Each myCtrl In MainBody_Pnl.Controls
            If myCtrl.Name <> "DBConfig_Pnl" Then myCtrl.Visible = False
        Next

        'Database status
        DBCheck()

        If DBConnected = True Then
            DBConnIndicator_Lbl.BackColor = Color.Lime
            DBConnStatus_Lbl.Text = "Connected"
        Else
            DBConnIndicator_Lbl.BackColor = Color.Red
            DBConnStatus_Lbl.Text = "Disconnected"
        End If

        ' With a saved configuration the screen is locked until Edit is clicked. The radio buttons
        ' are disabled before being checked, so their CheckedChanged handlers, which require
        ' Enabled, neither open the folder dialog nor clear the folder text.
        If ConnStrFound = True Then
            DBLocal_Rbt.Enabled = False
            DBNetwork_Rbt.Enabled = False
            DBConfigSave_Btm.Enabled = False
            DBConfigEdit_Btm.Enabled = True
            DBConfigCancel_Btm.Enabled = False
            ' A saved path equal to LocalFolderPath means a local database; any other path is
            ' shown as a network folder.
            If SubFolderPath = LocalFolderPath Then
                DBLocal_Rbt.Checked = True
            Else
                DBNetwork_Rbt.Checked = True
                DBFolder_Txt.Text = SubFolderPath
            End If

        End If
    End Sub

    ''' <summary>
    ''' Acts only on a user choice: the Enabled test skips changes made in code while the options
    ''' are locked.
    ''' </summary>
    Private Sub DBLocal_Rbt_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DBLocal_Rbt.CheckedChanged
        On Error Resume Next
        If DBLocal_Rbt.Checked = True And DBLocal_Rbt.Enabled = True Then
            'local database configuration
            DBBrowse_Btm.Enabled = False
            DBFolder_Txt.Text = ""
            DBConfigSave_Btm.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Choosing network storage immediately opens the folder dialog. Cancelling restores the
    ''' previous folder text, or leaves it empty.
    ''' </summary>
    Private Sub DBNetwork_Rbt_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DBNetwork_Rbt.CheckedChanged
        On Error GoTo DBNetwork_Rbt_CheckedChanged_Error
        Dim DBFolderPath As String
        If DBFolder_Txt.Text <> "" Then DBFolderPath = DBFolder_Txt.Text

        If DBNetwork_Rbt.Checked = True And DBNetwork_Rbt.Enabled = True Then
            'Network database
            DBBrowse_Btm.Enabled = True

            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                DBFolder_Txt.Text = FolderBrowserDialog1.SelectedPath
                DBConfigSave_Btm.Enabled = True
            Else
                If DBFolderPath <> "" Then DBFolder_Txt.Text = DBFolderPath Else DBFolder_Txt.Text = ""
            End If

        End If
        Exit Sub

DBNetwork_Rbt_CheckedChanged_Error:
        DBFolder_Txt.Text = ""
        DBConfigSave_Btm.Enabled = False
        If Err.Number = 0 Then MsgBox("Please select a valid folder path!", MsgBoxStyle.Critical, Text) Else MsgBox(Err.Description, MsgBoxStyle.Critical, Text)
    End Sub

    ''' <summary>
    ''' Applies the chosen location. If a connection already exists, the whole database folder is
    ''' moved; otherwise the database files are copied in from PFFolderPath. Only then is
    ''' SubFolderPath written to the connection-string file.
    ''' </summary>
    Private Sub DBConfigSave_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DBConfigSave_Btm.Click
        On Error Resume Next


        DBCheck()
        Dim TempFolderPath As String
        ' The connection-string file is opened for writing only after the new folder has been
        ' prepared, so a failed copy or move leaves the earlier file as it was.
        Dim ConnStr As StreamWriter

        ' TempFolderPath holds the current folder only when a working configuration exists; it is
        ' the source of the move below.
        If ConnStrFound = True And DBConnected = True Then TempFolderPath = FolderPath


        If DBLocal_Rbt.Checked = True Then
            'local database configuration
            SubFolderPath = LocalFolderPath
            ' FolderPath is always a fixed subfolder under SubFolderPath, while the file stores
            ' only SubFolderPath. Example: for local storage the file receives LocalFolderPath,
            ' which DBConfig_Btm later recognises as local.
            FolderPath = SubFolderPath & "/ETARDB"

            If My.Computer.FileSystem.DirectoryExists(FolderPath) = False Then System.IO.Directory.CreateDirectory(FolderPath)

        End If

        ' The network branch needs non-empty folder text; with none, SubFolderPath and FolderPath
        ' keep their earlier values.
        If DBNetwork_Rbt.Checked = True And DBFolder_Txt.Text <> "" Then
            'Network database
            SubFolderPath = DBFolder_Txt.Text
            FolderPath = SubFolderPath & "/ETARDB"

        End If

        ' Clearing Err here means the check below reports only failures from the copy or move
        ' step, not anything earlier that Resume Next passed over.
        Err.Clear()
        If DBConnected = False Then
            ' Existing files are never overwritten; a copy is made only where the target file is
            ' missing, so a folder that already holds a database is reused as is.
            If My.Computer.FileSystem.FileExists(FolderPath + DBFileName) = False Then
                My.Computer.FileSystem.CopyFile(PFFolderPath + DBFileName, FolderPath + DBFileName)
            End If
            If My.Computer.FileSystem.FileExists(FolderPath + "\SCS_Main.mdb") = False Then My.Computer.FileSystem.CopyFile(PFFolderPath + "\SCS_Main.mdb", FolderPath + "\SCS_Main.mdb")

        Else
            ' With an existing connection the data moves along with the configuration; an
            ' unchanged path skips the move.
            If TempFolderPath <> FolderPath Then
                My.Computer.FileSystem.MoveDirectory(TempFolderPath, FolderPath)
            End If

        End If

        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical, Text)
            Exit Sub
        End If

        ConnStr = New StreamWriter(LocalFolderPath + ConnStringFileName)
        ConnStr.WriteLine(SubFolderPath)
        ConnStr.Close()

        ' After a successful save the screen returns to its locked state, the same as DBConfig_Btm
        ' shows for a saved configuration.
        DBConfigSave_Btm.Enabled = False
        DBConfigEdit_Btm.Enabled = True
        DBConfigCancel_Btm.Enabled = False
        DBLocal_Rbt.Enabled = False
        DBNetwork_Rbt.Enabled = False
        DBBrowse_Btm.Enabled = False

        'Database status
        DBCheck()

        ' Settings are reloaded from the database only when the recheck finds a working
        ' connection.
        If DBConnected = True Then
            DBConnIndicator_Lbl.BackColor = Color.Lime
            DBConnStatus_Lbl.Text = "Connected"
            InitialSettings.GetInitialSettings()
            Settings.GetSettings()
        Else
            DBConnIndicator_Lbl.BackColor = Color.Red
            DBConnStatus_Lbl.Text = "Disconnected"
        End If

    End Sub

    ''' <summary>
    ''' Unlocks the configuration only after the user confirms with Yes; No and Cancel leave
    ''' everything locked.
    ''' </summary>
    Private Sub DBConfigEdit_Btm_Click(sender As System.Object, e As System.EventArgs) Handles DBConfigEdit_Btm.Click
        On Error Resume Next
        If MsgBox("Warning!" & vbNewLine & vbNewLine & _
                  "ELLEVIO Database was previously configured! Editing Database configuration is not recommended as it might have an impact on any other computer using ELLEVIO! If you would " & _
                  "like to proceed please make sure to follow the instructions below!" & vbNewLine & _
                  "Are you sure you to proceed?", MsgBoxStyle.YesNoCancel, Text) = MsgBoxResult.Yes Then

            DBConfigSave_Btm.Enabled = True
            DBConfigEdit_Btm.Enabled = False
            DBConfigCancel_Btm.Enabled = True
            DBLocal_Rbt.Enabled = True
            DBNetwork_Rbt.Enabled = True

            ' Browsing is offered only when network storage is already selected.
            If DBNetwork_Rbt.Checked = True Then DBBrowse_Btm.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Discards pending edits. DBCheck runs first and the radio buttons are disabled before their
    ''' Checked values are set, so their handlers do not react to the restore.
    ''' </summary>
    Private Sub DBConfigCancel_Btm_Click(sender As System.Object, e As System.EventArgs) Handles DBConfigCancel_Btm.Click
        On Error Resume Next
        DBCheck()
        DBLocal_Rbt.Enabled = False
        DBNetwork_Rbt.Enabled = False

        DBConfigSave_Btm.Enabled = False
        DBConfigEdit_Btm.Enabled = True
        DBConfigCancel_Btm.Enabled = False
        DBBrowse_Btm.Enabled = False

        'Database configuration
        If ConnStrFound = True Then
            ' Same local-or-network test as DBConfig_Btm, clearing the folder text for local
            ' storage.
            If SubFolderPath = LocalFolderPath Then
                DBLocal_Rbt.Checked = True
                DBFolder_Txt.Text = ""
            Else
                DBNetwork_Rbt.Checked = True
                DBFolder_Txt.Text = SubFolderPath
            End If
        End If
    End Sub

    Private Sub OBSave_Btm_Click(sender As System.Object, e As System.EventArgs) Handles OBSave_Btm.Click
        On Error Resume Next
        ' Errors raised in SaveOB that it does not handle itself are passed over here by Resume
        ' Next; the same applies to the two forwarders below.
        SaveOB()
    End Sub

    Private Sub OBUpload_Btm_Click(sender As System.Object, e As System.EventArgs) Handles OBUpload_Btm.Click
        On Error Resume Next
        OBUpload()
    End Sub

    Private Sub OBCancel_Btm_Click(sender As System.Object, e As System.EventArgs) Handles OBCancel_Btm.Click
        On Error Resume Next
        OBCancel()
    End Sub

    ''' <summary>
    ''' Empty handler; clicking the label has no effect.
    ''' </summary>
    Private Sub OBRecordsPerc_Lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBRecordsPerc_Lbl.Click

    End Sub

    ''' <summary>
    ''' Switches from the initial setup side panel to the imports side panel, then opens the
    ''' customer-account import by default.
    ''' </summary>
    Private Sub Imports_Btm_Click(sender As System.Object, e As System.EventArgs) Handles Imports_Btm.Click
        On Error Resume Next
        DBCheck()
        If DBConnected = False Then
            'notify user about DB connection
            DBCheckCommunicated()
            Exit Sub
        End If

        'Check for unsaved changes in Company Info panel before leaving it
        If CompanyInfo_Pnl.Visible Then
            If CompanySave_Btm.Enabled = True Then
                If MsgBox("You have to click on the save button to save the changs you made! " & _
                          "Would you like to cancel and not save these changes?" & vbNewLine & vbNewLine & _
                          "If you clicked Yes, the changes will not be saved.", MsgBoxStyle.YesNoCancel, _
                          "Initial Settings -- Company Info") = MsgBoxResult.Yes Then
                    ' Unlike DBConfig_Btm, Yes only turns Save off here and does not reload the
                    ' company info fields.
                    CompanySave_Btm.Enabled = False
                Else
                    Exit Sub
                End If
            End If
        End If
        Dim myCtrl As Control
        'Hide all panels which are in the Main_Pnel 
        For Each myCtrl In MainBody_Pnl.Controls
            myCtrl.Visible = False
        Next
        'Set Command Button in the Initial Setup panel background back to black
        For Each myCtrl In InitialSetup_Pnl.Controls
            myCtrl.BackColor = Color.Black
        Next

        Imports_Pnl.Visible = True
        InitialSetup_Pnl.Visible = False

        ImportCustAcc_Btm.PerformClick()
    End Sub

    ''' <summary>
    ''' Resets the button highlight set by DBConfig_Btm whenever its panel is hidden by any other
    ''' navigation.
    ''' </summary>
    Private Sub DBConfig_Pnl_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DBConfig_Pnl.VisibleChanged
        On Error Resume Next
        If Not DBConfig_Pnl.Visible Then DBConfig_Btm.BackColor = Color.Black
    End Sub

    ''' <summary>
    ''' Filters keys for the tax rate. Digits, minus, Backspace, Enter and Escape pass, and a dot
    ''' passes only if none is present. Example: with "12.5" a second "." is refused; any letter is
    ''' refused.
    ''' </summary>
    Private Sub TaxRate_Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TaxRate_Txt.KeyPress
        On Error Resume Next
        If Char.IsDigit(e.KeyChar) = False Then
            ' Minus is accepted at any position and any number of times.
            If e.KeyChar = "-" Then
                e.Handled = False
            ElseIf e.KeyChar = "." Then
                If TaxRate_Txt.Text.Contains(".") = True Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            ElseIf e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr Then
                e.Handled = False
            Else
                If e.KeyChar = ChrW(27) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            End If
        Else
            ' "0" is refused only when the text is exactly "0", so "00" cannot be typed,
            ' while "0.05" and "10" are fine.
            If e.KeyChar = "0" Then
                ' For "0" typed into other text, Handled is left at its default of False, so the
                ' key is accepted.
                If TaxRate_Txt.Text = "0" Then
                    e.Handled = True
                End If
            Else
                e.Handled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same FormLoaded-guarded save as the other option check boxes.
    ''' </summary>
    Private Sub VersionUpdate_Chx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles VersionUpdate_Chx.CheckedChanged
        'Save Setting
        On Error Resume Next
        If FormLoaded Then Settings.SaveSettings(Username, "VersionUpdate", VersionUpdate_Chx.Checked)
    End Sub

    ''' <summary>
    ''' Empty handler; clicking the label has no effect.
    ''' </summary>
    Private Sub Label47_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label47.Click

    End Sub

    ''' <summary>
    ''' Empty Paint handler; the panel is drawn by its default painting alone.
    ''' </summary>
    Private Sub FYSettings_Pnl_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles FYSettings_Pnl.Paint

    End Sub

    ''' <summary>
    ''' Empty Paint handler; no custom drawing is done for this panel.
    ''' </summary>
    Private Sub ImportCust_Pnl_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles ImportCust_Pnl.Paint

    End Sub
End Class
