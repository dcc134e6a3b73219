' Builds a sales analysis report from the Jet database into the DG_Report grid and, on request,
' draws a chart from that grid. Load reads the saved settings, fills the fiscal year, period and
' revenue account combo boxes, and keeps SalesAccDic aligned with the account list so that a
' selected index yields an Acc_ID. Many option handlers call Run when both AutoRefresh and
' FormLoaded are True, then call RunChart when the chart panel is visible. Run rebuilds every
' column and row and records TotalColIndex, PercColIndex, LastMonthCol and TotalRowIndex. RunChart
' and the Excel export read those values back, so RunChart gives meaningful output only after Run.
Imports ADODB
Imports System.Windows.Forms.DataVisualization.Charting

Public Class SalesAnalysis_Frm

    ''Public Variables''
    Public FormLoaded As Boolean
    ''' <summary>
    ''' Seeded from Settings.AutoRefresh in Load and flipped by AutoRefresh_Btm. Handlers that
    ''' refresh on a change check it together with FormLoaded, while Run_Btm runs the report
    ''' regardless of it.
    ''' </summary>
    Public AutoRefresh As Boolean
    ''' <summary>
    ''' Copied from Settings.Enable3D in Load and used there only to set ThreeD_Chx; later 3D
    ''' changes go through ThreeD_Chx itself.
    ''' </summary>
    Public Enable3D As Boolean
    ''' <summary>
    ''' Text of the selected fiscal year. Run adds 1 to it for periods that fall before the first
    ''' fiscal month, which relies on the text being numeric so Visual Basic can convert it for the
    ''' addition.
    ''' </summary>
    Public FiscalYear As String
    ''' <summary>
    ''' Run sets it to the last column it adds. A value of 0 means Run has not yet reached the
    ''' column setup, and ShowPerc_Chx_CheckedChanged uses that to choose between showing the column
    ''' and rebuilding the report.
    ''' </summary>
    Public PercColIndex As Integer   ' The column index of the percentages.. used for formatting issues and shwoing/hiding the column
    ''' <summary>
    ''' Column holding each row's total. It is 1 when months are hidden, otherwise the column
    ''' straight after the last month; Run resets it to 0 before building.
    ''' </summary>
    Public TotalColIndex As Integer
    ''' <summary>
    ''' Index of the appended Total row. Only the non-Account branch of Run assigns it, and
    ''' RunChart's pie loop treats it as the count of data rows above it.
    ''' </summary>
    Public TotalRowIndex As Integer
    ''' <summary>
    ''' Index of the last month column, or 0 when months are hidden. For example, months three
    ''' through five of the fiscal order give month columns 1 to 3, so LastMonthCol is 3,
    ''' TotalColIndex is 4 and PercColIndex is 5.
    ''' </summary>
    Public LastMonthCol As Integer
    ''' <summary>
    ''' Set from ShowTop_Txt. Run leaves the row loop once row index TopCount - 1 is filled, so a
    ''' value of 5 keeps the first five rows of the grouped query, which come sorted by descending
    ''' total.
    ''' </summary>
    Public TopCount As Integer = 0  'Show top X customers/jobs... if 0 then show all with no limit on the report
    ''' <summary>
    ''' Populate_SalesAcc adds the combo item and the dictionary entry under the same counter, so
    ''' Run can use SalesAcc_Cbx.SelectedIndex directly as the key.
    ''' </summary>
    Public SalesAccDic As New Dictionary(Of Integer, String)
    '    Key =  the categories index
    '    Item = Acc_ID
    Public Acc_IDDic As New Dictionary(Of Integer, String)
    '    Key =  the categories index
    '    Item = Account
    Public Chart1 As New Chart   ''Our chart object

    ''' <summary>
    ''' Runs whenever the form gains focus and points the main form's caption, Back/Home buttons and
    ''' status text at this report. Any exception is discarded so activation carries on.
    ''' </summary>
    Private Sub SalesAnalysis_Frm_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        Try

            ''activate main form
            Main_Frm.FormTxt.Text = Me.Text
            Main_Frm.Back_Btm.Enabled = True
            Main_Frm.Home_Btm.Enabled = True
            Main_Frm.Home_Tsm.Enabled = True
            Main_Frm.Back_Tsm.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = "Ready"

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Disables the Save and Copy menu items on the main form and clears its caption when this form
    ''' closes; exceptions are ignored.
    ''' </summary>
    Private Sub SalesAnalysis_Frm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed

        Try

            ''Take away applicable menu items and toolbar buttons''
            Main_Frm.Save_Tsm.Enabled = False
            Main_Frm.Copy_Tsm.Enabled = False
            Main_Frm.FormTxt.Text = ""
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Lays out the panels. The grid and chart panels share the same top-left corner and are 40
    ''' pixels narrower and 115 pixels shorter than the main panel, with the grid inset 3 pixels
    ''' inside its panel. The chart is reset to 500 by 400 and centred: for a chart panel 900 wide,
    ''' Left = 450 - 250 = 200. The divisions give Double values, which Visual Basic converts to the
    ''' Integer properties.
    ''' </summary>
    Public Sub Resizing()

        ''Resize sections''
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

        ''Chart Size
        Chart1.Width = 500
        Chart1.Height = 400
        Chart1.Left = Chart_Pnl.Width / 2 - Chart1.Width / 2
        Chart1.Top = Chart_Pnl.Height / 2 - Chart1.Height / 2

    End Sub

    ''' <summary>
    ''' Order matters here. GetSettings must run before Settings is read, and FormLoaded is set True
    ''' only after the combo boxes are filled, so selection events raised while filling them do not
    ''' run the report. An exception anywhere leaves FormLoaded False, which blocks every handler
    ''' that checks it, including Run_Btm.
    ''' </summary>
    Private Sub SalesAnalysis_Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try

            ''''Initial Form settings''

            ''Set this from to fill the ELLEVIO main form window
            Dock = DockStyle.Fill

            ''set main form text''
            Main_Frm.FormTxt.Text = Me.Text

            Main_Frm.CloseAllToolStripMenuItem.Enabled = True

            ''Resize''
            Main_Pnl.Width = Me.Width
            ' Applies the same layout arithmetic as Resizing.
            Main_Pnl.Height = Me.Height
            Grid_Pnl.Width = Main_Pnl.Width - 40
            Grid_Pnl.Height = Main_Pnl.Height - 40 - 75
            DG_Report.Width = Grid_Pnl.Width - 3
            DG_Report.Height = Grid_Pnl.Height - 3
            Chart_Pnl.Left = Grid_Pnl.Left
            Chart_Pnl.Top = Grid_Pnl.Top
            Chart_Pnl.Width = Main_Pnl.Width - 40
            Chart_Pnl.Height = Main_Pnl.Height - 40 - 75

            ''Chart Size
            Chart1.Width = 500
            Chart1.Height = 400
            Chart1.Left = Chart_Pnl.Width / 2 - Chart1.Width / 2
            Chart1.Top = Chart_Pnl.Height / 2 - Chart1.Height / 2

            ''Set Chart Style Combo box to default
            PaletteStyle_Cbx.SelectedIndex = 0

            ' Comes before the two Settings reads below so that they see the current saved values.
            GetSettings() '' Update variable with current settings

            AutoRefresh = Settings.AutoRefresh
            Enable3D = Settings.Enable3D

            ''Check these if true   (auto refresh is on by default when this is opened)
            If AutoRefresh Then
                AutoRefresh_Btm.Checked = True
                AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh Off"
            Else
                AutoRefresh_Btm.Checked = False
                AutoRefresh_Btm.ToolTipText = "Turn Automatic Refresh On"

            End If

            If Enable3D Then
                ThreeD_Chx.Checked = True
            Else
                ThreeD_Chx.Checked = False
            End If

            ' Starts the form in Account mode, where the grid lists the selected revenue account
            ' together with the accounts below it.
            ReportBy_Cbx.Text = "Account"

            ' Both lists are filled before FormLoaded turns True, so their own
            ' SelectedIndexChanged handlers skip the report run.
            PopulateFiscalYear()
            Populate_SalesAcc()

            FormLoaded = True   'Form settings are loaded successfully.

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the fiscal year and period lists. Both period boxes get the same twelve FYMthsName
    ''' entries in the same order, so Run can map SelectedIndex + 1 back to a position in FYMthsNo.
    ''' When FYSet is False the only entry is the "...Setup..." placeholder, which the year
    ''' selection handler turns into a jump to the setup screens. On Error Resume Next skips any
    ''' failing statement and carries on with the next one.
    ''' </summary>
    Public Sub PopulateFiscalYear()

        '''''Populate the list of fiscal year in the combo box'''

        On Error Resume Next

        FiscalYear_Cbx.Items.Clear()
        FromPeriod_Cbx.Items.Clear()
        ToPeriod_Cbx.Items.Clear()

        If FYSet Then

            Dim i As Integer
            ''Populate with month names
            For i = 1 To 12
                FromPeriod_Cbx.Items.Add(FYMthsName(i).ToString)
                ToPeriod_Cbx.Items.Add(FYMthsName(i).ToString)
            Next

            ' From defaults to the first fiscal month and To defaults to CurrentMth, so the
            ' default range runs from the start of the fiscal year up to CurrentMth.
            FromPeriod_Cbx.Text = FromPeriod_Cbx.Items.Item(0)
            ToPeriod_Cbx.Text = CurrentMth

            ''Populate the combobox with the existing fiscal years
            For i = 0 To FYs.Count - 1
                FiscalYear_Cbx.Items.Add(FYs(i))

                ''Select the current fiscal year''
                If CurrentFY <> "" Then
                    ' When CurrentFY is not blank it is applied as each year is added, and
                    ' FiscalYear follows the box's text.
                    FiscalYear_Cbx.Text = CurrentFY
                    FiscalYear = FiscalYear_Cbx.Text
                End If
            Next

            ''Selected an item if none is selected
            If FiscalYear_Cbx.Text = "" Then
                ' Falls back to the last year in FYs; with three years, index 2 is chosen. This
                ' selection raises FiscalYear_Cbx_SelectedIndexChanged1, which sets FiscalYear.
                FiscalYear_Cbx.SelectedIndex = FYs.Count - 1     'put him in the last year
            End If

        Else

            FiscalYear_Cbx.Items.Add("...Setup...")

        End If

    End Sub

    ''' <summary>
    ''' Fills SalesAcc_Cbx with every COA row whose Cat is Revenue, ordered by level1 then Level,
    ''' and stores each row's Acc_ID in SalesAccDic under the same index as its combo item. Both are
    ''' cleared first, so a reload never leaves stale index-to-Acc_ID pairs. Under On Error Resume
    ''' Next, a failed open or an empty result skips the failing statements instead of stopping the
    ''' form.
    ''' </summary>
    Public Sub Populate_SalesAcc()
        On Error Resume Next

        ''Populates the Revenue Account combo box''

        Dim rs1, rs2 As New Recordset
        Dim SQL1 As String
        Dim cn1, cn2 As New Connection
        Dim mrc, i As Integer

        SalesAcc_Cbx.Items.Clear()
        SalesAccDic.Clear()

        SQL1 = "select * from COA where COA.Cat='Revenue' Order by COA.level1, COA.Level"
        cn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        cn1.Open()
        ' A static cursor is used so that RecordCount returns the real row count the loop below
        ' depends on; forward-only ADO cursors report -1.
        rs1.Open(SQL1, cn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If rs1.RecordCount > 0 Then
            rs1.MoveFirst()

            mrc = rs1.RecordCount - 1

            For i = 0 To mrc

                SalesAcc_Cbx.Items.Add(rs1.Fields("Account").Value)

                ' Key i matches the combo index of the Account just added, which is how Run turns
                ' SalesAcc_Cbx.SelectedIndex into an Acc_ID.
                SalesAccDic.Add(i, rs1.Fields("Acc_ID").Value)

                rs1.MoveNext()
            Next

        End If

        rs1.Close()
        cn1.Close()

        ' Moving from no selection to index 0 raises SalesAcc_Cbx_SelectedIndexChanged, which only
        ' runs the report once FormLoaded is True.
        SalesAcc_Cbx.SelectedIndex = 0  ''Set to the first one by default

    End Sub

    ''' <summary>
    ''' Opens rs on cn with a command whose positional parameters take Values in order, one per ? in
    ''' SQL. Dates go as adDate, Integers as adInteger and anything else as text. The recordset is
    ''' opened static so callers can rely on RecordCount, and the caller owns both objects and must
    ''' close the recordset before reusing it. Because Recordset is a reference type, opening the
    ''' ByVal argument opens the caller's object.
    ''' </summary>
    Private Sub OpenQuery(ByVal rs As Recordset, ByVal cn As Connection, ByVal SQL As String, ByVal ParamArray Values() As Object)

        ''Opens the query with its values passed as parameters (one ? per value)
        Dim cmd As New ADODB.Command
        Dim Value As Object

        cmd.ActiveConnection = cn
        cmd.CommandText = SQL

        ' Jet matches parameters by position, so the order of Values must follow the order of the
        ' ? markers. Run, for example, passes StartDate, then EndDate, then the account prefix.
        For Each Value In Values
            If TypeOf Value Is Date Then
                cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adDate, ParameterDirectionEnum.adParamInput, 0, Value))
            ElseIf TypeOf Value Is Integer Then
                cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Value))
            Else
                ' Text parameters are sized to their length with a floor of 1, so a value of
                ' "4010" is sent as adVarWChar of size 4. Decimal and other non-Integer numbers
                ' also take this branch and go as text.
                cmd.Parameters.Append(cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(CStr(Value))), CStr(Value)))
            End If
        Next

        rs.Open(cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

    End Sub

    ''' <summary>
    ''' Keeps FiscalYear in step with the box and runs the report only when the saved
    ''' Settings.AutoRefresh, the form's AutoRefresh and FormLoaded are all True and the text is not
    ''' blank. It has no Handles clause, so it runs only when called directly; the wired handler is
    ''' FiscalYear_Cbx_SelectedIndexChanged1.
    ''' </summary>
    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

        On Error Resume Next

        If FiscalYear_Cbx.Text <> "" Then
            FiscalYear = FiscalYear_Cbx.Text
        End If


        ' Settings.AutoRefresh is checked as well as the form's own flag, so this path stays quiet
        ' when the saved setting is off, even if the button is on.
        If Settings.AutoRefresh And FiscalYear_Cbx.Text <> "" Then          ''make sure it's not blank (Happens with NET calls)
            If AutoRefresh And FormLoaded Then
                Call Run()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds DG_Report from scratch. Column 0 holds the Account, Customer, Job or Salesperson
    ''' label, followed by optional month columns, a Total column and a % column. Account mode lists
    ''' the selected revenue account and every account whose Acc_ID starts with it. The other modes
    ''' group SI sales by the chosen key and add a final Total row. Any runtime error jumps to
    ''' MyError, which closes whatever is open.
    ''' </summary>
    Public Sub Run()

        On Error GoTo MyError

        Dim rs1, rs2 As New Recordset
        Dim SQL1, SQL2 As String
        Dim cn1, cn2 As New Connection
        Dim i, mrc, mi, c1 As Integer
        Dim Acc As String
        Dim ParentCheck As Boolean
        Dim Amount_D As Decimal
        Dim temp As String
        Dim Tot_Dec As Decimal

        Dim FromYear, ToYear, CustomKey, CustomFld As String

        Dim StartDate, EndDate As Date
        Dim FromMthNo, ToMthNo As Integer

        ' Clearing first means every early exit below leaves an empty grid, which RunChart then
        ' reports as having no data.
        DG_Report.Rows.Clear()
        DG_Report.Columns.Clear()

        ' A blank period or year stops here, before the column indexes are reset.
        If FromPeriod_Cbx.Text = "" Or ToPeriod_Cbx.Text = "" Or FiscalYear_Cbx.Text = "" Then Exit Sub

        If ReportBy_Cbx.Text <> "" Then
            CustomFld = ReportBy_Cbx.Text
        Else
            Exit Sub
        End If

        ''Selecting Columns
        DG_Report.Columns.Add(CustomFld, CustomFld)   ''Add account column
        ' The label column is fixed at 200 pixels and, like every column here, is not sortable, so
        ' row order stays as the queries returned it. The Total row and the percentage logic rely
        ' on that order.
        DG_Report.Columns.Item(0).SortMode = DataGridViewColumnSortMode.NotSortable
        DG_Report.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DG_Report.Columns.Item(0).Width = 200

        ''get the month no
        FromMthNo = FYMthNameToNo(FromPeriod_Cbx.Text)
        ' Both month numbers are positions in FYMthsName and are used below as the bounds of the
        ' month column loop.
        ToMthNo = FYMthNameToNo(ToPeriod_Cbx.Text)

        ' Reset so that values from the previous report never point at columns that no longer
        ' exist.
        TotalColIndex = 0
        PercColIndex = 0
        LastMonthCol = 0

        If ShowMonths_Chx.Checked Then

            ' Adds one column per month from FromMthNo to ToMthNo, named by the number and headed
            ' by the month name; i ends on the last one added. If FromMthNo exceeds ToMthNo, the
            ' loop adds nothing and i keeps its initial 0.
            For c1 = FromMthNo To ToMthNo
                DG_Report.Columns.Add(c1, FYMthsName(c1))
                i = DG_Report.Columns.Count - 1
                DG_Report.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
                DG_Report.Columns.Item(i).DefaultCellStyle.Format = "c"
                DG_Report.Columns.Item(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                DG_Report.Columns.Item(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next

            LastMonthCol = i

            ''Add Total Column
            DG_Report.Columns.Add("ColTotal", "Total")   ''Add Total column
            i = DG_Report.Columns.Count - 1
            DG_Report.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
            DG_Report.Columns.Item(i).DefaultCellStyle.Format = "c"
            DG_Report.Columns.Item(i).HeaderCell.Style.BackColor = Color.CornflowerBlue
            DG_Report.Columns.Item(i).HeaderCell.Style.ForeColor = Color.White
            DG_Report.Columns.Item(i).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns.Item(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns.Item(i).DefaultCellStyle.BackColor = Color.CornflowerBlue
            TotalColIndex = i

        Else

            ''Add Total Column
            TotalColIndex = 1
            ' With months hidden, the Total sits straight after the label in column 1 and
            ' LastMonthCol stays 0, so later loops over 1 to LastMonthCol do nothing.
            DG_Report.Columns.Add("ColTotal", "Total")   ''Add Total column
            DG_Report.Columns.Item(TotalColIndex).SortMode = DataGridViewColumnSortMode.NotSortable
            DG_Report.Columns.Item(TotalColIndex).DefaultCellStyle.Format = "c"
            DG_Report.Columns.Item(TotalColIndex).HeaderCell.Style.BackColor = Color.CornflowerBlue
            DG_Report.Columns.Item(TotalColIndex).HeaderCell.Style.ForeColor = Color.White
            DG_Report.Columns.Item(TotalColIndex).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns.Item(TotalColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns.Item(TotalColIndex).DefaultCellStyle.BackColor = Color.CornflowerBlue

        End If

        ''Add Percenatge column
        DG_Report.Columns.Add("Perc", "%")   ''Add Percenatge column
        ' Always the last column: 2 when months are hidden, or TotalColIndex + 1 when months are
        ' shown.
        PercColIndex = DG_Report.Columns.Count - 1
        DG_Report.Columns.Item(PercColIndex).SortMode = DataGridViewColumnSortMode.NotSortable
        DG_Report.Columns.Item(PercColIndex).Width = 55
        DG_Report.Columns.Item(PercColIndex).DefaultCellStyle.Format = "p"
        DG_Report.Columns.Item(PercColIndex).HeaderCell.Style.BackColor = Color.Yellow
        DG_Report.Columns.Item(PercColIndex).HeaderCell.Style.ForeColor = Color.Blue
        DG_Report.Columns.Item(PercColIndex).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DG_Report.Columns.Item(PercColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DG_Report.Columns.Item(PercColIndex).DefaultCellStyle.BackColor = Color.Yellow

        ' The column is built even when hidden, so ShowPerc_Chx can toggle it without rebuilding
        ' the report.
        If ShowPerc_Chx.Checked Then
            DG_Report.Columns.Item(PercColIndex).Visible = True
        Else
            DG_Report.Columns.Item(PercColIndex).Visible = False
        End If

        ''Color the headers
        If DG_Report.Columns.Count > 0 Then
            ' Colours the label and month headers; with months hidden, only column 0 is coloured.
            For c1 = 0 To LastMonthCol
                DG_Report.Columns.Item(c1).HeaderCell.Style.BackColor = Color.LightSteelBlue
            Next
        End If

        ''Looks at if the company start month is > 6, then add one to fiscal year for the comparision later on
        If FYMthsNo(FromPeriod_Cbx.SelectedIndex + 1).ToString < FYMthsNo(1) Then
            ' A fiscal month whose calendar number is below that of the first fiscal month falls
            ' in the next calendar year. For a fiscal year starting in month 7, choosing month 2
            ' gives 2 < 7, so the year becomes FiscalYear + 1, while month 9 keeps FiscalYear. The
            ' ToString value is compared numerically because Visual Basic converts the string when
            ' comparing it with a number.
            FromYear = FiscalYear + 1
        Else
            FromYear = FiscalYear
        End If
        If FYMthsNo(ToPeriod_Cbx.SelectedIndex + 1).ToString < FYMthsNo(1) Then
            ToYear = FiscalYear + 1
        Else
            ToYear = FiscalYear
        End If
        ' StartDate is day 1 of the From month in FromYear.
        StartDate = DateSerial(FromYear, FYMthsNo(FromPeriod_Cbx.SelectedIndex + 1).ToString, 1)
        ' Day 0 of the following month is the last day of the wanted month. Month 4 gives
        ' DateSerial(year, 5, 0), the last day of month 4. Month 12 asks for month 13, which
        ' DateSerial carries into the next year before stepping back to the last day of month 12.
        EndDate = DateSerial(ToYear, FYMthsNo(ToPeriod_Cbx.SelectedIndex + 1).ToString + 1, 0) ''for generating the last date of the month


        ' cn2 stays open for the whole report and serves every per-row or per-month Sum query,
        ' while cn1 carries the outer query.
        cn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        cn2.Open()


        If ReportBy_Cbx.Text = "Account" Then

            ' instr(..., ?) = 1 keeps accounts whose Acc_ID starts with the selected Acc_ID, so
            ' choosing "40" returns "40" itself and children such as "4010". Ordering by level1,
            ' Level and level2 lays them out as a tree.
            SQL1 = "select * from COA where instr(COA.Acc_ID, ?) = 1 Order by COA.level1, COA.Level, COA.level2"
            cn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            cn1.Open()
            OpenQuery(rs1, cn1, SQL1, SalesAccDic.Item(SalesAcc_Cbx.SelectedIndex))

            If rs1.RecordCount > 0 Then
                rs1.MoveFirst()

                ' Decided from the first row only: if its Level is below 2, every row is indented
                ' by its level.
                If rs1.Fields("Level").Value < 2 Then ParentCheck = True

                mrc = rs1.RecordCount - 1

                For i = 0 To mrc

                    Acc = rs1.Fields("Account").Value

                    DG_Report.Rows.Add()

                    If ParentCheck Then

                        ' Indents by four spaces per level. "Sales" at Level 1 becomes 9
                        ' characters with 4 leading spaces, and at Level 2 it gets 8 spaces.
                        DG_Report.Item(0, i).Value = Acc.PadLeft(Len(Acc) + (rs1.Fields("Level").Value * 4))

                    Else

                        DG_Report.Item(0, i).Value = rs1.Fields("Account").Value

                    End If

                    ''For each account, look at all transaction with this Acc_ID group them by month and fiscal year, and add the amount to this col''

                    If ShowMonths_Chx.Checked = False Then

                        'only total
                        SQL2 = "select Sum(Subtotal) from SI where SI.Trans_Date Between ? and ? and instr(SI.SalesAcc_ID, ?) = 1"

                        ' Totals only: one Sum per account over StartDate to EndDate. The
                        ' SalesAcc_ID prefix match means a parent's sum also takes in its
                        ' children's sales.
                        OpenQuery(rs2, cn2, SQL2, StartDate, EndDate, CStr(rs1.Fields("Acc_ID").Value))

                        ' A Sum over no matching rows yields one row holding Null, so Null is
                        ' written as 0.
                        If IsDBNull(rs2.Fields(0).Value) = False Then
                            rs2.MoveFirst()
                            DG_Report.Item(1, i).Value = rs2.Fields(0).Value
                            Amount_D = CType(rs2.Fields(0).Value, Decimal)
                        Else
                            DG_Report.Item(1, i).Value = 0
                            Amount_D = 0
                        End If

                        DG_Report.Item(1, i).Style.BackColor = Color.CornflowerBlue
                        DG_Report.Item(1, i).Style.ForeColor = Color.White

                        rs2.Close()

                    Else

                        ''Loop over each column
                        For c1 = 1 To LastMonthCol

                            ' The monthly path filters by calendar month number and the stored
                            ' SI.Fiscal_Year rather than by StartDate and EndDate. It adds each
                            ' month into Amount_D for the Total column.
                            SQL2 = "select Sum(Subtotal) from SI where Month(SI.Trans_Date)=? and SI.Fiscal_Year=? and instr(SI.SalesAcc_ID, ?) = 1"

                            ' The month number is sent as an integer; the fiscal year goes as text
                            ' and is compared with SI.Fiscal_Year.
                            OpenQuery(rs2, cn2, SQL2, FYMthNameToMthNo.Item(DG_Report.Columns(c1).HeaderText), FiscalYear_Cbx.Text, CStr(rs1.Fields("Acc_ID").Value))

                            If IsDBNull(rs2.Fields(0).Value) = False Then
                                rs2.MoveFirst()
                                DG_Report.Item(c1, i).Value = rs2.Fields(0).Value
                                Amount_D = Amount_D + rs2.Fields(0).Value
                            Else
                                DG_Report.Item(c1, i).Value = 0
                            End If

                            rs2.Close()

                        Next

                        DG_Report.Item(TotalColIndex, i).Value = Amount_D
                        DG_Report.Item(TotalColIndex, i).Style.BackColor = Color.CornflowerBlue
                        DG_Report.Item(TotalColIndex, i).Style.ForeColor = Color.White

                    End If

                    ''Percentage by total
                    If DG_Report.Item(TotalColIndex, 0).Value <> 0 Then
                        ' Each share is taken against the Total of row 0, the first account
                        ' returned, so row 0 itself shows 1, displayed as 100% by the "p" format.
                        ' A row total of 250 against a row 0 total of 1,000 gives 0.25. A zero row
                        ' 0 total writes 0 instead of dividing.
                        DG_Report.Item(PercColIndex, i).Value = (Amount_D / DG_Report.Item(TotalColIndex, 0).Value)
                    Else
                        DG_Report.Item(PercColIndex, i).Value = 0
                    End If
                    DG_Report.Item(PercColIndex, i).Style.BackColor = Color.Yellow
                    DG_Report.Item(PercColIndex, i).Style.ForeColor = Color.Blue

                    ' Reset so the next account starts from zero, since the monthly path
                    ' accumulates into it.
                    Amount_D = 0

                    rs1.MoveNext()

                Next

            End If

            ' Both connections close here; cn2 was opened before the mode split and serves both
            ' branches.
            rs1.Close()
            cn1.Close()
            cn2.Close()

        Else  'Other choices of reporting and not account: customer, salesperson, jobs ..etc

            'first fetch all items the apply to this criteria and group them by the condition   
            Select Case ReportBy_Cbx.Text

                ' CustomKey is the SI column that groups the rows. It is later pasted into the SQL
                ' text because a column name cannot be a parameter, and it comes from this fixed
                ' list.
                Case "Customer"
                    CustomKey = "CustomerAcc_ID"

                Case "Job"
                    CustomKey = "Job"

                Case "Salesperson"
                    CustomKey = "Salesperson"

            End Select

            cn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            cn1.Open()

            ' Groups the matching sales by the key and sorts by descending sum, so the largest
            ' customers, jobs or salespeople come first and TopCount keeps the biggest.
            SQL1 = "select SI." & CustomKey & " , Sum(Subtotal) from SI where SI.Trans_Date Between ? and ? and instr(SI.SalesAcc_ID, ?) = 1 group by " & CustomKey & " order by sum(Subtotal) desc"

            ' Uses the same date range and account prefix as Account mode, applied to each sale's
            ' SalesAcc_ID in one grouped query.
            OpenQuery(rs1, cn1, SQL1, StartDate, EndDate, SalesAccDic.Item(SalesAcc_Cbx.SelectedIndex))

            If rs1.RecordCount > 0 Then
                rs1.MoveFirst()

                mrc = rs1.RecordCount - 1

                For i = 0 To mrc

                    ''The Acc could be a customerID and in that case we need to view it as cust. Name
                    ''but for salespersons, names will be unique

                    DG_Report.Rows.Add()

                    ' Null or empty keys are shown as "Unassigned"; OrElse keeps a Null from being
                    ' compared with "".
                    If IsDBNull(rs1.Fields(0).Value) OrElse rs1.Fields(0).Value = "" Then
                        DG_Report.Item(0, i).Value = "Unassigned"
                    Else
                        If CustomKey = "CustomerAcc_ID" Then
                            ' Customer rows hold an account id, so GetAccount turns it into the
                            ' displayed name.
                            DG_Report.Item(0, i).Value = GetAccount(rs1.Fields(0).Value)
                        Else
                            DG_Report.Item(0, i).Value = rs1.Fields(0).Value
                        End If
                    End If

                    ''Add the value
                    If ShowMonths_Chx.Checked = False Then
                        ' Without months, the grouped Sum is already the row total, so no further
                        ' query is needed.
                        If IsDBNull(rs1.Fields(1).Value) = False Then
                            DG_Report.Item(1, i).Value = rs1.Fields(1).Value
                        Else
                            DG_Report.Item(1, i).Value = 0
                        End If

                        DG_Report.Item(1, i).Style.BackColor = Color.CornflowerBlue
                        DG_Report.Item(1, i).Style.ForeColor = Color.White
                    Else
                        If IsDBNull(rs1.Fields(1).Value) = False Then
                            ' With months shown, the Total column takes the grouped sum for the
                            ' whole range rather than the sum of the month cells. A Null sum
                            ' leaves Amount_D at 0.
                            Amount_D = rs1.Fields(1).Value
                        End If

                        ''Loop over each month and generate the value and add it up to the total
                        For c1 = 1 To LastMonthCol
                            ' the next three lines are needed to build the Fist/last day of the month for comparision if the start month <>1
                            If FYMthNameToMthNo.Item(DG_Report.Columns(c1).HeaderText) < FYMthsNo(1) Then
                                ' Each month column gets its own date range, using the same
                                ' next-calendar-year rule as StartDate above. StartDate and
                                ' EndDate are overwritten here, which has no effect on rs1 because
                                ' its query has already run.
                                temp = FiscalYear + 1
                            Else
                                temp = FiscalYear
                            End If
                            ' For the column headed by calendar month 5, the range runs from day 1
                            ' of month 5 to DateSerial(temp, 6, 0), the last day of month 5.
                            StartDate = DateSerial(temp, FYMthNameToMthNo(DG_Report.Columns(c1).HeaderText), 1)
                            EndDate = DateSerial(temp, FYMthNameToMthNo(DG_Report.Columns(c1).HeaderText) + 1, 0)

                            ' CustomKey is pasted in as the column name, while the key value
                            ' itself goes as the fourth parameter.
                            SQL2 = "select  Sum(Subtotal) from SI where SI.Trans_Date Between ? and ? and instr(SI.SalesAcc_ID, ?) = 1 and SI." & CustomKey & " =?"

                            ' Same range and account prefix as the grouped query, plus equality on
                            ' this row's key value, which is passed as text. The row of sales without
                            ' a key takes those whose key is Null.
                            If IsDBNull(rs1.Fields(0).Value) Then
                                ' Replace swaps the trailing equality for Is Null and so removes
                                ' one marker, which is why only three values are passed. A key of
                                ' "" takes the other branch and matches only empty keys, even
                                ' though its row is labelled Unassigned.
                                OpenQuery(rs2, cn2, Replace(SQL2, " =?", " Is Null"), StartDate, EndDate, SalesAccDic.Item(SalesAcc_Cbx.SelectedIndex))
                            Else
                                OpenQuery(rs2, cn2, SQL2, StartDate, EndDate, SalesAccDic.Item(SalesAcc_Cbx.SelectedIndex), CStr(rs1.Fields(0).Value))
                            End If

                            ' The Sum query returns a single row, so the loop writes one value.
                            ' mrc is reused here, but the outer For bound was evaluated once on
                            ' entry and still limits the rows read from rs1.
                            If rs2.RecordCount > 0 Then

                                rs2.MoveFirst()

                                mrc = rs2.RecordCount - 1

                                For mi = 0 To mrc

                                    If IsDBNull(rs2.Fields(0).Value) = False Then
                                        DG_Report.Item(c1, i).Value = rs2.Fields(0).Value
                                    Else
                                        DG_Report.Item(c1, i).Value = 0
                                    End If

                                    rs2.MoveNext()

                                Next
                            End If

                            rs2.Close()

                        Next

                        ' Writes the grouped total and colours the cell to match the Total column.
                        If TotalColIndex > 0 Then
                            DG_Report.Item(TotalColIndex, i).Value = Amount_D
                            DG_Report.Item(TotalColIndex, i).Style.BackColor = Color.CornflowerBlue
                            DG_Report.Item(TotalColIndex, i).Style.ForeColor = Color.White
                        End If

                    End If

                    ' Cleared so that a Null grouped sum in the next row leaves 0 rather than this
                    ' row's total.
                    Amount_D = 0

                    ' The cursor moves on before the TopCount check, so an early exit still
                    ' happens only after the current row is complete.
                    rs1.MoveNext()

                    ''Limit to the top TopCount

                    If TopCount <> 0 Then
                        ' With TopCount 5, the jump happens after row index 4, skipping the
                        ' remaining groups and going straight to the close-down.
                        If i = TopCount - 1 Then
                            GoTo 100 'easier
                        End If
                    End If

                Next

            End If
100:
            rs1.Close()
            cn1.Close()
            cn2.Close()

            ''if report is other than Account make a final row to hold the totals of all rows
            ''get the range of rows to be summed

            If DG_Report.RowCount > 0 And DG_Report.Columns.Count > 1 Then  ''If there is at least 1 row in the report and 2 columns long then run the last total row

                ' Appended below the data rows only when at least one row exists. It holds the
                ' column sums and the 100% share.
                DG_Report.Rows.Add()  ''add new last row

                TotalRowIndex = DG_Report.RowCount - 1       'This is the last row in the report   --- fairly confused about using this global variable since it can be changed by sorting the report

                DG_Report.Item(0, TotalRowIndex).Value = "Total"
                DG_Report.Item(0, TotalRowIndex).Style.BackColor = Color.CornflowerBlue
                DG_Report.Item(0, TotalRowIndex).Style.ForeColor = Color.White

                If TotalColIndex > 0 Then

                    ' Sums every column from 1 through the Total column over all data rows. Two
                    ' rows with totals 300 and 200 give 500 in the Total row, and month columns
                    ' are summed the same way.
                    For c1 = 1 To TotalColIndex

                        For i = 0 To DG_Report.RowCount - 2         ' don't include the last total row of course !

                            Tot_Dec = Tot_Dec + DG_Report.Item(c1, i).Value

                        Next

                        DG_Report.Item(c1, TotalRowIndex).Value = Tot_Dec
                        DG_Report.Item(c1, TotalRowIndex).Style.BackColor = Color.CornflowerBlue
                        DG_Report.Item(c1, TotalRowIndex).Style.ForeColor = Color.White

                        Tot_Dec = 0

                    Next

                Else

                    ' Sums the month columns only.
                    For c1 = 1 To LastMonthCol

                        For i = 0 To DG_Report.RowCount - 2         ' don't include the last total row of course !

                            Tot_Dec = Tot_Dec + DG_Report.Item(c1, i).Value

                        Next

                        DG_Report.Item(c1, TotalRowIndex).Value = Tot_Dec
                        DG_Report.Item(c1, TotalRowIndex).Style.BackColor = Color.CornflowerBlue
                        DG_Report.Item(c1, TotalRowIndex).Style.ForeColor = Color.White

                        Tot_Dec = 0

                    Next

                End If

                ''loop again to calc % for all the rows
                ''remember to do this for the last row
                For i = 0 To TotalRowIndex   'Including the last total row of course !

                    ' Every row, the Total row included, is divided by the grand total in the
                    ' Total row. Rows of 300 and 200 out of 500 give 0.6 and 0.4, and the Total
                    ' row gets 1. A zero grand total writes 0 instead of dividing.
                    If DG_Report.Item(TotalColIndex, TotalRowIndex).Value <> 0 Then
                        DG_Report.Item(PercColIndex, i).Value = DG_Report.Item(TotalColIndex, i).Value / DG_Report.Item(TotalColIndex, TotalRowIndex).Value
                    Else
                        DG_Report.Item(PercColIndex, i).Value = 0
                    End If
                    DG_Report.Item(PercColIndex, i).Style.BackColor = Color.Yellow
                    DG_Report.Item(PercColIndex, i).Style.ForeColor = Color.Blue

                Next

            End If

        End If

        ''Hide the totals if only one month
        If LastMonthCol = 1 Then
            ' LastMonthCol is 1 only when exactly one month column exists; the Total column then
            ' repeats it and is hidden.
            DG_Report.Columns(TotalColIndex).Visible = False
        End If

        ' Removes the default first-cell selection so no row appears highlighted after a rebuild.
        DG_Report.ClearSelection()

        ' On success, leaves before reaching the error handler.
        Exit Sub

MyError:

        ' On any error the open recordsets and connections are closed. If DBConnected is False
        ' after the check, the form is disposed instead of showing the message.
        If rs2.State = ObjectStateEnum.adStateOpen Then
            ' Each object is closed only if it is open, because closing a Recordset or Connection
            ' that is not open raises its own error, which here would escape the handler.
            ' Recordsets close before their connections.
            rs2.Close()
        End If
        If rs1.State = ObjectStateEnum.adStateOpen Then
            rs1.Close()
        End If
        If cn2.State = ObjectStateEnum.adStateOpen Then
            cn2.Close()
        End If
        If cn1.State = ObjectStateEnum.adStateOpen Then
            cn1.Close()
        End If

        DBCheckCommunicated()
        If DBConnected = False Then
            ''close this workind window
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If

        ' Shown only when the database check leaves DBConnected True.
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)

    End Sub

    ''' <summary>
    ''' Opens AccountList_Frm modally, passing this form's Name through FromForm before showing it.
    ''' </summary>
    Private Sub Find_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Find_Btm.Click

        On Error Resume Next

        AccountList_Frm.FromForm = Me.Name
        AccountList_Frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Switches the control set for the mode. Account mode offers line, area and similar chart
    ''' types, disables the top-N box and the % option, and clears the top-N text. The other modes
    ''' allow only Pie and enable top-N, % and legends. The report and chart are then rebuilt if
    ''' auto refresh applies. Clearing ShowTop_Txt when it held text raises its TextChanged handler,
    ''' which resets TopCount to 0 and may run the report as well.
    ''' </summary>
    Private Sub ReportBy_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ReportBy_Cbx.SelectedIndexChanged


        On Error Resume Next

        If ReportBy_Cbx.Text = "Account" Then
            ShowTop_Lbl.Enabled = False 'entries  cbx is dsiabled in this mdoe
            ShowTop_Txt.Enabled = False
            ShowTop_Txt.Text = ""      ''clear it
            ChartType_Cbx.Enabled = True
            ShowPerc_Chx.Enabled = False                 '' Show % is disabled in this mode
            ShowLegends_Chx.Enabled = False
            ShowGridLines_Chx.Enabled = True

            ChartType_Cbx.Items.Clear()
            '' Charts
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

            ' Restores the chart type saved in Settings.
            ChartType_Cbx.Text = ELLEVIO.Settings.ChartType

        Else
            ShowPerc_Chx.Enabled = True
            ShowLegends_Chx.Enabled = True
            ShowGridLines_Chx.Enabled = False
            ShowTop_Lbl.Enabled = True
            ShowTop_Txt.Enabled = True

            ChartType_Cbx.Items.Clear()
            ChartType_Cbx.Items.Add("Pie")
            ChartType_Cbx.Text = "Pie"
            ChartType_Cbx.Enabled = False       'Disables the combobox item

        End If

        If AutoRefresh And FormLoaded Then
            Call Run()
            If Chart_Pnl.Visible Then Call RunChart()
        End If

    End Sub

    ''' <summary>
    ''' Each key press with text present copies the current text into TopCount through implicit
    ''' conversion. Only Enter triggers the refresh, and ShowTop_Txt_KeyPress keeps the text to
    ''' digits.
    ''' </summary>
    Private Sub ShowTop_Txt_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ShowTop_Txt.KeyDown

        On Error Resume Next

        If ShowTop_Txt.Text <> "" Then
            TopCount = ShowTop_Txt.Text
            If e.KeyCode = Keys.Enter Then
                If AutoRefresh And FormLoaded Then
                    Call Run()
                    If Chart_Pnl.Visible Then Call RunChart()
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Accepts digits, Backspace, Escape and Enter and suppresses everything else. A 0 typed at the
    ''' start of the box is also suppressed, so the count never gains a leading zero by typing:
    ''' typing 1 then 0 gives "10", while a 0 typed first is dropped.
    ''' </summary>
    Private Sub ShowTop_Txt_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ShowTop_Txt.KeyPress

        On Error Resume Next

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
            If Not e.KeyChar = ChrW(Keys.Back) And Not e.KeyChar = ChrW(Keys.Enter) And Not e.KeyChar = ChrW(Keys.Escape) Then
                e.Handled = True
            End If
        End If

        If e.KeyChar = "0" Then
            If ShowTop_Txt.SelectionStart = 0 Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        End If

        If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = False
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' An explicit run that ignores AutoRefresh but still needs FormLoaded; the chart is redrawn
    ''' only when its panel is showing.
    ''' </summary>
    Private Sub Run_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Run_Btm.Click
        On Error Resume Next

        If FormLoaded Then
            Call Run()
            If Chart_Pnl.Visible Then Call RunChart()
        End If

    End Sub

    ''' <summary>
    ''' The report first runs with the new From. If From now lies after To, To is pulled up to
    ''' match; that change raises ToPeriod_Cbx_SelectedIndexChanged, which runs the report again on
    ''' the aligned range.
    ''' </summary>
    Private Sub FromPeriod_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FromPeriod_Cbx.SelectedIndexChanged

        On Error Resume Next

        If AutoRefresh And FormLoaded Then
            Call Run()
            If Chart_Pnl.Visible Then Call RunChart()
        End If

        ''Auto align the other combo when this changes
        If ToPeriod_Cbx.SelectedIndex < FromPeriod_Cbx.SelectedIndex Then
            ToPeriod_Cbx.SelectedIndex = FromPeriod_Cbx.SelectedIndex
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the From handler: a To before From pulls From back to match and triggers a second
    ''' run through the From handler.
    ''' </summary>
    Private Sub ToPeriod_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ToPeriod_Cbx.SelectedIndexChanged

        On Error Resume Next

        If AutoRefresh And FormLoaded Then
            Call Run()
            If Chart_Pnl.Visible Then Call RunChart()
        End If

        ''Auto align the other combo when this changes
        If FromPeriod_Cbx.SelectedIndex > ToPeriod_Cbx.SelectedIndex Then
            FromPeriod_Cbx.SelectedIndex = ToPeriod_Cbx.SelectedIndex
        End If

    End Sub

    ''' <summary>
    ''' A new revenue account changes the Acc_ID prefix that Run reads from SalesAccDic.
    ''' </summary>
    Private Sub SalesAcc_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SalesAcc_Cbx.SelectedIndexChanged

        On Error Resume Next

        If AutoRefresh And FormLoaded Then
            Call Run()
            If Chart_Pnl.Visible Then Call RunChart()
        End If

    End Sub

    ''' <summary>
    ''' Flips only the form's AutoRefresh and the button state; Settings.AutoRefresh is left
    ''' unchanged.
    ''' </summary>
    Private Sub AutoRefresh_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AutoRefresh_Btm.Click

        On Error Resume Next

        ''Set the toggle the autorefresh global variable
        If AutoRefresh Then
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
    ''' Rebuilds only the table, since ShowMonths_Chx is disabled while the chart is shown.
    ''' </summary>
    Private Sub ShowMonths_Chx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ShowMonths_Chx.CheckedChanged

        On Error Resume Next

        If AutoRefresh And FormLoaded Then
            Call Run()
        End If

    End Sub

    ''' <summary>
    ''' The "...Setup..." placeholder opens the setup screens by clicking the main form's control
    ''' button and then the setup buttons of Control_Frm in sequence, then reselects index 0. Any
    ''' other year becomes FiscalYear. The auto refresh block below runs in both cases.
    ''' </summary>
    Private Sub FiscalYear_Cbx_SelectedIndexChanged1(ByVal sender As Object, ByVal e As EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        On Error Resume Next

        If FiscalYear_Cbx.Text <> "" Then
            If FiscalYear_Cbx.Text = "...Setup..." Then
                ''Open control form and perform a click on the setup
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

        If AutoRefresh And FormLoaded Then
            Call Run()
            If Chart_Pnl.Visible Then Call RunChart()
        End If

    End Sub

    ''' <summary>
    ''' Leaving the box commits TopCount and refreshes, matching the Enter key path in
    ''' ShowTop_Txt_KeyDown.
    ''' </summary>
    Private Sub ShowTop_Txt_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ShowTop_Txt.LostFocus

        On Error Resume Next

        If ShowTop_Txt.Text <> "" Then
            TopCount = ShowTop_Txt.Text

            If AutoRefresh And FormLoaded Then
                Call Run()
                If Chart_Pnl.Visible Then Call RunChart()
            End If

        End If

    End Sub

    ''' <summary>
    ''' An empty box means no limit, so TopCount returns to 0 and the report refreshes at once. A
    ''' non-empty value only updates TopCount and waits for Enter or loss of focus before
    ''' refreshing.
    ''' </summary>
    Private Sub ShowTop_Txt_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ShowTop_Txt.TextChanged

        On Error Resume Next

        If ShowTop_Txt.Text = "" Then
            TopCount = 0
            If AutoRefresh And FormLoaded Then
                Call Run()
                If Chart_Pnl.Visible Then Call RunChart()
            End If
        Else
            TopCount = ShowTop_Txt.Text
        End If

    End Sub

    ''' <summary>
    ''' Draws Chart1 from the grid that Run last built, so it must be called after Run. Account mode
    ''' plots row 0's month columns as a single series, while the other modes draw a pie of the top
    ''' six rows plus an Other slice. Series, titles, areas and legends are cleared first, so
    ''' repeated calls do not pile up. Chart type and palette are applied by calling their change
    ''' handlers directly.
    ''' </summary>
    Public Sub RunChart()

        On Error Resume Next


        Chart_Pnl.Controls.Add(Chart1)

        ''Chart Style
        Chart1.BorderSkin.SkinStyle = BorderSkinStyle.Emboss
        Chart1.BorderColor = Color.FromArgb(26, 59, 105)
        Chart1.BorderlineDashStyle = ChartDashStyle.Solid
        Chart1.BorderWidth = 2
        Chart1.Dock = DockStyle.Bottom
        Chart1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top


        ''Chart''

        Dim Perc As String
        Dim total_D As Decimal
        Dim i As Integer

        ''Check there is output first
        If DG_Report.RowCount = 0 Or DG_Report.Columns.Count = 0 Then
            ' An empty grid, such as after an early exit from Run, hides the chart and shows this
            ' message in the main form's status bar.
            Main_Frm.ToolStripStatusLabel.Text = "No sufficient data to populate the requested chart based on this input criteria!"
            Main_Frm.InfoTimer.Enabled = True
            Chart1.Visible = False
            Exit Sub
        End If

        Chart1.Visible = True


        ' Cleared on every call so each redraw starts from an empty chart.
        Chart1.Series.Clear()
        Chart1.Titles.Clear()
        Chart1.ChartAreas.Clear()
        Chart1.Legends.Clear()

        ''Chart Style
        Chart1.BorderSkin.SkinStyle = BorderSkinStyle.Emboss
        Chart1.BorderColor = Color.FromArgb(26, 59, 105)
        Chart1.BorderlineDashStyle = ChartDashStyle.Solid
        Chart1.BorderWidth = 2
        Chart1.Dock = DockStyle.Bottom
        Chart1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top

        'set chart size
        Chart1.Width = TrackBar1.Value
        ' Sized from TrackBar1 with the height 100 less, then centred. A value of 600 gives 600 by
        ' 500, and in a 1000 by 700 panel Left = 500 - 300 = 200 and Top = 350 - 250 = 100.
        Chart1.Height = TrackBar1.Value - 100
        Chart1.Left = Chart_Pnl.Width / 2 - Chart1.Width / 2
        Chart1.Top = Chart_Pnl.Height / 2 - Chart1.Height / 2


        ''Chart Font
        Dim myChartFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Italic)

        Dim s As New Series

        If ReportBy_Cbx.Text = "Account" Then
            ''Bar part

            Chart1.Titles.Add("Sales per month")

            ' Plots row 0 only, one point per month column, with the header as the X value. With
            ' months hidden, LastMonthCol is 0 and no points are added.
            For i = 1 To LastMonthCol
                s.Points.AddXY(DG_Report.Columns.Item(i).HeaderText, DG_Report.Item(i, 0).Value)
            Next

            With s
                .Font = myChartFont

                .Color = Color.DodgerBlue
                .LabelForeColor = Color.Black
            End With

            Chart1.Series.Add(s)

            ' The 1 is converted to the area's name; the area is then reached by position as
            ' ChartAreas(0).
            Chart1.ChartAreas.Add(1)   ''Basic chart settings

            ' Calls the chart type and palette handlers directly to apply the current selections
            ' to the new series. Both ignore their arguments and act only when the chart panel is
            ' visible and FormLoaded is True.
            ChartType_Cbx_SelectedIndexChanged(ChartType_Cbx, AcceptButton)
            PaletteStyle_Cbx_SelectedIndexChanged(PaletteStyle_Cbx, AcceptButton)

            With Chart1.ChartAreas(0)
                .AxisY.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
                .BackColor = Color.White
                .BorderDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                .AxisX.LabelStyle.Angle = -90
                .Position.Width = 70
                .Position.Height = 70
                .Position.Auto = True
                .AxisX.TitleAlignment = StringAlignment.Center
                .AxisX.IsLabelAutoFit = False
                .AxisX.IsStartedFromZero = False
                .AxisX.Interval = 1
                .AxisX.IsReversed = False
                If ThreeD_Chx.Checked Then
                    Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
                End If
                .AlignmentStyle = DataVisualization.Charting.AreaAlignmentStyles.PlotPosition

                If ShowTitle_Chx.Checked Then
                    .AxisY.Title = "Amount"
                End If

                If Not ShowGridLines_Chx.Checked Then
                    .AxisX.MajorGrid.Enabled = False
                    .AxisY.MajorGrid.Enabled = False
                End If
            End With

        Else

            ''Pie Part
            ShowPerc_Chx.Enabled = True
            ' Pie modes re-enable the % and legend options and switch off grid lines, which
            ' ShowGridLines_Chx_CheckedChanged applies only in Account mode.
            ShowLegends_Chx.Enabled = True
            ShowGridLines_Chx.Enabled = False

            Chart1.Titles.Add("Sales per top " & ReportBy_Cbx.Text)
            Chart1.Series.Add(s)

            Chart1.ChartAreas.Add(1)   ''Basic chart settings

            total_D = 0

            ''Show the top 6 rows, the rest are totaled up and come at the end (There are up to 10 colors available for the pie piece)
            For i = 0 To TotalRowIndex - 1
                ' Rows arrive sorted by descending total, so the first six become slices and rows
                ' 6 onward are summed into Other; the loop bound stops before the Total row. With
                ' nine data rows, rows 0 to 5 are slices and rows 6 to 8 form Other.
                If i < 6 Then
                    If ShowPerc_Chx.Checked Then
                        ' Perc is set only when % is shown; otherwise it stays Nothing and the
                        ' label ends after the line break. Each slice also gets a legend named
                        ' after its row.
                        Perc = FormatPercent(DG_Report.Item(PercColIndex, i).Value, 0, 0, 0, 0)
                    End If
                    s.Points.AddXY(DG_Report.Item(0, i).Value & vbNewLine & Perc, DG_Report.Item(TotalColIndex, i).Value)
                    Chart1.Legends.Add(DG_Report.Item(0, i).Value)

                Else
                    total_D = total_D + DG_Report.Item(TotalColIndex, i).Value
                End If
            Next

            ' Other is added only when there are more than six data rows and their remainder is
            ' positive. Its share is taken against the grand total in the Total row.
            If TotalRowIndex > 6 And total_D > 0 Then
                If ShowPerc_Chx.Checked Then
                    Perc = FormatPercent(total_D / DG_Report.Item(TotalColIndex, TotalRowIndex).Value, 0, 0, 0, 0)
                End If
                s.Points.AddXY("Other" & vbNewLine & Perc, total_D)
                Chart1.Legends.Add("Other")
            End If

            ''Basic Series Configurations
            With s
                .Font = myChartFont
                .Color = Color.DodgerBlue
                .LabelForeColor = Color.Black
            End With

            ' Reapplies the chart type (Pie is the only one offered in these modes), the palette
            ' and the current legend choice to the new series.
            ChartType_Cbx_SelectedIndexChanged(ChartType_Cbx, AcceptButton)
            PaletteStyle_Cbx_SelectedIndexChanged(PaletteStyle_Cbx, AcceptButton)

            'Prevent Error That happens when Selecting Same style again
            ShowLegends_Chx_CheckedChanged(ShowLegends_Chx, AcceptButton)
            With Chart1.ChartAreas(0)
                .AxisY.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
                .BackColor = Color.White
                .BorderDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
                .AxisX.LabelStyle.Angle = -90
                .Position.Width = 70
                .Position.Height = 70
                .Position.Auto = True
                .AxisX.TitleAlignment = StringAlignment.Center
                .AxisX.IsLabelAutoFit = False
                .AxisX.IsStartedFromZero = False
                .AxisX.Interval = 1
                .AxisX.IsReversed = False
                If ThreeD_Chx.Checked Then
                    Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
                End If
                .AlignmentStyle = DataVisualization.Charting.AreaAlignmentStyles.PlotPosition
                If Not ShowGridLines_Chx.Checked Then
                    .AxisX.MajorGrid.Enabled = False
                    .AxisY.MajorGrid.Enabled = False
                End If
            End With

        End If     'From selecting different types of data (By ...)


    End Sub


    ''' <summary>
    ''' Table view shows the grid, enables export and disables the chart options, then rebuilds the
    ''' table when auto refresh applies. Unchecking only disables ShowMonths_Chx, because
    ''' Chart_Btn_CheckedChanged handles the rest.
    ''' </summary>
    Private Sub Table_Rbn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Table_Rbn.CheckedChanged

        On Error Resume Next

        If Table_Rbn.Checked Then
            Grid_Pnl.Visible = True
            ExportToExcel_Btm.Enabled = True
            Chart_Pnl.Visible = False
            ShowPerc_Chx.Enabled = True
            ShowMonths_Chx.Enabled = True
            ChartOptions_Pnl.Enabled = False

            If AutoRefresh And FormLoaded Then
                Call Run()
            End If

        Else
            ShowMonths_Chx.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Chart view hides the grid and, when auto refresh applies, runs Run before RunChart, because
    ''' the chart is drawn from the rebuilt grid.
    ''' </summary>
    Private Sub Chart_Btn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Chart_Btn.CheckedChanged

        On Error Resume Next

        If Chart_Btn.Checked Then
            Grid_Pnl.Visible = False
            ExportToExcel_Btm.Enabled = False
            Chart_Pnl.Visible = True
            ShowMonths_Chx.Enabled = False
            ChartOptions_Pnl.Enabled = True

            If AutoRefresh And FormLoaded And Chart_Pnl.Visible Then
                Call Run()
                Call RunChart()
            End If

        Else
            Chart_Pnl.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' A PercColIndex of 0 means no columns were built, so the report is rebuilt. Otherwise the
    ''' existing column is shown or hidden, and only the chart is redrawn to update the slice
    ''' labels.
    ''' </summary>
    Private Sub ShowPerc_Chx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ShowPerc_Chx.CheckedChanged

        On Error Resume Next

        If DG_Report.Columns.Count = 0 Then Exit Sub

        If ShowPerc_Chx.Checked Then

            If PercColIndex <> 0 Then  ' this column is there, just show the column
                DG_Report.Columns.Item(PercColIndex).Visible = True

                If AutoRefresh And FormLoaded Then
                    If Chart_Pnl.Visible Then Call RunChart()
                End If
            Else
                If AutoRefresh And FormLoaded Then
                    Call Run()
                    If Chart_Pnl.Visible Then Call RunChart()
                End If
            End If
        Else
            If PercColIndex <> 0 Then
                DG_Report.Columns.Item(PercColIndex).Visible = False
                If AutoRefresh And FormLoaded Then
                    If Chart_Pnl.Visible Then Call RunChart()
                End If
            Else
                If AutoRefresh And FormLoaded Then
                    Call Run()
                    If Chart_Pnl.Visible Then Call RunChart()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies to the first chart area only. When no chart has been drawn, the resulting error is
    ''' skipped by On Error Resume Next.
    ''' </summary>
    Private Sub ThreeD_Chx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ThreeD_Chx.CheckedChanged

        On Error Resume Next

        If FormLoaded Then
            ''//''''''''''''Controls Chart Changings'''''''''''''''''''''''''''''''''''
            If ThreeD_Chx.Checked Then
                Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
            Else
                Chart1.ChartAreas(0).Area3DStyle.Enable3D = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Legend display and slice labels are exclusive. Checking puts every series in the legend and
    ''' disables the pie labels on series 0; unchecking does the reverse.
    ''' </summary>
    Private Sub ShowLegends_Chx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ShowLegends_Chx.CheckedChanged

        On Error Resume Next

        If FormLoaded Then
            ''//''''''''''''Controls Chart Changings'''''''''''''''''''''''''''''''''''
            For i As Integer = 0 To Chart1.Series.Count - 1
                If ShowLegends_Chx.Checked Then
                    'Show serise in the legend and disable labels on series themselves
                    Chart1.Series(i).IsVisibleInLegend = True
                    Chart1.Series(0)("PieLabelStyle") = "Disabled"
                Else
                    'Hide serise in the legend and enable labels on series themselves
                    Chart1.Series(i).IsVisibleInLegend = False
                    Chart1.Series(0)("PieLabelStyle") = "Enabled"
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Title 0 exists only after RunChart; before that, the error is skipped.
    ''' </summary>
    Private Sub ShowTitle_Chx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ShowTitle_Chx.CheckedChanged

        On Error Resume Next

        If FormLoaded Then
            If ShowTitle_Chx.Checked Then
                Chart1.Titles.Item(0).Visible = True
            Else
                Chart1.Titles.Item(0).Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Maps the combo text to a SeriesChartType for each series; text that matches none leaves the
    ''' type as it is. The palette is reapplied afterwards.
    ''' </summary>
    Private Sub ChartType_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChartType_Cbx.SelectedIndexChanged

        On Error Resume Next

        If Chart_Pnl.Visible And FormLoaded Then
            For i As Integer = 0 To Chart1.Series.Count - 1
                If ChartType_Cbx.Text = "RangeColumn" Then
                    Chart1.Series.Item(i).ChartType = SeriesChartType.RangeColumn
                Else
                    If ChartType_Cbx.Text = "Area" Then
                        Chart1.Series.Item(i).ChartType = SeriesChartType.Area
                    Else
                        If ChartType_Cbx.Text = "Bar" Then
                            Chart1.Series.Item(i).ChartType = SeriesChartType.Bar
                        Else
                            If ChartType_Cbx.Text = "BoxPlot" Then
                                Chart1.Series.Item(i).ChartType = SeriesChartType.BoxPlot
                            Else
                                If ChartType_Cbx.Text = "FastLine" Then
                                    Chart1.Series.Item(i).ChartType = SeriesChartType.FastLine
                                Else
                                    If ChartType_Cbx.Text = "FastPoint" Then
                                        Chart1.Series.Item(i).ChartType = SeriesChartType.FastPoint
                                    Else
                                        If ChartType_Cbx.Text = "Line" Then
                                            Chart1.Series.Item(i).ChartType = SeriesChartType.Line
                                        Else
                                            If ChartType_Cbx.Text = "Point" Then
                                                Chart1.Series.Item(i).ChartType = SeriesChartType.Point
                                            Else
                                                If ChartType_Cbx.Text = "Range" Then
                                                    Chart1.Series.Item(i).ChartType = SeriesChartType.Range
                                                Else
                                                    If ChartType_Cbx.Text = "RangeBar" Then
                                                        Chart1.Series.Item(i).ChartType = SeriesChartType.RangeBar
                                                    Else
                                                        If ChartType_Cbx.Text = "Spline" Then
                                                            Chart1.Series.Item(i).ChartType = SeriesChartType.Spline
                                                        Else
                                                            If ChartType_Cbx.Text = "SplineArea" Then
                                                                Chart1.Series.Item(i).ChartType = SeriesChartType.SplineArea
                                                            Else
                                                                If ChartType_Cbx.Text = "SplineRange" Then
                                                                    Chart1.Series.Item(i).ChartType = SeriesChartType.SplineRange
                                                                Else
                                                                    ''FOR PIE
                                                                    If ChartType_Cbx.Text = "Pie" Then
                                                                        Chart1.Series.Item(i).ChartType = SeriesChartType.Pie
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            PaletteStyle_Cbx_SelectedIndexChanged(PaletteStyle_Cbx, AcceptButton)
        End If

    End Sub

    ''' <summary>
    ''' Maps each palette name to a ChartColorPalette and a matching background colour; unmatched
    ''' text leaves both unchanged. The item text "SemiTransport" selects
    ''' ChartColorPalette.SemiTransparent with a transparent background.
    ''' </summary>
    Private Sub PaletteStyle_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PaletteStyle_Cbx.SelectedIndexChanged

        On Error Resume Next

        If Chart_Pnl.Visible And FormLoaded Then

            ''//''''''''''''Controls Chart Changings'''''''''''''''''''''''''''''''''''
            ' http://www.vbforums.com/showthread.php?402624-Basic-Chart-Tutorial-with-basic-examples
            If PaletteStyle_Cbx.Text = "Default" Then
                Chart1.Palette = ChartColorPalette.Pastel
                Chart1.BackColor = Color.Lavender

            Else
                If PaletteStyle_Cbx.Text = "Fire" Then
                    Chart1.Palette = ChartColorPalette.Fire
                    Chart1.BackColor = Color.Pink

                Else
                    If PaletteStyle_Cbx.Text = "Berry" Then
                        Chart1.Palette = ChartColorPalette.Berry
                        Chart1.BackColor = Color.Beige

                    Else
                        If PaletteStyle_Cbx.Text = "Bright" Then
                            Chart1.Palette = ChartColorPalette.[Bright]
                            Chart1.BackColor = Color.White

                        Else
                            If PaletteStyle_Cbx.Text = "BrightPastel" Then
                                Chart1.Palette = ChartColorPalette.[BrightPastel]
                                Chart1.BackColor = Color.Ivory      '' IVORY

                            Else
                                If PaletteStyle_Cbx.Text = "Chocolate" Then
                                    Chart1.BackColor = Color.Bisque
                                    Chart1.Palette = ChartColorPalette.[Chocolate]

                                Else
                                    If PaletteStyle_Cbx.Text = "EarthTones" Then
                                        Chart1.BackColor = Color.AntiqueWhite
                                        Chart1.Palette = ChartColorPalette.[EarthTones]

                                    Else
                                        If PaletteStyle_Cbx.Text = "Excel" Then
                                            Chart1.BackColor = Color.PaleGreen
                                            Chart1.Palette = ChartColorPalette.[Excel]

                                        Else
                                            If PaletteStyle_Cbx.Text = "Grayscale" Then
                                                Chart1.Palette = ChartColorPalette.[Grayscale]
                                                Chart1.BackColor = Color.WhiteSmoke

                                            Else

                                                If PaletteStyle_Cbx.Text = "Light" Then
                                                    Chart1.Palette = ChartColorPalette.Light
                                                    Chart1.BackColor = Color.Honeydew

                                                Else
                                                    If PaletteStyle_Cbx.Text = "Pastel" Then
                                                        Chart1.BackColor = Color.Ivory
                                                        Chart1.Palette = ChartColorPalette.[Pastel]

                                                    Else
                                                        If PaletteStyle_Cbx.Text = "SeaGreen" Then
                                                            Chart1.BackColor = Color.MintCream
                                                            Chart1.Palette = ChartColorPalette.SeaGreen
                                                        Else
                                                            If PaletteStyle_Cbx.Text = "SemiTransport" Then
                                                                ''more examples http://stackoverflow.com/questions/770662/winform-e-g-borders-to-achieve-some-of-charts-features
                                                                Chart1.Palette = ChartColorPalette.SemiTransparent
                                                                Chart1.BackColor = Color.Transparent
                                                            End If
                                                        End If
                                                    End If

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same size and centring rule as RunChart, live while the slider moves.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBar1.Scroll

        On Error Resume Next

        If Chart_Pnl.Visible And FormLoaded Then
            Chart1.Width = TrackBar1.Value
            Chart1.Height = TrackBar1.Value - 100
            Chart1.Left = Chart_Pnl.Width / 2 - Chart1.Width / 2
            Chart1.Top = Chart_Pnl.Height / 2 - Chart1.Height / 2
        End If

    End Sub

    ''' <summary>
    ''' Grid lines exist only on the Account mode chart. In pie modes the box is disabled and this
    ''' handler changes nothing.
    ''' </summary>
    Private Sub ShowGridLines_Chx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ShowGridLines_Chx.CheckedChanged

        On Error Resume Next

        If ReportBy_Cbx.Text = "Account" Then

            If Not ShowGridLines_Chx.Checked Then
                'Hide grid lines gridLines for X and Y axes of the first chart area
                Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
                Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = False
            Else
                'Show grid lines gridLines for X and Y axes of the first chart area
                Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = True
                Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the visible grid columns into a new Excel workbook. Headers go to row 1 and grid row
    ''' r to sheet row r + 2, and j counts visible columns so hidden ones leave no gap. With the %
    ''' column hidden and three months shown, grid columns 0 to 4 fill sheet columns 1 to 5. Any
    ''' failure shows the generic message.
    ''' </summary>
    Private Sub ExportToExcel_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportToExcel_Btm.Click

        'include the header also from row zero in excel sheet

        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim i, j, col As Integer
        On Error GoTo MyError

        ExcelApplication.Visible = True
        ExcelWorkbook = ExcelApplication.Workbooks.Add
        xlSheet = ExcelWorkbook.ActiveSheet

        ''Selecting Columns
        col = 0
        ' col advances in step with i, so it is simply the grid column index.
        For i = 0 To DG_Report.Columns.Count - 1

            If DG_Report.Columns.Item(col).Visible Then  ''Display visible columns only
                j = j + 1
                xlSheet.Cells(1, j).Value = DG_Report.Columns.Item(col).HeaderText
                xlSheet.Cells(1, j).font.bold = True
            End If
            col = col + 1
        Next

        xlSheet.Rows(2).select()


        j = 0

        For r As Integer = 0 To DG_Report.Rows.Count - 1
            col = 0
            j = 0
            For c As Integer = 0 To DG_Report.Columns.Count - 1

                If DG_Report.Columns.Item(col).Visible Then  ''Display visible columns only
                    j = j + 1

                    ''format the value depending on the column''

                    If DG_Report.Item(col, r).Value Is Nothing Then     '' pAY ATTENTION BECAUSE SOMETIMES THE X COLUMN IS INVISABLE, SO IT AVOID CERTAIN BUGS
                        ' Empty grid cells become empty sheet cells.
                        xlSheet.Cells(r + 2, j).value = ""
                    Else
                        xlSheet.Cells(r + 2, j).value = DG_Report.Item(col, r).Value
                        ' Month and Total columns, which lie between the label and the % column,
                        ' get a thousands-separated whole-number format, and the % column gets a
                        ' percent format. These checks use c, which always equals col.
                        If c > 0 And c < PercColIndex Then
                            xlSheet.Cells(r + 2, j).NumberFormat = "#,###,###"
                        End If

                        ''Percentage
                        If c = PercColIndex Then
                            xlSheet.Cells(r + 2, j).NumberFormat = "##%"
                        End If

                    End If
                End If
                col = col + 1
            Next

        Next

        j = 0
        ' Auto-fits the same visible columns, counted with j in the same way as above.
        For col = 0 To DG_Report.Columns.Count - 1

            If DG_Report.Columns.Item(col).Visible Then  ''Display visible columns only
                j = j + 1
                xlSheet.Columns(j).AutoFit()
            End If
        Next

        ExcelApplication.Visible = True
        ' UserControl set to True hands the Excel instance over to the user, so it stays open
        ' after this code releases it.
        ExcelApplication.UserControl = True

        Exit Sub

MyError:
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)

    End Sub

    ''' <summary>
    ''' Hover highlight shared by the toolbars and option panels: Gainsboro on hover, LightGray on
    ''' leave.
    ''' </summary>
    Private Sub Buttons_Tsp_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Buttons_Tsp.MouseHover
        Buttons_Tsp.BackColor = Color.Gainsboro
    End Sub

    Private Sub Buttons_Tsp_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Buttons_Tsp.MouseLeave
        Buttons_Tsp.BackColor = Color.LightGray
    End Sub

    Private Sub ChartOptions_Pnl_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles ChartOptions_Pnl.MouseHover
        ChartOptions_Pnl.BackColor = Color.Gainsboro
    End Sub

    Private Sub ChartOptions_Pnl_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ChartOptions_Pnl.MouseLeave
        ChartOptions_Pnl.BackColor = Color.LightGray
    End Sub

    Private Sub ChartOptions_Pnl_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles ChartOptions_Pnl.Paint

    End Sub

    Private Sub TableOptions_Pnl_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TableOptions_Pnl.MouseLeave
        TableOptions_Pnl.BackColor = Color.LightGray
    End Sub

    Private Sub TableOptions_Pnl_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TableOptions_Pnl.MouseMove
        TableOptions_Pnl.BackColor = Color.Gainsboro
    End Sub

    Private Sub SalesAcc_Cbx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalesAcc_Cbx.Click

    End Sub

    Private Sub FiscalYear_Cbx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.Click

    End Sub

    Private Sub Main_Tsp_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles Main_Tsp.MouseHover
        Main_Tsp.BackColor = Color.Gainsboro
    End Sub

    Private Sub Main_Tsp_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Main_Tsp.MouseLeave
        Main_Tsp.BackColor = Color.LightGray
    End Sub

    ''' <summary>
    ''' Whenever Grid_Pnl's size changes, the grid and the chart panel take its exact size. Load and
    ''' Resizing change Grid_Pnl first and set the grid's 3-pixel inset afterwards, so their inset
    ''' is what remains.
    ''' </summary>
    Private Sub Grid_Pnl_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Grid_Pnl.SizeChanged

        DG_Report.Size = Grid_Pnl.Size
        Chart_Pnl.Size = Grid_Pnl.Size

    End Sub
End Class
