Imports ADODB

Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

#Region "Transaction RoutineS"


    ''' <summary>
    ''' Saves a new receipt against one database file. It looks up the customer and cash account
    ''' IDs, numbers and records the transaction, and writes the receipt, its two GL lines and its
    ''' invoice details. It then posts the amount to the movements table and recalculates both
    ''' account balances.
    ''' </summary>
    Public Sub Save() 'Saving data onto tables of the database

        ' Any runtime error from here on jumps to L2, which rolls back and closes whichever
        ' connections are open; an error raised inside L2 itself is not caught by this method and
        ' passes to the caller.
        On Error GoTo L2


        ' Connect to db and start accessing information from the tables

        Dim CashAcc_ID As String
        Dim Customer_ID As String

        'part 1: look up the account IDs and record the transaction

        Dim Connection1 As New ADODB.Connection()
        ' Set only once Connection1.BeginTrans has run, so L2 calls RollbackTrans on Connection1
        ' only when a transaction exists; an error during the first account lookup leaves it
        ' False.
        Dim Trans1Started As Boolean
        Dim RC1 As New ADODB.Command()
        Dim RS1 As New ADODB.Recordset()
        Dim SQL1 As String

        Dim Connection2 As New ADODB.Connection()
        Dim RC2 As New ADODB.Command()
        Dim RecSet2 As New ADODB.Recordset()

        Dim Connection3 As New ADODB.Connection()
        Dim RC3 As New ADODB.Command()
        Dim RecSet3 As New ADODB.Recordset()

        Dim Connection4 As New ADODB.Connection()
        Dim RC4 As New ADODB.Command()
        Dim RecSet4 As New ADODB.Recordset()

        Dim Connection5 As New ADODB.Connection()
        Dim Cmd5 As New ADODB.Command()
        Dim rs2 As New Recordset
        Dim SQL2 As String

        Dim Connection7 As New ADODB.Connection
        Dim Cmd7 As New ADODB.Command()
        Dim rs3 As New ADODB.Recordset

        SQL1 = "select * from COA where COA.Account ='" & _
            ReplaceApost(Me.Customer_Cbx.Text) & _
            "' or COA.Account ='" & ReplaceApost(Me.CashAcc_Cbx.Text) & _
            "' or COA.Account ='Withholding Taxes Payable'"

        Connection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        Connection1.Open()
        RS1.Open(SQL1, Connection1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' StrComp with CompareMethod.Text matches account names ignoring case. A name matching
        ' both combo boxes sets only Customer_ID, and a name with no COA row leaves its ID unset.
        ' The 'Withholding Taxes Payable' row is fetched but stored in neither variable unless a
        ' combo box names it.
        If RS1.RecordCount > 0 Then
            Do Until RS1.EOF = True
                If StrComp(CStr(RS1.Fields("Account").Value), Me.Customer_Cbx.Text, CompareMethod.Text) = 0 Then
                    Customer_ID = CStr(RS1.Fields("Acc_ID").Value)
                ElseIf StrComp(CStr(RS1.Fields("Account").Value), Me.CashAcc_Cbx.Text, CompareMethod.Text) = 0 Then
                    CashAcc_ID = CStr(RS1.Fields("Acc_ID").Value)
                End If
                RS1.MoveNext()
            Loop
        End If
        RS1.Clone(LockTypeEnum.adLockUnspecified)

        Connection1.Close()

        'Determine transaction number
        SQL1 = "select max (Transactions.Trans_No) from transactions" & _
        " where Transactions.type ='" & TransType & _
        "' and Transactions.Fiscal_Year='" & FiscalYear & "'"

        Connection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Connection1.Open()
        ' Every statement below that runs on Connection1 is held in this one transaction until the
        ' commit after label 20.
        Connection1.BeginTrans()
        Trans1Started = True
        RS1.Open(SQL1, Connection1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' MAX over no rows returns Null, so the first transaction of a type in a fiscal year gets
        ' number 1; otherwise the highest number plus one is used: a stored maximum of 41 gives
        ' TransNo 42 and a TransID ending in "-42".
        If RS1.Fields(0).Value Is DBNull.Value Then
            TransNo = 1
        Else
            TransNo = RS1.Fields(0).Value + 1
        End If
        TransID = FiscalYear & "-" & TransType & "-" & TransNo

        RS1.Clone(LockTypeEnum.adLockUnspecified)

        RC1.ActiveConnection = Connection1
        ' Date_Created is text made of today's date and the time joined by one space. TransAmount
        ' uses the invariant culture so the SQL literal always has a period as decimal separator:
        ' 1234.5 is written 1234.5 even where the locale shows 1234,5.
        RC1.CommandText = _
            "Insert into Transactions (Trans_ID, Trans_No," & _
            "Fiscal_Year, Type, Date_Created, Created_By, Trans_Date  , Amount," & _
            " Trans_Desc) values ('" & TransID & "', " & TransNo & ", '" & FiscalYear & "', '" & _
            TransType & "' ,'" & Today & " " & TimeOfDay & "','" & _
            ReplaceApost(Username) & "','" & Convert.ToDateTime(Me.TransDate_Dtp.Text) & _
            "'," & TransAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '" & ReplaceApost(Me.TransDesc_Txt.Text) & "')"
        RC1.Execute()

        'part 2: inputting the receipt (RC) and GL tables


        Connection2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        Connection2.Open()
        Connection2.BeginTrans()

        ' RC2 runs on Connection1, not Connection2, so the receipt row joins the same transaction
        ' as the Transactions row.
        RC2.ActiveConnection = Connection1

        ' Trans_Date and RC_Date take the pickers' Value, while Due_Date takes the picker's Text.
        RC2.CommandText = _
                "Insert into RC (Trans_ID, Fiscal_Year," & _
                " Trans_No, Trans_Desc, Trans_Date, CustomerAcc_ID," & _
                " CashAcc_ID, ReceiptType, RC_No, RC_Date, CheckNo," & _
                " CustomerBank, Due_Date, Status, Amount) values ('" & _
                TransID & "', '" & FiscalYear & "'," & TransNo & ", '" & ReplaceApost(Me.TransDesc_Txt.Text) & _
                "',' " & Me.TransDate_Dtp.Value & "','" & Customer_ID & "', '" & CashAcc_ID & _
                "', '" & ReplaceApost(Me.ReceiptType_Cbx.Text) & "','" & ReplaceApost(Me.ReceiptNo_Txt.Text) & _
                "','" & Me.ReceiptDate_Dtp.Value & "', '" & ReplaceApost(Me.CheckNo_Txt.Text) & _
                "', '" & ReplaceApost(Me.CustomerBank_Txt.Text) & "', '" & _
                ReplaceApost(Me.DueDate_Dtp.Text) & "', '" & ReplaceApost(Status) & "'," & TransAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"

        RC2.Execute()

        Connection3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Connection3.Open()
        Connection3.BeginTrans()
        RC3.ActiveConnection = Connection1

        ' The cash line carries the amount as Debit with Line_Position 0; the next insert carries
        ' the same amount as Credit on the customer account with Line_Position 1, so a receipt of
        ' 500 posts Dr 500 cash and Cr 500 customer.
        RC3.CommandText = _
                "Insert into GL (Acc_ID, Trans_Type, Trans_ID, Description, Trans_Date," & _
                " Fiscal_Year , TransMonth, Debit, Credit,  Line_Position, DrCr)" & _
                " values ('" & CashAcc_ID & "', '" & TransType & "' , '" & _
                TransID & "', '" & ReplaceApost(Me.TransDesc_Txt.Text) & _
                "', '" & CStr(Convert.ToDateTime(Me.TransDate_Dtp.Text)) & "','" & FiscalYear & "', " & TransMonth & _
                ", " & TransAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", 0,  0, 'Dr' )"
        RC3.Execute()

        RC3.CommandText = _
                "Insert into GL (Acc_ID, Trans_Type, Trans_ID, Description, Trans_Date," & _
                " Fiscal_Year , TransMonth, Debit, Credit,  Line_Position, DrCr)" & _
                " values ('" & Customer_ID & "', '" & TransType & "' , '" & _
                TransID & "', '" & ReplaceApost(Me.TransDesc_Txt.Text) & _
                "', '" & CStr(Convert.ToDateTime(Me.TransDate_Dtp.Text)) & "','" & FiscalYear & "', " & TransMonth & _
                " , 0 ," & TransAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", 1, 'Cr' )"
        RC3.Execute()


        'part 3: update and add to RC_Details table
        'recordset (rs2) created to compile information from SI table

        Connection4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Connection4.Open()
        Connection4.BeginTrans()
        ' Detail inserts, invoice updates and movement updates below all run on Connection1 as
        ' well.
        RC4.ActiveConnection = Connection1

        Connection5.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Connection5.Open()
        Connection5.BeginTrans()

        Dim LineIndex As Integer

        Dim Y As Integer
        Dim Z As Integer

        If DG_Entry.RowCount > 0 Then
            ' Y stops three short of RowCount, so the last two grid rows are never read: with 5
            ' rows, rows 0 to 2 are processed; with 1 or 2 rows Y is negative and the loop body
            ' never runs.
            Y = DG_Entry.RowCount - 3
            For Z = 0 To Y

                'insert into RC_Details table
                If DG_Entry.Item(7, Z).Value <> 0 Then
                    ' A detail row is written only for a nonzero amount in column 7, stored as
                    ' AmtReceived alongside column 6 as Balance and column 1 as the invoice's
                    ' Trans_ID.
                    RC4.CommandText = _
                    "Insert into RC_Details (Trans_ID, Trans_Date, Fiscal_Year," & _
                    " Inv_Trans_ID, Balance, AmtReceived, Line_Index)" & _
                    " values ('" & TransID & "', '" & _
                    CStr(Convert.ToDateTime(Me.TransDate_Dtp.Text)) & "', '" & FiscalYear & "','" & _
                    ReplaceApost(Convert.ToString(DG_Entry.Item(1, Z).Value)) & "', '" & _
                    ReplaceApost(Convert.ToString(DG_Entry.Item(6, Z).Value)) & "', '" & _
                    ReplaceApost(Convert.ToString(DG_Entry.Item(7, Z).Value)) & "', " & LineIndex & ")"
                    RC4.Execute()
                End If

                'update invoice (SI) table
                SQL2 = "select * from SI where SI.Trans_ID = '" & _
                ReplaceApost(Convert.ToString(DG_Entry.Item(1, Z).Value)) & "'"
                ' The invoice is looked up for every processed row, even one with a zero amount;
                ' then AmtPaid gains nothing but Status is still recomputed.
                rs2.Open(SQL2, Connection1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                Dim InvoicePaid As Decimal

                If rs2.RecordCount > 0 Then

                    rs2.MoveFirst()
                    ' A stored zero takes the grid amount; otherwise the amount is added: AmtPaid
                    ' 200, grid amount 150 and Total 400 give AmtPaid 350 and "Partially Paid".
                    If rs2.Fields("AmtPaid").Value = 0 Then
                        InvoicePaid = DG_Entry.Item(7, Z).Value

                    Else
                        InvoicePaid = rs2.Fields("AmtPaid").Value + DG_Entry.Item(7, Z).Value

                    End If
                    rs2.Fields("AmtPaid").Value = InvoicePaid
                    ' Reaching or passing Total marks the invoice "Paid", so an overpayment is
                    ' still "Paid"; only exactly zero gives "Open".
                    If InvoicePaid >= rs2.Fields("Total").Value Then
                        rs2.Fields("Status").Value = "Paid"
                    Else
                        If InvoicePaid = 0 Then
                            rs2.Fields("Status").Value = "Open"
                        Else
                            rs2.Fields("Status").Value = "Partially Paid"
                        End If
                    End If

                    rs2.Update()

                End If

                rs2.Close()

                InvoicePaid = Nothing
                ' LineIndex rises for every grid row, including rows skipped for a zero amount, so
                ' stored Line_Index values can have gaps: amounts 40, 0, 25 store 0 and 2.
                LineIndex = LineIndex + 1

            Next

        End If


        'part 4: update movements table


        'BEGIN Process Summary

        Period = PeriodCol(InitialSettings.FYMthsNoToIndex(Me.TransDate_Dtp.Value.Month))


        Dim SQL6 As String

        ' Movements hold one row per account and fiscal year, with one column per period; Period,
        ' set just above from the transaction month, is used directly as the column name. The
        ' query fetches at most the customer and cash rows.
        SQL6 = "select * from movements where movements.FiscalYear='" & FiscalYear & _
        "' and (movements.Acc_ID ='" & Customer_ID & "' or " & _
        " movements.Acc_ID='" & CashAcc_ID & "')"
        Connection7.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Connection7.Open()
        Connection7.BeginTrans()

        ' rs3 is opened on Connection1, so its updates and any AddNew share the transaction with
        ' everything written above.
        rs3.Open(SQL6, Connection1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If rs3.RecordCount > 0 Then
            rs3.MoveFirst()
        End If

        Dim BalCal As Decimal

        ' Searches for the customer's row, whose period cell falls by the amount, an empty cell
        ' counting as zero: 800 with a receipt of 300 becomes 500, and an empty cell becomes -300.
        ' GoTo 10 leaves the loop so the AddNew below runs only when no customer row exists.
        For X As Integer = 0 To rs3.RecordCount - 1


            If rs3.Fields("Acc_ID").Value = Customer_ID Then
                If Not rs3.Fields(Period).Value Is DBNull.Value Then
                    rs3.Fields(Period).Value = rs3.Fields(Period).Value - TransAmount
                    BalCal = rs3.Fields(Period).Value - TransAmount
                    rs3.Update()
                Else

                    rs3.Fields(Period).Value = -TransAmount
                    BalCal = -TransAmount
                    rs3.Update()

                End If
                GoTo 10

            Else
                rs3.MoveNext()
            End If
        Next
        ' Reached only when the loop found no customer row; the new row gets just Acc_ID,
        ' fiscalyear and the period cell.
        rs3.AddNew()
        rs3.Fields("Acc_ID").Value = Customer_ID
        rs3.Fields("fiscalyear").Value = FiscalYear
        rs3.Fields(Period).Value = -TransAmount
        rs3.Update()

10:     If rs3.RecordCount > 0 Then
            ' The customer step moved the cursor, so the search for the cash row starts again from
            ' the first record.
            rs3.MoveFirst()
        End If


        For X As Integer = 0 To rs3.RecordCount - 1


            ' The cash account's cell rises by the amount, mirroring the customer step: 1,000 with
            ' a receipt of 300 becomes 1,300. GoTo 20 skips the AddNew, which runs only when no
            ' cash row exists.
            If rs3.Fields("Acc_ID").Value = CashAcc_ID Then
                If Not rs3.Fields(Period).Value Is DBNull.Value Then
                    rs3.Fields(Period).Value = rs3.Fields(Period).Value + TransAmount
                    BalCal = rs3.Fields(Period).Value + TransAmount
                    rs3.Update()
                Else

                    rs3.Fields(Period).Value = TransAmount
                    BalCal = TransAmount
                    rs3.Update()

                End If
                GoTo 20

            Else
                rs3.MoveNext()

            End If

        Next
        rs3.AddNew()
        rs3.Fields("Acc_ID").Value = CashAcc_ID
        rs3.Fields("fiscalyear").Value = FiscalYear
        rs3.Fields(Period).Value = TransAmount
        rs3.Update()

20:     If Connection1.State = ObjectStateEnum.adStateOpen Then
            ' Connection1 carries every insert and update of this method, so this commit makes the
            ' receipt permanent; the later commits end the other connections' own transactions.
            Connection1.CommitTrans()
            Connection1.Close()
        End If


        If Connection2.State = ObjectStateEnum.adStateOpen Then
            Connection2.CommitTrans()
            Connection2.Close()
        End If


        If Connection3.State = ObjectStateEnum.adStateOpen Then
            Connection3.CommitTrans()
            Connection3.Close()
        End If

        If Connection4.State = ObjectStateEnum.adStateOpen Then
            Connection4.CommitTrans()
            Connection4.Close()
        End If

        If Connection5.State = ObjectStateEnum.adStateOpen Then
            Connection5.CommitTrans()
            Connection5.Close()
        End If

        If Connection7.State = ObjectStateEnum.adStateOpen Then
            Connection7.CommitTrans()
            Connection7.Close()

        End If

        ' Balances are recalculated only after the commits, for the customer and then the cash
        ' account.
        CalculateBalance(FiscalYear, Customer_ID)
        CalculateBalance(FiscalYear, CashAcc_ID)

        Me.TransNo_Txt.Text = CStr(TransNo)
        Me.FiscalYear_Cbx.Text = FiscalYear
        Me.TransID_Txt.Text = TransID
        SavedDone()
        MsgBox("Receipt saved successfully!", , "Receipt")
        NewInfo = "Receipt saved!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Exit Sub
L2:
        MsgBox("One of your entries caused an error. Please check your inputs and try again!", , "Error on Invoice")

        If Connection1.State = ObjectStateEnum.adStateOpen Then
            ' Connection1 may be open without a transaction when the error came during the account
            ' lookup, so the rollback depends on Trans1Started.
            If Trans1Started Then Connection1.RollbackTrans()
            Connection1.Close()
        End If


        ' Connections 2 to 7 begin their transactions right after opening, so an open one has a
        ' transaction to roll back.
        If Connection2.State = ObjectStateEnum.adStateOpen Then
            Connection2.RollbackTrans()
            Connection2.Close()
        End If


        If Connection3.State = ObjectStateEnum.adStateOpen Then
            Connection3.RollbackTrans()
            Connection3.Close()
        End If

        If Connection4.State = ObjectStateEnum.adStateOpen Then
            Connection4.RollbackTrans()
            Connection4.Close()
        End If

        If Connection5.State = ObjectStateEnum.adStateOpen Then
            Connection5.RollbackTrans()
            Connection5.Close()
        End If

        If Connection7.State = ObjectStateEnum.adStateOpen Then
            Connection7.RollbackTrans()
            Connection7.Close()


        End If

        ' Balances are recalculated here too, after the rollback, for whatever account IDs were
        ' found before the error.
        CalculateBalance(FiscalYear, Customer_ID)
        CalculateBalance(FiscalYear, CashAcc_ID)

        ' When DBCheckCommunicated leaves DBConnected False, the form is disposed rather than kept
        ' open for another attempt; otherwise the user only gets a second message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If

        Exit Sub

    End Sub

#End Region


End Class
