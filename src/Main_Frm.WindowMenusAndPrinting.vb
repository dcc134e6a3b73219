' Hosts the MDI parent form's window-level behaviour: a registry-backed trial check,
' File/View/Window/Help menu handlers, print and preview of the active child, status-bar timers,
' and buttons that open module forms as MDI children. State shared across handlers lives in form
' fields set outside these methods: SaveCounter, Tip_Index and InfoTimerX drive the three timers,
' m_ChildFormNumber numbers new windows, and FolderPath and URL are read or written here. Most
' handlers use On Error Resume Next, so a failing statement is skipped and the rest of the handler
' still runs. The print handlers instead catch errors and show them in a message box.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Drawing.Printing


Partial Public Class Main_Frm
    Inherits System.Windows.Forms.Form

#Region " Trial Period Code "
    ''' <summary>
    ''' Keeps two dates under app "SCS", section "Param" via SaveSetting/GetSetting: FRD (read into
    ''' Trial_Ends) is the first run day and never changes; LRD (read into Trial_Begins) is the
    ''' latest run day seen. A run is refused if the first run day lies in the future, more than 30
    ''' days have passed since it, or today is earlier than the latest recorded run.
    ''' </summary>
    Sub Trial_Version()
        On Error Resume Next

        Dim Trial_Begins As Date
        Dim Trial_Ends As Date
        Dim Lastrundate As Date
        Dim PeriodofRuns As Integer

        PeriodofRuns = 30
        ' Formatting and converting back to Date drops the time part, so today compares by day
        ' against the stored dates.
        Lastrundate = Format(Now(), "M/d/yy")

        'Calculate the Trail Period
        Trial_Begins = GetSetting("SCS", "Param", "LRD", "1/1/2000")
        Trial_Ends = GetSetting("SCS", "Param", "FRD", "1/1/2000")

        Dim trialOK As Boolean = False
        ' Both reads return the "1/1/2000" default only when nothing has been saved yet, so this
        ' branch is the first run and stamps both keys with today.
        If Trial_Begins = "1/1/2000" Then
            MsgBox("Thank you for installing Spend Control Solution software. You trial period will expire in 30 days.")
            SaveSetting("SCS", "Param", "LRD", Lastrundate)
            SaveSetting("SCS", "Param", "FRD", Lastrundate)

        End If

        ' Re-read so a first run sees the values it just saved rather than the defaults.
        Trial_Begins = GetSetting("SCS", "Param", "LRD", "1/1/2000")
        Trial_Ends = GetSetting("SCS", "Param", "FRD", "1/1/2000")

        ' A first run day later than today means the clock is behind what was recorded, so the
        ' trial is refused.
        If Trial_Ends > Lastrundate Then
            trialOK = False
        ElseIf Now > DateAdd("d", PeriodofRuns, Trial_Ends) Then
            trialOK = False
        Else
            ' Today after the last recorded run advances LRD. Today equal to it is allowed
            ' unchanged. Today earlier than it falls to the refusal below.
            If Lastrundate > Trial_Begins Then
                SaveSetting("SCS", "Param", "LRD", Lastrundate)
                trialOK = True
            ElseIf Lastrundate = Format(Trial_Begins, "M/d/yy") Then
                trialOK = True
            Else
                trialOK = False
            End If
        End If

        ' On refusal, Yes opens the vendor page in the default handler. Either answer then reaches
        ' End, which stops the process at once.
        If trialOK = False Then
            If MsgBox("Your Trial period has expired! Would you like to purchase Spend Control Solution Software!", vbYesNo, "SCS") = vbYes Then
                Dim url = "http://www.softwarevendor.example"
                System.Diagnostics.Process.Start(url)
            End If
            End
            Application.Exit()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Writes the shared FolderPath field: the per-user local application data folder on Windows
    ''' version 6 and later, otherwise the folder the executable runs from.
    ''' </summary>
    Sub CopyFile()
        If Environment.OSVersion.Version.Major >= 6 Then
            FolderPath = Application.LocalUserAppDataPath
        Else
            FolderPath = My.Application.Info.DirectoryPath
        End If
        Dim Des_Path As String
    End Sub

    ''' <summary>
    ''' Plain Form children are titled from m_ChildFormNumber, which only grows here. The first is
    ''' "Window 1", and closing a window does not free its number.
    ''' </summary>
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs) Handles NewWindowToolStripMenuItem.Click
        ' Create a new instance of the form to be created.
        Dim ChildForm As New Form
        ' Make it a child of this MDI form before showing it.
        ChildForm.MdiParent = Me

        m_ChildFormNumber += 1
        ChildForm.Text = "Window " & m_ChildFormNumber

        ChildForm.Show()
    End Sub

    ''' <summary>
    ''' The dialog opens in My Documents, with text files as the first filter and all files as the
    ''' second.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim dlg As New SaveFileDialog
            dlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            dlg.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

            If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                Dim FileName As String = dlg.FileName
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Every statement after the first resizes a form's default instance. Each grid panel height is
    ''' its main panel minus 115 (40 + 75), e.g. 600 gives 515, the same whether the toolbar is
    ''' being shown or hidden. On Error Resume Next lets the remaining forms resize if one fails.
    ''' </summary>
    Private Sub ToolBarToolStripMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.CheckedChanged
        On Error Resume Next

        Main_Tsp.Visible = ToolBarToolStripMenuItem.Checked
        AccStatement_Frm.Grid_Pnl.Height = AccStatement_Frm.Main_Pnl.Height - 40 - 75
        CustStatement_Frm.Grid_Pnl.Height = CustStatement_Frm.Main_Pnl.Height - 40 - 75
        FinancialStatements_Frm.Grid_Pnl.Height = FinancialStatements_Frm.Main_Pnl.Height - 40 - 75
        ProfitAndLoss_Frm.Grid_Pnl.Height = ProfitAndLoss_Frm.Main_Pnl.Height - 40 - 75
        InvoicingCollection_Frm.Grid_Pnl.Height = InvoicingCollection_Frm.Main_Pnl.Height - 40 - 75
        SalesAnalysis_Frm.Grid_Pnl.Height = SalesAnalysis_Frm.Main_Pnl.Height - 40 - 75

    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click

        On Error Resume Next
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        On Error Resume Next
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        On Error Resume Next
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        On Error Resume Next
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        On Error Resume Next
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' The item is disabled first so it cannot be re-entered while children close. MdiChildren is
    ''' an array taken before the loop, so closing forms does not disturb the iteration.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CloseAllToolStripMenuItem.Click
        Try
            CloseAllToolStripMenuItem.Enabled = False
            For Each childForm As Form In Me.MdiChildren
                ' The form held in My.Forms.m_MainC_Frm is kept open as the home window.
                If Not childForm Is My.Forms.m_MainC_Frm Then
                    childForm.Close()
                End If
            Next

            ' More than one child still open means some form refused to close, e.g. by cancelling
            ' FormClosing, so the opened-forms button and this item stay available. With only the
            ' home form left, the button hides and the item stays disabled.
            If MdiChildren.Count > 1 Then
                OpenedForms_Btm.Visible = True
                CloseAllToolStripMenuItem.Enabled = True
            Else
                OpenedForms_Btm.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads stored preferences and mirrors them into the bars and their menu checks. Setting
    ''' ToolBarToolStripMenuItem.Checked to a new value raises CheckedChanged, so the toolbar
    ''' handler's panel resize runs as well.
    ''' </summary>
    Sub GetSettings()
        On Error Resume Next
        Settings.GetSettings()
        If Settings.Statusbar = True Then
            StatusStrip.Visible = True
            StatusBarToolStripMenuItem.Checked = True
        Else
            StatusStrip.Visible = False
            StatusBarToolStripMenuItem.Checked = False
        End If


        If Settings.Toolbar = True Then
            Main_Tsp.Visible = True
            ToolBarToolStripMenuItem.Checked = True
        Else
            Main_Tsp.Visible = False
            ToolBarToolStripMenuItem.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Blinks the save indicator while SaveCounter counts ticks. Starting from 0, ten ticks toggle
    ''' it and show "Saving....", and the eleventh hides it, shows "Ready" and stops the timer.
    ''' Nothing here sets SaveCounter back to 0, so whoever starts Timer1 must reset it first.
    ''' Errors are swallowed without notice.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            If SaveCounter = 10 Then
                ToolStripStatusSave.Visible = False
                ToolStripStatusLabel.Text = "Ready"
                Timer1.Enabled = False
            Else
                If ToolStripStatusSave.Visible = True Then
                    ToolStripStatusSave.Visible = False
                ElseIf ToolStripStatusSave.Visible = False Then
                    ToolStripStatusSave.Visible = True
                End If
                ToolStripStatusLabel.Text = "Saving...."
                SaveCounter = SaveCounter + 1
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sends the active MDI child straight to the printer in landscape. Margins are in hundredths
    ''' of an inch, so 25 gives a quarter inch on every side. With no active child, reading its Text
    ''' throws, and the error appears in the message box.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 2
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Left = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Right = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Top = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
            PrintForm1.Form.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
            PrintForm1.Form.AutoSize = True
            PrintForm1.Form.Size = Me.Size
            PrintForm1.DocumentName = Me.ActiveMdiChild.Text
            PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
            PrintForm1.PrintAction = PrintAction.PrintToPrinter
            ' Scrollable prints the child's whole scrollable area, not just its visible part.
            PrintForm1.Print(Me.ActiveMdiChild, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.Scrollable)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same page setup as Print, but PrintToPreview shows the page on screen instead of printing
    ''' it.
    ''' </summary>
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 2

            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Left = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Right = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Top = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
            PrintForm1.Form.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
            PrintForm1.Form.AutoSize = True
            PrintForm1.Form.Size = Me.Size
            PrintForm1.DocumentName = Me.ActiveMdiChild.Text
            PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
            PrintForm1.PrintAction = PrintAction.PrintToPreview
            PrintForm1.Print(Me.ActiveMdiChild, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.Scrollable)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        On Error Resume Next
        About_Frm.ShowDialog()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        DocumentationIndex_Frm.Show()
        DocumentationIndex_Frm.Focus()
        DocumentationIndex_Frm.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndex_Tsm.Click
        On Error Resume Next
        DocumentationIndex_Frm.Show()
        DocumentationIndex_Frm.Focus()
        DocumentationIndex_Frm.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Passes the support address, built by appending "/support" to the URL field, to the xdg-open
    ''' desktop opener. Any failure to start it is ignored.
    ''' </summary>
    Private Sub ContactUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Support_Tsm.Click
        On Error Resume Next
        Process.Start("xdg-open", URL + "/support")
    End Sub

    ''' <summary>
    ''' Tip_Index counts the characters of Tip revealed so far, one per tick. When it reaches the
    ''' tip's length, it is reset to 0 and the timer stops, but the increment below still runs. A
    ''' 5-character tip therefore leaves Tip_Index at 1 for the next start.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Dim TipLength As Integer
        Dim Text As String
        TipLength = Len(Tip)
        Text = "Guide: " & Mid(Tip, 1, Tip_Index)
        If Tip_Index = TipLength Then
            Tip_Index = 0
            Timer2.Enabled = False
        End If
        Tip_Index = Tip_Index + 1

    End Sub

    Private Sub Home_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        MainC_Frm.Focus()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 2
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Left = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Right = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Top = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
            PrintForm1.Form.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
            PrintForm1.Form.AutoSize = True
            PrintForm1.Form.Size = Me.Size
            PrintForm1.DocumentName = Me.ActiveMdiChild.Text
            PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
            PrintForm1.PrintAction = PrintAction.PrintToPreview
            PrintForm1.Print(Me.ActiveMdiChild, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.Scrollable)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        DocumentationIndex_Frm.Show()
        DocumentationIndex_Frm.Focus()
        DocumentationIndex_Frm.WindowState = FormWindowState.Normal
    End Sub


    ''' <summary>
    ''' Clears the status text after a delay counted in ticks. After the check, the counter is reset
    ''' to 0 and then incremented to 1, so the first run, from 0, clears on tick 26 and later runs
    ''' clear on tick 25.
    ''' </summary>
    Private Sub InfoTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoTimer.Tick
        On Error Resume Next
        If InfoTimerX = 25 Then
            ToolStripStatusLabel.Text = ""
            InfoTimer.Enabled = False
            InfoTimerX = 0
        End If
        InfoTimerX = InfoTimerX + 1
    End Sub

    ''' <summary>
    ''' Each opener below works on a form's default instance: it parents it to this MDI form, shows
    ''' it and brings it forward. Accessing a default instance after its form was closed creates a
    ''' fresh one.
    ''' </summary>
    Private Sub Control_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Control_Btm.Click
        On Error Resume Next
        Control_Frm.MdiParent = Me
        Control_Frm.Show()
        Control_Frm.Focus()
    End Sub

    Private Sub SalesSO_Tsb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        SO_Frm.MdiParent = Me
        SO_Frm.Show()
        SO_Frm.Focus()
    End Sub

    Private Sub SalesStatusReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        InvoicingCollection_Frm.MdiParent = Me
        InvoicingCollection_Frm.Show()
        InvoicingCollection_Frm.Focus()
    End Sub


    Private Sub SalesRC_Tsb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        RC_Frm.MdiParent = Me
        RC_Frm.Show()
        RC_Frm.Focus()
    End Sub

    Private Sub EntriesJE_Tsb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        JE_Frm.MdiParent = Me
        JE_Frm.Show()
        JE_Frm.Focus()
    End Sub

    Private Sub Ledger_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        AccStatement_Frm.MdiParent = Me
        AccStatement_Frm.Show()
        AccStatement_Frm.Focus()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        CustStatement_Frm.MdiParent = Me
        CustStatement_Frm.Show()
        CustStatement_Frm.Focus()
    End Sub

    ''' <summary>
    ''' Stretches the navigation strip to the form's full width whenever the form is resized.
    ''' </summary>
    Private Sub Main_Frm_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        Navigation_Tsp.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Same landscape preview of the active child as Print Preview, started from the snapshot
    ''' button.
    ''' </summary>
    Private Sub ToolStripButton1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Snapshot_Btm.Click
        Try
            PrintPreviewDialog1.PrintPreviewControl.Zoom = 2
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Left = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Right = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Top = 25
            PrintForm1.PrinterSettings.DefaultPageSettings.Margins.Bottom = 25
            PrintForm1.Form.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
            ' Like File > Print and Print Preview, this one leaves AutoSize off, so the captured
            ' form keeps the size set on the next line.
            PrintForm1.Form.AutoSize = False
            ' Here AutoSize was just set to False, unlike the Print and Print Preview handlers,
            ' which set it True, so the Size assigned here is not changed by auto-sizing.
            PrintForm1.Form.Size = Me.Size
            PrintForm1.DocumentName = Me.ActiveMdiChild.Text
            PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = True
            PrintForm1.PrintAction = PrintAction.PrintToPreview
            PrintForm1.Print(Me.ActiveMdiChild, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.Scrollable)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' SO_Btm opens the same SO_Frm instance as SalesSO_Tsb, so either one brings back an already
    ''' open order window.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SO_Btm.Click
        On Error Resume Next
        SO_Frm.MdiParent = Me
        SO_Frm.Show()
        SO_Frm.Focus()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SI_Btm.Click
        On Error Resume Next
        SI_Frm.MdiParent = Me
        SI_Frm.Show()
        SI_Frm.Focus()
    End Sub

    Private Sub Receipt_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Receipt_Btm.Click
        On Error Resume Next
        RC_Frm.MdiParent = Me
        RC_Frm.Show()
        RC_Frm.Focus()
    End Sub

    ''' <summary>
    ''' CustStatement_Btm and CustomerStatement_Btm both reach the same CustStatement_Frm instance.
    ''' </summary>
    Private Sub CustStatement_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustStatement_Btm.Click
        On Error Resume Next
        CustStatement_Frm.MdiParent = Me
        CustStatement_Frm.Show()
        CustStatement_Frm.Focus()
    End Sub

    Private Sub SalesColecTracking_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicingColecTracking_Btm.Click
        On Error Resume Next
        InvoicingCollection_Frm.MdiParent = Me
        InvoicingCollection_Frm.Show()
        InvoicingCollection_Frm.Focus()
    End Sub


    Private Sub JE_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JE_Btm.Click
        On Error Resume Next
        JE_Frm.MdiParent = Me
        JE_Frm.Show()
        JE_Frm.Focus()
    End Sub

    Private Sub SummaryReport_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerStatement_Btm.Click
        On Error Resume Next
        CustStatement_Frm.MdiParent = Me
        CustStatement_Frm.Show()
        CustStatement_Frm.Focus()
    End Sub

    Private Sub AccountLedger_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountStatement_Btm.Click
        On Error Resume Next
        AccStatement_Frm.MdiParent = Me
        AccStatement_Frm.Show()
        AccStatement_Frm.Focus()
    End Sub
End Class
