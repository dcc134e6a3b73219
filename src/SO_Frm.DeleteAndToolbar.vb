' Handles deleting and resetting a sales order, plus the order form's toolbar and field events.
' Delete refuses when an SI row points at the order. Otherwise it removes the order's rows from
' Transactions, SO and SO_Details, then commits the open connections in turn on success or rolls
' them back in the error handler. Several handlers share one rule through EditMode: any change
' while editing enables Validate and disables Save, so saving needs a fresh validation. Every
' toolbar button's enabled change calls ActivateMainMenu, and lookup dialogs are given FromForm =
' Me.Name before they are shown modally.
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Partial Public Class SO_Frm
    Inherits System.Windows.Forms.Form

#Region "Methods"

    ''' <summary>
    ''' Deletes the order whose ID is held in TransID. It runs in three phases: a guard that blocks
    ''' deletion of an order already invoiced, a chart-of-accounts lookup, and the three deletes.
    ''' Any runtime error jumps to ErrorCatch, which rolls back whatever connection is still open.
    ''' </summary>
    Public Sub Delete()
        On Error GoTo ErrorCatch
        Dim Customer_Acc_ID, SalesAcc_Acc_ID, Tax_Acc_ID As String
        Dim DB_Conn As New ADODB.Connection
        Dim DB_Comm As New ADODB.Command
        Dim DB_RS As New ADODB.Recordset
        Dim sql As String
        Dim DB_Conn2 As New ADODB.Connection
        Dim DB_Comm2 As New ADODB.Command
        Dim DB_RS2 As New ADODB.Recordset
        Dim DB_Conn3 As New ADODB.Connection
        Dim DB_Comm3 As New ADODB.Command
        Dim DB_RS3 As New ADODB.Recordset
        Dim DB_Conn4 As New ADODB.Connection
        Dim DB_Comm4 As New ADODB.Command
        Dim DB_RS4 As New ADODB.Recordset
        Dim DB_Conn5 As New ADODB.Connection
        Dim DB_Comm5 As New ADODB.Command
        Dim DB_RS5 As New ADODB.Recordset
        Dim DB_Conn6 As New ADODB.Connection
        Dim DB_Comm6 As New ADODB.Command
        Dim DB_RS6 As New ADODB.Recordset
        Dim DB_Conn7 As New ADODB.Connection
        Dim DB_Comm7 As New ADODB.Command
        Dim DB_RS7 As New ADODB.Recordset
        ' Keeps the totals shown before deletion in the shared BeforeEdit fields.
        BeforeEditInvSubtotal = Subtotal_Lbl.Text
        BeforeEditInvTax = Tax_Txt.Text
        BeforeEditInvTotal = Total_Lbl.Text

        ' Doubling apostrophes keeps the value inside the SQL literal, so an ID typed as O'Neil is
        ' sent as O''Neil. The guard checks the ID in the text box, while the deletes below use
        ' the TransID variable.
        sql = "select * from SI where SI.SO_ID ='" & Replace(TransID_Txt.Text, "'", "''") & "'"
        DB_Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        DB_Conn.Open()
        ' A static cursor gives a real RecordCount, so the count test that follows is reliable.
        DB_RS.Open(sql, DB_Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Any matching SI row means an invoice already points at this order. The first one's
        ' Trans_ID is shown, the form is cancelled and reloaded through CancelDone and FindEntry,
        ' and nothing is deleted.
        If DB_RS.RecordCount > 0 Then
            DB_RS.MoveFirst()

            MsgBox("This order can not be deleted because it is already invoiced!" & vbNewLine & vbNewLine & "This order is linked to invoice " & DB_RS.Fields("Trans_ID").Value & ". Please edit this invoice or delete it and try again!")

            DB_RS.Close()
            DB_Conn.Close()
            CancelDone()
            FindEntry()
            Exit Sub
        Else
            DB_RS.Close()
            DB_Conn.Close()
        End If

        ' Fetches up to three COA rows in one query: one matching the customer combo text, one
        ' matching the sales account combo text, and the fixed Acc_ID.
        sql = "select * from COA where COA.Account ='" & ReplaceApost(Customer_Cbx.Text) & "' or COA.Account ='" & ReplaceApost(SalesAcc_Cbx.Text) & "' or COA.Acc_ID ='2030002'"
        DB_Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        DB_Conn.Open()
        DB_RS.Open(sql, DB_Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If DB_RS.RecordCount > 0 Then
            Do Until DB_RS.EOF
                ' Matches are tried in order: customer name first, then sales account. Any row
                ' that matches neither, such as the fixed-ID row, is stored as Tax_Acc_ID.
                If DB_RS.Fields("Account").Value = Customer_Cbx.Text Then
                    Customer_Acc_ID = DB_RS.Fields("Acc_ID").Value
                ElseIf DB_RS.Fields("Account").Value = SalesAcc_Cbx.Text Then
                    SalesAcc_Acc_ID = DB_RS.Fields("Acc_ID").Value
                Else
                    Tax_Acc_ID = DB_RS.Fields("Acc_ID").Value
                End If
                DB_RS.MoveNext()
            Loop
        End If
        DB_RS.Close()

        DB_Conn.Close()
        DB_Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        DB_Conn.Open()
        ' The header row in Transactions is deleted first, then the SO row, then the SO_Details
        ' lines, each after a BeginTrans. Nothing is committed until all three commands have run.
        DB_Conn.BeginTrans()
        DB_Comm.ActiveConnection = DB_Conn
        DB_Comm.CommandText = "Delete from Transactions where Transactions.Trans_Id='" & Replace(TransID, "'", "''") & "'"
        DB_Comm.Execute()

        DB_Conn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        DB_Conn2.Open()
        DB_Conn2.BeginTrans()
        DB_Comm2.ActiveConnection = DB_Conn
        DB_Comm2.CommandText = "Delete from SO where SO.Trans_Id='" & Replace(TransID, "'", "''") & "'"
        DB_Comm2.Execute()

        DB_Conn4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        DB_Conn4.Open()
        DB_Conn4.BeginTrans()
        DB_Comm4.ActiveConnection = DB_Conn
        DB_Comm4.CommandText = "Delete from SO_Details where SO_Details.Trans_Id='" & Replace(TransID, "'", "''") & "'"
        DB_Comm4.Execute()

        ' Commits only connections that are still open. Each one is closed after its commit, so
        ' the error handler will not try to roll it back.
        If DB_Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            DB_Conn.CommitTrans()
            DB_Conn.Close()
        End If

        If DB_Conn2.State = ADODB.ObjectStateEnum.adStateOpen Then
            DB_Conn2.CommitTrans()
            DB_Conn2.Close()
        End If

        If DB_Conn4.State = ADODB.ObjectStateEnum.adStateOpen Then
            DB_Conn4.CommitTrans()
            DB_Conn4.Close()
        End If

        ' Clearing the ID boxes fires TransID_Txt_TextChanged, which disables the export and
        ' invoice buttons. TransID itself keeps its value, because that handler only copies
        ' non-empty text.
        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""

        DeleteDone()
        MsgBox("Order Deleled successfully!")
        Exit Sub

' Rolls back and closes each connection that is still open. Connections that were never opened are
' in a closed state and are skipped.
ErrorCatch:
        If DB_Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            DB_Conn.RollbackTrans()
            DB_Conn.Close()
        End If

        If DB_Conn2.State = ADODB.ObjectStateEnum.adStateOpen Then
            DB_Conn2.RollbackTrans()
            DB_Conn2.Close()
        End If

        If DB_Conn4.State = ADODB.ObjectStateEnum.adStateOpen Then
            DB_Conn4.RollbackTrans()
            DB_Conn4.Close()
        End If

        ' DBCheckCommunicated refreshes DBConnected. If the database cannot be reached, the form
        ' disposes itself instead of showing the generic message.
        DBCheckCommunicated()

        If DBConnected = False Then
            Dispose()
            GC.Collect()
            Exit Sub
        End If

        MsgBox("An error has occurred. Please try again later!", , Me.Text)
    End Sub

    ''' <summary>
    ''' Clears every header, customer, total and audit field, empties the grid and sets all three
    ''' dates to today. On Error Resume Next lets the remaining fields still be cleared if one
    ''' assignment throws.
    ''' </summary>
    Public Sub Reset()
        On Error Resume Next
        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""
        TransDesc_Txt.Text = ""
        OrderDate_Dtp.Text = ""
        OrderNo_Txt.Text = ""
        CustomerID_Txt.Text = ""
        Customer_Cbx.Text = ""
        SalesAcc_Cbx.SelectedItem = Nothing
        Job_Txt.Text = ""
        Salesperson_Txt.Text = ""
        PaymentTerms_Txt.Text = ""
        CustomerName_Lbl.Text = ""
        CustomerStreetNo_Lbl.Text = ""
        CustomerCity_Lbl.Text = ""
        CustomerZipCode_Lbl.Text = ""
        CustomerPhoneNo_Lbl.Text = ""
        Tax_Txt.Text = ""
        Subtotal_Lbl.Text = ""
        Total_Lbl.Text = ""
        DG_Entry.Rows.Clear()
        TransDate_Dtp.Value = Today
        OrderDate_Dtp.Value = Today
        DueDate_Dtp.Value = Today

        Status_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""
    End Sub

