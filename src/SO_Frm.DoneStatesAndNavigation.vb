' Puts the sales order form back into a browsing state after a save, delete or cancel, works out
' the neighbouring transaction numbers for the navigation panel, and handles a few focus
' highlights and grid actions. SavedDone keeps the saved order on screen but locks every field,
' while DeleteDone and CancelDone also blank the header, customer details, totals and grid.
' CancelDone can then reload the order whose number is held in TransNo by calling FindEntry.
' TransNavigation reads the shared FiscalYear and TransType values and writes FirstTrans,
' LastTrans, CurrTrans, NextTrans and PreviousTrans for other code to use. Every routine here runs
' under On Error Resume Next, so a failing step is skipped and the remaining steps still run.
#Region "Imports"
Imports ADODB
Imports Microsoft.Office.Interop
Imports System.Data.Odbc
Imports System.Data.SqlClient
#End Region

Partial Public Class SO_Frm
    Inherits System.Windows.Forms.Form

#Region "Subs"

#Region "Save Done"

    ''' <summary>
    ''' Locks the form after a successful save but leaves the saved values visible, which is why
    ''' Edit, Copy and Delete are enabled here while DeleteDone and CancelDone disable them.
    ''' </summary>
    Public Sub SavedDone()

        On Error Resume Next

        ' Focus goes to Focus_Txt before anything is disabled or made read-only, so none of the
        ' controls being locked is left holding focus.
        Focus_Txt.Focus()

        ' EditMode is a shared flag that other routines test; it must be False once the form is
        ' back in view mode.
        EditMode = False
        FiscalYear_Cbx.Enabled = True
        FindAccount_Btm.Enabled = False
        FindCustomer_Btm.Enabled = False
        ' Only the fiscal year and transaction number stay usable, so the user can move to another
        ' order but not change this one.
        TransNo_Txt.Enabled = True
        TransDesc_Txt.ReadOnly = True
        TransDate_Dtp.Enabled = False
        Customer_Cbx.Enabled = False
        SalesAcc_Cbx.Enabled = False
        OrderDate_Dtp.Enabled = False
        CustomerID_Txt.ReadOnly = True
        OrderNo_Txt.ReadOnly = True
        Tax_Txt.ReadOnly = True
        DueDate_Dtp.Enabled = False

        Order_Pnl.BackColor = Color.WhiteSmoke
        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Lbl.BackColor = Color.Transparent
        Customer_Lbl.BackColor = Color.Transparent
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        TransDate_Lbl.BackColor = Color.Transparent
        Customer_Cbx.BackColor = Color.WhiteSmoke
        SalesAcc_Cbx.BackColor = Color.WhiteSmoke
        CustomerID_Txt.BackColor = Color.WhiteSmoke
        OrderNo_Txt.BackColor = Color.WhiteSmoke
        Tax_Txt.BackColor = Color.WhiteSmoke
        TransDesc_Lbl.BackColor = Color.Transparent

        ' The grid gets the same neutral look as the header fields, and further down it is also
        ' made read-only.
        NoNewRow(DG_Entry)
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.RowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver

        Cancel_Btm.Enabled = False
        New_Btm.Enabled = True
        Main_Frm.New_Tsm.Enabled = True
        Save_Btm.Enabled = False
        Edit_Btm.Enabled = True
        Copy_Btm.Enabled = True
        Delete_Btm.Enabled = True

        Job_Txt.ReadOnly = True
        Job_Txt.BackColor = Color.WhiteSmoke
        Salesperson_Txt.ReadOnly = True
        Salesperson_Txt.BackColor = Color.WhiteSmoke
        PaymentTerms_Txt.ReadOnly = True
        PaymentTerms_Txt.BackColor = Color.WhiteSmoke
        DueDate_Dtp.BackColor = Color.WhiteSmoke
        Job_Lbl.BackColor = Color.Transparent
        Job_Lbl.ForeColor = Color.Black
        Salesperson_Lbl.BackColor = Color.Transparent
        Salesperson_Lbl.ForeColor = Color.Black
        PaymentTerms_Lbl.BackColor = Color.Transparent
        PaymentTerms_Lbl.ForeColor = Color.Black
        DueDate_Lbl.BackColor = Color.Transparent
        DueDate_Lbl.ForeColor = Color.Black

        DG_Entry.ReadOnly = True
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke

        Save_Btm.Enabled = False

        ' Column headers are reset to a regular 8.25-point font with black text on the neutral
        ' background.
        Dim LblFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        Dim ColumnTxt As DataGridViewColumn
        For Each ColumnTxt In DG_Entry.Columns
            ColumnTxt.HeaderCell.Style.BackColor = Color.WhiteSmoke
            ColumnTxt.HeaderCell.Style.ForeColor = Color.Black
            ColumnTxt.HeaderCell.Style.Font = LblFont
        Next
        ' Each cell's own Style is overwritten because a colour set on a single cell takes
        ' precedence over the grid-wide default styles set above; a grid of 3 columns by 4 rows
        ' resets 12 cells here.
        For colNum = 0 To DG_Entry.ColumnCount - 1
            For rowNum = 0 To DG_Entry.RowCount - 1
                DG_Entry(colNum, rowNum).Style.BackColor = Color.WhiteSmoke
            Next
        Next
        ' Selection is cleared only when a current cell exists, so an empty grid is left alone.
        If DG_Entry.CurrentCell IsNot Nothing Then DG_Entry.ClearSelection()

        ' The number box and navigation controls are re-enabled last, and focus lands in the
        ' number box ready for the next lookup.
        TransNo_Txt.ReadOnly = False
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        TransNo_Txt.Focus()
        TaxOverride_Chx.Enabled = False

        Status_Lbl.Text = "Open"

        ' An empty created-date label marks the first save of this order, so the creation stamp
        ' and Username are written once; later saves only refresh the last-updated stamp.
        If DateCreated_Lbl.Text = "" Then
            DateCreated_Lbl.Text = Today & " " & TimeOfDay
            CreatedBy_Lbl.Text = Username
        Else
            LastUpdated_Lbl.Text = Today & " " & TimeOfDay
        End If

    End Sub

