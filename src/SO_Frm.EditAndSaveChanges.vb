' Holds the edit-and-save logic of the sales order form. Edit unlocks the header fields and the
' line-item grid and restyles them as editable. SaveChanges writes the header totals, the SO
' record and a full rewrite of the order's SO_Details lines inside a transaction, then runs
' SavedDone and reports the result. The fiscal-year combo either jumps to the setup screens on
' Control_Frm or switches the current FiscalYear and calls Reset. The remaining helpers handle ADO
' currency parameters, COM release, Excel row formatting and ending an Excel process that was
' started within a time window.
Partial Public Class SO_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While Edit has the combo disabled, changes are ignored. Setting SelectedIndex to 0 after
    ''' opening setup raises this event again whenever the index actually changes, so the Else
    ''' branch then makes the first listed year current and calls Reset, unless item 0 is itself the
    ''' setup entry.
    ''' </summary>
    Private Sub FiscalYear_Cbx_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        'If found setting... open setting
        On Error Resume Next

        If FiscalYear_Cbx.Enabled = True Then
            If FiscalYear_Cbx.Text = "...Setup..." Then
                ' The clicks run in order: first open Control_Frm and bring it forward, then step
                ' through InitialSetup, FiscalYear and FYSettings to reach the fiscal-year
                ' settings page.
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()
                FiscalYear_Cbx.SelectedIndex = 0
            Else
                'Set the new FY and update Controls in main form
                FiscalYear = FiscalYear_Cbx.Text
                Reset()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The export and invoice buttons are enabled only when a transaction is loaded (TransID_Txt is
    ''' not empty) and Cancel is disabled, which is the state outside editing. An empty TransID_Txt
    ''' or an enabled Cancel turns all three off.
    ''' </summary>
    Private Sub Cancel_Btm_EnabledChanged(sender As Object, e As EventArgs)
        On Error Resume Next

        If TransID_Txt.Text <> "" And Cancel_Btm.Enabled = False Then
            ExportToExcel_Btm.Enabled = True
            ExportToPdf_Btm.Enabled = True
            CreateInv_Btm.Enabled = True
        Else
            ExportToExcel_Btm.Enabled = False
            ExportToPdf_Btm.Enabled = False
            CreateInv_Btm.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Puts the loaded order into edit mode. It records the totals first, opens the header, PO
    ''' fields and grid for input, and disables navigation, the fiscal-year combo, New, Edit, Copy,
    ''' Delete and the export and invoice buttons so that only Save or Cancel can end the edit.
    ''' </summary>
    Public Sub Edit()
        On Error Resume Next

        Dim i As Integer
        Dim c As Integer

        EditMode = True

        ' The totals are captured as text before any field is unlocked, so the figures from before
        ' the edit are kept even after edits change these labels.
        BeforeEditInvSubtotal = Subtotal_Lbl.Text
        BeforeEditInvTax = Tax_Txt.Text
        BeforeEditInvTotal = Total_Lbl.Text

        'Enable transaction basic fields
        TransDate_Dtp.Enabled = True
        OrderDate_Dtp.Enabled = True
        OrderNo_Txt.ReadOnly = False
        OrderNo_Txt.BackColor = Color.White
        CustomerID_Txt.ReadOnly = False
        CustomerID_Txt.BackColor = Color.White
        Job_Txt.ReadOnly = False
        Job_Txt.BackColor = Color.White
        TransNo_Txt.ReadOnly = True
        FiscalYear_Cbx.Enabled = False
        TransNavigation_Pnl.Enabled = False
        OrderNo_Txt.ReadOnly = False
        CustomerID_Txt.ReadOnly = False
        FindTrans_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = False
        TransDesc_Txt.Focus()

        'Alter buttons and menus enabled
        New_Btm.Enabled = False
        Main_Frm.New_Tsm.Enabled = False
        Save_Btm.Enabled = True
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Copy_Btm.Enabled = False
        Delete_Btm.Enabled = False
        CreateInv_Btm.Enabled = False
        ExportToExcel_Btm.Enabled = False
        ExportToPdf_Btm.Enabled = False
        TransDesc_Txt.BackColor = Color.White
        OrderDate_Dtp.Enabled = True
        OrderNo_Txt.BackColor = Color.White
        CustomerID_Txt.BackColor = Color.White
        TaxOverride_Chx.Enabled = True

        ' Tax can be typed in only when the override box is checked; otherwise it stays read-only
        ' with the grey background.
        If TaxOverride_Chx.Checked Then
            Tax_Txt.BackColor = Color.White
            Tax_Txt.ReadOnly = False
        Else
            Tax_Txt.BackColor = Color.WhiteSmoke
            Tax_Txt.ReadOnly = True
        End If

        'PO
        Job_Txt.ReadOnly = False
        Job_Txt.ReadOnly = False
        Job_Txt.BackColor = Color.White
        Salesperson_Txt.ReadOnly = False
        Salesperson_Txt.BackColor = Color.White
        Salesperson_Txt.ReadOnly = False
        PaymentTerms_Txt.ReadOnly = False
        PaymentTerms_Txt.ReadOnly = False
        PaymentTerms_Txt.BackColor = Color.White
        DueDate_Dtp.Enabled = True
        DueDate_Dtp.BackColor = Color.White
        Job_Lbl.BackColor = Color.CadetBlue
        Job_Lbl.ForeColor = Color.White
        Salesperson_Lbl.BackColor = Color.CadetBlue
        Salesperson_Lbl.ForeColor = Color.White
        PaymentTerms_Lbl.BackColor = Color.CadetBlue
        PaymentTerms_Lbl.ForeColor = Color.White
        DueDate_Lbl.BackColor = Color.CadetBlue
        DueDate_Lbl.ForeColor = Color.White

        'Enable datagrid editing cell formating
        Item.HeaderCell.Style.BackColor = Color.CadetBlue
        Item.HeaderCell.Style.ForeColor = Color.White
        Desc.HeaderCell.Style.BackColor = Color.CadetBlue
        Desc.HeaderCell.Style.ForeColor = Color.White
        Qty.HeaderCell.Style.BackColor = Color.CadetBlue
        Qty.HeaderCell.Style.ForeColor = Color.White
        UnitPrice.HeaderCell.Style.BackColor = Color.CadetBlue
        UnitPrice.HeaderCell.Style.ForeColor = Color.White
        Total.HeaderCell.Style.BackColor = Color.CadetBlue
        Total.HeaderCell.Style.ForeColor = Color.White
        DG_Entry.AllowUserToAddRows = True
        DG_Entry.ReadOnly = False
        DG_Entry.GridColor = Color.LightSteelBlue
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White

        ' Cell-level styles take priority over DefaultCellStyle, so each existing cell is
        ' repainted white one by one. With no rows, the loops do nothing.
        For i = 0 To DG_Entry.RowCount - 1
            For c = 0 To DG_Entry.Columns.Count - 1
                DG_Entry(c, i).Style.BackColor = Color.White
            Next
        Next

        Dim ft As Font
        ft = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Item.HeaderCell.Style.Font = ft
        UnitPrice.HeaderCell.Style.Font = ft
        Qty.HeaderCell.Style.Font = ft
        Total.HeaderCell.Style.Font = ft
        Desc.HeaderCell.Style.Font = ft

        If Not DG_Entry.CurrentCell Is Nothing Then DG_Entry.ClearSelection()

        ' This runs last, so the focus ends on the transaction date and overrides the earlier
        ' TransDesc_Txt.Focus().
        TransDate_Dtp.Focus()
    End Sub

    ''' <summary>
    ''' Any error jumps to INV_SaveChanges, which rolls back and closes every connection that is
    ''' still open, so nothing from a failed save is committed.
    ''' </summary>
    Public Sub SaveChanges()
        'Save the changes to this trans
        On Error GoTo INV_SaveChanges

        Dim Cnn As New ADODB.Connection
        Dim Cmd As New ADODB.Command
        Dim Rs As New ADODB.Recordset

        Dim Cnn1 As New ADODB.Connection
        Dim Cmd1 As New ADODB.Command
        Dim Rs1 As New ADODB.Recordset

        Dim Cnn2 As New ADODB.Connection
        Dim Cmd2 As New ADODB.Command
        Dim Rs2 As New ADODB.Recordset

        Dim Cnn3 As New ADODB.Connection
        Dim Cmd3 As New ADODB.Command
        Dim Rs3 As New ADODB.Recordset

        Dim sSQLCmd As String

        Dim Cnn4 As New ADODB.Connection
        Dim Cmd4 As New ADODB.Command
        Dim Rs4 As New ADODB.Recordset

        Dim Cnn5 As New ADODB.Connection
        Dim Cmd5 As New ADODB.Command
        Dim Rs5 As New ADODB.Recordset

        Dim Cnn6 As New ADODB.Connection
        Dim Cmd6 As New ADODB.Command
        Dim Rs6 As New ADODB.Recordset

        Dim i As Integer
        Dim c As Integer

        'Update Trans table
        Cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        Cnn.Open()
        Cnn.BeginTrans()
        Cmd.ActiveConnection = Cnn
        Cmd.CommandText = "Update Transactions " &
                            "set Amount=?" &
                            ", Trans_Desc=?" &
                            ", Last_Updated=?" &
                            " where Transactions.Trans_ID=?"
        ' ADO binds the ? placeholders by position, so each Add call must follow the order of its
        ' placeholders. Here that order is amount, description, timestamp text, then Trans_ID.
        AddNumberParam(Cmd, InvTotal)
        AddTextParam(Cmd, TransDesc_Txt.Text)
        AddTextParam(Cmd, Today & " " & TimeOfDay)
        AddTextParam(Cmd, TransID_Txt.Text)
        Cmd.Execute()

        'Update SO
        Cnn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        Cnn1.Open()
        Cnn1.BeginTrans()
        Cmd1.ActiveConnection = Cnn
        Cmd1.CommandText = "Update SO " &
                            "set SO.Trans_Desc=?" &
                            ", SO.SO_No=?" &
                            ", SO.SO_Date=?" &
                            ", SO.Customer_ID=?" &
                            ", SO.Job=?" &
                            ", SO.Salesperson=?" &
                            ", SO.Payment_Terms=?" &
                            ", SO.Due_Date=?" &
                            ", SO.Subtotal=?" &
                            ", SO.Tax=?" &
                            ", SO.Total=?" &
                            " where SO.Trans_ID=?"
        ' There are twelve parameters in placeholder order: eleven SET values followed by Trans_ID
        ' for the WHERE clause. The dates are passed as their string form from CStr.
        AddTextParam(Cmd1, TransDesc_Txt.Text)
        AddTextParam(Cmd1, OrderNo_Txt.Text)
        AddTextParam(Cmd1, CStr(OrderDate_Dtp.Value))
        AddTextParam(Cmd1, CustomerID_Txt.Text)
        AddTextParam(Cmd1, Job_Txt.Text)
        AddTextParam(Cmd1, Salesperson_Txt.Text)
        AddTextParam(Cmd1, PaymentTerms_Txt.Text)
        AddTextParam(Cmd1, CStr(DueDate_Dtp.Value))
        AddNumberParam(Cmd1, InvSubtotal)
        AddNumberParam(Cmd1, InvTax)
        AddNumberParam(Cmd1, InvTotal)
        AddTextParam(Cmd1, TransID_Txt.Text)
        Cmd1.Execute()

        'Update SO_Details

        Cnn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        Cnn3.Open()
        Cnn3.BeginTrans()
        ' The order's detail lines are replaced instead of merged. Every stored row for this
        ' Trans_ID is deleted, then the grid rows are inserted again.
        sSQLCmd = "select * from SO_Details where SO_Details.Trans_ID = ?"
        Cmd3.ActiveConnection = Cnn
        Cmd3.CommandText = sSQLCmd
        AddTextParam(Cmd3, TransID_Txt.Text)
        ' A static cursor gives a reliable RecordCount, so the delete loop runs exactly that many
        ' times, deleting the current row and then moving to the next.
        Rs3.Open(Cmd3, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If Rs3.RecordCount > 0 Then
            Rs3.MoveFirst()
            For i = 0 To Rs3.RecordCount - 1
                Rs3.Delete()
                Rs3.MoveNext()
            Next
        End If

        For c = 0 To DG_Entry.RowCount - 1
            ' A row is saved only when columns 0, 2 and 3 (mapped below to Qty, Unit_Price and
            ' Item_Total) are all nonzero, with DBNull counted as 0. For example, Qty 2 with price
            ' 0 is skipped, and Qty 2, price 5, total 10 is saved.
            If If(IsDBNull(DG_Entry.Item(0, c).Value), 0, DG_Entry.Item(0, c).Value) <> 0 And
                    If(IsDBNull(DG_Entry.Item(2, c).Value), 0, DG_Entry.Item(2, c).Value) <> 0 And
                    If(IsDBNull(DG_Entry.Item(3, c).Value), 0, DG_Entry.Item(3, c).Value) <> 0 Then
                Rs3.AddNew()
                Rs3.Fields("Trans_ID").Value = TransID_Txt.Text
                Rs3.Fields("Fiscal_Year").Value = FiscalYear
                Rs3.Fields("Item_Desc").Value = DG_Entry.Item(1, c).Value
                If DG_Entry.Item(0, c).Value IsNot DBNull.Value Then Rs3.Fields("Qty").Value = DG_Entry.Item(0, c).Value
                If DG_Entry.Item(2, c).Value IsNot DBNull.Value Then Rs3.Fields("Unit_Price").Value = DG_Entry.Item(2, c).Value
                If DG_Entry.Item(3, c).Value IsNot DBNull.Value Then Rs3.Fields("Item_Total").Value = DG_Entry.Item(3, c).Value
                ' Line_Index stores the grid row position, not a running count. If row 1 of three
                ' is skipped, the saved indexes are 0 and 2.
                Rs3.Fields("Line_Index").Value = c
                Rs3.Update()
            End If
        Next

        Rs3.Close()

        ' Every statement above ran on Cnn, so its commit saves the order as one unit, only after
        ' every statement has succeeded; the other connections commit empty transactions.
        If Cnn.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn.CommitTrans()
            Cnn.Close()
        End If
        If Cnn1.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn1.CommitTrans()
            Cnn1.Close()
        End If
        If Cnn3.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn3.CommitTrans()
            Cnn3.Close()
        End If

        ' SavedDone runs only after all commits have succeeded. After that come the confirmation
        ' box, the status-bar text and the InfoTimer, and InfoAll keeps a copy of the status text.
        SavedDone()

        MsgBox("Order saved successfully!", MsgBoxStyle.OkOnly, "Sales Order")
        NewInfo = "Order saved!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Exit Sub

INV_SaveChanges:

        ' Connections that were never opened are in the closed state and are skipped, so this
        ' block is correct whatever step failed.
        If Cnn.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn.RollbackTrans()
            Cnn.Close()
        End If
        If Cnn1.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn1.RollbackTrans()
            Cnn1.Close()
        End If
        If Cnn2.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn2.RollbackTrans()
            Cnn2.Close()
        End If
        If Cnn3.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn3.RollbackTrans()
            Cnn3.Close()
        End If
        If Cnn4.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn4.RollbackTrans()
            Cnn4.Close()
        End If
        If Cnn5.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn5.RollbackTrans()
            Cnn5.Close()
        End If
        If Cnn6.State = ADODB.ObjectStateEnum.adStateOpen Then
            Cnn6.RollbackTrans()
            Cnn6.Close()
        End If

        ' DBCheckCommunicated sets DBConnected. If it is False the form is disposed; otherwise the
        ' user sees a general error message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Appends one input parameter of ADO currency type with the value passed in. It has no name,
    ''' so only its position in the Parameters collection decides which ? it fills.
    ''' </summary>
    Private Sub AddNumberParam(ByVal Command As ADODB.Command, ByVal Value As Decimal)
        Command.Parameters.Append(Command.CreateParameter("", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, Value))
    End Sub

    ''' <summary>
    ''' ReleaseComObject returns the remaining count of references to the COM object, so the loop
    ''' keeps calling it until that count reaches 0. Any exception, such as o not being a COM
    ''' object, is caught and ignored.
    ''' </summary>
    Private Sub NAR(ByVal o As Object)
        Try
            Do While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
            Loop
        Catch
        Finally
            o = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies one cell from the first worksheet of the source workbook and pastes only its
    ''' formatting onto a whole row of the destination's first worksheet. The copy goes through the
    ''' clipboard, and with On Error Resume Next a failed step is skipped silently.
    ''' </summary>
    Sub CopyFormat(ByRef rwbkDst As Microsoft.Office.Interop.Excel.Workbook, ByVal vlngDstRowNum As Integer, ByRef rwbkSrc As Microsoft.Office.Interop.Excel.Workbook, ByVal vlngSrcRowNum As Integer, ByVal vlngSrcColNum As Integer)
        On Error Resume Next

        rwbkSrc.Worksheets(1).Cells(vlngSrcRowNum, vlngSrcColNum).Copy()
        rwbkDst.Worksheets(1).Rows.Item(vlngDstRowNum).PasteSpecial(Paste:=Microsoft.Office.Interop.Excel.Constants.xlPasteFormats, Operation:=Microsoft.Office.Interop.Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
    End Sub

    ''' <summary>
    ''' Kills the first EXCEL process whose start time falls between datestart and dateEnd, both
    ''' ends included. Exit For makes sure at most one process is ended, even if several started in
    ''' that window.
    ''' </summary>
    Private Sub End_Excel_App(ByVal datestart As Date, ByVal dateEnd As Date)
        On Error Resume Next

        Dim proc() As Process
        proc = Process.GetProcessesByName("EXCEL")
        For Each Temp As Process In proc
            If Temp.StartTime >= datestart And Temp.StartTime <= dateEnd Then
                Temp.Kill()
                Exit For
            End If
        Next
    End Sub
End Class
