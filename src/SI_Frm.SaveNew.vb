Imports ADODB
Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts a new invoice. It resolves three account IDs, gives the invoice the next number,
    ''' inserts the Transactions, SI, three GL and SI_Details rows, adds the amounts into one
    ''' movements period column, commits, and then recalculates four account balances.
    ''' </summary>
    Public Sub Save()
        ' Any runtime error from here on, including one during the commits, jumps to
        ' RollbackTrans. There every connection that is still open is rolled back before the user
        ' is told.
        On Error GoTo RollbackTrans
        Dim conn0 As New Connection
        Dim comm0 As New Command
        Dim rs0 As New Recordset
        Dim strSQL0 As String

        Dim conn1 As New Connection
        Dim comm1 As New Command
        Dim rs1 As New Recordset

        Dim conn2 As New Connection
        Dim comm2 As New Command
        Dim rs2 As New Recordset

        Dim conn3 As New Connection
        Dim comm3 As New Command
        Dim rs3 As New Recordset

        Dim conn4 As New Connection
        Dim comm4 As New Command
        Dim rs4 As New Recordset
        Dim str4 As String

        Dim conn5 As New Connection
        Dim comm5 As New Command
        Dim rs5 As New Recordset
        Dim str5 As String

        ' stracc2, stracc and stracc3 hold the customer, sales and tax account IDs. They are
        ' filled from COA and used by the SI, GL and movements steps below.
        Dim stracc, stracc2, stracc3 As String
        Dim debit As Decimal


        ' One query fetches up to three COA rows. The loop below sorts them by account name, so
        ' each combo's text must match an Account value.
        strSQL0 = "select * from COA where COA.Account ='" & ReplaceApost(Customer_Cbx.Text) & "' or COA.Account ='" & ReplaceApost(SalesAcc_Cbx.Text) & "' or COA.Acc_ID ='2030003'"
        With conn0
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            .Open()
            rs0.Open(strSQL0, conn0, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If rs0.RecordCount > 0 Then
                While rs0.EOF = False
                    ' The customer name is matched case-insensitively through StrComp with
                    ' CompareMethod.Text. The sales name uses a plain equality test.
                    If StrComp(CStr(rs0.Fields("Account").Value), Customer_Cbx.Text, CompareMethod.Text) = 0 Then
                        stracc2 = rs0.Fields("Acc_ID").Value 'customer acc
                    ElseIf rs0.Fields("Account").Value = SalesAcc_Cbx.Text Then
                        stracc = rs0.Fields("Acc_ID").Value 'sales acc
                    Else
                        stracc3 = rs0.Fields("Acc_ID").Value 'tax payable acc
                    End If
                    rs0.MoveNext()
                End While
            End If
            rs0.Close()
            .Close()
        End With

        ' The next number is one past the highest Trans_No among type 'SI' rows of the current
        ' fiscal year. This transaction on conn0 is the one that carries every write that follows.
        strSQL0 = "select max (Transactions.Trans_No) from transactions where Transactions.type = 'SI' and Transactions.Fiscal_Year='" & FiscalYear & "'"
        With conn0
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            .Open()
            .BeginTrans()
            rs0.Open(strSQL0, conn0, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            ' The aggregate has no column name, so it is read by index. It is DBNull when no
            ' matching invoice exists yet, and numbering then starts at 1. Example: a maximum of
            ' 41 gives TransNo 42.
            If rs0.Fields(0).Value Is System.DBNull.Value Then
                TransNo = 1
            Else
                TransNo = rs0.Fields(0).Value + 1
            End If
            ' TransID joins FiscalYear, TransType and TransNo with hyphens. The same string keys
            ' the SI, GL and SI_Details rows inserted below.
            TransID = FiscalYear & "-" & TransType & "-" & TransNo

            rs0.Close()
            With comm0
                .ActiveConnection = conn0

                ' Date_Created is written from the current date and time of day. Amount holds the
                ' invoice total formatted with the invariant culture, so the SQL always gets a dot
                ' as the decimal separator.
                .CommandText = "Insert into Transactions (Trans_ID, Trans_No,Fiscal_Year, Type, Date_Created, Created_By, Trans_Date  , Amount, Trans_Desc) values ('" & TransID & "', " & TransNo & ", '" & FiscalYear & "', '" & TransType & "' ,'" & Today & " " & TimeOfDay & "','" & ReplaceApost(Username) & "','" & Convert.ToDateTime(TransDate_Dtp.Text) & "'," & InvTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '" & ReplaceApost(TransDesc_Txt.Text) & "')"
                .Execute()

            End With

        End With

        With conn1
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            .Open()
            .BeginTrans()
            With comm1
                ' This command runs on conn0, so the SI insert joins conn0's transaction. conn1
                ' only holds its own transaction, which contains no writes.
                .ActiveConnection = conn0

                ' A new invoice is stored with Status 'Open' and AmtPaid 0. It records the
                ' customer and sales account IDs found above.
                .CommandText = "Insert into SI (Trans_ID, Fiscal_Year, Trans_No, Trans_Desc, Trans_Date, SO_ID, SI_No," _
                                    & "SI_Date, Customer_ID, CustomerAcc_ID, SalesAcc_ID, Salesperson, Job," _
                                    & "Payment_Terms, Due_Date, Subtotal, Tax, Total, Status, AmtPaid) values ('" & TransID & "', '" & FiscalYear & "'," & TransNo & ", '" & ReplaceApost(TransDesc_Txt.Text) & "',' " & Convert.ToDateTime(TransDate_Dtp.Text) & "','" _
                                     & ReplaceApost(SalesOrder_Txt.Text) & "' ,'" & ReplaceApost(InvoiceNo_Txt.Text) & "','" & InvoiceDate_Dtp.Value & "','" & ReplaceApost(CustomerID_Txt.Text) & "','" & stracc2 & "', '" & stracc & "', '" & ReplaceApost(Salesperson_Txt.Text) & "'," _
                                     & " '" & ReplaceApost(Job_Txt.Text) & "', '" & ReplaceApost(PaymentTerms_Txt.Text) & "', '" & DueDate_Dtp.Value & "', " & InvSubtotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & InvTax.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & InvTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'Open', 0)"
                .Execute()

            End With

            ' The sales order step runs only when a sales order ID was entered.
            If SalesOrder_Txt.Text <> "" Then

                'put status of SO to " invoiced"
                str4 = "select * from SO where SO.Trans_ID = '" & ReplaceApost(SalesOrder_Txt.Text) & "'"
                With conn4
                    .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
                    .Open()
                    .BeginTrans()
                    ' The recordset is opened on conn0, so the status change is part of conn0's
                    ' transaction. Only the first matching SO row is marked Invoiced.
                    rs4.Open(str4, conn0, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                    If rs4.RecordCount > 0 Then
                        rs4.MoveFirst()
                        rs4.Fields("Status").Value = "Invoiced"
                        rs4.Update()
                    End If
                End With

            End If

        End With

        With conn2
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            .Open()
            .BeginTrans()
            With comm2
                ' The three GL lines take Line_Position 0, 1 and 2. The debit equals the two
                ' credits only when InvTotal equals InvSubtotal plus InvTax.
                .ActiveConnection = conn0
                'Dr Customer Acc
                .CommandText = "Insert into GL (Acc_ID, Trans_Type, Trans_ID, Trans_Date, Fiscal_Year, Line_Desc, TransMonth, Debit, Credit,  Line_Position, DrCr) values ('" _
                                & stracc2 & "', '" & TransType & "' , '" & TransID & "', '" & Convert.ToDateTime(TransDate_Dtp.Text) & "','" & FiscalYear & "','Invoice # " & ReplaceApost(InvoiceNo_Txt.Text) & "'," & TransMonth & "," & InvTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", 0 , 0,'Dr' )"
                .Execute()

                'Cr Sales Acc
                .CommandText = "Insert into GL (Acc_ID, Trans_Type, Trans_ID, Trans_Date, Fiscal_Year, Line_Desc, TransMonth, Debit, Credit,  Line_Position, DrCr) values ('" _
                                & stracc & "', '" & TransType & "' , '" & TransID & "', '" & Convert.ToDateTime(TransDate_Dtp.Text) & "','" & FiscalYear & "','Invoice # " & ReplaceApost(InvoiceNo_Txt.Text) & "'," & TransMonth & ", 0, " & InvSubtotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",  1,'Cr' )"
                .Execute()

                'Cr Tax Payable Acc
                .CommandText = "Insert into GL (Acc_ID, Trans_Type, Trans_ID, Trans_Date, Fiscal_Year, Line_Desc, TransMonth, Debit, Credit,  Line_Position, DrCr) values ('" _
                                & stracc3 & "', '" & TransType & "' , '" & TransID & "', '" & Convert.ToDateTime(TransDate_Dtp.Text) & "','" & FiscalYear & "','Sales Tax Paid: Invoice # " & ReplaceApost(InvoiceNo_Txt.Text) & "'," & TransMonth & ", 0, " & InvTax.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",  2,'Cr' )"
                .Execute()

            End With
        End With

        With conn3
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            .Open()
            .BeginTrans()
            With comm3
                .ActiveConnection = conn0
                ' The three input parameters are appended once, before the loop. Each row then
                ' only sets their values, and they bind to the three ? marks in order: Qty,
                ' Unit_Price, Item_Total.
                .Parameters.Append(.CreateParameter("Qty", DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput))
                .Parameters.Append(.CreateParameter("Unit_Price", DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput))
                .Parameters.Append(.CreateParameter("Item_Total", DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput))
                For i As Integer = 0 To DG_Entry.RowCount - 1
                    ' A grid row is saved only when quantity, unit price and line total are all
                    ' nonzero. A description on its own does not keep a row.
                    If DG_Entry.Item(0, i).Value <> 0 And DG_Entry.Item(2, i).Value <> 0 And DG_Entry.Item(3, i).Value <> 0 Then
                        ' Line_Index stores the grid row index, so skipped rows leave gaps. For
                        ' example, saving rows 0 and 2 stores 0 and 2.
                        .CommandText = "Insert into SI_Details (Trans_ID, Fiscal_Year, Item_Desc, Qty, Unit_Price, Item_Total, Line_Index) values ('" _
                            & TransID & "', '" & FiscalYear & "', '" & ReplaceApost(DG_Entry.Item(1, i).Value) & "', " _
                            & "?, ?, ?" _
                            & "," & i & ")"
                        .Parameters(0).Value = CDbl(DG_Entry.Item(0, i).Value)
                        .Parameters(1).Value = CDbl(DG_Entry.Item(2, i).Value)
                        .Parameters(2).Value = CDbl(DG_Entry.Item(3, i).Value)

                        .Execute()

                    End If

                Next

            End With


        End With

        ' Period names the movements column for the transaction date's month, found through its
        ' fiscal-year month index. All four accounts below are updated in that single column.
        Period = PeriodCol(InitialSettings.FYMthsNoToIndex.Item(TransDate_Dtp.Value.Month))
        str5 = "select * from movements where movements.FiscalYear='" & FiscalYear & "' and (movements.Acc_ID ='" & ReplaceApost(stracc2) & "' or  movements.Acc_ID='" & ReplaceApost(stracc) & "' or movements.Acc_ID ='" & stracc3 & "' or movements.Acc_ID = '3010001')"
        With conn5
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            .Open()
            .BeginTrans()

            ' The movements rows for the four accounts in this fiscal year are loaded once. Each
            ' of the four passes below rescans them from the first row.
            rs5.Open(str5, conn0, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If rs5.RecordCount > 0 Then
                rs5.MoveFirst()
            End If

            ' If the account's row exists, its amount is added to the period column. Example:
            ' stored 1000 and InvTotal 450 give 1450. A Null cell is set to the amount instead.
            ' The GoTo then skips the AddNew that creates a row for an account that has none.
            For i As Integer = 0 To rs5.RecordCount - 1
                If rs5.Fields("Acc_ID").Value = stracc2 Then 'customer acc
                    If rs5.Fields(Period).Value IsNot System.DBNull.Value Then
                        rs5.Fields(Period).Value += InvTotal
                        debit = rs5.Fields(Period).Value + InvTotal
                        rs5.Update()

                    Else
                        rs5.Fields(Period).Value = InvTotal
                        debit = InvTotal
                        rs5.Update()

                    End If
                    GoTo 10
                End If

                rs5.MoveNext()
            Next
            rs5.AddNew()
            rs5.Fields("Acc_ID").Value = stracc2
            rs5.Fields("fiscalyear").Value = FiscalYear
            rs5.Fields(Period).Value = InvTotal
            rs5.Update()


10:
            If rs5.RecordCount > 0 Then
                rs5.MoveFirst()
            End If

            ' Same pattern for the sales account, which receives the subtotal.
            For i As Integer = 0 To rs5.RecordCount - 1
                If rs5.Fields("Acc_ID").Value = stracc Then 'Sales Acc
                    If rs5.Fields(Period).Value IsNot System.DBNull.Value Then
                        rs5.Fields(Period).Value += InvSubtotal
                        debit = rs5.Fields(Period).Value + InvSubtotal
                        rs5.Update()

                    Else
                        rs5.Fields(Period).Value = InvSubtotal
                        debit = InvSubtotal
                        rs5.Update()

                    End If
                    GoTo 20
                End If

                rs5.MoveNext()
            Next
            rs5.AddNew()
            rs5.Fields("Acc_ID").Value = stracc
            rs5.Fields("fiscalyear").Value = FiscalYear
            rs5.Fields(Period).Value = InvSubtotal
            rs5.Update()
20:

            If rs5.RecordCount > 0 Then
                rs5.MoveFirst()
            End If

            ' Same pattern for the tax account, which receives the tax amount.
            For i As Integer = 0 To rs5.RecordCount - 1
                If rs5.Fields("Acc_ID").Value = stracc3 Then 'Tax Acc
                    If rs5.Fields(Period).Value IsNot System.DBNull.Value Then
                        rs5.Fields(Period).Value += InvTax
                        debit = rs5.Fields(Period).Value + InvTax
                        rs5.Update()

                    Else
                        rs5.Fields(Period).Value = InvTax
                        debit = InvTax
                        rs5.Update()

                    End If
                    GoTo 30
                End If

                rs5.MoveNext()
            Next
            rs5.AddNew()
            rs5.Fields("Acc_ID").Value = stracc3
            rs5.Fields("fiscalyear").Value = FiscalYear
            rs5.Fields(Period).Value = InvTax
            rs5.Update()
30:

            If rs5.RecordCount > 0 Then
                rs5.MoveFirst()
            End If

            ' Rows with a Null Acc_ID are passed over before the comparison with "3010001". That
            ' account also receives the subtotal, and GoTo 40 skips its AddNew.
            For i As Integer = 0 To rs5.RecordCount - 1
                If rs5.Fields("Acc_ID").Value IsNot System.DBNull.Value Then
                    If rs5.Fields("Acc_ID").Value = "3010001" Then 'Opening bal
                        If rs5.Fields(Period).Value IsNot System.DBNull.Value Then
                            rs5.Fields(Period).Value += InvSubtotal
                            debit = rs5.Fields(Period).Value + InvSubtotal
                            rs5.Update()

                        Else
                            rs5.Fields(Period).Value = InvSubtotal
                            debit = InvSubtotal
                            rs5.Update()

                        End If
                        GoTo 40
                    End If
                End If
                rs5.MoveNext()

            Next
            rs5.AddNew()
            rs5.Fields("Acc_ID").Value = "3010001"
            rs5.Fields("fiscalyear").Value = FiscalYear
            rs5.Fields(Period).Value = InvSubtotal
            rs5.Update()
40:

        End With

        ' Every connection that was opened, and so holds a transaction, is committed. conn0 is
        ' committed first, and it carries the writes.
        If conn0.State = ObjectStateEnum.adStateOpen Then
            conn0.CommitTrans()
            conn0.Close()
        End If

        If conn1.State = ObjectStateEnum.adStateOpen Then
            conn1.CommitTrans()
            conn1.Close()
        End If

        If conn2.State = ObjectStateEnum.adStateOpen Then
            conn2.CommitTrans()
            conn2.Close()
        End If

        If conn3.State = ObjectStateEnum.adStateOpen Then
            conn3.CommitTrans()
            conn3.Close()
        End If

        If conn4.State = ObjectStateEnum.adStateOpen Then
            conn4.CommitTrans()
            conn4.Close()
        End If

        If conn5.State = ObjectStateEnum.adStateOpen Then
            conn5.CommitTrans()
            conn5.Close()
        End If


        ' Balances are recalculated only after all commits, so the new movements figures are in
        ' the database by then.
        CalculateBalance(FiscalYear, stracc2)
        CalculateBalance(FiscalYear, stracc)
        CalculateBalance(FiscalYear, stracc3)
        CalculateBalance(FiscalYear, "3010001")

        ' The form is updated with the new number and fiscal year. SavedDone is called before
        ' TransID_Txt receives the new ID.
        TransNo_Txt.Text = TransNo
        FiscalYear_Cbx.Text = FiscalYear
        SavedDone()

        TransID_Txt.Text = TransID
        MsgBox("Invoice saved successfully!", MsgBoxStyle.OkOnly, "Invoice")
        NewInfo = "Invoice saved!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Exit Sub

' Each connection still open is rolled back. Rolling back conn0 undoes every insert and update
' made since its BeginTrans.
RollbackTrans:
        If conn0.State = ObjectStateEnum.adStateOpen Then
            conn0.RollbackTrans()
            conn0.Close()
        End If

        If conn1.State = ObjectStateEnum.adStateOpen Then
            conn1.RollbackTrans()
            conn1.Close()
        End If

        If conn2.State = ObjectStateEnum.adStateOpen Then
            conn2.RollbackTrans()
            conn2.Close()
        End If

        If conn3.State = ObjectStateEnum.adStateOpen Then
            conn3.RollbackTrans()
            conn3.Close()
        End If

        If conn4.State = ObjectStateEnum.adStateOpen Then
            conn4.RollbackTrans()
            conn4.Close()
        End If

        If conn5.State = ObjectStateEnum.adStateOpen Then
            conn5.RollbackTrans()
            conn5.Close()
        End If

        ' DBCheckCommunicated sets DBConnected. When the database cannot be reached, the form is
        ' disposed instead of showing the retry message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)
        End If


    End Sub

End Class
