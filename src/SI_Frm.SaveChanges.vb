' SaveChanges writes an edited sales invoice back to the Jet database through ADODB and keeps the
' ledger tables consistent with it. It first refuses the edit if a receipt in RC_Details already
' points at the invoice. It then resolves the customer, sales and tax account IDs from COA, and on
' one transaction rewrites the Transactions, SI, SO, GL and SI_Details rows. It adjusts the
' movements period columns by the difference between the before-edit amounts and the new ones,
' then commits and passes the four touched accounts to CalculateBalance. It relies on form state
' set beforehand: InvTotal, InvSubtotal, InvTax, the BeforeEditInv* values, FiscalYear,
' TransMonth, TransID and OldPeriod.
Imports ADODB

Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the BeforeEditInvTotal, BeforeEditInvSubtotal, BeforeEditInvTax and OldPeriod values
    ''' to describe the invoice as it was loaded, and InvTotal, InvSubtotal and InvTax to hold the
    ''' edited amounts; the movement updates work from the difference between the two sets.
    ''' </summary>
    Sub SaveChanges()


        ' Any runtime error from here on jumps to DBError, which rolls back every connection still
        ' open, so the writes made on DBConn are undone together rather than left half applied.
        On Error GoTo DBError
        ' Filled from the COA lookup below; if no COA row matches, the variable stays Nothing and
        ' no GL or movement row will compare equal to it in the way a real ID would.
        Dim ArCoAcc As String
        Dim SaleAcc As String
        Dim TaxACc As String

        Dim DBConn As New Connection
        Dim DBCmd As New Command
        Dim RecSet As New Recordset
        Dim SearchOSQL As String

        Dim SIConn As New Connection
        Dim SICmd As New Command
        Dim SIRecSet As New Recordset

        Dim GLConn As New Connection
        Dim GLCmd As New Command
        Dim GLRecSet As New Recordset
        Dim GLSQL As String

        Dim DetConn As New Connection
        Dim DetCmd As New Command
        Dim DetRecSet As New Recordset
        Dim DetSQL As String

        Dim SOConn As New Connection
        Dim SOCmd As New Command
        Dim SORecSet As New Recordset
        Dim SOSQL As String

        Dim MvtConn As New Connection
        Dim MvtCmd As New Command
        Dim MvtRecSet As New Recordset
        Dim MvtSQL As String

        Dim ExtraConn As New Connection
        Dim ExtraCmd As New Command
        Dim ExtraRecSet As New Recordset

        ' Any RC_Details row whose Inv_Trans_ID is this invoice blocks the save; single quotes in
        ' the ID are doubled so they cannot close the SQL literal early.
        SearchOSQL = "select * from RC_Details where RC_Details.Inv_Trans_ID ='" & Replace(TransID_Txt.Text, "'", "''") & "'"
        With DBConn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
        End With
        ' A static cursor is used so RecordCount gives the real row count rather than -1, which
        ' the check below and the later loops depend on.
        RecSet.Open(SearchOSQL, DBConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If RecSet.RecordCount > 0 Then
            RecSet.MoveFirst()
            ' Only the first linked receipt is named in the message, even if several receipts
            ' reference this invoice.
            MsgBox("This Invoice can not be edited because a receipt is already applied to it!" + vbNewLine + vbNewLine + "This invoice is linked to receipt " & RecSet("Trans_ID").Value & ". Please edit this receipt or delete it and try again!")
            RecSet.Close()
            DBConn.Close()
            ' Nothing has been written yet at this point, so leaving after CancelDone and
            ' FindEntry needs no rollback.
            Call CancelDone()
            Call FindEntry()
            Exit Sub
        End If
        RecSet.Close()
        DBConn.Close()

        ' One query fetches all three accounts: the customer and sales accounts are matched by
        ' Account name, the third by the fixed Acc_ID 2030003.
        SearchOSQL = "select * from COA where COA.Account ='" & ReplaceApost(Customer_Cbx.Text) & "' or COA.Account ='" & ReplaceApost(SalesAcc_Cbx.Text) & "' or COA.Acc_ID ='2030003'"
        With DBConn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
        End With
        RecSet.Open(SearchOSQL, DBConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If RecSet.RecordCount > 0 Then
            Do While RecSet.EOF = False
                ' Rows are sorted by name: a customer match sets ArCoAcc, a sales match sets
                ' SaleAcc, and every other row, such as the 2030003 row, sets TaxACc. If the
                ' customer and sales names are equal, the customer branch wins, and when several
                ' rows fall into one branch the last one read is kept.
                If RecSet("Account").Value = Customer_Cbx.Text Then
                    ArCoAcc = RecSet("Acc_ID").Value

                ElseIf RecSet("Account").Value = SalesAcc_Cbx.Text Then
                    SaleAcc = RecSet("Acc_ID").Value
                Else
                    TaxACc = RecSet("Acc_ID").Value

                End If
                RecSet.MoveNext()
            Loop
        End If
        RecSet.Close()
        DBConn.Close()

        With DBConn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            ' Every write below runs on this connection, in this one transaction; the other
            ' connections commit empty transactions.
            .BeginTrans()
        End With

        '--------- Update Transactions---------------
        With DBCmd
            .ActiveConnection = DBConn
            ' Amounts are formatted with the invariant culture so the SQL always gets a period as
            ' decimal separator, e.g. 1234.5 stays "1234.5" on a machine that would print
            ' "1234,5"; the dates are inserted through the default Date-to-string conversion.
            .CommandText = "Update Transactions set Amount=" & InvTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", Trans_Date='" & TransDate_Dtp.Value & "', Trans_Desc='" & ReplaceApost(TransDesc_Txt.Text) & "', Last_Updated='" & Date.Today & " " & TimeOfDay & "' where Transactions.Trans_ID='" & Replace(TransID_Txt.Text, "'", "''") & "'"
            .Execute()
        End With

        'Update SI table

        With SIConn
            ' SIConn gets its own connection and transaction here, but the SI update below is
            ' issued through DBCmd's connection.
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            .BeginTrans()
        End With


        With SICmd
            .ActiveConnection = DBConn
            ' Text fields go through ReplaceApost and ID fields through Replace with doubled
            ' quotes, both to keep the quoted literals closed; Subtotal, Tax and Total use the
            ' same invariant formatting as the Transactions amount.
            .CommandText = "Update SI set SI.Trans_Desc=' " & ReplaceApost(TransDesc_Txt.Text) & "', SI.Trans_Date='" & TransDate_Dtp.Value & "', SI.SI_No='" & Replace(InvoiceNo_Txt.Text, "'", "''") & "', SI.SI_Date='" & InvoiceDate_Dtp.Value & "', SI.Customer_ID='" & ReplaceApost(CustomerID_Txt.Text) & "', SI.Job='" & ReplaceApost(Job_Txt.Text) & "', SI.Salesperson='" & ReplaceApost(Salesperson_Txt.Text) & "', SI.Payment_Terms='" & ReplaceApost(PaymentTerms_Txt.Text) & "', SI.Due_Date='" & DueDate_Dtp.Value & "', SI.Subtotal=" & InvSubtotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", SI.Tax= " & InvTax.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", SI.Total= " & InvTotal.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where SI.Trans_ID='" & Replace(TransID_Txt.Text, "'", "''") & "'"
            .Execute()
        End With


        'Update SO table
        If SalesOrder_Txt.Text <> "" Then
            ' The sales order step runs only when the invoice is linked to one; its status is then
            ' set to Invoiced.
            SOSQL = "select * from SO where SO.Trans_ID = '" & Replace(SalesOrder_Txt.Text, "'", "''") & "'"

            With SOConn
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
                .BeginTrans()
            End With

            ' If no SO row has that Trans_ID, nothing is changed and the save continues.
            SORecSet.Open(SOSQL, DBConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If SORecSet.RecordCount > 0 Then
                SORecSet.MoveFirst()
                SORecSet("Status").Value = "Invoiced"
                SORecSet.Update()
            End If
        End If
        '---------------------------------------------

        'Update General Ledger table
        GLSQL = "select * from GL where GL.Trans_ID ='" & Replace(TransID, "'", "''") & "' order by GL.Line_Position"
        With GLConn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            .BeginTrans()
        End With

        ' GL rows are selected by TransID and ordered by Line_Position, so the loop visits the
        ' invoice's journal lines in their display order.
        GLRecSet.Open(GLSQL, DBConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If GLRecSet.RecordCount > 0 Then
            GLRecSet.MoveFirst()

            ' Every GL line of the invoice takes the new date, description, fiscal year and month.
            ' Only the amount column of the matching account is rewritten: the A/R line is debited
            ' InvTotal, the sales line credited InvSubtotal and the tax line credited InvTax. For
            ' example, subtotal 100 and tax 15 give a debit of 115 against credits of 100 and 15;
            ' lines of any other account keep their amounts.
            For i As Integer = 0 To GLRecSet.RecordCount - 1 Step 1
                GLRecSet("Trans_Date").Value = TransDate_Dtp.Value
                GLRecSet("Description").Value = TransDesc_Txt.Text
                GLRecSet("Fiscal_Year").Value = FiscalYear
                GLRecSet("TransMonth").Value = TransMonth
                If GLRecSet("Acc_ID").Value = ArCoAcc Then
                    GLRecSet("Debit").Value = InvTotal
                ElseIf GLRecSet("Acc_ID").Value = SaleAcc Then
                    GLRecSet("Credit").Value = InvSubtotal
                ElseIf GLRecSet("Acc_ID").Value = TaxACc Then
                    GLRecSet("Credit").Value = InvTax

                End If
                ' Each row is saved before moving on, since the loop count is taken once from
                ' RecordCount at loop start.
                GLRecSet.Update()

                GLRecSet.MoveNext()

            Next

        End If
        GLRecSet.Close()

        '--------- Update INvoice details -----------

        With DetConn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            .BeginTrans()
        End With

        ' Invoice detail lines are replaced wholesale: all existing SI_Details rows for the
        ' invoice are deleted, then the grid rows are added back.
        DetSQL = "select * from SI_Details where SI_Details.Trans_ID = '" & Replace(TransID_Txt.Text, "'", "''") & "'"

        DetRecSet.Open(DetSQL, DBConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If DetRecSet.RecordCount > 0 Then
            DetRecSet.MoveFirst()

            ' The static cursor keeps the row count fixed, so Delete followed by MoveNext steps
            ' through each original row exactly once.
            For i As Integer = 0 To DetRecSet.RecordCount - 1 Step 1
                DetRecSet.Delete()
                DetRecSet.MoveNext()
            Next

        End If

        For i As Integer = 0 To DG_Entry.RowCount - 1 Step 1
            ' A grid row is saved only when its quantity, unit price and total columns are all
            ' nonzero; rows with any of them at zero are dropped from the invoice.
            If DG_Entry.Item(0, i).Value <> 0 And DG_Entry.Item(2, i).Value <> 0 And DG_Entry.Item(3, i).Value <> 0 Then
                DetRecSet.AddNew()

                DetRecSet("Trans_ID").Value = TransID_Txt.Text
                DetRecSet("Fiscal_Year").Value = FiscalYear
                ' The description is copied as it stands, while the three numeric columns are
                ' written only when they are not DBNull, leaving the field's default otherwise.
                DetRecSet("Item_Desc").Value = DG_Entry.Item(1, i).Value
                If DG_Entry.Item(0, i).Value IsNot System.DBNull.Value Then
                    DetRecSet("Qty").Value = DG_Entry.Item(0, i).Value
                End If
                If DG_Entry.Item(2, i).Value IsNot System.DBNull.Value Then
                    DetRecSet("Unit_Price").Value = DG_Entry.Item(2, i).Value
                End If

                If DG_Entry.Item(3, i).Value IsNot System.DBNull.Value Then
                    DetRecSet("Item_Total").Value = DG_Entry.Item(3, i).Value
                End If

                ' Line_Index is the grid row number, not a running count, so skipped rows leave
                ' gaps; saving rows 0 and 2 stores indexes 0 and 2.
                DetRecSet("Line_Index").Value = i

                DetRecSet.Update()
            End If
        Next

        DetRecSet.Close()


        'Update Acc Movements table
        Dim Diff As Decimal


        ' Period is a column name taken from PeriodCol at the fiscal-month index of the new
        ' transaction date, and it is used directly as a field name on the movements recordset.
        Period = PeriodCol(InitialSettings.FYMthsNoToIndex(TransDate_Dtp.Value.Month))

        ' When the date stays in the same period, each account's period column is shifted by the
        ' change in amount. When the period changes, the old amount is removed from the OldPeriod
        ' column and the new amount is added to the Period column.
        If Period = OldPeriod Then

            'Update the Account movements table
            'Debit the total invoice on the A/R account movement
            MvtSQL = "select * from movements where movements.FiscalYear='" & FiscalYear & "' and (movements.Acc_ID ='" & ArCoAcc & "' or  movements.Acc_ID='" & SaleAcc & "' or movements.Acc_ID ='" & TaxACc & "' or movements.Acc_ID = '" & "3010001" & "')"


            With MvtConn
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
                .BeginTrans()
            End With

            ' The query returns the current fiscal year's movements rows for the A/R, sales and
            ' tax accounts and for account 3010001; each account section below rewinds and scans
            ' this same set.
            MvtRecSet.Open(MvtSQL, DBConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If MvtRecSet.RecordCount > 0 Then
                MvtRecSet.MoveFirst()
            End If

            ' Same-period update: the column gains new minus old. For example, an A/R column of
            ' 500 with the total going from 115 to 130 becomes 515, and a Null column becomes just
            ' the difference, 15.
            For i As Integer = 0 To MvtRecSet.RecordCount - 1
                If MvtRecSet("Acc_ID").Value = ArCoAcc Then

                    'Debit(add) the total invoice on this mvt record
                    If MvtRecSet(Period).Value IsNot System.DBNull.Value Then
                        MvtRecSet(Period).Value = MvtRecSet(Period).Value - BeforeEditInvTotal + InvTotal
                        Diff = MvtRecSet(Period).Value - BeforeEditInvTotal + InvTotal
                        MvtRecSet.Update()

                    Else
                        MvtRecSet(Period).Value = -BeforeEditInvTotal + InvTotal
                        Diff = -BeforeEditInvTotal + InvTotal
                        MvtRecSet.Update()

                    End If

                    ' Jumping to label 10 skips the AddNew below, so a new movements row is
                    ' created only when the scan finds no row for the account.
                    GoTo 10

                End If

                MvtRecSet.MoveNext()

            Next

            'If its a 'second invoice' then the movements record for this account won;t exist
            MvtRecSet.AddNew()
            ' A newly added row starts with just the difference in its period column, as if the
            ' column had been empty.
            MvtRecSet("Acc_ID").Value = ArCoAcc
            MvtRecSet("fiscalyear").Value = FiscalYear
            MvtRecSet(Period).Value = -BeforeEditInvTotal + InvTotal
            MvtRecSet.Update()

10:         If MvtRecSet.RecordCount > 0 Then
                ' The cursor is rewound because the previous section left it mid-set or on a
                ' freshly added row.
                MvtRecSet.MoveFirst()
            End If

            For i As Integer = 0 To MvtRecSet.RecordCount - 1
                ' Sales account: the same scan-or-add pattern, applied with the subtotal
                ' difference.
                If MvtRecSet("Acc_ID").Value = SaleAcc Then

                    'Credit (add) the sales amount on the sales account movement
                    If MvtRecSet(Period).Value IsNot System.DBNull.Value Then
                        MvtRecSet(Period).Value = MvtRecSet(Period).Value - BeforeEditInvSubtotal + InvSubtotal
                        Diff = MvtRecSet(Period).Value - BeforeEditInvSubtotal + InvSubtotal
                        MvtRecSet.Update()
                    Else
                        MvtRecSet(Period).Value = -BeforeEditInvSubtotal + InvSubtotal
                        Diff = -BeforeEditInvSubtotal + InvSubtotal
                        MvtRecSet.Update()
                    End If

                    GoTo 20
                End If
                MvtRecSet.MoveNext()
            Next

            MvtRecSet.AddNew()
            MvtRecSet("Acc_ID").Value = SaleAcc
            MvtRecSet("fiscalyear").Value = FiscalYear
            MvtRecSet(Period).Value = -BeforeEditInvSubtotal + InvSubtotal
            MvtRecSet.Update()

20:         If MvtRecSet.RecordCount > 0 Then
                MvtRecSet.MoveFirst()
            End If

            For i As Integer = 0 To MvtRecSet.RecordCount - 1
                ' Tax account: the same pattern with the tax difference; if TaxACc equals another
                ' account's ID, that row's column is adjusted a second time.
                If MvtRecSet("Acc_ID").Value = TaxACc Then

                    'Tax (add) the tax amount on the tax account movement
                    If MvtRecSet(Period).Value IsNot System.DBNull.Value Then
                        MvtRecSet(Period).Value = MvtRecSet(Period).Value - BeforeEditInvTax + InvTax
                        Diff = MvtRecSet(Period).Value - BeforeEditInvTax + InvTax
                        MvtRecSet.Update()
                    Else
                        MvtRecSet(Period).Value = -BeforeEditInvTax + InvTax
                        Diff = -BeforeEditInvTax + InvTax
                        MvtRecSet.Update()
                    End If

                    GoTo 30
                End If
                MvtRecSet.MoveNext()
            Next


            MvtRecSet.AddNew()
            MvtRecSet("Acc_ID").Value = TaxACc
            MvtRecSet("fiscalyear").Value = FiscalYear
            MvtRecSet(Period).Value = -BeforeEditInvTax + InvTax
            MvtRecSet.Update()

30:         If MvtRecSet.RecordCount > 0 Then
                MvtRecSet.MoveFirst()
            End If

            For i As Integer = 0 To MvtRecSet.RecordCount - 1
                ' Acc_ID is tested for DBNull before comparing it with the fixed account 3010001,
                ' which also takes the subtotal difference.
                If MvtRecSet("Acc_ID").Value IsNot System.DBNull.Value Then

                    If MvtRecSet("Acc_ID").Value = "3010001" Then

                        'Credit(add) the amount on the Credit invoice movement
                        If MvtRecSet(Period).Value IsNot System.DBNull.Value Then
                            MvtRecSet(Period).Value = MvtRecSet(Period).Value - BeforeEditInvSubtotal + InvSubtotal
                            Diff = MvtRecSet(Period).Value - BeforeEditInvSubtotal + InvSubtotal
                            MvtRecSet.Update()
                        Else
                            MvtRecSet(Period).Value = -BeforeEditInvSubtotal + InvSubtotal
                            Diff = -BeforeEditInvSubtotal + InvSubtotal
                            MvtRecSet.Update()
                        End If

                        ' Label 40 is the commit step, so this jump also passes over the whole
                        ' changed-period branch.
                        GoTo 40
                    End If
                End If
                MvtRecSet.MoveNext()
            Next

            'If no Invoice movement exists

            MvtRecSet.AddNew()
            ' Reached only when no 3010001 row exists for the fiscal year; the new row carries the
            ' subtotal difference.
            MvtRecSet("Acc_ID").Value = "3010001"
            MvtRecSet("fiscalyear").Value = FiscalYear
            MvtRecSet(Period).Value = -BeforeEditInvSubtotal + InvSubtotal
            MvtRecSet.Update()


        Else
            'Update the Account movements table
            'Debit the total invoice on the A/R account movement
            MvtSQL = "select * from movements where movements.FiscalYear='" & FiscalYear & "' and (movements.Acc_ID ='" & ArCoAcc & "' or  movements.Acc_ID='" & SaleAcc & "' or movements.Acc_ID ='" & TaxACc & "' or movements.Acc_ID = '" & "3010001" & "')"

            With MvtConn
                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                .Open()
                .BeginTrans()
            End With

            ' The changed-period branch reads the same four accounts; unlike the same-period
            ' branch, an account with no movements row for the year gets no row added, and its
            ' amounts are skipped.
            MvtRecSet.Open(MvtSQL, DBConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If MvtRecSet.RecordCount > 0 Then
                MvtRecSet.MoveFirst()
            End If

            ' For example, a total moving from 115 in the old period to 130 in the new one turns
            ' an old column of 500 into 385 and a Null new column into 130; a Null old column
            ' becomes -115.
            For i As Integer = 0 To MvtRecSet.RecordCount - 1
                If MvtRecSet("Acc_ID").Value = ArCoAcc Then

                    'Debit(add) the total invoice on this mvt record
                    If MvtRecSet(OldPeriod).Value IsNot System.DBNull.Value Then
                        MvtRecSet(OldPeriod).Value = MvtRecSet(OldPeriod).Value - BeforeEditInvTotal
                        MvtRecSet.Update()
                    Else
                        MvtRecSet(OldPeriod).Value = -BeforeEditInvTotal
                        MvtRecSet.Update()
                    End If

                    If MvtRecSet(Period).Value IsNot System.DBNull.Value Then
                        MvtRecSet(Period).Value = MvtRecSet(Period).Value + InvTotal
                        MvtRecSet.Update()
                    Else
                        MvtRecSet(Period).Value = InvTotal
                        MvtRecSet.Update()
                    End If
                    ' Only the first row for the account is adjusted; Exit For then falls through
                    ' to the next section's rewind.
                    Exit For
                End If
                MvtRecSet.MoveNext()
            Next

15:         If MvtRecSet.RecordCount > 0 Then
                MvtRecSet.MoveFirst()
            End If

            For i As Integer = 0 To MvtRecSet.RecordCount - 1
                ' Sales account: the old subtotal leaves OldPeriod and the new subtotal is added
                ' to Period.
                If MvtRecSet("Acc_ID").Value = SaleAcc Then

                    'Credit (add) the sales amount on the sales account movement
                    If MvtRecSet(OldPeriod).Value IsNot System.DBNull.Value Then
                        MvtRecSet(OldPeriod).Value = MvtRecSet(OldPeriod).Value - BeforeEditInvSubtotal
                        MvtRecSet.Update()
                    Else
                        MvtRecSet(OldPeriod).Value = -BeforeEditInvSubtotal
                        MvtRecSet.Update()
                    End If

                    If MvtRecSet(Period).Value IsNot System.DBNull.Value Then
                        MvtRecSet(Period).Value = MvtRecSet(Period).Value + InvSubtotal
                        MvtRecSet.Update()
                    Else
                        MvtRecSet(Period).Value = InvSubtotal
                        MvtRecSet.Update()
                    End If

                    Exit For
                End If
                MvtRecSet.MoveNext()
            Next

25:         If MvtRecSet.RecordCount > 0 Then
                MvtRecSet.MoveFirst()
            End If

            For i As Integer = 0 To MvtRecSet.RecordCount - 1
                ' Tax account: the old tax leaves OldPeriod and the new tax is added to Period.
                If MvtRecSet("Acc_ID").Value = TaxACc Then

                    'Tax (add) the tax amount on the tax account movement
                    If MvtRecSet(OldPeriod).Value IsNot System.DBNull.Value Then
                        MvtRecSet(OldPeriod).Value = MvtRecSet(OldPeriod).Value - BeforeEditInvTax
                        MvtRecSet.Update()
                    Else
                        MvtRecSet(OldPeriod).Value = -BeforeEditInvTax
                        MvtRecSet.Update()
                    End If

                    If MvtRecSet(Period).Value IsNot System.DBNull.Value Then
                        MvtRecSet(Period).Value = MvtRecSet(Period).Value + InvTax
                        MvtRecSet.Update()
                    Else
                        MvtRecSet(Period).Value = InvTax
                        MvtRecSet.Update()
                    End If

                    Exit For
                End If
                MvtRecSet.MoveNext()
            Next

35:         If MvtRecSet.RecordCount > 0 Then
                MvtRecSet.MoveFirst()
            End If

            For i As Integer = 0 To MvtRecSet.RecordCount - 1
                If MvtRecSet("Acc_ID").Value IsNot System.DBNull.Value Then

                    ' Account 3010001 moves the subtotal between periods in the same way as the
                    ' sales account.
                    If MvtRecSet("Acc_ID").Value = "3010001" Then

                        'Credit(add) the amount on the Credit invoice movement

                        If MvtRecSet(OldPeriod).Value IsNot System.DBNull.Value Then
                            MvtRecSet(OldPeriod).Value = MvtRecSet(OldPeriod).Value - BeforeEditInvSubtotal
                            MvtRecSet.Update()
                        Else
                            MvtRecSet(OldPeriod).Value = -BeforeEditInvSubtotal
                            MvtRecSet.Update()
                        End If

                        If MvtRecSet(Period).Value IsNot System.DBNull.Value Then
                            MvtRecSet(Period).Value = MvtRecSet(Period).Value + InvSubtotal
                            MvtRecSet.Update()
                        Else
                            MvtRecSet(Period).Value = InvSubtotal
                            MvtRecSet.Update()
                        End If

                        Exit For
                    End If
                End If
                MvtRecSet.MoveNext()
            Next
        End If

40:     InfoAll = Main_Frm.ToolStripStatusLabel.Text

        ' Only connections that were opened, and so hold a transaction, are committed.
        If DBConn.State = ObjectStateEnum.adStateOpen Then
            ' Committing DBConn is what makes the invoice writes permanent; the later commits on
            ' the other connections carry no statements.
            DBConn.CommitTrans()
            DBConn.Close()
        End If


        If SIConn.State = ObjectStateEnum.adStateOpen Then
            SIConn.CommitTrans()
            SIConn.Close()
        End If

        If GLConn.State = ObjectStateEnum.adStateOpen Then
            GLConn.CommitTrans()
            GLConn.Close()
        End If

        If DetConn.State = ObjectStateEnum.adStateOpen Then
            DetConn.CommitTrans()
            DetConn.Close()
        End If

        If SOConn.State = ObjectStateEnum.adStateOpen Then
            SOConn.CommitTrans()
            SOConn.Close()

        End If
        If MvtConn.State = ObjectStateEnum.adStateOpen Then
            MvtConn.CommitTrans()
            MvtConn.Close()

        End If

        If ExtraConn.State = ObjectStateEnum.adStateOpen Then
            ExtraConn.CommitTrans()
            ExtraRecSet.Close()
            ExtraConn.Close()
        End If


        ' The four accounts are passed to CalculateBalance only after the commits, so it runs
        ' against the saved movements.
        Call CalculateBalance(FiscalYear, ArCoAcc)
        Call CalculateBalance(FiscalYear, SaleAcc)
        Call CalculateBalance(FiscalYear, TaxACc)
        Call CalculateBalance(FiscalYear, "3010001")

        ' SavedDone runs before the confirmation message and the status-bar update.
        SavedDone()

        MsgBox("Invoice saved successfully!", , "Invoice")
        NewInfo = "Invoice saved!"
        ' The status label's previous text was stored in InfoAll at the commit step before being
        ' replaced here; InfoTimer is then enabled.
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        Exit Sub

DBError:
        ' Every connection that is still open is rolled back and closed; connections that were
        ' never opened or were already closed are skipped by the state checks.
        If DBConn.State = ObjectStateEnum.adStateOpen Then
            DBConn.RollbackTrans()
            DBConn.Close()
        End If

        If SIConn.State = ObjectStateEnum.adStateOpen Then
            SIConn.RollbackTrans()
            SIConn.Close()
        End If

        If GLConn.State = ObjectStateEnum.adStateOpen Then
            GLConn.RollbackTrans()
            GLConn.Close()
        End If

        If DetConn.State = ObjectStateEnum.adStateOpen Then
            DetConn.RollbackTrans()
            DetConn.Close()
        End If

        If SOConn.State = ObjectStateEnum.adStateOpen Then
            SOConn.RollbackTrans()
            SOConn.Close()
        End If

        If MvtConn.State = ObjectStateEnum.adStateOpen Then
            MvtConn.RollbackTrans()
            MvtConn.Close()
        End If

        If ExtraConn.State = ObjectStateEnum.adStateOpen Then
            ExtraConn.RollbackTrans()
            ExtraConn.Close()
        End If

        ' DBConnected is read after DBCheckCommunicated. When it is False, the form disposes
        ' itself and forces a garbage collection; otherwise a generic error is shown and the form
        ' stays open, so the user can try again.
        Call DBCheckCommunicated()

        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
            Exit Sub
        End If


    End Sub

End Class
