' Validates a sales invoice entry before it may be saved. Validate checks the transaction date
' against the opening-balances date and the FiscalYears table, confirms the customer and sales
' accounts exist in COA, then cleans the item grid row by row, filling blanks with zero, marking
' them pink and recomputing each line amount as quantity times price. Save is enabled only at the
' end of a run that passes every check, so saving depends on a prior successful validation. Along
' the way it sets shared form state such as FiscalYear, TransMonth and ColorAlert, and GetPeriod
' maps the transaction month to a period name.
Imports ADODB
Imports ELLEVIO.GlobalSubs

Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    Public Sub Validate()
        ' Any runtime error jumps to L1, which shows a generic message and closes whatever
        ' connection or recordset is still open.
        On Error GoTo L1
        Dim cnnAccess As ADODB.Connection
        Dim cmdaccess As ADODB.Command
        Dim rstAccess As ADODB.Recordset
        Dim i As Integer
        Dim strSQL As String
        Dim NewItem As String
        Dim NewPrice As Decimal

        cnnAccess = New ADODB.Connection
        cmdaccess = New ADODB.Command
        rstAccess = New ADODB.Recordset
        NewItem = ""
        NewPrice = 0

        If Not DG_Entry.CurrentCell Is Nothing Then
            ' Commits a pending cell edit so the grid values read below include what the user just
            ' typed.
            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
            DG_Entry.CurrentCell.Selected = False
        End If

        If TransDate_Dtp.Text = "" Then
            NewInfo = "Please enter the transaction date!"
            Console.Beep()
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            InfoAll = Main_Frm.ToolStripStatusLabel.Text
            TransDate_Dtp.Focus()
            Main_Frm.InfoTimer.Enabled = True
            Exit Sub
        ElseIf TransDate_Dtp.Value < InitialSettings.OBFirstDay Then
            MsgBox("No Transactions can be made prior to the opening balances date!" & vbCrLf & _
            "Please select another date post the opening balances date.", , Me.Text)
            TransDate_Dtp.Focus()
            Exit Sub
        End If

        'Identify if the Fiscal Year is open or closed
        strSQL = "select * from FiscalYears order by FiscalYears.FY"
        ' Each check opens and closes its own connection to the same database file built from
        ' FolderPath and DBFileName.
        cnnAccess.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        cnnAccess.Open()
        ' A static cursor gives a usable RecordCount, which the loop bounds and the later i
        ' comparisons rely on.
        rstAccess.Open(strSQL, cnnAccess, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If rstAccess.RecordCount > 0 Then
            rstAccess.MoveFirst()
        End If
        ' Walks fiscal years in FY order to find the one that contains the transaction date.
        For i = 0 To rstAccess.RecordCount - 1
            If TransDate_Dtp.Value >= rstAccess("FirstDayinFY").Value _
                And TransDate_Dtp.Value.Date <= rstAccess("LastDayinFY").Value Then

                ' An unlocked matching year ends the search with i left at that record's index and
                ' the recordset still positioned on it.
                If rstAccess("Status").Value <> "Locked" Then Exit For

                MsgBox("The selected date falls in a close Fscal Year. No Entries can be made to a close Fiscal Year!" & vbCrLf & _
                "Please select another date in an open Fiscal year", , "Journal Entry")
                TransDate_Dtp.Focus()
                rstAccess.Close()
                cnnAccess.Close()
                Exit Sub

            End If

            rstAccess.MoveNext()
        Next

        ' Reaching here with i equal to RecordCount means the loop ran to the end without a match;
        ' this also covers an empty table, where 0 = 0.
        If i = rstAccess.RecordCount Then
            MsgBox("Please select a valid date that falls in an open Fiscal Year!", , "Journal Entry")
            TransDate_Dtp.Focus()
            rstAccess.Close()
            cnnAccess.Close()
            Exit Sub
        End If

100:
        ' Reads FY from the matched record, which is still current because Exit For left the
        ' recordset on it.
        FiscalYear = rstAccess("FY").Value
        FiscalYear_Cbx.Text = FiscalYear
        TransMonth = Month(TransDate_Dtp.Value)

        ' If the matched year is not the last one, the next record is the following fiscal year;
        ' for example, with three years and a match at i = 1, record 2 is checked for
        ' carried-forward balances. This only warns and does not stop validation.
        If i <> rstAccess.RecordCount - 1 Then
            rstAccess.MoveNext()
            If rstAccess("OB_CF").Value = "Y" Then
                MsgBox("Opening Balances were previously carried forward to fiscal year " & rstAccess("FY").Value & "." & vbCrLf _
                 & "Please note that you will need to re-run the balances carry forward function (in control/tools/fiscal years) so ELLEVIO can calculate the correct opening balances for " & rstAccess("FY").Value & ".", , Me.Text)
            End If
        End If

        rstAccess.Close()
        cnnAccess.Close()

        'Check if customer account is valid
        If Customer_Cbx.Text = "" Then
            MsgBox("Please select customer account!", , "Invoice")
            Customer_Cbx.Focus()
            Exit Sub
        Else
            ' The customer name must match an Account row in COA exactly.
            strSQL = ("select * from COA where COA.Account ='" & ReplaceApost(Customer_Cbx.Text) & "' ")
            cnnAccess.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
            cnnAccess.Open()
            rstAccess.Open(strSQL, cnnAccess, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If rstAccess.RecordCount = 0 Then
                MsgBox("Please enter a valid Customer Name!", , "Invoice")
                Customer_Cbx.Focus()
                rstAccess.Close()
                cnnAccess.Close()
                Exit Sub
            End If
            rstAccess.Close()
            cnnAccess.Close()
        End If

        'Check if sales account is valid
        strSQL = ("select * from COA where COA.Account ='" & ReplaceApost(SalesAcc_Cbx.Text) & "'")
        ' The sales account is checked the same way, and a missing row stops validation.
        cnnAccess.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        cnnAccess.Open()
        rstAccess.Open(strSQL, cnnAccess, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rstAccess.RecordCount = 0 Then
            MsgBox("Please enter a valid Sales account!", , "Invoice")
            SalesAcc_Cbx.Focus()
            rstAccess.Close()
            cnnAccess.Close()
            Exit Sub
        End If
        rstAccess.Close()
        cnnAccess.Close()

        'Checks the sanity of the transaction
        For i = (DG_Entry.RowCount - 2) To 0 Step -1
            Dim DiffPrice As Integer
            DiffPrice = 0
            ' Resetting NewPrice for each row means a blank price is replaced by zero rather than
            ' by a previous row's price.
            NewPrice = 0

            'Ensures that each row has a code
            If IsDBNull(DG_Entry.Item(1, i).Value) Then
                ' NewItem is always empty here, so a null item name becomes an empty string and is
                ' then treated as blank.
                DG_Entry.Item(1, i).Value = NewItem
            End If
            'Delete the line if there is no information i.e. item name, unit price and occurence
            If DG_Entry.Item(1, i).Value = "" Then
                DG_Entry.Item(1, i).Style.BackColor = Color.Pink
                ColorAlert = True
            End If
            ' A row with no item name and no numeric quantity, price or amount is removed;
            ' iterating from the bottom up means RemoveAt does not shift the rows still to be
            ' visited, and GoTo 200 skips the rest of the checks for that row.
            If DG_Entry.Item(1, i).Value = "" And Not IsNumeric(DG_Entry.Item(0, i).Value) And Not IsNumeric(DG_Entry.Item(2, i).Value) _
            And Not IsNumeric(DG_Entry.Item(3, i).Value) Then
                DG_Entry.Rows.RemoveAt(i)
                GoTo 200
            End If

            'Checks if the quantity is numeric, blank or negative
            If Not IsNumeric((DG_Entry.Item(0, i).Value)) Or (IsDBNull(DG_Entry.Item(0, i).Value) = True) Then
                ' A missing or non-numeric quantity becomes 0, is marked pink and sets ColorAlert
                ' so the alert below fires.
                DG_Entry.Item(0, i).Value = 0
                NewInfo = "Qty field can not be blank and it was replaced by Zero!"
                DG_Entry.Item(0, i).Style.BackColor = Color.Pink
                ColorAlert = True
                Main_Frm.InfoTimer.Enabled = True
                Main_Frm.ToolStripStatusLabel.Text = NewInfo
            Else
                ' With a numeric quantity and price the line amount is recomputed; for example,
                ' quantity 3 and price 2.5 give 7.5 in column 3.
                If IsNumeric(DG_Entry.Item(2, i).Value) Then DG_Entry.Item(3, i).Value = DG_Entry.Item(0, i).Value * DG_Entry.Item(2, i).Value
                DG_Entry.Item(0, i).Style.BackColor = Color.White
            End If

            'Checks if the price is numeric and not black
            If Not IsNumeric((DG_Entry.Item(2, i).Value)) Or (IsDBNull(DG_Entry.Item(2, i).Value) = True) Then
                ' NewPrice is 0 at this point because of the reset at the top of the row.
                DG_Entry.Item(2, i).Value = NewPrice
                NewInfo = "Price field can not be blank and it was replaced by Zero!"
                DG_Entry.Item(2, i).Style.BackColor = Color.Pink
                ColorAlert = True
                Main_Frm.InfoTimer.Enabled = True
                Main_Frm.ToolStripStatusLabel.Text = NewInfo
                InfoAll = Main_Frm.ToolStripStatusLabel.Text
                Main_Frm.InfoTimer.Enabled = True
            Else
                NewPrice = DG_Entry.Item(2, i).Value
                DG_Entry.Item(2, i).Value = NewPrice
                DG_Entry.Item(3, i).Value = DG_Entry.Item(0, i).Value * DG_Entry.Item(2, i).Value
                DG_Entry.Item(2, i).Style.BackColor = Color.White
            End If

            'Calculate Sales
            DG_Entry.Item(3, i).Value = DG_Entry.Item(0, i).Value * DG_Entry.Item(2, i).Value
200:
        Next

        ' Any pink cell from this or an earlier run causes a beep and restarts Timer1 from a zero
        ' count.
        If ColorAlert = True Then
            Console.Beep()
            TimerCounter = 0
            Timer1.Enabled = True
        End If


        Focus_Txt.Focus()

        ' InvTotal is read only after Calculations runs on the cleaned grid.
        Calculations()

        If InvTotal = 0 Then
            ' Only Yes continues; No or Cancel leaves Save disabled.
            If MsgBox("The Order total is equal to zero! Are you sure you want to proceed?", MsgBoxStyle.YesNoCancel, "Invoice") <> MsgBoxResult.Yes Then Exit Sub
        End If

        If Not DG_Entry.CurrentCell Is Nothing Then
            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
            DG_Entry.ClearSelection()
        End If
        ' Save becomes available and Validate is disabled, so the entry must pass validation
        ' before it can be saved.
        Save_Btm.Enabled = True
        Validate_Btm.Enabled = False

        NewInfo = "The entry is validated. Please press the Save Button to save the entry!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Main_Frm.InfoTimer.Enabled = True
        Exit Sub
L1:     MsgBox("An error has occurred. Please try again later!", , Me.Text)
        ' Closes only objects that are still open, since the error may occur at any stage between
        ' an Open and its Close.
        If Not rstAccess Is Nothing AndAlso rstAccess.State <> ObjectStateEnum.adStateClosed Then rstAccess.Close()
        If Not cnnAccess Is Nothing AndAlso cnnAccess.State <> ObjectStateEnum.adStateClosed Then cnnAccess.Close()

    End Sub

    ''' <summary>
    ''' Maps the transaction month to a period name, e.g. month 7 gives "Period7"; months outside 1
    ''' to 12 leave Period unchanged.
    ''' </summary>
    Public Sub GetPeriod()
        On Error Resume Next
        Select Case TransDate_Dtp.Value.Month
            Case 1
                Period = "Period1"
            Case 2
                Period = "Period2"
            Case 3
                Period = "Period3"
            Case 4
                Period = "Period4"
            Case 5
                Period = "Period5"
            Case 6
                Period = "Period6"
            Case 7
                Period = "Period7"
            Case 8
                Period = "Period8"
            Case 9
                Period = "Period9"
            Case 10
                Period = "Period10"
            Case 11
                Period = "Period11"
            Case 12
                Period = "Period12"
        End Select

    End Sub
End Class
