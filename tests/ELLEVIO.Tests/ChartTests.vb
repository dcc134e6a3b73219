Imports Xunit
Imports ELLEVIO
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' The analysis charts, drawn from invoices entered through the program: Acme 100 in the first
''' month and 50 in the second, Globex 250 in the second.
''' </summary>
Public Class ChartTests
    ''' <summary>
    ''' Invoices total 100 in January and 250 + 50 = 300 in February. With no costs entered, the
    ''' default Net Income After Tax line reads Jan=100, Feb=300 and 0 for the other ten months.
    ''' Checking Chart_Btn is expected to put Chart1 inside Chart_Pnl and show it.
    ''' </summary>
    <Fact>
    Public Sub ProfitAndLossChartShowsTheChosenLineOverThePeriods()
        UI.Run(Sub()
                   StartWithInvoices()
                   Forms.Main_Frm.ProfitAndLoss_Btm.PerformClick()
                   Dim pl = Forms.ProfitAndLoss_Frm
                   pl.Chart_Btn.Checked = True
                   Assert.Same(pl.Chart_Pnl, pl.Chart1.Parent)
                   Assert.True(pl.Chart1.Visible)
                   Assert.Equal("Net Income After Tax", pl.Chart1.Titles(0).Text)
                   Assert.Equal(Months(100, 300), Points(pl.Chart1.Series(0)))
                   ' Option 3 draws two series, each named in the legend. Revenue repeats the
                   ' monthly sales. Expenses, with only sales invoices posted, is twelve zero
                   ' points, which Months() with no amounts builds.
                   pl.ChartOptions_Cbx.SelectedIndex = 3
                   Assert.Equal("Revenue & Expenses", pl.Chart1.Titles(0).Text)
                   Assert.Equal({"Revenue", "Expenses"}, pl.Chart1.Legends.Select(Function(l) l.Name))
                   Assert.Equal(Months(100, 300), Points(pl.Chart1.Series(0)))
                   Assert.Equal(Months(), Points(pl.Chart1.Series(1)))
               End Sub)
    End Sub

    <Fact>
    Public Sub MonthlySalesChartAndThePieOfTheTopCustomers()
        UI.Run(Sub()
                   StartWithInvoices()
                   Forms.Main_Frm.ViewChartMtlySalesr_Tsm.PerformClick()
                   Dim sa = Forms.SalesAnalysis_Frm
                   Assert.Same(sa.Chart_Pnl, sa.Chart1.Parent)
                   Assert.True(sa.Chart1.Visible)
                   Assert.Equal("Sales per month", sa.Chart1.Titles(0).Text)
                   Assert.Equal(Months(100, 300), Points(sa.Chart1.Series(0)))
                   ' Grouped by customer the chart becomes a pie, largest first: Globex 250 and
                   ' Acme 100 + 50 = 150 of a 400 total. These are 62.5% and 37.5%, labelled 63%
                   ' and 38% under the customer name.
                   sa.ReportBy_Cbx.Text = "Customer"
                   Assert.Equal("Sales per top Customer", sa.Chart1.Titles(0).Text)
                   Assert.Equal(SeriesChartType.Pie, sa.Chart1.Series(0).ChartType)
                   Assert.Equal({"Globex", "Acme"}, sa.Chart1.Legends.Select(Function(l) l.Name))
                   Assert.Equal({"Globex" & vbNewLine & "63%=250", "Acme" & vbNewLine & "38%=150"}, Points(sa.Chart1.Series(0)))
               End Sub)
    End Sub

    ''' <summary>The points of a series as label=amount.</summary>
    Private Function Points(ByVal s As Series) As String()
        ' A point labelled Jan with value 100 becomes "Jan=100", so a whole series compares as one
        ' array in point order.
        Return s.Points.Select(Function(p) p.AxisLabel & "=" & p.YValue).ToArray()
    End Function

    ''' <summary>The twelve months from January as label=amount: the amounts given, then 0.</summary>
    Private Function Months(ByVal ParamArray amounts As Double()) As String()
        ' Months(100, 300) gives Jan=100, Feb=300, then Mar=0 through Dec=0; the abbreviated names
        ' come from MonthName.
        Return Enumerable.Range(1, 12).Select(Function(m) MonthName(m, True) & "=" & If(m <= amounts.Length, amounts(m - 1), 0)).ToArray()
    End Function

    Private ReadOnly Property Forms As Global.ELLEVIO.My.MyProject.MyForms
        Get
            Return TestProgram.Forms
        End Get
    End Property

    ''' <summary>Starts on a fresh database with this year open, two customers and their invoices.</summary>
    Private Sub StartWithInvoices()
        TestProgram.StartWithDatabase()
        TestSetup.SetUpFiscalYear("Jan", Today.Year)
        ReportsTests.AddCustomer("Acme", "Acme Ltd", "Town")
        ReportsTests.AddCustomer("Globex", "Globex Ltd", "City")
        ' All dates fall in the year opened above. Acme's two invoices sum to 150, and February
        ' holds invoices from both customers.
        Invoice("Acme", New Date(Today.Year, 1, 15), 100D)
        Invoice("Globex", New Date(Today.Year, 2, 15), 250D)
        Invoice("Acme", New Date(Today.Year, 2, 20), 50D)
    End Sub

    ''' <summary>Sales ▸ Sales Invoice ▸ New: one line of one item at the price, validated, saved, and the window closed.</summary>
    Private Sub Invoice(ByVal customer As String, ByVal day As Date, ByVal price As Decimal)
        Forms.Main_Frm.SI_Btm2.PerformClick()
        Dim si = Forms.SI_Frm
        si.New_Btm.PerformClick()
        si.Customer_Cbx.SelectedItem = customer
        si.TransDate_Dtp.Value = day
        si.InvoiceDate_Dtp.Value = day
        ' The three values fill the row's first three cells in order, so this depends on the
        ' grid's column order.
        si.DG_Entry.Rows.Add(1, "Service", price)
        si.Validate_Btm.PerformClick()
        si.Save_Btm.PerformClick()
        si.Close()
        UI.Pump()
    End Sub
End Class
