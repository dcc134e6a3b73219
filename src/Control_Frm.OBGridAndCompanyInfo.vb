' Manages the company's fiscal years, company details and opening-balance screens on the main
' control form, all through ADODB connections to a password-protected Jet database at FolderPath &
' DBFileName. FYActivation inserts a FiscalYears row plus two seed Balances rows, each on its own
' connection and transaction, and then refreshes the fiscal-year status and initial settings.
' SaveCompanyInfo and ViewCompanyInfo write and read the first InitialSettings row, and both
' finish by clearing EditMode and disabling the save button. The panel VisibleChanged handlers
' reload data whenever a panel is shown. The opening-balance handler depends on the shared OBYear,
' OBMth and OBSet values to decide which controls stay editable.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form


#Region "FiscalYear"

    ''' <summary>
    ''' Activates the fiscal year named by FYActivated (a year string, e.g. "2024") unless
    ''' FiscalYears already has it. The new year runs for twelve months from day 1 of month
    ''' FYMthsNo(1). After a successful insert the combo box is cleared, ViewFYStatus refreshes the
    ''' status view and GetInitialSettings reloads the settings.
    ''' </summary>
    Public Sub FYActivation(ByVal FYActivated As String)

        ' Any failure jumps to the handler at the end, which rolls back whatever transactions are
        ' still open, so a half-created fiscal year is not left behind.
        On Error GoTo err_Renamed

        'Create new fiscal year activate it by creating two records in the database
        Dim myConnection1 As New ADODB.Connection
        Dim myConnection2 As New ADODB.Connection
        Dim myConnection3 As New ADODB.Connection
        Dim myConnection4 As New ADODB.Connection

        Dim myRecordSet1 As New ADODB.Recordset
        Dim myRecordSet2 As New ADODB.Recordset
        Dim myRecordSet3 As New ADODB.Recordset

        Dim myCmd1 As New ADODB.Command()
        Dim myCmd2 As New ADODB.Command()
        Dim myCmd3 As New ADODB.Command()

        Dim MyQuery1 As String, MyQuery2 As String, i As Integer
        Dim FirstDayinFY As Date, LastDayinFY As Date

        ' Single quotes are doubled so that a quote in the year text cannot end the SQL literal
        ' early.
        MyQuery2 = "select * from FiscalYears where FiscalYears.FY='" & Replace(FYActivated, "'", "''") & "'"

        myConnection3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        myConnection3.Open()
        myRecordSet3.Open(MyQuery2, myConnection3, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Activating a year that already exists is a silent no-op: nothing is inserted and the
        ' status view is not refreshed.
        If myRecordSet3.RecordCount > 0 Then
            myRecordSet3.Close()
            myConnection3.Close()
            Exit Sub
        Else
            myRecordSet3.Close()
            myConnection3.Close()
        End If

        ' FYMthsNo(1) supplies the calendar month on which the fiscal year starts, and FYActivated
        ' must convert to an Integer year through CInt.
        Dim FirstYMth As Integer = FYMthsNo(1)

        Dim LastYMth As Integer = FYMthsNo(12)

        ' The guard reads the combo box text, not the FYActivated parameter, so an empty combo
        ' skips creation even when a year is passed in.
        If FYActivation_Cbx.Text <> "" Then

            FirstDayinFY = New Date(CInt(FYActivated), FirstYMth, 1)
            ' Adding 12 months and going back one day gives the day before the next year's start.
            ' If the start month is 7 in year Y, the range runs from day 1 of month 7 in Y to the
            ' last day of month 6 in Y+1.
            LastDayinFY = FirstDayinFY.AddMonths(12).AddDays(-1)

            myConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            myConnection1.Open()
            ' The FiscalYears insert and the Balances seeding use two separate connections, each
            ' with its own transaction. Both stay uncommitted until the end, so an error in either
            ' step rolls both back.
            myConnection1.BeginTrans()

            myCmd1.ActiveConnection = myConnection1

            ' Only the opening-balance year gets an empty OB_Refresh. Every later year gets 'N'.
            ' OB_CF starts as 'N' in both cases.
            If Me.FYActivation_Cbx.Text = OBYear Then

                myCmd1.CommandText = "Insert into FiscalYears (FY, Status,FirstDayinFY,LastDayinFY,OB_CF ,OB_Refresh ) values ('" & Replace(FYActivated, "'", "''") & "' ,'Unlocked','" & FirstDayinFY & "','" & LastDayinFY & "', 'N', '' )"

            Else

                myCmd1.CommandText = "Insert into FiscalYears (FY, Status,FirstDayinFY,LastDayinFY,OB_CF ,OB_Refresh ) values ('" & Replace(FYActivated, "'", "''") & "' ,'Unlocked','" & FirstDayinFY & "','" & LastDayinFY & "', 'N', 'N' )"

            End If

            myCmd1.Execute()

            myConnection2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ' The query looks for the account 3010001 row for this year. If that row exists, the
            ' year's Balances rows are assumed to be seeded already.
            MyQuery1 = "select * from Balances where Balances.FiscalYear='" & Replace(FYActivated, "'", "''") & "' and Balances.Acc_ID = '3010001'"
            myConnection2.Open()
            myConnection2.BeginTrans()

            myRecordSet2.Open(MyQuery1, myConnection2, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If myRecordSet2.RecordCount > 0 Then

                ' Jumps past the AddNew block so existing Balances rows are not duplicated.
                GoTo 10

            Else

                myRecordSet2.AddNew()
                myRecordSet2.Fields("FiscalYear").Value = FYActivated
                myRecordSet2.Fields("Acc_ID").Value = "3010001"

                ' In ADO, calling AddNew while a new record is pending saves that record first.
                ' The 3010001 row is therefore stored here, and the 3010000 row is stored by the
                ' Update below.
                myRecordSet2.AddNew()
                myRecordSet2.Fields("FiscalYear").Value = FYActivated
                myRecordSet2.Fields("Acc_ID").Value = "3010000"

                myRecordSet2.Update()

            End If

10:         myRecordSet2.Close()

            Me.FYActivation_Cbx.Text = ""

            ' Commits happen only after both writes succeed. The state checks keep the commit from
            ' running on a connection that never opened.
            If myConnection1.State = ADODB.ObjectStateEnum.adStateOpen Then
                myConnection1.CommitTrans()
                myConnection1.Close()
            End If
            If myConnection2.State = ADODB.ObjectStateEnum.adStateOpen Then
                myConnection2.CommitTrans()
                myConnection2.Close()
            End If

            ViewFYStatus()

        End If

        ' Settings are reloaded only while the database is reachable. This also runs when the
        ' combo box was empty and nothing was created.
        If DBConnected = True Then
            GetInitialSettings()
        End If

        Exit Sub

err_Renamed:

        ' The existence-check connection may still be open if the error happened before it was
        ' closed.
        If myConnection3.State = ADODB.ObjectStateEnum.adStateOpen Then
            myConnection3.Close()
        End If

        If myConnection1.State = ADODB.ObjectStateEnum.adStateOpen Then
            myConnection1.RollbackTrans()
            myConnection1.Close()
        End If
        If myConnection2.State = ADODB.ObjectStateEnum.adStateOpen Then
            myConnection2.RollbackTrans()
            myConnection2.Close()
        End If

        ' DBCheckCommunicated is expected to update DBConnected. The generic error message is
        ' shown only while the database is still reachable.
        DBCheckCommunicated()

        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Writes the company detail fields and tax rate onto the first InitialSettings row, then marks
    ''' the company as set. If the table has no rows, nothing is written, yet the transaction still
    ''' commits and the form still leaves edit mode.
    ''' </summary>
    Public Sub SaveCompanyInfo()

        On Error GoTo err_Renamed

        Dim myConnection1 As New ADODB.Connection
        Dim myRecordSet1 As New ADODB.Recordset
        Dim myQuery1 As String

        ' Company name is the only mandatory field. The method returns before opening any
        ' connection, leaving the form in edit mode with focus on the name box.
        If CompanyName_Txt.Text = "" Then
            MsgBox("Company Name is a required field. Please enter the Company Name!")
            CompanyName_Txt.Focus()
            Exit Sub
        End If

        myQuery1 = "select * from InitialSettings"

        myConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        myConnection1.Open()
        myConnection1.BeginTrans()
        myRecordSet1.Open(myQuery1, myConnection1, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If myRecordSet1.RecordCount > 0 Then

            ' Only the first row is updated, because InitialSettings is used as a single-row
            ' settings table.
            myRecordSet1.MoveFirst()
            myRecordSet1.Fields("CompanyName").Value = CompanyName_Txt.Text
            myRecordSet1.Fields("CompanyPhoneNo").Value = CompanyPhoneNo_Mkt.Text
            myRecordSet1.Fields("CompanyFaxNo").Value = CompanyFaxNo_Mkt.Text
            myRecordSet1.Fields("CompanyEmail").Value = CompanyEmail_Txt.Text
            myRecordSet1.Fields("CompanyWebsite").Value = CompanyWebsite_Txt.Text
            myRecordSet1.Fields("CompanyStreet").Value = CompanyStreet_Txt.Text
            myRecordSet1.Fields("CompanyCity").Value = CompanyCity_Txt.Text
            myRecordSet1.Fields("CompanyZipCode").Value = CompanyZipCode_Txt.Text
            myRecordSet1.Fields("CompanyCountry").Value = CompanyCountry_Txt.Text
            myRecordSet1.Fields("CompanySet").Value = True

            ' A blank tax rate is stored as 0.0, and the text box is also updated so the screen
            ' matches what was saved.
            If TaxRate_Txt.Text = "" Then
                TaxRate_Txt.Text = "0.0"
            End If

            myRecordSet1.Fields("TaxRate").Value = TaxRate_Txt.Text

            myRecordSet1.Update()

            ' The in-memory CompanySet flag is raised only when a row was actually updated,
            ' keeping it consistent with the CompanySet column.
            CompanySet = True

        End If

        myRecordSet1.Close()
        myConnection1.CommitTrans()
        myConnection1.Close()
        ' Focus moves off the inputs to a label, and the save button is disabled until the data is
        ' edited again.
        CompanyName_Lbl.Focus()
        CompanySave_Btm.Enabled = False
        EditMode = False

        Exit Sub

' A failure rolls back the open transaction, so partly assigned fields are not saved.
err_Renamed:

        If myConnection1.State = ADODB.ObjectStateEnum.adStateOpen Then
            myConnection1.RollbackTrans()
            myConnection1.Close()
        End If

        DBCheckCommunicated()

        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Loads the first InitialSettings row into the company detail boxes and shows database nulls
    ''' as empty text. Any failure, such as an unreachable database, is skipped by On Error Resume
    ''' Next, so the boxes may stay empty with no message shown.
    ''' </summary>
    Public Sub ViewCompanyInfo()

        On Error Resume Next

        Dim myConnection1 As New ADODB.Connection
        Dim myRecordset1 As New ADODB.Recordset
        Dim myQuery1 As String

        ' The text boxes are blanked before the query so that values from an earlier load do not
        ' remain when the table is empty. TaxRate_Txt is not cleared here.
        CompanyName_Txt.Text = ""
        CompanyPhoneNo_Mkt.Text = ""
        CompanyFaxNo_Mkt.Text = ""
        CompanyEmail_Txt.Text = ""
        CompanyWebsite_Txt.Text = ""
        CompanyStreet_Txt.Text = ""
        CompanyCity_Txt.Text = ""
        CompanyZipCode_Txt.Text = ""
        CompanyCountry_Txt.Text = ""

        myQuery1 = "select * from InitialSettings"

        myConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        myConnection1.Open()
        myRecordset1.Open(myQuery1, myConnection1, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If myRecordset1.RecordCount > 0 Then

            myRecordset1.MoveFirst()

            If IsDBNull(myRecordset1.Fields("CompanyName").Value) Then
                CompanyName_Txt.Text = ""
            Else
                CompanyName_Txt.Text = myRecordset1.Fields("CompanyName").Value
            End If
            If IsDBNull(myRecordset1.Fields("CompanyPhoneNo").Value) Then
                CompanyPhoneNo_Mkt.Text = ""
            Else
                CompanyPhoneNo_Mkt.Text = myRecordset1.Fields("CompanyPhoneNo").Value
            End If
            If IsDBNull(myRecordset1.Fields("CompanyFaxNo").Value) Then
                CompanyFaxNo_Mkt.Text = ""
            Else
                CompanyFaxNo_Mkt.Text = myRecordset1.Fields("CompanyFaxNo").Value
            End If
            If IsDBNull(myRecordset1.Fields("CompanyEmail").Value) Then
                CompanyEmail_Txt.Text = ""
            Else
                CompanyEmail_Txt.Text = myRecordset1.Fields("CompanyEmail").Value
            End If
            If IsDBNull(myRecordset1.Fields("Companywebsite").Value) Then
                CompanyWebsite_Txt.Text = ""
            Else
                CompanyWebsite_Txt.Text = myRecordset1.Fields("CompanyWebsite").Value
            End If
            If IsDBNull(myRecordset1.Fields("CompanyStreet").Value) Then
                CompanyStreet_Txt.Text = ""
            Else
                CompanyStreet_Txt.Text = myRecordset1.Fields("CompanyStreet").Value
            End If
            If IsDBNull(myRecordset1.Fields("CompanyCity").Value) Then
                CompanyCity_Txt.Text = ""
            Else
                CompanyCity_Txt.Text = myRecordset1.Fields("CompanyCity").Value
            End If
            If IsDBNull(myRecordset1.Fields("CompanyZipCode").Value) Then
                CompanyZipCode_Txt.Text = ""
            Else
                CompanyZipCode_Txt.Text = myRecordset1.Fields("CompanyZipCode").Value
            End If
            If IsDBNull(myRecordset1.Fields("CompanyCountry").Value) Then
                CompanyCountry_Txt.Text = ""
            Else
                CompanyCountry_Txt.Text = myRecordset1.Fields("CompanyCountry").Value
            End If
            ' A null tax rate is shown as 0, which matches the 0.0 default that SaveCompanyInfo
            ' writes for a blank rate.
            If IsDBNull(myRecordset1.Fields("TaxRate").Value) Then
                TaxRate_Txt.Text = 0.0
            Else
                TaxRate_Txt.Text = myRecordset1.Fields("TaxRate").Value
            End If
        End If

        myRecordset1.Close()
        myConnection1.Close()
        ' Filling the boxes is not an edit, so the save button and EditMode are reset afterwards.
        CompanySave_Btm.Enabled = False
        EditMode = False
    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' Asks the user to confirm the chosen first month and first year. Only Yes proceeds; No and
    ''' Cancel both leave the settings unchanged.
    ''' </summary>
    Private Sub ConfirmFY_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFY_Btm.Click

        On Error Resume Next

        Dim Result1 As Integer

        Result1 = MsgBox("You selected the month of " & FirstMonth_Cbx.Text & " as the first month of the company's Fiscal Year and " & FirstYear_Cbx.Text & " as the first year using ELLEVIO" & vbCrLf & vbCrLf & "Would you like to proceed?", MsgBoxStyle.YesNoCancel, "Fiscal Year Settings")

        If Result1 = MsgBoxResult.Yes Then

            ' SelectedIndex is zero-based, so choosing the first listed month stores 0 in
            ' FYFirstPeriod before SaveFYSettings runs.
            FYFirstPeriod = FirstMonth_Cbx.SelectedIndex

            SaveFYSettings()

        End If

    End Sub

    ''' <summary>
    ''' The fiscal-year settings are re-read every time the panel becomes visible, so the panel
    ''' always shows the stored values rather than earlier unsaved selections.
    ''' </summary>
    Private Sub FYSettings_Pnl_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FYSettings_Pnl.VisibleChanged

        On Error Resume Next

        If FYSettings_Pnl.Visible = True Then
            ViewFYSettings()
        End If

    End Sub

#End Region

#Region "OB"

    ''' <summary>
    ''' Rebuilds the opening-balance grid with one row per chart-of-accounts record in hierarchy
    ''' order. Each row holds the account ID, the account name and a formatted zero balance. Any
    ''' exception is caught, and the recordset and connection are closed without showing a message.
    ''' </summary>
    Public Sub Populate_OB_Dgv()

        Dim myConnection1 As New ADODB.Connection, myConnection2 As New ADODB.Connection
        Dim myRecordSet1 As New ADODB.Recordset, myRecordset2 As New ADODB.Recordset

        Try

            ' The grid is cleared first, so the loop counter i matches each new row's index when
            ' cells are addressed by Item(column, i).
            OB_Dgv.Rows.Clear()

            Dim S As String, i As Integer

            ' Sorting by levelA, then Level0 through Level3, then Level puts every group row
            ' before the accounts beneath it.
            S = "select * from COA order by COA.levelA,COA.Level0, COA.Level1, COA.Level2, COA.Level3 , COA.Level"

            myConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            myConnection1.Open()
            myRecordSet1.Open(S, myConnection1, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If myRecordSet1.RecordCount > 0 Then

                myRecordSet1.MoveFirst()

                Dim Level0f As New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold)
                Dim Level1f As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
                Dim Level2f As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)

                For i = 0 To myRecordSet1.RecordCount - 1

                    OB_Dgv.Rows.Add()

                    OB_Dgv.Item(0, i).Value = myRecordSet1.Fields("Acc_ID").Value
                    OB_Dgv.Item(1, i).Value = myRecordSet1.Fields("Account").Value
                    ' Zero is formatted with a leading digit, parentheses for negatives and digit
                    ' grouping, so the blank balance looks like the amounts that are later loaded.
                    OB_Dgv.Item(2, i).Value = FormatNumber(0, , TriState.True, TriState.True, TriState.True)

                    ' Group rows are shaded navy, medium blue or blue for levels 0, 1 and 2
                    ' respectively. Group rows at any other level keep the default style, and
                    ' every non-group row is black. Text is white in every shaded row.
                    If myRecordSet1.Fields("Type").Value = "Group" Then

                        If myRecordSet1.Fields("Level").Value = 0 Then

                            OB_Dgv.Item(0, i).Style.BackColor = Color.Navy
                            OB_Dgv.Item(0, i).Style.ForeColor = Color.White
                            OB_Dgv.Item(1, i).Style.BackColor = Color.Navy
                            OB_Dgv.Item(1, i).Style.ForeColor = Color.White

                            OB_Dgv.Item(2, i).Style.BackColor = Color.Navy
                            OB_Dgv.Item(2, i).Style.ForeColor = Color.White

                        ElseIf myRecordSet1.Fields("Level").Value = 1 Then

                            OB_Dgv.Item(0, i).Style.BackColor = Color.MediumBlue
                            OB_Dgv.Item(0, i).Style.ForeColor = Color.White
                            OB_Dgv.Item(1, i).Style.BackColor = Color.MediumBlue
                            OB_Dgv.Item(1, i).Style.ForeColor = Color.White
                            OB_Dgv.Item(2, i).Style.BackColor = Color.MediumBlue
                            OB_Dgv.Item(2, i).Style.ForeColor = Color.White

                        ElseIf myRecordSet1.Fields("Level").Value = 2 Then

                            OB_Dgv.Item(0, i).Style.BackColor = Color.Blue
                            OB_Dgv.Item(0, i).Style.ForeColor = Color.White
                            OB_Dgv.Item(1, i).Style.BackColor = Color.Blue
                            OB_Dgv.Item(1, i).Style.ForeColor = Color.White
                            OB_Dgv.Item(2, i).Style.BackColor = Color.Blue
                            OB_Dgv.Item(2, i).Style.ForeColor = Color.White

                        End If

                    Else

                        OB_Dgv.Item(0, i).Style.BackColor = Color.Black
                        OB_Dgv.Item(0, i).Style.ForeColor = Color.White
                        OB_Dgv.Item(1, i).Style.BackColor = Color.Black
                        OB_Dgv.Item(1, i).Style.ForeColor = Color.White
                        OB_Dgv.Item(2, i).Style.BackColor = Color.Black
                        OB_Dgv.Item(2, i).Style.ForeColor = Color.White

                    End If

                    myRecordSet1.MoveNext()

                Next

            End If

            myRecordSet1.Close()
            myConnection1.Close()

            ' Clearing the current cell stops the grid from opening with its first cell
            ' highlighted.
            If OB_Dgv.CurrentCell.Selected Then

                OB_Dgv.CurrentCell.Selected = False
                OB_Dgv.CurrentCell = Nothing
            End If

        Catch ex As Exception

            If myRecordSet1.State = ADODB.ObjectStateEnum.adStateOpen Then
                myRecordSet1.Close()
            End If
            If myConnection1.State = ADODB.ObjectStateEnum.adStateOpen Then
                myConnection1.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Sets up the opening-balance panel each time its visibility changes. When the panel is shown,
    ''' it fills the grid and the year and month lists, then enables or locks the upload and edit
    ''' controls according to OBMth and OBSet. When the panel is hidden, it clears the inputs and
    ''' leaves edit mode.
    ''' </summary>
    Private Sub OB_Pnl_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OB_Pnl.VisibleChanged

        On Error Resume Next

        Dim cy, pcy, ncy, i As Integer

        cy = DateAndTime.Year(Today.Date)

        ncy = cy + 1 'next year
        pcy = cy - 1

        ' Both lists are cleared on every visibility change, whether the panel is being shown or
        ' hidden, so items are never added twice.
        OBYear_Cbx.Items.Clear()
        OBMth_Cbx.Items.Clear()

        If OB_Pnl.Visible = True Then

            Populate_OB_Dgv()

            ' Once an opening-balance year exists, it is the only year offered. Otherwise, if the
            ' current year is Y, the list holds Y-1, Y and Y+1, with Y selected.
            If OBYear <> "" Then
                OBYear_Cbx.Items.Add(OBYear)
                OBYear_Cbx.Text = (OBYear)
            Else
                OBYear_Cbx.Items.Add(pcy)
                OBYear_Cbx.Items.Add(cy)
                OBYear_Cbx.Items.Add(ncy)
                OBYear_Cbx.Text = cy
            End If

            For i = 1 To 12
                OBMth_Cbx.Items.Add(FYMthsName(i))
            Next

            ' A non-empty OBMth means opening balances were already uploaded. ViewOB loads them,
            ' and the stored month and year are then put back into the combo boxes.
            If OBMth <> "" Then

                ViewOB()

                OBMth_Cbx.Text = OBMth
                OBYear_Cbx.Text = OBYear
                OBUploadInfo_Txt.Text = ""

                ' When OBSet is True, the balances are saved but can still be edited. Upload
                ' inputs are locked, while Edit, Excel export and zero suppression stay available.
                If OBSet = True Then

                    OBMth_Cbx.Enabled = False
                    OBYear_Cbx.Enabled = False
                    OBUploadPath_Txt.Enabled = False
                    OBBrowse_Btm.Enabled = False
                    OBUploadFile_Btm.Enabled = False
                    OBUpload_Btm.Enabled = False
                    OBCancel_Btm.Enabled = False

                    OBEdit_Btm.Enabled = True
                    OBExportToExcel_Btm.Enabled = True
                    OBZeroSuppression_Chx.Enabled = True

                    OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Opening Balances were previously uploaded and saved successfully!")
                    ' Insert(0, ...) prepends the text, so this instruction appears above the
                    ' message inserted just before it.
                    OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "If you would like to reload the Opening Balances, please press the Edit button!")

                ElseIf OBSet = False Then

                    OBEdit_Btm.Enabled = False
                    OBUploadFile_Btm.Enabled = False

                    OBMth_Cbx.Enabled = False
                    OBYear_Cbx.Enabled = False
                    OBUploadPath_Txt.Enabled = False
                    OBBrowse_Btm.Enabled = False
                    OBUpload_Btm.Enabled = False
                    OBCancel_Btm.Enabled = False

                    OBUploadInfo_Txt.Text = ""

                    OBExportToExcel_Btm.Enabled = False
                    OBZeroSuppression_Chx.Enabled = True

                    OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Opening Balances are final and can not be edited!")

                End If

            Else

                ' When no balances exist yet, the first fiscal month is preselected and the upload
                ' controls are enabled for a fresh import.
                OBMth_Cbx.Text = OBMth_Cbx.Items.Item(0).ToString

                OBUploadFile_Btm.Focus()

                OBExportToExcel_Btm.Enabled = False
                OBZeroSuppression_Chx.Enabled = False

                OBUploadFile_Btm.Enabled = True
                OBEdit_Btm.Enabled = False
                OBMth_Cbx.Enabled = True
                OBYear_Cbx.Enabled = True
                OBUploadPath_Txt.Enabled = True
                OBBrowse_Btm.Enabled = True
                OBUpload_Btm.Enabled = True
                OBUploadInfo_Txt.Text = OBUploadInfo_Txt.Text.Insert(0, vbCrLf & "Please press on the 'Open Upload File' button to open the file needed to import the Openning Balances!")

            End If

        Else

            ' Hiding the panel clears the upload path, the balance-sheet check label, the progress
            ' label and the combo selections, so the next showing starts from a clean state.
            OBUploadPath_Txt.Text = ""
            BSCheck_Lbl.Text = ""
            OBMth_Cbx.SelectedItem = Nothing
            OBYear_Cbx.SelectedItem = Nothing
            OBExportToExcel_Btm.Enabled = False
            OBZeroSuppression_Chx.Enabled = False
            OBRecordsPerc_Lbl.Text = ""
            OBUploadInfo_Txt.Text = ""
            OBUploadFile_Btm.Focus()
            EditMode = False

        End If

    End Sub


#End Region

End Class
