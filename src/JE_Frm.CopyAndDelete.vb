' Handles the journal entry form's controls: fiscal-year selection, save, validate, cancel, search
' and the info panel. Copy turns the loaded entry into an unsaved new one, and Delete removes a
' saved entry and reverses its effect on stored balances. Delete and the Edit button first check
' that the fiscal year covering the transaction date is not Locked. Delete rewrites the per-period
' Movements balances of each grid line's account and of account 3010001 inside one ADODB
' transaction on AccCn. After committing, it recalculates those accounts with CalculateBalance.
Imports ADODB
Imports System.ComponentModel

Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Choosing the "...Setup..." item clicks through Main_Frm and Control_Frm buttons to open the
    ''' fiscal-year settings. It then puts the selection back on item 0. Any other item calls Reset
    ''' before storing the chosen year in FiscalYear.
    ''' </summary>
    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        On Error Resume Next
        ' Copy disables the combo before it sets SelectedItem to Nothing, so this guard keeps that
        ' programmatic change from running Reset.
        If Not FiscalYear_Cbx.Enabled Then Exit Sub
        If FiscalYear_Cbx.Text = "...Setup..." Then
            Main_Frm.Control_Btm.PerformClick()
            Control_Frm.Focus()
            Control_Frm.Activate()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.FiscalYear_Btm.PerformClick()
            Control_Frm.FYSettings_Btm.PerformClick()
            ' Setting the index raises this event again, and that pass takes the Else branch for
            ' item 0 unless item 0 is the setup item.
            FiscalYear_Cbx.SelectedIndex = 0
        Else
            Reset()

            FiscalYear = FiscalYear_Cbx.Text


        End If

    End Sub
    ''' <summary>
    ''' In edit mode any date change forces the entry through validation again, because Save stays
    ''' disabled until Validate re-enables it.
    ''' </summary>
    Private Sub TransDate_Dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.ValueChanged
        Try
            If EditMode Then
                Validate_Btm.Enabled = True
                Save_Btm.Enabled = False
            End If

        Catch ex As Exception
        End Try
    End Sub
   
    ''' <summary>
    ''' Clears the grid highlight so no row looks selected after focus moves away.
    ''' </summary>
    Private Sub DG_Entry_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DG_Entry.LostFocus
        On Error Resume Next
        DG_Entry.ClearSelection()
    End Sub
    Private Sub CreateNew_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.Click
        On Error Resume Next
        CreateNew()
    End Sub
    Private Sub Save_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Btm.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' An empty TransID_Txt means the entry has never been stored, so Save inserts it;
        ' otherwise SaveChanges updates the existing record.
        If TransID_Txt.Text = "" Then
            Save()
        Else
            SaveChanges()
        End If
        ' Under On Error Resume Next this line still runs after a failed save, so the wait cursor
        ' is always restored.
        Cursor = Cursors.Default

    End Sub
    Private Sub Validate_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Validate_Btm.Click
        On Error Resume Next
        Validate()
    End Sub
    Private Sub Cancel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click
        On Error Resume Next
        ' Only Yes continues; both No and Cancel leave the entry untouched.
        If MsgBox("Are you sure you want to cancel this entry?", MsgBoxStyle.YesNoCancel, Text) <> MsgBoxResult.Yes Then Exit Sub
        CancelDone()

    End Sub
    Private Sub Info_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Info_Btm.Click
        On Error Resume Next
        If Info_Pnl.Visible Then
            Info_Pnl.Visible = False
        Else
            Info_Pnl.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Keeps the current grid lines and description but blanks the ID and number fields, so a later
    ''' Save click treats the entry as new (TransID_Txt is empty).
    ''' </summary>
    Public Sub Copy()
        On Error GoTo ErrorMsg
        ' If the database cannot be reached, the form disposes itself instead of entering edit
        ' mode.
        DBCheckCommunicated()
        If DBConnected = False Then
            Dispose()
            GC.Collect()
            Exit Sub
        End If
        EditMode = True
        Origin = "Copied"

        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""
        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""
        ' The combo must be disabled before it is cleared on the next line, or its
        ' SelectedIndexChanged handler would call Reset.
        FiscalYear_Cbx.Enabled = False
        FiscalYear_Cbx.SelectedItem = Nothing
        TransNo_Txt.Enabled = False
        TransDate_Dtp.Enabled = True
        TransNavigation_Pnl.Enabled = False
        FindTrans_Btm.Enabled = False

        TransDesc_Txt.ReadOnly = False
        TransDesc_Txt.Focus()
        New_Btm.Enabled = False
        Validate_Btm.Enabled = True
        Save_Btm.Enabled = True
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Copy_Btm.Enabled = False
        Reverse_Btm.Enabled = False
        TransDesc_Txt.BackColor = Color.White


        ' EditMode is already True here, so if today differs from the copied date,
        ' TransDate_Dtp_ValueChanged fires and disables Save again until Validate is used. If the
        ' date is already today, Save stays enabled.
        TransDate_Dtp.Value = Today
        TransDate_Dtp.Focus()

        ' Copied lines stay editable, but the grid offers no blank row for adding new ones.
        DG_Entry.AllowUserToAddRows = False
        DG_Entry.ReadOnly = False
        DG_Entry.GridColor = Color.DodgerBlue
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        GridCtr_Pnl.Enabled = True

        ' Per-cell styles override the default style, so each cell's back color is reset to undo
        ' earlier read-only coloring.
        For RowEntry As Integer = 0 To DG_Entry.RowCount - 1
            For ColEntry As Integer = 0 To DG_Entry.Columns.Count - 1
                DG_Entry(ColEntry, RowEntry).Style.BackColor = Color.White
            Next
        Next
        Dim obFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        ' Columns are iterated as Object, so the header style members are late-bound.
        For Each myCol As Object In DG_Entry.Columns
            myCol.headercell.style.backcolor = Color.CadetBlue
            myCol.HeaderCell.Style.Font = obFont
            myCol.HeaderCell.style.forecolor = Color.White
        Next myCol
        If Not Me.DG_Entry.CurrentCell Is Nothing Then
            DG_Entry.ClearSelection()
        End If
        TransDate_Dtp.Focus()

        Exit Sub
