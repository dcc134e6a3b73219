' Puts a receipt into edit mode, reloads the customer's sales invoices into the entry grid with
' the amounts this receipt already applied, and reacts to date changes and the find button. Edit
' sets EditMode and stores the pre-edit period, receipt amount and per-row applied amounts in
' form-level state, and it also resets Applied. The date handler relies on EditMode to force a new
' validation before saving. Edit builds the grid as invoice rows followed by a "Total Applied" and
' a "Total Unapplied" row. The blank-invoice and summary-row code depends on that layout.
Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While the fiscal-year combo shows the "...Setup..." placeholder, no date change is
    ''' processed. Whatever the answer to the prompt, the handler exits. Any exception is swallowed,
    ''' so a failure leaves the buttons unchanged.
    ''' </summary>
    Private Sub TransDate_Dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDate_Dtp.ValueChanged
        Try
            If FiscalYear_Cbx.Text = "...Setup..." Then
                If MsgBox("Fiscal Years settings need to be completed first before posting any entries!" + vbNewLine + vbNewLine + "The setup will take just few seconds. Would you like to start it now?", MsgBoxStyle.YesNoCancel, "Journal Entries") = MsgBoxResult.Yes Then
                    ' A Yes answer clicks through main form, Control form, initial setup, fiscal
                    ' year, and then fiscal-year settings, in that order.
                    Main_Frm.Control_Btm.PerformClick()
                    Control_Frm.Focus()
                    Control_Frm.Activate()
                    Control_Frm.InitialSetup_Btm.PerformClick()
                    Control_Frm.FiscalYear_Btm.PerformClick()
                    Control_Frm.FYSettings_Btm.PerformClick()
                End If
                Exit Sub
            End If

            ' A date change during editing voids any earlier validation, so Save stays off until
            ' Validate runs again.
            If EditMode = True Then
                Validate_Btm.Enabled = True
                Save_Btm.Enabled = False
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Passes the calling form, the "RC" transaction type and the fiscal year to the list dialog
    ''' before it opens modally. Errors are ignored.
    ''' </summary>
    Private Sub Find_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindTrans_Btm.Click
        On Error Resume Next
        TransNo_Txt.Focus()
        SO_SI_List_Frm.FromForm = Me.Name
        SO_SI_List_Frm.TransType = "RC"
        SO_SI_List_Frm.FiscalYear = FiscalYear
        SO_SI_List_Frm.ShowDialog()
    End Sub

    Public Sub Edit()
        ' Any failing statement is skipped and execution continues, so a database or conversion
        ' error can leave the grid partly loaded rather than stopping the edit.
        On Error Resume Next
        Dim SourceConn As New ADODB.Connection
        Dim SourceConn2 As New ADODB.Connection
        Dim TargetConn As New ADODB.Connection
        Dim SourceRs As New ADODB.Recordset
        Dim SourceRs2 As New ADODB.Recordset
        Dim TargetRs As New ADODB.Recordset
        Dim Sqlstmt As String
        Dim SQLstmt2 As String
        Dim j As Integer
        Dim k As Integer
        Dim r As Integer = 0

        ' Records the posting period of the current transaction date before the date pickers are
        ' unlocked. The month goes through the fiscal-month index and then into PeriodCol.
        OldPeriod = PeriodCol(InitialSettings.FYMthsNoToIndex(TransDate_Dtp.Value.Month))
        ' If Amount_Txt cannot be converted, the assignment is skipped and BeforeEditTransAmount
        ' keeps its previous value.
        BeforeEditTransAmount = CDec(Amount_Txt.Text)
        EditMode = True
        TransDate_Dtp.Enabled = True
        ReceiptDate_Dtp.Enabled = True
        DueDate_Dtp.Enabled = True
        FiscalYear_Cbx.Enabled = False
        TransNavigation_Pnl.Enabled = False
        FindTrans_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = False
        DG_Entry.Enabled = True
        TransDate_Dtp.Focus()
        New_Btm.Enabled = False
        Save_Btm.Enabled = False
        Validate_Btm.Enabled = True
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        ReceiptType_Cbx.Enabled = True
        CheckNo_Txt.ReadOnly = False
        ReceiptNo_Txt.ReadOnly = False
        CustomerBank_Txt.ReadOnly = False
        FindTrans_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = False
        Amount_Txt.ReadOnly = False

        CheckNo_Txt.BackColor = Color.White
        ReceiptNo_Txt.BackColor = Color.White
        CustomerBank_Txt.BackColor = Color.White
        Amount_Txt.BackColor = Color.White
        ReceiptType_Cbx.BackColor = Color.White
        TransDesc_Txt.BackColor = Color.White

        'Setup Entry Grid Colors
        DG_Entry.Enabled = True
        DG_Entry.GridColor = Color.Silver
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        Dim headerFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        For Each column In DG_Entry.Columns
            column.HeaderCell.Style.BackColor = Color.CadetBlue
            column.HeaderCell.Style.ForeColor = Color.White
            column.HeaderCell.Style.Font = headerFont
        Next

        'Coloring the line
        For j = 0 To DG_Entry.RowCount - 1
            ' Whitens every row except the last two, which is where Edit places the summary rows.
            ' With 5 rows, rows 0 to 2 are whitened and rows 3 and 4 are left alone.
            If j < DG_Entry.RowCount - 2 Then
                For k = 0 To DG_Entry.ColumnCount - 1
                    DG_Entry.Item(k, j).Style.BackColor = Color.White
                Next
            End If
        Next

        ' Both are rebuilt from the database below. Applied accumulates the amounts this receipt
        ' applied to each invoice.
        BeforeEditInvAmount.Clear()
        Applied = 0

        SourceConn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + FolderPath + DBFileName + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' With no customer selected, the grid, the stored per-row amounts and the totals are not
        ' reloaded.
        If Customer_Cbx.Text <> "" Then
            SourceConn2.Open()
            ' Row index r counts only the rows actually added, because some invoices are skipped
            ' below.
            DG_Entry.Rows.Clear()

            ' Single quotes are doubled so the account ID stays inside the SQL literal. Ordering
            ' by date lists invoices oldest first.
            Sqlstmt = "select * from SI where SI.CustomerAcc_ID='" + Replace(GetAcc_ID(Customer_Cbx.Text), "'", "''") + "' order by SI.Trans_Date"
            SourceConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + FolderPath + DBFileName + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            SourceConn.Open()
            SourceRs.Open(Sqlstmt, SourceConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If SourceRs.RecordCount > 0 Then
                SourceRs.MoveFirst()

                'Loop Through SI
                For j = 0 To SourceRs.RecordCount - 1
                    ' Looks up this receipt's detail lines for the current invoice. The same
                    ' recordset is reopened for every invoice and closed at the end of each pass.
                    SQLstmt2 = "select * from RC_Details where RC_Details.Trans_ID ='" + Replace(TransID, "'", "''") + "' and RC_Details.Inv_Trans_ID='" & SourceRs.Fields("Trans_ID").Value & "'  order by RC_Details.Line_Index"
                    SourceRs2.Open(SQLstmt2, SourceConn2, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                    'loadup Applied part
                    If SourceRs2.RecordCount > 0 Then
                        SourceRs2.MoveFirst()
                        DG_Entry.Rows.Add()
                        DG_Entry(0, r).Value = True
                        DG_Entry(1, r).Value = SourceRs.Fields("Trans_ID").Value
                        DG_Entry(2, r).Value = SourceRs.Fields("SI_No").Value
                        DG_Entry(3, r).Value = SourceRs.Fields("Trans_Date").Value
                        DG_Entry(4, r).Value = SourceRs.Fields("Due_Date").Value
                        DG_Entry(5, r).Value = SourceRs.Fields("Total").Value
                        DG_Entry(5, r).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        If Not SourceRs.Fields("AmtPaid").Value Is DBNull.Value Then
                            ' The balance adds back what this receipt paid, because AmtPaid
                            ' already includes it. For example, Total 1000, AmtPaid 600 and
                            ' AmtReceived 400 give 1000 - 600 + 400 = 800, the balance open before
                            ' this receipt.
                            DG_Entry(6, r).Value = (SourceRs.Fields("Total").Value - SourceRs.Fields("AmtPaid").Value) + SourceRs2.Fields("AmtReceived").Value
                        Else
                            DG_Entry(6, r).Value = SourceRs.Fields("Total").Value + SourceRs2.Fields("AmtReceived").Value
                        End If
                        DG_Entry(6, r).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        DG_Entry(7, r).Value = SourceRs2.Fields("AmtReceived").Value
                        DG_Entry(7, r).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        Applied += SourceRs2.Fields("AmtReceived").Value
                        r = r + 1
                    Else
                        ' Invoices this receipt did not touch are offered only while they are not
                        ' fully paid. They show the open balance with 0 applied and an unticked
                        ' box.
                        If SourceRs.Fields("Status").Value <> "Paid" Then
                            'loadup unapplied part
                            DG_Entry.Rows.Add()
                            DG_Entry(1, r).Value = SourceRs.Fields("Trans_ID").Value
                            DG_Entry(2, r).Value = SourceRs.Fields("SI_No").Value
                            DG_Entry(3, r).Value = SourceRs.Fields("Trans_Date").Value
                            DG_Entry(4, r).Value = SourceRs.Fields("Due_Date").Value
                            DG_Entry(5, r).Value = SourceRs.Fields("Total").Value
                            DG_Entry(5, r).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            If Not SourceRs.Fields("AmtPaid").Value Is DBNull.Value Then
                                DG_Entry(6, r).Value = (SourceRs.Fields("Total").Value - SourceRs.Fields("AmtPaid").Value)
                            Else
                                DG_Entry(6, r).Value = SourceRs.Fields("Total").Value
                            End If
                            DG_Entry(6, r).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            DG_Entry(7, r).Value = 0
                            DG_Entry(7, r).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            r = r + 1
                        End If
                    End If

                    SourceRs2.Close()
                    SourceRs.MoveNext()
                Next j
            End If

            SourceConn2.Close()
            SourceRs.Close()
            SourceConn.Close()

            'Store Before Edit Amount
            If DG_Entry.RowCount > 0 Then
                For j = 0 To DG_Entry.RowCount - 1
                    ' Keys are grid row indexes and values are the applied amounts in column 7.
                    ' The summary rows are not added yet, so only invoice rows are stored.
                    BeforeEditInvAmount.Add(j, DG_Entry(7, j).Value)
                Next
            End If

            ' At this point j is whatever the last completed For loop left, one past its final
            ' index. The summary rows are added whenever that loop ran at least once, including
            ' when every invoice was skipped.
            If j > 0 Then
                'Summary Total
                DG_Entry.Rows.Add()
                j = DG_Entry.RowCount - 1
                DG_Entry(1, j).Value = "Total Applied"
                DG_Entry(1, j).Style.BackColor = Color.CornflowerBlue
                DG_Entry(2, j).Style.BackColor = Color.CornflowerBlue
                DG_Entry(3, j).Style.BackColor = Color.CornflowerBlue
                DG_Entry(4, j).Style.BackColor = Color.CornflowerBlue
                DG_Entry(5, j).Style.BackColor = Color.CornflowerBlue
                DG_Entry(6, j).Style.BackColor = Color.CornflowerBlue
                DG_Entry(7, j).Style.BackColor = Color.CornflowerBlue
                DG_Entry(1, j).Style.ForeColor = Color.Yellow
                DG_Entry(7, j).Style.ForeColor = Color.Yellow
                ' This cell shows the form-level AppliedAmount, not the Applied sum built above.
                DG_Entry(7, j).Value = AppliedAmount
                ' The summary rows have their checkbox and amount cells locked so they cannot be
                ' edited as invoices.
                DG_Entry(0, j).ReadOnly = True
                DG_Entry(7, j).ReadOnly = True
                DG_Entry(7, j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Entry.Rows.Add()
                j = DG_Entry.RowCount - 1
                ' j now points to the last row, and the unapplied adjustment below writes into
                ' this row.
                DG_Entry(1, j).Value = "Total Unapplied"
                DG_Entry(1, j).Style.BackColor = Color.Yellow
                DG_Entry(2, j).Style.BackColor = Color.Yellow
                DG_Entry(3, j).Style.BackColor = Color.Yellow
                DG_Entry(4, j).Style.BackColor = Color.Yellow
                DG_Entry(5, j).Style.BackColor = Color.Yellow
                DG_Entry(6, j).Style.BackColor = Color.Yellow
                DG_Entry(7, j).Style.BackColor = Color.Yellow
                DG_Entry(1, j).Style.ForeColor = Color.Blue
                DG_Entry(7, j).Style.ForeColor = Color.Blue
                DG_Entry(7, j).Value = 0
                DG_Entry(0, j).ReadOnly = True
                DG_Entry(7, j).ReadOnly = True
                DG_Entry(7, j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End If

            'Adjust Unapplied
            If Amount_Txt.Text <> "" Then
                If DG_Entry.RowCount > 0 Then
                    ' The text is converted implicitly. A non-numeric value fails, and the rest of
                    ' this block is skipped under Resume Next.
                    TransAmount = Amount_Txt.Text
                    UnappliedAmount = TransAmount
                    UnappliedAmount = TransAmount - Applied
                    DG_Entry(7, j).Value = UnappliedAmount
                    AutoApply_Btm.Enabled = True
                    DG_Entry.ClearSelection()
                End If
            End If

        End If

        TargetConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + FolderPath + DBFileName + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        TargetConn.Open()
        TargetConn.Close()

        ' Clears the highlight the grid gives its current cell after reloading, so no row appears
        ' selected.
        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.ClearSelection()
        End If

    End Sub

End Class
