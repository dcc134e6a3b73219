' Handles the customer side of the form. When customer inputs lose focus, their labels get their
' normal styling back. Customer accounts and their detail records can be exported to a new Excel
' workbook. The main body can switch between the chart-of-accounts, customer-import and
' fiscal-year-settings panels. The export reads customer accounts from the COA table over one Jet
' connection; for each account it opens a second connection to fetch the matching
' Customers_Details row, writing both to one worksheet row. The panel switches share the
' form-level flags EditMode, CreateMode and DBConnected, and most handlers run under On Error
' Resume Next, so a failing step is skipped and later steps still run.
Imports ADODB
Imports ELLEVIO.Control_Frm
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Data.OleDb

Partial Public Class Control_Frm

    ''' <summary>
    ''' Shared LostFocus handler for ten customer inputs. It picks the branch by comparing the
    ''' sender's Name string, so a control whose name no longer matches one of these literals falls
    ''' through every branch and its label keeps whatever styling it had. Only inputs that are not
    ''' ReadOnly get their label reset to a dark grey background, regular font and white text.
    ''' </summary>
    Private Sub CustAccount_Txt_LostFocus(sender As System.Object, e As System.EventArgs) Handles CustAccount_Txt.LostFocus, CustAccDesc_Txt.LostFocus, CustCompanyName_Txt.LostFocus, CustCountry_Txt.LostFocus, CustZipCode_Txt.LostFocus, CustCity_Txt.LostFocus, CustStreet_Txt.LostFocus, CustomerID_Txt.LostFocus, CustFaxNo_Mdt.LostFocus, CustPhoneNo_Mdt.LostFocus
        On Error Resume Next
        Dim Ctrl As Control = sender
        ' Static, so the font is built on the first focus change and the same instance is reused
        ' by every later call of this handler.
        Static ctrlFont As Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

        If Ctrl.Name = "CustAccount_Txt" Then
            If Not CustAccount_Txt.ReadOnly Then
                CustAccount_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustAccount_Lbl.Font = ctrlFont
                CustAccount_Lbl.ForeColor = Color.White

            End If
        ElseIf Ctrl.Name = "CustAccDesc_Txt" Then
            If Not CustAccDesc_Txt.ReadOnly Then
                CustAccDesc_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustAccDesc_Lbl.Font = ctrlFont
                CustAccDesc_Lbl.ForeColor = Color.White
            End If
        ElseIf Ctrl.Name = "CustomerID_Txt" Then
            If Not CustomerID_Txt.ReadOnly Then
                CustomerID_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustomerID_Lbl.Font = ctrlFont
                CustomerID_Lbl.ForeColor = Color.White
            End If
        ElseIf Ctrl.Name = "CustCompanyName_Txt" Then
            If Not CustCompanyName_Txt.ReadOnly Then
                CustCompanyName_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustCompanyName_Lbl.Font = ctrlFont
                CustCompanyName_Lbl.ForeColor = Color.White
            End If
        ElseIf Ctrl.Name = "CustStreet_Txt" Then
            If Not CustStreet_Txt.ReadOnly Then
                CustStreet_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustStreet_Lbl.Font = ctrlFont
                CustStreet_Lbl.ForeColor = Color.White
                ' Each address and contact field (street, city, zip, country, phone, fax) also
                ' resets the shared CustAddress_Lbl, so leaving any one of them restores that
                ' group label as well as its own.
                CustAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustAddress_Lbl.Font = ctrlFont
                CustAddress_Lbl.ForeColor = Color.White
            End If
        ElseIf Ctrl.Name = "CustCity_Txt" Then
            If Not CustCity_Txt.ReadOnly Then
                CustCity_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustCity_Lbl.Font = ctrlFont
                CustCity_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustAddress_Lbl.Font = ctrlFont
                CustAddress_Lbl.ForeColor = Color.White
            End If
        ElseIf Ctrl.Name = "CustZipCode_Txt" Then
            If Not CustZipCode_Txt.ReadOnly Then
                CustZipCode_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustZipCode_Lbl.Font = ctrlFont
                CustZipCode_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustAddress_Lbl.Font = ctrlFont
                CustAddress_Lbl.ForeColor = Color.White
            End If
        ElseIf Ctrl.Name = "CustCountry_Txt" Then
            If Not CustCountry_Txt.ReadOnly Then
                CustCountry_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustCountry_Lbl.Font = ctrlFont
                CustCountry_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustAddress_Lbl.Font = ctrlFont
                CustAddress_Lbl.ForeColor = Color.White
            End If
        ElseIf Ctrl.Name = "CustPhoneNo_Mdt" Then
            If Not CustPhoneNo_Mdt.ReadOnly Then
                CustPhoneNo_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustPhoneNo_Lbl.Font = ctrlFont
                CustPhoneNo_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustAddress_Lbl.Font = ctrlFont
                CustAddress_Lbl.ForeColor = Color.White
            End If
        ElseIf Ctrl.Name = "CustFaxNo_Mdt" Then
            If Not CustFaxNo_Mdt.ReadOnly Then
                CustFaxNo_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustFaxNo_Lbl.Font = ctrlFont
                CustFaxNo_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
                CustAddress_Lbl.Font = ctrlFont
                CustAddress_Lbl.ForeColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the text inputs, the two combo boxes have no ReadOnly check, so their labels are
    ''' reset every time they lose focus.
    ''' </summary>
    Private Sub CustParent_Cbx_LostFocus(sender As System.Object, e As System.EventArgs) Handles CustParent_Cbx.LostFocus, CustType_Cbx.LostFocus
        On Error Resume Next
        Dim Ctrl As Control = sender
        Static ctrlFont As Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

        If Ctrl.Name = "CustType_Cbx" Then
            CustType_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CustType_Lbl.Font = ctrlFont
            CustType_Lbl.ForeColor = Color.White
        ElseIf Ctrl.Name = "CustParent_Cbx" Then
            CustParent_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CustParent_Lbl.Font = ctrlFont
            CustParent_Lbl.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Builds the customer export sheet. Row 1 holds headers and data starts at row 2, one row per
    ''' customer account. Columns 1 to 5 come from COA and columns 6 to 11 from Customers_Details;
    ''' when an account has no detail row, columns 6 to 11 stay blank for that row.
    ''' </summary>
    Private Sub AccCustExportToExcel_Btm_Click(sender As System.Object, e As System.EventArgs) Handles AccCustExportToExcel_Btm.Click
        Dim ExcelWrkSht As Excel.Worksheet
        Dim ADOConnect As ADODB.Connection
        Dim ADOConnect1 As ADODB.Connection
        Dim ADOQuery As ADODB.Connection
        Dim AcctsRS As ADODB.Recordset
        Dim AcctsRS1 As ADODB.Recordset
        Dim CustDetRS As ADODB.Recordset

        Dim SQLQuery, LastRow As String
        Dim SQLQuery1 As String
        Dim ColumnCount, RowCount, i, G As Integer
        Dim j As Integer
        Try
            ADOConnect = New ADODB.Connection
            ADOConnect1 = New ADODB.Connection
            ADOQuery = New ADODB.Connection
            AcctsRS = New ADODB.Recordset
            AcctsRS1 = New ADODB.Recordset
            CustDetRS = New ADODB.Recordset
            ' Reuses the Excel instance held by ExcelSubs while its process is still running,
            ' otherwise starts a new Application; in both cases a fresh workbook is added so
            ' existing workbooks are left alone.
            ExcelSubs.CheckExcelProccess()
            If Not ExcelSubs.ExcelProcess.HasExited Then
                ExcelSubs.ExcelWorkbook = ExcelSubs.ExcelApplication.Workbooks.Add
            Else
                ExcelSubs.ExcelApplication = New Excel.Application
                ExcelSubs.ExcelWorkbook = ExcelSubs.ExcelApplication.Workbooks.Add
            End If
            ExcelWrkSht = ExcelSubs.ExcelWorkbook.Worksheets(1)
            RowCount = 2
            ColumnCount = 1
            ExcelWrkSht.Cells(1, 1).Value = "Account ID"
            ExcelWrkSht.Cells(1, 2).Value = "Account Name"
            ExcelWrkSht.Cells(1, 3).Value = "Description"
            ExcelWrkSht.Cells(1, 4).Value = "Group"
            ExcelWrkSht.Cells(1, 5).Value = "Date Created"

            ExcelWrkSht.Cells(1, 6).Value = "Customer ID"
            ExcelWrkSht.Cells(1, 7).Value = "Company Name"
            ExcelWrkSht.Cells(1, 8).Value = "Address: Street"
            ExcelWrkSht.Cells(1, 9).Value = "City"
            ExcelWrkSht.Cells(1, 10).Value = "Zip/Postal Code"
            ExcelWrkSht.Cells(1, 11).Value = "Country"

            ' G starts at 0, the Integer default, so this loop bolds row 1 from column 1 through
            ' column 13.
            For j = 0 To 12
                G = G + 1
                ExcelWrkSht.Cells(1, G).font.Bold = True
            Next
            ' Rows come back sorted by Level, then Level1, Level2 and Level3, and the sheet keeps
            ' that order because RowCount only ever increases.
            SQLQuery = "select * from COA where COA.Tag='Customer' and COA.Type='Account' Order by COA.Level, COA.Level1, COA.Level2, COA.Level3 "
            ADOConnect.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            ADOConnect.Open()
            ' A static cursor gives a real RecordCount, which the loop below depends on; a
            ' forward-only cursor would report -1 and write no rows.
            AcctsRS.Open(SQLQuery, ADOConnect, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If AcctsRS.RecordCount > 0 Then
                AcctsRS.MoveFirst()
                For i = 0 To AcctsRS.RecordCount - 1
                    ExcelWrkSht.Cells(RowCount, 1).Value = AcctsRS.Fields("Acc_ID").Value
                    ExcelWrkSht.Cells(RowCount, 2).Value = AcctsRS.Fields("Account").Value
                    ExcelWrkSht.Cells(RowCount, 3).Value = AcctsRS.Fields("Acc_Desc").Value
                    ExcelWrkSht.Cells(RowCount, 4).Value = AcctsRS.Fields("ParentName").Value
                    ExcelWrkSht.Cells(RowCount, 5).Value = AcctsRS.Fields("Date_Opened").Value

                    ' The detail lookup is parameterised. Acc_ID is sent as text of up to 255
                    ' characters, and appending an empty string turns a DBNull account ID into an
                    ' empty string, so the parameter value is never null.
                    SQLQuery1 = "select * from Customers_Details where Customers_Details.Acc_ID = ?"
                    ADOQuery.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                    ' ADOQuery is the same object on every pass, so it must be closed at the end
                    ' of each iteration before this Open runs again; if it were still open, Open
                    ' would raise and the Catch would end the whole export.
                    ADOQuery.Open()
                    ' A new Command is created per account because each pass appends its
                    ' parameter; reusing one Command would make the parameter collection grow with
                    ' every row.
                    Dim CustDetCmd As New ADODB.Command
                    CustDetCmd.ActiveConnection = ADOQuery
                    CustDetCmd.CommandText = SQLQuery1
                    CustDetCmd.Parameters.Append(CustDetCmd.CreateParameter("Acc_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, AcctsRS.Fields("Acc_ID").Value & ""))
                    CustDetRS.Open(CustDetCmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' Only the first matching detail row is used, even if several rows share the
                    ' same Acc_ID.
                    If CustDetRS.RecordCount > 0 Then
                        CustDetRS.MoveFirst()
                        ' Each nullable detail field is written as an empty string when it is
                        ' DBNull, so the cell is cleared explicitly rather than receiving a null.
                        If IsDBNull(CustDetRS.Fields("Customer_ID").Value) Then
                            ExcelWrkSht.Cells(RowCount, 6).Value = ""
                        Else
                            ExcelWrkSht.Cells(RowCount, 6).Value = CustDetRS.Fields("Customer_ID").Value
                        End If
                        If IsDBNull(CustDetRS.Fields("CustCompanyName").Value) Then
                            ExcelWrkSht.Cells(RowCount, 7).Value = ""
                        Else
                            ExcelWrkSht.Cells(RowCount, 7).Value = CustDetRS.Fields("CustCompanyName").Value
                        End If
                        If IsDBNull(CustDetRS.Fields("CustStreet").Value) Then
                            ExcelWrkSht.Cells(RowCount, 8).Value = ""
                        Else
                            ExcelWrkSht.Cells(RowCount, 8).Value = CustDetRS.Fields("CustStreet").Value
                        End If
                        If IsDBNull(CustDetRS.Fields("CustCity").Value) Then
                            ExcelWrkSht.Cells(RowCount, 9).Value = ""
                        Else
                            ExcelWrkSht.Cells(RowCount, 9).Value = CustDetRS.Fields("CustCity").Value
                        End If
                        If IsDBNull(CustDetRS.Fields("CustZipCode").Value) Then
                            ExcelWrkSht.Cells(RowCount, 10).Value = ""
                        Else
                            ExcelWrkSht.Cells(RowCount, 10).Value = CustDetRS.Fields("CustZipCode").Value
                        End If

                        If IsDBNull(CustDetRS.Fields("CustCountry").Value) Then
                            ExcelWrkSht.Cells(RowCount, 11).Value = ""
                        Else
                            ExcelWrkSht.Cells(RowCount, 11).Value = CustDetRS.Fields("CustCountry").Value
                        End If

                        ExcelWrkSht.Columns(ColumnCount).AutoFit()
                    End If
                    ' The recordset and connection objects are reused for the next account, so
                    ' both are closed here whether or not a detail row was found.
                    CustDetRS.Close()
                    ADOQuery.Close()
                    ' RowCount advances even when no detail row exists. For example, the third
                    ' account always lands on row 4, keeping COA data and detail data on the same
                    ' row.
                    RowCount = RowCount + 1
                    AcctsRS.MoveNext()
                Next
            End If
            AcctsRS.Close()
            ADOConnect.Close()
            ColumnCount = 1
            ' Autofits columns 1 through 11 once all rows are written, so widths reflect the
            ' longest value in each column.
            Do Until ColumnCount > 11
                ExcelWrkSht.Columns(ColumnCount).AutoFit()
                ColumnCount += 1
            Loop
            ' Making Excel visible and setting UserControl hands the application to the user, so
            ' it stays open after this method returns.
            ExcelSubs.ExcelApplication.Visible = True
            ExcelSubs.ExcelApplication.UserControl = True


        Catch ex As Exception
            ' On failure, each ADO object is closed only if its State has the adStateOpen bit set,
            ' because the error may come before or after any given Open.
            If CustDetRS IsNot Nothing AndAlso (CustDetRS.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then CustDetRS.Close()
            If ADOQuery IsNot Nothing AndAlso (ADOQuery.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then ADOQuery.Close()
            If AcctsRS IsNot Nothing AndAlso (AcctsRS.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then AcctsRS.Close()
            If ADOConnect IsNot Nothing AndAlso (ADOConnect.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then ADOConnect.Close()
            ' If the worksheet was reached, the new workbook is discarded unsaved. Excel quits
            ' only when no other workbooks remain, so the user's own open workbooks survive. The
            ' inner Try swallows COM errors raised during this cleanup.
            If ExcelWrkSht IsNot Nothing Then
                Try
                    ExcelSubs.ExcelWorkbook.Close(False)
                    If ExcelSubs.ExcelApplication.Workbooks.Count = 0 Then ExcelSubs.ExcelApplication.Quit()
                Catch
                End Try
            End If
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        Finally
        End Try

    End Sub

    Private Sub CustCancel_Btm_Click(sender As System.Object, e As System.EventArgs)
        On Error Resume Next
        CancelCust()
    End Sub

    ''' <summary>
    ''' With an entry in progress, the YesNoCancel prompt exits on both No and Cancel. Only Yes
    ''' discards the pending account and customer entries, through Cancel, ClearAll, CancelCust and
    ''' CustClearAll.
    ''' </summary>
    Private Sub CreateNewInit_Btm_Click(sender As System.Object, e As System.EventArgs)
        On Error Resume Next
        If EditMode Or CreateMode Then
            If MsgBox("You have to press the Save button to complete your entry! Would you like to cancel this entry? If you clicked Yes, the entry will not be saved.", MsgBoxStyle.YesNoCancel, "Accounts -- Chart of Accounts") <> MsgBoxResult.Yes Then
                Exit Sub
            Else
                Cancel()
                ClearAll()
                CancelCust()
                CustClearAll()
            End If
        End If

        ' Brings the chart-of-accounts panel and its entry panel to the top-left corner and hides
        ' the import, tools and company-info panels.
        ImportCust_Pnl.Visible = False
        COA_Pnl.Visible = True
        COA_Pnl.Left = 0
        COA_Pnl.Top = 0
        COAEntry_Pnl.Left = 0
        COAEntry_Pnl.Top = 0
        Tools_Pnl.Visible = False
        CompanyInfo_Pnl.Visible = False
        Dim ctrl As Control
        ' Darkens every button in the initial-setup strip and every button in the imports strip
        ' except this one, which leaves CreateNewInit_Btm as the highlighted item.
        For Each ctrl In InitialSetup_Pnl.Controls
            ctrl.BackColor = Color.Black
        Next
        For Each ctrl In Imports_Pnl.Controls
            If ctrl.Name <> "CreateNewInit_Btm" Then
                ctrl.BackColor = Color.Black
            End If
        Next
        Stat_Type_Lst.Text = "Balance Sheet"
        ClearAll()
        ' Rebuilds and fully expands the account tree with nothing selected. Because no account is
        ' selected, the move, delete and main-form delete commands are disabled to match.
        Populate_COA_TV()
        Acc_TV.ExpandAll()
        Acc_TV.SelectedNode = Nothing
        Up_Btm.Enabled = False
        Down_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Main_Frm.Delete_Tsm.Enabled = False

    End Sub

    ''' <summary>
    ''' Switches to the customer import panel. It first refreshes DBConnected through
    ''' DBCheckCommunicated and stops when the database is unreachable.
    ''' </summary>
    Private Sub CustomerImport_Btm_Click(sender As System.Object, e As System.EventArgs) Handles CustomerImport_Btm.Click
        On Error Resume Next

        DBCheckCommunicated()
        If DBConnected = False Then
            Exit Sub
        End If

        ' Only the pending account entry is discarded here, through Cancel and ClearAll; customer
        ' fields are not cleared the way CreateNewInit_Btm_Click clears them.
        If EditMode Or CreateMode Then
            If MsgBox("You have to press the Save button to complete your entry! Would you like to cancel this entry? If you clicked Yes, the entry will not be saved.", MsgBoxStyle.YesNoCancel, "Accounts -- Chart of Accounts") <> MsgBoxResult.Yes Then
                Exit Sub
            Else
                Cancel()
                ClearAll()
            End If
        End If
        COA_Pnl.Visible = False
        Customer_Pnl.Visible = False
        UploadAccType = "Accounts Receivables"
        Populate_CustImport_TV()
        Populate_ImportCustParent()
        ImportCust_Pnl.Visible = True
        ImportCustAcc_Btm.BackColor = Color.FromArgb(64, 64, 64)
        Imports_Pnl.Visible = True
        Accounts_Pnl.Visible = False
        Customer_Btm.BackColor = Color.FromArgb(64, 64, 64)
        Dim ctrl As Control
        ' Leaves ImportCustAcc_Btm as the only highlighted button in the imports strip.
        For Each ctrl In Imports_Pnl.Controls
            If ctrl.Name <> "ImportCustAcc_Btm" Then
                ctrl.BackColor = Color.Black
            End If
        Next

    End Sub

    Private Sub CustUploadReset_Btm_Click(sender As System.Object, e As System.EventArgs) Handles CustUploadReset_Btm.Click
        On Error Resume Next
        CustReset()
    End Sub

    ''' <summary>
    ''' Returns the upload form to its starting state: no parent selected, empty path and info
    ''' boxes, and the upload button enabled again.
    ''' </summary>
    Public Sub CustReset()
        On Error Resume Next
        CustImportParent_Cbx.SelectedItem = Nothing
        CustUploadPath_Txt.Text = ""
        CustUploadInfo_Txt.Text = ""
        UploadAcc_Btm.Enabled = True
    End Sub


    Private Sub ImportCust_Pnl_VisibleChanged(sender As Object, e As EventArgs) Handles ImportCust_Pnl.VisibleChanged
        On Error Resume Next
        If Not ImportCust_Pnl.Visible Then
            ' Hiding the import panel calls FileSystem.Reset, which closes every file opened
            ' through the VB FileOpen function.
            FileSystem.Reset()
        End If
    End Sub

    ''' <summary>
    ''' Shows the fiscal-year settings panel after the same DBConnected check used by the import
    ''' handler.
    ''' </summary>
    Private Sub FYSettings_Btm_Click(sender As System.Object, e As System.EventArgs) Handles FYSettings_Btm.Click
        On Error Resume Next

        DBCheckCommunicated()
        If DBConnected = False Then
            Exit Sub
        End If

        ' Unsaved company-info edits are detected by CompanySave_Btm being enabled. On Yes,
        ' ViewCompanyInfo reloads the stored values, discarding the edits, and the save button is
        ' disabled again.
        If CompanyInfo_Pnl.Visible Then
            If CompanySave_Btm.Enabled Then
                If MsgBox("You have to click on the save button to save the changs you made! Would you like to cancel and not save these changes?" + vbNewLine + vbNewLine + "If you clicked Yes, the changes will not be saved.", MsgBoxStyle.YesNoCancel, "Initial Settings -- Company Info") <> MsgBoxResult.Yes Then
                    Exit Sub
                Else
                    ViewCompanyInfo()
                    CompanySave_Btm.Enabled = False
                End If
            End If
        End If

        FYSettings_Pnl.Visible = True
        FYSettings_Btm.BackColor = Color.FromArgb(64, 64, 64)
        Dim Ctrl As Control
        For Each Ctrl In InitialSetup_Pnl.Controls
            If Ctrl.Name <> "FYSettings_Btm" Then
                Ctrl.BackColor = Color.Black
            End If
        Next
        ' Hides every child of MainBody_Pnl except FYSettings_Pnl, so only one body panel is
        ' visible after the switch.
        For Each Ctrl In MainBody_Pnl.Controls
            If Ctrl.Name <> "FYSettings_Pnl" Then
                Ctrl.Visible = False
            End If
        Next

        ' Once InitialSettings.FYSet is true, the save button and the first month and year pickers
        ' are disabled, so the fiscal year start can no longer be changed from this panel.
        If InitialSettings.FYSet Then
            SaveFY_Btm.Enabled = False
            FirstMonth_Cbx.Enabled = False
            FirstYear_Cbx.Enabled = False


        End If

    End Sub

End Class