' Any error in Copy ends here with a generic message and leaves the form in whatever state it had
' reached.
ErrorMsg:
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)

    End Sub
    ''' <summary>
    ''' TBalance starts as the stored period value of account 3010001 and is adjusted by each
    ''' Expense, Cost, Tax or Revenue line being reversed. It is written back after the loop.
    ''' InTrans tells the error handler whether FiscalYearCn has an open transaction.
    ''' </summary>
    Public Sub Delete()
        On Error GoTo ErrorMsg
        Dim CurBalance, TBalance As Decimal
        Dim InTrans As Boolean
        Dim FiscalYearCn As New ADODB.Connection
        Dim FiscalYearCmd As New ADODB.Command
        Dim FiscalYearRst As New ADODB.Recordset
        Dim SQL_FiscalYear As String = "select * from FiscalYears"


        Dim AccCn As New ADODB.Connection
        Dim AccCmd As New ADODB.Command
        Dim AccRst As New ADODB.Recordset
        Dim SQL_Acc As String

        Dim COACn1 As New ADODB.Connection
        Dim COACmd1 As New ADODB.Command
        Dim COARst1 As New ADODB.Recordset
        Dim SQL_COA As String

        Dim TransCn As New ADODB.Connection
        Dim TransCmd As New ADODB.Command
        Dim TransRst As New ADODB.Recordset
        Dim GLCn As New ADODB.Connection
        Dim GLCmd As New ADODB.Command
        Dim GLRst As New ADODB.Recordset

        Dim ErrorCn As New ADODB.Connection
        Dim ErrorCmd As New ADODB.Command
        Dim ErrorRst As New ADODB.Recordset

        Dim BalCn As New ADODB.Connection
        Dim BalCmd As New ADODB.Command
        Dim BalRst As New ADODB.Recordset

        '--------------------PRECHECKS---------------------
        FiscalYearCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
         FolderPath & DBFileName & _
         ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        FiscalYearCn.Open()

        FiscalYearRst.Open(SQL_FiscalYear, FiscalYearCn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If FiscalYearRst.RecordCount > 0 Then
            FiscalYearRst.MoveFirst()

            ' Steps through the fiscal-year rows to find the one whose date range holds the
            ' transaction date. An unlocked match stops the search, and a Locked match aborts the
            ' delete. If no row matches, the delete proceeds.
            For FiscalYearSelection = 0 To FiscalYearRst.RecordCount - 1
                If TransDate_Dtp.Value >= FiscalYearRst.Fields("FirstDayinFY").Value And TransDate_Dtp.Value <= FiscalYearRst.Fields("LastDayinFY").Value Then
                    If FiscalYearRst.Fields("Status").Value <> "Locked" Then
                        Exit For
                    Else
                        MsgBox("This Transaction can not be deleted because Fiscal Year: " & FiscalYear & " is closed!", MsgBoxStyle.Critical, Text)
                        TransDate_Dtp.Focus()
                        FiscalYearRst.Close()
                        FiscalYearCn.Close()
                        Exit Sub
                    End If
                Else
                    FiscalYearRst.MoveNext()
                End If

            Next
        End If
100:
        FiscalYearRst.Close()
        FiscalYearCn.Close()

        ' The user confirms only after the lock check passes, and a non-Yes answer exits before
        ' any transaction is started.
        If MsgBox("Are you sure you want to delete this transaction?", MsgBoxStyle.YesNoCancel, Text) <> MsgBoxResult.Yes Then Exit Sub

        'BEGIN TANSACTION
        '________________________________________________________________________________________

        FiscalYearCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
         FolderPath & DBFileName & _
         ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' FiscalYearCn is reopened with its own transaction. The deletes and balance updates below
        ' run on AccCn, whose transaction is separate.
        FiscalYearCn.Open()
        FiscalYearCn.BeginTrans()
        InTrans = True

        '________________________________________________________________________________________
        'Capital movements in FY
        '________________________________________________________________________________________
        Period = PeriodCol(FYMthsNoToIndex(TransDate_Dtp.Value.Month))

        ' Reads this period's stored value for account 3010001 as the starting TBalance. Period is
        ' the field name picked from the transaction date's month. If there is no row or the value
        ' is null, TBalance stays 0.
        SQL_COA = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear ='" & Replace(FiscalYear, "'", "''") & "'"

        COACn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        FolderPath & DBFileName & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        COACn1.Open()
        COARst1.Open(SQL_COA, COACn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If COARst1.RecordCount > 0 Then
            COARst1.MoveFirst()
            If COARst1.Fields(Period).Value Is DBNull.Value Then
                TBalance = 0
            Else
                TBalance = COARst1.Fields(Period).Value
            End If

        End If

        COARst1.Close()
        COACn1.Close()

        '________________________________________________________________________________________



        'Account Table
        AccCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
         FolderPath & DBFileName & _
         ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        AccCn.Open()
        ' The row deletions and every Movements update share this transaction, so an error rolls
        ' them all back together.
        AccCn.BeginTrans()

        'Transaction Table
        FiscalYearCmd.ActiveConnection = AccCn
        ' The command object is reused on AccCn, so these deletes fall inside AccCn's transaction.
        FiscalYearCmd.CommandText = "Delete from Transactions where Transactions.Trans_Id='" & Replace(TransID, "'", "''") & "'"
        FiscalYearCmd.Execute()

        'GL Table
        FiscalYearCmd.CommandText = "Delete from GL where GL.Trans_Id='" & Replace(TransID, "'", "''") & "'"
        FiscalYearCmd.Execute()

        ' Grid columns are read as: 0 text, 1 account ID, 2 "Dr" or "Cr", and 3 amount. A line is
        ' reversed only when 0 and 2 are non-empty and 1 and 3 are non-zero.
        For row As Integer = 0 To DG_Entry.RowCount - 1
            CurBalance = 0
            If DG_Entry.Item(0, row).Value <> "" And DG_Entry.Item(1, row).Value <> 0 And DG_Entry.Item(2, row).Value <> "" And DG_Entry.Item(3, row).Value <> 0 Then

                ' AccRst is opened on AccCn so its updates join the transaction, while the COA
                ' category lookup uses a separate connection.
                SQL_Acc = "select * from Movements where Movements.Acc_ID = '" & Replace(CStr(DG_Entry.Item(1, row).Value), "'", "''") & "' and Movements.FiscalYear ='" & Replace(FiscalYear, "'", "''") & "'"

                AccRst.Open(SQL_Acc, AccCn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                COACn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                 FolderPath & DBFileName & _
                 ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

                SQL_COA = "select COA.Cat from COA where COA.Acc_ID= '" & Replace(CStr(DG_Entry.Item(1, row).Value), "'", "''") & "'"

                COACn1.Open()
                COARst1.Open(SQL_COA, COACn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                ' An account missing from COA makes MoveFirst raise an error, which jumps to
                ' ErrorMsg and rolls everything back.
                COARst1.MoveFirst()

                ' If the account has no Movements row for this fiscal year, the line changes no
                ' balance.
                If AccRst.RecordCount > 0 Then
                    AccRst.MoveFirst()


                    If AccRst.Fields(Period).Value Is DBNull.Value Then
                        CurBalance = 0
                    Else
                        CurBalance = AccRst.Fields(Period).Value
                    End If

                    ' Assets are reversed against their posting side. For example, a stored
                    ' balance of 500 with a Dr 120 line becomes 380, and a Cr 120 line would make
                    ' it 620.
                    If COARst1.Fields("Cat").Value = "Asset" Then
                        If DG_Entry.Item(2, row).Value = "Dr" Then
                            AccRst.Fields(Period).Value = CurBalance - DG_Entry.Item(3, row).Value
                            AccRst.Update()
                        Else
                            If DG_Entry.Item(2, row).Value = "Cr" Then
                                AccRst.MoveFirst()
                                AccRst.Fields(Period).Value = CurBalance + DG_Entry.Item(3, row).Value
                                AccRst.Update()
                            End If
                        End If
                    Else
                        ' Expense, Cost and Tax follow the asset direction and also move TBalance
                        ' the other way. For example, deleting a Dr 200 expense line raises
                        ' TBalance from 1000 to 1200.
                        If COARst1.Fields("Cat").Value = "Expense" Or COARst1.Fields("Cat").Value = "Cost" Or COARst1.Fields("Cat").Value = "Tax" Then
                            If DG_Entry.Item(2, row).Value = "Dr" Then
                                AccRst.Fields(Period).Value = CurBalance - DG_Entry.Item(3, row).Value
                                AccRst.Update()
                                TBalance += DG_Entry.Item(3, row).Value
                            Else
                                If DG_Entry.Item(2, row).Value = "Cr" Then
                                    AccRst.MoveFirst()
                                    AccRst.Fields(Period).Value = CurBalance + DG_Entry.Item(3, row).Value
                                    AccRst.Update()
                                    TBalance -= DG_Entry.Item(3, row).Value
                                End If
                            End If
                        Else
                            ' For Revenue a credit is reversed by subtraction, and TBalance falls
                            ' by the same amount. For example, a Cr 300 line takes TBalance from
                            ' 1000 to 700.
                            If COARst1.Fields("Cat").Value = "Revenue" Then
                                If DG_Entry.Item(2, row).Value = "Cr" Then
                                    AccRst.Fields(Period).Value = CurBalance - DG_Entry.Item(3, row).Value
                                    AccRst.Update()
                                    TBalance -= DG_Entry.Item(3, row).Value
                                Else
                                    If DG_Entry.Item(2, row).Value = "Dr" Then
                                        AccRst.Fields(Period).Value = CurBalance + DG_Entry.Item(3, row).Value
                                        AccRst.Update()
                                        TBalance += DG_Entry.Item(3, row).Value
                                    End If
                                End If
                            Else
                                ' Any other category reverses Cr by subtraction and Dr by
                                ' addition, and TBalance is not changed.
                                If DG_Entry.Item(2, row).Value = "Cr" Then
                                    AccRst.Fields(Period).Value = CurBalance - DG_Entry.Item(3, row).Value
                                    AccRst.Update()
                                Else
                                    If DG_Entry.Item(2, row).Value = "Dr" Then
                                        AccRst.Fields(Period).Value = CurBalance + DG_Entry.Item(3, row).Value
                                        AccRst.Update()
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                AccRst.Close()
                COARst1.Close()
                COACn1.Close()
            End If
        Next

        ' Stores the accumulated TBalance as account 3010001's value for the period, inside the
        ' same AccCn transaction.
        SQL_Acc = "select * from Movements where Movements.Acc_ID = '3010001' and Movements.FiscalYear ='" & Replace(FiscalYear, "'", "''") & "'"
        AccRst.Open(SQL_Acc, AccCn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If AccRst.RecordCount > 0 Then
            AccRst.MoveFirst()
            AccRst.Fields(Period).Value = TBalance
            AccRst.Update()
        End If
        AccRst.Close()

        ' Commits FiscalYearCn first and then AccCn. The balance updates become permanent only
        ' when AccCn commits.
        If FiscalYearCn.State = ObjectStateEnum.adStateOpen Then
            FiscalYearCn.CommitTrans()
            FiscalYearCn.Close()
        End If

        If AccCn.State = ObjectStateEnum.adStateOpen Then
            AccCn.CommitTrans()
            AccCn.Close()
        End If
        '_____________________RECALCULATED BALANCE_____________________


        For row As Integer = 0 To DG_Entry.RowCount - 1
            ' After the commit, each grid row's account is recalculated outside any transaction,
            ' including rows the reversal loop skipped.
            CalculateBalance(FiscalYear, DG_Entry.Item(1, row).Value)
        Next

        ' Account 3010001 is recalculated too, since its period value was overwritten above.
        CalculateBalance(FiscalYear, "3010001")

        TransID_Txt.Text = ""
        TransNo_Txt.Text = ""

        ' The text boxes are cleared above before DeleteDone runs.
        DeleteDone()

        MsgBox("Transaction Deleled successfully!")


        Exit Sub
ErrorMsg:

        ' FiscalYearCn can also be open from the precheck without a transaction, so the rollback
        ' is guarded by InTrans.
        If FiscalYearCn.State = ObjectStateEnum.adStateOpen Then
            If InTrans Then FiscalYearCn.RollbackTrans()
            FiscalYearCn.Close()
        End If

        If AccCn.State = ObjectStateEnum.adStateOpen Then
            ' AccCn is opened immediately before its BeginTrans, so when it is open here its
            ' transaction is rolled back.
            AccCn.RollbackTrans()
            AccCn.Close()
        End If

        If COARst1.State = ObjectStateEnum.adStateOpen Then COARst1.Close()
        If COACn1.State = ObjectStateEnum.adStateOpen Then COACn1.Close()

        ' If the error came from a lost database connection, the form disposes itself without
        ' showing the generic message.
        DBCheckCommunicated()
        If DBConnected = False Then
            Dispose()
            GC.Collect()
            Exit Sub
        End If
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)


    End Sub
    ''' <summary>
    ''' Applies the same Locked-fiscal-year check as Delete before calling Edit. If no fiscal-year
    ''' row covers the date, editing is allowed.
    ''' </summary>
    Private Sub Edit_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_Btm.Click
        On Error GoTo ErrorMsg


        Dim FiscalYearCn As New ADODB.Connection
        Dim FiscalYearCmd As New ADODB.Command
        Dim FiscalYearRst As New ADODB.Recordset
        Dim SQL_FiscalYear As String = "select * from FiscalYears"

        FiscalYearCn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
         FolderPath & DBFileName & _
         ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        FiscalYearCn.Open()

        FiscalYearRst.Open(SQL_FiscalYear, FiscalYearCn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If FiscalYearRst.RecordCount > 0 Then
            FiscalYearRst.MoveFirst()

            For FiscalYearSelection = 0 To FiscalYearRst.RecordCount - 1
                If TransDate_Dtp.Value >= FiscalYearRst.Fields("FirstDayinFY").Value And TransDate_Dtp.Value <= FiscalYearRst.Fields("LastDayinFY").Value Then
                    If FiscalYearRst.Fields("Status").Value <> "Locked" Then
                        Exit For
                    Else
                        MsgBox("This Transaction can not be edited because Fiscal Year: " & FiscalYear & " is already closed!", MsgBoxStyle.Critical, Text)
                        TransDate_Dtp.Focus()
                        FiscalYearRst.Close()
                        FiscalYearCn.Close()
                        Exit Sub
                    End If
                Else
                    FiscalYearRst.MoveNext()
                End If

            Next
        End If
100:
        FiscalYearRst.Close()
        FiscalYearCn.Close()


        Edit()

        Exit Sub
ErrorMsg:
        ' Only the connection needs closing here, and Edit is never reached after an error.
        If FiscalYearCn.State = ObjectStateEnum.adStateOpen Then FiscalYearCn.Close()
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)

    End Sub
    ''' <summary>
    ''' Changes the info panel's shade depending on whether a saved entry's creation date is shown.
    ''' </summary>
    Private Sub DateCreated_Lbl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateCreated_Lbl.TextChanged
        On Error Resume Next
        If DateCreated_Lbl.Text = "" Then
            Info_Pnl.BackColor = Color.WhiteSmoke
        Else
            Info_Pnl.BackColor = Color.Snow
        End If
    End Sub
    ''' <summary>
    ''' DocList_Frm receives this form's name and the current fiscal year before it is shown
    ''' modally.
    ''' </summary>
    Private Sub Search_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindTrans_Btm.Click
        On Error Resume Next
        TransNo_Txt.Focus()
        DocList_Frm.FromForm = Name
        DocList_Frm.FiscalYear = FiscalYear
        DocList_Frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Copy has its own error handler, so none is set here.
    ''' </summary>
    Private Sub Copy_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copy_Btm.Click
        Copy()
    End Sub
End Class
