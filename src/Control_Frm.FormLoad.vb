' Lays out the form's nested panels when it loads and switches the body area to the company
' information screen when its button is clicked. The form fills its host, a fixed 260-pixel menu
' column sits on the left, and the body panel takes the rest of the width. Every screen panel is
' then sized from the body panel, so the order of the load steps matters: a panel sized before the
' body panel picks up the body panel's old size. The click handler depends on the database check
' passing and on control names matching the strings it compares against.
Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

#Region "Form Load Events"

    Private Sub Control_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load     'Various procedures on the loading of the form
        ' With errors resumed, a failing assignment is skipped silently and layout carries on, so
        ' FormLoaded is still set at the end.
        On Error Resume Next

        Main_Frm.FormTxt.Text = Me.Text     'Sets the main form text to the current forms initial text
        FormTxt = Me.Text                   'Sets the FormTxt to the current form text
        ' The sizing below reads Me.Width and Me.Height, so these must already hold the area the
        ' form will fill.
        Me.Dock = DockStyle.Fill          'Where we pass the control of the form size and positioning to the main form
        'Alters the panels for different form positions

        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height                             'Alters the size of the main panel (where the control will be positioned on the main form
        Main_Pnl.Top = 0
        Main_Pnl.Left = 0


        ' These read MainBody_Pnl before it is resized below, so the same three assignments are
        ' repeated after the body loop, and those later values are the ones that stand.
        CompanyInfo_Pnl.Left = 0
        CompanyInfo_Pnl.Width = MainBody_Pnl.Width
        CompanyInfo_Pnl.Height = MainBody_Pnl.Height

        MainMenu_Pnl.Width = 260
        MainMenu_Pnl.Height = Main_Pnl.Height
        MainMenu_Pnl.Left = 0
        MainMenu_Pnl.Top = 0

        ' For example, a 1000-pixel-wide form gives a body 740 wide starting at x = 260.
        MainBody_Pnl.Width = Main_Pnl.Width - MainMenu_Pnl.Width
        MainBody_Pnl.Height = Main_Pnl.Height
        MainBody_Pnl.Left = MainMenu_Pnl.Width
        MainBody_Pnl.Top = 0

        ' Each menu child fills the whole column at its top-left corner, so they overlap and only
        ' visibility decides which one shows.
        For Each cCtrl As Control In MainMenu_Pnl.Controls
            cCtrl.Width = 260
            cCtrl.Height = Main_Pnl.Height
            cCtrl.Left = 0
            cCtrl.Top = 0
        Next

        Info_Lbl.Top = Main_Pnl.Height - Info_Lbl.Height
        Info_Lbl.Left = First_Pnl.Width + 20

        For Each cCtrl As Control In MainBody_Pnl.Controls
            ' Children are indented 30 pixels and narrowed by 30 so their right edge meets the
            ' body's edge, e.g. 1000 - 260 - 30 = 710 wide at x = 30.
            cCtrl.Width = Main_Pnl.Width - MainMenu_Pnl.Width - 30
            cCtrl.Height = Main_Pnl.Height
            cCtrl.Left = 30
            cCtrl.Top = 0
        Next

        CompanyInfo_Pnl.Left = 0
        CompanyInfo_Pnl.Width = MainBody_Pnl.Width
        CompanyInfo_Pnl.Height = MainBody_Pnl.Height

        'Positions the COAEntry panel
        COAEntry_Pnl.Top = 0

        'Alters the COA panel in the COAEntry
        COA_Pnl.Left = 0
        COA_Pnl.Top = 0

        COA_Pnl.Width = MainBody_Pnl.Width

        ' Right-aligns the tree panel inside COA_Pnl; COA_Pnl's height is not set here, so its
        ' designer height carries through.
        COA_TV_Pnl.Left = COA_Pnl.Width - COA_TV_Pnl.Width
        COA_TV_Pnl.Height = COA_Pnl.Height

        AccNav_Pnl.Height = COA_TV_Pnl.Height

        COA_TV_Pnl.Top = 0
        Acc_TV.Top = 20
        ' The tree starts 20 down and stops 60 short of the bottom, which leaves room for the
        ' checkbox and export button placed 15 above the panel's bottom edge.
        Acc_TV.Height = COA_TV_Pnl.Height - 80
        Show_ID_Cbx.Top = COA_TV_Pnl.Height - Show_ID_Cbx.Height - 15
        ExportToExcel_Btm.Top = COA_TV_Pnl.Height - Show_ID_Cbx.Height - 15
        'Alters Customer_Pnl in the CustomerEntry
        CustomerEntry_Pnl.Top = 0
        Customer_Pnl.Left = 0
        CustomerEntry_Pnl.Left = 0
        CustomerEntry_Pnl.Top = 0


        Customer_Pnl.Width = MainBody_Pnl.Width

        CustTV_Pnl.Left = Customer_Pnl.Width - CustTV_Pnl.Width
        CustTV_Pnl.Height = Customer_Pnl.Height

        CustTVNav_Pnl.Height = CustTV_Pnl.Height
        CustTV_Pnl.Top = 0
        Cust_TV.Top = 20
        Cust_TV.Height = CustTV_Pnl.Height - 80
        Cust_TV.Left = CustTVNav_Pnl.Width + 3

        ' This top is overwritten three lines below, so only the later value takes effect.
        ShowCustID_Cbx.Top = Cust_TV.Height + 8
        AccCustExportToExcel_Btm.Top = CustTV_Pnl.Height - AccCustExportToExcel_Btm.Height - 20
        CustomerImport_Btm.Top = CustTV_Pnl.Height - AccCustExportToExcel_Btm.Height - 20
        ShowCustID_Cbx.Top = CustTV_Pnl.Height - AccCustExportToExcel_Btm.Height - 20

        'Alters FYSettings_Pnl
        FYSettings_Pnl.Left = 0
        FYSettings_Pnl.Width = MainBody_Pnl.Width

        FiscalYear_Pnl.Width = MainBody_Pnl.Width
        FiscalYear_Pnl.Left = 0
        FiscalYear_Pnl.Top = 0

        'Alters BackupRestore_Pnl
        BackupRestore_Pnl.Width = MainBody_Pnl.Width
        BackupRestore_Pnl.Left = 0
        BackupRestore_Pnl.Top = 0

        'Alters OptionsOther_Pnl
        OptionsOther_Pnl.Width = MainBody_Pnl.Width
        OptionsOther_Pnl.Left = 0
        OptionsOther_Pnl.Top = 0

        'Alters OptionsReports_Pnl
        OptionsReports_Pnl.Width = MainBody_Pnl.Width
        OptionsReports_Pnl.Left = 0
        OptionsReports_Pnl.Top = 0

        'Alters OptionsEntries_Pnl
        OptionsEntries_Pnl.Width = MainBody_Pnl.Width
        OptionsEntries_Pnl.Left = 0
        OptionsEntries_Pnl.Top = 0

        'Alters ImportCust_Pnl
        ImportCust_Pnl.Left = 0
        ImportCust_Pnl.Height = MainBody_Pnl.Height
        ImportCust_Pnl.Width = MainBody_Pnl.Width

        ImportCustInput_Pnl.Left = 0
        ImportCustInput_Pnl.Top = 0
        ImportCustInput_Pnl.Height = ImportCust_Pnl.Height
        ' The input panel takes whatever width the tree panel leaves, e.g. 740 - 200 = 540 when
        ' the tree panel is 200 wide.
        ImportCustInput_Pnl.Width = ImportCust_Pnl.Width - ImportCustTV_Pnl.Width

        ImportCustTV_Pnl.Left = ImportCustInput_Pnl.Width
        ImportCustTV_Pnl.Top = 0
        ImportCustTV_Pnl.Height = MainBody_Pnl.Height

        ImportCust_TV.Top = 20
        ' The tree height subtracts its 20-pixel top offset, the upload text box's height and a
        ' 3-pixel gap.
        ImportCust_TV.Height = ImportCustTV_Pnl.Height - 20 - CustUploadInfo_Txt.Height - 3
        Show_CustImportID_Cbx.Top = ImportCustTV_Pnl.Height - 40

        CustUploadInfo_Txt.Width = ImportCustInput_Pnl.Width - 25
        CustUploadInfo_Txt.Left = 20
        CustUploadInfo_Txt.Top = ImportCustInput_Pnl.Height - CustUploadInfo_Txt.Height - 5

        ' The label is placed from the text box's width alone, 5 pixels in from that width and 10
        ' below the box's top.
        CustRecordsPerc_Lbl.Left = CustUploadInfo_Txt.Width - CustRecordsPerc_Lbl.Width - 5
        CustRecordsPerc_Lbl.Top = CustUploadInfo_Txt.Top + 10

        'Alters OB_Pnl
        OB_Pnl.Top = 0
        OBDgv_Pnl.Top = 0
        OB_Pnl.Left = 0
        OB_Pnl.Width = MainBody_Pnl.Width
        ' Right-aligns the grid panel within the body with a 7-pixel margin.
        OBDgv_Pnl.Left = MainBody_Pnl.Width - OBDgv_Pnl.Width - 7
        OBDgv_Pnl.Height = OB_Pnl.Height
        OB_Dgv.Height = MainBody_Pnl.Height - OBUploadInfo_Txt.Height - 5
        OB_Dgv.Width = OBDgv_Pnl.Width
        OBUploadInfo_Txt.Left = 20
        ' The text box fills the gap between its 20-pixel left margin and the grid panel, less 5.
        OBUploadInfo_Txt.Width = MainBody_Pnl.Width - 20 - OBDgv_Pnl.Width - 5
        OBUploadInfo_Txt.Top = MainBody_Pnl.Height - OBUploadInfo_Txt.Height - 5
        OBRecordsPerc_Lbl.Top = OBUploadInfo_Txt.Top + 10
        OBRecordsPerc_Lbl.Left = OBUploadInfo_Txt.Width - OBRecordsPerc_Lbl.Width - 5

        OBExportToExcel_Btm.Top = OBDgv_Pnl.Height - OBExportToExcel_Btm.Height - 20
        OBZeroSuppression_Chx.Top = OBDgv_Pnl.Height - OBExportToExcel_Btm.Height - 20
        OBEdit_Btm.Top = OBDgv_Pnl.Height - OBExportToExcel_Btm.Height - 20

        ' Both check labels sit on one row, 10 pixels below the grid.
        BalanceCheck_Lbl.Top = OB_Dgv.Height + 10
        BSCheck_Lbl.Top = BalanceCheck_Lbl.Top
        'DBConfig_Pnl
        DBConfig_Pnl.Width = MainBody_Pnl.Width
        MainBody_Pnl.Height = MainBody_Pnl.Height


        DBConfig_Pnl.Left = 0


        ' Set only after every layout step has run.
        FormLoaded = True
    End Sub

