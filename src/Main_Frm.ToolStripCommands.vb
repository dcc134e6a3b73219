' Main window of an MDI application: it opens child entry and report forms and routes shared menu
' and toolbar commands to the active child. Child forms are reached through their default
' instances. Nearly every handler checks which child is active by comparing ActiveMdiChild with
' the My.Forms backing field (m_SO_Frm and so on), which does not create a form the way naming
' SO_Frm would. The command is then carried out by calling PerformClick on that child's own
' button, so the child's handler does the real work. Most "New…" and "View…" items first call
' DBCheckCommunicated and stop when DBConnected is False. They then show the child, set its
' filters or start an entry, and focus it.
Partial Public Class Main_Frm
    Inherits System.Windows.Forms.Form

#Region "CLICK EVENTS"

  Private Sub SI_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SI_Btm2.Click

    ' On Error Resume Next means a failing statement is skipped and the rest still runs, so Focus
    ' is still attempted if Show fails.
    On Error Resume Next

    ' MdiParent must be set before Show so the form opens inside this window rather than as a
    ' separate top-level window.
    SI_Frm.MdiParent = Me
    SI_Frm.Show()
    SI_Frm.Focus()

  End Sub


  Private Sub RC_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RC_Btm2.Click

    On Error Resume Next

    RC_Frm.MdiParent = Me
    RC_Frm.Show()
    RC_Frm.Focus()

  End Sub


  Private Sub SalesAnalysis_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesAnalysis_Btm2.Click

    On Error Resume Next

    SalesAnalysis_Frm.MdiParent = Me
    SalesAnalysis_Frm.Show()
    SalesAnalysis_Frm.Focus()

  End Sub


  Private Sub AccountsList_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsList_Btm.Click

    On Error Resume Next

    ' ShowDialog is modal, so the Focus call below runs only after the list dialog has been
    ' closed.
    AccountList_Frm.ShowDialog()
    AccountList_Frm.Focus()

  End Sub


  Private Sub CustomersList_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomersList_Btm.Click

    On Error Resume Next

    CustomerList_Frm.ShowDialog()
    CustomerList_Frm.Focus()

  End Sub


  Private Sub SalesOrderList_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesOrderList_Btm.Click

    On Error Resume Next

    ' TransType is set before ShowDialog so the shared list form already knows which kind of
    ' document to list when it opens; the invoice list below uses the same form with "SI".
    SO_SI_List_Frm.TransType = "SO"
    SO_SI_List_Frm.ShowDialog()

  End Sub


  Private Sub SalesInvoiceList_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesInvoiceList_Btm.Click

    On Error Resume Next

    SO_SI_List_Frm.TransType = "SI"
    SO_SI_List_Frm.ShowDialog()

  End Sub


  Private Sub TransactionsList_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionsList_Btm.Click

    On Error Resume Next

    DocList_Frm.ShowDialog()
    DocList_Frm.Focus()

  End Sub


  Private Sub ToDo_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToDo_Btm.Click

    On Error Resume Next

    ' Refreshes the status icons on the setup menu items: index 0 marks company and fiscal-year
    ' settings that are done, and the connection item gets index 1 or 2 depending on DBConnected.
    ' A flag that is False leaves that item's current image unchanged.
    If InitialSettings.CompanySet = True Then CompanyInfo_Tsm.Image = ImageList1.Images.Item(0)
    If InitialSettings.FYSet = True Then FiscalYear_Tsm.Image = ImageList1.Images.Item(0)
    If DBConnected = True Then
      DBConnection_Tsm.Image = ImageList1.Images.Item(1)
    Else
      DBConnection_Tsm.Image = ImageList1.Images.Item(2)
    End If


  End Sub


  Private Sub ShowFormToolbar_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowFormToolbar_Btm.Click

    On Error Resume Next

    ' Forwards to the View menu item so both controls share one toggle handler.
    ToolBarToolStripMenuItem.PerformClick()

  End Sub


  Private Sub Home_Btm_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Home_Btm.Click

    On Error Resume Next

    ' Brings the home child to the front. OpenedForms_Btm is shown only when another child is open
    ' besides the home form, for example with 2 children it is shown and with 1 it is hidden.
    MainC_Frm.Activate()
    FormTxt.Text = ""

    If Me.MdiChildren.Count > 1 Then
      OpenedForms_Btm.Visible = True
    Else
      OpenedForms_Btm.Visible = False
      FormTxt.Text = ""
    End If


  End Sub


  Private Sub Close_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Btm.Click

    Try
      ' The loop runs only while the home form's backing field exists. Only the active child is
      ' acted on: an ordinary child is closed, while the home form ("MainC_Frm") closes the whole
      ' main window instead.
      If My.Forms.m_MainC_Frm IsNot Nothing Then

        For Each ChildForm As Form In Me.MdiChildren
          If ChildForm Is Me.ActiveMdiChild Then
            If ChildForm.Name <> "MainC_Frm" Then
              ChildForm.Close()
            ElseIf ChildForm.Name = "MainC_Frm" Then
              Me.Close()
            End If
          End If
        Next

      End If

      ' Same visibility rule as Home_Btm: with more than one child left, the opened-forms button
      ' stays visible; otherwise it is hidden and the caption text cleared.
      If Me.MdiChildren.Count > 1 Then
        OpenedForms_Btm.Visible = True
      Else
        OpenedForms_Btm.Visible = False
        FormTxt.Text = ""
      End If

    Catch ex As Exception

    End Try

  End Sub


  Private Sub InitialSetup_Smn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InitialSetup_Smn.Click


    Try
      ' Control_Frm is closed only when it is neither editing nor creating, so unsaved work there
      ' is kept. When it is idle, the Control_Btm click that follows gets a fresh instance instead
      ' of reusing one left on another page.
      If Not Control_Frm.EditMode And Not Control_Frm.CreateMode Then Control_Frm.Close()
      ' Relies on Control_Btm's handler to show Control_Frm before its InitialSetup_Btm is
      ' clicked; an exception from any step is shown in a message box.
      Control_Btm.PerformClick()
      Control_Frm.InitialSetup_Btm.PerformClick()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub


  Private Sub Tools_Smn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tools_Smn.Click


    Try
      ' Same close-then-reopen pattern as InitialSetup_Smn_Click, ending on the Tools page
      ' instead.
      If Not Control_Frm.EditMode And Not Control_Frm.CreateMode Then Control_Frm.Close()
      Control_Btm.PerformClick()
      Control_Frm.Tools_Btm.PerformClick()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub


  Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click


    Try
      ' Same pattern again, ending on Options_Btm.
      If Not Control_Frm.EditMode And Not Control_Frm.CreateMode Then Control_Frm.Close()
      Control_Btm.PerformClick()
      Control_Frm.Options_Btm.PerformClick()
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub

