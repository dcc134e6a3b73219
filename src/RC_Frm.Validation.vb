' Checks a receipt entry on the RC_Frm form before it can be saved. The transaction date must be
' on or after the opening balances date and fall inside a fiscal year that is not locked. The
' amount must be non-zero, and the customer must exist in the COA table. One ADODB connection and
' recordset are reopened for each query. Only when every check passes does it enable Save, disable
' Validate and set Status from the applied and unapplied amounts.
Imports ADODB
Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

    Public Sub Validate()
        On Error GoTo Err_Handler
        Dim fy, Cnt, CurrentCounter As Integer
        Dim dbCon As Connection = New Connection
        Dim dbCmd As Command = New Command
        Dim dbRs As Recordset = New Recordset
        Dim strSQL, message, title, defaultValue As String
        Dim CurrentCustRec As String = ""
        Dim CustRecordCount As Integer = 0
        Dim AmountDisplayed As Decimal = 0
        ' Moving focus away and committing the grid's current cell pushes any pending edits into
        ' their values before they are checked.
        Focus_Txt.Focus()
        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.CommitEdit(DataGridViewDataErrorContexts.Commit)
            DG_Entry.CurrentCell.Selected = False
        End If
        ' Blank-date feedback goes to the main form's status bar, while the other failures use
        ' message boxes.
        If TransDate_Dtp.Text = "" Then
            NewInfo = "Please enter the transaction date!"
            Console.Beep()
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            InfoAll = Main_Frm.ToolStripStatusLabel.Text
            TransDate_Dtp.Focus()
            Main_Frm.InfoTimer.Enabled = True
            Exit Sub
        End If
        If TransDate_Dtp.Value < OBFirstDay Then
            MsgBox("No Transactions can be made prior to the opening balances date!" & vbNewLine & _
                  "Please select another date post the opening balances date.", , Me.Text)
            TransDate_Dtp.Focus()
            Exit Sub
        End If
        strSQL = "select * from FiscalYears order by FiscalYears.FY"
        dbCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        dbCon.Open()
        dbRs.Open(strSQL, dbCon, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If dbRs.RecordCount > 0 Then
            dbRs.MoveFirst()
            ' The rows are read in FY order. The first year whose date range contains the
            ' transaction date ends the search: it jumps to 100 if unlocked, or exits if locked.
            ' That jump leaves the recordset on the matching row and fy holding its zero-based
            ' index.
            For fy = 0 To (dbRs.RecordCount - 1)
                If TransDate_Dtp.Value >= dbRs.Fields("FirstDayinFY").Value And _
                    TransDate_Dtp.Value <= dbRs.Fields("LastDayinFY").Value Then
                    If dbRs.Fields("Status").Value <> "Locked" Then GoTo 100
                    MsgBox("The selected date falls in a close Fscal Year. No Entries can be made to a close Fiscal Year!" & vbNewLine & _
                      "Please select another date in an open Fiscal year", , "Journal Entry")
                    TransDate_Dtp.Focus()
                    dbRs.Close()
                    dbCon.Close()
                    Exit Sub
                End If
                dbRs.MoveNext()
            Next
            ' Reached only when no fiscal year covers the date.
            MsgBox("Please select a valid date that falls in an open Fiscal Year!", , "Journal Entry")
            TransDate_Dtp.Focus()
            dbRs.Close()
            dbCon.Close()
            Exit Sub
        End If
100:    FiscalYear = dbRs.Fields("FY").Value
        FiscalYear_Cbx.Text = FiscalYear
        TransMonth = Month(TransDate_Dtp.Value)
        ' If the matched year is not the last row, the next row is the following fiscal year. Its
        ' OB_CF value of "Y" means balances were already carried into it, so a back-dated entry
        ' makes that carry-forward stale; the entry is still allowed.
        If fy <> dbRs.RecordCount - 1 Then
            dbRs.MoveNext()
            If dbRs.Fields("OB_CF").Value = "Y" Then
                MsgBox("Opening Balances were previously carried forward to fiscal year " & _
                       dbRs.Fields("FY").Value & "." & vbNewLine & _
                "Please note that you will need to re-run the balances carry forward function " & _
                "(in control/tools/fiscal years) so ELLEVIO can calculate the correct opening balances for " & dbRs.Fields("FY").Value & ".", , Me.Text)
            End If
        End If
        dbRs.Close()
        dbCon.Close()
        If TransAmount = 0 Then
            MsgBox("Please enter Receipt Amount!", , Me.Text)
            Amount_Txt.Focus()
            Exit Sub
        End If
        If Customer_Cbx.Text = "" Then
            MsgBox("Please select customer account!", , Me.Text)
            Customer_Cbx.Focus()
            Exit Sub
        End If
        ' The customer text goes through ReplaceApost before it is placed inside the quoted SQL
        ' literal.
        strSQL = "select * from COA where COA.Account ='" & ReplaceApost(Customer_Cbx.Text) & "' "
        dbCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        dbCon.Open()
        dbRs.Open(strSQL, dbCon, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If dbRs.RecordCount = 0 Then
            MsgBox("Please enter a valid Customer Name!", , Me.Text)
            Customer_Cbx.Focus()
            dbRs.Close()
            dbCon.Close()
            Exit Sub
        End If
        dbRs.Close()
        dbCon.Close()
        ' Save becomes available only after a full pass, and Validate is disabled until something
        ' re-enables it.
        Save_Btm.Enabled = True
        Validate_Btm.Enabled = False

        ' Zero unapplied always means "Applied", even when the applied amount is also zero. For
        ' example, 300 applied with 200 unapplied gives "Partially Applied".
        If UnappliedAmount = 0 Then
            Status = "Applied"
        Else
            If AppliedAmount = 0 Then
                Status = "Unapplied"
            Else : Status = "Partially Applied"
            End If
        End If

        NewInfo = "The entry is validated. Please press the Save Button to save the entry!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        Main_Frm.InfoTimer.Enabled = True
        Exit Sub
Err_Handler:
        ' Either object may already be closed, depending on where the error occurred, so each is
        ' closed only if it is still open.
        If dbRs.State <> ObjectStateEnum.adStateClosed Then dbRs.Close()
        If dbCon.State <> ObjectStateEnum.adStateClosed Then dbCon.Close()
        MsgBox("An error has occurred. Please try again later!", , Me.Text)
    End Sub
End Class