#End Region 'COMPLETED
#Region "Initial Setup Buttons"

    'Company Screen Button Click
    Private Sub CompanyInfo_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyInfo_Btm.Click
        On Error Resume Next
        ' If the check leaves DBConnected False, the failure is reported and the handler exits
        ' before any panel changes.
        DBCheck()
        If DBConnected = False Then
            DBCheckCommunicated()
            Exit Sub
        End If
        ' Re-sized here so the panel matches the body's current size, not only its size at load.
        CompanyInfo_Pnl.Left = 0
        CompanyInfo_Pnl.Width = MainBody_Pnl.Width
        CompanyInfo_Pnl.Height = MainBody_Pnl.Height
        CompanyInfo_Pnl.Visible = True
        ViewCompanyInfo()
        ' The highlight depends on names: the clicked button turns dark grey, and every other
        ' control in InitialSetup_Pnl turns black by string match, so renaming the button breaks
        ' this.
        CompanyInfo_Btm.BackColor = Color.FromArgb(64, 64, 64)
        For Each cCtrl As Control In InitialSetup_Pnl.Controls

            If cCtrl.Name <> "CompanyInfo_Btm" Then
                cCtrl.BackColor = Color.Black
            End If
        Next
        ' Hides every body child except CompanyInfo_Pnl, again matched by its name string.
        For Each cCtrl As Control In MainBody_Pnl.Controls
            If cCtrl.Name <> "CompanyInfo_Pnl" Then
                cCtrl.Visible = False
            End If
        Next


    End Sub

#End Region 'COMPLETED
End Class
