' Builds an Excel template of chart-of-accounts rows for opening balances, then reads the user's
' amounts back into the OB_Dgv grid. PopulateOBImportFile writes account rows into a new workbook
' and hands Excel to the user. The user fills column E, saves, and picks the file with the Browse
' button, which fills OBUploadPath_Txt. OBUpload validates that file, copies amounts into grid
' column 2, calls CalculateParentsTotal, and enables saving only when BSCheck_Lbl reads zero. The
' month and year combo handlers call CheckOBDate to enable the upload button. All steps log to
' OBUploadInfo_Txt by inserting at index 0, so the newest message is at the top.
Imports System.Math
Imports ADODB
Imports Microsoft.Office.Interop
Imports System.Drawing.Color
Imports System.Reflection
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports System.Security.Cryptography
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Workbooks.Add with a path creates a new workbook based on the file, so the template on disk
    ''' is not changed. Each COA row of Type 'Account', except the one excluded ID, gets one sheet
    ''' row holding its ID, name, parent's name and category.
    ''' </summary>
    Public Sub PopulateOBImportFile()
        On Error GoTo ErrorHandler
        Dim Ws As Excel.Worksheet
        ' Data starts at row 2 because row 1 holds the header text that OBUpload later checks for
        ' "Account ID" and "Account Name".
        Dim n As Integer = 2
        Dim Conn As New Connection
        Dim Conn2 As New Connection
        Dim Rs2 As New Recordset
        Dim Rs As New Recordset
        Dim Sql As String
        Dim Sql2 As String

        Const OBImportFile As String = "\ImportOpeningBalances.xls"
        Dim UploadPath As String = LocalFolderPath & OBImportFile

        If My.Computer.FileSystem.FileExists(UploadPath) Then
            'Start Excel and open the Uplaod template/
            CheckExcelProccess()
            ' If the Excel process found by CheckExcelProccess is still running, the existing
            ' ExcelApplication is reused. Otherwise a new Excel instance is created before adding
            ' the workbook.
            If Not ExcelProcess.HasExited Then
                ExcelWorkbook = ExcelApplication.Workbooks.Add(UploadPath)

            Else
                ExcelApplication = New Microsoft.Office.Interop.Excel.ApplicationClass
                ExcelWorkbook = ExcelApplication.Workbooks.Add(UploadPath)
            End If

10:
            Ws = ExcelWorkbook.Worksheets(1)
            'Connect to the DB and retrieve values
            Conn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ' Sorting by the level columns lists accounts in hierarchy order, so the sheet rows
            ' follow the chart's grouping.
            Sql = "select * from COA where COA.Type ='Account' and COA.Acc_ID <> '3010001' Order by COA.levelA,COA.Level0, COA.Level1, COA.Level2, COA.Level3 , COA.Level"
            Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            Conn.Open()
            ' A static cursor makes RecordCount return the real row count, which drives the loop
            ' below. A forward-only cursor would report -1, and the loop would not run.
            Rs.Open(Sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                For i As Integer = 0 To Rs.RecordCount - 1
                    Ws.Cells(n, 1).Value = Rs("Acc_ID").Value
                    Ws.Cells(n, 2).Value = Rs("Account").Value
                    ' & "" turns a Null parent into an empty string, and doubling apostrophes
                    ' keeps the ID inside the SQL literal. When no parent row is found, column 3
                    ' stays blank.
                    Sql2 = "select * from COA where COA.Acc_ID ='" & Replace(Rs("Parent").Value & "", "'", "''") & "'"
                    ' Conn2 and Rs2 are opened and closed once per account. Reopening an ADO
                    ' object that is already open raises an error, so the close on the next lines
                    ' must run before the next pass.
                    Conn2.Open()
                    Rs2.Open(Sql2, Conn2, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    If Rs2.RecordCount > 0 Then
                        Rs2.MoveFirst()
                        Ws.Cells(n, 3).Value = Rs2("Account").Value
                    End If

                    Rs2.Close()
                    Conn2.Close()
                    Ws.Cells(n, 4).Value = Rs("Cat").Value
                    Rs.MoveNext()
                    n = n + 1
                Next
            End If
            Rs.Close()
            Conn.Close()
            ' Autofits only the four filled columns. Column E, where the user types amounts, is
            ' left as the template sets it.
            For j As Integer = 1 To 4
                Ws.Columns(j).AutoFit()
            Next
            ' Making Excel visible and setting UserControl hands the workbook to the user, so
            ' Excel stays open after this method returns.
            ExcelApplication.Visible = True
            ExcelApplication.WindowState = Excel.XlWindowState.xlMaximized
            ExcelApplication.UserControl = True
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Upload file populated and openned successfully!")

            ' Inserted after the success line, so this instruction appears above it in the log.
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please enter the Openning Balance amounts in Column E of the upload file. When you are done, save the file and press the Browse button to locate the file.")

        Else
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Upoad file is missing!! Please check the Help Documentation for possible solutions for this issue..")

        End If

        Exit Sub
' Closes only the ADO objects whose State is open, so closing never raises a second error inside
' the handler. The message box appears only if DBConnected is True after DBCheckCommunicated.
ErrorHandler:
        If Rs2.State = ObjectStateEnum.adStateOpen Then Rs2.Close()
        If Conn2.State = ObjectStateEnum.adStateOpen Then Conn2.Close()
        If Rs.State = ObjectStateEnum.adStateOpen Then Rs.Close()
        If Conn.State = ObjectStateEnum.adStateOpen Then Conn.Close()
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Error coccured. Upload file could not be located")
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please contact Support for possible solutions for this issue..")
        DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub

        End If
        Exit Sub
    End Sub

    Private Sub OBUploadFile_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBUploadFile_Btm.Click
        ' Any error that escapes PopulateOBImportFile is ignored here, so a click never ends with
        ' an unhandled exception.
        On Error Resume Next
        PopulateOBImportFile()
    End Sub

    ''' <summary>
    ''' Returns the string "Ok" or "Not OK", and callers compare against "Ok" exactly. A selected
    ''' month whose FYMthsNo entry is not below FYMthsNo(1) uses the year typed in OBYear_Cbx. Any
    ''' other month uses the next year, so a month listed at position k &lt; 1's value with year Y
    ''' maps to Y+1.
    ''' </summary>
    Function CheckOBDate() As String
        On Error GoTo OBDateError
        Dim Sql As String
        Dim Conn As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim Yr As String
        If FYMthsNo(OBMth_Cbx.SelectedIndex + 1).ToString >= FYMthsNo(1) Then
            Yr = OBYear_Cbx.Text

        Else
            Yr = OBYear_Cbx.Text + 1

        End If

        ' The opening-balance date is always the first day of the chosen month.
        Dim GivenDate As Date = DateSerial(Yr, FYMthNameToMthNo(OBMth_Cbx.Text), 1)
        ' The yyyy/MM/dd format inside # delimiters gives Jet a date literal that does not depend
        ' on regional settings. Any GL entry dated before that day makes the date unacceptable.
        Sql = "select * from GL where GL.Trans_Date < #" & Format(GivenDate, "yyyy/MM/dd") & "#"

        Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Conn.Open()
        Rs.Open(Sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If Rs.RecordCount > 0 Then
            MsgBox("There are some entries already posted before the selected date for the opening balances" & vbNewLine & "Opening Balance date has to be a date prior to any entries already posted. Please delete those entries first if you would still like to have the opening balances uploaded to that date or select another date.", MsgBoxStyle.Critical, Me.Text)
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "There are some entries already posted before the selected date for the opening balances")
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Opening Balance date has to be a date prior to any entries already posted. Please delete those entries first if you would still like to have the opening balances uploaded to that date or select another date.")
            CheckOBDate = "Not OK"
        Else
            CheckOBDate = "Ok"
        End If
        Rs.Close()
        Conn.Close()
        Exit Function
' Any failure, including a bad year or month, yields "Not OK", which keeps the upload button
' disabled.
OBDateError:
        If Rs.State = ObjectStateEnum.adStateOpen Then Rs.Close()
        If Conn.State = ObjectStateEnum.adStateOpen Then Conn.Close()
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "The following error occured: " & Err.Description)
        CheckOBDate = "Not OK"
    End Function
    ''' <summary>
    ''' The date is checked only after FormLoaded is set and when both combos have text.
    ''' OBUpload_Btm follows CheckOBDate's result each time, and focus moves on to the year combo.
    ''' </summary>
    Private Sub OBMth_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBMth_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FormLoaded = True Then
            If OBMth_Cbx.Text <> "" And OBYear_Cbx.Text <> "" Then
                If CheckOBDate() = "Ok" Then
                    OBUpload_Btm.Enabled = True
                    OBYear_Cbx.Focus()
                Else
                    OBUpload_Btm.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same check as the month handler, but sends focus to the Browse button once the date
    ''' is accepted.
    ''' </summary>
    Private Sub OBYear_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBYear_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FormLoaded = True Then
            If OBMth_Cbx.Text <> "" And OBYear_Cbx.Text <> "" Then
                If CheckOBDate() = "Ok" Then
                    OBUpload_Btm.Enabled = True
                    OBBrowse_Btm.Focus()
                Else
                    OBUpload_Btm.Enabled = False
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Cancelling the dialog clears the path, so OBUpload will prompt for a file again instead of
    ''' reusing an old one.
    ''' </summary>
    Private Sub OBUploadBrowse_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBBrowse_Btm.Click
        On Error GoTo ERR1
        OpenFileDialog1.Title = "Locate the upload file"
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            OBUploadPath_Txt.Text = OpenFileDialog1.FileName
        Else
            OBUploadPath_Txt.Text = ""

        End If

        Exit Sub
ERR1:
        If Err.Number = 0 Then
            MsgBox("Please select the correct Upload file!")
        Else
            MsgBox(Err.Description)
        End If
    End Sub
    ''' <summary>
    ''' Reads the filled template in several passes. First the grid is zeroed and the header
    ''' checked. Then the last data row is found, and each sheet row is matched to a grid account.
    ''' Finally group totals are computed. Nothing is written to the database here; OBSave_Btm is
    ''' left for that.
    ''' </summary>
    Sub OBUpload()
        On Error GoTo ROLLBACK
        Dim LastRow As Integer

        Dim UploadPath As String
        Dim n As Integer
        Dim Conn As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim Conn2 As New ADODB.Connection
        Dim Rs2 As New ADODB.Recordset
        Dim Conn4 As New ADODB.Connection
        Dim Rs4 As New ADODB.Recordset
        Dim Conn5 As New ADODB.Connection
        Dim Rs5 As New ADODB.Recordset
        Dim Conn3 As New ADODB.Connection
        Dim Rs3 As New ADODB.Recordset
        Dim Comm3 As New ADODB.Command
        Dim UploadOpened As Boolean = False
        ' Export and zero suppression stay off during the import and are re-enabled only when the
        ' balance check passes.
        OBExportToExcel_Btm.Enabled = False
        OBZeroSuppression_Chx.Enabled = False
        OBZeroSuppression_Chx.Checked = False

        If OBUploadPath_Txt.Text <> "" Then
            UploadPath = OBUploadPath_Txt.Text
        Else
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please press on the Browse button and select the upload file")
            Console.Beep()
            OBBrowse_Btm.Focus()
            Exit Sub

        End If
        If Not FileExists(UploadPath) Then
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please enter a valid path for the upload file")
            Console.Beep()
            Exit Sub
        End If
        CheckExcelProccess()
        If Not ExcelProcess.HasExited Then
            ExcelWorkbook = ExcelApplication.Workbooks.Add(UploadPath)

        Else
            ExcelApplication = New Microsoft.Office.Interop.Excel.ApplicationClass
            ExcelWorkbook = ExcelApplication.Workbooks.Add(UploadPath)

        End If


        ' UploadOpened tells the ROLLBACK handler whether the workbook is still open and must be
        ' closed without saving.
        UploadOpened = True
        ' Every grid amount is reset to zero first, so accounts missing from the sheet do not keep
        ' values from an earlier import.
        For n = 0 To OB_Dgv.RowCount - 1
            OB_Dgv.Item(2, n).Value = FormatNumber(0, -1, TriState.True, TriState.True, TriState.True)
        Next
        'displaying a prompt if the vaues in the cell(1,1) and (1,2) are not changed. way of checking that the file selected is indeed the correct file .

        If ExcelWorkbook.Worksheets(1).cells(1, 1).value <> "Account ID" And ExcelWorkbook.Worksheets(1).cells(1, 2).value <> "Account Name" Then
            ' Reached when the row 1 header cells differ from the template's header text. The
            ' workbook is closed unsaved and the import stops.
            MsgBox("Please make sure you use the correct Upload file. Press on the Open Upload File button to open the opening balances import template and try again", MsgBoxStyle.Critical, Me.Text)
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please make sure you use the correct Upload file")
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Press on the Open Upload File button to open the opening balances import template and try again")
            ExcelWorkbook.Close(False)
            Exit Sub
        End If
        ' Cleared so that the balance test after CalculateParentsTotal does not see text left from
        ' an earlier run.
        BSCheck_Lbl.Text = ""

        OBRecordInterval = 0

        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "ELLEVIO is validating the upload file. Please wait...")

        ' Column A is scanned from row 2 down to a fixed limit of 10000 rows. If no blank ID is
        ' found in that range, LastRow keeps its default of 0 and the account check below does
        ' nothing.
        For n = 2 To 10000
            ' A row with no numeric account ID but a nonzero amount in column E aborts the whole
            ' import. This happens before any grid value other than the zero reset has changed.
            If Not IsNumeric(ExcelWorkbook.Worksheets(1).cells(n, 1).value) And ExcelWorkbook.Worksheets(1).cells(n, 5).value <> 0 Then
                OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Some Accounts ID are missing from the file. Please do not change any values in the columns other than the Opening Balance column!" & vbNewLine)
                OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Import function aborted.." & vbNewLine)
                Console.Beep()
                ExcelWorkbook.Close(False)
                Exit Sub
            End If
            If Not IsNumeric(ExcelWorkbook.Worksheets(1).cells(n, 1).value) Then
                ' The first blank ID marks the end of the data, so LastRow is the last data row.
                ' For example, a blank in row 152 gives LastRow = 151, and any rows after it are
                ' ignored.
                If ExcelWorkbook.Worksheets(1).cells(n, 1).value = "" Then
                    LastRow = n - 1
                    Exit For
                End If
            End If
        Next
50:
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Data validation completed")
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Import function started")
        OBRecordsPerc_Lbl.Text = FormatPercent(0, 0, TriState.True, TriState.True, TriState.True)
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "This might take few minutes. Please wait!")
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Processing.....")
        OBRecordsPerc_Lbl.Text = FormatPercent(0, 0, TriState.True, TriState.True, TriState.True)
        ' Keeps the percentage label right-aligned against the log box, with a 5-pixel margin.
        OBRecordsPerc_Lbl.Left = OBUploadInfo_Txt.Width - OBRecordsPerc_Lbl.Width - 5
        '_______________CHECKING ACCOUNTS__________________________________________

        For n = 2 To LastRow
            ' Linear search over the grid for each sheet row, so the work grows with sheet rows
            ' times grid rows. A non-numeric amount in column E is stored as zero.
            For i As Integer = 0 To OB_Dgv.RowCount - 1
                If ExcelWorkbook.Worksheets(1).cells(n, 1).value = OB_Dgv.Item(0, i).Value Then
                    If Not IsNumeric(ExcelWorkbook.Worksheets(1).cells(n, 5).value) Then
                        OB_Dgv.Item(2, i).Value = FormatNumber(0, -1, TriState.True, TriState.True, TriState.True)
                    Else
                        OB_Dgv.Item(2, i).Value = FormatNumber(ExcelWorkbook.Worksheets(1).cells(n, 5).value, -1, TriState.True, TriState.True, TriState.True)
                    End If
                    ' Jumping to label 75 after the first match skips the invalid-account message
                    ' and moves on to the progress update.
                    GoTo 75
                End If
            Next i
            ' Reached only when no grid row's column 0 equals the sheet's account ID. The row's
            ' amount is skipped, but the import continues.
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Row" & n & " has an invalid account and will not be included!")
75:

            ' Progress counts sheet rows, so it reaches 100% when n = LastRow. For example, with
            ' LastRow = 201 and n = 101, it shows 50%.
            OBRecordsPerc_Lbl.Text = FormatPercent(n / LastRow, 0, TriState.True, TriState.True, TriState.True)
            OBRecordsPerc_Lbl.Left = OBUploadInfo_Txt.Width - OBRecordsPerc_Lbl.Width - 5
        Next

        ' The workbook is closed unsaved once all rows are read, and UploadOpened is cleared so
        ' the handler will not close it a second time.
        ExcelWorkbook.Close(False)
        UploadOpened = False
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Calculating total for each Group. Please wait...")
        CalculateParentsTotal()
        ' Any nonzero BSCheck_Lbl text after CalculateParentsTotal counts as an unbalanced sheet.
        ' Only the zero branch enables OBSave_Btm and sets EditMode.
        If BSCheck_Lbl.Text <> 0 Then
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Import function completed. Some errors found!")
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "The Balance Sheet is not balanced! Please check the opening balances and try again.")
            OBZeroSuppression_Chx.Enabled = False
            OBExportToExcel_Btm.Enabled = False
        Else
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Import function completed successfully!")
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Balance check ok..")
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please press the Save Button To save the Opening Balance in ELLEVIO")
            OBZeroSuppression_Chx.Enabled = True
            OBExportToExcel_Btm.Enabled = True

            OBSave_Btm.Enabled = True
            EditMode = True
        End If
        ' Cancel becomes available whether or not the balance check passed.
        OBCancel_Btm.Enabled = True
        Exit Sub
' Rolls back any open transaction on Conn or Conn3, and closes the workbook if it is still open.
' It then logs Err.Description above a failure notice.
ROLLBACK:
        If Conn.State = ObjectStateEnum.adStateOpen Then
            Conn.RollbackTrans()
            Rs.Close()
            Conn.Close()
        End If
        If Conn3.State = ObjectStateEnum.adStateOpen Then
            Conn3.RollbackTrans()
        End If
        If UploadOpened Then ExcelWorkbook.Close(False)
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "The following error occured: " & Err.Description)
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Opening balance Import Failed. Please try again!")
        Console.Beep()
        ' As in PopulateOBImportFile, the message box appears only if DBConnected is True after
        ' DBCheckCommunicated.
        DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub

        End If

    End Sub

End Class
