' Deletes a sales invoice and handles the form's toolbar buttons and field events, with Excel and
' COM cleanup helpers alongside. Delete stops if any receipt detail row points at the invoice.
' Otherwise it removes the invoice's rows from Transactions, SI, GL and SI_DeTails, sets any
' linked sales order back to Open, and reduces the invoice's period amounts in the movements table
' before recalculating balances. The Edit button runs the same receipt check, but first refuses a
' date inside a Locked fiscal year. Changing the transaction date or sales account while EditMode
' is set disables Save and enables Validate, so a changed invoice must be validated again before
' it can be saved.
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls ReleaseComObject until the runtime reference count reaches zero, so one call drops
    ''' every reference this process holds on the object; any exception, such as a non-COM argument,
    ''' is swallowed. Because o is ByVal, setting it to Nothing clears only the local copy, not the
    ''' caller's variable.
    ''' </summary>
    Private Sub NAR(ByVal o As Object)
        Try
            While (System.Runtime.InteropServices.Marshal.ReleaseComObject(o) > 0)
            End While
        Catch
        Finally
            o = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Copies the single source cell at (vlngSrcRowNum, vlngSrcColNum) on the first worksheet of
    ''' rwbkSrc to the clipboard, then pastes only its formats across the whole row vlngDstRowNum on
    ''' the first worksheet of rwbkDst; with Resume Next any failure is passed over silently.
    ''' </summary>
    Public Sub CopyFormat(ByRef rwbkDst As Excel.Workbook, ByVal vlngDstRowNum As Integer, ByRef rwbkSrc As Excel.Workbook, ByVal vlngSrcRowNum As Integer, ByVal vlngSrcColNum As Integer)
        On Error Resume Next
        rwbkSrc.Worksheets(1).Cells(vlngSrcRowNum, vlngSrcColNum).Copy()
        rwbkDst.Worksheets(1).Rows.Item(vlngDstRowNum).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
    End Sub
    ''' <summary>
    ''' Kills at most one Excel process, the first one found whose start time lies in the inclusive
    ''' window from datestart to dateEnd; errors are ignored.
    ''' </summary>
    Private Sub End_Excel_App(ByVal datestart As DateTime, ByVal dateEnd As DateTime)
        On Error Resume Next
        Dim excelProcesses As Process()
        excelProcesses = Process.GetProcessesByName("EXCEL")
        For Each p As Process In excelProcesses
            ' Example: with a window of 10:00:00 to 10:00:05, a process started at 10:00:03 is
            ' killed and one started at 09:59:58 is left running.
            If p.StartTime >= datestart And p.StartTime <= dateEnd Then
                p.Kill()
                Exit For
            End If
        Next
    End Sub
    Public Sub Delete()
        On Error GoTo ErrLabel
        Dim oSIConn As New ADODB.Connection
        Dim oSICom As New ADODB.Command
        Dim oSIRec As New ADODB.Recordset
        Dim SQLSI As String

        Dim oRCConn As New ADODB.Connection
        Dim oRCCom As New ADODB.Command
        Dim oRCRec As New ADODB.Recordset

        Dim oConnGL As New ADODB.Connection
        Dim oComGL As New ADODB.Command
        Dim oRecGL As New ADODB.Recordset

        Dim oConnRCDeT As New ADODB.Connection
        Dim oComRCDeT As New ADODB.Command
        Dim oRecRCDeT As New ADODB.Recordset

        Dim oSOConnExe As New ADODB.Connection
        Dim oSOComExe As New ADODB.Command
        Dim oSORecExe As New ADODB.Recordset
        Dim SQLSO As String

        Dim oConnExe As New ADODB.Connection
        Dim oComExe As New ADODB.Command
        Dim oRecExe As New ADODB.Recordset
        Dim sqlPrevMvts As String

        Dim oConnJO As New ADODB.Connection
        Dim oComJO As New ADODB.Command
        Dim oRecJO As New ADODB.Recordset

        ' The totals are captured from the form before anything is removed, because these are the
        ' amounts the movements rows are reduced by later; an empty or non-numeric value makes
        ' CDec fail and jumps to ErrLabel before any connection is open.
        BeforeEditInvSubtotal = CDec(Subtotal_Lbl.Text)
        BeforeEditInvTax = CDec(Tax_Txt.Text)
        BeforeEditInvTotal = CDec(Total_Lbl.Text)

        'Check if invoice is attached to receipt
        SQLSI = "select * from RC_Details where RC_Details.Inv_Trans_ID ='" & TransID_Txt.Text.Replace("'", "''") & "'"

        With oSIConn
            ' Every connection in this method builds the same Jet connection string from
            ' FolderPath and DBFileName, so they all open the same database file.
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
        End With
        oSIRec.Open(SQLSI, oSIConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' Any linked receipt detail blocks the delete: the first matching row's Trans_ID names the
        ' receipt, then CancelDone and FindEntry run and the method returns with nothing changed.
        If oSIRec.RecordCount > 0 Then
            oSIRec.MoveFirst()
            MsgBox("This Invoice can not be deleted because a receipt is already applied to it!" & vbCrLf & vbCrLf & "This invoice is linked to receipt " & oSIRec.Fields("Trans_ID").Value & ". Please edit this receipt or delete it and try again!")
            Call CancelDone()
            Call FindEntry()
            oSIRec.Close()
            oSIConn.Close()
            Exit Sub
        Else
            oSIRec.Close()
            oSIConn.Close()

        End If


        'Find the AccId for Account Titles
        Dim CustAccId As String
        Dim SalesAccId As String
        Dim TaxAccId As String

        ' One query fetches up to three COA rows: the customer and sales accounts by name, plus
        ' one fixed Acc_ID.
        SQLSI = "select * from COA where COA.Account ='" & ReplaceApost(Customer_Cbx.Text) & "' or COA.Account ='" & ReplaceApost(SalesAcc_Cbx.Text) & "' or COA.Acc_ID ='2030003'"
        With oSIConn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
        End With

        oSIRec.Open(SQLSI, oSIConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If oSIRec.RecordCount > 0 Then
            Do While oSIRec.EOF = False
                ' A row whose Account equals the customer text fills CustAccId, one equal to the
                ' sales text fills SalesAccId, and any other row fills TaxAccId. A name that is
                ' not found leaves its ID as Nothing, which joins the movements query as an empty
                ' string. If the customer and sales names are equal, the first branch wins.
                If oSIRec.Fields("Account").Value = Customer_Cbx.Text Then
                    CustAccId = oSIRec.Fields("Acc_ID").Value
                ElseIf oSIRec.Fields("Account").Value = SalesAcc_Cbx.Text Then
                    SalesAccId = oSIRec.Fields("Acc_ID").Value
                Else
                    TaxAccId = oSIRec.Fields("Acc_ID").Value
                End If

                oSIRec.MoveNext()
            Loop
        End If

        oSIRec.Close()

        oSIConn.Close()

        '////////////////////////////////////////
        With oSIConn
            ' Every delete and update below runs inside this connection's transaction and is not
            ' committed until the end of the method.
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            .BeginTrans()
        End With
        With oSICom
            .ActiveConnection = oSIConn
            ' Quotes in the ID are doubled, as Jet SQL requires inside a literal; the same key is
            ' used for every delete below.
            .CommandText = "Delete from Transactions where Transactions.Trans_Id='" & TransID_Txt.Text.Replace("'", "''") & "'"
            .Execute()
        End With
        '////////////////////////////////////////
        With oRCConn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            .BeginTrans()
        End With
        With oRCCom
            .ActiveConnection = oSIConn
            .CommandText = "Delete from SI where SI.Trans_Id='" & TransID_Txt.Text.Replace("'", "''") & "'"
            .Execute()
        End With


        ' A blank SalesOrder_Txt skips this step. Otherwise the first SO row with that Trans_ID
        ' gets Status Open again, and because the recordset is opened on oSIConn the Update falls
        ' inside that transaction.
        If SalesOrder_Txt.Text <> "" Then
            'Update salesOrder Records
            SQLSO = "select * from SO where SO.Trans_ID = '" & SalesOrder_Txt.Text.Replace("'", "''") & "'"
            With oSOConnExe
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
                .BeginTrans()
            End With
            oSORecExe.Open(SQLSO, oSIConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If oSORecExe.RecordCount > 0 Then
                oSORecExe.MoveFirst()

                oSORecExe.Fields("Status").Value = "Open"
                oSORecExe.Update()
            End If
        End If


        '//////////////////////////////////////////
        With oConnGL
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            .BeginTrans()
        End With
        With oComGL
            .ActiveConnection = oSIConn
            .CommandText = "Delete from GL where GL.Trans_Id='" & TransID_Txt.Text.Replace("'", "''") & "'"
            .Execute()
        End With

        '/////////////////////////////////////////
        With oConnRCDeT
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            .BeginTrans()
        End With
        With oComRCDeT
            .ActiveConnection = oSIConn
            .CommandText = "Delete from SI_DeTails where SI_DeTails.Trans_Id='" & TransID_Txt.Text.Replace("'", "''") & "'"
            .Execute()
        End With
        ''////////////////////////////////////
        Period = PeriodCol(InitialSettings.FYMthsNoToIndex(TransDate_Dtp.Value.Month))
        ' Rows are matched only by the three IDs found above and one fixed Acc_ID, with no other
        ' filter, so every movements row for those accounts is adjusted.
        sqlPrevMvts = "select * from movements where movements.Acc_ID ='" & CustAccId & "' or  movements.Acc_ID='" & SalesAccId & "' or movements.Acc_ID ='" & TaxAccId & "' or movements.Acc_ID = '3010001'"
        With oConnExe
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            .BeginTrans()
        End With
        oRecExe.Open(sqlPrevMvts, oSIConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' The loop below runs RecordCount times, so an empty result skips it entirely.
        If oRecExe.RecordCount > 0 Then
            oRecExe.MoveFirst()
        End If
        ' Each account's period value is reduced by what the invoice added. Example: with Subtotal
        ' 100, Tax 15 and Total 115, the customer row drops by 115, the sales row and the 3010001
        ' row each drop by 100, and the tax row drops by 15. The checks run in order, so a row
        ' matching two IDs is reduced only once, by its first match.
        For i As Integer = 0 To oRecExe.RecordCount - 1
            'If the account is RC
            If oRecExe.Fields("Acc_ID").Value = CustAccId Then
                oRecExe.Fields(Period).Value -= BeforeEditInvTotal
            ElseIf oRecExe.Fields("Acc_ID").Value = SalesAccId Then
                oRecExe.Fields(Period).Value -= BeforeEditInvSubtotal
            ElseIf oRecExe.Fields("Acc_ID").Value = TaxAccId Then
                oRecExe.Fields(Period).Value -= BeforeEditInvTax
            ElseIf oRecExe.Fields("Acc_ID").Value = "3010001" Then
                oRecExe.Fields(Period).Value -= BeforeEditInvSubtotal
            End If

            ' Under an optimistic lock, moving off a record with a changed field saves that
            ' change, so no explicit Update is needed.
            oRecExe.MoveNext()

        Next

        ' Every step above ran on oSIConn, so its commit saves the delete as one unit; the other
        ' connections commit empty transactions. An error before this point rolls it all back.
        If oSIConn.State = ObjectStateEnum.adStateOpen Then
            oSIConn.CommitTrans()
            oSIConn.Close()
        End If
        If oRCConn.State = ObjectStateEnum.adStateOpen Then
            oRCConn.CommitTrans()
            oRCConn.Close()
        End If
        If oConnGL.State = ObjectStateEnum.adStateOpen Then
            oConnGL.CommitTrans()
            oConnGL.Close()
        End If
        If oConnRCDeT.State = ObjectStateEnum.adStateOpen Then
            oConnRCDeT.CommitTrans()
            oConnRCDeT.Close()
        End If
        If oSOConnExe.State = ObjectStateEnum.adStateOpen Then
            oSOConnExe.CommitTrans()
            oSOConnExe.Close()
        End If
        If oConnExe.State = ObjectStateEnum.adStateOpen Then
            oConnExe.CommitTrans()
            oConnExe.Close()
        End If
        If oConnJO.State = ObjectStateEnum.adStateOpen Then
            oConnJO.CommitTrans()
            oRecJO.Close()
            oConnJO.Close()
        End If
        ' Balances are recalculated only after commit, once for each of the four accounts touched.
        ' The parentheses pass FiscalYear as a value, so the call cannot change the variable even
        ' if the parameter is ByRef.
        Call CalculateBalance((FiscalYear), CustAccId)
        Call CalculateBalance((FiscalYear), SalesAccId)
        Call CalculateBalance((FiscalYear), TaxAccId)
        Call CalculateBalance((FiscalYear), "3010001")
        Call DeleteDone()
        MsgBox("Invoice Deleled successfully!")
        Exit Sub
' Errors raised anywhere after On Error GoTo land here. Each connection that is still open is
' rolled back and closed, and a connection that was never opened is skipped by its state check.
ErrLabel:
        If oSIConn.State = ObjectStateEnum.adStateOpen Then
            oSIConn.RollbackTrans()
            oSIConn.Close()
        End If
        If oRCConn.State = ObjectStateEnum.adStateOpen Then
            oRCConn.RollbackTrans()
            oRCConn.Close()
        End If
        If oConnGL.State = ObjectStateEnum.adStateOpen Then
            oConnGL.RollbackTrans()
            oConnGL.Close()
        End If
        If oConnRCDeT.State = ObjectStateEnum.adStateOpen Then
            oConnRCDeT.RollbackTrans()
            oConnRCDeT.Close()
        End If
        If oSOConnExe.State = ObjectStateEnum.adStateOpen Then
            oSOConnExe.RollbackTrans()
            oSOConnExe.Close()
        End If
        If oConnExe.State = ObjectStateEnum.adStateOpen Then
            oConnExe.RollbackTrans()
            oConnExe.Close()
        End If
        If oConnJO.State = ObjectStateEnum.adStateOpen Then
            oConnJO.RollbackTrans()
            oConnJO.Close()
        End If
        ' Once DBCheckCommunicated has run, a false DBConnected makes the form dispose itself
        ' instead of showing the generic message.
        Call DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)
        End If
    End Sub
    ''' <summary>
    ''' Returns every entry field, label and grid row to blank and sets all three date pickers to
    ''' today; Resume Next lets the remaining lines run if one assignment fails. Setting
    ''' TransDate_Dtp.Value to a different date raises TransDate_Dtp_ValueChanged, which in EditMode
    ''' disables Save and enables Validate unless fiscal year setup is pending.
    ''' </summary>
    Public Sub Reset()
        On Error Resume Next
        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""
        SalesOrder_Txt.Text = ""
        TransDesc_Txt.Text = ""
        TransDesc_Txt.Text = ""
        InvoiceDate_Dtp.Text = ""
        InvoiceNo_Txt.Text = ""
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
        InvoiceDate_Dtp.Value = Today
        DueDate_Dtp.Value = Today

        Status_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""
    End Sub

    ''' <summary>
    ''' The pending-setup check comes first. While FiscalYear_Cbx shows ...Setup..., a Yes answer
    ''' clicks through Main_Frm's control button and Control_Frm's setup buttons in the order shown,
    ''' and the edit-mode toggle is skipped. Otherwise, in EditMode, a date change forces a fresh
    ''' validation before saving. No and Cancel do nothing, and exceptions are swallowed.
    ''' </summary>
    Private Sub TransDate_Dtp_ValueChanged(sender As Object, e As EventArgs) Handles TransDate_Dtp.ValueChanged
        Try
            If FiscalYear_Cbx.Text = "...Setup..." Then
                If MsgBox("Fiscal Years settings need to be completed first before posting any entries!" & vbCrLf & vbCrLf & "The setup will take just few seconds. Would you like to start it now?", MsgBoxStyle.YesNoCancel, "Journal Entries") = MsgBoxResult.Yes Then
                    Main_Frm.Control_Btm.PerformClick()

                    Control_Frm.Focus()
                    Control_Frm.Activate()

                    Control_Frm.InitialSetup_Btm.PerformClick()

                    Control_Frm.FiscalYear_Btm.PerformClick()
                    Control_Frm.FYSettings_Btm.PerformClick()

                End If
            ElseIf EditMode = True Then
                Validate_Btm.Enabled = True
                Save_Btm.Enabled = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A blank TransID_Txt marks an invoice that has not been saved yet, which goes to Save;
    ''' otherwise SaveChanges handles the existing one. Resume Next lets the cursor be reset even if
    ''' either call fails.
    ''' </summary>
    Private Sub Save_Btm_Click(sender As Object, e As EventArgs) Handles Save_Btm.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        If TransID_Txt.Text = "" Then
            Save()
        Else
            SaveChanges()
        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub New_Btm_Click(sender As Object, e As EventArgs) Handles New_Btm.Click
        On Error Resume Next

        CreateNew()

    End Sub

    ''' <summary>
    ''' Two checks gate Edit: the transaction date must not fall in a Locked fiscal year, and no
    ''' receipt detail row may reference this invoice. Each check opens and closes its own recordset
    ''' on oTestConn.
    ''' </summary>
    Private Sub Edit_Btm_Click(sender As Object, e As EventArgs) Handles Edit_Btm.Click
        On Error Resume Next
        'Check if year is locked
        Dim oTestConn As New ADODB.Connection
        Dim oTestCom As New ADODB.Command
        Dim oTestRec As New ADODB.Recordset
        Dim SQLTest As String

        SQLTest = "select * from FiscalYears"
        With oTestConn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
        End With

        oTestRec.Open(SQLTest, oTestConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If oTestRec.RecordCount > 0 Then
            oTestRec.MoveFirst()
            For i As Integer = 0 To oTestRec.RecordCount - 1
                ' The bounds are inclusive, so a date equal to FirstDayinFY or LastDayinFY matches
                ' its row. A date outside every fiscal year lets the edit go on.
                If TransDate_Dtp.Value >= oTestRec.Fields("FirstDayinFY").Value And TransDate_Dtp.Value.Date <= oTestRec.Fields("LastDayinFY").Value Then
                    ' The first row whose range contains the date decides: an unlocked year ends
                    ' the search, while a Locked year shows the message and stops the edit.
                    If oTestRec.Fields("Status").Value <> "Locked" Then
                        Exit For
                    Else
                        MsgBox("This Invoice can not be edited because Fiscal Year: " & FiscalYear & " is already closed!", MsgBoxStyle.Critical, Text)
                        TransDate_Dtp.Focus()
                        oTestRec.Close()
                        oTestConn.Close()
                        Exit Sub
                    End If
                Else
                    ' MoveNext runs only when the row does not match, which keeps the counter and
                    ' the current record in step.
                    oTestRec.MoveNext()
                End If
            Next
        End If

100:
        oTestRec.Close()
        oTestConn.Close()

        'Check if invoice is attached to receipt
        SQLTest = "select * from RC_Details where RC_Details.Inv_Trans_ID ='" & TransID_Txt.Text.Replace("'", "''") & "'"

        With oTestConn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
        End With
        oTestRec.Open(SQLTest, oTestConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' Mirrors the receipt check in Delete, except that a linked receipt only shows the message
        ' here; CancelDone and FindEntry are not called.
        If oTestRec.RecordCount > 0 Then
            oTestRec.MoveFirst()
            MsgBox("This Invoice can not be edited because a receipt is already applied to it!" & vbCrLf & vbCrLf & "This invoice is linked to receipt " & oTestRec.Fields("Trans_ID").Value & ". Please edit this receipt or delete it and try again!")
        Else
            Edit()
        End If

        oTestRec.Close()
        oTestConn.Close()
    End Sub

    Private Sub Delete_Btm_Click(sender As Object, e As EventArgs) Handles Delete_Btm.Click
        On Error Resume Next
        ' Only Yes proceeds; No and Cancel leave the invoice untouched.
        If MsgBox("Are you sure you want to delete this Order?", MsgBoxStyle.YesNoCancel, "Order") = MsgBoxResult.Yes Then
            Delete()
        End If

    End Sub

    Private Sub Validate_Btm_Click(sender As Object, e As EventArgs) Handles Validate_Btm.Click
        On Error Resume Next

        Validate()
    End Sub

    Private Sub Cancel_Btm_Click(sender As Object, e As EventArgs) Handles Cancel_Btm.Click
        On Error Resume Next
        ' Any answer other than Yes returns early and keeps the entry as it is.
        If MsgBox("Are you sure you want to cancel this entry?", MsgBoxStyle.YesNoCancel, Text) <> MsgBoxResult.Yes Then
            Exit Sub
        Else
            Call CancelDone()
        End If
    End Sub

    ''' <summary>
    ''' Changing the sales account while editing forces a fresh validation before saving, just as
    ''' the transaction date handler does.
    ''' </summary>
    Private Sub SalesAcc_Cbx_TextChanged(sender As Object, e As EventArgs) Handles SalesAcc_Cbx.TextChanged
        On Error Resume Next
        If EditMode = True Then
            Save_Btm.Enabled = False
            Validate_Btm.Enabled = True
        End If

    End Sub

    Private Sub DG_Entry_LostFocus(sender As Object, e As EventArgs) Handles DG_Entry.LostFocus
        On Error Resume Next
        ' Clearing the selection on focus loss leaves no grid row highlighted while another
        ' control is active.
        DG_Entry.ClearSelection()


    End Sub

    Private Sub Info_Btm_Click(sender As Object, e As EventArgs) Handles Info_Btm.Click
        On Error Resume Next

        If Info_Pnl.Visible = True Then
            Info_Pnl.Visible = False
        Else
            Info_Pnl.Visible = True
        End If
    End Sub

    Private Sub SalesAcc_Cbx_KeyDown(sender As Object, e As KeyEventArgs) Handles SalesAcc_Cbx.KeyDown
        On Error Resume Next
        ' F2 in the sales account box is a shortcut for FindAccount_Btm.
        If e.KeyCode = Keys.F2 Then
            FindAccount_Btm.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The panel colour follows whether a creation date is shown: blank text, as after Reset, gives
    ''' WhiteSmoke, and any text gives Snow.
    ''' </summary>
    Private Sub DateCreated_Lbl_TextChanged(sender As Object, e As EventArgs) Handles DateCreated_Lbl.TextChanged
        On Error Resume Next
        If DateCreated_Lbl.Text = "" Then
            Info_Pnl.BackColor = Color.WhiteSmoke
        Else
            Info_Pnl.BackColor = Color.Snow
        End If
    End Sub

    ''' <summary>
    ''' Has an effect only in EditMode. Checking the box opens Tax_Txt for manual input and focuses
    ''' it; unchecking it locks the box again and reruns Calculations().
    ''' </summary>
    Private Sub Override_Chx_CheckedChanged(sender As Object, e As EventArgs) Handles TaxOverride_Chx.CheckedChanged
        On Error Resume Next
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

    ''' <summary>
    ''' Restores TransNo_Lbl to regular 8.25-point black text on a transparent background each time
    ''' the number box loses focus; a new Font is built on every call.
    ''' </summary>
    Private Sub TransNo_Txt_LostFocus(sender As Object, e As EventArgs) Handles TransNo_Txt.LostFocus
        On Error Resume Next
        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        TransNo_Lbl.BackColor = Color.Transparent
        TransNo_Lbl.Font = f
        TransNo_Lbl.ForeColor = Color.Black
    End Sub
End Class