#End Region

#Region "Delete Done"

    ''' <summary>
    ''' Resets the form after an order is deleted: every field, customer detail, total and grid row
    ''' is cleared, and Edit, Copy, Delete, Validate and Cancel are disabled because no order is
    ''' shown.
    ''' </summary>
    Public Sub DeleteDone()

        On Error Resume Next

        Focus_Txt.Focus()

        EditMode = False

        Order_Pnl.BackColor = Color.WhiteSmoke

        TransNo_Txt.ReadOnly = False
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        FindAccount_Btm.Enabled = False
        FindCustomer_Btm.Enabled = False
        New_Btm.Enabled = True
        Main_Frm.New_Tsm.Enabled = True
        Save_Btm.Enabled = False
        Edit_Btm.Enabled = False
        Copy_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Validate_Btm.Enabled = False
        Cancel_Btm.Enabled = False

        FiscalYear_Cbx.Enabled = True
        TransNo_Txt.Enabled = True
        TransDate_Dtp.Enabled = False
        TransDesc_Txt.ReadOnly = True
        OrderDate_Dtp.Enabled = False
        OrderNo_Txt.ReadOnly = True
        CustomerID_Txt.ReadOnly = True
        Customer_Cbx.Enabled = False
        SalesAcc_Cbx.Enabled = False
        Tax_Txt.ReadOnly = True
        TaxOverride_Chx.Enabled = False
        Job_Txt.ReadOnly = True
        Salesperson_Txt.ReadOnly = True
        PaymentTerms_Txt.ReadOnly = True
        DueDate_Dtp.Enabled = False

        ' The tax override is unticked and the fiscal year box is set back to the shared
        ' FiscalYear value.
        TaxOverride_Chx.Checked = False
        FiscalYear_Cbx.Text = FiscalYear

        TransDate_Dtp.Text = ""
        TransDesc_Txt.Text = ""
        OrderDate_Dtp.Text = ""
        OrderNo_Txt.Text = ""
        CustomerID_Txt.Text = ""
        Customer_Cbx.Text = ""
        SalesAcc_Cbx.SelectedItem = Nothing
        Job_Txt.Text = ""
        Salesperson_Txt.Text = ""
        PaymentTerms_Txt.Text = ""
        ' Unlike the other date pickers, which are blanked, the due date defaults to today.
        DueDate_Dtp.Value = Today

        CustomerName_Lbl.Text = ""
        CustomerStreetNo_Lbl.Text = ""
        CustomerCity_Lbl.Text = ""
        CustomerZipCode_Lbl.Text = ""
        CustomerPhoneNo_Lbl.Text = ""

        Subtotal_Lbl.Text = ""
        Tax_Txt.Text = ""
        Total_Lbl.Text = ""

        Job_Txt.BackColor = Color.WhiteSmoke
        Salesperson_Txt.BackColor = Color.WhiteSmoke
        PaymentTerms_Txt.BackColor = Color.WhiteSmoke
        DueDate_Dtp.BackColor = Color.WhiteSmoke
        Job_Lbl.BackColor = Color.Transparent
        Job_Lbl.ForeColor = Color.Black
        Salesperson_Lbl.BackColor = Color.Transparent
        Salesperson_Lbl.ForeColor = Color.Black
        PaymentTerms_Lbl.BackColor = Color.Transparent
        PaymentTerms_Lbl.ForeColor = Color.Black
        DueDate_Lbl.BackColor = Color.Transparent
        DueDate_Lbl.ForeColor = Color.Black
        OrderNo_Lbl.BackColor = Color.Transparent
        OrderNo_Lbl.ForeColor = Color.Black
        CustomerID_Lbl.BackColor = Color.Transparent
        CustomerID_Lbl.ForeColor = Color.Black
        FiscalYear_Cbx.BackColor = Color.White
        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        OrderDate_Dtp.BackColor = Color.WhiteSmoke
        OrderNo_Txt.BackColor = Color.WhiteSmoke
        CustomerID_Txt.BackColor = Color.WhiteSmoke
        Customer_Cbx.BackColor = Color.WhiteSmoke
        SalesAcc_Cbx.BackColor = Color.WhiteSmoke
        Tax_Txt.BackColor = Color.WhiteSmoke

        ' Label fonts go back to regular weight.
        Dim LblFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        TransDesc_Lbl.Font = LblFont
        CustomerID_Lbl.Font = LblFont
        Tax_Lbl.Font = LblFont
        Job_Lbl.Font = LblFont
        Salesperson_Lbl.Font = LblFont
        PaymentTerms_Lbl.Font = LblFont
        DueDate_Lbl.Font = LblFont

        Dim ColumnTxt As DataGridViewColumn

        Dim ColumnHeaderFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)


        NoNewRow(DG_Entry)
        ' CancelEdit runs before Rows.Clear, so a cell still being typed in is discarded rather
        ' than committed into a row that is about to be removed.
        DG_Entry.CancelEdit()
        DG_Entry.ClearSelection()
        DG_Entry.Rows.Clear()
        DG_Entry.ReadOnly = True
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver

        For Each ColumnTxt In DG_Entry.Columns
            ColumnTxt.HeaderCell.Style.BackColor = Color.WhiteSmoke
            ColumnTxt.HeaderCell.Style.ForeColor = Color.Black
            ColumnTxt.HeaderCell.Style.Font = ColumnHeaderFont
        Next

        Reset()

        ' The number box is emptied here, whereas CancelDone keeps it and uses it to reload an
        ' order.
        TransNo_Txt.Text = ""
        TransNo_Txt.Focus()
        ' EditMode and the fiscal year box are set again after Reset, so the form ends out of edit
        ' mode whatever Reset changed.
        EditMode = False
        FiscalYear_Cbx.Enabled = True

    End Sub

#End Region

#Region "Cancel Transaction"

    ''' <summary>
    ''' Applies the same clearing as DeleteDone, posts a cancel message, and then reloads the stored
    ''' order when a transaction number is still shown.
    ''' </summary>
    Public Sub CancelDone()

        On Error Resume Next

        Focus_Txt.Focus()

        EditMode = False

        Order_Pnl.BackColor = Color.WhiteSmoke

        TransNo_Txt.ReadOnly = False
        TransNavigation_Pnl.Enabled = True
        FindTrans_Btm.Enabled = True
        FindAccount_Btm.Enabled = False
        FindCustomer_Btm.Enabled = False
        New_Btm.Enabled = True
        Main_Frm.New_Tsm.Enabled = True
        Save_Btm.Enabled = False
        Edit_Btm.Enabled = False
        Copy_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Validate_Btm.Enabled = False
        Cancel_Btm.Enabled = False

        FiscalYear_Cbx.Enabled = True
        TransNo_Txt.Enabled = True
        TransDate_Dtp.Enabled = False
        TransDesc_Txt.ReadOnly = True
        OrderDate_Dtp.Enabled = False
        OrderNo_Txt.ReadOnly = True
        CustomerID_Txt.ReadOnly = True
        Customer_Cbx.Enabled = False
        SalesAcc_Cbx.Enabled = False
        Tax_Txt.ReadOnly = True
        TaxOverride_Chx.Enabled = False
        Job_Txt.ReadOnly = True
        Salesperson_Txt.ReadOnly = True
        PaymentTerms_Txt.ReadOnly = True
        DueDate_Dtp.Enabled = False

        TaxOverride_Chx.Checked = False
        FiscalYear_Cbx.Text = FiscalYear

        TransDate_Dtp.Text = ""
        TransDesc_Txt.Text = ""
        OrderDate_Dtp.Text = ""
        OrderNo_Txt.Text = ""
        CustomerID_Txt.Text = ""
        Customer_Cbx.Text = ""
        SalesAcc_Cbx.SelectedItem = Nothing
        Job_Txt.Text = ""
        Salesperson_Txt.Text = ""
        PaymentTerms_Txt.Text = ""
        DueDate_Dtp.Value = Today

        CustomerName_Lbl.Text = ""
        CustomerStreetNo_Lbl.Text = ""
        CustomerCity_Lbl.Text = ""
        CustomerZipCode_Lbl.Text = ""
        CustomerPhoneNo_Lbl.Text = ""

        Subtotal_Lbl.Text = ""
        Tax_Txt.Text = ""
        Total_Lbl.Text = ""

        Job_Txt.BackColor = Color.WhiteSmoke
        Salesperson_Txt.BackColor = Color.WhiteSmoke
        PaymentTerms_Txt.BackColor = Color.WhiteSmoke
        DueDate_Dtp.BackColor = Color.WhiteSmoke
        Job_Lbl.BackColor = Color.Transparent
        Job_Lbl.ForeColor = Color.Black
        Salesperson_Lbl.BackColor = Color.Transparent
        Salesperson_Lbl.ForeColor = Color.Black
        PaymentTerms_Lbl.BackColor = Color.Transparent
        PaymentTerms_Lbl.ForeColor = Color.Black
        DueDate_Lbl.BackColor = Color.Transparent
        DueDate_Lbl.ForeColor = Color.Black
        OrderNo_Lbl.BackColor = Color.Transparent
        OrderNo_Lbl.ForeColor = Color.Black
        CustomerID_Lbl.BackColor = Color.Transparent
        CustomerID_Lbl.ForeColor = Color.Black
        FiscalYear_Cbx.BackColor = Color.White
        TransDesc_Txt.BackColor = Color.WhiteSmoke
        TransDate_Dtp.BackColor = Color.WhiteSmoke
        OrderDate_Dtp.BackColor = Color.WhiteSmoke
        OrderNo_Txt.BackColor = Color.WhiteSmoke
        CustomerID_Txt.BackColor = Color.WhiteSmoke
        Customer_Cbx.BackColor = Color.WhiteSmoke
        SalesAcc_Cbx.BackColor = Color.WhiteSmoke
        Tax_Txt.BackColor = Color.WhiteSmoke

        Dim LblFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        TransDesc_Lbl.Font = LblFont
        CustomerID_Lbl.Font = LblFont
        Tax_Lbl.Font = LblFont
        Job_Lbl.Font = LblFont
        Salesperson_Lbl.Font = LblFont
        PaymentTerms_Lbl.Font = LblFont
        DueDate_Lbl.Font = LblFont

        Dim ColumnTxt As DataGridViewColumn

        Dim ColumnHeaderFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)


        NoNewRow(DG_Entry)
        DG_Entry.CancelEdit()
        DG_Entry.ClearSelection()
        DG_Entry.Rows.Clear()
        DG_Entry.ReadOnly = True
        DG_Entry.BackgroundColor = Color.WhiteSmoke
        DG_Entry.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.WhiteSmoke
        DG_Entry.GridColor = Color.Silver

        For Each ColumnTxt In DG_Entry.Columns
            ColumnTxt.HeaderCell.Style.BackColor = Color.WhiteSmoke
            ColumnTxt.HeaderCell.Style.ForeColor = Color.Black
            ColumnTxt.HeaderCell.Style.Font = ColumnHeaderFont
        Next

        ' The message appears in the main form's status bar and InfoTimer is started along with
        ' it.
        NewInfo = "Transaction is cancelled!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True

        TransNo_Txt.Focus()
        ' EditMode was already set False at the start, so in practice this test depends only on
        ' TransNo_Txt, which this routine never clears. When it holds text, the box is refilled
        ' from TransNo and FindEntry repopulates the blanked form; when it is empty, the form
        ' stays blank.
        If TransNo_Txt.Text <> "" And EditMode = False Then
            TransNo_Txt.Text = TransNo
            FindEntry()
        End If
        ' EditMode and the fiscal year box are set again after FindEntry, so the routine always
        ' ends in browse state.
        EditMode = False
        FiscalYear_Cbx.Enabled = True

    End Sub

#End Region

#Region "TransNavigation"

    ''' <summary>
    ''' Loads every transaction for the current FiscalYear and TransType, ordered by Trans_No, and
    ''' from that list sets the first, last, current, next and previous numbers used for navigation.
    ''' </summary>
    Public Sub TransNavigation()

        On Error Resume Next

        Dim cnADODB As New ADODB.Connection
        Dim cnADOLOOKUP As New ADODB.Connection
        Dim rsADODB As New ADODB.Recordset
        Dim rsADOLO As New ADODB.Recordset
        Dim cmdADODB As New ADODB.Command

        Dim SQLInfo As New String("")
        ' The two ? placeholders are positional, so the parameters below must be appended in this
        ' same order: fiscal year first, then type.
        SQLInfo = "select * from Transactions where Transactions.Fiscal_Year=?" _
        & " and Transactions.Type=? order by Transactions.Trans_No"
        With cnADODB
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            .Open()
        End With
        With cmdADODB
            .ActiveConnection = cnADODB
            .CommandText = SQLInfo
            ' Both values are sent as Unicode text parameters of up to 255 characters.
            .Parameters.Append(.CreateParameter("Fiscal_Year", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, FiscalYear))
            .Parameters.Append(.CreateParameter("Type", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, TransType))
        End With
        With rsADODB
            ' A static cursor is used so that RecordCount returns the real row count and the
            ' recordset can move backwards with MovePrevious and MoveLast.
            .Open(cmdADODB, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' When no transactions exist for this fiscal year and type, the sub ends here and
            ' First, Last, Next and Previous are cleared.
            If .RecordCount <= 0 Then
                FirstTrans = 0
                LastTrans = 0
                NextTrans = 0
                PreviousTrans = 0
                .Close()
                cnADODB.Close()
                Exit Sub
            Else
                ' Because the query sorts by Trans_No, the last record gives LastTrans and the
                ' first gives FirstTrans.
                .MoveLast()
                LastTrans = .Fields.Item("Trans_No").Value
                .MoveFirst()
                FirstTrans = .Fields.Item("Trans_No").Value

                ' When a number is shown, the list is scanned twice: the first pass sets
                ' NextTrans, the second sets the final PreviousTrans. If no record matches the
                ' text, CurrTrans, NextTrans and PreviousTrans keep whatever values they had
                ' before.
                If TransNo_Txt.Text <> "" Then

                    ' With records numbered 10, 20, 30, 40, 50 and 30 shown, a match at I = 2
                    ' moves on to 40, so NextTrans is 40. When the match is the last record,
                    ' NextTrans stays equal to LastTrans.
                    For I = 0 To .RecordCount - 1
                        If .Fields.Item("Trans_No").Value = TransNo_Txt.Text Then
                            CurrTrans = .Fields.Item("Trans_No").Value

                            If I < .RecordCount - 1 Then
                                .MoveNext()
                                NextTrans = .Fields.Item("Trans_No").Value
                                Exit For
                            Else
                                NextTrans = LastTrans
                                If I > 1 Then
                                    .MovePrevious()
                                    .MovePrevious()
                                    PreviousTrans = .Fields.Item("Trans_No").Value
                                Else
                                    If I > 0 Then
                                        .MovePrevious()
                                        PreviousTrans = .Fields.Item("Trans_No").Value
                                    Else
                                        PreviousTrans = FirstTrans
                                    End If
                                End If
                            End If
                        End If
                        ' The cursor advances after every record that does not end the loop,
                        ' including the last-record branch above.
                        .MoveNext()
                    Next

100:                .MoveFirst()

                    ' This second pass starts again from the first record. For 30 in the example
                    ' it steps back to 20, so PreviousTrans is 20; for 50 it becomes 40, replacing
                    ' whatever the first pass stored; for 10, the first record, PreviousTrans is
                    ' FirstTrans.
                    For I = 0 To .RecordCount - 1
                        If .Fields.Item("Trans_No").Value = TransNo_Txt.Text Then
                            CurrTrans = .Fields.Item("Trans_No").Value

                            If I <> 0 Then
                                .MovePrevious()
                                PreviousTrans = .Fields.Item("Trans_No").Value
                                Exit For
                            Else
                                PreviousTrans = FirstTrans
                            End If
                        End If
                        .MoveNext()
                    Next
                Else
                    ' With no number shown, Curr and Next both point to the first transaction and
                    ' Previous to the last; for records 10 to 50 that gives 10, 10 and 50.
                    CurrTrans = FirstTrans
                    NextTrans = FirstTrans
                    PreviousTrans = LastTrans
                End If
200:
            End If
        End With
        ' The early-exit path above closes its recordset and connection itself; this is the close
        ' for the normal path.
        rsADODB.Close()
        cnADODB.Close()

    End Sub

#End Region

#Region "Date GotFocus"

    ''' <summary>
    ''' Shared GotFocus handler for the three date pickers; the sender's Name selects which label
    ''' gets the bold, white-on-highlight style.
    ''' </summary>
    Private Sub Date_Dtp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrderDate_Dtp.GotFocus, DueDate_Dtp.GotFocus, TransDate_Dtp.GotFocus

        On Error Resume Next

        Dim LblFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        Dim C As Control
        C = CType(sender, Control)

        Select Case C.Name

            Case Is = "TransDate_Dtp"
                TransDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                TransDate_Lbl.Font = LblFont
                TransDate_Lbl.ForeColor = Color.White

            Case Is = "OrderDate_Dtp"
                OrderDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                OrderDate_Lbl.Font = LblFont
                OrderDate_Lbl.ForeColor = Color.White

            Case Is = "DueDate_Dtp"
                DueDate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                DueDate_Lbl.Font = LblFont
                DueDate_Lbl.ForeColor = Color.White

        End Select
        ' When FromAccSelection is True, focus moves straight on to the grid, and the date label
        ' keeps its highlight.
        If FromAccSelection = True Then DG_Entry.Focus()

    End Sub

#End Region

#Region "TransDesc"

    ''' <summary>
    ''' Highlights the description label with a bold font and the same highlight colour used for the
    ''' date labels; the LostFocus handler below undoes both.
    ''' </summary>
    Private Sub TransDesc_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        Dim LblFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        TransDesc_Lbl.Font = LblFont
        TransDesc_Lbl.BackColor = Color.FromArgb(242, 180, 9)

    End Sub

    Private Sub TransDesc_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        Dim LblFont As New Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

        TransDesc_Lbl.Font = LblFont
        TransDesc_Lbl.BackColor = Color.Transparent

    End Sub

#End Region

#Region "Plug Difference"

    ''' <summary>
    ''' Sums the amounts in column 2 by side, treating any row whose column 0 is not "Dr" as a
    ''' credit. If debits and credits differ, every zero-amount row is given the balancing figure:
    ''' with Dr 100, Cr 60 and an empty Cr row, DrSum is 100, CrSum is 60, and the empty row
    ''' receives 40.
    ''' </summary>
    Private Sub PLugDiff_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        Dim DrTotal As Decimal
        Dim DrSum As Decimal
        Dim CrSum As Decimal

        For I = 0 To DG_Entry.RowCount - 1
            If DG_Entry.Item(0, I).Value = "Dr" Then
                DrTotal += DG_Entry.Item(2, I).Value
                DrSum += DG_Entry.Item(2, I).Value
            Else
                DrTotal -= DG_Entry.Item(2, I).Value
                CrSum += DG_Entry.Item(2, I).Value
            End If
        Next

        If DrTotal <> 0 Then
            For I = 0 To DG_Entry.RowCount - 1
                If DG_Entry.Item(0, I).Value = "Dr" And DG_Entry.Item(2, I).Value = 0 Then
                    ' A zero Dr row gets CrSum minus DrSum, which is negative when debits already
                    ' exceed credits; with the sums above it would receive -40.
                    DG_Entry.Item(2, I).Value = CrSum - DrSum
                Else
                    If DG_Entry.Item(0, I).Value = "Cr" And DG_Entry.Item(2, I).Value = 0 Then
                        DG_Entry.Item(2, I).Value = DrSum - CrSum
                    End If
                End If
            Next
        End If

    End Sub

#End Region

#Region "Cleargrid"

    ''' <summary>
    ''' Removes every grid row, then posts "Grid Cleared" and copies the status text into InfoAll.
    ''' </summary>
    Private Sub ClearGrid_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        DG_Entry.Rows.Clear()
        NewInfo = "Grid Cleared"
        Main_Frm.InfoTimer.Enabled = True
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text

    End Sub

#End Region

#Region "Delete Row"

    Private Sub DeleteRow_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error Resume Next

        ' Only rows with an index below RowCount - 1 can be removed, so the last grid row is never
        ' deleted this way; with 4 rows, choosing index 3 does nothing.
        If DG_Entry.CurrentRow.Index < DG_Entry.RowCount - 1 Then
            If DG_Entry.CurrentRow Is Nothing = False Then
                ' Any pending edit in the current row is cancelled before that row is removed.
                DG_Entry.CancelEdit()
                DG_Entry.Rows.RemoveAt(DG_Entry.CurrentRow.Index)
                NewInfo = "Row Deleted"
                Main_Frm.InfoTimer.Enabled = True
                Main_Frm.ToolStripStatusLabel.Text = NewInfo
                InfoAll = Main_Frm.ToolStripStatusLabel.Text
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Clicking the link hides the main form's status label.
    ''' </summary>
    Private Sub Close_Lbl_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        On Error Resume Next

        Main_Frm.ToolStripStatusLabel.Visible = False

    End Sub


#End Region

End Class
