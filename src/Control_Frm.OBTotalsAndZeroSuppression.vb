' Loads opening balances for the chart of accounts from an uploaded Excel sheet into OB_Dgv, or
' shows the stored ones when InitialSettings.OBMth is set. It then rolls account values up into
' group totals and checks that assets equal liabilities plus equity. OBZeroSuppressionRefresh
' reads the file and calls CalculateParentsTotal, whose result in BSCheck_Lbl decides whether zero
' suppression and export are enabled. BSCheck_Lbl's text also sets its colours. Column 0 of the
' grid holds the account ID and column 2 holds the formatted balance, which every method here
' reads back as text.
Imports System.Math
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    Public Sub OBZeroSuppressionRefresh()
        On Error GoTo ErrorTrap
        Dim LastRow As Integer
        Dim row As Integer
        Dim dbconn As New ADODB.Connection
        Dim dbrs As New ADODB.Recordset
        Dim dbconn2 As New ADODB.Connection
        Dim dbrs2 As New ADODB.Recordset
        Dim dbconn3 As New ADODB.Connection
        Dim dbrs3 As New ADODB.Recordset
        Dim dbconn4 As New ADODB.Connection
        Dim dbrs4 As New ADODB.Recordset
        Dim dbconn5 As New ADODB.Connection
        Dim dbrs5 As New ADODB.Recordset
        Dim OB_Cmnd As New ADODB.Command
        ' The grid is rebuilt first, so unchecking zero suppression brings back the rows that
        ' suppression removed.
        Populate_OB_Dgv()
        ' An empty OBMth means the balances come from the upload file; otherwise the stored
        ' balances are shown through ViewOB.
        If InitialSettings.OBMth = "" Then
            Dim Path As String
            If OBUploadPath_Txt.Text <> "" Then
                Path = OBUploadPath_Txt.Text
            Else
                ' Messages are inserted at index 0 throughout, so the newest one appears at the
                ' top of the info box.
                OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Please press on the Browse button and select the upload file")
                Console.Beep()
                OBBrowse_Btm.Focus()
                Exit Sub
            End If
            If FileIO.FileSystem.FileExists(Path) = False Then
                OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Please enter a valid path for the upload file")
                Console.Beep()
                Exit Sub
            End If
            ' A running Excel process is reused; if it has exited, a new Excel application is
            ' created. Workbooks.Add with a path creates a new workbook based on that file.
            CheckExcelProccess()
            If ExcelProcess.HasExited = False Then
                ExcelWorkbook = ExcelApplication.Workbooks.Add(Path)
            Else
                ExcelApplication = New Excel.ApplicationClass
                ExcelWorkbook = ExcelApplication.Workbooks.Add(Path)
            End If
            ' Column 2 is blanked first, so an account that has no matching sheet row keeps a
            ' blank balance rather than an old one.
            For row = 0 To OB_Dgv.RowCount - 1
                OB_Dgv.Item(2, row).Value = ""
            Next
            BSCheck_Lbl.Text = ""
            OBRecordInterval = 0
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Refreshing Accounts..")
            ' The scan stops at the first row whose column A is blank. For example, IDs in rows 2
            ' to 151 with row 152 empty give LastRow 151. If no blank is found by row 10000,
            ' LastRow stays 0 and no balances are imported.
            For row = 2 To 10000
                ' A non-numeric ID is allowed only when column E is zero or empty, so a text row
                ' with 0 in column E is skipped rather than aborting the import.
                If (IsNumeric(ExcelWorkbook.Worksheets(1).cells(row, 1).value) = False) And (ExcelWorkbook.Worksheets(1).cells(row, 5).value <> 0) Then
                    OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Some Accounts ID are missing from the file. Please do not change any values in the columns other than the Opening Balance column!" & vbCrLf)
                    OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Import function aborted!" & vbCrLf)
                    Console.Beep()
                    Exit Sub
                ElseIf IsNumeric(ExcelWorkbook.Worksheets(1).cells(row, 1).value) = False Then
                    If ExcelWorkbook.Worksheets(1).cells(row, 1).value = "" Then
                        LastRow = row - 1
                        Exit For
                    End If
                End If
            Next