#End Region

#Region "Events"
#Region "ToolStrip"
    Private Sub Status_Lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status_Lbl.TextChanged
        On Error Resume Next

        ' Invoice creation is allowed only for an order whose status text is exactly "Open".
        ' TransID_Txt_TextChanged clears this label, which runs this handler again and disables
        ' the button.
        If Status_Lbl.Text = "Open" Then
            CreateInv_Btm.Enabled = True
        Else
            CreateInv_Btm.Enabled = False
        End If
    End Sub

    Private Sub TransDate_Dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.ValueChanged
        Try

            Dim MsgAns As MsgBoxResult

            ' The "...Setup..." entry in the fiscal year combo means no fiscal year exists yet.
            ' Instead of accepting the date, the user is offered the setup screens.
            If FiscalYear_Cbx.Text = "...Setup..." Then

                MsgAns = MsgBox("Fiscal Years settings need to be completed first before posting any entries!" & vbNewLine & vbNewLine & _
                                "The setup will take just few seconds. Would you like to start it now?", vbYesNoCancel, "Journal Entries")

                If MsgAns = vbYes Then
                    'Setup The initial settings 
                    Main_Frm.Control_Btm.PerformClick()
                    Control_Frm.Focus()
                    Control_Frm.Activate()
                    Control_Frm.InitialSetup_Btm.PerformClick()
                    Control_Frm.FiscalYear_Btm.PerformClick()
                    Control_Frm.FYSettings_Btm.PerformClick()
                End If

            Else
                ' A date change while editing makes the entry need validation again before it can
                ' be saved.
                If EditMode = True Then
                    Validate_Btm.Enabled = True
                    Save_Btm.Enabled = False
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Save_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Btm.Click
        On Error Resume Next

        ' An empty ID means the order has never been saved, so a new record is inserted; otherwise
        ' the existing order is updated.
        If TransID_Txt.Text = "" Then
            Save()
        Else
            SaveChanges()
        End If

    End Sub

    Private Sub New_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.Click
        On Error Resume Next

        CreateNew()
    End Sub

    Private Sub Edit_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_Btm.Click
        On Error Resume Next
        Dim SI_Conn = New ADODB.Connection
        Dim SI_Comm = New ADODB.Command
        Dim SI_RS = New ADODB.Recordset
        Dim sql As String

        ' Uses the same invoiced check as Delete. Edit is entered only when no SI row references
        ' this order; otherwise the linked invoice ID is reported.
        sql = "select * from SI where SI.SO_ID ='" & Replace(TransID_Txt.Text, "'", "''") & "'"

        SI_Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        SI_Conn.Open()

        SI_RS.Open(sql, SI_Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If SI_RS.RecordCount > 0 Then
            SI_RS.MoveFirst()
            MsgBox("This order can not be edited because it is already invoiced!" & vbNewLine & vbNewLine & "This order is linked to invoice " & SI_RS.Fields("Trans_ID").Value & ". Please edit this invoice or delete it and try again!")
        Else
            Edit()
        End If

        SI_RS.Close()
        SI_Conn.Close()
    End Sub

    Private Sub Delete_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_Btm.Click
        On Error Resume Next
        Dim MsgAns As MsgBoxResult

        MsgAns = MsgBox("Are you sure you want to delete this Order?", vbYesNoCancel, "Order")

        ' Only Yes deletes; No and Cancel both leave the order unchanged.
        If MsgAns = vbYes Then
            Delete()
        End If
    End Sub

    Private Sub Validate_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Validate_Btm.Click
        On Error Resume Next
        Validate()
    End Sub

    Private Sub Cancel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click
        On Error Resume Next
        Dim msgans As MsgBoxResult
        msgans = MsgBox("Are you sure you want to cancel this entry?", vbYesNoCancel, Me.Text)
        ' Only Yes cancels the entry; No and Cancel return to editing.
        If Not (msgans = vbYes) Then
            Exit Sub
        End If

        CancelDone()
    End Sub
#End Region
    Private Sub SalesAcc_Cbx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalesAcc_Cbx.TextChanged
        On Error Resume Next
        If EditMode = True Then
            Save_Btm.Enabled = False
            Validate_Btm.Enabled = True
        End If
    End Sub

    Private Sub CreateInv_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateInv_Btm.Click
        On Error Resume Next
        'Create SO
        SI_Frm.MdiParent = Main_Frm
        ' Opens the invoice form as an MDI child and starts a new invoice. The order ID is written
        ' into its SalesOrder_Txt only afterwards, and FindSO then loads the order from that
        ' field.
        SI_Frm.Show()
        SI_Frm.Focus()
        SI_Frm.CreateNew()

        'Find SO
        SI_Frm.SalesOrder_Txt.Text = TransID_Txt.Text
        SI_Frm.FindSO()
    End Sub

    Private Sub DG_Entry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG_Entry.LostFocus
        On Error Resume Next
        ' Clears the selection highlight when the grid loses focus, guarding against a grid with
        ' no current cell.
        If Not DG_Entry.CurrentCell Is Nothing Then
            DG_Entry.CurrentCell.Selected = False
        End If
    End Sub

    Private Sub Info_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Info_Btm.Click
        On Error Resume Next
        If Info_Pnl.Visible Then
            Info_Pnl.Visible = False
        Else
            Info_Pnl.Visible = True
        End If
    End Sub

    Private Sub SalesAcc_Cbx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SalesAcc_Cbx.KeyDown
        ' F2 in the sales account box is a shortcut for the account lookup button.
        If e.KeyCode = Keys.F2 Then FindAccount_Btm.PerformClick()
    End Sub

    Private Sub DateCreated_Lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateCreated_Lbl.TextChanged
        On Error Resume Next
        ' The panel background shows whether audit data is loaded: WhiteSmoke when the creation
        ' date is empty, Snow otherwise.
        If DateCreated_Lbl.Text = "" Then
            Info_Pnl.BackColor = Color.WhiteSmoke
        Else
            Info_Pnl.BackColor = Color.Snow
        End If
    End Sub

    Private Sub Override_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaxOverride_Chx.CheckedChanged
        On Error Resume Next
        ' The override only takes effect while editing. Checking it makes the tax box editable;
        ' unchecking it locks the box again and reruns Calculations.
        If EditMode = True Then
            If TaxOverride_Chx.Checked = True Then
                Tax_Txt.ReadOnly = False
                Tax_Txt.Focus()
                Tax_Txt.BackColor = Color.White
            Else
                Tax_Txt.ReadOnly = True
                Tax_Txt.BackColor = Color.WhiteSmoke
                Calculations()
            End If
        End If
    End Sub

    Private Sub TransNo_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransNo_Txt.LostFocus
        On Error Resume Next
        'Reset the font style when cursor is clicked somewhere else
        Dim Regularfont As Font
        ' Restores the label to regular 8.25 pt black on a transparent background.
        Regularfont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        TransNo_Lbl.BackColor = Color.Transparent
        TransNo_Lbl.Font = Regularfont
        TransNo_Lbl.ForeColor = Color.Black
    End Sub

    Private Sub Tax_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tax_Txt.TextChanged
        On Error Resume Next
        If EditMode = True Then
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False
        End If
    End Sub

    Private Sub SearchTransNo_Lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindTrans_Btm.Click
        On Error Resume Next
        TransNo_Txt.Focus()
        ' The list dialog is told the calling form, the "SO" transaction type and the fiscal year
        ' before it opens modally.
        SO_SI_List_Frm.FromForm = Me.Name
        SO_SI_List_Frm.TransType = "SO"
        SO_SI_List_Frm.FiscalYear = FiscalYear
        SO_SI_List_Frm.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Each tick adds 100 until the counter reaches 1000. Starting from 0, ten ticks bring it
        ' to 1000, and the eleventh clears every grid cell back to white, resets the counter and
        ' stops the timer.
        If TimerCounter >= 1000 Then
            For r As Integer = 0 To DG_Entry.RowCount - 1
                For c As Integer = 0 To DG_Entry.ColumnCount - 1
                    DG_Entry(c, r).Style.BackColor = Color.White
                Next
            Next
            TimerCounter = 0
            Timer1.Enabled = False
        Else
            TimerCounter += 100
        End If
    End Sub

    Private Sub DG_Entry_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.RowLeave
        On Error Resume Next

        If EditMode = True Then
            ' Totals are recomputed each time the user leaves a grid row during editing.
            Calculations()
        End If
    End Sub

    Private Sub FindCustomer_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindCustomer_Btm.Click
        On Error Resume Next
        CustomerList_Frm.FromForm = Me.Name
        CustomerList_Frm.ShowDialog()
    End Sub

    Private Sub FindAccount_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindAccount_Btm.Click
        On Error Resume Next

        AccountList_Frm.FromForm = Me.Name
        AccountList_Frm.ShowDialog()

    End Sub

    Private Sub Copy_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copy_Btm.Click
        On Error Resume Next
        Copy()
    End Sub

    Private Sub TransID_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransID_Txt.TextChanged
        On Error Resume Next
        ' Export and invoice buttons need both a loaded order and view mode. In every other case
        ' they are disabled and the status label is cleared.
        If TransID_Txt.Text <> "" And EditMode = False Then
            ExportToExcel_Btm.Enabled = True
            ExportToPdf_Btm.Enabled = True
            CreateInv_Btm.Enabled = True
        Else
            ExportToExcel_Btm.Enabled = False
            ExportToPdf_Btm.Enabled = False
            CreateInv_Btm.Enabled = False
            Status_Lbl.Text = ""
        End If

        ' TransID follows the box only for non-empty text, so clearing the box keeps the last ID,
        ' which Delete relies on.
        If TransID_Txt.Text <> "" Then
            TransID = TransID_Txt.Text
        End If

    End Sub

    Private Sub New_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles New_Btm.EnabledChanged
        On Error Resume Next
        ' Every toolbar button's EnabledChanged handler below makes this same call, so the main
        ' menu follows the toolbar state.
        ActivateMainMenu()
    End Sub

    Private Sub Edit_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Edit_Btm.EnabledChanged
        On Error Resume Next
        ActivateMainMenu()
    End Sub

    Private Sub Copy_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Copy_Btm.EnabledChanged
        On Error Resume Next
        ActivateMainMenu()
    End Sub

    Private Sub Delete_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Delete_Btm.EnabledChanged
        On Error Resume Next
        ActivateMainMenu()

    End Sub

    Private Sub Validate_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Validate_Btm.EnabledChanged
        On Error Resume Next
        ActivateMainMenu()
    End Sub

    Private Sub Save_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Save_Btm.EnabledChanged
        On Error Resume Next
        ActivateMainMenu()
    End Sub

    Private Sub Cancel_Btm_EnabledChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Btm.EnabledChanged
        On Error Resume Next
        ActivateMainMenu()
    End Sub

    Private Sub ExportToExl_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.EnabledChanged
        On Error Resume Next
        ActivateMainMenu()
    End Sub

    Private Sub ExportToPdf_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportToPdf_Btm.EnabledChanged
        On Error Resume Next
        ActivateMainMenu()
    End Sub

    Private Sub Tax_Lbl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Tax_Lbl.LinkClicked
        On Error Resume Next
        ' Opening the tax rate settings counts as a change, so an edited entry must be validated
        ' again.
        If EditMode = True Then
            Validate_Btm.Enabled = True
            Save_Btm.Enabled = False
        End If

        ' Closing the control form first makes it reopen as a fresh MDI child. The simulated
        ' clicks then open initial setup and company info, and focus moves to the tax rate field.
        Control_Frm.Close()
        Control_Frm.MdiParent = Main_Frm
        Control_Frm.Show()
        Control_Frm.Focus()
        Control_Frm.InitialSetup_Btm.PerformClick()
        Control_Frm.CompanyInfo_Btm.PerformClick()
        Control_Frm.TaxRate_Txt.Focus()
    End Sub

    Private Sub EmailFile_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Dim ExcelPath As String, PDFPath As String

        ExcelApplication = New Excel.ApplicationClass

        ExcelPath = FolderPath & "\Simple_Blue_Invoice_Service.xls"
        ' The PDF is named after the order inside the configured orders folder. For example,
        ' folder Orders and ID 12 give Orders\Order - 12.pdf.
        PDFPath = CStr(Settings.SaveInSOFolder) & "\Order - " & TransID_Txt.Text & ".pdf"

        'Creat the PDF
        If My.Computer.FileSystem.FileExists(ExcelPath) = True Then
            ExcelWorkbook = ExcelApplication.Workbooks.Open(ExcelPath, , False)
        End If

        If Not ExcelWorkbook Is Nothing Then
            ' Exports the workbook as a standard-quality PDF. By Excel's parameter order, the
            ' flags include document properties, respect print areas and open the file after
            ' publishing.
            ExcelWorkbook.ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, PDFPath, Excel.XlFixedFormatQuality.xlQualityStandard, True, False, Type.Missing, Type.Missing, True)
        End If


        Dim Msg As MailMessage
        'create the mail message
        Msg = New MailMessage("orders@mail.example", "orders@mail.example", InitialSettings.CompanyName & " - Invoice - " & TransID_Txt.Text, "Body")

        'add an attachment
        Msg.Attachments.Add(New Attachment(PDFPath))

        'send the message
        Dim smtp As SmtpClient

        smtp = New SmtpClient("smtpHostAdress", 25)
        smtp.Credentials = New System.Net.NetworkCredential("mailuser", "<smtp-password>")

        smtp.Send(Msg)
        Msg.Dispose()

        ' The workbook and Excel are closed only after the mail is sent, and only if they were
        ' created.
        If Not ExcelWorkbook Is Nothing Then
            ExcelWorkbook.Close(False)
            ExcelWorkbook = Nothing
        End If

        If Not ExcelApplication Is Nothing Then
            ExcelApplication.Quit()
            ExcelApplication = Nothing
        End If

        ' Collecting twice with finalizers in between releases the Excel COM wrappers, so the
        ' Excel process can exit after Quit.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

#End Region
End Class
