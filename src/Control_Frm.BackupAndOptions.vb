' Event handlers for a form's fiscal-year lock grid, database backup and restore, and per-user
' option controls. Clicking the action column of FYStatus_Dgv flips a FiscalYears row between
' Locked and Unlocked inside an ADODB transaction, then recolours the grid cells to match. Backup
' and restore copy the database file at FolderPath & DBFileName to or from a location the user
' picks, and TextChanged handlers enable each button only while a path is present. Option check
' boxes and folder boxes write through SaveSettings under Username, but only once FormLoaded is
' True. The sales order and invoice folder boxes fall back to a stored folder or Dir when input is
' empty or invalid, and most handlers use On Error Resume Next, so their failures pass silently.
Option Explicit On
Imports System.IO
Imports Microsoft.Office.Interop
Imports ADODB
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

#Region "Year end closing"
    ''' <summary>
    ''' Column 4 of the grid acts as the toggle, column 0 holds the fiscal year key and column 3
    ''' holds its status text. A status of exactly "Locked" leads to an unlock and anything else
    ''' leads to a lock; the label in column 4 is then set to the opposite action. The transaction
    ''' is opened before the user is asked, so both the No/Cancel path and the error path must roll
    ''' back and close the connection.
    ''' </summary>
    Private Sub FYStatus_Dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FYStatus_Dgv.CellClick
        Dim FYDts As String
        On Error GoTo err_
        Dim CN As New ADODB.Connection, cmd As New ADODB.Command

        ' Only clicks made while a current cell exists are handled, and clicks in other columns
        ' open no connection.
        If FYStatus_Dgv.CurrentCell Is Nothing = False Then
            If e.ColumnIndex = 4 Then
                CN.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=" & "YOUR_DB_PASSWORD"
                CN.Open()
                CN.BeginTrans()
                cmd.ActiveConnection = CN

                ' If column 0 is empty, FYDts stays Nothing and the If(FYDts, "") below passes an
                ' empty string, so the UPDATE matches no row whose FY is non-empty.
                If FYStatus_Dgv(0, e.RowIndex).Value <> "" Then
                    FYDts = FYStatus_Dgv(0, e.RowIndex).Value
                End If

                If FYStatus_Dgv(3, e.RowIndex).Value = "Locked" Then
                    If MsgBox("Are you sure you want to unlock this fiscal year for posting entries?", MsgBoxStyle.YesNoCancel, Me.Text) = MsgBoxResult.Yes Then
                        cmd.CommandText = "Update FiscalYears set FiscalYears.Status='Unlocked' where FiscalYears.FY=?"
                        ' The single ? placeholder is filled by this one parameter, so the year is
                        ' bound as text of up to 255 characters rather than joined into the SQL
                        ' string.
                        cmd.Parameters.Append(cmd.CreateParameter("FY", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, If(FYDts, "")))
                        cmd.Execute()
                        ' The grid is updated by hand after Execute rather than reloaded, so these
                        ' cells must match what was written: Unlocked shows lime with black text
                        ' and the button column then offers Lock.
                        FYStatus_Dgv(3, e.RowIndex).Value = "Unlocked"
                        FYStatus_Dgv(3, e.RowIndex).Style.BackColor = Color.Lime
                        FYStatus_Dgv(3, e.RowIndex).Style.ForeColor = Color.Black
                        FYStatus_Dgv(4, e.RowIndex).Value = "Lock"
                    Else
                        ' Declining leaves nothing to keep, so the still-empty transaction is
                        ' undone before leaving.
                        CN.RollbackTrans()
                        CN.Close()
                        Exit Sub
                    End If
                Else
                    If MsgBox("Are you sure you want to lock this fiscal year for posting entries?", MsgBoxStyle.YesNoCancel, Me.Text) = MsgBoxResult.Yes Then
                        cmd.CommandText = "Update FiscalYears set FiscalYears.Status ='Locked' where FiscalYears.FY=?"
                        cmd.Parameters.Append(cmd.CreateParameter("FY", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, If(FYDts, "")))
                        cmd.Execute()
                        ' Locked shows red with white text, and the button column now offers
                        ' Unlock.
                        FYStatus_Dgv(3, e.RowIndex).Value = "Locked"
                        FYStatus_Dgv(3, e.RowIndex).Style.BackColor = Color.Red
                        FYStatus_Dgv(3, e.RowIndex).Style.ForeColor = Color.White
                        FYStatus_Dgv(4, e.RowIndex).Value = "Unlock"
                    Else
                        CN.RollbackTrans()
                        CN.Close()
                        Exit Sub
                    End If
                End If

                FYStatus_Dgv.ClearSelection()

                ' A commit is attempted only while the connection is still open.
                If CN.State = ObjectStateEnum.adStateOpen Then
                    CN.CommitTrans()
                    CN.Close()
                End If
            End If
        End If
        Exit Sub
' Any failure after the connection is set up lands here, and the open check keeps RollbackTrans
' from running when Open itself failed. The message is shown only when DBConnected is True after
' DBCheckCommunicated; otherwise the handler ends with no message.
err_:   If CN.State = ObjectStateEnum.adStateOpen Then
            CN.RollbackTrans()
            CN.Close()
        End If
        DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
    End Sub

    Private Sub FYStatus_Dgv_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FYStatus_Dgv.CurrentCellDirtyStateChanged

    End Sub

    ''' <summary>
    ''' The close button can be used only while a fiscal year is chosen in the combo box.
    ''' </summary>
    Private Sub FYClosing_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FYClosing_Cbx.SelectedIndexChanged

        On Error Resume Next
        If FYClosing_Cbx.Text <> "" Then
            FYClose_Btm.Enabled = True
        Else
            FYClose_Btm.Enabled = False
        End If
    End Sub

    Private Sub FYClose_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FYClose_Btm.Click
        On Error Resume Next
        ' OBCarryForward runs only with a non-empty selection, matching the enabled rule in the
        ' combo box handler.
        If FYClosing_Cbx.Text <> "" Then
            OBCarryForward()
        End If
    End Sub

