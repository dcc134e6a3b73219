' Takes the sales order form through starting a new order and validating it before it can be
' saved. CreateNew first checks the database link and the fiscal-year setup. It then clears and
' unlocks the header, customer and grid controls, loads the customer and sales account lists, and
' can fill in the next order number through GetOrderNo. Validate checks the transaction date
' against the FiscalYears table and checks that the customer and sales account exist in COA. It
' then repairs or removes grid rows, runs Calculations, and enables Save only when every check
' passes. Both methods report to the user through NewInfo, InfoAll and the main form's status
' label and InfoTimer.
Partial Public Class SO_Frm
    Inherits System.Windows.Forms.Form

#Region "Declarations"


#End Region

#Region "New Form"
    Public Sub CreateNew()
        ' With Resume Next, a failing statement is skipped and the rest of the setup still runs,
        ' so a control can be left half prepared without any message.
        On Error Resume Next

        DBCheckCommunicated()
        ' When the connection check leaves DBConnected False, the form disposes itself and returns
        ' before any field is touched.
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Return
        End If
        'Checking FY settings
        If FYSet = False Then
            Dim ANS As MsgBoxResult
            ' Every answer returns at the end of this block, so after the setup finishes the user
            ' has to start a new order again.
            ANS = MsgBox("Fiscal Years settings need to be completed first before posting any entries!" & vbNewLine & vbNewLine & _
                        "The setup will take just few seconds. Would you like to start it now?", MsgBoxStyle.YesNoCancel, Me.Text)

            If ANS = MsgBoxResult.Yes Then
                ' Each PerformClick runs that button's Click handler in turn, so the control form
                ' is opened first and then walked through to the fiscal year settings.
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()

                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()

            End If
            Return
        End If


        ' Reset runs first so that the explicit values set below are the ones that remain.
        Reset()

        ' EditMode True is what lets Tax_Txt_LostFocus recalculate totals while the user types.
        EditMode = True
        Order_Pnl.BackColor = Color.LightSteelBlue

        FindAccount_Btm.Enabled = True
        FindCustomer_Btm.Enabled = True

        Status_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        'JET
        TransID_Txt.Text = ""
        TransID_Txt.BackColor = Color.WhiteSmoke
        ' The fiscal year stays blank and disabled here; Validate fills it from the FiscalYears
        ' row that contains the transaction date.
        FiscalYear_Cbx.Text = ""
        FiscalYear_Cbx.Enabled = False
        FiscalYear_Cbx.BackColor = Color.WhiteSmoke
        TransNo_Txt.ReadOnly = True
        TransNavigation_Pnl.Enabled = False
        TransDate_Dtp.Enabled = True
        OrderDate_Dtp.Enabled = True
        Customer_Cbx.Enabled = True
        SalesAcc_Cbx.Enabled = True
        OrderNo_Txt.ReadOnly = False
        CustomerID_Txt.ReadOnly = False
        FindTrans_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = False
        TransDesc_Txt.ReadOnly = False
        TaxOverride_Chx.Enabled = True
        'JET

        New_Btm.Enabled = False
        Main_Frm.New_Tsm.Enabled = False
        ' Save is not enabled here; only a Validate run that passes every check turns it on.
        Validate_Btm.Enabled = True
        NewInfo = "Please click on the Validate button after you are done entering all details"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Copy_Btm.Enabled = False
        Delete_Btm.Enabled = False

        TransDesc_Txt.BackColor = Color.White
        TransDate_Dtp.Value = Today
        TransDate_Dtp.Focus()
        TransDesc_Txt.Text = ""
        Populate_Customers()
        Customer_Cbx.Text = ""
        Populate_SalesAcc()
        ' Index 0 selects the first sales account that Populate_SalesAcc loaded, so the list must
        ' not be empty at this point.
        SalesAcc_Cbx.SelectedIndex = 0
        OrderDate_Dtp.Value = Today
        OrderNo_Txt.Text = ""
        CustomerID_Txt.Text = ""
        Job_Txt.Text = ""
        Salesperson_Txt.Text = ""
        PaymentTerms_Txt.Text = ""
        DueDate_Dtp.Value = Today
        TaxOverride_Chx.Checked = False

        ' Assigning Nothing makes the totals zero, so the three boxes show a zero currency amount
        ' with a leading digit, parentheses for negatives and digit grouping.
        InvSubtotal = Nothing
        InvTax = Nothing
        InvTotal = Nothing

        Subtotal_Lbl.Text = FormatCurrency(InvSubtotal, , TriState.True, TriState.True, TriState.True)
        Tax_Txt.Text = FormatCurrency(InvTax, , TriState.True, TriState.True, TriState.True)
        Total_Lbl.Text = FormatCurrency(InvTotal, , TriState.True, TriState.True, TriState.True)

        Customer_Cbx.BackColor = Color.White
        SalesAcc_Cbx.BackColor = Color.White
        OrderNo_Txt.BackColor = Color.White
        CustomerID_Txt.BackColor = Color.White
        Tax_Txt.BackColor = Color.White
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

        ' The grid allows new rows, so it always ends with an uncommitted placeholder row, which
        ' Validate skips by starting at RowCount - 2.
        DG_Entry.AllowUserToAddRows = True
        DG_Entry.ReadOnly = False
        DG_Entry.GridColor = Color.DodgerBlue
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        Dim FontName As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Item.HeaderCell.Style.Font = FontName
        UnitPrice.HeaderCell.Style.Font = FontName
        Qty.HeaderCell.Style.Font = FontName
        Total.HeaderCell.Style.Font = FontName
        Desc.HeaderCell.Style.Font = FontName
        TransDesc_Txt.Text = ""
        DG_Entry.Rows.Clear()
        TransNo_Txt.Text = ""
        CustomerName_Lbl.Text = ""
        CustomerStreetNo_Lbl.Text = ""
        CustomerCity_Lbl.Text = ""
        CustomerZipCode_Lbl.Text = ""
        CustomerPhoneNo_Lbl.Text = ""
        'Show the latest Account
        Populate_SalesAcc()
        ' When AutoOrderNo is set, the order number box gets one more than the highest stored
        ' SO_No.
        If AutoOrderNo = True Then GetOrderNo()

        Customer_Cbx.Focus()


    End Sub
