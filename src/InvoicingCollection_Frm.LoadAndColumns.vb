' Sets up the invoicing collection form when it first loads. It sizes the form and its panels to
' fill the host, then reads the saved auto-refresh choice and shows it on the toggle button. Next
' it picks the first report type, sets the start date from the fiscal-year setting, and fills the
' customer, job and salesperson lists. It then sets the name, header, width, format and sort mode
' of every grid column, in groups with no suffix, an SI suffix and an RC suffix. FormLoaded
' becomes True only after all of these steps succeed.
Option Strict Off
Partial Public Class InvoicingCollection_Frm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every step is inside one Try block. An exception at any step skips the rest, including
    ''' setting FormLoaded to True, and is shown in an error box captioned with the form's Text.
    ''' </summary>
    Private Sub InvoicingCollection_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The sizes below are taken from the form's Width and Height as they stand after
            ' docking.
            Dock = DockStyle.Fill
            ' Main_Frm's caption box shows this form's title, and Close All is enabled now that a
            ' form is open.
            Main_Frm.FormTxt.Text = Text
            Main_Frm.CloseAllToolStripMenuItem.Enabled = True
            Main_Pnl.Width = Width
            Main_Pnl.Height = Height
            ' Worked sizes: a 1000 by 700 form gives a 960 by 585 Grid_Pnl, which is 40 pixels
            ' narrower and 40 + 75 pixels shorter. The grid is then 957 by 582.
            Grid_Pnl.Width = Main_Pnl.Width - 40
            Grid_Pnl.Height = Main_Pnl.Height - 40 - 75

            ' The 3-pixel inset keeps the grid's edges inside the panel.
            DG_Report.Width = Grid_Pnl.Width - 3
            DG_Report.Height = Grid_Pnl.Height - 3

            ' Auto Refresh Button

            Settings.GetSettings()
            ' Settings.GetSettings runs first so that Settings.AutoRefresh holds the stored value
            ' when it is copied.
            AutoRefresh = Settings.AutoRefresh

            ' The tooltip names the action a click would take. A checked button offers to turn
            ' refresh off, and an unchecked one offers to turn it on.
            If AutoRefresh = True Then
                AutoRefresh_Btm.Checked = True
                AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh Off"
            Else
                AutoRefresh_Btm.Checked = False
                AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh On"
            End If


            ' Selecting index 0 picks the first report type. A change of index can raise the combo
            ' box's SelectedIndexChanged event before the rest of Load has run.
            Type_Cbx.SelectedIndex = 0
            Type_Cbx.Focus()



            ' The sort button caption starts as "Trans Date".
            Sort_Btm.Text = "Trans Date"

            Dim InvDB As New ADODB.Connection
            Dim RptDB As New ADODB.Connection
            Dim InvRS As New ADODB.Recordset
            Dim RptRS As New ADODB.Recordset

            ' With FYSet, the start date is the first day of the current fiscal year. Otherwise it
            ' is today.
            If InitialSettings.FYSet Then
                FromDate = InitialSettings.FirstDayinCurrFY
            Else
                FromDate = Today
            End If

            ' Under Option Strict Off, the Date is turned into text in the current culture, and
            ' the picker parses that text back.
            FromDate_Dtp.Text = FromDate

            ' The three lookup lists are filled after the start date is set.
            Populate_Customers()
            Populate_Job()
            Populate_salesperson()


            ' After the lists are filled, the toggle's state and tooltip are set again from
            ' AutoRefresh, using the same mapping as above.
            If AutoRefresh = False Then
                AutoRefresh_Btm.Checked = False
                AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh On"
            Else
                AutoRefresh_Btm.Checked = True
                AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh Off"
            End If

            ' Users cannot drag row heights. In each column block, Name is the key for lookups by
            ' name, and NotSortable means clicking a header does not reorder rows.
            DG_Report.AllowUserToResizeRows = False
            TransDate.Name = "TransDate"
            TransDate.HeaderText = "Trans. Date"
            TransDate.Width = 75
            TransDate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Format "d" shows dates in the current culture's short date pattern.
            TransDate.DefaultCellStyle.Format = "d"
            TransDate.SortMode = DataGridViewColumnSortMode.NotSortable


            OrderDate.Name = "OrderDate"
            OrderDate.HeaderText = "Order Date"
            OrderDate.Width = 75
            OrderDate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            OrderDate.DefaultCellStyle.Format = "d"
            OrderDate.SortMode = DataGridViewColumnSortMode.NotSortable


            ' ID and number columns are 100 pixels wide, dates 75, customers 150, and money 125.
            SO_ID.Name = "SO_ID"
            SO_ID.HeaderText = "Order ID"
            SO_ID.Width = 100
            SO_ID.SortMode = DataGridViewColumnSortMode.NotSortable

            ' The Name string "SO_NO", not the field name So_No, is the key that lookups by name
            ' must use.
            So_No.Name = "SO_NO"
            So_No.HeaderText = "Order No."
            So_No.Width = 100
            So_No.SortMode = DataGridViewColumnSortMode.NotSortable


            InvoiceDate.Name = "InvoiceDate"
            InvoiceDate.HeaderText = "Invoice Date"
            InvoiceDate.SortMode = DataGridViewColumnSortMode.NotSortable
            InvoiceDate.Width = 75
            InvoiceDate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            InvoiceDate.DefaultCellStyle.Format = "d"

            SI_ID.Name = "SI_ID"
            SI_ID.HeaderText = "Invoice ID"
            SI_ID.Width = 100
            SI_ID.SortMode = DataGridViewColumnSortMode.NotSortable


            SI_No.Name = "SI_NO"
            SI_No.HeaderText = "Invoice #"
            SI_No.Width = 100
            SI_No.SortMode = DataGridViewColumnSortMode.NotSortable

            Customer.Name = "Customer"
            Customer.HeaderText = "Customer"
            Customer.Width = 150
            Customer.SortMode = DataGridViewColumnSortMode.NotSortable

            StatusCol.Name = "Status"
            StatusCol.HeaderText = "Status"
            StatusCol.Width = 75
            StatusCol.SortMode = DataGridViewColumnSortMode.NotSortable

            ' "C2" shows currency with two decimals in the current culture, so 1234.5 appears as
            ' $1,234.50 under US settings. The header is right-aligned to sit over the numbers.
            Total.Name = "Total"
            Total.HeaderText = "Total Orders"
            Total.Width = 125
            Total.DefaultCellStyle.Format = "C2"
            Total.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Total.SortMode = DataGridViewColumnSortMode.NotSortable

            ' The SI-suffixed columns repeat the date, ID, number, customer, status and total
            ' layout for the invoice view.
            TransDateSI.Name = "TransDateSI"
            TransDateSI.HeaderText = "Trans. Date"
            TransDateSI.Width = 75
            TransDateSI.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            TransDateSI.DefaultCellStyle.Format = "d"
            TransDateSI.SortMode = DataGridViewColumnSortMode.NotSortable

            Invoice_IDSI.Name = "Invoice_IDSI"
            Invoice_IDSI.HeaderText = "Invoice ID"
            Invoice_IDSI.Width = 100
            Invoice_IDSI.SortMode = DataGridViewColumnSortMode.NotSortable

            InvoiceDateSI.Name = "InvoiceDateSI"
            InvoiceDateSI.HeaderText = "Invoice Date"
            InvoiceDateSI.Width = 75
            InvoiceDateSI.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            InvoiceDateSI.DefaultCellStyle.Format = "d"
            InvoiceDateSI.SortMode = DataGridViewColumnSortMode.NotSortable

            Invoice_NoSI.Name = "Invoice_NOSI"
            Invoice_NoSI.HeaderText = "Invoice No."
            Invoice_NoSI.Width = 100
            Invoice_NoSI.SortMode = DataGridViewColumnSortMode.NotSortable


            ' for receipt


            Invoice_IDRC.Name = "Invoice_IDRC"
            ' Each RC column has its own Name, separate from the similar SI and unsuffixed
            ' columns, so every column can be addressed on its own.
            Invoice_IDRC.HeaderText = "Invoice ID"
            Invoice_IDRC.Width = 100
            Invoice_IDRC.SortMode = DataGridViewColumnSortMode.NotSortable

            InvoiceDateRC.Name = "InvoiceDateRC"
            InvoiceDateRC.HeaderText = "Invoice Date"
            InvoiceDateRC.Width = 75
            InvoiceDateRC.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            InvoiceDateRC.DefaultCellStyle.Format = "d"
            InvoiceDateRC.SortMode = DataGridViewColumnSortMode.NotSortable

            Invoice_NoRC.Name = "Invoice_NORC"
            Invoice_NoRC.HeaderText = "Invoice No."
            Invoice_NoRC.Width = 100
            Invoice_NoRC.SortMode = DataGridViewColumnSortMode.NotSortable


            CustomerSI.Name = "CustomerSI"
            CustomerSI.HeaderText = "Customer"
            CustomerSI.Width = 150
            CustomerSI.SortMode = DataGridViewColumnSortMode.NotSortable

            StatusColSI.Name = "StatusSI"
            StatusColSI.HeaderText = "Status"
            StatusColSI.Width = 75
            StatusColSI.SortMode = DataGridViewColumnSortMode.NotSortable

            ' DueDate uses the same short-date format and left-aligned header as the other date
            ' columns.
            DueDate.Name = "DueDate"
            DueDate.HeaderText = "Due Date"
            DueDate.Width = 75
            DueDate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            DueDate.DefaultCellStyle.Format = "d"
            DueDate.SortMode = DataGridViewColumnSortMode.NotSortable

            ReceiptNo.Name = "ReceiptNo"
            ReceiptNo.HeaderText = "Receipt No."
            ReceiptNo.Width = 100
            ReceiptNo.SortMode = DataGridViewColumnSortMode.NotSortable

            ReceiptID.Name = "ReceiptID"
            ReceiptID.HeaderText = "Receipt ID"
            ReceiptID.Width = 100
            ReceiptID.SortMode = DataGridViewColumnSortMode.NotSortable

            ' ReceiptID, Receipt_ID and ReceiptIDRC share the header "Receipt ID" but have
            ' different Name strings, so users cannot tell them apart by header.
            Receipt_ID.Name = "Receipt_ID"
            Receipt_ID.HeaderText = "Receipt ID"
            Receipt_ID.Width = 100
            Receipt_ID.SortMode = DataGridViewColumnSortMode.NotSortable

            ReceiptIDRC.Name = "ReceiptIDRC"
            ReceiptIDRC.HeaderText = "Receipt ID"
            ReceiptIDRC.Width = 100
            ReceiptIDRC.SortMode = DataGridViewColumnSortMode.NotSortable

            ReceiptType.Name = "ReceiptType"
            ReceiptType.HeaderText = "Receipt Type"
            ReceiptType.Width = 100
            ReceiptType.SortMode = DataGridViewColumnSortMode.NotSortable

            CustomerRC.Name = "CustomerRC"
            CustomerRC.HeaderText = "Customer"
            CustomerRC.Width = 150
            CustomerRC.SortMode = DataGridViewColumnSortMode.NotSortable

            StatusColRC.Name = "StatusRC"
            StatusColRC.HeaderText = "Status"
            StatusColRC.Width = 75
            StatusColRC.SortMode = DataGridViewColumnSortMode.NotSortable

            ReceiptDate.Name = "ReceiptDate"
            ReceiptDate.HeaderText = "Receipt Date"
            ReceiptDate.Width = 100
            ReceiptDate.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ReceiptDate.DefaultCellStyle.Format = "d"
            ReceiptDate.SortMode = DataGridViewColumnSortMode.NotSortable


            ' This column's Name is "ReceiptDateID", not "ReceiptDateRC", and lookups by name need
            ' that exact string.
            ReceiptDateRC.Name = "ReceiptDateID"
            ReceiptDateRC.HeaderText = "Receipt Date"
            ReceiptDateRC.Width = 100
            ReceiptDateRC.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ReceiptDateRC.DefaultCellStyle.Format = "d"
            ReceiptDateRC.SortMode = DataGridViewColumnSortMode.NotSortable

            TotalSI.Name = "TotalSI"
            TotalSI.HeaderText = "Total Invoiced"
            TotalSI.Width = 125
            TotalSI.DefaultCellStyle.Format = "C2"
            TotalSI.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            TotalSI.SortMode = DataGridViewColumnSortMode.NotSortable


            ' Receipt and Received both show "Amount Received" but are separate columns with
            ' separate Names.
            Receipt.Name = "Receipt"
            Receipt.HeaderText = "Amount Received"
            Receipt.Width = 125
            Receipt.DefaultCellStyle.Format = "C2"
            Receipt.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Receipt.SortMode = DataGridViewColumnSortMode.NotSortable

            Received.Name = "Received"
            Received.HeaderText = "Amount Received"
            Received.Width = 125
            Received.DefaultCellStyle.Format = "C2"
            Received.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Received.SortMode = DataGridViewColumnSortMode.NotSortable


            ' Applied, Unapplied and BalanceCol use the same 125-pixel currency layout as the
            ' totals.
            Applied.Name = "Applied"
            Applied.HeaderText = "Applied"
            Applied.Width = 125
            Applied.DefaultCellStyle.Format = "C2"
            Applied.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Applied.SortMode = DataGridViewColumnSortMode.NotSortable


            Unapplied.Name = "Unapplied"
            Unapplied.HeaderText = "Unapplied"
            Unapplied.Width = 125
            Unapplied.DefaultCellStyle.Format = "C2"
            Unapplied.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            Unapplied.SortMode = DataGridViewColumnSortMode.NotSortable

            BalanceCol.Name = "BalanceCol"
            ' The header text keeps its leading space, so it displays as " Balance".
            BalanceCol.HeaderText = " Balance"
            BalanceCol.Width = 125
            BalanceCol.DefaultCellStyle.Format = "C2"
            BalanceCol.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            BalanceCol.SortMode = DataGridViewColumnSortMode.NotSortable

            ' Reached only when every step above completed without an exception.
            FormLoaded = True


        Catch ex As Exception
            ' Only the exception's message is shown, and the form stays open with whatever setup
            ' finished before the failure.
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