50:
            ' Each sheet row is matched against the grid rows by comparing column A with the
            ' grid's column 0. Exit For stops at the first match, so only one grid row is filled
            ' per sheet row.
            For row = 2 To LastRow
                For OB_DgvRow = 0 To OB_Dgv.RowCount - 1
                    If ExcelWorkbook.Worksheets(1).cells(row, 1).value = OB_Dgv.Item(0, OB_DgvRow).Value Then
                        If IsNumeric(ExcelWorkbook.Worksheets(1).cells(row, 5).value) = False Then
                            ' A non-numeric balance is stored as a formatted zero. Negative
                            ' numbers show in parentheses, for example -1250 becomes "(1,250.00)".
                            OB_Dgv.Item(2, OB_DgvRow).Value = FormatNumber(0, , TriState.True, TriState.True, TriState.True)
                        Else
                            OB_Dgv.Item(2, OB_DgvRow).Value = FormatNumber(ExcelWorkbook.Worksheets(1).cells(row, 5).value, , TriState.True, TriState.True, TriState.True)
                        End If
                        Exit For
                    End If
                Next
75:
                ' Progress is row over LastRow, so row 76 of 151 shows "50%". The label is then
                ' moved so its right edge sits 5 pixels short of the info box's width.
                OBRecordsPerc_Lbl.Text = FormatPercent(row / LastRow, 0, TriState.True, TriState.True, TriState.True)
                OBRecordsPerc_Lbl.Left = OBUploadInfo_Txt.Width - OBRecordsPerc_Lbl.Width - 5
            Next
            CalculateParentsTotal()
            ' Only an exact "0.00" counts as balanced. A difference of -15 shows as "(15.00)" and
            ' disables suppression and export.
            If BSCheck_Lbl.Text <> "0.00" Then
                OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "The Balance Sheet is not balanced! Please check the opening balances and try again.")
                OBZeroSuppression_Chx.Enabled = False
                OBExportToExcel_Btm.Enabled = False
                Exit Sub
            Else
                OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Zero Suppresion Off")
                OBZeroSuppression_Chx.Enabled = True
                OBExportToExcel_Btm.Enabled = True
                Exit Sub
            End If
        Else
            ViewOB()
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Zero Suppresion Off")
            Exit Sub
        End If
