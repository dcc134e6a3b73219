' Formats the report grid's numbers and level colours from the form's toolbar and prints the grid
' as paged output in a preview window. The decimal, currency and alignment handlers rewrite the
' column styles of every grid column after the first and enable the reset and save-default links;
' ResetFormat reloads the stored settings and turns those links off again. The colour links store
' the picked colour in the field chosen by the level label's text, then RefreshColor repaints the
' rows using the level codes in the details grid. On printing, each PrintPage event draws the
' title block, the column headers and as many rows as fit, and keeps PrintRowIndex so the next
' page resumes where this one stopped.
Imports System.Drawing.Color
Imports Microsoft.Win32
Imports Microsoft.Office.Interop

Partial Public Class FinancialStatements_Frm
    Inherits System.Windows.Forms.Form

    'Formatting variables

    Private Const FontAdjustmentFactor As Double = 1.1

    ' The grid row the next printed page starts at; 0 once the last row is printed.
    Private PrintRowIndex As Integer = 0

    ''' <summary>
    ''' Lowers the decimal count by one, stopping at zero, and reapplies the number format to every
    ''' column but the first.
    ''' </summary>
    Private Sub DecreaseDec_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecreaseDec_Btm.Click
        Try
            FormatReset_Lbl.Enabled = True
            FormatSaveDefault_Lbl.Enabled = True

            ' At zero the count stays at zero, so repeated clicks never produce a negative
            ' precision such as "n-1".
            If Decimals > 0 Then
                Decimals -= 1
            ElseIf Decimals = 0 Then
                Decimals = 0
            End If

            ' Builds a standard .NET numeric format string: with Decimals = 2 this gives "c2"
            ' (currency, two places) or "n2" (grouped number, two places).
            If ShowAsCurr = True Then
                NumFormat = "c" & Decimals
            Else
                NumFormat = "n" & Decimals
            End If

            ' The loop starts at 1, so the first column, which is not given a number format here,
            ' keeps its own style.
            For Cntr = 1 To DG_Report.ColumnCount - 1
                DG_Report.Columns(Cntr).DefaultCellStyle.Format = NumFormat
            Next Cntr
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub AlignLeft_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignLeft_Btm.Click
        On Error Resume Next

        ' Records the chosen alignment in ReportNumAlignment for use outside this handler; the
        ' grid itself is restyled by the loop below.
        ReportNumAlignment = "Left"
        FormatReset_Lbl.Enabled = True
        FormatSaveDefault_Lbl.Enabled = True

        For Cntr = 1 To DG_Report.ColumnCount - 1
            DG_Report.Columns(Cntr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DG_Report.Columns(Cntr).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The button colours are set inside the loop, so a grid with one column or none leaves
            ' them unchanged. White marks the active choice.
            AlignRight_Btm.BackColor = Color.LightGray
            AlignCenter_Btm.BackColor = Color.LightGray
            AlignLeft_Btm.BackColor = Color.White
        Next Cntr
    End Sub

    Private Sub AlignCenter_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignCenter_Btm.Click
        On Error Resume Next

        ' Same pattern as the left-align handler; only the alignment value and which button turns
        ' white differ.
        ReportNumAlignment = "Center"
        FormatReset_Lbl.Enabled = True
        FormatSaveDefault_Lbl.Enabled = True

        For Cntr = 1 To DG_Report.ColumnCount - 1
            DG_Report.Columns(Cntr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DG_Report.Columns(Cntr).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            AlignRight_Btm.BackColor = Color.LightGray
            AlignCenter_Btm.BackColor = Color.White
            AlignLeft_Btm.BackColor = Color.LightGray
        Next Cntr
    End Sub

    Private Sub AlignRight_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignRight_Btm.Click
        On Error Resume Next

        ' Same pattern as the other alignment handlers, with right alignment and the right button
        ' marked white.
        ReportNumAlignment = "Right"
        FormatReset_Lbl.Enabled = True
        FormatSaveDefault_Lbl.Enabled = True

        For Cntr = 1 To DG_Report.ColumnCount - 1
            DG_Report.Columns(Cntr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns(Cntr).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            AlignRight_Btm.BackColor = Color.White
            AlignCenter_Btm.BackColor = Color.LightGray
            AlignLeft_Btm.BackColor = Color.LightGray
        Next Cntr
    End Sub

    ''' <summary>
    ''' Toggles between currency and plain number display and marks the button white while currency
    ''' is on.
    ''' </summary>
    Private Sub Currency_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAsCurr_Btm.Click
        Try

            FormatReset_Lbl.Enabled = True
            FormatSaveDefault_Lbl.Enabled = True

            If ShowAsCurr = True Then
                ShowAsCurr = False
                ShowAsCurr_Btm.BackColor = Color.LightGray
                ' Both branches lower Decimals by one and then call the IncreaseDec_Btm click
                ' handler; only the flag and the button colour differ between the two branches.
                Decimals -= 1
                Call IncreaseDec_Btm_Click(IncreaseDec_Btm, Me.AcceptButton)
            Else
                ShowAsCurr = True
                ShowAsCurr_Btm.BackColor = Color.White
                Decimals -= 1
                Call IncreaseDec_Btm_Click(IncreaseDec_Btm, Me.AcceptButton)
            End If

        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a print preview sized like the form, at 100% zoom, and frees the dialog once it is
    ''' closed.
    ''' </summary>
    Private Sub Print_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print_Btm2.Click
        Try
            Dim MyPrintDocument As New System.Drawing.Printing.PrintDocument
            AddHandler MyPrintDocument.PrintPage, AddressOf PrintDocument1_PrintPage
            Dim objPopup As New PrintPreviewDialog
            ' The preview renders PrintDocument1, whose PrintPage and QueryPageSettings handlers
            ' in this file produce the pages and their orientation.
            objPopup.Document = PrintDocument1
            objPopup.PrintPreviewControl.Zoom = 1
            objPopup.Width = Me.Width
            objPopup.Height = Me.Height
            objPopup.ShowDialog()
            objPopup.Dispose()
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Called once for each page; each call draws one page, and PrintRowIndex carries the next
    ''' starting row between calls.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            PrintGridView(e.Graphics, e.MarginBounds.Bottom)
            ' Rows that did not fit above the bottom margin are printed on the next page.
            e.HasMorePages = (PrintRowIndex > 0)
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Function GetData() As DataView
        Dim ds As New DataSet
        Try
            Return ds.Tables(0).DefaultView
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Draws one page: the title block, then the column header band, then the rows from
    ''' PrintRowIndex onward. An empty grid prints a blank page, and the header drawing needs
    ''' Rows(0) to exist.
    ''' </summary>
    Private Sub PrintGridView(ByVal GxPrint As Graphics, ByVal PageBottom As Integer)
        Try
            If DG_Report.Rows.Count > 0 Then
                PrepareHeader(GxPrint)
                DrawGridViewHeader(GxPrint)
                DrawGridViewRows(GxPrint, PageBottom)
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Draws each visible column's header text in bold at the grid's own Left and Top, used as page
    ''' coordinates, with a vertical line before each header cell.
    ''' </summary>
    Private Sub DrawGridViewHeader(ByVal GxPrint As Graphics)
        Try

            Dim strToPrint As String = String.Empty
            ' The header band is one row tall, taken from the height of the first grid row;
            ' DrawGridViewRows places its first row one such band lower.
            Dim distanceFromTop As Integer = DG_Report.Top
            Dim objFont As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            Dim objFormat As New StringFormat
            Dim distanceMoved As Integer

            distanceMoved = DG_Report.Left
            For Each gCol As DataGridViewColumn In DG_Report.Columns
                If gCol.Visible Then
                    strToPrint = gCol.HeaderText
                    GxPrint.DrawString(strToPrint, objFont, Brushes.Black, distanceMoved, distanceFromTop, objFormat)
                    GxPrint.DrawLine(Pens.Black, distanceMoved, distanceFromTop, distanceMoved, distanceFromTop + DG_Report.Rows(0).Height)
                    ' The sum is converted back to Integer with rounding; with Left = 12 and
                    ' widths 100 and 80 the x position goes 12, 122, then 210.
                    distanceMoved += gCol.Width * FontAdjustmentFactor      '1.1 is an Adjustment Factor of the Columns Width Incase of 'Rows being printed out of the Rectangle(Box)
                End If
            Next
            'Draw Header Top Line
            GxPrint.DrawLine(Pens.Black, DG_Report.Left, DG_Report.Top, distanceMoved, DG_Report.Top)

            'Draw Header Bottom Line
            GxPrint.DrawLine(Pens.Black, DG_Report.Left, distanceFromTop + DG_Report.Rows(0).Height, distanceMoved, distanceFromTop + DG_Report.Rows(0).Height)
            ' Any drawing error is swallowed, so a failed header still lets the rows print.
            objFont.Dispose()

        Catch exp As Exception
        End Try
    End Sub

    Public Sub PrepareHeader(ByVal GxPrint As Graphics)
        Try
            'PRINT HEADER
            Dim objFontHeader As New Font("Arial", 10, FontStyle.Bold)
            Dim str_FiscalYear_Hdr, str_FiscalYear_Data, Project_Cost_Category_Hdr, Project_Cost_Category_Data, Period_Hdr, Period_Data As String
            Dim InitialStart As Integer = DG_Report.Left

            ' An empty statement-type selection prints "Selected Accounts" instead.
            If Stat_Type_Lst.Text <> "" Then
                Project_Cost_Category_Data = Stat_Type_Lst.Text
            Else
                Project_Cost_Category_Data = "Selected Accounts"
            End If

            Project_Cost_Category_Hdr = "Statement Type: "
            GxPrint.DrawString(Project_Cost_Category_Hdr, objFontHeader, Brushes.Black, 25, 25)
            GxPrint.DrawString(Project_Cost_Category_Data, objFontHeader, Brushes.Black, 150, 25)

            str_FiscalYear_Hdr = "Fiscal Year: "
            GxPrint.DrawString(str_FiscalYear_Hdr, objFontHeader, Brushes.Black, 25, 50)
            ' With no fiscal year the label is printed without a value, and the period value below
            ' is left out too.
            If FiscalYear <> "" Then
                str_FiscalYear_Data = FiscalYear
                GxPrint.DrawString(str_FiscalYear_Data, objFontHeader, Brushes.Black, 150, 50)
            End If

            Period_Hdr = "Period: "
            GxPrint.DrawString(Period_Hdr, objFontHeader, Brushes.Black, 25, 75)
            If FiscalYear <> "" Then
                ' The period text comes from the month list or the predefined-period list,
                ' whichever option is selected.
                If Month_Rbt.Checked = True Then
                    Period_Data = Month_Cbx.Text
                Else
                    Period_Data = Predefined_Cbx.Text
                End If
                GxPrint.DrawString(Period_Data, objFontHeader, Brushes.Black, 150, 75)
            End If
            objFontHeader.Dispose()

        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Draws the data rows of one page below the header band, starting at PrintRowIndex and
    ''' stopping before the first row that would cross PageBottom.
    ''' </summary>
    Private Sub DrawGridViewRows(ByVal GxPrint As Graphics, ByVal PageBottom As Integer)
        Try
            ' Counts places on this page; place 0 is the header band, so the first data row goes
            ' at place 1.
            Dim rowsIndex As Integer = 1
            Dim objFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            Dim objFontHdr As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            Dim distanceFromTop As Integer = DG_Report.Top
            Dim totalTop As Integer
            Dim distanceMoved As Integer
            Dim distanceFromLeft As Integer
            ' This page starts at the row the last page stopped at. PrintRowIndex is set again
            ' only when a row does not fit, so a page that fails asks for no further page.
            Dim firstRow As Integer = PrintRowIndex
            Dim lastRow As Integer = DG_Report.RowCount - 1
            PrintRowIndex = 0
            For Each gRow As DataGridViewRow In DG_Report.Rows
                ' Rows already printed on earlier pages are skipped.
                If gRow.Index < firstRow Then Continue For
                ' Rows are placed by their place on the page times the current row's height, so
                ' row heights are assumed equal. rowsIndex starts at 1 on each page to leave one
                ' band for the header; with height 22 the page's third row is drawn at Top + 66.
                distanceFromTop = DG_Report.Top + (rowsIndex * gRow.Height)
                ' A row that would end below the bottom margin starts the next page; a page's
                ' first row is always printed.
                If rowsIndex > 1 AndAlso distanceFromTop + gRow.Height > PageBottom Then
                    ' Saving the index asks for another page, and lastRow is trimmed so the
                    ' closing border covers only the rows drawn here.
                    PrintRowIndex = gRow.Index
                    lastRow = gRow.Index - 1
                    Exit For
                End If
                Dim colIndex As Integer = 0
                distanceFromLeft = DG_Report.Left
                Dim objFormat As New StringFormat
                Dim strToPrint As String
                For Each gCell As DataGridViewCell In gRow.Cells
                    If gCell.Visible Then
                        strToPrint = String.Empty
                        ' Null cells print as empty text; otherwise the formatted value is
                        ' printed, so the decimal and currency settings carry over to paper.
                        If Not IsDBNull(gCell.Value) Then
                            strToPrint = CType(gCell.FormattedValue, String)
                        End If
                        ' A cell reading "Total" is printed in bold, and its row's top is saved so
                        ' the later cells of that row are bold too. Cells to the left of it stay
                        ' regular.
                        If strToPrint = "Total" Then
                            GxPrint.DrawString(strToPrint, objFontHdr, Brushes.Black, distanceFromLeft, distanceFromTop)
                            totalTop = distanceFromTop
                        Else
                            ' totalTop is local and begins at 0 on each page, so only cells on the
                            ' same line as a "Total" cell match this test.
                            If distanceFromTop = totalTop Then
                                GxPrint.DrawString(strToPrint, objFontHdr, Brushes.Black, distanceFromLeft, distanceFromTop)
                            Else
                                GxPrint.DrawString(strToPrint, objFont, Brushes.Black, distanceFromLeft, distanceFromTop)
                            End If
                        End If

                        ' Each visible cell gets a vertical line at its left edge; the last
                        ' column's right edge is drawn after the loop.
                        GxPrint.DrawLine(Pens.Black, distanceFromLeft, distanceFromTop, distanceFromLeft, distanceFromTop + gRow.Height)

                        ' The column is looked up by a counter that advances for every cell,
                        ' hidden or not, so the counter stays equal to the cell's column index.
                        If DG_Report.Columns(colIndex).Visible Then
                            distanceFromLeft += DG_Report.Columns(colIndex).Width * FontAdjustmentFactor     '1.1 is an Adjustment Factor of the Columns Width Incase of 'Rows being printed out of the Rectangle(Box)
                        End If
                    End If
                    colIndex += 1
                Next
                'Bottom line of the Row
                GxPrint.DrawLine(Pens.Black, DG_Report.Left, distanceFromTop + gRow.Height, distanceFromLeft, distanceFromTop + gRow.Height)
                rowsIndex += 1
                ' Keeps the right edge reached by this row so the closing border can be drawn
                ' there.
                distanceMoved = distanceFromLeft
            Next
            ' The closing right border runs from the grid top down by one header band plus the
            ' height of every row on this page. It sits at the right edge reached by the last row.
            distanceFromTop = DG_Report.Top + DG_Report.Rows(0).Height
            ' The sum uses each row's own height from firstRow to lastRow, so with three rows of
            ' height 22 on the page and a 22-high header band the border ends at Top + 88.
            For Ctr = firstRow To lastRow
                distanceFromTop += DG_Report.Rows(Ctr).Height
            Next Ctr
            GxPrint.DrawLine(Pens.Black, distanceMoved, DG_Report.Top, distanceMoved, distanceFromTop)
            objFont.Dispose()
            objFontHdr.Dispose()
        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Outlines the printed grid: the width is the sum of scaled visible column widths, and the
    ''' height is the grid's on-screen height times 1.1.
    ''' </summary>
    Private Sub DrawGridViewBox(ByVal GxPrint As Graphics)
        On Error Resume Next

        Dim ColumnsWidth As Integer
        For Each gCol As DataGridViewColumn In DG_Report.Columns
            If gCol.Visible Then
                ColumnsWidth += gCol.Width * FontAdjustmentFactor  '1.1 is an Adjustment Factor of the Columns Width Incase of 'Rows being printed out of the Rectangle(Box)
            End If
        Next
        Dim rec As New Rectangle(DG_Report.Left, DG_Report.Top, ColumnsWidth, DG_Report.Height * 1.1)   '1.1 is an Adjustment Factor of the Columns Height Incase of 'Rows being printed out of the Rectangle(Box)
        GxPrint.DrawRectangle(Pens.Black, rec)

    End Sub

    ''' <summary>
    ''' Runs before each page is printed: more than six columns, hidden ones included, switch the
    ''' page to landscape.
    ''' </summary>
    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings
        Try
            If DG_Report.ColumnCount > 6 Then
                e.PageSettings.Landscape = True
            Else
                e.PageSettings.Landscape = False
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Colours each report row by the level code in column 4 of the details grid for the same row
    ''' index, so both grids must list their rows in the same order.
    ''' </summary>
    Public Sub RefreshColor()
        On Error Resume Next
        For Cntr = 0 To DG_Details.Rows.Count - 1
            ' With On Error Resume Next, a row whose level cannot be read or compared does not
            ' stop the loop from moving on.
            If DG_Details.Item(4, Cntr).Value = 0 Then
                For Ctr1 = 0 To DG_Report.Columns.Count - 1
                    DG_Report.Item(Ctr1, Cntr).Style.BackColor = Level1Color
                    DG_Report.Item(Ctr1, Cntr).Style.ForeColor = Level1FontColor
                Next Ctr1
            ElseIf DG_Details.Item(4, Cntr).Value = 1 Then
                For Ctr1 = 0 To DG_Report.Columns.Count - 1
                    DG_Report.Item(Ctr1, Cntr).Style.BackColor = Level2Color
                    DG_Report.Item(Ctr1, Cntr).Style.ForeColor = Level2FontColor
                Next Ctr1
            ElseIf DG_Details.Item(4, Cntr).Value = 2 Then
                ' At level 2, rows whose column 5 is "Account" take the Account (Level4) colours,
                ' the same colours used for level 3.
                If DG_Details.Item(5, Cntr).Value <> "Account" Then
                    For Ctr1 = 0 To DG_Report.Columns.Count - 1
                        DG_Report.Item(Ctr1, Cntr).Style.BackColor = Level3Color
                        DG_Report.Item(Ctr1, Cntr).Style.ForeColor = Level3FontColor
                    Next Ctr1
                Else
                    For Ctr1 = 0 To DG_Report.Columns.Count - 1
                        DG_Report.Item(Ctr1, Cntr).Style.BackColor = Level4Color
                        DG_Report.Item(Ctr1, Cntr).Style.ForeColor = Level4FontColor
                    Next Ctr1
                End If
            ElseIf DG_Details.Item(4, Cntr).Value = 3 Then
                For Ctr1 = 0 To DG_Report.Columns.Count - 1
                    DG_Report.Item(Ctr1, Cntr).Style.BackColor = Level4Color
                    DG_Report.Item(Ctr1, Cntr).Style.ForeColor = Level4FontColor
                Next Ctr1
            ElseIf DG_Details.Item(4, Cntr).Value = -1 Then
                ' A level of -1 colours only the first cell of the row; rows with any other code
                ' keep whatever style they already have.
                For Ctr1 = 0 To DG_Report.Columns.Count - 1
                    If Ctr1 = 0 Then
                        DG_Report.Item(Ctr1, Cntr).Style.BackColor = PLCalcColor
                        DG_Report.Item(Ctr1, Cntr).Style.ForeColor = PLCalcFontColor
                    End If
                Next Ctr1
            End If
        Next Cntr
    End Sub

    ''' <summary>
    ''' Lets the user pick a background colour for the level shown in LevelColor_Lbl and previews it
    ''' on that label.
    ''' </summary>
    Private Sub CellColor_Lbl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CellColor_Lbl.LinkClicked
        On Error Resume Next
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If LevelColor_Lbl.Text = "Level1" Then
                Level1Color = ColorDialog1.Color
                LevelColor_Lbl.BackColor = Level1Color
            ElseIf LevelColor_Lbl.Text = "Level2" Then
                Level2Color = ColorDialog1.Color
                LevelColor_Lbl.BackColor = Level2Color
            ElseIf LevelColor_Lbl.Text = "Level3" Then
                Level3Color = ColorDialog1.Color
                LevelColor_Lbl.BackColor = Level3Color
            ElseIf LevelColor_Lbl.Text = "Account" Then
                Level4Color = ColorDialog1.Color
                LevelColor_Lbl.BackColor = Level4Color
            ElseIf LevelColor_Lbl.Text = "P&&L Calc." Then
                PLCalcColor = ColorDialog1.Color
                LevelColor_Lbl.BackColor = PLCalcColor
            End If
            FormatReset_Lbl.Enabled = True
            FormatSaveDefault_Lbl.Enabled = True
        End If
        ' Runs whether or not the dialog was confirmed; a cancelled dialog just repaints the
        ' existing colours.
        RefreshColor()
    End Sub

    ''' <summary>
    ''' Same as the background-colour handler, but stores the text colour for the selected level and
    ''' shows it as the label's foreground.
    ''' </summary>
    Private Sub FontColor_Lbl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FontColor_Lbl.LinkClicked
        On Error Resume Next
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If LevelColor_Lbl.Text = "Level1" Then
                Level1FontColor = ColorDialog1.Color
                LevelColor_Lbl.ForeColor = Level1FontColor
            ElseIf LevelColor_Lbl.Text = "Level2" Then
                Level2FontColor = ColorDialog1.Color
                LevelColor_Lbl.ForeColor = Level2FontColor
            ElseIf LevelColor_Lbl.Text = "Level3" Then
                Level3FontColor = ColorDialog1.Color
                LevelColor_Lbl.ForeColor = Level3FontColor
            ElseIf LevelColor_Lbl.Text = "Account" Then
                Level4FontColor = ColorDialog1.Color
                LevelColor_Lbl.ForeColor = Level4FontColor
            ElseIf LevelColor_Lbl.Text = "P&&L Calc." Then
                PLCalcFontColor = ColorDialog1.Color
                LevelColor_Lbl.ForeColor = PLCalcFontColor
            End If
            FormatReset_Lbl.Enabled = True
            FormatSaveDefault_Lbl.Enabled = True
        End If
        RefreshColor()
    End Sub

    ''' <summary>
    ''' Restores the stored defaults: the level colours, right alignment and the decimal and
    ''' currency settings, then reapplies them to the grid.
    ''' </summary>
    Public Sub ResetFormat()
        On Error Resume Next
        ' Settings are loaded again first, so the values restored are those last saved, not any
        ' values changed in this session.
        Settings.GetSettings()
        ' The stored values are packed ARGB integers, turned back into colours with
        ' Color.FromArgb.
        Level1Color = Color.FromArgb(Settings.Level1Color)
        Level2Color = Color.FromArgb(Settings.Level2Color)
        Level3Color = Color.FromArgb(Settings.Level3Color)
        Level4Color = Color.FromArgb(Settings.Level4Color)
        PLCalcColor = Color.FromArgb(Settings.PLCalcColor)
        Level1FontColor = Color.FromArgb(Settings.Level1FontColor)
        Level2FontColor = Color.FromArgb(Settings.Level2FontColor)
        Level3FontColor = Color.FromArgb(Settings.Level3FontColor)
        Level4FontColor = Color.FromArgb(Settings.Level4FontColor)
        PLCalcFontColor = Color.FromArgb(Settings.PLCalcFontColor)
        RefreshColor()
        ' The sample label is restyled to match whichever level it is currently showing.
        If LevelColor_Lbl.Text = "Level1" Then
            LevelColor_Lbl.ForeColor = Level1FontColor
            LevelColor_Lbl.BackColor = Level1Color
        ElseIf LevelColor_Lbl.Text = "Level2" Then
            LevelColor_Lbl.ForeColor = Level2FontColor
            LevelColor_Lbl.BackColor = Level2Color
        ElseIf LevelColor_Lbl.Text = "Level3" Then
            LevelColor_Lbl.ForeColor = Level3FontColor
            LevelColor_Lbl.BackColor = Level3Color
        ElseIf LevelColor_Lbl.Text = "Account" Then
            LevelColor_Lbl.ForeColor = Level4FontColor
            LevelColor_Lbl.BackColor = Level4Color
        ElseIf LevelColor_Lbl.Text = "P&&L Calc." Then
            LevelColor_Lbl.ForeColor = PLCalcFontColor
            LevelColor_Lbl.BackColor = PLCalcColor
        End If

        For Cntr = 1 To DG_Report.ColumnCount - 1
            DG_Report.Columns(Cntr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DG_Report.Columns(Cntr).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            ' After a reset all three alignment buttons are grey, so none is marked active even
            ' though the columns are right-aligned.
            AlignRight_Btm.BackColor = Color.LightGray
            AlignCenter_Btm.BackColor = Color.LightGray
            AlignLeft_Btm.BackColor = Color.LightGray

        Next Cntr

        Decimals = Settings.Decimals
        ShowAsCurr = Settings.ShowAsCurr
        ' The format string is rebuilt as in the decimal handler, such as "n2" for a stored value
        ' of 2 with currency off.
        If ShowAsCurr = True Then
            NumFormat = "c" & Decimals
        Else
            NumFormat = "n" & Decimals
        End If
        For Cntr = 1 To DG_Report.ColumnCount - 1
            DG_Report.Columns(Cntr).DefaultCellStyle.Format = NumFormat
        Next Cntr
    End Sub

    ''' <summary>
    ''' Reverts to the saved format and disables both links until another formatting change enables
    ''' them again.
    ''' </summary>
    Private Sub FormatReset_Lbl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FormatReset_Lbl.LinkClicked
        On Error Resume Next
        Call ResetFormat()
        FormatReset_Lbl.Enabled = False
        FormatSaveDefault_Lbl.Enabled = False
    End Sub

End Class