#End Region

#Region "Validating entry"

    ''' <summary>
    ''' Reads Max(SO_No) and writes that value plus one into OrderNo_Txt; for example, a maximum of
    ''' 1041 gives 1042. When SO has no rows, Max returns DBNull and the box is left unchanged, and
    ''' any exception is silently ignored.
    ''' </summary>
    Public Sub GetOrderNo()
        Try
            Dim ADOCn, cmNo As New ADODB.Connection
            Dim rs1 As New ADODB.Recordset
            Dim strSQL As String

            strSQL = "select Max(SO.SO_No) from SO"
            ADOCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ADOCn.Open()
            rs1.Open(strSQL, ADOCn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If IsDBNull(rs1.Fields(0).Value) = True Then

            Else
                OrderNo_Txt.Text = rs1.Fields(0).Value + 1
            End If
            rs1.Close()
            ADOCn.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Accepts digits plus Backspace, Enter and Escape, and blocks every other key. A "0" is
    ''' blocked only when the existing text already starts with "0": typing 0 into "0" is refused,
    ''' but typing 0 into "5" gives "50".
    ''' </summary>
    Private Sub TransNo_Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TransNo_Txt.KeyPress
        On Error Resume Next
        If Not Char.IsDigit(e.KeyChar) Then
            If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
                e.Handled = False
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        Else
            If e.KeyChar = "0" Then
                If TransNo_Txt.Text.StartsWith("0") Then
                    e.Handled = True
                End If

            Else
                e.Handled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets the alignment each time a row is entered, so new rows also get the centred quantity
    ''' column and right-aligned price and total columns.
    ''' </summary>
    Private Sub DG_Entry_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Entry.RowEnter
        On Error Resume Next

        DG_Entry.Rows(e.RowIndex).Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        DG_Entry.Rows(e.RowIndex).Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleRight

        DG_Entry.Rows(e.RowIndex).Cells(3).Style.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    ''' <summary>
    ''' Resets the tax label styling and recalculates totals only in edit mode, so a tax change
    ''' typed while viewing a saved order does not alter the totals.
    ''' </summary>
    Private Sub Tax_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tax_Txt.LostFocus
        On Error Resume Next
        Dim FontName As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Tax_Lbl.BackColor = Color.Transparent
        Tax_Lbl.Font = FontName
        Tax_Lbl.ForeColor = Color.Black

        If EditMode = True Then
            Calculations()
        End If
    End Sub

    ''' <summary>
    ''' Each failed check shows a message, focuses the bad field, closes any open recordset and
    ''' connection, and exits with Save still disabled. Any runtime error jumps to L1.
    ''' </summary>
    Sub Validate()
        On Error GoTo L1
        Dim ADOCn As New ADODB.Connection
        Dim ADOCmd As New ADODB.Command
        Dim rs1 As New ADODB.Recordset
        Dim strSQL As String

        Dim O_No As String = ""
        Dim U As Integer = 0
        Dim GrandTotal2 As Decimal = Nothing


        If DG_Entry.CurrentCell IsNot Nothing Then
            ' Committing the pending edit makes a value still being typed in the current cell
            ' visible to the row checks below.
            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
            DG_Entry.CurrentCell.Selected = False
        End If


        'JET
        If TransDate_Dtp.Text = "" Then
            NewInfo = "Please enter the transaction date!"
            Console.Beep()
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            InfoAll = Main_Frm.ToolStripStatusLabel.Text
            TransDate_Dtp.Focus()
            Main_Frm.InfoTimer.Enabled = True
            Exit Sub
        End If

        ' Fiscal Year
        strSQL = "select * from FiscalYears"
        ADOCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ADOCn.Open()
        rs1.Open(strSQL, ADOCn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Scans the fiscal years for the first one whose range holds the date. The end comparison
        ' uses only the date part, so a time on the last day still matches. A locked year rejects
        ' the date; an open year jumps to 100 with the recordset still on that row.
        If rs1.RecordCount > 0 Then
            rs1.MoveFirst()
            For i = 0 To rs1.RecordCount - 1
                If TransDate_Dtp.Value >= rs1.Fields("FirstDayinFY").Value And TransDate_Dtp.Value.Date <= rs1.Fields("LastDayinFY").Value Then
                    If rs1.Fields("Status").Value = "Locked" Then
                        MsgBox("The selected date falls in a close Fscal Year. No Entries can be made to a close Fiscal Year!" & vbNewLine & _
                               "Please select another date in an open Fiscal year", MsgBoxStyle.OkOnly, "Journal Entry")
                        TransDate_Dtp.Focus()
                        rs1.Close()
                        ADOCn.Close()
                        Exit Sub
                    Else
                        GoTo 100
                    End If
                End If
                rs1.MoveNext()
            Next
        End If
        ' Reached when the table is empty or no range contains the date.
        MsgBox("Please select a valid date that falls in an open Fiscal Year!", MsgBoxStyle.OkOnly, "Journal Entry")
        TransDate_Dtp.Focus()
        rs1.Close()
        ADOCn.Close()
        Exit Sub
100:
        ' FY is read from the matched row before the recordset is closed, because the jump to 100
        ' left it positioned there.
        FiscalYear = rs1.Fields("FY").Value
        FiscalYear_Cbx.Text = FiscalYear
        rs1.Close()
        ADOCn.Close()

        If Customer_Cbx.Text = "" Then
            MsgBox("Please select customer account!", MsgBoxStyle.OkOnly, "Invoice")
            Customer_Cbx.Focus()
            Exit Sub
        End If

        ' The customer name is placed inside a quoted SQL literal after passing through
        ' ReplaceApost; a single matching COA row is enough to accept it.
        strSQL = "select * from COA where COA.Account ='" & ReplaceApost(Customer_Cbx.Text) & "' "
        ADOCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ADOCn.Open()
        rs1.Open(strSQL, ADOCn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If rs1.RecordCount = 0 Then
            MsgBox("Please enter a valid Customer Name!", MsgBoxStyle.OkOnly, "Invoice")
            Customer_Cbx.Focus()
            rs1.Close()
            ADOCn.Close()
            Exit Sub
        End If
        rs1.Close()
        ADOCn.Close()


        ' The sales account is checked the same way as the customer, against the same COA table.
        strSQL = "select * from COA where COA.Account ='" & ReplaceApost(SalesAcc_Cbx.Text) & "'"
        ADOCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ADOCn.Open()
        rs1.Open(strSQL, ADOCn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If rs1.RecordCount = 0 Then
            MsgBox("Please enter a valid Sales account!", MsgBoxStyle.OkOnly, "Invoice")
            SalesAcc_Cbx.Focus()
            rs1.Close()
            ADOCn.Close()
            Exit Sub
        End If
        rs1.Close()
        ADOCn.Close()


        ' VALIDATE DATAGRID

        For j = DG_Entry.RowCount - 2 To 0 Step -1

            ' The loop runs from the last real row upward, so RemoveAt does not shift rows that
            ' have not been visited yet. U and GrandTotal2 are reset for every row, which leaves
            ' GrandTotal2 as zero for the price fallback.
            U = 0
            GrandTotal2 = Nothing

            ' A DBNull description becomes O_No, an empty string, so the empty-text checks below
            ' treat it as blank.
            If IsDBNull(DG_Entry.Rows(j).Cells(1).Value) = True Then
                DG_Entry.Rows(j).Cells(1).Value = O_No
            End If

            'Checking if lines are empty and delete empty lines
            If DG_Entry.Rows(j).Cells(1).Value = "" Then
                ' A blank description is only highlighted; the row is kept if it has any numeric
                ' quantity, price or total.
                DG_Entry.Rows(j).Cells(1).Style.BackColor = Color.Pink
                ColorAlert = True
            End If
            If DG_Entry.Rows(j).Cells(1).Value = "" And Not IsNumeric(DG_Entry.Rows(j).Cells(0).Value) And Not IsNumeric(DG_Entry.Rows(j).Cells(2).Value) And Not IsNumeric(DG_Entry.Rows(j).Cells(3).Value) Then
                ' A row with no text and no numeric quantity, price or total is treated as an
                ' unused line, deleted, and skipped.
                DG_Entry.Rows.RemoveAt(j)
                GoTo 200
            End If


            'Validating QTY
            If Not IsNumeric(DG_Entry.Rows(j).Cells(0).Value) Or Microsoft.VisualBasic.IsDBNull(DG_Entry.Rows(j).Cells(0).Value) = True Then

                ' A non-numeric quantity becomes 0 and is highlighted, so the row total later
                ' computes to 0.
                DG_Entry.Rows(j).Cells(0).Value = 0
                NewInfo = "Qty field can not be blank and it was replaced by Zero!"
                DG_Entry.Rows(j).Cells(0).Style.BackColor = Color.Pink
                ColorAlert = True
                Main_Frm.InfoTimer.Enabled = True
                Main_Frm.ToolStripStatusLabel.Text = NewInfo

            Else
                ' This product is taken only when the price is numeric. The total is set again once
                ' the price is corrected.
                If IsNumeric(DG_Entry.Rows(j).Cells(2).Value) Then DG_Entry.Rows(j).Cells(3).Value = DG_Entry.Rows(j).Cells(0).Value * DG_Entry.Rows(j).Cells(2).Value
                DG_Entry.Rows(j).Cells(0).Style.BackColor = Color.White
            End If


            'Validating Price
            If Not IsNumeric(DG_Entry.Rows(j).Cells(2).Value) Or Microsoft.VisualBasic.IsDBNull(DG_Entry.Rows(j).Cells(2).Value) = True Then
                ' GrandTotal2 is still zero here, so a bad price is replaced by 0, as the status
                ' message says.
                DG_Entry.Rows(j).Cells(2).Value = GrandTotal2
                NewInfo = "Price field can not be blank and it was replaced by Zero!"
                DG_Entry.Rows(j).Cells(2).Style.BackColor = Color.Pink
                ColorAlert = True
                Main_Frm.InfoTimer.Enabled = True
                Main_Frm.ToolStripStatusLabel.Text = NewInfo
                InfoAll = Main_Frm.ToolStripStatusLabel.Text
                Main_Frm.InfoTimer.Enabled = True

            Else
                ' The price is passed through a Decimal and written back, so the cell holds a
                ' Decimal before the product is taken.
                GrandTotal2 = DG_Entry.Rows(j).Cells(2).Value
                DG_Entry.Rows(j).Cells(2).Value = GrandTotal2
                DG_Entry.Rows(j).Cells(3).Value = DG_Entry.Rows(j).Cells(0).Value * DG_Entry.Rows(j).Cells(2).Value
                DG_Entry.Rows(j).Cells(2).Style.BackColor = Color.White

            End If

            ' The total is always recomputed after both repairs. For example, quantity 3 and price
            ' 2.50 give 7.50, and a repaired quantity gives 0.
            DG_Entry.Rows(j).Cells(3).Value = DG_Entry.Rows(j).Cells(0).Value * DG_Entry.Rows(j).Cells(2).Value

200:
        Next j

        ' A highlighted cell causes a beep and starts Timer1 with TimerCounter reset to zero.
        If ColorAlert = True Then
            Console.Beep()
            TimerCounter = Nothing
            Timer1.Enabled = True
        End If


        ' Moving focus to a separate control takes it out of the grid so no cell stays in edit
        ' mode during the recalculation.
        Focus_Txt.Focus()

        Calculations()


        ' InvTotal = Nothing is true for a zero total. Only Yes continues; No or Cancel exits with
        ' Save still disabled.
        If InvTotal = Nothing Then
            Dim msg As MsgBoxResult
            msg = (MsgBox("The Order total is equal to zero! Are you sure you want to proceed?", MsgBoxStyle.YesNoCancel, "Invoice"))
            If msg = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        End If

        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
            DG_Entry.ClearSelection()
        End If

        ' Save becomes available and Validate is turned off, so the entry is saved in the state
        ' that was just checked.
        Save_Btm.Enabled = True
        Validate_Btm.Enabled = False

        NewInfo = "The entry is validated. Please press the Save Button to save the entry!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Main_Frm.InfoTimer.Enabled = True
        Exit Sub

' Reached from any runtime error in Validate. It closes only the recordset and connection that are
' still open, because the error may come before or after either one was opened.
L1:
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        If rs1 IsNot Nothing AndAlso rs1.State <> ADODB.ObjectStateEnum.adStateClosed Then rs1.Close()
        If ADOCn IsNot Nothing AndAlso ADOCn.State <> ADODB.ObjectStateEnum.adStateClosed Then ADOCn.Close()

    End Sub

#End Region

End Class