' Reached only on error, because every normal path exits before this label. A rollback happens
' only when the connection is open.
ErrorTrap:
        If dbconn.State = ObjectStateEnum.adStateOpen Then
            dbconn.RollbackTrans()
            dbrs.Close()
            dbconn.Close()
        End If
        ' The fifth connection is rolled back when it is open, with no recordset to close.
        If dbconn5.State = ObjectStateEnum.adStateOpen Then dbconn5.RollbackTrans()
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & Err.Description)
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Operation Failed. Please try again!")
        Console.Beep()
        ' The error message box appears only when DBConnected is True after DBCheckCommunicated
        ' has run.
        DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' Fills in the group rows in two passes over the COA table, LevelA=1 and then LevelA=0, and
    ''' writes the net figure into account 3010001 between them. It then puts Assets minus
    ''' Liabilities minus Equity into BSCheck_Lbl.
    ''' </summary>
    Public Sub CalculateParentsTotal()
        ' Any failing statement jumps to ErrorTrap, so totals are never shown from partial data.
        On Error GoTo ErrorTrap
        Dim dbconn As New ADODB.Connection
        Dim dbconn2 As New ADODB.Connection
        Dim dbrs As New ADODB.Recordset
        Dim dbrs2 As New ADODB.Recordset
        Dim strSql As String
        Dim row As Integer
        Dim rowA As Integer
        Dim GroupTotal As Decimal
        Dim Assets As Decimal
        Dim Liabilities As Decimal
        Dim Equity As Decimal
        Dim Difference As Decimal
        Dim Revenues As Decimal
        Dim Expenses As Decimal
        Dim Losses As Decimal
        Dim Gains As Decimal
        Dim NetProfitLoss As Decimal
        For row = 0 To OB_Dgv.RowCount - 1

            ' Single quotes in the ID are doubled so the ID stays inside the SQL string literal.
            strSql = "select * from COA where COA.Acc_ID ='" & Replace(OB_Dgv.Item(0, row).Value & "", "'", "''") & "' and COA.LevelA=1"
            ' One connection is opened and closed for every grid row, and it is closed again
            ' before the next row reuses it.
            dbconn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            dbconn.Open()
            dbrs.Open(strSql, dbconn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' The static cursor makes RecordCount a real count, so an ID that is not in COA at
            ' this level is skipped.
            If dbrs.RecordCount > 0 Then
                dbrs.MoveFirst()
                If dbrs.Fields("Type").Value = "Group" Then
                    GroupTotal = 0.0

                    ' Only rows below the group row are scanned, so a group's children must come
                    ' after it in the grid.
                    For rowA = row + 1 To OB_Dgv.RowCount - 1
                        If IsNumeric(OB_Dgv.Item(2, rowA).Value) = True Then
                            ' InStr returning 1 means the row's ID starts with the group ID. For
                            ' example, group "101" collects "10101" and "10102", including any
                            ' subgroup rows that have that prefix.
                            If InStr(OB_Dgv.Item(0, rowA).Value, dbrs.Fields("Acc_ID").Value) = 1 Then
                                ' Every non-blank value is added, so "0.00" adds nothing while
                                ' "1,250.00" and "(1,250.00)" do.
                                If Len(OB_Dgv.Item(2, rowA).Value) > 0 Then
                                    GroupTotal = GroupTotal + CDec(OB_Dgv.Item(2, rowA).Value)
                                End If
                            End If
                        End If
                    Next
                    OB_Dgv.Item(2, row).Value = FormatNumber(GroupTotal, , TriState.True, TriState.True, TriState.True)
                End If
            End If
            dbrs.Close()
            dbconn.Close()
        Next
        For row = 0 To OB_Dgv.RowCount - 1
            ' Only the top-level rows "5", "4", "6" and "7" feed the net figure. An ID that is
            ' absent leaves its variable at zero.
            If OB_Dgv.Item(0, row).Value = "5" Then
                Revenues = OB_Dgv.Item(2, row).Value
            ElseIf OB_Dgv.Item(0, row).Value = "4" Then
                Expenses = OB_Dgv.Item(2, row).Value
            ElseIf OB_Dgv.Item(0, row).Value = "6" Then
                Losses = OB_Dgv.Item(2, row).Value
            ElseIf OB_Dgv.Item(0, row).Value = "7" Then
                Gains = OB_Dgv.Item(2, row).Value
            End If
        Next
        ' For example, Revenues 50,000, Expenses 30,000, Losses 2,000 and Gains 1,000 give 17,000.
        NetProfitLoss = Revenues - Expenses - Losses - Gains
        For row = 0 To OB_Dgv.RowCount - 1
            ' This is written before the LevelA=0 pass, so any group there whose ID is a prefix of
            ' "3010001" includes the net figure.
            If OB_Dgv.Item(0, row).Value = "3010001" Then
                OB_Dgv.Item(2, row).Value = FormatNumber(NetProfitLoss, , TriState.True, TriState.True, TriState.True)
            End If
        Next
        ' This second pass repeats the roll-up for LevelA=0 groups, using totals that include the
        ' values written above.
        For row = 0 To OB_Dgv.RowCount - 1

            strSql = "select * from COA where COA.Acc_ID ='" & Replace(OB_Dgv.Item(0, row).Value & "", "'", "''") & "' and COA.LevelA=0"
            dbconn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            dbconn.Open()
            dbrs.Open(strSql, dbconn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If dbrs.RecordCount > 0 Then
                dbrs.MoveFirst()
                If dbrs.Fields("Type").Value = "Group" Then
                    GroupTotal = 0.0

                    For rowA = row + 1 To OB_Dgv.RowCount - 1
                        If IsNumeric(OB_Dgv.Item(2, rowA).Value) = True Then
                            If InStr(OB_Dgv.Item(0, rowA).Value, dbrs.Fields("Acc_ID").Value) = 1 Then
                                If Len(OB_Dgv.Item(2, rowA).Value) > 0 Then
                                    GroupTotal = GroupTotal + CDec(OB_Dgv.Item(2, rowA).Value)
                                End If
                            End If
                        End If
                    Next
                    OB_Dgv.Item(2, row).Value = FormatNumber(GroupTotal, , TriState.True, TriState.True, TriState.True)
                End If
            End If
            dbrs.Close()
            dbconn.Close()
        Next
        For row = 0 To OB_Dgv.RowCount - 1
            If OB_Dgv.Item(0, row).Value = "1" Then
                Assets = OB_Dgv.Item(2, row).Value
            ElseIf OB_Dgv.Item(0, row).Value = "2" Then
                Liabilities = OB_Dgv.Item(2, row).Value
            ElseIf OB_Dgv.Item(0, row).Value = "3" Then
                Equity = OB_Dgv.Item(2, row).Value
            End If
        Next
        ' For example, Assets 10,000, Liabilities 4,000 and Equity 6,000 give 0, which shows as
        ' "0.00".
        Difference = Assets - Liabilities - Equity
        BSCheck_Lbl.Text = FormatNumber(Difference, , TriState.True, TriState.True, TriState.True)
        Exit Sub
ErrorTrap:
        If dbrs.State = ObjectStateEnum.adStateOpen Then dbrs.Close()
        If dbconn.State = ObjectStateEnum.adStateOpen Then dbconn.Close()
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & Err.Description)
        OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Operation Failed. Please try again!")
        ' The totals are incomplete, so the balance check is cleared and cannot read "0.00".
        BSCheck_Lbl.Text = ""
        Console.Beep()
        DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub
    ''' <summary>
    ''' With a month set, reloads the stored balances and returns the controls to view mode.
    ''' Otherwise it clears the grid and resets the year and month to their first items. On Error
    ''' Resume Next means a failing step is skipped and the remaining steps still run.
    ''' </summary>
    Public Sub OBCancel()
        On Error Resume Next
        If InitialSettings.OBMth <> "" Then
            Populate_OB_Dgv()
            ViewOB()
            OBEdit_Btm.Enabled = True
            OBExportToExcel_Btm.Enabled = True
            OBUploadPath_Txt.Text = ""
            BSCheck_Lbl.Text = ""
            OBUpload_Btm.Enabled = False
            UploadFile_Btm.Enabled = False
            OBUploadFile_Btm.Enabled = False
            OBCancel_Btm.Enabled = False
            OBBrowse_Btm.Enabled = False
            OBMth_Cbx.Enabled = False
            OBYear_Cbx.Enabled = False
            OBRecordsPerc_Lbl.Text = ""
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Canceled..")
        Else
            Populate_OB_Dgv()
            OBExportToExcel_Btm.Enabled = False
            OBZeroSuppression_Chx.Enabled = False
            OBCancel_Btm.Enabled = False
            OBSave_Btm.Enabled = False
            OBUploadPath_Txt.Text = ""
            BSCheck_Lbl.Text = ""
            OBRecordsPerc_Lbl.Text = ""
            OBYear_Cbx.Text = OBYear_Cbx.Items(0).ToString
            OBMth_Cbx.Text = OBMth_Cbx.Items(0).ToString
            OBUploadFile_Btm.Focus()
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Reset..")
        End If
        ' Both branches leave edit mode off.
        EditMode = False
    End Sub

    Private Sub BSCheck_Lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSCheck_Lbl.TextChanged
        On Error Resume Next
        ' Any text other than "0.00", including "(15.00)", turns the label red.
        If BSCheck_Lbl.Text <> "0.00" Then
            BSCheck_Lbl.BackColor = Color.Red
            BSCheck_Lbl.ForeColor = Color.White
        Else
            BSCheck_Lbl.BackColor = Color.LimeGreen
            BSCheck_Lbl.ForeColor = Color.Black
        End If
        ' This runs after the red and green check, so an empty label, as set on error or cancel,
        ' is shown white instead of red.
        If BSCheck_Lbl.Text = "" Then
            BSCheck_Lbl.BackColor = Color.White
            BSCheck_Lbl.ForeColor = Color.Black
        End If
    End Sub

    Private Sub OBZeroSuppression_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBZeroSuppression_Chx.CheckedChanged
        On Error Resume Next
        If OBZeroSuppression_Chx.Checked = True Then
            ' The loop walks backwards so removing a row does not shift the rows still to be
            ' visited.
            For row = OB_Dgv.RowCount - 1 To 0 Step -1
                ' Len > 1 skips blank cells, so "0.00" is removed while "" and a bare "0" stay.
                ' The string is compared numerically with 0.
                If Len(OB_Dgv.Item(2, row).Value) > 1 And OB_Dgv.Item(2, row).Value = 0 Then
                    OB_Dgv.Rows.RemoveAt(row)
                End If
            Next
            OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Zero Suppresion On")
        Else
            ' Unchecking rebuilds the grid and its balances through the full refresh, instead of
            ' restoring the removed rows.
            OBZeroSuppressionRefresh()
        End If
    End Sub
End Class
