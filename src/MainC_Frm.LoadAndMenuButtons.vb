' Drives the main control screen, which sits inside Main_Frm as an MDI child and works as a
' launcher for the other work forms. On load it sizes itself from the heights of Main_Frm's menu
' strip and tool strip. On activation it updates Main_Frm's navigation buttons and status text.
' Top-level buttons open a sub-panel of further buttons framed by HorSelection_Pnl, and sub-panel
' buttons attach a form to Main_Frm and show it. ClearControl is the common reset, run before any
' sub-panel opens and on Escape or a background click, and one button empties the transaction
' tables through ADODB.
Imports ADODB
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class MainC_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escape runs the same reset as a click on Control_Pnl or Main_Pnl.
    ''' </summary>
    Private Sub MainC_Frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            ClearControl()
        End If
    End Sub

    ''' <summary>
    ''' Layout is derived from Main_Frm, so Main_Frm must already have its size when this form
    ''' loads.
    ''' </summary>
    Private Sub MainC_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any layout error is swallowed, so the steps after the failing line are skipped without
        ' notice.
        Try

            Dim o As Control
            Me.Dock = DockStyle.Fill
            Me.Width = Main_Frm.Width - 5
            ' Height leaves room for the menu strip, the tool strip and a 25-pixel margin; a
            ' parent 800 high with a 24-pixel menu and a 25-pixel tool strip gives 800 - 24 - 25 -
            ' 25 = 726.
            Me.Height = Main_Frm.Height - Main_Frm.MenuStrip.Height - Main_Frm.Main_Tsp.Height - 25
            ' With the same figures Top is 24 - 25 + 10 = 9.
            Me.Top = Main_Frm.MenuStrip.Height - Main_Frm.Main_Tsp.Height + 10: Me.Left = 0

            Main_Pnl.Width = Me.Width
            Main_Pnl.Left = 0
            ' Puts the selection outline directly below Control_Pnl; its Left is set later by
            ' whichever top-level button is clicked.
            HorSelection_Pnl.Top = Control_Pnl.Height + Control_Pnl.Top

            ' Each child sits 3 pixels in from the outline's corner, which is why the click
            ' handlers make the outline 3 pixels wider and taller than the sub-panel it frames.
            For Each o In HorSelection_Pnl.Controls
                o.Top = 3
                o.Left = 3
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs each time this form gains focus among Main_Frm's children.
    ''' </summary>
    Private Sub MainC_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Try

            Main_Frm.Entry_Mnu.Visible = False

            Main_Frm.FormTxt.Text = ""
            ' Back and Home, on both the tool bar and the menu, are disabled while this form is
            ' the active child and enabled otherwise.
            If Main_Frm.ActiveMdiChild Is Me Then
                Main_Frm.Back_Btm.Enabled = False
                Main_Frm.Home_Btm.Enabled = False
                Main_Frm.Home_Tsm.Enabled = False
                Main_Frm.Back_Tsm.Enabled = False
            Else
                Main_Frm.Back_Btm.Enabled = True
                Main_Frm.Home_Btm.Enabled = True
                Main_Frm.Home_Tsm.Enabled = True
                Main_Frm.Back_Tsm.Enabled = True
            End If
            Main_Frm.ToolStripStatusLabel.Text = "Ready"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MainC_Frm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Back) Then


        End If
    End Sub


    ''' <summary>
    ''' Opens Control_Frm the same way as Control_Btm_Click, but without running ClearControl first.
    ''' </summary>
    Private Sub MasterPer_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Control_Frm.MdiParent = Main_Frm
        Control_Frm.Show()
        Control_Frm.Focus()

    End Sub

    ''' <summary>
    ''' Shared pattern for the Sales, Entries, Reports and Analysis buttons: reset, move the outline
    ''' to the clicked button, highlight the button, show its sub-panel and focus the sub-panel's
    ''' first button so the keyboard can carry on at once.
    ''' </summary>
    Private Sub Sales_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sales_Btm.Click
        On Error Resume Next
        ClearControl()
        HorSelection_Pnl.Visible = True
        HorSelection_Pnl.Left = Sales_Btm.Left

        HorSelection_Pnl.BackColor = Color.LightGray
        Sales_Btm.BackColor = Color.LightSkyBlue

        Sales_Pnl.Visible = True
        ' A Sales_Pnl of 200 by 120 gives an outline of 203 by 123.
        HorSelection_Pnl.Width = Sales_Pnl.Width + 3
        HorSelection_Pnl.Height = Sales_Pnl.Height + 3

        SalesOrder_Btm.Focus()
    End Sub

    Private Sub Control_Pnl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Control_Pnl.Click
        On Error Resume Next
        ClearControl()
    End Sub

    ''' <summary>
    ''' SO_Frm is referenced directly, so this handler and SalesOrder_Btm2_Click act on the same
    ''' object on every click.
    ''' </summary>
    Private Sub SalesOrder_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesOrder_Btm.Click
        On Error Resume Next
        ' MdiParent is set before Show so the form opens inside Main_Frm; under On Error Resume
        ' Next a failing step does not stop the later ones.
        SO_Frm.MdiParent = Main_Frm
        SO_Frm.Show()
        SO_Frm.Focus()

    End Sub

    Private Sub SalesInvoice_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesInvoice_Btm.Click
        On Error Resume Next
        SI_Frm.MdiParent = Main_Frm
        SI_Frm.Show()
        SI_Frm.Focus()

    End Sub

    Private Sub Receipt_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Receipt_Btm.Click
        On Error Resume Next
        RC_Frm.MdiParent = Main_Frm
        RC_Frm.Show()
        RC_Frm.Focus()
    End Sub

    ''' <summary>
    ''' Unlike the other top-level buttons it shows no sub-panel; it resets and opens Control_Frm
    ''' directly.
    ''' </summary>
    Private Sub Control_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Control_Btm.Click
        On Error Resume Next


        ClearControl()

        Control_Frm.MdiParent = Main_Frm
        Control_Frm.Show()
        Control_Frm.Focus()
    End Sub

    Private Sub Entries_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Entries_Btm.Click
        On Error Resume Next
        ClearControl()
        HorSelection_Pnl.Visible = True
        HorSelection_Pnl.Left = Entries_Btm.Left

        HorSelection_Pnl.BackColor = Color.LightGray
        HorSelection_Pnl.Width = Entries_Pnl.Width + 3
        HorSelection_Pnl.Height = Entries_Pnl.Height + 3

        Entries_Btm.BackColor = Color.LightSkyBlue

        Entries_Pnl.Visible = True
        JE_Btm.Focus()

    End Sub

    Private Sub Main_Pnl_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Main_Pnl.Click
        On Error Resume Next
        ClearControl()

    End Sub

    Private Sub Reports_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reports_Btm.Click
        On Error Resume Next

        ClearControl()
        HorSelection_Pnl.Visible = True
        HorSelection_Pnl.Left = Reports_Btm.Left

        HorSelection_Pnl.BackColor = Color.LightGray
        HorSelection_Pnl.Width = Reports_Pnl.Width + 3
        HorSelection_Pnl.Height = Reports_Pnl.Height + 3


        Reports_Btm.BackColor = Color.LightSkyBlue

        Reports_Pnl.Visible = True
        FinancialStatements_Btm.Focus()

    End Sub

    ''' <summary>
    ''' Passes the documentation address to xdg-open, which opens it with the desktop's default
    ''' handler; if the launch fails the error is ignored.
    ''' </summary>
    Private Sub Help_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help_Btm.Click
        On Error Resume Next

        System.Diagnostics.Process.Start("xdg-open", URL + "/documentation")

    End Sub

    ''' <summary>
    ''' Bound to InvoicingCollection_Btm despite its name; InvoicingCollection_Btm2 opens the same
    ''' form.
    ''' </summary>
    Private Sub SalesCollection_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicingCollection_Btm.Click
        On Error Resume Next

        InvoicingCollection_Frm.MdiParent = Main_Frm
        InvoicingCollection_Frm.Show()
        InvoicingCollection_Frm.Focus()

    End Sub

    ''' <summary>
    ''' Bound to both JE_Btm and Button3, so either one opens JE_Frm.
    ''' </summary>
    Private Sub JE_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JE_Btm.Click, Button3.Click
        On Error Resume Next

        JE_Frm.MdiParent = Main_Frm
        JE_Frm.Show()
        JE_Frm.Focus()
    End Sub

    ''' <summary>
    ''' Empties eleven tables in the database file named by FolderPath and DBFileName; no
    ''' transaction wraps the deletes, so a failure part-way leaves the earlier tables already
    ''' emptied.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cn As New Connection
        Dim cmd As New Command
        Dim rst As New Recordset

        cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' Open sits outside the Try, so if it throws, the Finally does not run and the exception
        ' propagates, since this handler has no On Error.
        cn.Open()
        Try

            ' One Command is reused for every statement, with only CommandText changing.
            cmd.ActiveConnection = cn
            cmd.CommandText = "Delete * from Balances"
            cmd.Execute()

            cmd.CommandText = "Delete * from Movements"
            cmd.Execute()

            cmd.CommandText = "Delete * from GL"
            cmd.Execute()

            cmd.CommandText = "Delete * from Transactions"
            cmd.Execute()


            cmd.CommandText = "Delete * from SI"
            cmd.Execute()

            cmd.CommandText = "Delete * from SI_Details"
            cmd.Execute()

            cmd.CommandText = "Delete * from SO"
            cmd.Execute()

            cmd.CommandText = "Delete * from SO_Details"
            cmd.Execute()

            cmd.CommandText = "Delete * from RC"
            cmd.Execute()

            cmd.CommandText = "Delete * from RC_Details"
            cmd.Execute()

            cmd.CommandText = "Delete * from GE"
            cmd.Execute()

        Finally
            ' Closes the connection whether or not a delete threw; such an exception still
            ' propagates after the close.
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' CustStatement_Btm2_Click opens this same form in the same way.
    ''' </summary>
    Private Sub CustStatement_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustStatement_Btm.Click
        On Error Resume Next
        CustStatement_Frm.MdiParent = Main_Frm
        CustStatement_Frm.Show()
        CustStatement_Frm.Focus()
    End Sub

    ''' <summary>
    ''' Bound to GE_Btm and Button4, so both open GE_Frm.
    ''' </summary>
    Private Sub DE_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GE_Btm.Click, Button4.Click
        On Error Resume Next

        GE_Frm.MdiParent = Main_Frm
        GE_Frm.Show()
        GE_Frm.Focus()
    End Sub

    ''' <summary>
    ''' SalesAnalysis_Btm and SalesAnalysis_Btm2 each open the same SalesAnalysis_Frm.
    ''' </summary>
    Private Sub SalesReport_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesAnalysis_Btm.Click
        On Error Resume Next

        SalesAnalysis_Frm.MdiParent = Main_Frm
        SalesAnalysis_Frm.Show()
        SalesAnalysis_Frm.Focus()
    End Sub

    ''' <summary>
    ''' Same sub-panel pattern as Sales_Btm_Click, with ProfitAndLoss_Btm getting the focus.
    ''' </summary>
    Private Sub Analysis_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Analysis_Btm.Click
        On Error Resume Next

        ClearControl()
        HorSelection_Pnl.Visible = True
        HorSelection_Pnl.Left = Analysis_Btm.Left

        HorSelection_Pnl.BackColor = Color.LightGray
        HorSelection_Pnl.Width = Analysis_Pnl.Width + 3
        HorSelection_Pnl.Height = Analysis_Pnl.Height + 3

        Analysis_Btm.BackColor = Color.LightSkyBlue

        Analysis_Pnl.Visible = True
        ProfitAndLoss_Btm.Focus()
    End Sub

    Private Sub SalesReport_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesAnalysis_Btm2.Click
        On Error Resume Next

        SalesAnalysis_Frm.MdiParent = Main_Frm
        SalesAnalysis_Frm.Show()
        SalesAnalysis_Frm.Focus()
    End Sub

    Private Sub ProfitAndLoss_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfitAndLoss_Btm.Click
        On Error Resume Next

        ProfitAndLoss_Frm.MdiParent = Main_Frm
        ProfitAndLoss_Frm.Show()
        ProfitAndLoss_Frm.Focus()
    End Sub

    ''' <summary>
    ''' The Btm2 handlers from here on repeat the first-row buttons, opening SO_Frm, SI_Frm, RC_Frm,
    ''' CustStatement_Frm and InvoicingCollection_Frm in the same way.
    ''' </summary>
    Private Sub SalesOrder_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesOrder_Btm2.Click
        On Error Resume Next

        SO_Frm.MdiParent = Main_Frm
        SO_Frm.Show()
        SO_Frm.Focus()
    End Sub

    Private Sub SalesInvoice_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesInvoice_Btm2.Click
        On Error Resume Next

        SI_Frm.MdiParent = Main_Frm
        SI_Frm.Show()
        SI_Frm.Focus()
    End Sub

    Private Sub Receipt_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Receipt_Btm2.Click
        On Error Resume Next

        RC_Frm.MdiParent = Main_Frm
        RC_Frm.Show()
        RC_Frm.Focus()
    End Sub

    Private Sub CustStatement_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustStatement_Btm2.Click
        On Error Resume Next

        CustStatement_Frm.MdiParent = Main_Frm
        CustStatement_Frm.Show()
        CustStatement_Frm.Focus()
    End Sub

    Private Sub InvoicingCollection_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoicingCollection_Btm2.Click
        On Error Resume Next

        InvoicingCollection_Frm.MdiParent = Main_Frm
        InvoicingCollection_Frm.Show()
        InvoicingCollection_Frm.Focus()
    End Sub

End Class
