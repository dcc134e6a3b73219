' Reconfigures the report grid and its filter lists when the user switches between orders,
' invoices and receipts, and reruns the report when sort or filter controls change. Every refresh
' is guarded by the shared AutoRefresh and FormLoaded flags, so Run is called only when both are
' True. Sort state lives in Sort_Btm itself: its Text holds the sort caption picked from the
' drop-down menu items and its ToolTipText holds the direction. Each handler uses On Error Resume
' Next, so a failing statement is skipped and the rest of the handler still runs.
Partial Public Class InvoicingCollection_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the grid between three fixed column layouts chosen by the exact text of Type_Cbx.
    ''' Any other text leaves the columns and lists unchanged but still reaches the refresh check at
    ''' the end.
    ''' </summary>
    Private Sub Type_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Type_Cbx.SelectedIndexChanged
        On Error Resume Next

        If Type_Cbx.Text = "Orders" Then
            ' Columns are cleared and the data source unbound before the new columns are added, so
            ' the previous type's rows never meet the new layout. The order of the Add calls is
            ' the left-to-right column order.
            DG_Report.Columns.Clear()
            DG_Report.DataSource = Nothing
            DG_Report.Columns.Add(TransDate)
            DG_Report.Columns.Add(SO_ID)
            DG_Report.Columns.Add(OrderDate)
            DG_Report.Columns.Add(So_No)
            DG_Report.Columns.Add(Customer)
            DG_Report.Columns.Add(StatusCol)
            DG_Report.Columns.Add(SI_ID)
            DG_Report.Columns.Add(InvoiceDate)
            DG_Report.Columns.Add(SI_No)

            DG_Report.Columns.Add(Total)

            ' Each status list starts with an empty item, followed by the statuses of this
            ' transaction type. The list is rebuilt on every switch.
            Status_Cbx.Items.Clear()

            Status_Cbx.Items.Add("")
            Status_Cbx.Items.Add("Open")
            Status_Cbx.Items.Add("Invoiced")


            WildCard_Cbx.Items.Clear()

            WildCard_Cbx.Items.Add("")
            WildCard_Cbx.Items.Add("Order ID")
            WildCard_Cbx.Items.Add("Order No.")
            WildCard_Cbx.Items.Add("Customer")
            WildCard_Cbx.Items.Add("Trans. Description")
            WildCard_Cbx.Items.Add("Status")
            WildCard_Cbx.Items.Add("Total")


            ' Orders and invoices can be filtered by job and salesperson, so both boxes are
            ' re-enabled and refilled here, undoing what the receipt branch does to them.
            Job_Cbx.Enabled = True
            Populate_Job()
            Salesperson_Cbx.Enabled = True
            Populate_salesperson()

        ElseIf Type_Cbx.Text = "Invoices" Then
            DG_Report.Columns.Clear()
            DG_Report.DataSource = Nothing

            DG_Report.Columns.Add(InvoiceDateSI)
            DG_Report.Columns.Add(Invoice_IDSI)
            DG_Report.Columns.Add(Invoice_NoSI)
            DG_Report.Columns.Add(CustomerSI)
            DG_Report.Columns.Add(DueDate)
            DG_Report.Columns.Add(StatusColSI)
            DG_Report.Columns.Add(ReceiptID)
            DG_Report.Columns.Add(ReceiptDate)
            DG_Report.Columns.Add(TotalSI)
            DG_Report.Columns.Add(Receipt)
            DG_Report.Columns.Add(BalanceCol)
            Status_Cbx.Items.Clear()

            Status_Cbx.Items.Add("")
            Status_Cbx.Items.Add("Outstanding")
            Status_Cbx.Items.Add("Overdue")
            Status_Cbx.Items.Add("Partially Paid")
            Status_Cbx.Items.Add("Paid")

            WildCard_Cbx.Items.Clear()

            WildCard_Cbx.Items.Add("")
            WildCard_Cbx.Items.Add("Invoice ID")
            WildCard_Cbx.Items.Add("Invoice No.")
            WildCard_Cbx.Items.Add("Customer")
            WildCard_Cbx.Items.Add("Trans. Description")
            WildCard_Cbx.Items.Add("Status")
            WildCard_Cbx.Items.Add("Total")

            Job_Cbx.Enabled = True
            Populate_Job()
            Salesperson_Cbx.Enabled = True
            Populate_salesperson()
        ElseIf Type_Cbx.Text = "Receipts" Then

            DG_Report.Columns.Clear()
            DG_Report.DataSource = Nothing
            DG_Report.Columns.Add(ReceiptDateRC)
            DG_Report.Columns.Add(Receipt_ID)
            DG_Report.Columns.Add(ReceiptNo)
            DG_Report.Columns.Add(CustomerRC)
            DG_Report.Columns.Add(ReceiptType)
            DG_Report.Columns.Add(StatusColRC)
            DG_Report.Columns.Add(Received)
            DG_Report.Columns.Add(Invoice_IDRC)
            DG_Report.Columns.Add(Invoice_NoRC)
            DG_Report.Columns.Add(InvoiceDateRC)
            DG_Report.Columns.Add(Applied)
            DG_Report.Columns.Add(Unapplied)
            Status_Cbx.Items.Clear()

            Status_Cbx.Items.Add("")
            Status_Cbx.Items.Add("Unapplied")
            Status_Cbx.Items.Add("Partially Applied")
            Status_Cbx.Items.Add("Applied")


            WildCard_Cbx.Items.Clear()

            WildCard_Cbx.Items.Add("")
            WildCard_Cbx.Items.Add("Receipt ID")
            WildCard_Cbx.Items.Add("Receipt No.")
            WildCard_Cbx.Items.Add("Customer")
            WildCard_Cbx.Items.Add("Trans. Description")
            WildCard_Cbx.Items.Add("Status")
            WildCard_Cbx.Items.Add("Total")

            ' Receipts get no job or salesperson filter here: both boxes are emptied and disabled.
            Job_Cbx.Items.Clear()
            Job_Cbx.Enabled = False
            Salesperson_Cbx.Items.Clear()
            Salesperson_Cbx.Enabled = False


        End If

        ' Refreshes with the new layout only when both flags are True; otherwise the grid keeps
        ' the columns just added with no data bound.
        If AutoRefresh = True And FormLoaded = True Then
            Run()
        End If
    End Sub

    ''' <summary>
    ''' Menu items only copy their caption into Sort_Btm.Text. The refresh happens in
    ''' Sort_Btm_TextChanged, which fires only when the caption differs from the current one, so
    ''' picking the current sort again does nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        On Error Resume Next
        Sort_Btm.Text = ToolStripMenuItem2.Text
    End Sub

    ''' <summary>
    ''' Clicking the button part flips the direction stored in ToolTipText. Any value other than
    ''' "Asc", including an empty tooltip, becomes "Asc".
    ''' </summary>
    Private Sub Sort_Btm_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sort_Btm.ButtonClick
        On Error Resume Next

        If Sort_Btm.ToolTipText = "Asc" Then
            Sort_Btm.ToolTipText = "Desc"
        Else
            Sort_Btm.ToolTipText = "Asc"
        End If
        If AutoRefresh = True And FormLoaded = True Then
            Run()
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        On Error Resume Next
        Sort_Btm.Text = ToolStripMenuItem1.Text
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        On Error Resume Next
        Sort_Btm.Text = ToolStripMenuItem3.Text

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        On Error Resume Next
        Sort_Btm.Text = ToolStripMenuItem5.Text
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        On Error Resume Next
        Sort_Btm.Text = ToolStripMenuItem6.Text
    End Sub

    ''' <summary>
    ''' Single place where a new sort caption from any of the five menu items triggers a refresh.
    ''' </summary>
    Private Sub Sort_Btm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sort_Btm.TextChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes only when the box text ends up empty. Clearing the customer reruns the report at
    ''' once, while typing a name does not.
    ''' </summary>
    Private Sub Customer_Cbx_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Customer_Cbx.TextChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            If Customer_Cbx.Text = "" Or Nothing Then
                Run()
            End If
        End If
    End Sub

    Private Sub Job_Cbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Job_Cbx.TextChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            ' Same empty-text rule as the customer box.
            If Job_Cbx.Text = "" Or Nothing Then
                Run()
            End If
        End If
    End Sub

    Private Sub Salesperson_Cbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salesperson_Cbx.TextChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            If Salesperson_Cbx.Text = "" Or Nothing Then
                Run()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Job has a second trigger: leaving the box refreshes with whatever text it holds, empty or
    ''' not.
    ''' </summary>
    Private Sub Job_Cbx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Job_Cbx.LostFocus
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then Run()
    End Sub


    ''' <summary>
    ''' Copies the panel's size to the grid each time the panel resizes, so the grid keeps filling
    ''' it.
    ''' </summary>
    Private Sub Grid_Pnl_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid_Pnl.SizeChanged
        On Error Resume Next
        DG_Report.Size = Grid_Pnl.Size
    End Sub

    ''' <summary>
    ''' Picking any status, including the empty entry, reruns the report when auto-refresh is on and
    ''' the form is loaded.
    ''' </summary>
    Private Sub Status_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status_Cbx.SelectedIndexChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
        End If
    End Sub

    Private Sub InvoicingCollection_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
End Class
