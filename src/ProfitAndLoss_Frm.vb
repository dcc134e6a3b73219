' Builds a profit-and-loss report for a chosen fiscal year and month range in a DataGridView, can
' chart one or two of its rows, and can export the visible grid to Excel. Run reads the top-level
' Profit & Loss accounts from COA and sums Movements month columns for each account. It then
' inserts derived margin and net income rows after specific accounts and fills the Total column.
' RunChart reads fixed rows of that grid, so it depends on Run's row layout and forces the month
' columns on. Most selection handlers call Run, and RunChart when the chart panel is showing, only
' when both AutoRefresh and FormLoaded are True. Load sets FormLoaded last, so filling the combo
' boxes does not start database queries.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports ADODB
Imports System.Windows.Forms.DataVisualization.Charting
Public Class ProfitAndLoss_Frm
    ''' <summary>
    ''' Gate read by most handlers. It stays False until Load has filled the combo boxes, so the
    ''' SelectedIndexChanged events raised while loading do not run queries.
    ''' </summary>
    Public FormLoaded As Boolean = False
    ''' <summary>
    ''' Form-local copy of the auto-refresh setting, toggled by AutoRefresh_Btm. When it is False,
    ''' selection changes only update state, and the report is rebuilt through Run_Btm.
    ''' </summary>
    Public AutoRefresh As Boolean
    Public Enable3D As Boolean
    ''' <summary>
    ''' Text of the selected fiscal year, used as the FiscalYear filter in every Movements query
    ''' that Run issues.
    ''' </summary>
    Public FiscalYear As String
    Public PercColIndex As Integer
    ''' <summary>
    ''' Grid column that holds row totals, recomputed by every Run. It is 1 when months are hidden,
    ''' otherwise the column after the last month.
    ''' </summary>
    Public TotalColIndex As Integer
    Public TotalRowIndex As Integer
    ''' <summary>
    ''' Index of the last month column in the grid, or 0 when months are hidden. RunChart plots
    ''' columns 1 through this value.
    ''' </summary>
    Public LastMonthCol As Integer
    Public TopCount As Integer = 0
    Public SalesAccDic As New Dictionary(Of Integer, String)
    Public Acc_IDDic As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Created in code rather than in the designer. RunChart adds it to Chart_Pnl and rebuilds its
    ''' series, titles, areas and legends on each call.
    ''' </summary>
    Public Chart1 As New DataVisualization.Charting.Chart

    ''' <summary>
    ''' Each time this form gains focus, it publishes its caption to the main form's title field and
    ''' enables the back and home navigation there. Any error is swallowed.
    ''' </summary>
    Private Sub ProfitAndLoss_Frm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Try
            Main_Frm.FormTxt.Text = MyBase.Text
            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On close, disables the main form's save and copy items and clears its title field; errors
    ''' are ignored.
    ''' </summary>
    Private Sub ProfitAndLoss_Frm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Main_Frm.Save_Tsm.Enabled = False
            Main_Frm.Copy_Tsm.Enabled = False
            Main_Frm.FormTxt.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the layout block from Load. The panels take the form size less 40 pixels of width
    ''' and 115 of height, the grid sits 3 pixels inside, and the 500 by 400 chart is centred.
    ''' Example: a 1000 by 700 form gives a 960 by 585 grid panel, a 957 by 582 grid, and a chart
    ''' left of 960/2 - 250 = 230.
    ''' </summary>
    Sub Resizing()
        Main_Pnl.Width = Me.Width
        Main_Pnl.Height = Me.Height
        Grid_Pnl.Width = Main_Pnl.Width - 40
        Grid_Pnl.Height = Main_Pnl.Height - 40 - 75
        DG_Report.Width = Grid_Pnl.Width - 3
        DG_Report.Height = Grid_Pnl.Height - 3
        Chart_Pnl.Left = Grid_Pnl.Left
        Chart_Pnl.Top = Grid_Pnl.Top
        Chart_Pnl.Width = Main_Pnl.Width - 40
        Chart_Pnl.Height = Main_Pnl.Height - 40 - 75
        Chart1.Width = 500
        Chart1.Height = 400
        Chart1.Left = Chart_Pnl.Width / 2 - Chart1.Width / 2
        Chart1.Top = Chart_Pnl.Height / 2 - Chart1.Height / 2
    End Sub

    Private Sub ProfitAndLoss_Frm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Try
            Me.Dock = DockStyle.Fill
            Main_Frm.FormTxt.Text = MyBase.Text
            Main_Frm.CloseAllToolStripMenuItem.Enabled = True
            Main_Pnl.Width = Me.Width
            Main_Pnl.Height = Me.Height
            ' Resizing Grid_Pnl raises Grid_Pnl_SizeChanged, which copies its size to DG_Report
            ' and Chart_Pnl. The lines after this then reapply the 3-pixel grid inset.
            Grid_Pnl.Width = Main_Pnl.Width - 40
            Grid_Pnl.Height = Main_Pnl.Height - 40 - 75
            DG_Report.Width = Grid_Pnl.Width - 3
            DG_Report.Height = Grid_Pnl.Height - 3
            Chart_Pnl.Left = Grid_Pnl.Left
            Chart_Pnl.Top = Grid_Pnl.Top
            Chart_Pnl.Width = Main_Pnl.Width - 40
            Chart_Pnl.Height = Main_Pnl.Height - 40 - 75
            Chart1.Width = 500
            Chart1.Height = 400
            Chart1.Left = Chart_Pnl.Width / 2 - Chart1.Width / 2
            Chart1.Top = Chart_Pnl.Height / 2 - Chart1.Height / 2

            DG_Report.AllowUserToResizeRows = False
            DG_Report.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing

            ' Settings must be loaded before the chart type, auto-refresh and 3D values below are
            ' read from it.
            Settings.GetSettings()

            ChartType_Cbx.Items.Clear()
            ChartType_Cbx.Items.Add("RangeColumn")
            ChartType_Cbx.Items.Add("Range")
            ChartType_Cbx.Items.Add("Area")
            ChartType_Cbx.Items.Add("Bar")
            ChartType_Cbx.Items.Add("Line")
            ChartType_Cbx.Items.Add("Point")
            ChartType_Cbx.Items.Add("BoxPlot")
            ChartType_Cbx.Items.Add("Spline")
            ChartType_Cbx.Items.Add("SplineArea")
            ChartType_Cbx.Items.Add("SplineRange")
            ' Restores the saved chart type by matching its text against the items added above.
            ChartType_Cbx.Text = Settings.ChartType

            PaletteStyle_Cbx.SelectedIndex = 0
            ' Index 4 is the Net Income After Tax case in RunChart's Select Case, so that is the
            ' default chart.
            ChartOptions_Cbx.SelectedIndex = 4

            ' These form fields start from the stored settings, but the toolbar button and
            ' checkbox then change them independently.
            AutoRefresh = Settings.AutoRefresh
            Enable3D = Settings.Enable3D
            If AutoRefresh = True Then
                AutoRefresh_Btm.Checked = True
                AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh Off"
            Else
                AutoRefresh_Btm.Checked = False
                AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh On"
            End If

            If Enable3D = True Then
                ThreeD_Chx.Checked = True
            Else
                ThreeD_Chx.Checked = False
            End If

            ' Runs while FormLoaded is still False, so the selection changes it makes do not
            ' trigger Run. Setting FormLoaded only after this line is what keeps loading from
            ' querying the database.
            PopulateFiscalYear()
            FormLoaded = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills both period boxes with the twelve fiscal month names from FYMthsName (indexed 1 to 12)
    ''' and the year box from FYs. Defaults are the first month, CurrentMth and CurrentFY. When
    ''' FYSet is False only the "...Setup..." entry is added, which the year box's change handler
    ''' turns into a jump to the setup screens. On Error Resume Next skips any failing step.
    ''' </summary>
    Public Sub PopulateFiscalYear()
        On Error Resume Next

        FiscalYear_Cbx.Items.Clear()
        FromPeriod_Cbx.Items.Clear()
        ToPeriod_Cbx.Items.Clear()
        If FYSet = True Then

            For intI As Integer = 1 To 12
                FromPeriod_Cbx.Items.Add(FYMthsName.Item(intI).ToString)
                ToPeriod_Cbx.Items.Add(FYMthsName.Item(intI).ToString)
            Next intI
            ' The From box starts at the first fiscal month and the To box at the current month,
            ' so the default range is year-to-date.
            FromPeriod_Cbx.Text = FromPeriod_Cbx.Items.Item(0)
            ToPeriod_Cbx.Text = CurrentMth

            For intI As Integer = 0 To FYs.Count - 1
                FiscalYear_Cbx.Items.Add(FYs.Item(intI))
                ' Reapplied on each pass so the year box ends on CurrentFY. When CurrentFY is
                ' empty, FiscalYear keeps its previous value.
                If CurrentFY <> "" Then
                    FiscalYear_Cbx.Text = CurrentFY
                    FiscalYear = FiscalYear_Cbx.Text
                End If
            Next intI
            ' Fallback when no year ended up selected: the last entry of FYs is chosen, for
            ' example index 2 when three years are loaded.
            If FiscalYear_Cbx.Text = "" Then
                FiscalYear_Cbx.SelectedIndex = FYs.Count - 1
            End If
        Else
            FiscalYear_Cbx.Items.Add("...Setup...")
        End If

    End Sub

    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        On Error Resume Next
        If FiscalYear_Cbx.Text <> "" Then
            FiscalYear = FiscalYear_Cbx.Text
        End If
        If Settings.AutoRefresh = True And FiscalYear_Cbx.Text <> "" Then
            If AutoRefresh = True And FormLoaded = True Then
                Run()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds DG_Report from scratch. There is one row per level-0 Profit &amp; Loss account,
    ''' month columns from the From period to the To period when Show Months is checked, and a Total
    ''' column. Each account and month pair is a separate SUM query on Movements in either mode, so
    ''' 4 accounts over 12 months issue 48 queries. Derived rows are computed from neighbouring
    ''' rows, and a final pass fills totals and percentages. Any error jumps to Err_Handler.
    ''' </summary>
    Public Sub Run()
        On Error GoTo Err_Handler
        Dim Sql As String
        Dim conn1, conn2 As New ADODB.Connection
        Dim rst As New ADODB.Recordset
        Dim rst2 As New ADODB.Recordset
        Dim ColName As String
        Dim ColIndex, JC, fromMth, ToMth, IntC, RowIndex, RowCount As Integer
        '--------------------------------------- Monthly Report -------------
        Dim SalesAcc_ID As String
        Dim TotalRevenue As Decimal = 0

        Dim TotalPerc As Decimal = 0
        Dim FiscalYear1, FiscalYear2 As String
        Dim fromDate, toDate As Date

        ' Rows and columns are cleared first, so an early exit below leaves an empty grid, which
        ' RunChart treats as no data.
        DG_Report.Rows.Clear()
        DG_Report.Columns.Clear()

        ' All three selections are required; if any is missing the report stays empty.
        If FromPeriod_Cbx.Text = "" Or ToPeriod_Cbx.Text = "" Or FiscalYear_Cbx.Text = "" Then

            Exit Sub
        End If

        ' Column 0 holds account names and derived-row labels. The totals pass later finds the
        ' percentage rows by the label text in this column.
        DG_Report.Columns.Add(SalesAcc_ID, SalesAcc_ID)
        DG_Report.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG_Report.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DG_Report.Columns(0).Width = 200

        ' Period names are converted back to fiscal month numbers (1 to 12). These numbers drive
        ' both the month columns and the PeriodCol lookup of the Movements column to sum.
        fromMth = FYMthNameToNo(FromPeriod_Cbx.Text)
        ToMth = FYMthNameToNo(ToPeriod_Cbx.Text)

        ' Reset so that a run with months hidden leaves LastMonthCol at 0 instead of reusing the
        ' previous run's values.
        TotalColIndex = 0
        PercColIndex = 0
        LastMonthCol = 0

        If ShowMonths_Chx.Checked = True Then
            ' Each month becomes one column, named by its number and headed by its month name.
            ' Example: periods 3 to 5 add columns 1, 2 and 3, so LastMonthCol becomes 3 and the
            ' Total column becomes 4.
            For IntC = fromMth To ToMth
                DG_Report.Columns.Add(IntC, FYMthsName(IntC))
                ColIndex = DG_Report.Columns.Count - 1
                DG_Report.Columns(ColIndex).SortMode = DataGridViewColumnSortMode.NotSortable
                DG_Report.Columns(ColIndex).DefaultCellStyle.Format = "c"
                DG_Report.Columns(ColIndex).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Report.Columns(ColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Next

            LastMonthCol = ColIndex

            DG_Report.Columns.Add("ColTotal", "Total")
            ColIndex = DG_Report.Columns.Count - 1

            DG_Report.Columns(ColIndex).SortMode = DataGridViewColumnSortMode.NotSortable
            DG_Report.Columns(ColIndex).DefaultCellStyle.Format = "c"
            DG_Report.Columns(ColIndex).HeaderCell.Style.BackColor = Color.CornflowerBlue
            DG_Report.Columns(ColIndex).HeaderCell.Style.ForeColor = Color.White
            DG_Report.Columns(ColIndex).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns(ColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns(ColIndex).DefaultCellStyle.BackColor = Color.CornflowerBlue
            TotalColIndex = ColIndex
        Else
            ' Without month columns, the grid is just the name column plus the Total column at
            ' index 1.
            TotalColIndex = 1
            DG_Report.Columns.Add("ColTotal", "Total")
            DG_Report.Columns(TotalColIndex).SortMode = DataGridViewColumnSortMode.NotSortable
            DG_Report.Columns(TotalColIndex).DefaultCellStyle.Format = "c"
            DG_Report.Columns(TotalColIndex).HeaderCell.Style.BackColor = Color.CornflowerBlue
            DG_Report.Columns(TotalColIndex).HeaderCell.Style.ForeColor = Color.White
            DG_Report.Columns(TotalColIndex).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns(TotalColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns(TotalColIndex).DefaultCellStyle.BackColor = Color.CornflowerBlue
        End If
        ' Gives the name column and every month column a light header. When months are hidden
        ' LastMonthCol is 0, so only the name header is coloured.
        If DG_Report.Columns.Count > 0 Then
            For JC = 0 To LastMonthCol
                DG_Report.Columns(JC).HeaderCell.Style.BackColor = Color.LightSteelBlue
            Next
        End If


        If FYMthsNo(FromPeriod_Cbx.SelectedIndex + 1).ToString < FYMthsNo(1) Then
            FiscalYear1 = FiscalYear + 1
        Else
            FiscalYear1 = FiscalYear
        End If
        '--------------------
        If FYMthsNo(ToPeriod_Cbx.SelectedIndex + 1).ToString < FYMthsNo(1) Then
            FiscalYear2 = FiscalYear + 1
        Else
            FiscalYear2 = FiscalYear
        End If
        fromDate = DateSerial(FiscalYear1, FYMthsNo(FromPeriod_Cbx.SelectedIndex + 1).ToString, 1)
        toDate = DateSerial(FiscalYear2, FYMthsNo(ToPeriod_Cbx.SelectedIndex + 1).ToString + 1, 0)


        ' Two connections are opened. conn1 keeps the static COA recordset open while conn2 runs
        ' the per-cell SUM queries through rst2.
        conn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        conn2.Open()

        ' Only level-0 accounts whose statement type is Profit & Loss are read, ordered by Level0.
        ' That order decides the row layout, and so which rows the derived lines and RunChart
        ' refer to.
        Sql = "select * from COA where COA.Stat_Type='Profit & Loss' and COA.level = 0 Order by COA.Level0"

        conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        conn1.Open()
        ' A static cursor gives RecordCount up front, which bounds the account loop below.
        rst.Open(Sql, conn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If rst.RecordCount > 0 Then

            rst.MoveFirst()

            RowIndex = -1
            For JC = 0 To rst.RecordCount - 1
                DG_Report.Rows.Add()
                RowIndex = RowIndex + 1
                DG_Report.Item(0, RowIndex).Value = rst.Fields("Account").Value
                If ShowMonths_Chx.Checked = True Then
                    ' Walks only the month columns (1 to TotalColIndex - 1). Each header text is
                    ' mapped back to a month number and then to its Movements column.
                    For IntC = 1 To TotalColIndex - 1

                        ColName = "Movements." & PeriodCol(FYMthNameToNo(DG_Report.Columns(IntC).HeaderText))

                        ' InStr(...) = 1 matches every Movements row whose Acc_ID starts with this
                        ' account's Acc_ID, so an account with Acc_ID 4 also sums 41 and 4105.
                        ' Doubling single quotes keeps the values inside the SQL string literals.
                        Sql = "select Sum(" & ColName & ") from Movements where Movements.FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(Movements.Acc_ID, '" & Replace(rst.Fields("Acc_ID").Value & "", "'", "''") & "') = 1"

                        ' rst2 is reused for every cell, so it must be closed after each read
                        ' before the next Open.
                        rst2.Open(Sql, conn2, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                        ' SUM returns NULL when no Movements row matches, and that case is shown
                        ' as 0.
                        If IsDBNull(rst2.Fields(0).Value) = True Then
                            DG_Report.Item(IntC, RowIndex).Value = 0
                        Else
                            DG_Report.Item(IntC, RowIndex).Value = rst2.Fields(0).Value
                        End If

                        rst2.Close()

                    Next IntC
                Else
                    ' With months hidden, the same per-month sums are added into TotalRevenue, and
                    ' only the combined figure is written to the Total column.
                    For IntC = fromMth To ToMth
                        ColName = "Movements." & PeriodCol(IntC)

                        Sql = "select Sum(" & ColName & ") from Movements where Movements.FiscalYear = '" & Replace(FiscalYear, "'", "''") & "' and instr(Movements.Acc_ID, '" & Replace(rst.Fields("Acc_ID").Value & "", "'", "''") & "') = 1"

                        rst2.Open(Sql, conn2, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                        If IsDBNull(rst2.Fields(0).Value) = False Then
                            TotalRevenue = TotalRevenue + rst2.Fields(0).Value
                        End If

                        rst2.Close()

                    Next IntC
                    DG_Report.Item(TotalColIndex, RowIndex).Value = TotalRevenue

                End If

                ' Cleared before the next account. The month mode does not use it here, and the
                ' totals pass reuses it later.
                TotalRevenue = 0
                ' After the account with Acc_ID 4, two derived rows are inserted. GROSS MARGIN is
                ' the account row before it minus account 4's row. GROSS MARGIN % divides that
                ' margin by the account row three above. Example: 10,000 and 6,000 give a margin
                ' of 4,000 and 40%.
                If rst.Fields("Acc_ID").Value = 4 Then
                    DG_Report.Rows.Add()
                    RowIndex = RowIndex + 1
                    DG_Report.Item(0, RowIndex).Value = "GROSS MARGIN"
                    ' The range includes the Total column. In month mode that column is
                    ' overwritten for this row by the totals pass.
                    For IntC = 1 To DG_Report.ColumnCount - 1

                        DG_Report.Item(IntC, RowIndex).Value = DG_Report.Item(IntC, RowIndex - 2).Value - DG_Report.Item(IntC, RowIndex - 1).Value
                    Next

                    DG_Report.Rows.Add()
                    RowIndex = RowIndex + 1
                    DG_Report.Item(0, RowIndex).Value = "GROSS MARGIN %"
                    DG_Report.Item(0, RowIndex).Style.BackColor = Color.CornflowerBlue
                    DG_Report.Item(0, RowIndex).Style.ForeColor = Color.White
                    ' Stops one short of the last column, leaving the Total column's percentage to
                    ' the totals pass. With months hidden this runs from 1 to 0 and does nothing.
                    For IntC = 1 To DG_Report.ColumnCount - 2
                        ' A zero divisor is skipped, so TotalPerc stays 0 and the cell shows 0%.
                        If DG_Report.Item(IntC, RowIndex - 3).Value <> 0 Then
                            TotalPerc = DG_Report.Item(IntC, RowIndex - 1).Value / DG_Report.Item(IntC, RowIndex - 3).Value
                        End If
                        DG_Report.Item(IntC, RowIndex).Value = TotalPerc
                        DG_Report.Item(IntC, RowIndex).Style.Format = "p"

                        ' Non-negative percentages are shown green and negative ones red.
                        If TotalPerc >= 0 Then
                            DG_Report.Item(IntC, RowIndex).Style.BackColor = Color.Lime
                            DG_Report.Item(IntC, RowIndex).Style.ForeColor = Color.Black
                        Else
                            DG_Report.Item(IntC, RowIndex).Style.BackColor = Color.Red
                            DG_Report.Item(IntC, RowIndex).Style.ForeColor = Color.White
                        End If
                        TotalPerc = 0

                    Next IntC
                ElseIf rst.Fields("Acc_ID").Value = 6 Then
                    DG_Report.Rows.Add()
                    RowIndex = RowIndex + 1
                    DG_Report.Item(0, RowIndex).Value = "NET INCOME BEFORE TAX"
                    For IntC = 1 To DG_Report.ColumnCount - 1

                        DG_Report.Item(IntC, RowIndex).Value = DG_Report.Item(IntC, RowIndex - 3).Value - DG_Report.Item(IntC, RowIndex - 1).Value
                    Next
                End If
100:
                rst.MoveNext()

            Next JC

            ' After all accounts, NET INCOME AFTER TAX is the row two above minus the last account
            ' row. With four accounts where the third has Acc_ID 6, that is NET INCOME BEFORE TAX
            ' minus the fourth account.
            DG_Report.Rows.Add()
            RowIndex = RowIndex + 1
            DG_Report.Item(0, RowIndex).Value = "NET INCOME AFTER TAX"
            For IntC = 1 To DG_Report.ColumnCount - 1
                DG_Report.Item(IntC, RowIndex).Value = DG_Report.Item(IntC, RowIndex - 2).Value - DG_Report.Item(IntC, RowIndex - 1).Value
            Next

            DG_Report.Rows.Add()
            RowIndex = RowIndex + 1
            DG_Report.Item(0, RowIndex).Value = "NET INCOME AFTER TAX %"
            DG_Report.Item(0, RowIndex).Style.BackColor = Color.CornflowerBlue
            DG_Report.Item(0, RowIndex).Style.ForeColor = Color.White
            ' Per month, net income after tax is divided by row 0, the first account row. Example:
            ' 1,500 over 10,000 shows 15%.
            For IntC = 1 To DG_Report.ColumnCount - 2
                If DG_Report.Item(IntC, 0).Value <> 0 Then
                    TotalPerc = DG_Report.Item(IntC, RowIndex - 1).Value / DG_Report.Item(IntC, 0).Value
                End If
                DG_Report.Item(IntC, RowIndex).Value = TotalPerc
                DG_Report.Item(IntC, RowIndex).Style.Format = "p"
                If TotalPerc >= 0 Then
                    DG_Report.Item(IntC, RowIndex).Style.BackColor = Color.Lime
                    DG_Report.Item(IntC, RowIndex).Style.ForeColor = Color.Black
                Else
                    DG_Report.Item(IntC, RowIndex).Style.BackColor = Color.Red
                    DG_Report.Item(IntC, RowIndex).Style.ForeColor = Color.White
                End If
                TotalPerc = 0
            Next IntC

        End If

        rst.Close()
        conn1.Close()
        conn2.Close()
        TotalPerc = 0

        ' Totals pass. Ordinary and derived rows get the sum of their month cells. The two
        ' percentage rows, found by their label, get the Total amount in the row above divided by
        ' row 0's Total.
        For RowCount = 0 To DG_Report.RowCount - 1
            If DG_Report.Item(0, RowCount).Value <> "GROSS MARGIN %" And DG_Report.Item(0, RowCount).Value <> "NET INCOME AFTER TAX %" Then
                ' With months hidden, the query loop already filled the Total column, so only the
                ' percentage rows need work here.
                If ShowMonths_Chx.Checked = True Then
                    For IntC = 1 To TotalColIndex - 1
                        TotalRevenue = TotalRevenue + DG_Report.Item(IntC, RowCount).Value
                    Next
                    DG_Report.Item(TotalColIndex, RowCount).Value = TotalRevenue
                    DG_Report.Item(TotalColIndex, RowCount).Style.BackColor = Color.CornflowerBlue
                    DG_Report.Item(TotalColIndex, RowCount).Style.ForeColor = Color.White
                    TotalRevenue = 0
                End If
            Else
                ' Percentages are recomputed from totals rather than summed. Example: 1,000/5,000
                ' (20%) and 3,000/5,000 (60%) give a total of 4,000/10,000 = 40%, not 80%.
                If DG_Report.Item(TotalColIndex, 0).Value <> 0 Then
                    TotalPerc = DG_Report.Item(TotalColIndex, RowCount - 1).Value / DG_Report.Item(TotalColIndex, 0).Value
                End If
                DG_Report.Item(TotalColIndex, RowCount).Value = TotalPerc
                DG_Report.Item(TotalColIndex, RowCount).Style.Format = "p"
                If TotalPerc >= 0 Then
                    DG_Report.Item(TotalColIndex, RowCount).Style.BackColor = Color.Lime
                    DG_Report.Item(TotalColIndex, RowCount).Style.ForeColor = Color.Black
                Else
                    DG_Report.Item(TotalColIndex, RowCount).Style.BackColor = Color.Red
                    DG_Report.Item(TotalColIndex, RowCount).Style.ForeColor = Color.White
                End If
            End If
        Next

        ' With only one month column, the Total column would repeat it, so it is hidden.
        If LastMonthCol = 1 Then
            DG_Report.Columns(TotalColIndex).Visible = False
        End If

        DG_Report.ClearSelection()

        Exit Sub
' Closes whichever recordsets and connections are still open, then calls DBCheckCommunicated. If
' DBConnected is False afterwards the form disposes itself; otherwise a generic message appears
' and the grid keeps whatever was filled so far.
Err_Handler:
        If rst2.State = ObjectStateEnum.adStateOpen Then rst2.Close()
        If rst.State = ObjectStateEnum.adStateOpen Then rst.Close()
        If conn1.State = ObjectStateEnum.adStateOpen Then conn1.Close()
        If conn2.State = ObjectStateEnum.adStateOpen Then conn2.Close()
        DBCheckCommunicated()
        If Not DBConnected Then
            MyBase.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub
    Private Sub Find_Btm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        On Error Resume Next

        AccountList_Frm.FromForm = Me.Name


        AccountList_Frm.ShowDialog()

    End Sub
    ''' <summary>
    ''' Manual refresh: runs whatever AutoRefresh is, once the form has loaded. The chart is redrawn
    ''' only while its panel is visible.
    ''' </summary>
    Private Sub Run_Btm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Run_Btm.Click
        On Error Resume Next
        If FormLoaded = True Then
            Run()
            If Chart_Pnl.Visible = True Then RunChart()
        End If


    End Sub

    Private Sub FromPeriod_Cbx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FromPeriod_Cbx.SelectedIndexChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            If Chart_Pnl.Visible = True Then RunChart()
        End If
        ' Keeps To no earlier than From. Setting To here raises ToPeriod_Cbx's handler, which runs
        ' the report again with the adjusted range.
        If ToPeriod_Cbx.SelectedIndex < FromPeriod_Cbx.SelectedIndex Then
            ToPeriod_Cbx.SelectedIndex = FromPeriod_Cbx.SelectedIndex
        End If
    End Sub

    Private Sub ToPeriod_Cbx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToPeriod_Cbx.SelectedIndexChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            If Chart_Pnl.Visible = True Then RunChart()
        End If
        ' Mirror of the From rule: From is pulled back to To, and that selection change reruns the
        ' report through FromPeriod_Cbx's handler.
        If FromPeriod_Cbx.SelectedIndex > ToPeriod_Cbx.SelectedIndex Then
            FromPeriod_Cbx.SelectedIndex = ToPeriod_Cbx.SelectedIndex
        End If
    End Sub

    Private Sub SalesAcc_Cbx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            If Chart_Pnl.Visible = True Then RunChart()
        End If

    End Sub

    ''' <summary>
    ''' Changes only the form's AutoRefresh field and the button's check mark and tooltip; the
    ''' stored setting is not written here.
    ''' </summary>
    Private Sub AutoRefresh_Btm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AutoRefresh_Btm.Click
        On Error Resume Next
        If AutoRefresh = True Then
            AutoRefresh = False
            AutoRefresh_Btm.Checked = False
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh On"
        Else
            AutoRefresh = True
            AutoRefresh_Btm.Checked = True
            AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh Off"
        End If
    End Sub

    ''' <summary>
    ''' Toggling month columns changes the grid's column layout, so the report is rebuilt; the chart
    ''' is not redrawn here.
    ''' </summary>
    Private Sub ShowMonths_Chx_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShowMonths_Chx.CheckedChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
        End If
    End Sub

    ''' <summary>
    ''' "...Setup..." exists only when no fiscal year is configured. Choosing it clicks through the
    ''' main and control forms' buttons to reach the fiscal-year settings, then reselects index 0.
    ''' Any other text becomes FiscalYear before the optional refresh.
    ''' </summary>
    Private Sub FiscalYear_Cbx_SelectedIndexChanged1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FiscalYear_Cbx.Text <> "" Then
            If FiscalYear_Cbx.Text = "...Setup..." Then
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()
                FiscalYear_Cbx.SelectedIndex = 0
            Else
                FiscalYear = FiscalYear_Cbx.Text
            End If
        End If
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            If Chart_Pnl.Visible = True Then RunChart()
        End If
    End Sub

    ''' <summary>
    ''' Plots one or two grid rows across the month columns as chart series. Because it needs Run's
    ''' month layout, it turns Show Months on and reruns Run if needed. It then picks fixed row
    ''' indices from ChartOptions_Cbx, builds the series, and reapplies the chart type, palette and
    ''' legend choices by calling their handlers directly. On Error Resume Next skips any failing
    ''' step.
    ''' </summary>
    Sub RunChart()
        On Error Resume Next
        Chart_Pnl.Controls.Add(Chart1)
        Chart1.BorderSkin.SkinStyle = BorderSkinStyle.Emboss
        Chart1.BorderColor = Color.FromArgb(26, 59, 105)
        Chart1.BorderlineDashStyle = ChartDashStyle.Solid
        Chart1.BorderWidth = 2
        Chart1.Dock = DockStyle.Bottom
        Chart1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top

        Dim ChartTile As String
        Dim ChartTile_Index2 As Integer

        Dim Index As Integer
        ' An empty grid (Run exited early) hides the chart, posts a status message and enables the
        ' main form's InfoTimer.
        If DG_Report.RowCount = 0 Or DG_Report.Columns.Count = 0 Then
            Main_Frm.ToolStripStatusLabel.Text = "No sufficient data to populate the requested chart based on this input criteria!"
            Main_Frm.InfoTimer.Enabled = True
            Chart1.Visible = False
            Exit Sub
        Else
            Chart1.Visible = True
        End If

        ' Removes everything the previous call added, so repeated calls do not pile up series,
        ' titles, areas or legends.
        Chart1.Series.Clear()
        Chart1.Titles.Clear()
        Chart1.ChartAreas.Clear()
        Chart1.Legends.Clear()

        Chart1.BorderSkin.SkinStyle = BorderSkinStyle.Emboss
        Chart1.BorderColor = Color.FromArgb(26, 59, 105)
        Chart1.BorderlineDashStyle = ChartDashStyle.Solid
        Chart1.BorderWidth = 2
        Chart1.Dock = DockStyle.Bottom
        Chart1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top

        ' Chart size follows the track bar: the width is its value and the height 100 less,
        ' centred in the panel. A value of 600 gives 600 by 500.
        Chart1.Width = TrackBar1.Value
        Chart1.Height = TrackBar1.Value - 100
        Chart1.Left = Chart_Pnl.Width / 2 - Chart1.Width / 2
        Chart1.Top = Chart_Pnl.Height / 2 - Chart1.Height / 2

        Dim TitleFont As New Drawing.Font("Microsoft Sans Serif", 8.25, Drawing.FontStyle.Italic)

        Dim Series1 As New DataVisualization.Charting.Series
        Dim Series2 As New DataVisualization.Charting.Series

        ChartType_Cbx.Enabled = True

        ShowLegends_Chx.Enabled = False
        ShowGridLines_Chx.Enabled = True

        ' Charts read month columns, so Show Months is switched on. Its own handler may already
        ' rerun the report when auto-refresh is on, and Run is called again here regardless.
        If ShowMonths_Chx.Checked = False Then
            ShowMonths_Chx.Checked = True
            Run()
        End If

        ' The row indices assume Run's layout with four level-0 accounts, the second with Acc_ID 4
        ' and the third with Acc_ID 6. Row 0 is the first account, 1 account 4, 2 GROSS MARGIN, 3
        ' GROSS MARGIN %, 4 account 6, 5 NET INCOME BEFORE TAX, 6 the last account, 7 NET INCOME
        ' AFTER TAX and 8 its percentage.
        Select Case ChartOptions_Cbx.SelectedIndex
            Case 0
                Index = 0
                ChartTile = "Revenue"
            Case 1
                Index = 2
                ChartTile = "Gross Margin"

            Case 2
                Index = 4
                ChartTile = "Expenses"

            Case 3
                Index = 0
                ' Only option 3 plots a second row; ChartTile_Index2 is read only in that case.
                ChartTile_Index2 = 4
                ChartTile = "Revenue & Expenses"

            Case 4
                Index = 7
                ChartTile = "Net Income After Tax"

        End Select

        Chart1.Titles.Add(ChartTile)

        If ShowTitle_Chx.Checked = True Then
            Chart1.Titles.Item(0).Visible = True
        Else
            Chart1.Titles.Item(0).Visible = False
        End If

        ' X values are the month header texts and Y values are the chosen row's cells, one point
        ' per column from 1 to LastMonthCol.
        For IntC As Integer = 1 To LastMonthCol

            Series1.Points.AddXY(DG_Report.Columns(IntC).HeaderText, DG_Report.Item(IntC, Index).Value)
            If ChartOptions_Cbx.SelectedIndex = 3 Then
                Series2.Points.AddXY(DG_Report.Columns(IntC).HeaderText, DG_Report.Item(IntC, ChartTile_Index2).Value)
            End If

        Next

        With Series1
            .Font = TitleFont
            .Color = Color.CornflowerBlue
            .LabelForeColor = Color.Black
            ' Series names are fixed as Revenue and Expenses whichever rows are plotted, and the
            ' legends use the same names.
            .Name = "Revenue"
        End With
        Chart1.Series.Add(Series1)
        Chart1.Legends.Add("Revenue")

        ' Legends are offered only when two series are plotted; otherwise the checkbox is cleared
        ' and disabled.
        If ChartOptions_Cbx.SelectedIndex = 3 Then
            With Series2

                .Font = TitleFont
                .Color = Color.Yellow
                .LabelForeColor = Color.Black
                .Name = "Expenses"
            End With
            Chart1.Series.Add(Series2)
            Chart1.Legends.Add("Expenses")
            ShowLegends_Chx.Checked = True
            ShowLegends_Chx.Enabled = True
        Else
            ShowLegends_Chx.Enabled = False
            ShowLegends_Chx.Checked = False
        End If


        Chart1.ChartAreas.Add(1)


        ' After Series.Clear the new series have default settings. Calling the handlers directly
        ' applies the current chart type, palette and legend choice to them.
        ChartType_Cbx_SelectedIndexChanged(ChartType_Cbx, New System.EventArgs())
        PaletteStyle_Cbx_SelectedIndexChanged(PaletteStyle_Cbx, New System.EventArgs())
        ShowLegends_Chx_CheckedChanged(ShowLegends_Chx, New System.EventArgs())

        ' X labels are rotated vertical, every month is labelled (interval 1, auto-fit off), and
        ' the plot area is positioned automatically.
        With Chart1.ChartAreas(0)
            .AxisY.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
            .BackColor = Color.White
            .BorderDashStyle = ChartDashStyle.NotSet
            .AxisX.LabelStyle.Angle = -90
            .Position.Width = 70
            .Position.Height = 70
            .Position.Auto = True
            .AxisX.TitleAlignment = System.Drawing.StringAlignment.Center
            .AxisX.IsLabelAutoFit = False
        End With

        With Chart1.ChartAreas(0)
            .AxisX.IsStartedFromZero = False
            .AxisX.Interval = 1
            .AxisX.IsReversed = False
            ' 3D is only switched on here. A new chart area starts flat, so an unchecked box
            ' leaves it flat.
            If ThreeD_Chx.Checked = True Then
                Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
            End If
            .AlignmentStyle = DataVisualization.Charting.AreaAlignmentStyles.PlotPosition
            .AxisY.Title = "Amount"
            ' Grid lines are only turned off here, since a new chart area shows them by default.
            If ShowGridLines_Chx.Checked = False Then
                .AxisX.MajorGrid.Enabled = False
                .AxisY.MajorGrid.Enabled = False
            End If
        End With

    End Sub

    ''' <summary>
    ''' Table view shows the grid, enables Excel export and Show Months, and disables the chart
    ''' options. Leaving table view disables Show Months, because the chart view forces it on.
    ''' </summary>
    Private Sub Table_Rbn_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Table_Rbn.CheckedChanged
        On Error Resume Next
        If Table_Rbn.Checked = True Then
            Grid_Pnl.Visible = True
            ExportToExcel_Btm.Enabled = True
            Chart_Pnl.Visible = False
            ShowMonths_Chx.Enabled = True
            ChartOptions_Pnl.Enabled = False
            If AutoRefresh = True And FormLoaded = True Then
                Run()
            End If
        Else
            ShowMonths_Chx.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Chart view hides the grid and shows the chart panel. With auto-refresh on, the report is
    ''' rebuilt first so RunChart reads current data.
    ''' </summary>
    Private Sub Chart_Btn_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Chart_Btn.CheckedChanged
        On Error Resume Next
        If Chart_Btn.Checked = True Then
            Grid_Pnl.Visible = False
            ExportToExcel_Btm.Enabled = False
            Chart_Pnl.Visible = True
            ShowMonths_Chx.Enabled = False
            ChartOptions_Pnl.Enabled = True
            If AutoRefresh = True And FormLoaded = True And Chart_Pnl.Visible = True Then
                Run()
                RunChart()
            End If
        Else
            Chart_Pnl.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Applies the 3D choice to the existing chart area at once. Before RunChart has created an
    ''' area the index fails and is skipped; RunChart applies the box later.
    ''' </summary>
    Private Sub ThreeD_Chx_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThreeD_Chx.CheckedChanged
        On Error Resume Next
        If FormLoaded = True Then
            If ThreeD_Chx.Checked = True Then
                Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
            Else
                Chart1.ChartAreas(0).Area3DStyle.Enable3D = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Shows or hides every series in the legend; RunChart also calls this after building its
    ''' series.
    ''' </summary>
    Private Sub ShowLegends_Chx_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShowLegends_Chx.CheckedChanged
        On Error Resume Next
        If FormLoaded = True Then
            For intI As Integer = 0 To Chart1.Series.Count - 1
                If ShowLegends_Chx.Checked = True Then

                    Chart1.Series(intI).IsVisibleInLegend = True
                Else

                    Chart1.Series(intI).IsVisibleInLegend = False

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Title index 0 is the single title RunChart adds. Before it exists, the access fails and is
    ''' skipped.
    ''' </summary>
    Private Sub ShowTitle_Chx_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShowTitle_Chx.CheckedChanged
        On Error Resume Next
        If FormLoaded = True Then

            If ShowTitle_Chx.Checked = True Then
                Chart1.Titles.Item(0).Visible = True
            Else
                Chart1.Titles.Item(0).Visible = False

            End If

        End If

    End Sub

    ''' <summary>
    ''' Maps the selected name to the matching chart type for every series; a name with no branch
    ''' leaves the series unchanged. Runs only while the chart panel is visible, then reapplies the
    ''' palette.
    ''' </summary>
    Private Sub ChartType_Cbx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChartType_Cbx.SelectedIndexChanged
        On Error Resume Next
        If Chart_Pnl.Visible = True And FormLoaded = True Then

            For intI As Integer = 0 To Chart1.Series.Count - 1
                If ChartType_Cbx.Text = "RangeColumn" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.RangeColumn
                ElseIf ChartType_Cbx.Text = "Area" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.Area
                ElseIf ChartType_Cbx.Text = "Bar" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.Bar
                ElseIf ChartType_Cbx.Text = "BoxPlot" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.BoxPlot
                ElseIf ChartType_Cbx.Text = "FastLine" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                ElseIf ChartType_Cbx.Text = "FastPoint" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.FastPoint
                ElseIf ChartType_Cbx.Text = "Line" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.Line
                ElseIf ChartType_Cbx.Text = "Point" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.Point
                ElseIf ChartType_Cbx.Text = "Range" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.Range
                ElseIf ChartType_Cbx.Text = "RangeBar" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.RangeBar
                ElseIf ChartType_Cbx.Text = "Spline" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.Spline
                ElseIf ChartType_Cbx.Text = "SplineArea" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.SplineArea
                ElseIf ChartType_Cbx.Text = "SplineRange" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.SplineRange
                ElseIf ChartType_Cbx.Text = "Pie" Then
                    Chart1.Series(intI).ChartType = DataVisualization.Charting.SeriesChartType.Pie
                End If
            Next
            PaletteStyle_Cbx_SelectedIndexChanged(PaletteStyle_Cbx, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Sets both the series palette and the chart background for the named style; a name with no
    ''' branch leaves the chart unchanged.
    ''' </summary>
    Private Sub PaletteStyle_Cbx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PaletteStyle_Cbx.SelectedIndexChanged
        On Error Resume Next
        If Chart_Pnl.Visible = True And FormLoaded = True Then
            If PaletteStyle_Cbx.Text = "Default" Then
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Pastel
                Chart1.BackColor = Color.Lavender

            ElseIf PaletteStyle_Cbx.Text = "Fire" Then
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Fire
                Chart1.BackColor = Color.Pink

            ElseIf PaletteStyle_Cbx.Text = "Berry" Then
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Berry
                Chart1.BackColor = Color.Beige

            ElseIf PaletteStyle_Cbx.Text = "Bright" Then
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Bright
                Chart1.BackColor = Color.White

            ElseIf PaletteStyle_Cbx.Text = "BrightPastel" Then
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.BrightPastel
                Chart1.BackColor = Color.Ivory

            ElseIf PaletteStyle_Cbx.Text = "Chocolate" Then
                Chart1.BackColor = Color.Bisque
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Chocolate
            ElseIf PaletteStyle_Cbx.Text = "EarthTones" Then
                Chart1.BackColor = Color.AntiqueWhite
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.EarthTones
            ElseIf PaletteStyle_Cbx.Text = "Excel" Then
                Chart1.BackColor = Color.PaleGreen
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Excel
            ElseIf PaletteStyle_Cbx.Text = "Grayscale" Then
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Grayscale
                Chart1.BackColor = Color.WhiteSmoke

            ElseIf PaletteStyle_Cbx.Text = "Light" Then
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Light
                Chart1.BackColor = Color.Honeydew

            ElseIf PaletteStyle_Cbx.Text = "Pastel" Then
                Chart1.BackColor = Color.Ivory
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.Pastel

            ElseIf PaletteStyle_Cbx.Text = "SeaGreen" Then
                Chart1.BackColor = Color.MintCream
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.SeaGreen

            ElseIf PaletteStyle_Cbx.Text = "SemiTransport" Then
                Chart1.Palette = DataVisualization.Charting.ChartColorPalette.SemiTransparent
                Chart1.BackColor = Color.Transparent
            End If

        End If
    End Sub


    ''' <summary>
    ''' Resizes and recentres the chart live as the slider moves, using the same rule as RunChart.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TrackBar1.Scroll
        On Error Resume Next
        If Chart_Pnl.Visible = True And FormLoaded = True Then
            Chart1.Width = TrackBar1.Value
            Chart1.Height = TrackBar1.Value - 100
            Chart1.Left = Chart_Pnl.Width / 2 - Chart1.Width / 2
            Chart1.Top = Chart_Pnl.Height / 2 - Chart1.Height / 2
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other chart handlers this one has no FormLoaded check. When no chart area exists
    ''' yet, the error is skipped.
    ''' </summary>
    Private Sub ShowGridLines_Chx_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShowGridLines_Chx.CheckedChanged
        On Error Resume Next
        If ShowGridLines_Chx.Checked = False Then
            Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = False
        Else
            Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True
        End If
    End Sub

    Private Sub ExportToExcel_Btm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExportToExcel_Btm.Click
        On Error GoTo Err_Handler
        ExcelApplication.Visible = True
        ExcelWorkbook = ExcelApplication.Workbooks.Add
        Dim WorkSheet As Excel.Worksheet
        WorkSheet = ExcelWorkbook.ActiveSheet
        Dim I, J, K, Col As Integer

        J = 0
        ' J walks the same indices as Col. K is the next worksheet column and advances only for
        ' visible grid columns, so hidden columns leave no gaps.
        For Col = 0 To DG_Report.Columns.Count - 1

            If DG_Report.Columns(J).Visible = True Then

                K = K + 1
                WorkSheet.Cells(1, K).Value = DG_Report.Columns(J).HeaderText
                WorkSheet.Cells(1, K).font.bold = True
            End If
            J = J + 1

        Next Col

        WorkSheet.Rows(2).select()



        K = 0
        For I = 0 To DG_Report.Rows.Count - 1
            J = 0
            K = 0
            For Col = 0 To DG_Report.Columns.Count - 1

                If DG_Report.Columns(J).Visible = True Then
                    K = K + 1
                    If DG_Report.Item(J, I).Value Is Nothing = True Then
                        WorkSheet.Cells(I + 2, K).value = ""
                    Else
                        WorkSheet.Cells(I + 2, K).value = DG_Report.Item(J, I).Value
                        If Col > 0 And Col < PercColIndex Then
                            WorkSheet.Cells(I + 2, K).NumberFormat = "#,###,###"
                        End If
                        If Col = PercColIndex Then
                            WorkSheet.Cells(I + 2, K).NumberFormat = "##%"
                        End If

                    End If

                End If
                J = J + 1
            Next Col
        Next I

        For J = 0 To DG_Report.Columns.Count - 1
            K = J + 1
            If DG_Report.Columns(J).Visible = True Then
                WorkSheet.Columns(K).AutoFit()
            End If

        Next J

        ' Control of Excel passes to the user, so the workbook stays open after the export.
        ExcelApplication.Visible = True
        ExcelApplication.UserControl = True
        Exit Sub
Err_Handler:
        MsgBox("An error has occurred. Please try again later!", , Me.Text)
    End Sub


    ''' <summary>
    ''' Changing what is plotted redraws only the chart. The grid is requeried only when RunChart
    ''' has to turn Show Months on.
    ''' </summary>
    Private Sub ChartOptions_Cbx_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChartOptions_Cbx.SelectedIndexChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            RunChart()
        End If

    End Sub
    Private Sub FiscalYear_Cbx_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FiscalYear_Cbx.Click
    End Sub

    ''' <summary>
    ''' Hovering turns the panel Gainsboro until its next repaint, when the Paint handler below
    ''' resets it to LightGray.
    ''' </summary>
    Private Sub TableOptions_Pnl_MouseHover(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TableOptions_Pnl.MouseHover
        On Error Resume Next
        TableOptions_Pnl.BackColor = System.Drawing.Color.Gainsboro
    End Sub
    Private Sub TableOptions_Pnl_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles TableOptions_Pnl.Paint
        On Error Resume Next
        TableOptions_Pnl.BackColor = System.Drawing.Color.LightGray
    End Sub


    ''' <summary>
    ''' Keeps the grid and the chart panel the same size as the grid panel whenever that changes.
    ''' During Load this runs before the grid's 3-pixel inset is applied, and the inset then wins.
    ''' </summary>
    Private Sub Grid_Pnl_SizeChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid_Pnl.SizeChanged
        On Error Resume Next
        DG_Report.Size = Grid_Pnl.Size
        Chart_Pnl.Size = Grid_Pnl.Size
    End Sub
End Class
