' Routes the main window's menu and toolbar commands to the right MDI child forms. Setup items
' reopen Control_Frm inside this window and drive it to one page by clicking its buttons in code,
' but only when it is neither editing nor creating an entry. Run and resize commands are passed to
' whichever known child forms are open or active. The opened-forms drop-down is rebuilt from the
' application's open forms on every click, and each entry activates its form by name. On Error
' Resume Next in most handlers means a failing step is skipped and the steps after it still run.
Partial Public Class Main_Frm
    Inherits System.Windows.Forms.Form

    Private Sub FiscalYear_Tsm_Click(sender As Object, e As System.EventArgs) _
        Handles FiscalYear_Tsm.Click
        On Error Resume Next
        ' Reopening Control_Frm mid-entry could lose unsaved work, so it is only reset when both
        ' EditMode and CreateMode are False; And (not AndAlso) reads both flags every time.
        If Not Control_Frm.EditMode And Not Control_Frm.CreateMode Then
            ' Closing and then showing again brings the form back at its initial setup page,
            ' whatever page it was on before.
            Control_Frm.Close()
            ' MdiParent has to be set before Show so the form opens inside this window rather than
            ' as a separate top-level window.
            Control_Frm.MdiParent = Me
            Control_Frm.Show()
            Control_Frm.Focus()
            ' The section button is clicked before the page button, in the same order a user would
            ' click them, so each page is reached from the initial setup view.
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.FYSettings_Btm.PerformClick()
        Else
            ' In the blocked case the form is brought forward, and the beep plus status text tell
            ' the user why nothing else happened.
            Control_Frm.Focus()
            Console.Beep()
            ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            ' Enabling InfoTimer goes with every status message shown here.
            InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub COA_Tsm_Click(sender As Object, e As System.EventArgs)
        On Error Resume Next
        If Not Control_Frm.EditMode And Not Control_Frm.CreateMode Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Me
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.Imports_Btm.PerformClick()
            ' Three clicks in a row: section, imports, then New on that page.
            Control_Frm.New_Btm.PerformClick()
        Else
            Control_Frm.Focus()
            Console.Beep()
            ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub CompanyInfo_Tsm_Click(sender As Object, e As System.EventArgs) _
        Handles CompanyInfo_Tsm.Click
        On Error Resume Next
        If Not Control_Frm.EditMode And Not Control_Frm.CreateMode Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Me
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.CompanyInfo_Btm.PerformClick()
            ' Focus moves to the company name box so the user can type straight away.
            Control_Frm.CompanyName_Txt.Focus()

        Else
            Control_Frm.Focus()
            Console.Beep()
            ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub ImportCustomers_Tsm_Click(sender As Object, e As System.EventArgs) _
        Handles ImportCustomers_Tsm.Click
        On Error Resume Next
        If Not Control_Frm.EditMode And Not Control_Frm.CreateMode Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Me
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.Imports_Btm.PerformClick()
            Control_Frm.ImportCustAcc_Btm.PerformClick()
        Else
            Control_Frm.Focus()
            Console.Beep()
            ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub ImportOB_Tsm_Click(sender As Object, e As System.EventArgs) _
        Handles ImportOB_Tsm.Click
        On Error Resume Next
        If Not Control_Frm.EditMode And Not Control_Frm.CreateMode Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Me
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.Imports_Btm.PerformClick()
            Control_Frm.OB_Btm.PerformClick()
        Else
            Control_Frm.Focus()
            Console.Beep()
            ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub Run_Tsm_Click(sender As Object, e As System.EventArgs)
        On Error Resume Next
        ' Select Case True runs the first Case whose expression is True, so this acts as an If on
        ' the active child.
        Select Case True
            Case Me.ActiveMdiChild Is AccStatement_Frm
                AccStatement_Frm.Run_Btm.PerformClick()
        End Select
    End Sub
    Private Sub Run_Tsm_Click_1(sender As Object, e As System.EventArgs) _
        Handles Run_Tsm.Click
        On Error Resume Next
        ' Run goes only to the active child and only if it is one of these six report forms. With
        ' any other child active, or none, nothing happens.
        If Me.ActiveMdiChild Is FinancialStatements_Frm Then
            FinancialStatements_Frm.Run_Btm.PerformClick()
        ElseIf Me.ActiveMdiChild Is AccStatement_Frm Then
            AccStatement_Frm.Run_Btm.PerformClick()
        ElseIf Me.ActiveMdiChild Is CustStatement_Frm Then
            CustStatement_Frm.Run_Btm.PerformClick()
        ElseIf Me.ActiveMdiChild Is SalesAnalysis_Frm Then
            SalesAnalysis_Frm.Run_Btm.PerformClick()
        ElseIf Me.ActiveMdiChild Is ProfitAndLoss_Frm Then
            ProfitAndLoss_Frm.Run_Btm.PerformClick()
        ElseIf Me.ActiveMdiChild Is InvoicingCollection_Frm Then
            InvoicingCollection_Frm.Run_Btm.PerformClick()
        End If
    End Sub
    Private Sub Documentation_Tsm_Click(sender As Object, e As System.EventArgs) _
        Handles Documentation_Tsm.Click
        On Error Resume Next
        ' Opens the documentation page with xdg-open, the desktop's default handler, using URL
        ' plus a fixed page path. If that fails, the error is swallowed.
        Process.Start("xdg-open", URL & "/documentation.html")

    End Sub
    Private Sub Help_Btm_Click(sender As Object, e As System.EventArgs) _
        Handles Help_Btm.Click
        On Error Resume Next
        ' Reuses the Documentation item's handler so both entry points behave the same.
        Documentation_Tsm.PerformClick()
    End Sub
    Private Sub DBConnection_Tsm_Click(sender As Object, e As System.EventArgs) _
        Handles DBConnection_Tsm.Click
        On Error Resume Next
        If Not Control_Frm.EditMode And Not Control_Frm.CreateMode Then
            Control_Frm.Close()
            Control_Frm.MdiParent = Me
            Control_Frm.Show()
            Control_Frm.Focus()
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.DBConfig_Btm.PerformClick()

        Else
            Control_Frm.Focus()
            Console.Beep()
            ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
            InfoTimer.Enabled = True
        End If
    End Sub
    Private Sub clickeventhandler(sender As Object, e As System.EventArgs)
        On Error Resume Next
        Dim f As Object
        ' Each drop-down item's Name was copied from a form's Name, so this finds the form by
        ' name. If two open forms share a name, only the first one found is activated.
        For Each f In My.Application.OpenForms
            If CType(sender, ToolStripMenuItem).Name = f.Name Then
                f.Activate()
                Exit For
            End If
        Next
    End Sub
    Private Sub Main_Tsp_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
        Handles Main_Tsp.ItemClicked
    End Sub
    Private Sub WindowsMenu_Click(sender As Object, e As System.EventArgs) _
        Handles WindowsMenu.Click
    End Sub
    Private Sub OpenedForms_Btm_Click(sender As Object, e As System.EventArgs) _
        Handles OpenedForms_Btm.Click
        On Error Resume Next
        ' The list is rebuilt from scratch on each click. Without the clear, entries would pile up
        ' and go stale as forms open and close.
        OpenedForms_Btm.DropDownItems.Clear()
        Dim fontBold As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        Dim x As Object
        For Each x In My.Application.OpenForms
            ' This window and the form named MainC_Frm are left out, so only the other open forms
            ' are listed.
            If Not x.name = Me.Name And Not x.name = "MainC_Frm" Then
                Dim i As New ToolStripMenuItem
                i.Name = x.name
                i.Text = x.text
                OpenedForms_Btm.DropDownItems.Add(i)
                ' Every new item gets the same handler, which finds its form again through the
                ' item's Name.
                AddHandler i.Click, AddressOf clickeventhandler
                ' AndAlso keeps the Name lookup from running when no MDI child is active. The
                ' active form's entry is highlighted and bold.
                If ActiveMdiChild IsNot Nothing AndAlso ActiveMdiChild.Name = CStr(x.name) Then
                    i.BackColor = Color.LightSkyBlue
                    i.Font = fontBold
                End If
            End If
        Next
    End Sub
    Private Sub CreateNew_Btm_Click(sender As Object, e As System.EventArgs) _
        Handles CreateNew_Btm.Click

    End Sub
    Private Sub View_Btm_Click(sender As Object, e As System.EventArgs) _
        Handles View_Btm.Click

    End Sub
    Private Sub Search_Txt_Click(sender As Object, e As System.EventArgs) _
        Handles Search_Txt.Click
    End Sub
    Private Sub InitialSetup_Btm_Click(sender As Object, e As System.EventArgs) _
        Handles InitialSetup_Btm.Click
        On Error Resume Next
        ' DBCheck runs first so that the CompanySet, FYSet and DBConnected flags read below are up
        ' to date.
        DBCheck()
        ' The company and fiscal year icons are only changed when their flag is True. If it is
        ' False, the image they already had stays.
        If CompanySet = True Then
            CompanyInfo_Tsm.Image = ImageList1.Images.Item(0)
        End If
        If FYSet = True Then
            FiscalYear_Tsm.Image = ImageList1.Images.Item(0)
        End If
        ' The connection item always gets an icon: index 1 when connected, index 2 when not.
        If DBConnected = True Then
            DBConnection_Tsm.Image = ImageList1.Images.Item(1)
        Else
            DBConnection_Tsm.Image = ImageList1.Images.Item(2)
        End If
    End Sub
    Private Sub CheckVersion_Tsm_Click(sender As Object, e As System.EventArgs) _
        Handles CheckVersion_Tsm.Click
        ' Shown modally and without On Error Resume Next, so an error here reaches the caller.
        VersionUpdate_Frm.ShowDialog()
    End Sub
    Private Sub Navigation_Tsp_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
        Handles Navigation_Tsp.ItemClicked

    End Sub
    Private Sub Main_Frm_Resize(sender As Object, e As System.EventArgs) _
        Handles Me.Resize
        On Error Resume Next
        Dim i As Form
        ' Each MDI child that is one of these twelve forms is told to lay itself out again. Any
        ' other child is left alone.
        For Each i In Me.MdiChildren
            Select Case True
                Case i Is Control_Frm
                    Control_Frm.Resizing()
                Case i Is InvoicingCollection_Frm
                    InvoicingCollection_Frm.Resizing()
                Case i Is ProfitAndLoss_Frm
                    ProfitAndLoss_Frm.Resizing()
                Case i Is SalesAnalysis_Frm
                    SalesAnalysis_Frm.Resizing()
                Case i Is JE_Frm
                    JE_Frm.Resizing()
                Case i Is GE_Frm
                    GE_Frm.Resizing()
                Case i Is SI_Frm
                    SI_Frm.Resizing()
                Case i Is SO_Frm
                    SO_Frm.Resizing()
                Case i Is RC_Frm
                    RC_Frm.Resizing()
                Case i Is AccStatement_Frm
                    AccStatement_Frm.Resizing()
                Case i Is CustStatement_Frm
                    CustStatement_Frm.Resizing()
                Case i Is FinancialStatements_Frm
                    FinancialStatements_Frm.Resizing()
            End Select
        Next
    End Sub
End Class
