' Loads a saved transaction's header and its debit and credit lines from the database into the
' form, builds a side-swapped copy of those lines, and resets the form for typing a new
' transaction. FindEntry and FindReverse both key on an ID formed as FiscalYear-TransType-TransNo
' and read the GL table into the Dr_Entry and Cr_Entry grids. Each query uses its own ADODB
' connection, which is closed before the method returns. On an error the handlers close whatever
' connection is still open and call DBCheckCommunicated, disposing the form when DBConnected is
' False. EditMode is cleared by FindEntry and set by CreateNew once the form is ready for input.
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs a fiscal year in FiscalYear_Cbx. Reads the header from Transactions, optional invoice
    ''' and check details from GE, then the lines from GL, and finally recalculates totals. When no
    ''' header matches, the form is reset and the GL load and Calculate are skipped.
    ''' </summary>
    Public Sub FindEntry()
        On Error GoTo ErrorHandler
        Dim Query As String
        Dim Query_2 As String
        Dim RecordCtr As Integer

        ' Cleared first, so it is False on every exit path, including the early one below.
        EditMode = False

        If FiscalYear_Cbx.Text = "" Then
            MsgBox("Please select a Fiscal Year!", MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If

        ' Header fields are blanked before the lookup so that values from the previously shown
        ' transaction cannot remain on screen.
        TransID_Txt.Text = ""
        TransDesc_Txt.Text = ""
        TransactionType_Cbx.Text = ""
        InvoiceNo_Txt.Text = ""
        CheckNo_Txt.Text = ""
        InvoiceDueDate_Dtp.Value = Today
        PaymentDueDate_Dtp.Value = Today

        Dr_Entry.Rows.Clear()
        Cr_Entry.Rows.Clear()

        ' For example, FiscalYear "2", TransType "GE" and TransNo "15" give "2-GE-15".
        TransID = FiscalYear & "-" & TransType & "-" & TransNo

        Dim Conn As New ADODB.Connection
        Dim Conn_2 As New ADODB.Connection
        Dim Conn3 As New ADODB.Connection
        Dim Record As New ADODB.Recordset
        Dim Record_2 As New ADODB.Recordset
        Dim Record3 As New ADODB.Recordset

        ' Single quotes are doubled in each value put into the SQL text, so "ab'c" becomes "ab''c"
        ' and stays inside its string literal.
        Query = "select * from Transactions " & _
                   "where Transactions.Trans_ID ='" & Replace(TransID, "'", "''") & _
                   "' and Transactions.Type='" & Replace(TransType, "'", "''") & "'"

        Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                  "Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Conn.Open()
        Record.Open(Query, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        ' Only the first matching row is read.
        If Record.RecordCount > 0 Then

            Delete_Btm.Enabled = True
            Edit_Btm.Enabled = True
            Copy_Btm.Enabled = True

            Record.MoveFirst()

            ' Trans_Date, Trans_ID, Fiscal_Year, Trans_Desc, Trans_No and Date_Created are
            ' assigned without a null check, so a null in any of them raises an error that goes to
            ' ErrorHandler.
            TransDate_Dtp.Value = Record.Fields("Trans_Date").Value

            TransID_Txt.Text = Record.Fields("Trans_ID").Value

            FiscalYear_Cbx.Text = Record.Fields("Fiscal_Year").Value

            TransDesc_Txt.Text = Record.Fields("Trans_Desc").Value

            ' TransNo_Txt is filled from the record here and is read again below to build the GL
            ' query ID.
            TransNo_Txt.Text = Record.Fields("Trans_No").Value

            If IsDBNull(Record.Fields("Origin").Value) Then
                Origin_Lbl.Text = ""
            Else
                Origin_Lbl.Text = Record.Fields("Origin").Value
            End If

            DateCreated_Lbl.Text = Record.Fields("Date_Created").Value

            If IsDBNull(Record.Fields("Created_By").Value) Then
                CreatedBy_Lbl.Text = ""
            Else
                CreatedBy_Lbl.Text = Record.Fields("Created_By").Value
            End If

            If IsDBNull(Record.Fields("Last_Updated").Value) Then
                LastUpdated_Lbl.Text = ""
            Else
                LastUpdated_Lbl.Text = Record.Fields("Last_Updated").Value
            End If

            ' GE is queried only after a header is found and is matched on Trans_ID alone. Only
            ' its first row is read.
            Query_2 = "select * from GE " & _
                        "where GE.Trans_ID ='" & Replace(TransID, "'", "''") & "'"

            Conn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                        "Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            Conn3.Open()
            Record3.Open(Query_2, Conn3, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            If Record3.RecordCount > 0 Then
                ' A null field leaves the control showing the cleared value set above.
                If Not IsDBNull(Record3.Fields("Trans_Type").Value) Then
                    TransactionType_Cbx.Text = Record3.Fields("Trans_Type").Value
                End If

                If Not IsDBNull(Record3.Fields("Invoice_No").Value) Then
                    InvoiceNo_Txt.Text = Record3.Fields("Invoice_No").Value
                End If

                If Not IsDBNull(Record3.Fields("InvoiceDue_Date").Value) Then
                    InvoiceDueDate_Dtp.Value = Record3.Fields("InvoiceDue_Date").Value
                End If

                If Not IsDBNull(Record3.Fields("Check_No").Value) Then
                    CheckNo_Txt.Text = Record3.Fields("Check_No").Value
                End If

                If Not IsDBNull(Record3.Fields("CheckDue_Date").Value) Then
                    PaymentDueDate_Dtp.Value = Record3.Fields("CheckDue_Date").Value
                End If
            End If

            Record3.Close()
            Conn3.Close()
        Else
            ' Not found: the message goes to the main form's status bar with a beep, and the
            ' connection is closed here because the jump below bypasses the closes after End If.
            NewInfo = "Please enter a valid Transaction number!"
            Console.Beep()
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            Record.Close()
            Conn.Close()
            Call Reset()
            ' Skips the GL load and Calculate. Label 100 only clears the grid selection and
            ' refocuses the number box.
            GoTo 100
        End If

        Record.Close()
        Conn.Close()

        Dim DrCtr As Integer = 0
        Dim CrCtr As Integer = 0

        ' The ID is rebuilt from TransNo_Txt, which now holds the Trans_No read from the header.
        ' Sorting by DrCr, Line_Position and Tax_Position puts each debit line before a tax row
        ' with the same Line_Position.
        Query_2 = "select * from GL " & _
                  "where GL.Trans_ID ='" & Replace(FiscalYear & "-" & TransType & "-" & TransNo_Txt.Text, "'", "''") & "' " & _
                  "and GL.Trans_type='" & Replace(TransType, "'", "''") & "' order by GL.DrCr, GL.Line_Position, GL.Tax_Position"

        Conn_2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                               "Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Conn_2.Open()
        Record_2.Open(Query_2, Conn_2, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


        If Record_2.RecordCount > 0 Then
            Record_2.MoveFirst()

            Dim TransTotal As Decimal

            ' The pass count is taken from RecordCount. Each pass reads the current row and then
            ' advances with MoveNext.
            For RecordCtr = 0 To Record_2.RecordCount - 1

                If Record_2.Fields("DrCr").Value = "Dr" Then
                    ' A debit record with Tax_Position 1 adds no row. It writes its Debit into
                    ' column 5 of the row whose index equals its Line_Position and rewrites column
                    ' 6 as amount plus tax. Line_Position must therefore match the zero-based
                    ' index the base line received. Example: base lines at positions 0 and 1
                    ' become rows 0 and 1; a tax of 15 at position 1 on an amount of 100 makes row
                    ' 1's total 115.
                    If Record_2.Fields("Tax_Position").Value = 1 Then
                        Dr_Entry.Rows(Record_2.Fields("Line_Position").Value).Cells(5).Value = Record_2.Fields("Debit").Value
                        TransTotal = Dr_Entry.Rows(Record_2.Fields("Line_Position").Value).Cells(3).Value + Dr_Entry.Rows(Record_2.Fields("Line_Position").Value).Cells(5).Value
                        Dr_Entry.Rows(Record_2.Fields("Line_Position").Value).Cells(6).Value = TransTotal
                    Else
                        ' Any other debit record appends a row at DrCtr, the count of base rows
                        ' added so far. Column 5 is still empty here, so column 6 starts equal to
                        ' the debit amount until a tax row updates it.
                        Dr_Entry.Rows.Add()
                        ' Column 0 gets GetAccount's result for the Acc_ID, and column 1 gets the
                        ' Acc_ID itself.
                        Dr_Entry.Rows(DrCtr).Cells(0).Value = GetAccount(Record_2.Fields("Acc_ID").Value)
                        Dr_Entry.Rows(DrCtr).Cells(1).Value = Record_2.Fields("Acc_ID").Value
                        Dr_Entry.Rows(DrCtr).Cells(2).Value = "Dr"
                        Dr_Entry.Rows(DrCtr).Cells(3).Value = Record_2.Fields("Debit").Value
                        Dr_Entry.Rows(DrCtr).Cells(4).Value = Record_2.Fields("Line_Desc").Value
                        TransTotal = Dr_Entry.Rows(DrCtr).Cells(3).Value + Dr_Entry.Rows(DrCtr).Cells(5).Value
                        Dr_Entry.Rows(DrCtr).Cells(6).Value = TransTotal
                        DrCtr = DrCtr + 1
                    End If
                Else
                    ' Credit records have no tax branch. Each one appends a row and fills only
                    ' columns 0 to 4, with the Credit amount in column 3.
                    Cr_Entry.Rows.Add()
                    Cr_Entry.Rows(CrCtr).Cells(0).Value = GetAccount(Record_2.Fields("Acc_ID").Value)
                    Cr_Entry.Rows(CrCtr).Cells(1).Value = Record_2.Fields("Acc_ID").Value
                    Cr_Entry.Rows(CrCtr).Cells(2).Value = "Cr"
                    Cr_Entry.Rows(CrCtr).Cells(3).Value = Record_2.Fields("Credit").Value
                    Cr_Entry.Rows(CrCtr).Cells(4).Value = Record_2.Fields("Line_Desc").Value
                    CrCtr = CrCtr + 1
                End If

50:             Record_2.MoveNext()
            Next
        End If
        Record_2.Close()
        Conn_2.Close()

        'Recalculate the total 
        Call Calculate()

100:    If Not Dr_Entry.CurrentCell Is Nothing Then
            ' Reached by both the found and not-found paths. Clearing CurrentCell leaves no grid
            ' cell highlighted.
            Dr_Entry.CurrentCell.Selected = False
            Dr_Entry.CurrentCell = Nothing
        End If

        ' Selecting the text lets the next number be typed straight over it.
        TransNo_Txt.Focus()
        TransNo_Txt.SelectAll()

        Exit Sub

ErrorHandler:
        ' Each connection is closed only if it is still open, because the error may occur before
        ' it was opened or after it was closed, and closing a closed ADODB connection raises its
        ' own error.
        If Conn IsNot Nothing AndAlso Conn.State <> ObjectStateEnum.adStateClosed Then Conn.Close()
        If Conn_2 IsNot Nothing AndAlso Conn_2.State <> ObjectStateEnum.adStateClosed Then Conn_2.Close()
        If Conn3 IsNot Nothing AndAlso Conn3.State <> ObjectStateEnum.adStateClosed Then Conn3.Close()
        ' DBConnected is read right after DBCheckCommunicated. When it is False, the form is
        ' disposed and a collection is forced instead of showing the message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the grids with the current ID's GL lines with their sides swapped. Each Dr record
    ''' becomes a credit row carrying its Debit amount, and each Cr record becomes a debit row
    ''' carrying its Credit amount. Header fields are left as they are, and with no tax branch a
    ''' record with Tax_Position 1 becomes a row of its own.
    ''' </summary>
    Public Sub FindReverse()
        On Error GoTo ErrorHandler
        Dim Query, Query_2 As String
        Dim i As Integer

        Dr_Entry.Rows.Clear()
        Cr_Entry.Rows.Clear()

        TransID = FiscalYear & "-" & TransType & "-" & TransNo

        Dim Conn As New ADODB.Connection
        Dim Conn_2 As New ADODB.Connection
        Dim Conn_3 As New ADODB.Connection
        Dim Record As New ADODB.Recordset
        Dim Record_2 As New ADODB.Recordset
        Dim Record_3 As New ADODB.Recordset
        Dim DrCtr As Integer = 0
        Dim CrCtr As Integer = 0

        ' As in FindEntry, the ID uses TransNo_Txt, so that box must hold the number of the entry
        ' being reversed.
        Query_2 = "select * from GL " & _
                  "where GL.Trans_ID ='" & Replace(FiscalYear & "-" & TransType & "-" & TransNo_Txt.Text, "'", "''") & "' " & _
                  "and GL.Trans_type='" & Replace(TransType, "'", "''") & "' order by GL.DrCr, GL.Line_Position"

        Conn_2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                               "Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Conn_2.Open()
        Record_2.Open(Query_2, Conn_2, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If Record_2.RecordCount > 0 Then
            Record_2.MoveFirst()
            For i = 0 To Record_2.RecordCount - 1
                ' One COA query runs per GL line, and its Account field supplies the text for
                ' column 0.
                Query = "select * from COA " & _
                      "where COA.Acc_ID ='" & Record_2.Fields("Acc_ID").Value & "'"

                ' Conn and Record are reused on every pass, so both are closed at the end of each
                ' pass, because opening an ADODB object that is already open raises an error.
                Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                        "Data Source=" & GlobalSubs.FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                Conn.Open()
                Record.Open(Query, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                ' If no COA row matches, this read fails and control passes to ErrorHandler with
                ' the grids partly filled.
                Record.MoveFirst()

                ' Example: a GL record Dr 100 becomes a Cr row of 100 on the same account, keeping
                ' its Line_Desc.
                If Record_2.Fields("DrCr").Value = "Dr" Then
                    Cr_Entry.Rows.Add()
                    Cr_Entry.Rows(CrCtr).Cells(0).Value = Record.Fields("Account").Value
                    Cr_Entry.Rows(CrCtr).Cells(1).Value = Record_2.Fields("Acc_ID").Value
                    Cr_Entry.Rows(CrCtr).Cells(2).Value = "Cr"
                    Cr_Entry.Rows(CrCtr).Cells(3).Value = Record_2.Fields("Debit").Value
                    Cr_Entry.Rows(CrCtr).Cells(4).Value = Record_2.Fields("Line_Desc").Value
                    CrCtr = CrCtr + 1
                Else
                    Dr_Entry.Rows.Add()
                    Dr_Entry.Rows(DrCtr).Cells(0).Value = Record.Fields("Account").Value
                    Dr_Entry.Rows(DrCtr).Cells(1).Value = Record_2.Fields("Acc_ID").Value
                    Dr_Entry.Rows(DrCtr).Cells(2).Value = "Dr"
                    Dr_Entry.Rows(DrCtr).Cells(3).Value = Record_2.Fields("Credit").Value
                    Dr_Entry.Rows(DrCtr).Cells(4).Value = Record_2.Fields("Line_Desc").Value
                    DrCtr = DrCtr + 1
                End If

                Record.Close()
                Conn.Close()

                Record_2.MoveNext()
            Next

        End If

        Record_2.Close()
        Conn_2.Close()

        Exit Sub

ErrorHandler:
        If Conn IsNot Nothing AndAlso Conn.State <> ObjectStateEnum.adStateClosed Then Conn.Close()
        If Conn_2 IsNot Nothing AndAlso Conn_2.State <> ObjectStateEnum.adStateClosed Then Conn_2.Close()
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Prepares the form for a new entry. It checks the database link, requires fiscal-year
    ''' settings, then unlocks the entry controls, styles the grids, empties every field and grid,
    ''' and sets EditMode. Under On Error Resume Next, a failing statement is skipped and the rest
    ''' still runs.
    ''' </summary>
    Public Sub CreateNew()
        On Error Resume Next

        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If

        ' Without fiscal-year settings, no form state changes. Answering Yes presses, in order,
        ' the main form's Control button and the Control_Frm buttons for initial setup, fiscal
        ' year and fiscal-year settings. Any answer then leaves the method.
        If FYSet = False Then
            If MsgBox("Fiscal Years settings need to be completed first before posting any entries!" & vbNewLine & vbNewLine & "The setup will take just few seconds. Would you like to start it now?", MsgBoxStyle.YesNoCancel, Me.Text) = MsgBoxResult.Yes Then
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()
            End If
            Exit Sub
        End If

        Dim CellCtr, RowCtr As Integer
        Dim col As Object

        Origin = "New"

        ' The fiscal year and number boxes are emptied and disabled while a new entry is typed.
        ' FindTrans_Btm and the navigation panel are disabled too, so FindEntry cannot be started
        ' from them until they are re-enabled.
        FiscalYear_Cbx.SelectedItem = Nothing
        FiscalYear_Cbx.Enabled = False
        TransNo_Txt.Enabled = False

        Dr_Entry.ReadOnly = False
        Cr_Entry.ReadOnly = False

        TransDate_Dtp.Enabled = True
        TransactionType_Cbx.Enabled = True
        TransDesc_Txt.ReadOnly = False
        TransactionType_Cbx.Enabled = True

        New_Btm.Enabled = False
        TransNavigation_Pnl.Enabled = False
        FindTrans_Btm.Enabled = False

        Cancel_Btm.Enabled = True
        DeleteDrRow_Btm.Enabled = False

        Edit_Btm.Enabled = False
        Copy_Btm.Enabled = False

        GridCtr_Pnl.Enabled = True
        GridCtr2_Pnl.Enabled = True

        TransNo_Txt.BackColor = Color.WhiteSmoke
        TransDesc_Txt.BackColor = Color.White

        TransDate_Dtp.Focus()

        ' Header styling is reapplied on every call. The seven columns named without a 2 and the
        ' five named with a 2 share one font and colour scheme.
        Dim GEFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Account.HeaderCell.Style.BackColor = Color.CadetBlue
        Account.HeaderCell.Style.ForeColor = Color.White
        AccID.HeaderCell.Style.BackColor = Color.CadetBlue
        AccID.HeaderCell.Style.ForeColor = Color.White
        DrCR.HeaderCell.Style.BackColor = Color.CadetBlue
        DrCR.HeaderCell.Style.ForeColor = Color.White
        Amount.HeaderCell.Style.BackColor = Color.CadetBlue
        Amount.HeaderCell.Style.ForeColor = Color.White
        Desc.HeaderCell.Style.BackColor = Color.CadetBlue
        Desc.HeaderCell.Style.ForeColor = Color.White
        Tax.HeaderCell.Style.BackColor = Color.CadetBlue
        Tax.HeaderCell.Style.ForeColor = Color.White
        Total.HeaderCell.Style.BackColor = Color.CadetBlue
        Total.HeaderCell.Style.ForeColor = Color.White

        Dr_Entry.GridColor = Color.DodgerBlue
        Dr_Entry.BackgroundColor = Color.White
        Dr_Entry.DefaultCellStyle.BackColor = Color.White
        Dr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        ' AllowUserToAddRows keeps an empty new-row line at the bottom, so the user can still type
        ' lines after Rows.Clear below.
        Dr_Entry.AllowUserToAddRows = True

        Account.HeaderCell.Style.Font = GEFont
        AccID.HeaderCell.Style.Font = GEFont
        DrCR.HeaderCell.Style.Font = GEFont
        Amount.HeaderCell.Style.Font = GEFont
        Desc.HeaderCell.Style.Font = GEFont
        Tax.HeaderCell.Style.Font = GEFont
        Total.HeaderCell.Style.Font = GEFont

        Cr_Entry.GridColor = Color.DodgerBlue
        Cr_Entry.BackgroundColor = Color.White
        Cr_Entry.DefaultCellStyle.BackColor = Color.White
        Cr_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        Cr_Entry.AllowUserToAddRows = True

        Account2.HeaderCell.Style.BackColor = Color.CadetBlue
        Account2.HeaderCell.Style.ForeColor = Color.White
        AccID2.HeaderCell.Style.BackColor = Color.CadetBlue
        AccID2.HeaderCell.Style.ForeColor = Color.White
        DrCr2.HeaderCell.Style.BackColor = Color.CadetBlue
        DrCr2.HeaderCell.Style.ForeColor = Color.White
        Amount2.HeaderCell.Style.BackColor = Color.CadetBlue
        Amount2.HeaderCell.Style.ForeColor = Color.White
        Desc2.HeaderCell.Style.BackColor = Color.CadetBlue
        Desc2.HeaderCell.Style.ForeColor = Color.White

        Account2.HeaderCell.Style.Font = GEFont
        AccID2.HeaderCell.Style.Font = GEFont
        DrCr2.HeaderCell.Style.Font = GEFont
        Amount2.HeaderCell.Style.Font = GEFont
        Desc2.HeaderCell.Style.Font = GEFont

        GridCtr_Pnl.BackColor = Color.LightGray
        ' col is a late-bound Object, so FlatAppearance is resolved at run time. A control in the
        ' panel without that property raises an error that On Error Resume Next skips.
        For Each col In GridCtr_Pnl.Controls
            col.FlatAppearance.BorderColor = Color.SkyBlue
        Next

        GridCtr2_Pnl.BackColor = Color.LightGray
        For Each col In GridCtr2_Pnl.Controls
            col.FlatAppearance.BorderColor = Color.SkyBlue
        Next

        ' Item takes the column index first and the row index second.
        For CellCtr = 0 To Cr_Entry.ColumnCount - 1
            For RowCtr = 0 To Cr_Entry.RowCount - 1
                Cr_Entry.Item(CellCtr, RowCtr).Value = Nothing
                Cr_Entry.Item(CellCtr, RowCtr).Style.BackColor = Color.White
            Next
        Next

        TransID_Txt.Text = ""
        TransDesc_Txt.Text = ""

        Dr_Entry.Rows.Clear()
        Dr_Entry.ClearSelection()
        Cr_Entry.Rows.Clear()
        Cr_Entry.ClearSelection()

        TransNo_Txt.Text = ""
        TransDate_Dtp.Value = Today

        TransactionType_Cbx.Text = ""

        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        ' Calculate runs on the emptied grids so the totals match them.
        Call Calculate()
        NewInfo = "Please click on the Validate button after you are done entering all details"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo

        ' Set last, after the form is fully cleared. FindEntry sets it back to False.
        EditMode = True

    End Sub
End Class
