' Copies the sales order on screen into a new unsaved entry, saves that entry to the database, and
' handles the transaction navigation buttons and label highlighting. Copy keeps the grid lines and
' header details but clears the number, ID and status and unlocks editing, so Save is the step
' that stores the copy. Save checks the customer and grid rows, looks up account IDs, takes the
' next transaction number for the fiscal year, and inserts the Transactions, SO and SO_Details
' rows through SaveCnn's single transaction, rolling back at L0 on error. The navigation handlers
' rely on TransNavigation filling FirstTrans, NextTrans, LastTrans and PreviousTrans before
' FindEntry loads the chosen number.
Imports ADODB
Partial Public Class SO_Frm
    Inherits Form

    ''' <summary>
    ''' Turns the loaded order into a new entry, keeping grid rows, customer, accounts and text
    ''' fields while clearing identity fields, so a following Save writes it under a fresh number.
    ''' </summary>
    Public Sub Copy()

        ' A failing step is skipped and the rest still runs, so the form can end up only partly
        ' reset.
        On Error Resume Next

        EditMode = True

        ' Clearing the ID, number and status leaves the copy without an identity; Save fills
        ' TransNo_Txt, FiscalYear_Cbx and TransID_Txt again only after its commit.
        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""
        ' With SelectedItem set to Nothing below, the combo ends with no selection; Save takes the
        ' year from FiscalYear, not from this box.
        FiscalYear_Cbx.SelectedIndex = 0
        Status_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""
        TransNo_Txt.Enabled = False
        TransDate_Dtp.Enabled = True
        FiscalYear_Cbx.Enabled = False
        FiscalYear_Cbx.SelectedItem = Nothing

        TransNavigation_Pnl.Enabled = False
        FindTrans_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = False
        TransDesc_Txt.Focus()

        New_Btm.Enabled = False
        Main_Frm.New_Tsm.Enabled = False
        Validate_Btm.Enabled = True
        Save_Btm.Enabled = True
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Copy_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Copy_Btm.Enabled = False
        TransDesc_Txt.BackColor = Color.White

        ' With no new-row placeholder, the grid holds only the copied rows, and Save's loops see
        ' only those.
        DG_Entry.AllowUserToAddRows = False
        DG_Entry.ReadOnly = False
        DG_Entry.GridColor = Color.DodgerBlue
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White

        ' Each cell's own Style overrides the default and template styles set just above, so every
        ' existing cell is repainted one by one.
        For x As Integer = 0 To DG_Entry.RowCount - 1
            For i As Integer = 0 To DG_Entry.Columns.Count - 1
                DG_Entry(i, x).Style.BackColor = Color.White
            Next
        Next


        Dim HeaderFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        ' i is typed Object here, so these member calls are resolved late at run time, and their
        ' lowercase spelling does not matter.
        For Each i In DG_Entry.Columns
            i.headercell.style.backcolor = Color.CadetBlue
            i.HeaderCell.Style.Font = HeaderFont
            i.headercell.style.forecolor = Color.White
        Next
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
        New_Btm.Enabled = False
        Main_Frm.New_Tsm.Enabled = False
        Validate_Btm.Enabled = True
        NewInfo = "Please click on the Validate button after you are done entering all details"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Copy_Btm.Enabled = False
        Delete_Btm.Enabled = False
        TransDesc_Txt.BackColor = Color.White
        ' Both dates reset to today, so the copy does not keep the source order's dates.
        TransDate_Dtp.Value = Today
        TransDate_Dtp.Focus()
        Populate_Customers()
        Populate_SalesAcc()
        OrderDate_Dtp.Value = Today
        DueDate_Dtp.Value = Today

        TaxOverride_Chx.Checked = False
        ' The totals come from InvSubtotal, InvTax and InvTotal unchanged, so the copied amounts
        ' are the ones Save writes; TriState.True gives a leading zero, parentheses for negatives
        ' and digit grouping, e.g. -1234.5 shows as (1,234.50) with the culture's currency sign.
        Subtotal_Lbl.Text = FormatCurrency(InvSubtotal, , TriState.True, TriState.True, TriState.True)
        Tax_Txt.Text = FormatCurrency(InvTax, , TriState.True, TriState.True, TriState.True)
        Total_Lbl.Text = FormatCurrency(InvTotal, , TriState.True, TriState.True, TriState.True)
        Customer_Cbx.BackColor = Color.White
        SalesAcc_Cbx.BackColor = Color.White

        OrderNo_Txt.BackColor = Color.White

        CustomerID_Txt.BackColor = Color.White
        Tax_Txt.BackColor = Color.White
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

        Item.HeaderCell.Style.Font = HeaderFont
        UnitPrice.HeaderCell.Style.Font = HeaderFont
        Qty.HeaderCell.Style.Font = HeaderFont
        Total.HeaderCell.Style.Font = HeaderFont
        Desc.HeaderCell.Style.Font = HeaderFont

        ' When AutoOrderNo is set, GetOrderNo runs for the copy; otherwise OrderNo_Txt keeps the
        ' copied value.
        If Settings.AutoOrderNo = True Then
            GetOrderNo()
        End If

        ' Clears the grid selection so no copied row appears highlighted.
        If DG_Entry.CurrentCell IsNot Nothing Then DG_Entry.ClearSelection()

        TransDate_Dtp.Focus()

    End Sub
    ''' <summary>
    ''' Validates the form, then inserts the header, order and line rows in one transaction and
    ''' shows the new number; on failure nothing is committed.
    ''' </summary>
    Public Sub Save()

        ' Any run-time error, including one in the validation loop, jumps to L0.
        On Error GoTo L0


        If Customer_Cbx.Text = "" Then
            MsgBox("Please select customer account!", , "Order")
            Customer_Cbx.Focus()
            Exit Sub
        End If
        Dim ChartOfAccID As String
        Dim SalesAccID As String
        Dim CustomerAccID As String
        For i As Integer = 0 To DG_Entry.RowCount - 1
            ' A row counts as entered if it has a description (column 1) or a non-zero Qty (column
            ' 0) or Price (column 2); only rows with a description are checked further.
            If DG_Entry.Item(1, i).Value <> "" OrElse DG_Entry.Item(0, i).Value <> 0 OrElse DG_Entry.Item(2, i).Value <> 0 Then
                If DG_Entry.Item(1, i).Value <> "" Then
                    ' A description with Price but no Qty, Qty but no Price, or neither, stops the
                    ' save and opens the missing cell for editing.
                    If Not IsDBNull(DG_Entry.Item(2, i).Value) And IsDBNull(DG_Entry.Item(0, i).Value) Then
                        MsgBox("Please enter the Qty for all items in the grid!")
                        DG_Entry.Focus()
                        DG_Entry.Item(0, i).Selected = True
                        DG_Entry.BeginEdit(True)
                        Exit Sub
                    End If

                    If Not IsDBNull(DG_Entry.Item(0, i).Value) And IsDBNull(DG_Entry.Item(2, i).Value) Then
                        MsgBox("Please enter the Price for all items in the grid!")
                        DG_Entry.Focus()
                        DG_Entry.Item(2, i).Selected = True
                        DG_Entry.BeginEdit(True)
                        Exit Sub
                    End If
                    If IsDBNull(DG_Entry.Item(2, i).Value) And IsDBNull(DG_Entry.Item(0, i).Value) Then
                        MsgBox("Please enter the Qty and the Price for all items in the grid!")
                        DG_Entry.Focus()
                        DG_Entry.Item(0, i).Selected = True
                        DG_Entry.BeginEdit(True)
                        Exit Sub

                    End If
                End If
            End If
        Next
        ' Only Yes continues; No and Cancel both abort, so a zero total is saved only when
        ' confirmed.
        If InvTotal = 0D Then
            If MsgBox("The Order total is equal to zero! Are you sure you want to proceed?", MsgBoxStyle.YesNoCancel, "Order") = MsgBoxResult.Yes Then

            Else
                Exit Sub
            End If
        End If
        Dim SaveCnn As New ADODB.Connection
        Dim SaveCmd As New ADODB.Command
        Dim SaveRS As New ADODB.Recordset

        Dim Cnn As New ADODB.Connection
        Dim Cmd As New ADODB.Command
        Dim RS As New ADODB.Recordset

        Dim PCnn As New ADODB.Connection
        Dim PCmd As New ADODB.Command
        Dim PRS As New ADODB.Recordset

        Dim SCnn As New ADODB.Connection
        Dim SCmd As New ADODB.Command
        Dim SRS As New ADODB.Recordset

        Dim UDCnn As New ADODB.Connection
        Dim UDCmd As New ADODB.Command
        Dim UDRS As New ADODB.Recordset
        Dim IndexCnn As New ADODB.Connection
        Dim IndexCmd As New ADODB.Command
        Dim IndexRS As New ADODB.Recordset

        Dim SQL As String
        ' Every connection opens the same database file built from FolderPath and DBFileName.
        SaveCnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        SaveCnn.Open()
        PCmd.ActiveConnection = SaveCnn
        ' ADO binds the ? markers by position, so the customer name must be appended before the
        ' sales account name.
        PCmd.CommandText = "select * from COA where COA.Account = ? or COA.Account = ? or COA.Acc_ID ='2030002'"
        AddTextParam(PCmd, Customer_Cbx.Text)
        AddTextParam(PCmd, SalesAcc_Cbx.Text)
        SaveRS.Open(PCmd, Type.Missing, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If SaveRS.RecordCount > 0 Then
            While Not SaveRS.EOF
                ' The customer name matches case-insensitively through StrComp with
                ' CompareMethod.Text; the sales account uses plain equality, and any other
                ' returned row sets ChartOfAccID.
                If StrComp(CStr(SaveRS.Fields("Account").Value), Customer_Cbx.Text, CompareMethod.Text) = 0 Then
                    CustomerAccID = SaveRS.Fields("Acc_ID").Value
                ElseIf SaveRS.Fields("Account").Value = SalesAcc_Cbx.Text Then
                    SalesAccID = SaveRS.Fields("Acc_ID").Value
                Else
                    ChartOfAccID = SaveRS.Fields("Acc_ID").Value
                End If
                SaveRS.MoveNext()
            End While
        End If
        ' The lookup connection is closed before any transaction starts, so the account reads are
        ' not part of the save.
        SaveRS.Close()
        SaveCnn.Close()

        'Populating the TransNo

        SQL = "select max (SO.Trans_No) from SO where SO.Fiscal_Year='" & FiscalYear & "'"
        SaveCnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        SaveCnn.Open()
        ' The transaction starts before the maximum number is read, so the read and the inserts
        ' share one transaction.
        SaveCnn.BeginTrans()
        SaveRS.Open(SQL, SaveCnn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' No order yet in this fiscal year yields Null and starts at 1; otherwise the maximum plus
        ' one, e.g. 41 gives 42.
        If SaveRS.Fields(0).Value Is System.DBNull.Value Then
            TransNo = 1
        Else
            TransNo = SaveRS.Fields(0).Value + 1
        End If
        ' The ID joins year, type and number with dashes, e.g. year F, type T and number 42 give
        ' F-T-42.
        TransID = FiscalYear & "-" & TransType & "-" & TransNo
        SaveRS.Close()
        'End of Populating the TransNo

        SaveCmd.ActiveConnection = SaveCnn
        ' Created_By and Trans_Desc are the two ? markers, filled in that order by the next two
        ' calls; the amount uses the invariant culture so its decimal separator is a dot on any
        ' locale.
        SaveCmd.CommandText = "Insert into Transactions (Trans_ID, Trans_No, Fiscal_Year, Type, Date_Created, Created_By, Trans_Date  , Amount, Trans_Desc) values ('" & TransID & "', " & TransNo & ", '" & FiscalYear & "', '" & TransType & "' ," & "'" & Today & " " & TimeOfDay & "',?,'" & Convert.ToDateTime(TransDate_Dtp.Text) & "'," & InvTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", ?)"
        AddTextParam(SaveCmd, Username)
        AddTextParam(SaveCmd, TransDesc_Txt.Text)
        SaveCmd.Execute()

        Cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Cnn.Open()
        ' Cnn starts its own transaction, but Cmd runs on SaveCnn, so the SO insert belongs to
        ' SaveCnn's transaction.
        Cnn.BeginTrans()
        Cmd.ActiveConnection = SaveCnn
        ' The six ? markers take Trans_Desc, SO_No, Customer_ID, Salesperson, Job and
        ' Payment_Terms, in the order of the calls below; the money fields use the invariant
        ' culture as above.
        Cmd.CommandText = "Insert into SO (Trans_ID, Fiscal_Year, Trans_No, Trans_Desc, Trans_Date, SO_No, SO_Date, Customer_ID, CustomerAcc_ID, SalesAcc_ID, Salesperson, Job,Payment_Terms, Due_Date, Subtotal, Tax, Total, Status) values ('" & TransID & "', '" & FiscalYear & "'," & TransNo & ", ?,' " & TransDate_Dtp.Value & "',?,'" & OrderDate_Dtp.Value & "',?,'" & CustomerAccID & "', '" & SalesAccID & "', ?, ?, ?, '" & DueDate_Dtp.Value & "', " & InvSubtotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & InvTax.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & InvTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'Open')"
        AddTextParam(Cmd, TransDesc_Txt.Text)
        AddTextParam(Cmd, OrderNo_Txt.Text)
        AddTextParam(Cmd, CustomerID_Txt.Text)
        AddTextParam(Cmd, Salesperson_Txt.Text)
        AddTextParam(Cmd, Job_Txt.Text)
        AddTextParam(Cmd, PaymentTerms_Txt.Text)
        Cmd.Execute()

        SCnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        SCnn.Open()
        SCnn.BeginTrans()
        SCmd.ActiveConnection = SaveCnn


        ' A line is stored only if Qty, Price and Total (columns 0, 2 and 3) are all non-zero,
        ' with Null taken as 0; e.g. Qty 2 with Price 0 is skipped.
        For i As Integer = 0 To DG_Entry.RowCount - 1
            If If(IsDBNull(DG_Entry.Item(0, i).Value), 0, DG_Entry.Item(0, i).Value) <> 0 And If(IsDBNull(DG_Entry.Item(2, i).Value), 0, DG_Entry.Item(2, i).Value) <> 0 And If(IsDBNull(DG_Entry.Item(3, i).Value), 0, DG_Entry.Item(3, i).Value) <> 0 Then
                ' SCmd is reused for each line, so the previous line's parameters are removed
                ' before four new ones are appended.
                While SCmd.Parameters.Count > 0
                    SCmd.Parameters.Delete(0)
                End While
                ' Line_Index is the grid row number, so skipped rows leave gaps, e.g. rows 0 and 2
                ' stored with indexes 0 and 2.
                SCmd.CommandText = "Insert into SO_Details (Trans_ID, Fiscal_Year, Item_Desc, Qty, Unit_Price, Item_Total, Line_Index) values ('" & TransID & "', '" & FiscalYear & "', ?, ?, ?, ?," & i & ")"
                AddTextParam(SCmd, CStr(DG_Entry.Item(1, i).Value))
                AddNumberParam(SCmd, DG_Entry.Item(0, i).Value)
                AddNumberParam(SCmd, DG_Entry.Item(2, i).Value)
                AddNumberParam(SCmd, DG_Entry.Item(3, i).Value)
                SCmd.Execute()

            End If
        Next

        ' Every insert ran on SaveCnn, in its one transaction, so all three are committed together
        ' before SavedDone and the success message run; the other connections commit empty
        ' transactions.
        If SaveCnn.State = ObjectStateEnum.adStateOpen Then
            SaveCnn.CommitTrans()
            SaveCnn.Close()
        End If

        If Cnn.State = ObjectStateEnum.adStateOpen Then
            Cnn.CommitTrans()
            Cnn.Close()
        End If
        If SCnn.State = ObjectStateEnum.adStateOpen Then
            SCnn.CommitTrans()
            SCnn.Close()
        End If

        ' SavedDone runs only after the commit, so it never sees an order that could still be
        ' rolled back.
        SavedDone()

        ' The new number, year and ID are shown only once the rows are committed.
        TransNo_Txt.Text = TransNo
        FiscalYear_Cbx.Text = FiscalYear
        TransID_Txt.Text = TransID

        MsgBox("Order saved successfully!", , "Sales Order")
        NewInfo = "Sales Order saved!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        ' InfoTimer is switched on after the status text is set, and InfoAll keeps that text.
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text

        Exit Sub
' Any error lands here, also one raised before the connections are created. Every connection
' still open is rolled back and closed before the connection check.
L0:
        If SaveCnn IsNot Nothing AndAlso SaveCnn.State = ObjectStateEnum.adStateOpen Then
            SaveCnn.RollbackTrans()
            SaveCnn.Close()
        End If
        If Cnn IsNot Nothing AndAlso Cnn.State = ObjectStateEnum.adStateOpen Then
            Cnn.RollbackTrans()
            Cnn.Close()
        End If
        If SCnn IsNot Nothing AndAlso SCnn.State = ObjectStateEnum.adStateOpen Then
            SCnn.RollbackTrans()
            SCnn.Close()
        End If
        ' DBCheckCommunicated runs after rollback; if DBConnected is then False the form is
        ' disposed, otherwise a generic error is shown and the entry stays on screen for another
        ' try.
        DBCheckCommunicated()
        If DBConnected = False Then
            MyBase.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", , Text)
        End If

    End Sub

    ''' <summary>
    ''' Appends one positional text parameter; Nothing becomes an empty string.
    ''' </summary>
    Private Sub AddTextParam(ByVal ParamCmd As ADODB.Command, ByVal Value As String)
        Dim ParamText As String = If(Value, "")
        ' Text over 255 characters uses the long type, e.g. 300 characters give adLongVarWChar
        ' with size 300.
        Dim ParamType As DataTypeEnum = If(ParamText.Length > 255, DataTypeEnum.adLongVarWChar, DataTypeEnum.adVarWChar)
        ' The size is at least 1, so an empty string is sent as adVarWChar with size 1.
        ParamCmd.Parameters.Append(ParamCmd.CreateParameter("", ParamType, ParameterDirectionEnum.adParamInput, Math.Max(1, ParamText.Length), ParamText))
    End Sub

    ''' <summary>
    ''' Appends one positional numeric parameter as Double; CDbl raises an error on values it cannot
    ''' convert, which in Save jumps to L0.
    ''' </summary>
    Private Sub AddNumberParam(ByVal ParamCmd As ADODB.Command, ByVal Value As Object)
        ParamCmd.Parameters.Append(ParamCmd.CreateParameter("", DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput, 0, CDbl(Value)))
    End Sub

    ''' <summary>
    ''' Highlights TransNo_Lbl in bold white on orange while any of the four navigation buttons has
    ''' focus.
    ''' </summary>
    Private Sub TransFront_Btm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransFirst_Btm.GotFocus, TransNext_Btm.GotFocus, TransLast_Btm.GotFocus, TransPrevious_Btm.GotFocus
        On Error Resume Next
        Dim NewFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        TransNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        TransNo_Lbl.Font = NewFont
        TransNo_Lbl.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Restores TransNo_Lbl to regular black on transparent when a navigation button loses focus.
    ''' </summary>
    Private Sub TransBack_Btm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransFirst_Btm.LostFocus, TransNext_Btm.LostFocus, TransLast_Btm.LostFocus, TransPrevious_Btm.LostFocus
        On Error Resume Next
        Dim NewFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        TransNo_Lbl.BackColor = Color.Transparent
        TransNo_Lbl.Font = NewFont
        TransNo_Lbl.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' TransNavigation must run first to set FirstTrans; 0 means no transaction was found.
    ''' </summary>
    Private Sub TransFirst_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransFirst_Btm.Click

        On Error Resume Next

        TransNavigation()
        If FirstTrans <> 0 Then
            TransNo_Txt.Text = FirstTrans
            ' TransNo is read back from the text box so FindEntry uses the same number the user
            ' sees.
            TransNo = TransNo_Txt.Text

            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TransNo_Txt.Focus()
        End If

    End Sub

    Private Sub TransNext_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNext_Btm.Click

        On Error Resume Next

        TransNavigation()
        ' NextTrans of 0 means TransNavigation found no later transaction.
        If NextTrans <> 0 Then
            TransNo_Txt.Text = NextTrans
            TransNo = TransNo_Txt.Text

            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TransNo_Txt.Focus()
        End If


    End Sub

    Private Sub TransLast_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransLast_Btm.Click

        On Error Resume Next

        TransNavigation()
        ' LastTrans of 0 means TransNavigation found no transaction.
        If LastTrans <> 0 Then
            TransNo_Txt.Text = LastTrans
            TransNo = TransNo_Txt.Text

            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TransNo_Txt.Focus()
        End If

    End Sub

    Private Sub TransPrevious_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransPrevious_Btm.Click

        On Error Resume Next

        TransNavigation()
        ' PreviousTrans of 0 means TransNavigation found no earlier transaction.
        If PreviousTrans <> 0 Then
            TransNo_Txt.Text = PreviousTrans
            TransNo = TransNo_Txt.Text

            FindEntry()
        Else
            NewInfo = "No Transactions found!"
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            TransNo_Txt.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Highlights FiscalYear_Lbl in the same style as the navigation label while the fiscal year
    ''' box has focus.
    ''' </summary>
    Private Sub FiscalYear_Cbx_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.GotFocus
        On Error Resume Next
        Dim NewFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        FiscalYear_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        FiscalYear_Lbl.Font = NewFont
        FiscalYear_Lbl.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Restores FiscalYear_Lbl to regular black on transparent when the fiscal year box loses
    ''' focus.
    ''' </summary>
    Private Sub FiscalYear_Cbx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.LostFocus
        On Error Resume Next
        Dim NewFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        FiscalYear_Lbl.BackColor = Color.Transparent
        FiscalYear_Lbl.Font = NewFont
        FiscalYear_Lbl.ForeColor = Color.Black
    End Sub

End Class
