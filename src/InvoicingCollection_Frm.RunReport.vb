' Builds a sales tracking report in the DG_Report grid for orders, invoices or receipts, depending
' on Type_Cbx. Each branch builds a WHERE clause from the date range, the filter combo boxes and
' an optional wildcard condition. It then queries the header table (SO, SI or RC) and writes one
' grid row per header. For each header, a second query on its own connection fetches the linked
' lines. Those lines go into the header row when there is exactly one, or into shaded rows
' appended beneath it when there are several. A closing pass sums the header rows into a final
' "Total" row and, for invoices and receipts, fills balance columns. The form-level OverAllTotal,
' AmtReceived and Balance are reset in each branch and hold the report totals afterwards.
Imports ADODB
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class InvoicingCollection_Frm
    Inherits Form

    ''' <summary>
    ''' Any runtime error jumps to err_Renamed, which closes whatever recordsets and connections are
    ''' still open. Rows already written to the grid stay there, so an interrupted run can leave a
    ''' partly filled report on screen.
    ''' </summary>
    Sub Run()
        On Error GoTo err_Renamed
        ' rst on cnOpen holds the header query for the chosen type. rst1 on cnOpen1 is opened and
        ' closed once per header row for its linked lines, so two cursors are open side by side
        ' while the loop runs.
        Dim rst As New Recordset
        Dim rst1 As New Recordset
        Dim rst2 As New Recordset
        Dim ssql As String = ""
        Dim ssql1 As String = ""
        Dim cnOpen As New Connection
        Dim cnOpen1 As New Connection
        Dim cnOpen2 As New Connection
        Dim i As Integer
        Dim J As Integer
        Dim m As Integer
        Dim p As Integer
        Dim r As Integer
        Dim s As Boolean
        Dim OrderBy As String
        Dim ColName As String
        Dim Where As String
        Dim [Operator] As String
        ' WC is True only when the field, the operator and the criterion text are all filled in;
        ' otherwise the wildcard filter is skipped entirely.
        Dim WC As Boolean = False
        ' This underlined font, together with a blue fore colour, marks every transaction ID cell:
        ' header IDs in column 1 and linked IDs in the detail columns.
        Dim FC As Font = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline)

        ' The type check comes before the grid is cleared, so a run without a type leaves the
        ' previous report visible.
        If Type_Cbx.Text = "" Then
            MsgBox("Please select either Orders or Invoices from the drop down list", vbOKOnly, "Sales/Collection Tracking")
            Type_Cbx.Focus()
            Exit Sub
        End If

        ' Every run rebuilds the grid from empty. The total pass later relies on row 0 being the
        ' first header row.
        DG_Report.Rows.Clear()
        ' "=" and "Is" both become "=", and "Not =" and "Is not" both become "<>". "Contains" and
        ' "Doesn't contain" have no case here, so [Operator] stays unset for them. Those two
        ' operators are handled later with LIKE and never read [Operator].
        If WildCard_Cbx.Text <> "" And WCOperator_Cbx.Text <> "" And WCCriteria_Txt.Text <> "" Then
            WC = True
            Select Case WCOperator_Cbx.Text
                Case "="
                    [Operator] = "="
                Case "Not ="
                    [Operator] = "<>"
                Case "Is"
                    [Operator] = "="
                Case "Is not"
                    [Operator] = "<>"
                Case ">"
                    [Operator] = ">"
                Case "<"
                    [Operator] = "<"
            End Select
        Else
            WC = False
        End If

        ' Maps the visible field label to a column name that is later prefixed with SO., SI. or
        ' RC., depending on the branch. The three ID labels all map to Trans_ID, so choosing
        ' "Invoice ID" on the Orders type filters SO.Trans_ID.
        Select Case WildCard_Cbx.Text
            Case "Invoice ID"
                ColName = "Trans_ID"
            Case "Invoice No."
                ColName = "SI_No"
            Case "Order ID"
                ColName = "Trans_ID"
            Case "Order No."
                ColName = "SO_No"
            Case "Receipt ID"
                ColName = "Trans_ID"
            Case "Receipt No."
                ColName = "RC_No"
            Case "Customer"
                ColName = "CustomerAcc_ID"
            Case "Trans. Description"
                ColName = "Trans_Desc"
            Case "Status"
                ColName = "Status"
            Case "Total"
                ColName = "Total"
        End Select

        If Type_Cbx.Text = "Orders" Then
            ' Only the "SO/SI/RC Date" choice differs between branches. Here it selects SO_Date,
            ' while the invoice and receipt branches use SI_Date and RC_Date.
            Select Case Sort_Btm.Text
                Case "Trans Date"
                    OrderBy = "Trans_Date"
                Case "Trans ID"
                    OrderBy = "Trans_ID"
                Case "Customer ID"
                    OrderBy = "CustomerAcc_ID"
                Case "Due Date"
                    OrderBy = "Due_Date"
                Case "SO/SI/RC Date"
                    OrderBy = "SO_Date"
            End Select

            ' Whatever text the sort button's tooltip holds is appended after the column name. It
            ' must therefore be a valid ORDER BY suffix such as ASC or DESC, or be empty.
            OrderBy = OrderBy & " " & Sort_Btm.ToolTipText

            ' Jet date literals are written between # signs. The yyyy/MM/dd format keeps day and
            ' month unambiguous whatever the regional settings are. Both bounds are inclusive.
            If TransDate_Rbn.Checked = True Then
                ssql = " Where SO.Trans_Date >= #" & Format(FromDate_Dtp.Value, "yyyy/MM/dd") & "# and SO.Trans_Date <= #" & Format(ToDate_Dtp.Value, "yyyy/MM/dd") & "# "
            End If

            ' Each later filter begins with " and", so one of these two date clauses has to open
            ' the WHERE clause. If both radio buttons were checked, this due-date clause would
            ' replace the transaction-date one because it assigns second.
            If DueDate_Rbn.Checked = True Then
                ssql = " Where SO.Due_Date >= #" & Format(FromDate_Dtp.Value, "yyyy/MM/dd") & "# and SO.Due_Date <= #" & Format(ToDate_Dtp.Value, "yyyy/MM/dd") & "# "
            End If

            ' For orders, the customer filter is a partial match on the account name through a COA
            ' subquery. The invoice and receipt branches instead compare against the single ID
            ' returned by GetAcc_ID. Job and salesperson likewise use LIKE here but equality in
            ' those branches.
            If Customer_Cbx.Text <> "" Then
                ssql = ssql & " and SO.CustomerAcc_ID in (Select Acc_ID from COA where COA.Account like '%" & ReplaceApost(Customer_Cbx.Text) & "%')"
            End If

            If Status_Cbx.Text <> "" Then
                ssql = ssql & " and SO.Status = '" & ReplaceApost(Status_Cbx.Text) & "'"
            End If

            If Job_Cbx.Text <> "" Then
                ssql = ssql & " and SO.Job like  '%" & ReplaceApost(Job_Cbx.Text) & "%'"
            End If

            If Salesperson_Cbx.Text <> "" Then
                ssql = ssql & " and SO.Salesperson Like '%" & ReplaceApost(Salesperson_Cbx.Text) & "%'"
            End If

            If WC = True Then
                ' For the customer field, Contains and Doesn't contain match account names through
                ' COA. Any other operator compares the stored ID with the value GetAcc_ID returns
                ' for the typed text.
                If ColName = "CustomerAcc_ID" Then
                    If WCOperator_Cbx.Text = "Contains" Then
                        ssql = ssql & " and SO." & ColName & " in (Select Acc_ID from COA where COA.Account like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%')"
                    ElseIf WCOperator_Cbx.Text = "Doesn't contain" Then
                        ssql = ssql & " and SO." & ColName & " not in (Select Acc_ID from COA where COA.Account like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%')"
                    Else
                        ssql = ssql & " and SO." & ColName & " " & [Operator] & " '" & GetAcc_ID(WCCriteria_Txt.Text) & "'"
                    End If
                Else
                    If WCOperator_Cbx.Text = "Contains" Then
                        ssql = ssql & " and SO." & ColName & " like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%'"
                    ElseIf WCOperator_Cbx.Text = "Doesn't contain" Then
                        ssql = ssql & " and SO." & ColName & " not like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%'"
                    Else
                        ' Total is compared as a number rather than quoted text. Val reads only
                        ' the leading numeric part and Str adds a leading space for non-negative
                        ' values. For example, typing "1,250" with ">" gives Val = 1, so the
                        ' clause becomes " and SO.Total >  1".
                        If ColName = "Total" Or ColName = "Trans_No" Then
                            ssql = ssql & " and SO." & ColName & " " & [Operator] & " " & Str(Val(WCCriteria_Txt.Text)) & ""
                        Else
                            ' Every other column is compared as a quoted string, after passing the
                            ' criterion through ReplaceApost.
                            ssql = ssql & " and SO." & ColName & " " & [Operator] & " '" & ReplaceApost(WCCriteria_Txt.Text) & "'"
                        End If
                    End If
                End If
            End If


            J = 0
            ' The running totals are form-level fields, so they are zeroed here. Otherwise they
            ' would carry over from the previous run.
            OverAllTotal = 0
            AmtReceived = 0
            Balance = 0
            ' The field order matters because rows are filled by index. Fields 0–5 go to grid
            ' columns 0–5, and the order Total (field 6) goes to column 9. Columns 6–8 are left
            ' for the linked invoice.
            ssql1 = "select SO.Trans_Date, SO.Trans_ID, SO.SO_Date, SO.SO_NO, SO.CustomerAcc_ID, SO.Status,SO.Total from SO" & ssql & " order by SO." & OrderBy

            cnOpen.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            cnOpen.Open()
            ' A static cursor is needed so RecordCount is known in advance. Every loop below is
            ' bounded by it rather than by EOF.
            rst.Open(ssql1, cnOpen, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            ' With no matching orders, the connection is closed and the method returns. The grid
            ' stays empty with no Total row.
            If rst.RecordCount > 0 Then
                rst.MoveFirst()
                For i = 0 To rst.RecordCount - 1
                    Me.DG_Report.Rows.Add()
                    ' J stays on this header row for the whole iteration. When several invoices
                    ' are appended below, p tracks each new row separately.
                    J = DG_Report.RowCount - 1
                    DG_Report.Item(0, J).Value = rst.Fields(0).Value
                    DG_Report.Item(1, J).Value = rst.Fields(1).Value
                    DG_Report.Item(1, J).Style.Font = FC
                    DG_Report.Item(1, J).Style.ForeColor = Color.Blue
                    DG_Report.Item(2, J).Value = rst.Fields(2).Value
                    DG_Report.Item(3, J).Value = rst.Fields(3).Value
                    DG_Report.Item(4, J).Value = GetAccount(rst.Fields(4).Value)
                    DG_Report.Item(5, J).Value = rst.Fields(5).Value
                    DG_Report.Item(9, J).Value = rst.Fields(6).Value
                    DG_Report.Item(9, J).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                    ' Invoices are linked to the order through SI.SO_ID, which is compared with
                    ' the order's Trans_ID (field 1) as a quoted string.
                    ssql = "select SI.Trans_Date, SI.Trans_ID, SI.SI_No, SI.Total from SI where SI.SO_ID='" & rst.Fields(1).Value & "' "

                    ' cnOpen1 is reopened for every order and closed again at the end of the
                    ' iteration. rst1 must be closed before cnOpen1, and both must be closed
                    ' before the next Open, or that Open fails and control jumps to the handler.
                    cnOpen1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    cnOpen1.Open()
                    rst1.Open(ssql, cnOpen1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                    If rst1.RecordCount > 0 Then
                        rst1.MoveFirst()
                        ' A single invoice is written into the header row's columns 6–8, and
                        ' column 9 keeps the order total. With several invoices, each gets its own
                        ' GhostWhite row carrying its own total in column 9. Column 1 of those
                        ' rows is left empty, which is how the total pass tells them apart.
                        If rst1.RecordCount = 1 Then
                            DG_Report.Item(6, J).Style.Font = FC
                            DG_Report.Item(6, J).Value = rst1.Fields("Trans_ID").Value
                            DG_Report.Item(6, J).Style.ForeColor = Color.Blue
                            DG_Report.Item(7, J).Value = rst1.Fields("Trans_Date").Value
                            DG_Report.Item(8, J).Value = rst1.Fields("SI_No").Value
                        Else
                            For m = 0 To rst1.RecordCount - 1
                                Me.DG_Report.Rows.Add()
                                p = DG_Report.RowCount - 1
                                DG_Report.Item(6, p).Style.Font = FC
                                DG_Report.Item(6, p).Style.ForeColor = Color.Blue
                                DG_Report.Item(6, p).Value = rst1.Fields("Trans_ID").Value
                                DG_Report.Item(7, p).Value = rst1.Fields("Trans_Date").Value
                                DG_Report.Item(8, p).Value = rst1.Fields("SI_No").Value
                                DG_Report.Item(9, p).Value = rst1.Fields("Total").Value
                                DG_Report.Item(9, p).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                For r = 0 To DG_Report.ColumnCount - 1
                                    DG_Report.Item(r, p).Style.BackColor = Color.GhostWhite
                                Next
                                rst1.MoveNext()
                            Next
                        End If
                    End If

                    rst1.Close()
                    cnOpen1.Close()

                    rst.MoveNext()

                Next

                ' The total row is added before summing, so the loop stops at RowCount - 2 and
                ' does not read its own output.
                DG_Report.Rows.Add()
                DG_Report.Item(0, DG_Report.RowCount - 1).Value = "Total"
                For i = 0 To DG_Report.RowCount - 2
                    ' Only header rows have column 1 set. Detail rows leave it Nothing, which VB
                    ' compares as equal to an empty string. For example, a 500 order with two
                    ' invoices of 200 and 300 adds only 500, so invoice totals are not counted
                    ' twice.
                    If (DG_Report.Item(1, i).Value <> "") Then
                        OverAllTotal += DG_Report.Item(9, i).Value

                    End If

                Next
                DG_Report.Item(9, DG_Report.RowCount - 1).Value = OverAllTotal
                DG_Report.Item(9, DG_Report.RowCount - 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Colours every cell of the final row so the total stands out from the header and
                ' detail rows.
                For i = 0 To DG_Report.ColumnCount - 1
                    DG_Report.Item(i, DG_Report.RowCount - 1).Style.BackColor = Color.CornflowerBlue
                    DG_Report.Item(i, DG_Report.RowCount - 1).Style.ForeColor = Color.White
                Next
                DG_Report.ClearSelection()

            Else

                rst.Close()
                cnOpen.Close()
                Exit Sub
            End If

            rst.Close()
            cnOpen.Close()

        ElseIf Type_Cbx.Text = "Invoices" Then

            Select Case Sort_Btm.Text
                Case "Trans Date"
                    OrderBy = "Trans_Date"
                Case "Trans ID"
                    OrderBy = "Trans_ID"
                Case "Customer ID"
                    OrderBy = "CustomerAcc_ID"
                Case "Due Date"
                    OrderBy = "Due_Date"
                Case "SO/SI/RC Date"
                    ' In the invoice branch, the "SO/SI/RC Date" sort choice maps to SI_Date.
                    OrderBy = "SI_Date"
            End Select

            OrderBy = OrderBy & " " & Sort_Btm.ToolTipText

            If TransDate_Rbn.Checked = True Then
                ssql = " Where SI.Trans_Date >= #" & Format(FromDate_Dtp.Value, "yyyy/MM/dd") & "# and SI.Trans_Date <= #" & Format(ToDate_Dtp.Value, "yyyy/MM/dd") & "# "
            End If

            If DueDate_Rbn.Checked = True Then
                ssql = " Where SI.Due_Date >= #" & Format(FromDate_Dtp.Value, "yyyy/MM/dd") & "# and SI.Due_Date <= #" & Format(ToDate_Dtp.Value, "yyyy/MM/dd") & "# "
            End If

            If Customer_Cbx.Text <> "" Then
                ssql = ssql & " and SI.CustomerAcc_ID = '" & GetAcc_ID(Customer_Cbx.Text) & "'"
            End If

            If Status_Cbx.Text <> "" Then

                ' Only these four status texts add a condition; any other value in Status_Cbx adds
                ' nothing. Paid and Partially Paid are matched against the stored status. The
                ' other two are derived from the due date and exclude those two paid statuses.
                If Status_Cbx.Text = "Paid" Or Status_Cbx.Text = "Partially Paid" Then
                    ssql = ssql & " and SI.Status = '" & ReplaceApost(Status_Cbx.Text) & "'"
                ElseIf Status_Cbx.Text = "Outstanding" Then
                    ' Outstanding means due today or later and Overdue strictly before today.
                    ssql = ssql & " and SI.Due_Date >= #" & Format(Today, "yyyy/MM/dd") & "# and SI.Status not in ('Paid', 'Partially Paid') "
                ElseIf Status_Cbx.Text = "Overdue" Then
                    ssql = ssql & " and SI.Due_Date < #" & Format(Today, "yyyy/MM/dd") & "# and SI.Status not in ('Paid', 'Partially Paid') "
                End If

            End If

            If Job_Cbx.Text <> "" Then
                ssql = ssql & " and SI.Job = '" & ReplaceApost(Job_Cbx.Text) & "'"
            End If

            If Salesperson_Cbx.Text <> "" Then
                ssql = ssql & " and SI.Salesperson = '" & ReplaceApost(Salesperson_Cbx.Text) & "'"
            End If


            If WC = True Then
                If ColName = "CustomerAcc_ID" Then
                    If WCOperator_Cbx.Text = "Contains" Then
                        ssql = ssql & " and SI." & ColName & " in (Select Acc_ID from COA where COA.Account like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%')"
                    ElseIf WCOperator_Cbx.Text = "Doesn't contain" Then
                        ssql = ssql & " and SI." & ColName & " not in (Select Acc_ID from COA where COA.Account like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%')"
                    Else
                        ssql = ssql & " and SI." & ColName & " " & [Operator] & " '" & GetAcc_ID(WCCriteria_Txt.Text) & "'"
                    End If
                ElseIf WCOperator_Cbx.Text = "Contains" Then
                    ssql = ssql & " and SI." & ColName & " like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%'"
                ElseIf WCOperator_Cbx.Text = "Doesn't contain" Then
                    ssql = ssql & " and SI." & ColName & " not like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%'"
                Else
                    If ColName = "Total" Or ColName = "Trans_No" Then
                        ssql = ssql & " and SI." & ColName & " " & [Operator] & " " & Str(Val(WCCriteria_Txt.Text)) & ""
                    Else
                        ssql = ssql & " and SI." & ColName & " " & [Operator] & " '" & ReplaceApost(WCCriteria_Txt.Text) & "'"
                    End If
                End If
            End If


            J = 0
            OverAllTotal = 0
            AmtReceived = 0
            Balance = 0
            ' Field positions used below: 0 SI_Date, 1 Trans_ID, 2 SI_No, 3 CustomerAcc_ID, 4
            ' Due_Date, 5 Status, 6 Total, 7 AmtPaid. Total goes to grid column 8 and AmtPaid to
            ' column 9.
            ssql1 = "select SI.SI_Date, SI.Trans_ID, SI.SI_No, SI.CustomerAcc_ID, " _
                    & " SI.Due_Date, SI.Status, SI.Total, SI.AmtPaid from SI" & ssql & " order by SI." & OrderBy

            cnOpen.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            cnOpen.Open()
            rst.Open(ssql1, cnOpen, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If rst.RecordCount > 0 Then
                rst.MoveFirst()
                For i = 0 To rst.RecordCount - 1
                    Me.DG_Report.Rows.Add()
                    J = DG_Report.RowCount - 1
                    DG_Report.Item(0, J).Value = rst.Fields(0).Value
                    DG_Report.Item(1, J).Value = rst.Fields(1).Value
                    DG_Report.Item(1, J).Style.Font = FC
                    DG_Report.Item(1, J).Style.ForeColor = Color.Blue
                    DG_Report.Item(2, J).Value = rst.Fields(2).Value
                    DG_Report.Item(3, J).Value = GetAccount(rst.Fields(3).Value)
                    DG_Report.Item(4, J).Value = rst.Fields(4).Value
                    DG_Report.Item(8, J).Value = rst.Fields(6).Value
                    DG_Report.Item(8, J).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    DG_Report.Item(9, J).Value = rst.Fields(7).Value
                    DG_Report.Item(9, J).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                    ' A stored status of "Open" is shown as Overdue or Outstanding using the same
                    ' boundary as the status filter, so an invoice due today shows as Outstanding.
                    ' An open invoice with no due date leaves column 5 blank. Any other status is
                    ' shown as stored.
                    If rst.Fields(5).Value = "Open" Then
                        If rst.Fields(4).Value Is DBNull.Value = False Then
                            If Convert.ToDateTime(rst.Fields(4).Value) < Today Then
                                DG_Report.Item(5, J).Value = "Overdue"
                            Else
                                DG_Report.Item(5, J).Value = "Outstanding"
                            End If
                        End If
                    Else
                        DG_Report.Item(5, J).Value = rst.Fields(5).Value
                    End If

                    ' Receipts applied to this invoice are found through RC_Details.Inv_Trans_ID
                    ' and listed in Line_Index order.
                    ssql = "select RC_Details.Trans_ID, RC_Details.Trans_Date, RC_Details.AmtReceived from RC_Details " _
                          & "where RC_Details.Inv_Trans_ID='" & rst.Fields(1).Value & "' " _
                          & "order by RC_Details.Line_Index"

                    cnOpen1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    cnOpen1.Open()
                    rst1.Open(ssql, cnOpen1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                    If rst1.RecordCount > 0 Then
                        rst1.MoveFirst()
                        ' With one receipt, its AmtReceived overwrites the header's AmtPaid in
                        ' column 9. With several, each receipt amount goes on its own shaded row,
                        ' and the header keeps AmtPaid.
                        If rst1.RecordCount = 1 Then
                            DG_Report.Item(6, J).Value = rst1.Fields("Trans_ID").Value
                            DG_Report.Item(6, J).Style.Font = FC
                            DG_Report.Item(6, J).Style.ForeColor = Color.Blue
                            DG_Report.Item(7, J).Value = rst1.Fields("Trans_Date").Value
                            DG_Report.Item(9, J).Value = rst1.Fields("AmtReceived").Value
                            DG_Report.Item(9, J).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        Else
                            For m = 0 To rst1.RecordCount - 1
                                Me.DG_Report.Rows.Add()
                                p = DG_Report.RowCount - 1
                                DG_Report.Item(6, p).Value = rst1.Fields("Trans_ID").Value
                                DG_Report.Item(6, p).Style.Font = FC
                                DG_Report.Item(6, p).Style.ForeColor = Color.Blue
                                DG_Report.Item(7, p).Value = rst1.Fields("Trans_Date").Value
                                DG_Report.Item(9, p).Value = rst1.Fields("AmtReceived").Value
                                DG_Report.Item(9, p).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                                For r = 0 To DG_Report.ColumnCount - 1
                                    DG_Report.Item(r, p).Style.BackColor = Color.GhostWhite
                                Next
                                rst1.MoveNext()
                            Next
                        End If
                    End If

                    rst1.Close()
                    cnOpen1.Close()

                    rst.MoveNext()

                Next

                DG_Report.Rows.Add()
                DG_Report.Item(0, DG_Report.RowCount - 1).Value = "Total"
                ' Balances come from header rows only, as Total minus column 9. For example, an
                ' invoice totalling 1000 with AmtPaid 400 and two receipts shows a balance of 600.
                ' The same invoice with a single receipt of 250 shows 750, because that receipt
                ' replaced AmtPaid in column 9.
                For i = 0 To DG_Report.RowCount - 2
                    If (DG_Report.Item(1, i).Value <> "") Then
                        OverAllTotal += DG_Report.Item(8, i).Value
                        AmtReceived += DG_Report.Item(9, i).Value
                        DG_Report.Item(10, i).Value = DG_Report.Item(8, i).Value - DG_Report.Item(9, i).Value
                        DG_Report.Item(10, i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ' Balance is recomputed after each header row, so its final value equals
                        ' OverAllTotal minus AmtReceived over all headers.
                        Balance = OverAllTotal - AmtReceived
                    End If

                Next
                ' The three totals go into the same columns as the per-row values: Total in 8,
                ' received in 9, balance in 10.
                DG_Report.Item(8, DG_Report.RowCount - 1).Value = OverAllTotal
                DG_Report.Item(8, DG_Report.RowCount - 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Report.Item(9, DG_Report.RowCount - 1).Value = AmtReceived
                DG_Report.Item(9, DG_Report.RowCount - 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Report.Item(10, DG_Report.RowCount - 1).Value = Balance
                DG_Report.Item(10, DG_Report.RowCount - 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                For i = 0 To DG_Report.ColumnCount - 1
                    DG_Report.Item(i, DG_Report.RowCount - 1).Style.BackColor = Color.CornflowerBlue
                    DG_Report.Item(i, DG_Report.RowCount - 1).Style.ForeColor = Color.White
                Next
                DG_Report.ClearSelection()

            Else

                rst.Close()
                cnOpen.Close()
                Exit Sub
            End If
            rst.Close()
            cnOpen.Close()
        ElseIf Type_Cbx.Text = "Receipts" Then
            Select Case Sort_Btm.Text
                Case "Trans Date"
                    OrderBy = "Trans_Date"
                Case "Trans ID"
                    OrderBy = "Trans_ID"
                Case "Customer ID"
                    OrderBy = "CustomerAcc_ID"
                Case "Due Date"
                    OrderBy = "Due_Date"
                Case "SO/SI/RC Date"
                    ' In the receipt branch, the "SO/SI/RC Date" sort choice maps to RC_Date.
                    OrderBy = "RC_Date"
            End Select

            OrderBy = OrderBy & " " & Sort_Btm.ToolTipText

            If TransDate_Rbn.Checked = True Then
                ssql = " Where RC.Trans_Date >= #" & Format(FromDate_Dtp.Value, "yyyy/MM/dd") & "# and RC.Trans_Date <= #" & Format(ToDate_Dtp.Value, "yyyy/MM/dd") & "# "
            End If

            If DueDate_Rbn.Checked = True Then
                ssql = " Where RC.Due_Date >= #" & Format(FromDate_Dtp.Value, "yyyy/MM/dd") & "# and RC.Due_Date <= #" & Format(ToDate_Dtp.Value, "yyyy/MM/dd") & "# "
            End If

            If Customer_Cbx.Text <> "" Then
                ' Receipts are filtered on the exact ID returned by GetAcc_ID, unlike the partial
                ' name match used for orders.
                ssql = ssql & " and RC.CustomerAcc_ID = '" & GetAcc_ID(Customer_Cbx.Text) & "'"
            End If

            If Status_Cbx.Text <> "" Then
                ' For receipts, the status text is matched as stored, with no derived states.
                ssql = ssql & " and RC.Status = '" & ReplaceApost(Status_Cbx.Text) & "'"
            End If


            If WC = True Then
                If ColName = "CustomerAcc_ID" Then
                    If WCOperator_Cbx.Text = "Contains" Then
                        ssql = ssql & " and RC." & ColName & " in (Select Acc_ID from COA where COA.Account like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%')"
                    ElseIf WCOperator_Cbx.Text = "Doesn't contain" Then
                        ssql = ssql & " and RC." & ColName & " not in (Select Acc_ID from COA where COA.Account like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%')"
                    Else
                        ssql = ssql & " and RC." & ColName & " " & [Operator] & " '" & GetAcc_ID(WCCriteria_Txt.Text) & "'"
                    End If
                ElseIf WCOperator_Cbx.Text = "Contains" Then
                    ssql = ssql & " and RC." & ColName & " like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%'"
                ElseIf WCOperator_Cbx.Text = "Doesn't contain" Then
                    ssql = ssql & " and RC." & ColName & " not like '%" & ReplaceApost(WCCriteria_Txt.Text) & "%'"
                Else
                    If ColName = "Total" Or ColName = "Trans_No" Then
                        ssql = ssql & " and RC." & ColName & " " & [Operator] & " " & Str(Val(WCCriteria_Txt.Text)) & ""
                    Else
                        ssql = ssql & " and RC." & ColName & " " & [Operator] & " '" & ReplaceApost(WCCriteria_Txt.Text) & "'"
                    End If
                End If
            End If

            J = 0
            OverAllTotal = 0
            AmtReceived = 0
            Balance = 0
            ' Field positions: 0 RC_Date, 1 Trans_ID, 2 RC_No, 3 CustomerAcc_ID, 4 ReceiptType, 5
            ' Status, 6 Amount. Amount lands in grid column 6, and columns 7–10 are left for the
            ' invoices this receipt pays.
            ssql1 = "select RC.RC_Date,  RC.Trans_ID, RC.RC_No, RC.CustomerAcc_ID, " _
                    & " RC.ReceiptType, RC.Status, RC.Amount " _
                    & "from RC" & ssql & " order by RC." & OrderBy
            cnOpen.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            cnOpen.Open()
            rst.Open(ssql1, cnOpen, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If rst.RecordCount > 0 Then
                rst.MoveFirst()
                For i = 0 To rst.RecordCount - 1
                    Me.DG_Report.Rows.Add()
                    J = DG_Report.RowCount - 1
                    DG_Report.Item(0, J).Value = rst.Fields(0).Value
                    DG_Report.Item(1, J).Value = rst.Fields(1).Value
                    DG_Report.Item(1, J).Style.Font = FC
                    DG_Report.Item(1, J).Style.ForeColor = Color.Blue
                    DG_Report.Item(2, J).Value = rst.Fields(2).Value
                    DG_Report.Item(3, J).Value = GetAccount(rst.Fields(3).Value)
                    DG_Report.Item(4, J).Value = rst.Fields(4).Value
                    DG_Report.Item(5, J).Value = rst.Fields(5).Value
                    DG_Report.Item(6, J).Value = rst.Fields(6).Value
                    DG_Report.Item(6, J).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The LEFT OUTER JOIN keeps receipt lines whose invoice ID has no SI row.
                    ' Those lines still show their amount, with SI_No and SI_Date empty.
                    ssql = "select RC_Details.Inv_Trans_ID, SI.SI_No, SI.SI_Date, RC_Details.AmtReceived " _
                       & "from RC_Details LEFT OUTER JOIN SI ON RC_Details.Inv_Trans_ID = SI.Trans_ID " _
                       & "where RC_Details.Trans_ID ='" & rst.Fields(1).Value & "' " _
                       & "order by RC_Details.Line_Index"

                    cnOpen1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    cnOpen1.Open()
                    rst1.Open(ssql, cnOpen1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                    If rst1.RecordCount > 0 Then
                        rst1.MoveFirst()
                        ' A single applied invoice fills the header row's columns 7–10. Several
                        ' invoices each get a shaded row below the header, with column 1 left
                        ' empty.
                        If rst1.RecordCount = 1 Then

                            DG_Report.Item(7, J).Value = rst1.Fields(0).Value
                            DG_Report.Item(7, J).Style.Font = FC
                            DG_Report.Item(7, J).Style.ForeColor = Color.Blue
                            DG_Report.Item(8, J).Value = rst1.Fields(1).Value
                            DG_Report.Item(9, J).Value = rst1.Fields(2).Value
                            DG_Report.Item(10, J).Value = rst1.Fields(3).Value
                            DG_Report.Item(10, J).Style.Alignment = DataGridViewContentAlignment.MiddleRight

                        Else
                            For m = 0 To rst1.RecordCount - 1
                                Me.DG_Report.Rows.Add()
                                p = DG_Report.RowCount - 1
                                DG_Report.Item(7, p).Value = rst1.Fields(0).Value
                                DG_Report.Item(7, p).Style.Font = FC
                                DG_Report.Item(7, p).Style.ForeColor = Color.Blue
                                DG_Report.Item(8, p).Value = rst1.Fields(1).Value
                                DG_Report.Item(9, p).Value = rst1.Fields(2).Value
                                DG_Report.Item(10, p).Value = rst1.Fields(3).Value
                                DG_Report.Item(10, p).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                                For r = 0 To DG_Report.ColumnCount - 1
                                    DG_Report.Item(r, p).Style.BackColor = Color.GhostWhite
                                Next
                                rst1.MoveNext()
                            Next
                        End If
                    End If

                    rst1.Close()
                    cnOpen1.Close()

                    rst.MoveNext()


                Next
                DG_Report.Rows.Add()
                DG_Report.Item(0, DG_Report.RowCount - 1).Value = "Total"
                For i = 0 To DG_Report.RowCount - 2
                    ' Receipt amounts are summed from header rows only. Applied amounts in column
                    ' 10 come from the header row when the receipt has one detail line, or from its
                    ' detail rows when it has several; each is subtracted from that receipt's balance.
                    If (DG_Report.Item(1, i).Value <> "") Then
                        ' J remembers the most recent header row so that the detail rows after it
                        ' can reduce that receipt's balance. The first grid row is always a
                        ' header, so J is set before any detail row reads it.
                        J = i
                        OverAllTotal += DG_Report.Item(6, i).Value
                        AmtReceived += DG_Report.Item(10, i).Value
                        DG_Report.Item(11, i).Value = DG_Report.Item(6, i).Value - DG_Report.Item(10, i).Value
                        DG_Report.Item(11, i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        Balance = OverAllTotal - AmtReceived
                    Else
                        ' For example, a receipt of 1000 paying two invoices of 600 and 300 has an
                        ' empty column 10 on its header. Its balance therefore starts at 1000 and
                        ' drops to 400 and then 100. AmtReceived gains 900, which makes Balance
                        ' 100.
                        AmtReceived += DG_Report.Item(10, i).Value
                        DG_Report.Item(11, J).Value = DG_Report.Item(11, J).Value - DG_Report.Item(10, i).Value
                        Balance = OverAllTotal - AmtReceived
                    End If

                Next
                ' Receipt totals go into the amount column 6, the applied column 10 and the
                ' balance column 11.
                DG_Report.Item(6, DG_Report.RowCount - 1).Value = OverAllTotal
                DG_Report.Item(6, DG_Report.RowCount - 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Report.Item(10, DG_Report.RowCount - 1).Value = AmtReceived
                DG_Report.Item(10, DG_Report.RowCount - 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Report.Item(11, DG_Report.RowCount - 1).Value = Balance
                DG_Report.Item(11, DG_Report.RowCount - 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                For i = 0 To DG_Report.ColumnCount - 1
                    DG_Report.Item(i, DG_Report.RowCount - 1).Style.BackColor = Color.CornflowerBlue
                    DG_Report.Item(i, DG_Report.RowCount - 1).Style.ForeColor = Color.White
                Next
                DG_Report.ClearSelection()

            Else

                rst.Close()
                cnOpen.Close()
                Exit Sub
            End If
            rst.Close()
            cnOpen.Close()

        End If

        ' A normal finish leaves here, so the error handler below runs only after a jump from On
        ' Error.
        Exit Sub
err_Renamed:
        ' Objects are closed inner first and only if open. Calling Close on an already closed ADO
        ' object raises an error, and that error would occur inside the handler itself.
        If rst1.State = ObjectStateEnum.adStateOpen Then rst1.Close()
        If cnOpen1.State = ObjectStateEnum.adStateOpen Then cnOpen1.Close()
        If rst.State = ObjectStateEnum.adStateOpen Then rst.Close()
        If cnOpen.State = ObjectStateEnum.adStateOpen Then cnOpen.Close()
        ' If DBConnected is False after DBCheckCommunicated, the form disposes itself and returns
        ' without a message. Otherwise the user sees a generic error message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If
        MsgBox("An error has occurred. Please try again later!", vbOKOnly, Me.Text)
    End Sub

End Class
