Imports ADODB

Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

#Region "Activate/Desactivate MenuStrip"
    ''' <summary>
    ''' Mirrors each toolbar button's Enabled state onto the main window's Entry menu. The
    ''' *_Btm_EnabledChanged handlers run it again whenever a button changes state.
    ''' </summary>
    Private Sub ActivateMainMenu()
        On Error Resume Next
        Main_Frm.Entry_Mnu.Visible = True
        Main_Frm.Entry_Mnu.Text = Me.Text

        Main_Frm.New_Tsm.Enabled = New_Btm.Enabled
        Main_Frm.Edit_tsm.Enabled = Edit_Btm.Enabled
        Main_Frm.Save_Tsm.Enabled = Save_Btm.Enabled
        Main_Frm.Cancel_Tsm.Enabled = Cancel_Btm.Enabled
        Main_Frm.Delete_Tsm.Enabled = Delete_Btm.Enabled
        Main_Frm.Validate_Tsm.Enabled = Validate_Btm.Enabled

        ' A receipt has no Copy, Reverse or export, and Main_Frm forwards none of them to this
        ' form, so those items are hidden while it is active.
        Main_Frm.Copy_Tsm.Visible = False
        Main_Frm.Reverse_Tsm.Visible = False
        Main_Frm.ExportToExcel_Tsm.Visible = False
        Main_Frm.ExportToPDF_Tsm.Visible = False
        Main_Frm.ExportSeprator.Visible = False
    End Sub
#End Region

#Region "Activate, Close Form"
    Private Sub RC_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            If DBConnected = True Then
                InitialSettings.GetInitialSettings()
            End If
            Settings.GetSettings()
            Main_Frm.FormTxt.Text = Me.Text
            ActivateMainMenu()

            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True

            Main_Frm.ToolStripStatusLabel.Text = "Ready"

            TransNo_Txt.Focus()

            ' While editing, the year list is rebuilt and the chosen year written back.
            If (EditMode = True) And (FiscalYear_Cbx.Text <> "") Then
                FiscalYear = FiscalYear_Cbx.Text
                FiscalYear_Cbx.Items.Clear()
                If InitialSettings.FYSet = True Then
                    For i As Integer = 0 To (InitialSettings.FYs.Count - 1)
                        FiscalYear_Cbx.Items.Add(InitialSettings.FYs(i))
                    Next
                    FiscalYear_Cbx.Text = FiscalYear
                End If
            End If

            ' "...Setup..." marks a year list filled before the fiscal years were set up.
            If (EditMode = False) And (FiscalYear_Cbx.Text = "...Setup...") Then
                PopulateFiscalYear()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RC_Frm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        On Error Resume Next
        ' The Entry menu belongs to the active entry form; Activated shows it again.
        Main_Frm.Entry_Mnu.Visible = False
    End Sub

    Private Sub RC_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Main_Frm.Save_Tsm.Enabled = False
        Main_Frm.Copy_Tsm.Enabled = False
        Main_Frm.FormTxt.Text = ""
    End Sub

    Private Sub RC_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Only Yes closes a receipt that is still being entered or edited.
        If EditMode = True Then
            If MsgBox("This entry is not saved yet. Are you sure you want to exit without saving this transaction?", MsgBoxStyle.YesNoCancel, Me.Text) <> MsgBoxResult.Yes Then
                e.Cancel = True
            End If
        End If
    End Sub

    Public Sub Resizing()
        On Error Resume Next
        Main_Pnl.Left = 0
        Main_Pnl.Width = Me.Width
        ' Same sizing as in Load: room for the control strip plus 3 pixels.
        Main_Pnl.Height = Me.Height - Control_Stp.Height - 3
    End Sub
#End Region