#End Region
#Region "Backup and Restore"

    ''' <summary>
    ''' CopyFile is called with overwrite set to True, so the chosen file replaces the current
    ''' database file at FolderPath &amp; DBFileName in place.
    ''' </summary>
    Private Sub Restore_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Restore_Btm.Click
        Dim FromFile As String, ToFile As String
        On Error GoTo 100
        FromFile = RestoreFile_Txt.Text
        ToFile = FolderPath & DBFileName

        ' No, Cancel and any error all end at label 100. No and Cancel show the "cancelled"
        ' message and an error shows its description.
        If MsgBox("Are you sure you want to restore the data from file: " & vbCrLf & FromFile, MsgBoxStyle.YesNoCancel, Me.Text) = MsgBoxResult.Yes Then
            My.Computer.FileSystem.CopyFile(FromFile, ToFile, True)
            ' Clearing the path fires RestoreFile_Txt_TextChanged, which also disables the button,
            ' so it stays off until a new file is browsed.
            RestoreFile_Txt.Text = ""
            Restore_Btm.Enabled = False
            MsgBox("Data restore completed successfully!", MsgBoxStyle.OkOnly, Me.Text)
        Else
            GoTo 100
        End If
        Exit Sub
100:    If Err.Number = 0 Then
            MsgBox("Restore function cancelled", MsgBoxStyle.OkOnly, Me.Text)
        Else
            MsgBox("The following error occured: " & Err.Description & vbCrLf & "Please try again!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    Private Sub Backup_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Backup_Btm.Click
        Dim FromFile As String, ToFile As String
        On Error GoTo 100

        ' The source is the same database path that the year-end handler opens.
        FromFile = FolderPath & DBFileName
        ' The month and day are not zero-padded. Month 3 and day 5 give "ELLEVIO -
        ' 3-5-<year>.mdb". A second backup on the same day overwrites the first one.
        ToFile = BackupFolder_Txt.Text & "\ELLEVIO - " & Today.Month & "-" & Today.Day & "-" & Today.Year & ".mdb"
        ' Overwrite is True, so an existing file with the same name in the chosen folder is
        ' replaced without a prompt.
        My.Computer.FileSystem.CopyFile(FromFile, ToFile, True)
        BackupFolder_Txt.Text = ""
        Backup_Btm.Enabled = False
        MsgBox("Backup file was saved successfully in the specified location", MsgBoxStyle.OkOnly, Me.Text)

        Exit Sub
100:    MsgBox("The following error occured: " & Err.Description & vbCrLf & "Please try again!", MsgBoxStyle.OkOnly, Me.Text)
    End Sub

    ''' <summary>
    ''' Shows the backup panel and marks its tool button. The button turns dark gray, every other
    ''' control in Tools_Pnl turns black, and every control in MainBody_Pnl except the panel is
    ''' hidden. Controls are matched by Name, so renaming one in the designer changes which control
    ''' is excluded.
    ''' </summary>
    Private Sub BackupRestore_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupRestore_Btm.Click
        Dim Ctrl As Control

        On Error Resume Next
        BackupRestore_Pnl.Visible = True
        BackupRestore_Btm.BackColor = Color.FromArgb(64, 64, 64)
        For Each Ctrl In Tools_Pnl.Controls
            If Ctrl.Name <> "BackupRestore_Btm" Then
                Ctrl.BackColor = Color.Black
            End If
        Next

        For Each Ctrl In MainBody_Pnl.Controls
            If Ctrl.Name <> "BackupRestore_Pnl" Then
                Ctrl.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' A cancelled dialog leaves the existing text untouched. On an error the box is cleared, which
    ''' disables Backup_Btm through its TextChanged handler.
    ''' </summary>
    Private Sub BrowseBackup_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrowseBackup_Btm.Click
        On Error GoTo 100
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            BackupFolder_Txt.Text = FolderBrowserDialog1.SelectedPath
        End If
        Exit Sub
100:    BackupFolder_Txt.Text = ""

        If Err.Number = 0 Then
            MsgBox("Please select a valid folder path!")
        Else
            MsgBox(Err.Description)
        End If
    End Sub

    ''' <summary>
    ''' Works like the backup browser: a chosen file fills RestoreFile_Txt and so enables
    ''' Restore_Btm, and an error clears the box.
    ''' </summary>
    Private Sub BrowseRestore_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrowseRestore_Btm.Click
        On Error GoTo 100
        OpenFileDialog1.Title = "Locate the restore file"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            RestoreFile_Txt.Text = OpenFileDialog1.FileName
        End If
        Exit Sub
100:    RestoreFile_Txt.Text = ""
        If Err.Number = 0 Then
            MsgBox("Please select a valid restore file!")
        Else
            MsgBox(Err.Description)
        End If
    End Sub

    ''' <summary>
    ''' Keeps Backup_Btm enabled exactly while a folder path is present. The path is not checked for
    ''' existence here, so a bad typed path fails only when CopyFile runs.
    ''' </summary>
    Private Sub BackupFolder_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackupFolder_Txt.TextChanged
        On Error Resume Next
        If BackupFolder_Txt.Text <> "" Then
            Backup_Btm.Enabled = True
        Else
            Backup_Btm.Enabled = False
        End If
    End Sub

    Private Sub RestoreFile_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreFile_Txt.TextChanged
        On Error Resume Next
        If RestoreFile_Txt.Text <> "" Then
            Restore_Btm.Enabled = True
        Else
            Restore_Btm.Enabled = False
        End If
    End Sub

#End Region
#Region "Options and tools"

    ''' <summary>
    ''' Uses the same panel-switching pattern as the backup button, for the options panel and the
    ''' buttons in Options_Pnl.
    ''' </summary>
    Private Sub Entries_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionsEntries_Btm.Click
        Dim Ctrl As Control
        On Error Resume Next
        OptionsEntries_Pnl.Visible = True
        OptionsEntries_Btm.BackColor = Color.FromArgb(64, 64, 64)
        For Each Ctrl In Options_Pnl.Controls
            If Ctrl.Name <> "OptionsEntries_Btm" Then
                Ctrl.BackColor = Color.Black
            End If
        Next

        For Each Ctrl In MainBody_Pnl.Controls
            If Ctrl.Name <> "OptionsEntries_Pnl" Then
                Ctrl.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' The template must sit in LocalFolderPath. CheckExcelProccess runs before ExcelProcess is
    ''' read: if that process has exited, a new Excel instance is created, otherwise the existing
    ''' ExcelApplication is reused. Under Resume Next, a failed Open still goes on to show Excel
    ''' without the new workbook.
    ''' </summary>
    Private Sub SOFormat_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SOFormat_Btm.Click
        Dim ExcelFile As String
        On Error Resume Next
        ExcelFile = LocalFolderPath & "\Sales Order Template.xls"

        If My.Computer.FileSystem.FileExists(ExcelFile) Then
            CheckExcelProccess()
            If ExcelProcess.HasExited = True Then
                ExcelApplication = New Excel.ApplicationClass
                ExcelWorkbook = ExcelApplication.Workbooks.Open(Filename:=ExcelFile, [ReadOnly]:=False)
            Else
                ExcelWorkbook = ExcelApplication.Workbooks.Open(Filename:=ExcelFile, [ReadOnly]:=False)
            End If
            ExcelApplication.Visible = True
            ExcelApplication.WindowState = Excel.XlWindowState.xlMaximized
        Else
            MsgBox("Sales Order Template has been deleted or misplaced!", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    Private Sub SIFormat_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SIFormat_Btm.Click
        Dim ExcelFile As String
        On Error Resume Next
        ExcelFile = LocalFolderPath & "\Sales Invoice Template.xls"
        If My.Computer.FileSystem.FileExists(ExcelFile) Then
            CheckExcelProccess()
            ' The test is the inverse of the one in the sales order handler, but both reach the
            ' same result: reuse a running instance, or create one otherwise.
            If ExcelProcess.HasExited = False Then
                ExcelWorkbook = ExcelApplication.Workbooks.Open(Filename:=ExcelFile, [ReadOnly]:=False)
            Else
                ExcelApplication = New Excel.ApplicationClass
                ExcelWorkbook = ExcelApplication.Workbooks.Open(Filename:=ExcelFile, [ReadOnly]:=False)
            End If
            ExcelApplication.Visible = True
            ExcelApplication.WindowState = Excel.XlWindowState.xlMaximized
        Else
            MsgBox("Sales Invoice Template has been deleted or misplaced!", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Settings are written only once FormLoaded is True, so values put into the controls before
    ''' then are not saved back. Each call passes the key and the checkbox state, with empty or zero
    ''' values for the unused arguments.
    ''' </summary>
    Private Sub ShowInfo_Chx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowInfo_Chx.CheckedChanged
        On Error Resume Next
        If FormLoaded = True Then
            SaveSettings(Username, "ShowInfo", ShowInfo_Chx.Checked, "", 0, 0D)
        End If
    End Sub

    ''' <summary>
    ''' A valid typed folder is saved under "SOFolder". An invalid one is not saved: the box falls
    ''' back to Dir if that folder exists. Otherwise the box is cleared and SOSaveFolder_Chx is
    ''' unchecked, whose own handler then saves "SaveInSOFolder" as False. An empty box goes through
    ''' the same fallback and then saves the result, even when that result is "".
    ''' </summary>
    Private Sub SOFolder_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SOFolder_Txt.LostFocus
        On Error Resume Next
        If FormLoaded = True Then
            If SOFolder_Txt.Text <> "" Then
                If My.Computer.FileSystem.DirectoryExists(SOFolder_Txt.Text) = True Then
                    SaveSettings(Username, "SOFolder", True, SOFolder_Txt.Text, 0, 0D)
                Else
                    MsgBox("Please enter a valid directory link", MsgBoxStyle.Critical, Me.Text)
                    If My.Computer.FileSystem.DirectoryExists(Dir) = True Then
                        SOFolder_Txt.Text = Dir
                    Else
                        SOSaveFolder_Chx.Checked = False
                        SOFolder_Txt.Text = ""
                    End If
                End If
            Else
                If My.Computer.FileSystem.DirectoryExists(Dir) = True Then
                    SOFolder_Txt.Text = Dir
                Else
                    SOSaveFolder_Chx.Checked = False
                    SOFolder_Txt.Text = ""
                End If
                SaveSettings(Username, "SOFolder", True, SOFolder_Txt.Text, 0, 0D)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saved under "AutoOrderNO", with the same FormLoaded guard as the other option check boxes.
    ''' </summary>
    Private Sub AutoOrderNo_Chx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoOrderNo_Chx.CheckedChanged
        On Error Resume Next
        If FormLoaded = True Then
            SaveSettings(Username, "AutoOrderNO", AutoOrderNo_Chx.Checked, "", 0, 0D)
        End If
    End Sub

    ''' <summary>
    ''' Saved under "AutoInvoiceNO", following the same rule as the order number option.
    ''' </summary>
    Private Sub AutoInvoiceNo_Chx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoInvoiceNo_Chx.CheckedChanged
        On Error Resume Next
        If FormLoaded = True Then
            SaveSettings(Username, "AutoInvoiceNO", AutoInvoiceNo_Chx.Checked, "", 0, 0D)
        End If
    End Sub

    ''' <summary>
    ''' Turning the option on with no folder set opens the folder browser at once, so a save folder
    ''' is asked for right away.
    ''' </summary>
    Private Sub SOSaveFolder_Chx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SOSaveFolder_Chx.CheckedChanged
        On Error Resume Next
        If FormLoaded = True Then
            SaveSettings(Username, "SaveInSOFolder", SOSaveFolder_Chx.Checked, "", 0, 0D)
            If SOSaveFolder_Chx.Checked = True Then
                If SOFolder_Txt.Text = "" Then
                    SOBrowse_Btm.PerformClick()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A cancelled dialog keeps the previous text, which is then saved again. If the box is still
    ''' empty, the stored SOFolder is tried first and then Dir, and the saved value is whichever
    ''' exists, or "" when neither does. The error path applies the same fallback after showing its
    ''' message.
    ''' </summary>
    Private Sub SOBrowse_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SOBrowse_Btm.Click
        On Error GoTo 100
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SOFolder_Txt.Text = FolderBrowserDialog1.SelectedPath
        End If
        If SOFolder_Txt.Text <> "" Then
            SaveSettings(Username, "SOFolder", True, SOFolder_Txt.Text, 0, 0D)
        Else
            If My.Computer.FileSystem.DirectoryExists(SOFolder) = True Then
                SOFolder_Txt.Text = SOFolder
            ElseIf My.Computer.FileSystem.DirectoryExists(Dir) = True Then
                SOFolder_Txt.Text = Dir
            End If
            SaveSettings(Username, "SOFolder", True, SOFolder_Txt.Text, 0, 0D)
        End If
        Exit Sub
100:    If Err.Number = 0 Then
            MsgBox("Please select a valid folder path!")
        Else
            MsgBox(Err.Description)
        End If
        If My.Computer.FileSystem.DirectoryExists(SOFolder) = True Then
            SOFolder_Txt.Text = SOFolder
        ElseIf My.Computer.FileSystem.DirectoryExists(Dir) = True Then
            SOFolder_Txt.Text = Dir
        End If
        SaveSettings(Username, "SOFolder", True, SOFolder_Txt.Text, 0, 0D)
    End Sub

    ''' <summary>
    ''' Mirrors SOBrowse_Btm_Click for the sales invoice folder, using SIFolder and the "SIFolder"
    ''' key.
    ''' </summary>
    Private Sub SIBrowse_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SIBrowse_Btm.Click
        On Error GoTo 100
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SIFolder_Txt.Text = FolderBrowserDialog1.SelectedPath
        End If
        If SIFolder_Txt.Text <> "" Then
            SaveSettings(Username, "SIFolder", True, SIFolder_Txt.Text, 0, 0D)
        Else
            If My.Computer.FileSystem.DirectoryExists(SIFolder) = True Then
                SIFolder_Txt.Text = SIFolder
            ElseIf My.Computer.FileSystem.DirectoryExists(Dir) = True Then
                SIFolder_Txt.Text = Dir
            End If
            SaveSettings(Username, "SIFolder", True, SIFolder_Txt.Text, 0, 0D)
        End If
        Exit Sub
100:    If Err.Number = 0 Then
            MsgBox("Please select a valid folder path!")
        Else
            MsgBox(Err.Description)
        End If
        If My.Computer.FileSystem.DirectoryExists(SIFolder) = True Then
            SIFolder_Txt.Text = SIFolder
        ElseIf My.Computer.FileSystem.DirectoryExists(Dir) = True Then
            SIFolder_Txt.Text = Dir
        End If
        SaveSettings(Username, "SIFolder", True, SIFolder_Txt.Text, 0, 0D)
    End Sub

    ''' <summary>
    ''' Mirrors the sales order checkbox: it saves "SaveInSIFolder" and opens the invoice folder
    ''' browser when checked with no folder set.
    ''' </summary>
    Private Sub SISaveFolder_Chx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SISaveFolder_Chx.CheckedChanged
        On Error Resume Next
        If FormLoaded = True Then
            SaveSettings(Username, "SaveInSIFolder", SISaveFolder_Chx.Checked, "", 0, 0D)
            If SISaveFolder_Chx.Checked = True Then
                If SIFolder_Txt.Text = "" Then
                    SIBrowse_Btm.PerformClick()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same rules as SOFolder_Txt_LostFocus for the invoice folder. Unchecking
    ''' SISaveFolder_Chx here also saves that option as False through its handler.
    ''' </summary>
    Private Sub SIFolder_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SIFolder_Txt.LostFocus
        On Error Resume Next
        If FormLoaded = True Then
            If SIFolder_Txt.Text <> "" Then
                If My.Computer.FileSystem.DirectoryExists(SIFolder_Txt.Text) = True Then
                    SaveSettings(Username, "SIFolder", True, SIFolder_Txt.Text, 0, 0D)
                Else
                    MsgBox("Please enter a valid directory link", MsgBoxStyle.Critical, Me.Text)
                    If My.Computer.FileSystem.DirectoryExists(Dir) = True Then
                        SIFolder_Txt.Text = Dir
                    Else
                        SISaveFolder_Chx.Checked = False
                        SIFolder_Txt.Text = ""
                    End If
                End If
            Else
                If My.Computer.FileSystem.DirectoryExists(Dir) = True Then
                    SIFolder_Txt.Text = Dir
                Else
                    SISaveFolder_Chx.Checked = False
                    SIFolder_Txt.Text = ""
                End If
                SaveSettings(Username, "SIFolder", True, SIFolder_Txt.Text, 0, 0D)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saved under "AutoRefresh", with the same FormLoaded guard as the other option check boxes.
    ''' </summary>
    Private Sub AutoRefresh_Chx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoRefresh_Chx.CheckedChanged
        On Error Resume Next
        If FormLoaded = True Then
            SaveSettings(Username, "AutoRefresh", AutoRefresh_Chx.Checked, "", 0, 0D)
        End If
    End Sub

#End Region
End Class
