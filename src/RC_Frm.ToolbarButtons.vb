' Wires the receipt form's toolbar buttons and a few field events to the form's own routines. The
' Edit button opens the database and scans the FiscalYears table for the row whose date range
' holds the transaction date. It refuses to continue if that row is Locked and otherwise calls
' Edit(). Save chooses Save() or SaveChanges() by whether TransID_Txt is empty, while Delete and
' Cancel need a Yes before calling Delete() or CancelDone(). Focus handlers highlight the
' receipt-number and receipt-date labels, and any change to a toolbar button's Enabled state
' re-runs ActivateMainMenu. Every handler but the Edit click starts with On Error Resume Next, so
' a failing step is skipped silently.
Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The fiscal year that holds TransDate_Dtp decides whether editing may go on. For example, a
    ''' date of 15 March against a row spanning 1 January to 31 December with status "Open" jumps to
    ''' label 100 and runs Edit(), while the same row marked "Locked" shows the message and stops.
    ''' If no row covers the date, the loop runs out and control still reaches 100, so Edit() runs.
    ''' </summary>
    Private Sub Edit_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_Btm.Click

        ' A failed open or read jumps to EditError, so execution does not reach Edit().
        On Error GoTo EditError

        Dim con As New ADODB.Connection
        Dim cmd As New ADODB.Command
        Dim rst As New ADODB.Recordset

        Dim FiscalSql As String = "select * from FiscalYears"

        'Open Connection
        con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        con.Open()
        'Open Record
        rst.Open(FiscalSql, con, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' With no fiscal-year rows the loop is skipped and Edit() is still called.
        If rst.RecordCount > 0 Then
            rst.MoveFirst()

            For x As Integer = 0 To rst.RecordCount - 1

                ' Both comparisons are inclusive, so each row's own FirstDayinFY and LastDayinFY
                ' dates count as inside that row's range.
                If TransDate_Dtp.Value.Date >= rst.Fields("FirstDayinFY").Value And TransDate_Dtp.Value.Date <= rst.Fields("LastDayinFY").Value Then

                    ' Any status other than "Locked" allows editing, and the first row whose range
                    ' matches decides the outcome.
                    If rst.Fields("Status").Value <> "Locked" Then
                        GoTo 100
                    Else
                        MsgBox("This Transaction can not be edited because Fiscal Year: " & FiscalYear & " is already closed!", vbCritical, Me.Text)
                        TransDate_Dtp.Focus()
                        ' Both objects are closed here because Exit Sub skips the cleanup at label
                        ' 100.
                        rst.Close()
                        con.Close()
                        Exit Sub
                    End If

                End If

                rst.MoveNext()

            Next

        End If

100:

        rst.Close()
        con.Close()

        ' Replaces the EditError handler, so an error raised inside Edit() is skipped instead of
        ' being reported as a failed fiscal-year check after the recordset is already closed.
        On Error Resume Next
        Edit()
        Exit Sub

EditError:
        MsgBox("The fiscal year status could not be checked: " & Err.Description, vbCritical, Me.Text)
        ' The state checks are needed because the error may come before either object opened, for
        ' example when con.Open fails.
        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
        If con.State = ADODB.ObjectStateEnum.adStateOpen Then con.Close()

    End Sub

    Private Sub Info_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Info_Btm.Click

        On Error Resume Next

        If Info_Pnl.Visible = True Then
            Info_Pnl.Visible = False
        Else
            Info_Pnl.Visible = True
        End If

    End Sub

    Private Sub ReceiptNo_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceiptNo_Txt.GotFocus

        On Error Resume Next

        ' The label is highlighted only in edit mode, but LostFocus resets it every time.
        If EditMode = True Then
            Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            ReceiptNo_Lbl.Font = f
            ReceiptNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            ReceiptNo_Lbl.ForeColor = Color.White
        End If

    End Sub

    Private Sub ReceiptNo_Txt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ReceiptNo_Txt.KeyPress

        On Error Resume Next
        ' Digits, Backspace, Enter and Escape get through, and every other key is swallowed. For
        ' example, "7" is typed but "a" is dropped.
        If Not Char.IsDigit(e.KeyChar) Then
            If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(Keys.Enter) Then
                e.Handled = False
            Else
                If e.KeyChar = ChrW(Keys.Escape) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            End If
        Else
            e.Handled = False
        End If

    End Sub

    Private Sub Validate_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Validate_Btm.Click

        On Error Resume Next

        Validate()

    End Sub

    Private Sub ReceiptNo_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceiptNo_Txt.LostFocus

        On Error Resume Next

        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        ReceiptNo_Lbl.Font = f
        ReceiptNo_Lbl.BackColor = Color.WhiteSmoke
        ReceiptNo_Lbl.ForeColor = Color.Black

    End Sub

    Private Sub ReceiptDate_Dtp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceiptDate_Dtp.GotFocus

        On Error Resume Next

        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        ReceiptDate_Lbl.Font = f
        ReceiptDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        ReceiptDate_Lbl.ForeColor = Color.White

    End Sub

    Private Sub ReceiptDate_Dtp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReceiptDate_Dtp.LostFocus

        On Error Resume Next

        Dim f As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        ReceiptDate_Lbl.Font = f
        ReceiptDate_Lbl.BackColor = Color.WhiteSmoke
        ReceiptDate_Lbl.ForeColor = Color.Black

    End Sub

    Private Sub FindCustomer_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindCustomer_Btm.Click

        On Error Resume Next

        ' FromForm is set before the modal ShowDialog, so the list form knows which form opened it
        ' for as long as it is shown.
        CustomerList_Frm.FromForm = Name
        CustomerList_Frm.ShowDialog()

    End Sub

    Private Sub FindAccount_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindAccount_Btm.Click

        On Error Resume Next

        AccountList_Frm.FromForm = Name
        AccountList_Frm.ShowDialog()

    End Sub

    Private Sub DateCreated_Lbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateCreated_Lbl.TextChanged

        On Error Resume Next

        ' An empty creation date gives the info panel the plain WhiteSmoke look, and any filled
        ' date switches it to Snow.
        If DateCreated_Lbl.Text = "" Then
            Info_Pnl.BackColor = Color.WhiteSmoke
        Else
            Info_Pnl.BackColor = Color.Snow
        End If

    End Sub

    Private Sub New_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles New_Btm.EnabledChanged

        On Error Resume Next

        ' The same call sits in all six EnabledChanged handlers, so any toolbar button turning on
        ' or off refreshes the main menu.
        ActivateMainMenu()

    End Sub

    Private Sub Edit_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Edit_Btm.EnabledChanged

        On Error Resume Next

        ActivateMainMenu()

    End Sub

    Private Sub Delete_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Delete_Btm.EnabledChanged

        On Error Resume Next

        ActivateMainMenu()

    End Sub

    Private Sub Validate_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Validate_Btm.EnabledChanged

        On Error Resume Next

        ActivateMainMenu()

    End Sub

    Private Sub Save_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Save_Btm.EnabledChanged

        On Error Resume Next

        ActivateMainMenu()

    End Sub

    Private Sub Cancel_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Btm.EnabledChanged

        On Error Resume Next

        ActivateMainMenu()

    End Sub

    Private Sub Save_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Btm.Click

        On Error Resume Next

        Cursor = Cursors.WaitCursor

        ' An empty TransID means the receipt has never been stored, so it is inserted; otherwise
        ' the existing record is updated.
        If TransID_Txt.Text = "" Then
            Save()
        Else
            SaveChanges()
        End If

        ' Because of Resume Next this line is reached even if saving fails, so the wait cursor is
        ' always cleared.
        Cursor = Cursors.Default

    End Sub

    Private Sub Delete_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_Btm.Click

        On Error Resume Next

        ' Only Yes deletes, and both No and Cancel leave the receipt untouched.
        If MsgBox("Are you sure you want to delete this receipt?", MsgBoxStyle.YesNoCancel, Text) = MsgBoxResult.Yes Then
            Delete()
        End If

    End Sub

    Private Sub New_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.Click

        On Error Resume Next

        CreateNew()

    End Sub

    Private Sub Cancel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click

        On Error Resume Next

        ' Only Yes discards the entry, and No or Cancel keep it as it is.
        If MsgBox("Are you sure you want to cancel this entry?", MsgBoxStyle.YesNoCancel, Text) = MsgBoxResult.Yes Then
            CancelDone()
        Else
        End If

    End Sub

End Class
