' Handles the control form's activation, deactivation, closing and F3 key events, and lays out its
' nested panels. The activation handlers switch menu and toolbar items on Main_Frm so the host
' window matches whichever screen is in front. Closing reads the shared EditMode and CreateMode
' flags, and FormClosed clears them afterwards. Resizing derives every size from the form: a fixed
' 260-pixel menu column on the left, MainBody_Pnl filling the rest, and each section panel sized
' from MainBody_Pnl.
Imports ELLEVIO.COAListings
Imports ELLEVIO.GlobalSubs

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    Private WithEvents OvalShape1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LightIndicator_Osp2 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LightIndicator_Osp As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents DBConnIndicator_Lbl As Microsoft.VisualBasic.PowerPacks.OvalShape

    ''' <summary>
    ''' Shows this form's FormTxt caption on Main_Frm, disables the initial-setup menu and enables
    ''' Back and Home. Any exception is swallowed, so a failure leaves the menus partly updated
    ''' without telling the user.
    ''' </summary>
    Private Sub Control_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try

            Main_Frm.FormTxt.Text = FormTxt
            Main_Frm.InitialSetup_Smn.Enabled = False
            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            ' Initial settings are reloaded only while a database connection exists, so activating
            ' the form offline runs no settings load.
            If GlobalSubs.DBConnected Then
                InitialSettings.GetInitialSettings()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Undoes part of what activation did: it disables Delete, re-enables the initial-setup menu
    ''' and resets the status text to "Ready".
    ''' </summary>
    Private Sub Control_Frm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Try
            Main_Frm.Delete_Tsm.Enabled = False
            Main_Frm.InitialSetup_Smn.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both entry flags are cleared only after the form has closed. FormClosing has already read
    ''' them by then, and the next opening starts with no entry in progress.
    ''' </summary>
    Private Sub Control_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Main_Frm.InitialSetup_Smn.Enabled = True
            Main_Frm.Delete_Tsm.Enabled = False
            EditMode = False
            CreateMode = False
            Main_Frm.FormTxt.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prompts only while an entry is being edited or created. Only Yes lets the close go ahead. No
    ''' and Cancel both set e.Cancel, so the form stays open with the entry intact.
    ''' </summary>
    Private Sub Control_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Because errors here resume at the next statement, a failure never sets e.Cancel, so the
        ' close goes ahead.
        On Error Resume Next
        If EditMode = True Or CreateMode = True Then
            If MsgBox("There is currently an entry in progress. You have to press on the save button to save this entry. Would you like to cancel this entry?" & vbNewLine & vbNewLine _
                      & "If you clicked Yes, the entry will not be saved.", MsgBoxStyle.YesNoCancel, "Control") = MsgBoxResult.Yes Then
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' F3 steps back one navigation level. Tools or InitialSetup return to First, Imports returns
    ''' to InitialSetup, and Accounts or CompanyInfo return to Tools. The first matching branch
    ''' wins, so only one level is left per key press.
    ''' </summary>
    Private Sub Control_Frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                If Tools_Pnl.Visible = True Or InitialSetup_Pnl.Visible = True Then
                    First_Pnl.Visible = True
                    Tools_Pnl.Visible = False
                    InitialSetup_Pnl.Visible = False
                    ' Every child of a panel being left gets its BackColor set back to black.
                    For Each Child As Control In Tools_Pnl.Controls
                        Child.BackColor = Color.Black
                    Next
                    For Each Child As Control In InitialSetup_Pnl.Controls
                        Child.BackColor = Color.Black
                    Next
                ElseIf Imports_Pnl.Visible = True Then
                    Imports_Pnl.Visible = False
                    InitialSetup_Pnl.Visible = True
                    For Each Child As Control In Imports_Pnl.Controls
                        Child.BackColor = Color.Black
                    Next
                ElseIf Accounts_Pnl.Visible = True Or CompanyInfo_Pnl.Visible = True Then
                    Accounts_Pnl.Visible = False
                    CompanyInfo_Pnl.Visible = False
                    Tools_Pnl.Visible = True
                    For Each Child As Control In Accounts_Pnl.Controls
                        Child.BackColor = Color.Black
                    Next
                End If
                ' This runs on every F3 press, even when no branch above matched, so all section
                ' panels in the main body are hidden.
                For Each Child As Control In MainBody_Pnl.Controls
                    Child.Visible = False
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Example for a form 1200 by 800: Main_Pnl becomes 1200x800, the menu 260x800, and
    ''' MainBody_Pnl 940 wide at left 260. Each body child becomes 1200-260-30 = 910 wide at left
    ''' 30.
    ''' </summary>
    Public Sub Resizing()
        On Error Resume Next
        ' Docking to fill sizes the form from its parent before Me.Width and Me.Height are read
        ' below.
        Me.Dock = DockStyle.Fill

        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height
        Main_Pnl.Top = 0
        Main_Pnl.Left = 0
        CompanyInfo_Pnl.Left = 0
        CompanyInfo_Pnl.Width = MainBody_Pnl.Width
        CompanyInfo_Pnl.Height = MainBody_Pnl.Height

        'menu resizing
        MainMenu_Pnl.Width = 260
        MainMenu_Pnl.Height = Main_Pnl.Height
        MainMenu_Pnl.Left = 0
        MainMenu_Pnl.Top = 0

        'main body resizing
        MainBody_Pnl.Width = Main_Pnl.Width - MainMenu_Pnl.Width
        MainBody_Pnl.Height = Main_Pnl.Height
        MainBody_Pnl.Left = MainMenu_Pnl.Width

        MainBody_Pnl.Top = 0


        ' All menu children are stacked at the same origin with the same size, so only the visible
        ' one shows. The F3 handler relies on this by toggling Visible.
        For Each Child As Control In MainMenu_Pnl.Controls
            Child.Width = 260
            Child.Height = Main_Pnl.Height
            Child.Left = 0
            Child.Top = 0
        Next


        Info_Lbl.Top = Main_Pnl.Height - Info_Lbl.Height
        Info_Lbl.Left = First_Pnl.Width + 20

        For Each Child As Control In MainBody_Pnl.Controls
            Child.Width = Main_Pnl.Width - MainMenu_Pnl.Width - 30
            Child.Height = Main_Pnl.Height
            Child.Left = 30
            Child.Top = 0
        Next


        'COA
        COAEntry_Pnl.Top = 0

        COA_Pnl.Width = MainBody_Pnl.Width
        ' Right-aligns the tree panel: its Left is the container width minus its own width.
        COA_TV_Pnl.Left = COA_Pnl.Width - COA_TV_Pnl.Width
        COA_TV_Pnl.Height = COA_Pnl.Height
        AccNav_Pnl.Height = COA_TV_Pnl.Height
        COA_TV_Pnl.Top = 0
        COA_Pnl.Left = 0
        COA_Pnl.Top = 0

        Acc_TV.Top = 20

        ' The tree starts at 20 and stops 60 short of the bottom. This leaves room for the
        ' checkbox and export button, which sit 15 above the bottom.
        Acc_TV.Height = COA_TV_Pnl.Height - 80
        Show_ID_Cbx.Top = COA_TV_Pnl.Height - Show_ID_Cbx.Height - 15
        ExportToExcel_Btm.Top = COA_TV_Pnl.Height - Show_ID_Cbx.Height - 15
        'Customer
        CustomerEntry_Pnl.Top = 0

        Customer_Pnl.Left = 0

        CustomerEntry_Pnl.Left = 0

        CustomerEntry_Pnl.Top = 0

        Customer_Pnl.Width = MainBody_Pnl.Width
        ' Uses the same right-aligned tree layout as the chart of accounts section.
        CustTV_Pnl.Left = Customer_Pnl.Width - CustTV_Pnl.Width
        CustTV_Pnl.Height = Customer_Pnl.Height
        CustTVNav_Pnl.Height = CustTV_Pnl.Height
        CustTV_Pnl.Top = 0

        Cust_TV.Top = 20

        Cust_TV.Height = CustTV_Pnl.Height - 80
        Cust_TV.Left = CustTVNav_Pnl.Width + 3
        ShowCustID_Cbx.Top = Cust_TV.Height + 8

        AccCustExportToExcel_Btm.Top = CustTV_Pnl.Height - AccCustExportToExcel_Btm.Height - 20
        CustomerImport_Btm.Top = CustTV_Pnl.Height - AccCustExportToExcel_Btm.Height - 20
        ShowCustID_Cbx.Top = CustTV_Pnl.Height - AccCustExportToExcel_Btm.Height - 20


        FYSettings_Pnl.Left = 0

        FYSettings_Pnl.Width = MainBody_Pnl.Width
        FiscalYear_Pnl.Width = MainBody_Pnl.Width
        FiscalYear_Pnl.Left = 0
        FiscalYear_Pnl.Top = 0

        BackupRestore_Pnl.Width = MainBody_Pnl.Width
        BackupRestore_Pnl.Left = 0
        BackupRestore_Pnl.Top = 0

        OptionsOther_Pnl.Width = MainBody_Pnl.Width
        OptionsOther_Pnl.Left = 0
        OptionsOther_Pnl.Top = 0

        OptionsReports_Pnl.Width = MainBody_Pnl.Width
        OptionsReports_Pnl.Left = 0
        OptionsReports_Pnl.Top = 0

        OptionsEntries_Pnl.Width = MainBody_Pnl.Width
        OptionsEntries_Pnl.Left = 0
        OptionsEntries_Pnl.Top = 0

        ImportCust_Pnl.Left = 0
        ImportCust_Pnl.Height = MainBody_Pnl.Height
        ImportCust_Pnl.Width = MainBody_Pnl.Width
        ImportCustInput_Pnl.Left = 0
        ImportCustInput_Pnl.Top = 0
        ImportCustInput_Pnl.Height = ImportCust_Pnl.Height
        ' The input panel takes whatever width the tree panel leaves. For example, 940 - 300 gives
        ' 640, and the tree panel then starts at Left 640.
        ImportCustInput_Pnl.Width = ImportCust_Pnl.Width - ImportCustTV_Pnl.Width
        ImportCustTV_Pnl.Left = ImportCustInput_Pnl.Width
        ImportCustTV_Pnl.Top = 0
        ImportCustTV_Pnl.Height = MainBody_Pnl.Height


        ImportCust_TV.Top = 20
        ' The tree height is the panel height minus its 20-pixel top offset, the upload text box
        ' height and a 3-pixel gap.
        ImportCust_TV.Height = ImportCustTV_Pnl.Height - 20 - CustUploadInfo_Txt.Height - 3
        Show_CustImportID_Cbx.Top = ImportCustTV_Pnl.Height - 40


        CustUploadInfo_Txt.Width = ImportCustInput_Pnl.Width - 25
        CustUploadInfo_Txt.Left = 20

        CustUploadInfo_Txt.Top = ImportCustInput_Pnl.Height - CustUploadInfo_Txt.Height - 5
        ' Places the percentage label near the right end of the upload box and 10 pixels below the
        ' box's top.
        CustRecordsPerc_Lbl.Left = CustUploadInfo_Txt.Width - CustRecordsPerc_Lbl.Width - 5
        CustRecordsPerc_Lbl.Top = CustUploadInfo_Txt.Top + 10

        OB_Pnl.Top = 0
        OBDgv_Pnl.Top = 0
        OB_Pnl.Left = 0


        OB_Pnl.Width = MainBody_Pnl.Width
        ' Right-aligns the grid panel inside the body with a 7-pixel margin.
        OBDgv_Pnl.Left = MainBody_Pnl.Width - OBDgv_Pnl.Width - 7
        OBDgv_Pnl.Height = OB_Pnl.Height
        OB_Dgv.Height = MainBody_Pnl.Height - OBUploadInfo_Txt.Height - 5
        OB_Dgv.Width = OBDgv_Pnl.Width
        OBUploadInfo_Txt.Left = 20
        ' The text box spans from left 20 up to 5 pixels before the grid panel.
        OBUploadInfo_Txt.Width = MainBody_Pnl.Width - 20 - OBDgv_Pnl.Width - 5
        OBUploadInfo_Txt.Top = MainBody_Pnl.Height - OBUploadInfo_Txt.Height - 5
        OBRecordsPerc_Lbl.Top = OBUploadInfo_Txt.Top + 10
        OBRecordsPerc_Lbl.Left = OBUploadInfo_Txt.Width - OBRecordsPerc_Lbl.Width - 5

        ' The export button, zero-suppression checkbox and edit button share one row, 20 pixels
        ' above the grid panel's bottom.
        OBExportToExcel_Btm.Top = OBDgv_Pnl.Height - OBExportToExcel_Btm.Height - 20
        OBZeroSuppression_Chx.Top = OBDgv_Pnl.Height - OBExportToExcel_Btm.Height - 20
        OBEdit_Btm.Top = OBDgv_Pnl.Height - OBExportToExcel_Btm.Height - 20


        ' Both balance labels sit 10 pixels below the grid.
        BalanceCheck_Lbl.Top = OB_Dgv.Height + 10
        BSCheck_Lbl.Top = BalanceCheck_Lbl.Top

        ' The database configuration panel fills the whole main body.
        DBConfig_Pnl.Width = MainBody_Pnl.Width
        DBConfig_Pnl.Height = MainBody_Pnl.Height
        DBConfig_Pnl.Left = 0
    End Sub


End Class
