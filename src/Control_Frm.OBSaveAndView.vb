' Handles the opening-balance page of the control form: exporting the grid to Excel, saving
' uploaded balances to the database and loading saved balances back into the grid. SaveOB checks
' the chosen month and year and flags the fiscal year row. It then zeroes that year's OB values,
' writes each grid account's amount into Movements, records the month in InitialSettings, commits,
' and finally calls CalculateBalance for each Movements row. ViewOB reads Balances for the stored
' opening year into column 2 of OB_Dgv. Progress is shown in OBRecordsPerc_Lbl; when it reads
' "100%" its TextChanged handler starts Timer3, which clears it a few ticks later.
Imports ADODB
Imports Microsoft.Office.Interop.Excel
Partial Public Class Control_Frm
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Copies the three grid columns into a fresh worksheet under bold headers in row 1, so grid row
   ''' i lands on sheet row i + 2; for example, a three-row grid fills sheet rows 2 to 4. Any error
   ''' ends in a generic message box.
   ''' </summary>
   Private Sub OBExportToExcel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBExportToExcel_Btm.Click
      On Error GoTo Err_
      Dim XLsheet As Microsoft.Office.Interop.Excel.Worksheet
      Dim Cn As New ADODB.Connection
      Dim Rs As New ADODB.Recordset

      ' After CheckExcelProccess, a still-running ExcelProcess means a workbook is added to the
      ' existing ExcelApplication; otherwise a new application instance is created first.
      CheckExcelProccess()
      If ExcelProcess.HasExited = False Then
         ExcelWorkbook = ExcelApplication.Workbooks.Add
      Else
         ExcelApplication = New Microsoft.Office.Interop.Excel.ApplicationClass
         ExcelWorkbook = ExcelApplication.Workbooks.Add
      End If

      XLsheet = ExcelWorkbook.Worksheets(1)
      Dim iCol As Integer
      Dim iRow As Integer = 2
      iCol = 1

      XLsheet.Cells(1, 1).Value = "Account ID"
      XLsheet.Cells(1, 2).Value = "Account Name"
      XLsheet.Cells(1, 3).Value = "Opening Balance"
      For ii = 1 To 3
         XLsheet.Cells(1, ii).font.bold = True
      Next

      For i = 0 To (OB_Dgv.RowCount - 1)
         XLsheet.Cells(iRow, 1).Value = OB_Dgv.Item(0, i).Value
         XLsheet.Cells(iRow, 2).Value = OB_Dgv.Item(1, i).Value
         XLsheet.Cells(iRow, 3).Value = OB_Dgv.Item(2, i).Value
         iRow = iRow + 1
      Next
      iCol = 1

      ' Columns 1 to 3 are auto-fitted only after all values are written, so widths follow the
      ' data rather than just the headers.
      For i = 1 To 3
         XLsheet.Columns(iCol).AutoFit
         iCol = iCol + 1
      Next

      ' Showing the application and giving it UserControl hands the new workbook to the user, who
      ' is left to save or close it.
      ExcelApplication.Visible = True
      ExcelApplication.UserControl = True
      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Export to Excel completed")
      ExcelApplication.Visible = True
      Exit Sub
Err_:
      MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
   End Sub

   ''' <summary>
   ''' OBRecordInterval is reset to 0 when the label reaches "100%" and grows by 100 per tick, so
   ''' the check sees 0, 100, 200, then 300: the label is cleared and the timer stopped on the
   ''' fourth tick.
   ''' </summary>
   Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
      On Error Resume Next
      If OBRecordInterval = 300 Then
         OBRecordsPerc_Lbl.Text = ""
         Timer3.Enabled = False
      End If
      OBRecordInterval = OBRecordInterval + 100
   End Sub
   ''' <summary>
   ''' Steps run in a fixed order: validate the inputs, flag the fiscal year, zero the year's OB
   ''' values, write the grid rows, update InitialSettings, commit, then recalculate balances on a
   ''' separate connection.
   ''' </summary>
   Public Sub SaveOB()
      On Error GoTo Err_
      Dim DebitCn As New ADODB.Connection
      Dim CreditCn As New ADODB.Connection
      Dim GLCn As New ADODB.Connection
      Dim FYCn As New ADODB.Connection
      Dim DebitRs As New ADODB.Recordset
      Dim CreditRs As New ADODB.Recordset
      Dim FYRs As New ADODB.Recordset
      Dim BalanceRs As New ADODB.Recordset
      Dim BalanceRowCount, DebitRowCount, CreditRowCount As Integer
      Dim OBYear As String

      ' Both combo boxes must be filled and CheckOBDate must return "Ok"; otherwise the method
      ' returns before any connection is opened.
      If OBMth_Cbx.Text <> "" And OBYear_Cbx.Text <> "" Then
         If CheckOBDate() = "Ok" Then
            OBYear = OBYear_Cbx.Text
         Else
            Exit Sub
         End If
      Else
         Exit Sub
      End If

      ' Doubling apostrophes keeps the year text a single SQL string literal.
      Dim strFY = "select * from FiscalYears where FiscalYears.FY=" & "'" & Replace(OBYear, "'", "''") & "'"
      FYCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
      FYCn.Open()
      ' The fiscal year changes stay pending in this transaction until the commit near the end, so
      ' a cancel or an error can roll them back.
      FYCn.BeginTrans()
      FYRs.Open(strFY, FYCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
      If FYRs.RecordCount > 0 Then
         FYRs.MoveFirst()
         ' A locked year needs the user's consent: Yes unlocks it and sets OB_CF to "Y"; No or
         ' Cancel logs the cancellation, clicks OBCancel_Btm, rolls back and leaves. An unlocked
         ' year only gets OB_CF set; with no matching row nothing is changed.
         If FYRs("Status").Value = "Locked" Then
            If MsgBox("The opening balance fiscal year is locked. Would you like to unlock this fiscal year and proceed with saving this upload", MsgBoxStyle.YesNoCancel, Me.Text) = MsgBoxResult.Yes Then
               FYRs("Status").Value = "Unlocked"
               FYRs("OB_CF").Value = "Y"
               FYRs.Update()
               OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Fiscal year" & OBYear & " is unlocked.")
            Else
               OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Opening balance upload upload is cancelled..")
               OBCancel_Btm.PerformClick()
               FYRs.Close()
               FYCn.RollbackTrans()
               FYCn.Close()
               Exit Sub
            End If
         Else
            FYRs("OB_CF").Value = "Y"
            FYRs.Update()
         End If
      End If

      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "ELLEVIO is preparing the GL accounts. This might take few minutes!")
      OBRecordsPerc_Lbl.Text = FormatPercent(0, 0, TriState.True, TriState.True, TriState.True)

      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Processing.....")
      OBRecordsPerc_Lbl.Text = FormatPercent(0, 0, TriState.True, TriState.True, TriState.True)
      ' The percentage label is right-aligned inside the log box with a 5-pixel margin; this is
      ' repeated after each text change because the label's width follows its text.
      OBRecordsPerc_Lbl.Left = OBUploadInfo_Txt.Width - OBRecordsPerc_Lbl.Width - 5
      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please wait...")
      Dim strBalance As String

      GLCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
      DebitCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
      DebitCn.Open()
      ' The resets below share the transaction of the row writes, so they are committed together.
      DebitCn.BeginTrans()
      strBalance = "select * from Balances where Balances.FiscalYear=" & "'" & Replace(OBYear_Cbx.Text, "'", "''") & "'"

      ' Zeroing every OB value for the year first means that an account missing from the new
      ' upload ends with 0 rather than keeping an earlier figure.
      BalanceRs.Open(strBalance, DebitCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
      If BalanceRs.RecordCount > 0 Then
         BalanceRs.MoveFirst()
         For I = 0 To BalanceRs.RecordCount - 1
            BalanceRs("OB").Value = 0
            BalanceRs.Update()
            BalanceRs.MoveNext()
         Next
      End If
      BalanceRs.Close()

      strBalance = "select * from Movements where Movements.FiscalYear=" & "'" & Replace(OBYear_Cbx.Text, "'", "''") & "'"

      BalanceRs.Open(strBalance, DebitCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
      If BalanceRs.RecordCount > 0 Then
         BalanceRs.MoveFirst()
         For I = 0 To BalanceRs.RecordCount - 1
            BalanceRs("OB").Value = 0
            BalanceRs.Update()
            BalanceRs.MoveNext()
         Next
      End If
      BalanceRs.Close()

      Dim TempStrMovements As String
      ' DebitRowCount is the last row index, so I / DebitRowCount reaches 100% on the final row;
      ' with 5 rows the label shows 0%, 25%, 50%, 75%, 100%.
      DebitRowCount = OB_Dgv.RowCount - 1
      For I = 0 To OB_Dgv.RowCount - 1
         ' Only rows whose account ID is longer than five characters and whose amount is non-zero
         ' are written; the rest keep the zero set above. An existing Movements row for that
         ' account and year is updated; otherwise a new one is added.
         If Len(OB_Dgv.Item(0, I).Value) > 5 And OB_Dgv.Item(2, I).Value <> 0 Then
            TempStrMovements = "select * from Movements where Movements.Acc_ID =" & "'" & Replace(CStr(OB_Dgv.Item(0, I).Value), "'", "''") & "' and Movements.FiscalYear=" & "'" & Replace(OBYear_Cbx.Text, "'", "''") & "'"

            DebitRs.Open(TempStrMovements, DebitCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If DebitRs.RecordCount > 0 Then
               DebitRs.MoveFirst()
               DebitRs("OB").Value = OB_Dgv.Item(2, I).Value
            Else
               DebitRs.AddNew()
               DebitRs("Acc_ID").Value = OB_Dgv.Item(0, I).Value
               DebitRs("OB").Value = OB_Dgv.Item(2, I).Value
               DebitRs("FiscalYear").Value = OBYear_Cbx.Text
            End If
            DebitRs.Update()
            DebitRs.Close()
         End If
         ' The progress label advances for every grid row, including skipped ones.
         OBRecordsPerc_Lbl.Text = FormatPercent(I / DebitRowCount, 0, TriState.True, TriState.True, TriState.True)
         OBRecordsPerc_Lbl.Left = OBUploadInfo_Txt.Width - OBRecordsPerc_Lbl.Width - 5
      Next

      Dim strInitialSettings As String
      strInitialSettings = "select * from InitialSettings"

      CreditCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
      CreditCn.Open()


      CreditCn.BeginTrans()
      ' Only the first InitialSettings row is changed. OBSet is also set on the in-memory
      ' InitialSettings, and OBFirstDay is day 1 of the month number FYMthNameToMthNo gives for
      ' the chosen month name, in the selected year.
      CreditRs.Open(strInitialSettings, CreditCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
      If CreditRs.RecordCount > 0 Then
         CreditRs.MoveFirst()
         CreditRs("OBMth").Value = OBMth_Cbx.Text
         CreditRs("OBSet").Value = True
         InitialSettings.OBSet = True
         CreditRs("OBFirstDay").Value = DateSerial(OBYear_Cbx.Text, InitialSettings.FYMthNameToMthNo(OBMth_Cbx.Text), 1)
         CreditRs.Update()
      End If
      CreditRs.Close()

      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Accounts are ready..")

      ' Once saved, the upload inputs are locked and only Edit and Export to Excel remain enabled.
      OBUpload_Btm.Enabled = False
      UploadFile_Btm.Enabled = False
      OBSave_Btm.Enabled = False
      OBCancel_Btm.Enabled = False
      OBMth_Cbx.Enabled = False
      OBYear_Cbx.Enabled = False
      OBUploadFile_Btm.Enabled = False
      OBBrowse_Btm.Enabled = False
      OBUpload_Btm.Enabled = False
      OBEdit_Btm.Enabled = True
      OBExportToExcel_Btm.Enabled = True
      EditMode = False

      ' Each connection runs its own transaction, committed here in the order movements,
      ' settings, fiscal year. A connection that is already closed is skipped, both here and in
      ' Err_.
      If DebitCn.State = ObjectStateEnum.adStateOpen Then
         DebitCn.CommitTrans()
         DebitCn.Close()
      End If

      If CreditCn.State = ObjectStateEnum.adStateOpen Then
         CreditCn.CommitTrans()
         CreditCn.Close()
      End If

      If FYCn.State = ObjectStateEnum.adStateOpen Then
         FYCn.CommitTrans()
         FYCn.Close()
      End If

      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Saving opening balances")
      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please wait...")
      ' Setting the label to "100%" fires its TextChanged handler, which arms Timer3 to clear it
      ' later.
      OBRecordsPerc_Lbl.Text = FormatPercent(1, 0, TriState.True, TriState.True, TriState.True)

      ' The per-account recalculation runs only after the commits above. It uses GLCn, which is
      ' opened here.
      GLCn.Open()
      strBalance = "select * from Movements where Movements.FiscalYear=" & "'" & Replace(OBYear_Cbx.Text, "'", "''") & "'"

      BalanceRs.Open(strBalance, GLCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
      If BalanceRs.RecordCount > 0 Then
         BalanceRs.MoveFirst()
         For I = 0 To BalanceRs.RecordCount - 1
            ' CalculateBalance runs once for each Movements row of the year, receiving that row's
            ' account ID; the progress ratio uses the last record index as its denominator.
            CalculateBalance(OBYear_Cbx.Text, BalanceRs("Acc_ID").Value)
            OBRecordsPerc_Lbl.Text = FormatPercent((I / (BalanceRs.RecordCount - 1)), 0, TriState.True, TriState.True, TriState.True)
            OBRecordsPerc_Lbl.Left = OBUploadInfo_Txt.Width - OBRecordsPerc_Lbl.Width - 5
            BalanceRs.Update()
            BalanceRs.MoveNext()
         Next
      End If
      BalanceRs.Close()
      GLCn.Close()
      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Opening balances are saved successfully!")

      Exit Sub
' Cleanup closes whatever is still open and rolls back any connection that has not yet been
' committed and closed. After logging, DBCheckCommunicated runs, and the message box appears only
' if DBConnected is still True.
Err_:
      If BalanceRs.State = ObjectStateEnum.adStateOpen Then
         BalanceRs.Close()
      End If

      If GLCn.State = ObjectStateEnum.adStateOpen Then
         GLCn.Close()
      End If

      If DebitCn.State = ObjectStateEnum.adStateOpen Then
         DebitCn.RollbackTrans()
         DebitCn.Close()
      End If

      If CreditCn.State = ObjectStateEnum.adStateOpen Then
         CreditCn.RollbackTrans()
         CreditCn.Close()
      End If

      If FYCn.State = ObjectStateEnum.adStateOpen Then
         FYCn.RollbackTrans()
         FYCn.Close()
      End If

      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Error coccured. Opening balances could not be Saved!")
      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please contact Support for possible solutions for this issue..")

      DBCheckCommunicated()
      If DBConnected = True Then
         MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
      End If
   End Sub
   ''' <summary>
   ''' Loads stored opening balances into the grid; it does nothing unless DBConnected is True, in
   ''' which case InitialSettings is refreshed first so OBYear is current.
   ''' </summary>
   Public Sub ViewOB()
      On Error GoTo Err_
      Dim strGL As String
      Dim strInitialSettings As String

      If DBConnected = True Then
         InitialSettings.GetInitialSettings()
      Else
         Exit Sub
      End If
      Dim GLCn As New ADODB.Connection
      Dim FYCn As New ADODB.Connection
      Dim GLRs As New ADODB.Recordset
      Dim FYRs As New ADODB.Recordset
      strGL = "select * from Balances where Balances.FiscalYear=" & "'" & Replace(InitialSettings.OBYear, "'", "''") & "'"

      GLCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
      GLCn.Open()

      GLRs.Open(strGL, GLCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
      ' For each grid row the Balances rows are scanned from the start, which costs grid rows
      ' times records. The first match with a non-null OB writes its formatted value and jumps to
      ' NextRecord; no match writes a formatted 0. Once all rows are filled, CalculateParentsTotal
      ' runs. If the year has no Balances rows, the upload controls are enabled instead so a first
      ' upload can be made.
      If GLRs.RecordCount > 0 Then
         For I = 0 To OB_Dgv.RowCount - 1
            GLRs.MoveFirst()
            For j = 0 To GLRs.RecordCount - 1
               If IsDBNull(GLRs("OB").Value) = False Then
                  If OB_Dgv.Item(0, I).Value = GLRs("Acc_ID").Value Then
                     OB_Dgv.Item(2, I).Value = FormatNumber(GLRs("OB").Value, -1, TriState.True, TriState.True, TriState.True)
                     GoTo NextRecord
                  End If
               End If
               GLRs.MoveNext()
            Next
            OB_Dgv.Item(2, I).Value = FormatNumber(0, -1, TriState.True, TriState.True, TriState.True)
NextRecord:

         Next
         CalculateParentsTotal()
      Else
         OBUploadFile_Btm.Enabled = True
         OBMth_Cbx.Enabled = True
         OBYear_Cbx.Enabled = True
         OBUploadPath_Txt.Enabled = True
         OBBrowse_Btm.Enabled = True
         OBUpload_Btm.Enabled = True
         OBEdit_Btm.Enabled = True
         OBExportToExcel_Btm.Enabled = True
      End If
      GLRs.Close()
      GLCn.Close()

      strInitialSettings = "select * from InitialSettings"

      FYCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
      FYCn.Open()

      FYRs.Open(strInitialSettings, FYCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
      If FYRs.RecordCount > 0 Then
         FYRs.MoveFirst()

         ' Everything below runs only once OBMth has been stored. With no stored OBYear,
         ' FirstYear_Cbx offers the previous, current and next calendar year around today and
         ' selects the current one; for a current year Y the items are Y - 1, Y, Y + 1.
         If IsDBNull(FYRs("OBMth").Value) = False Then
            OBMth_Cbx.Text = FYRs("OBMth").Value
            Dim CurrFYInt As Integer
            Dim NextFY As Integer
            Dim PrevFY As Integer
            CurrFYInt = Year(Today.Date)
            NextFY = CurrFYInt + 1
            PrevFY = CurrFYInt - 1
            If InitialSettings.OBYear <> "" Then
               FirstYear_Cbx.Items.Add(InitialSettings.OBYear)
               FirstYear_Cbx.Text = InitialSettings.OBYear
            Else
               FirstYear_Cbx.Items.Add(PrevFY)
               FirstYear_Cbx.Items.Add(CurrFYInt)
               FirstYear_Cbx.Items.Add(NextFY)
               FirstYear_Cbx.Text = CurrFYInt
            End If

            OBYear_Cbx.Text = FYRs("OByear").Value
         End If

      End If
      FYRs.Close()
      FYCn.Close()

      Exit Sub
' Each object is closed only if it exists and is still open, so an error at any step can be
' cleaned up before the message box.
Err_:
      If GLRs IsNot Nothing AndAlso GLRs.State = ObjectStateEnum.adStateOpen Then
         GLRs.Close()
      End If
      If GLCn IsNot Nothing AndAlso GLCn.State = ObjectStateEnum.adStateOpen Then
         GLCn.Close()
      End If
      If FYRs IsNot Nothing AndAlso FYRs.State = ObjectStateEnum.adStateOpen Then
         FYRs.Close()
      End If
      If FYCn IsNot Nothing AndAlso FYCn.State = ObjectStateEnum.adStateOpen Then
         FYCn.Close()
      End If
      MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
   End Sub
   ''' <summary>
   ''' Only the exact text "100%" restarts the countdown that Timer3 uses to clear the label.
   ''' </summary>
   Private Sub OBRecordsPerc_Lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBRecordsPerc_Lbl.TextChanged
      On Error Resume Next
      If OBRecordsPerc_Lbl.Text = "100%" Then
         OBRecordInterval = 0
         Timer3.Enabled = True
      End If
   End Sub

   ''' <summary>
   ''' Edit re-enables the upload inputs and disables Export to Excel; Edit itself is enabled and
   ''' then disabled again at the end, so it ends up disabled until the next save.
   ''' </summary>
   Private Sub OBEdit_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBEdit_Btm.Click
      On Error Resume Next
      OBUploadFile_Btm.Enabled = True
      OBMth_Cbx.Enabled = True
      OBYear_Cbx.Enabled = True
      OBUploadPath_Txt.Enabled = True
      OBBrowse_Btm.Enabled = True
      OBUpload_Btm.Enabled = True
      OBCancel_Btm.Enabled = True
      OBEdit_Btm.Enabled = True
      OBExportToExcel_Btm.Enabled = False
      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Enterred Edit Mode...")
      OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please press the Browse button to locate the new Upload file!")
      OBEdit_Btm.Enabled = False

   End Sub

   ''' <summary>
   ''' Each panel's VisibleChanged handler writes the same path both to Main_Frm's caption box and
   ''' to FormTxt, and only when the panel becomes visible.
   ''' </summary>
   Private Sub InitialSetup_Pnl_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InitialSetup_Pnl.VisibleChanged
      On Error Resume Next
      If InitialSetup_Pnl.Visible = True Then
         Main_Frm.FormTxt.Text = "Control\Initial Setup"
         FormTxt = "Control\Initial Setup"
      End If
   End Sub

   Private Sub Tools_Pnl_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tools_Pnl.VisibleChanged
      On Error Resume Next
      If Tools_Pnl.Visible = True Then
         Main_Frm.FormTxt.Text = "Control\Tools"
         FormTxt = "Control\Tools"
      End If
   End Sub

   Private Sub Accounts_Pnl_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Accounts_Pnl.VisibleChanged
      On Error Resume Next
      If Accounts_Pnl.Visible = True Then
         Main_Frm.FormTxt.Text = "Control\Tools\Chart Of Accounts"
         FormTxt = "Control\Tools\Chart Of Accounts"
      End If
   End Sub

    Private Sub Imports_Pnl_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Imports_Pnl.VisibleChanged
        On Error Resume Next
        If Imports_Pnl.Visible = True Then
            Main_Frm.FormTxt.Text = "Control\Initial Setup\Imports"
            FormTxt = "Control\Initial Setup\Imports"
        End If
    End Sub

   ''' <summary>
   ''' Remembers Main_Frm's caption at the moment the first panel becomes visible, storing it in
   ''' ControlFrmBeforePnl.
   ''' </summary>
   Private Sub First_Pnl_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles First_Pnl.VisibleChanged
      If First_Pnl.Visible = True Then
         ControlFrmBeforePnl = Main_Frm.FormTxt.Text
      End If
   End Sub
End Class
