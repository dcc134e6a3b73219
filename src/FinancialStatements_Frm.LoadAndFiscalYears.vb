Partial Public Class FinancialStatements_Frm
    Inherits System.Windows.Forms.Form

#Region "Open, Close Forms, Resize"
    Private Sub FinancialStatements_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            Main_Frm.FormTxt.Text = Me.Text
            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FinancialStatements_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error Resume Next
        Main_Frm.Save_Tsm.Enabled = False
        Main_Frm.Copy_Tsm.Enabled = False
        Main_Frm.FormTxt.Text = ""
    End Sub

    ''' <summary>
    ''' Kept in step with the sizing in Load. Grid_Pnl_SizeChanged makes DG_Report follow the
    ''' grid panel.
    ''' </summary>
    Public Sub Resizing()
        On Error Resume Next
        'Main_Pnl is a panel on the form with Dock = Fill
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height
        Grid_Pnl.Width = Main_Pnl.Width - 40
        Grid_Pnl.Height = Main_Pnl.Height - 40 - 75
    End Sub

    Private Sub FinancialStatements_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Dock = DockStyle.Fill
        Main_Frm.FormTxt.Text = Me.Text
        Main_Frm.CloseAllToolStripMenuItem.Enabled = True

        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height
        Grid_Pnl.Width = Main_Pnl.Width - 40
        Grid_Pnl.Height = Main_Pnl.Height - 40 - 75

        ' The stored report defaults of this user, as Reset_Btm restores them. ResetFormat reads
        ' the settings and sets the colours, decimals and currency format.
        ResetFormat()
        ExcludeZeros = Settings.ExcludeZeros
        ExcludeZeros_Chx.Checked = ExcludeZeros
        ExpandLevel = Settings.ExpandLevel
        ExpandLevel1_Btm.Checked = (ExpandLevel = 0)
        ExpandLevel2_Btm.Checked = (ExpandLevel = 1)
        ExpandLevel3_Btm.Checked = (ExpandLevel = 2)
        ExpandLevel4_Btm.Checked = (ExpandLevel = 3)

        If ShowAsCurr = True Then
            ShowAsCurr_Btm.BackColor = Color.White
        Else
            ShowAsCurr_Btm.BackColor = Color.LightGray
        End If
        ReportNumAlignment = Settings.ReportNumAlignment
        AlignLeft_Btm.BackColor = If(ReportNumAlignment = "Left", Color.White, Color.LightGray)
        AlignCenter_Btm.BackColor = If(ReportNumAlignment = "Center", Color.White, Color.LightGray)
        AlignRight_Btm.BackColor = If(ReportNumAlignment = "Right", Color.White, Color.LightGray)
        ' Shows the Level1 colours in the sample label.
        LevelSelection_Cbx.SelectedIndex = 0

        Predefined_Cbx.Text = "FY"
        PopulateFiscalYear()

        ' AutoRefresh is still False here, so choosing the statement type only loads the accounts
        ' and does not run the report.
        Stat_Type_Lst.SelectedIndex = 0

        AutoRefresh = Settings.AutoRefresh
        If AutoRefresh = True Then
            AutoRefresh_Btm.Checked = True
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh Off"
        Else
            AutoRefresh_Btm.Checked = False
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh On"
        End If

        ' Set last, so selection changes fired while loading do not start a report.
        FormLoaded = True
    End Sub
#End Region

#Region "Populate Fiscal Years and periods"
    ''' <summary>
    ''' Fills the fiscal years and the month list. Control_Frm calls it again after the fiscal
    ''' year settings are saved.
    ''' </summary>
    Public Sub PopulateFiscalYear()
        On Error Resume Next

        FiscalYear_Cbx.Items.Clear()
        Month_Cbx.Items.Clear()

        If InitialSettings.FYSet = True Then
            'Populate the periods; Run turns the month name back into its period number
            For i As Integer = 1 To 12
                Month_Cbx.Items.Add(InitialSettings.FYMthsName(i).ToString)
            Next i
            Month_Cbx.Text = InitialSettings.CurrentMth

            'populate the fiscal years
            For i As Integer = 0 To (InitialSettings.FYs.Count - 1)
                FiscalYear_Cbx.Items.Add(InitialSettings.FYs(i))
                If InitialSettings.CurrentFY <> "" Then
                    FiscalYear_Cbx.Text = InitialSettings.CurrentFY
                    FiscalYear = FiscalYear_Cbx.Text
                End If
            Next

            If FiscalYear_Cbx.Text = "" Then
                FiscalYear_Cbx.SelectedIndex = (InitialSettings.FYs.Count - 1)
            End If
        Else
            ' Choosing this entry opens the fiscal year settings (FiscalYear_Cbx_SelectedIndexChanged).
            FiscalYear_Cbx.Items.Add("...Setup...")
        End If
    End Sub

    Private Sub Month_Rbt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Month_Rbt.CheckedChanged
        On Error Resume Next
        ' The two radio buttons always change together and PredefinedDate_Rbt_CheckedChanged
        ' already reruns the report, so this only enables the period list that Run will read.
        Month_Cbx.Enabled = Month_Rbt.Checked
        Predefined_Cbx.Enabled = Not Month_Rbt.Checked
    End Sub
#End Region

End Class
