' Handles the control form's menu buttons. It switches from the first panel to the setup or tools
' panels after a database check, blinks the indicator lights with a timer, shows hover hints, and
' opens the customer accounts import panel. The import flow runs from ImportCustAcc_Btm, which may
' discard unsaved opening balances, to opening the template workbook in Excel, to browsing for the
' filled-in file, and then to CustomerUpload. Most handlers use On Error Resume Next, so a failing
' step is skipped and the rest still runs. State such as DBConnected, FYSet, IntervalCount and the
' Excel objects is held in form-level fields.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    Private Sub InitialSetup_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InitialSetup_Btm.Click

        On Error Resume Next

        First_Pnl.Visible = False
        InitialSetup_Pnl.Visible = True

        ' DBCheck decides DBConnected, and settings load only when connected. The panel switch and
        ' the DBConfig click happen either way, so the database configuration view opens even
        ' without a connection.
        DBCheck()
        If DBConnected Then
            GetInitialSettings()
        End If

        ' PerformClick raises DBConfig_Btm's Click event as if the user had pressed it.
        DBConfig_Btm.PerformClick()

    End Sub

    Private Sub Tools_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tools_Btm.Click

        On Error Resume Next

        DBCheckCommunicated()
        ' Unlike initial setup, the tools panel needs a live connection; without one the panels
        ' stay as they were.
        If Not DBConnected Then Exit Sub

        GetInitialSettings()

        First_Pnl.Visible = False
        Tools_Pnl.Visible = True

        ' The fiscal year view opens automatically only once FYSet is true.
        If FYSet Then
            FiscalYear_Btm.PerformClick()
        End If

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        On Error Resume Next

        ' Each tick adds 100, so the lights are red at 0 and 100, grey at 200, red at 300, grey at
        ' 400, and so on up to red at 900. At 1000 both lights go grey, the counter resets and the
        ' timer stops, which leaves it ready for the next enable.
        If IntervalCount >= 1000 Then
            LightIndicator_Osp.BackColor = Color.FromArgb(64, 64, 64)
            LightIndicator_Osp2.BackColor = Color.FromArgb(64, 64, 64)
            IntervalCount = 0
            Timer2.Enabled = False
            Exit Sub
        End If

        If IntervalCount = 0 Or IntervalCount = 100 Or IntervalCount = 300 Or IntervalCount = 500 Or IntervalCount = 700 Or IntervalCount = 900 Or IntervalCount = 1000 Or IntervalCount = 1100 Or IntervalCount = 1200 Then
            LightIndicator_Osp.BackColor = Color.Red
            LightIndicator_Osp2.BackColor = Color.Red
        Else
            LightIndicator_Osp.BackColor = Color.FromArgb(64, 64, 64)
            LightIndicator_Osp2.BackColor = Color.FromArgb(64, 64, 64)
        End If

        IntervalCount += 100


    End Sub


    Private Sub Organize_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ' Leaving create and edit mode and cancelling any pending edit comes before swapping the
        ' entry panel for the tree view. Both branches then start the blink timer.
        CreateMode = False
        EditMode = False

        CancelEdit()

        If Not COA_Pnl.Visible Then
            COA_Pnl.Visible = True
            COAEntry_Pnl.Visible = False
            COA_TV_Pnl.Visible = True
            Timer2.Enabled = True
        Else
            COAEntry_Pnl.Visible = False
            COA_TV_Pnl.Visible = True
            Timer2.Enabled = True
        End If

        AccNav_Pnl.Enabled = True

        ' This highlights the pressed button by blacking out every other control on the panel.
        For Each Ctrl As Control In Accounts_Pnl.Controls
            If Ctrl.Name <> "Organize_Btm" Then Ctrl.BackColor = Color.Black
        Next

    End Sub

    Private Sub Organize_Btm_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        Info_Lbl.Text = "You can organize the chart of account by moving nodes (excluding Main Lines) up or down. Please select the node you want to me move and then either press the up or down button"

    End Sub

    Private Sub Accounts_Pnl_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Accounts_Pnl.MouseHover

        On Error Resume Next

        ' Clears any hint left by a button hover once the pointer is over the bare panel.
        Info_Lbl.Text = ""

    End Sub


    Private Sub Main_Pnl_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Main_Pnl.MouseHover

        On Error Resume Next

        Info_Lbl.Text = ""

    End Sub


    Private Sub ImportCustAcc_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportCustAcc_Btm.Click

        On Error Resume Next

        If OB_Pnl.Visible Then
            If OBSave_Btm.Enabled Then
                ' Unsaved opening balances are only discarded on Yes. No or Cancel aborts the
                ' import and leaves the balances panel as it is.
                If MsgBox("You have to click on the save button to save the opening balances! Would you like to cancel the immport and not save the opening balances?" & vbCrLf & vbCrLf & "If you clicked Yes, the changes will not be saved.", MsgBoxStyle.YesNoCancel, "Initial Settings -- Opening Balances Import") <> MsgBoxResult.Yes Then
                    Exit Sub
                Else
                    OBSave_Btm.Enabled = False
                    OBCancel()
                End If
            End If
        End If

        OB_Pnl.Visible = False
        ' UploadAccType is set before the tree views are populated.
        UploadAccType = "Accounts Receivables"

        Populate_CustImport_TV()
        Populate_ImportCustParent()
        ImportCust_Pnl.Visible = True
        Me.ImportCustAcc_Btm.BackColor = Color.FromArgb(64, 64, 64)

        For Each Ctrl As Control In Imports_Pnl.Controls
            If Ctrl.Name <> "ImportCustAcc_Btm" Then Ctrl.BackColor = Color.Black
        Next

    End Sub

    Private Sub UploadFile_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadFile_Btm.Click

        On Error Resume Next

        ' The template is expected under LocalFolderPath with this fixed file name.
        Dim ExcelPath As String = LocalFolderPath & "\ImportCustomersAccounts.xls"

        If My.Computer.FileSystem.FileExists(ExcelPath) Then
            ' The third argument opens the workbook read-only. Under Resume Next, a failure here
            ' simply falls through to the process check.
            ExcelWorkbook = ExcelApplication.Workbooks.Open(ExcelPath, System.Reflection.Missing.Value, True, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)

            CheckExcelProccess()

            ' A running Excel process is reused; otherwise a new Excel application is created
            ' before the workbook is opened.
            If ExcelProcess.HasExited = False Then
                ExcelWorkbook = ExcelApplication.Workbooks.Open(ExcelPath, ReadOnly:=True)
            Else
                ExcelApplication = New Excel.ApplicationClass
                ExcelWorkbook = ExcelApplication.Workbooks.Open(ExcelPath, System.Reflection.Missing.Value, True, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)
            End If

            ' Excel is shown maximized so the user can work in the template directly.
            ExcelApplication.Visible = True
            ExcelApplication.WindowState = Excel.XlWindowState.xlMaximized

        Else
            MsgBox("Upoad file can not be located. Please follow the upload instructions and try again!", MsgBoxStyle.Critical, Me.Text)
        End If

    End Sub


    Private Sub CustImportBrowse_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustImportBrowse_Btm.Click

        On Error GoTo ErrorEncountered

        OpenFileDialog1.Title = "Locate the upload file"

        ' Cancelling the dialog clears the path, so an earlier selection is not uploaded by
        ' mistake.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            CustUploadPath_Txt.Text = OpenFileDialog1.FileName
        Else
            CustUploadPath_Txt.Text = ""
        End If

        Exit Sub

ErrorEncountered:

        ' The error message shown depends on Err.Number.
        If Err.Number = 0 Then
            MsgBox("Upoad file can not be located. Please follow the upload instructions and try again!", MsgBoxStyle.Critical, Me.Text)
        Else
            MsgBox("An error has occured. Please follow the upload instructions and try again!", MsgBoxStyle.Critical, Me.Text)
        End If

    End Sub


    Private Sub UploadAcc_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadAcc_Btm.Click

        On Error Resume Next

        ' Any error raised by CustomerUpload is ignored here.
        CustomerUpload()

    End Sub

End Class