#End Region


#Region "TOOL STRIP ITEM CLICK"

  Private Sub New_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Tsm.Click

    On Error Resume Next

    ' Dispatches New to whichever of the five entry forms is active. If the active child is none
    ' of them, nothing happens.
    If Me.ActiveMdiChild Is My.Forms.m_SO_Frm Then
      SO_Frm.New_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_SI_Frm Then
      SI_Frm.New_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_RC_Frm Then
      RC_Frm.New_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_JE_Frm Then
      JE_Frm.New_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_GE_Frm Then
      GE_Frm.New_Btm.PerformClick()
    End If

  End Sub


  ''' <summary>
  ''' Back menu item simply reuses the Back_Btm handler.
  ''' </summary>
  Private Sub BackInMenu_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Back_Tsm.Click

    On Error Resume Next

    Back_Btm.PerformClick()

  End Sub


  Private Sub Exit_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_Tsm.Click

    On Error Resume Next

    ' Closes the main window, which also closes its MDI children.
    Me.Close()

  End Sub


  Private Sub Home_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Home_Tsm.Click

    On Error Resume Next

    ' Reuses the Home_Btm logic so menu and button behave alike.
    Home_Btm.PerformClick()

  End Sub


  Private Sub Print_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print_Tsm.Click

    Try
      ' Zoom 2 shows the preview at 200%. The margins of 25 are in hundredths of an inch, so a
      ' quarter inch on every side of a landscape page.
      PrintPreviewDialog1.PrintPreviewControl.Zoom = 2
      PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Left = 25
      PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Right = 25
      PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Top = 25
      PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
      PrintForm1.Form.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
      PrintForm1.Form.AutoSize = False
      PrintForm1.Form.Size = Me.Size
      ' With no active child, ActiveMdiChild is Nothing and reading its Text throws; the Catch
      ' reports that as an error message instead of printing.
      PrintForm1.DocumentName = Me.ActiveMdiChild.Text
      PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True

      ' PrintToPreview makes Print open a preview rather than send to the printer. Only the client
      ' area of the active child is captured, not the main window.
      PrintForm1.PrintAction = Drawing.Printing.PrintAction.PrintToPreview
      PrintForm1.Print(ActiveMdiChild, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub


  Private Sub PrintPreview_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreview_Tsm.Click

    Try
      ' Same settings and preview flow as Print_Tsm_Click; both menu items open the preview.
      PrintPreviewDialog1.PrintPreviewControl.Zoom = 2
      PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Left = 25
      PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Right = 25
      PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Top = 25
      PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
      PrintForm1.Form.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
      PrintForm1.Form.AutoSize = False
      PrintForm1.Form.Size = Me.Size
      PrintForm1.DocumentName = Me.ActiveMdiChild.Text
      PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True

      PrintForm1.PrintAction = Drawing.Printing.PrintAction.PrintToPreview
      PrintForm1.Print(ActiveMdiChild, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)
    Catch ex As Exception
      MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub


  Private Sub ExitEntry_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitEntry_Tsm.Click

    On Error Resume Next

    ' Closing the current entry reuses Close_Btm's rule, so on the home form it closes the main
    ' window.
    Close_Btm.PerformClick()

  End Sub


  Private Sub Edit_tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_tsm.Click

    On Error Resume Next

    ' Edit goes to the active entry form's own Edit button, for the same five forms as New.
    If Me.ActiveMdiChild Is My.Forms.m_SO_Frm Then
      SO_Frm.Edit_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_SI_Frm Then
      SI_Frm.Edit_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_RC_Frm Then
      RC_Frm.Edit_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_JE_Frm Then
      JE_Frm.Edit_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_GE_Frm Then
      GE_Frm.Edit_Btm.PerformClick()
    End If

  End Sub


  Private Sub Validate_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Validate_Tsm.Click

    On Error Resume Next

    ' Validate follows the same five-form dispatch.
    If Me.ActiveMdiChild Is My.Forms.m_SO_Frm Then
      SO_Frm.Validate_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_SI_Frm Then
      SI_Frm.Validate_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_RC_Frm Then
      RC_Frm.Validate_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_JE_Frm Then
      JE_Frm.Validate_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_GE_Frm Then
      GE_Frm.Validate_Btm.PerformClick()
    End If

  End Sub


  Private Sub Save_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Tsm.Click

    On Error Resume Next

    ' Save follows the same five-form dispatch; any error in the child's handler is skipped here.
    If Me.ActiveMdiChild Is My.Forms.m_SO_Frm Then
      SO_Frm.Save_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_SI_Frm Then
      SI_Frm.Save_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_RC_Frm Then
      RC_Frm.Save_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_JE_Frm Then
      JE_Frm.Save_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_GE_Frm Then
      GE_Frm.Save_Btm.PerformClick()
    End If

  End Sub


  Private Sub Cancel_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Tsm.Click

    On Error Resume Next

    ' Cancel follows the same five-form dispatch.
    If Me.ActiveMdiChild Is My.Forms.m_SO_Frm Then
      SO_Frm.Cancel_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_SI_Frm Then
      SI_Frm.Cancel_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_RC_Frm Then
      RC_Frm.Cancel_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_JE_Frm Then
      JE_Frm.Cancel_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_GE_Frm Then
      GE_Frm.Cancel_Btm.PerformClick()
    End If

  End Sub


  Private Sub Copy_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copy_Tsm.Click

    On Error Resume Next

    ' Only three forms take Copy; with the invoice or receipt form active the item does nothing.
    If Me.ActiveMdiChild Is My.Forms.m_SO_Frm Then
      SO_Frm.Copy_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_JE_Frm Then
      JE_Frm.Copy_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_GE_Frm Then
      GE_Frm.Copy_Btm.PerformClick()
    End If

  End Sub


  Private Sub Delete_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_Tsm.Click

    On Error Resume Next

    ' Delete follows the full five-form dispatch.
    If Me.ActiveMdiChild Is My.Forms.m_SO_Frm Then
      SO_Frm.Delete_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_SI_Frm Then
      SI_Frm.Delete_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_RC_Frm Then
      RC_Frm.Delete_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_JE_Frm Then
      JE_Frm.Delete_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_GE_Frm Then
      GE_Frm.Delete_Btm.PerformClick()
    End If

  End Sub


  Private Sub ExportToExcel_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcel_Tsm.Click

    On Error Resume Next

    ' Export is wired for the order and invoice forms only.
    If Me.ActiveMdiChild Is My.Forms.m_SO_Frm Then
      SO_Frm.ExportToExcel_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_SI_Frm Then
      SI_Frm.ExportToExcel_Btm.PerformClick()
    End If

  End Sub


  Private Sub ExportToPDF_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToPDF_Tsm.Click

    On Error Resume Next

    ' PDF export is limited to the same two forms as Excel export.
    If Me.ActiveMdiChild Is My.Forms.m_SO_Frm Then
      SO_Frm.ExportToPdf_Btm.PerformClick()
    ElseIf Me.ActiveMdiChild Is My.Forms.m_SI_Frm Then
      SI_Frm.ExportToPdf_Btm.PerformClick()
    End If

  End Sub


  Private Sub Reverse_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reverse_Tsm.Click

    On Error Resume Next

    ' Reverse applies to JE_Frm alone.
    If Me.ActiveMdiChild Is My.Forms.m_JE_Frm Then JE_Frm.Reverse_Btm.PerformClick()

  End Sub


  Private Sub NewSO_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSO_Tsm.Click

    On Error Resume Next
    ' DBConnected is read right after DBCheckCommunicated runs; when it is False the form is not
    ' opened at all.
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    SO_Frm.MdiParent = Me
    SO_Frm.Show()
    SO_Frm.Focus()

    ' A new entry is started only when the form is not already editing, so an entry in progress is
    ' not replaced. Otherwise a status message is shown and InfoTimer is enabled.
    If SO_Frm.EditMode = False Then
      SO_Frm.New_Btm.PerformClick()
    Else
      ToolStripStatusLabel.Text = "A new entry is already in progress!"
      InfoTimer.Enabled = True
    End If

  End Sub


  Private Sub NewSI_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSI_Tsm.Click

    On Error Resume Next
    ' Same connection check and new-entry guard as NewSO_Tsm_Click, for the invoice form.
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    SI_Frm.MdiParent = Me
    SI_Frm.Show()
    SI_Frm.Focus()

    If SI_Frm.EditMode = False Then
      SI_Frm.New_Btm.PerformClick()
    Else
      ToolStripStatusLabel.Text = "A new entry is already in progress!"
      InfoTimer.Enabled = True
    End If

  End Sub


  Private Sub NewRC_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewRC_Tsm.Click

    On Error Resume Next
    ' Same flow for RC_Frm.
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    RC_Frm.MdiParent = Me
    RC_Frm.Show()
    RC_Frm.Focus()

    If RC_Frm.EditMode = False Then
      RC_Frm.New_Btm.PerformClick()
    Else
      ToolStripStatusLabel.Text = "A new entry is already in progress!"
      InfoTimer.Enabled = True
    End If

  End Sub


  Private Sub NewJE_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewJE_Tsm.Click

    On Error Resume Next
    ' Same flow for JE_Frm.
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    JE_Frm.MdiParent = Me
    JE_Frm.Show()
    JE_Frm.Focus()

    If JE_Frm.EditMode = False Then
      JE_Frm.New_Btm.PerformClick()
    Else
      ToolStripStatusLabel.Text = "A new entry is already in progress!"
      InfoTimer.Enabled = True
    End If

  End Sub


  Private Sub NewGE_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGE_Tsm.Click

    On Error Resume Next
    ' Same flow for GE_Frm.
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    GE_Frm.MdiParent = Me
    GE_Frm.Show()
    GE_Frm.Focus()

    If GE_Frm.EditMode = False Then
      GE_Frm.New_Btm.PerformClick()
    Else
      ToolStripStatusLabel.Text = "A new entry is already in progress!"
      InfoTimer.Enabled = True
    End If

  End Sub


  Private Sub NewAccount_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewAccount_Tsm.Click

    On Error Resume Next
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    ' When idle, the form is closed so the Show below works on a fresh instance. The second check
    ' then passes and the click chain runs; a form that is editing or creating is left alone and
    ' only the status message appears.
    If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then Control_Frm.Close()
    Control_Frm.MdiParent = Me
    Control_Frm.Show()
    Control_Frm.Focus()

    If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then
      ' Follows the same click path a user would take, Tools then Accounts then COA_Btm, and ends
      ' on New_Btm.
      Control_Frm.Tools_Btm.PerformClick()
      Control_Frm.Accounts_Btm.PerformClick()
      Control_Frm.COA_Btm.PerformClick()
      Control_Frm.New_Btm.PerformClick()
    Else
      ToolStripStatusLabel.Text = "A new account is already in progress!"
      InfoTimer.Enabled = True
    End If

  End Sub


  Private Sub NewCustomer_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewCustomer_Tsm.Click

    On Error Resume Next
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    ' Same guard as NewAccount_Tsm_Click. The click path goes through Customer_Btm and ends on
    ' CustNew_Btm, and the busy message shown is the same account text.
    If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then Control_Frm.Close()
    Control_Frm.MdiParent = Me
    Control_Frm.Show()
    Control_Frm.Focus()

    If Control_Frm.EditMode = False And Control_Frm.CreateMode = False Then
      Control_Frm.Tools_Btm.PerformClick()
      Control_Frm.Accounts_Btm.PerformClick()
      Control_Frm.Customer_Btm.PerformClick()
      Control_Frm.CustNew_Btm.PerformClick()
    Else
      ToolStripStatusLabel.Text = "A new account is already in progress!"
      InfoTimer.Enabled = True
    End If

  End Sub


  Private Sub ViewChartMtlySalesr_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewChartMtlySalesr_Tsm.Click

    On Error Resume Next
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    SalesAnalysis_Frm.MdiParent = Me
    SalesAnalysis_Frm.Show()
    ' Report settings are applied after Show, so they override whatever the form sets up when it
    ' opens.
    SalesAnalysis_Frm.ReportBy_Cbx.Text = "Account"
    SalesAnalysis_Frm.Chart_Btn.Checked = True
    SalesAnalysis_Frm.Focus()

  End Sub


  Private Sub ViewTopCustomers_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewTopCustomers_Tsm.Click

    On Error Resume Next
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    SalesAnalysis_Frm.MdiParent = Me
    SalesAnalysis_Frm.Show()
    ' Table view grouped by customer, with the integer 10 converted to the text "10" for the top-N
    ' box.
    SalesAnalysis_Frm.Table_Rbn.Checked = True
    SalesAnalysis_Frm.ReportBy_Cbx.Text = "Customer"
    SalesAnalysis_Frm.ShowTop_Txt.Text = 10
    SalesAnalysis_Frm.Focus()

  End Sub


  Private Sub ViewUnpaidSI_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewUnpaidSI_Tsm.Click

    On Error Resume Next
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    InvoicingCollection_Frm.MdiParent = Me
    InvoicingCollection_Frm.Show()
    ' Reset runs before the filters are set so earlier choices do not carry over. The type and
    ' status combos then select overdue invoices.
    InvoicingCollection_Frm.Reset()
    InvoicingCollection_Frm.Type_Cbx.Text = "Invoices"
    InvoicingCollection_Frm.Status_Cbx.Text = "Overdue"

    InvoicingCollection_Frm.Focus()

  End Sub


  Private Sub ViewBS_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewBS_Tsm.Click

    On Error Resume Next
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    FinancialStatements_Frm.MdiParent = Me
    FinancialStatements_Frm.Show()
    ' Reset first, then list index 0; the profit-and-loss handler below differs only by choosing
    ' index 1.
    FinancialStatements_Frm.Reset_Btm.PerformClick()
    FinancialStatements_Frm.Stat_Type_Lst.SelectedIndex = 0

    FinancialStatements_Frm.Focus()

  End Sub


  Private Sub ViewPnL_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPnL_Tsm.Click

    On Error Resume Next
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    FinancialStatements_Frm.MdiParent = Me
    FinancialStatements_Frm.Show()
    FinancialStatements_Frm.Reset_Btm.PerformClick()
    ' Same reset-then-select sequence as ViewBS_Tsm_Click, with index 1.
    FinancialStatements_Frm.Stat_Type_Lst.SelectedIndex = 1
    FinancialStatements_Frm.Focus()

  End Sub


  Private Sub ViewUnappliedRC_Tsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewUnappliedRC_Tsm.Click

    On Error Resume Next
    DBCheckCommunicated()
    If DBConnected = False Then Exit Sub

    InvoicingCollection_Frm.MdiParent = Me
    InvoicingCollection_Frm.Show()
    ' Same reset-then-filter sequence as the unpaid-invoices item, here selecting unapplied
    ' receipts.
    InvoicingCollection_Frm.Reset()
    InvoicingCollection_Frm.Type_Cbx.Text = "Receipts"
    InvoicingCollection_Frm.Status_Cbx.Text = "Unapplied"
    InvoicingCollection_Frm.Focus()

  End Sub

#End Region

End Class