#Region "Load Form"
    Private Sub RC_Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Dock = DockStyle.Fill
        Main_Frm.FormTxt.Text = Me.Text
        Main_Frm.CloseAllToolStripMenuItem.Enabled = True

        Main_Pnl.Left = 0
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height - Control_Stp.Height - 3

        If Settings.ShowInfo = True Then
            Info_Pnl.Visible = True
        Else
            Info_Pnl.Visible = False
        End If

        TransType = "RC"

        If DBConnected = True Then
            InitialSettings.GetInitialSettings()
        End If

        Populate_Customers()
        Populate_CashAccs()

        'Grid Settings
        ' The Add order below fixes the column indices used throughout this form: 0 tick box,
        ' 1 invoice Trans_ID, 2 SI_No, 3 invoice date, 4 due date, 5 invoice total, 6 open
        ' balance, 7 amount applied.
        DG_Entry.EnableHeadersVisualStyles = False
        DG_Entry.AllowUserToResizeRows = False

        Selection.HeaderText = ""
        Selection.Name = "Selection"
        Selection.Width = 30

        InvTransID.HeaderText = "Invoice ID"
        InvTransID.Name = "InvTransID"
        InvTransID.Width = 110

        InvoiceNo.HeaderText = "Invoice No."
        InvoiceNo.Name = "InvoiceNo"
        InvoiceNo.Width = 90

        InvDate.HeaderText = "Invoice Date"
        InvDate.Name = "InvDate"
        InvDate.Width = 90
        InvDate.DefaultCellStyle.Format = "d"

        InvDueDate.HeaderText = "Due Date"
        InvDueDate.Name = "InvDueDate"
        InvDueDate.Width = 90
        InvDueDate.DefaultCellStyle.Format = "d"

        Amount.HeaderText = "Amount"
        Amount.Name = "Amount"
        Amount.Width = 105

        Balance.HeaderText = "Balance"
        Balance.Name = "Balance"
        Balance.Width = 105

        AmtRec.HeaderText = "Applied"
        AmtRec.Name = "AmtRec"
        AmtRec.Width = 105
        ' The applied amount is typed as a plain number; digits and one point only.
        AmtRec.MaxInputLength = 15

        For Each Col As DataGridViewColumn In New DataGridViewColumn() {Amount, Balance, AmtRec}
            Col.DefaultCellStyle.Format = "C2"
            Col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Next

        ' Only the tick box and the applied amount can be changed; the invoice details come from
        ' the SI table.
        InvTransID.ReadOnly = True
        InvoiceNo.ReadOnly = True
        InvDate.ReadOnly = True
        InvDueDate.ReadOnly = True
        Amount.ReadOnly = True
        Balance.ReadOnly = True

        DG_Entry.Columns.Add(Selection)
        DG_Entry.Columns.Add(InvTransID)
        DG_Entry.Columns.Add(InvoiceNo)
        DG_Entry.Columns.Add(InvDate)
        DG_Entry.Columns.Add(InvDueDate)
        DG_Entry.Columns.Add(Amount)
        DG_Entry.Columns.Add(Balance)
        DG_Entry.Columns.Add(AmtRec)

        For Each Col As DataGridViewColumn In DG_Entry.Columns
            Col.HeaderCell.Style.BackColor = Color.WhiteSmoke
            Col.HeaderCell.Style.ForeColor = Color.Black
        Next

        ' The year list sets FiscalYear, which TransNavigation needs together with TransType.
        PopulateFiscalYear()
        TransNavigation()

        NewInfo = "Click the New Button to create a new Receipt"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        InfoAll = Main_Frm.ToolStripStatusLabel.Text
        TransNo_Txt.Focus()
    End Sub

    ''' <summary>
    ''' Fills Customer_Cbx with every customer account (COA rows tagged 'Customer' of type
    ''' 'Account'). Selecting one lists its unpaid invoices.
    ''' </summary>
    Public Sub Populate_Customers()
        Dim ConCust As Connection
        Dim RsCust As Recordset
        Dim StrSQL As String
        Dim i As Integer
        Try
            ConCust = New Connection
            RsCust = New Recordset
            Customer_Cbx.Items.Clear()

            StrSQL = "select * from COA where COA.Tag ='Customer' and COA.Type= 'Account'"
            ConCust.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ConCust.Open()
            ' A static cursor gives the real RecordCount that the loop relies on.
            RsCust.Open(StrSQL, ConCust, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If RsCust.RecordCount > 0 Then
                RsCust.MoveFirst()
                For i = 0 To RsCust.RecordCount - 1
                    Customer_Cbx.Items.Add(RsCust.Fields("Account").Value)
                    RsCust.MoveNext()
                Next
            End If

            RsCust.Close()
            ConCust.Close()
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
