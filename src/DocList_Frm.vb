' Shows a searchable list of accounting transactions read through ADO from a Jet database file,
' and opens the chosen one in the entry form for its type. Load fills the fiscal year, month and
' type pickers, locks the type filter when FromForm names a calling form, and then calls
' PopulateDocList. Every later filter change calls PopulateDocList again, which rebuilds the SQL
' filter and refills DG_Report. Selected reads the transaction number, fiscal year and type from
' the current row, passes them to the matching entry form and runs that form's FindEntry. The grid
' can also be exported to a new Excel workbook or printed page by page, with PrintRowIndex
' carrying the next row from one PrintPage call to the next.
Option Explicit On
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports ADODB

Public Class DocList_Frm

    Public TransType As String
    ''' <summary>
    ''' Name of the form that opened this list. Load uses it to fix the type filter, and Selected
    ''' uses it to choose which entry form receives the selection; when it is empty, Selected fills
    ''' it in from the row's Type column.
    ''' </summary>
    Public FromForm As String
    ''' <summary>
    ''' Fiscal year to preselect. The combo's change handler keeps it in step with FiscalYear_Cbx,
    ''' and the type-only branch of PopulateDocList reads this field rather than the combo text.
    ''' </summary>
    Public FiscalYear As String
    ''' <summary>
    ''' Filled by Selected from hidden grid columns 9 (Trans_No) and 10 (Fiscal_Year), then passed
    ''' to the target form before its FindEntry runs.
    ''' </summary>
    Public SelectedTrans_No As String
    Public SelectedFiscalYear As String
    ''' <summary>
    ''' Maps each Type_Cbx caption to the short code stored in Transactions.Type, for example "SI
    ''' (Sales Invoice)" to "SI". The blank first item has no entry, so it is never looked up.
    ''' </summary>
    Public TypeDict As New Dictionary(Of String, String)
    Public TransNO As Integer

    ''' <summary>
    ''' Printed column widths are the on-screen widths times this factor, so a 100-pixel column
    ''' takes 110 units on the page.
    ''' </summary>
    Private Const FontAdjustmentFactor As Double = 1.1

    ''' <summary>
    ''' The grid row the next printed page starts at; 0 once the last row is printed.
    ''' </summary>
    Private PrintRowIndex As Integer = 0

    Private Sub DocList_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        On Error Resume Next


        Search_Txt.Focus()

    End Sub

    Private Sub DocList_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Clearing the columns also drops every row of data from the grid.
        On Error Resume Next


        DG_Report.Columns.Clear()

    End Sub

    Private Sub DocList_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next


        Me.Dispose()
        GC.Collect()

        ' Clears the shared search text and caller name, so the next list opened starts without a
        ' carried-over filter or target form.
        SearchTxt = ""
        Settings.FromForm = Nothing

    End Sub

    Private Sub DocList_Frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        On Error Resume Next


        If e.KeyCode = Keys.Escape Then

            Me.Close()
            Me.Dispose()
            GC.Collect()

        Else
        End If

    End Sub

    Private Sub DocList_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next
        ' Pins the search box at its designed size so it cannot shrink below it.
        Search_Txt.TextBox.MinimumSize = Search_Txt.Size


        SearchBy_Cbx.SelectedIndex = 0

        ' The fiscal year pickers must be filled before the type is chosen, because each type
        ' change below fires Type_Cbx_SelectedIndexChanged and queries with the current fiscal
        ' year.
        PopulateFiscalYear()

        If FiscalYear <> "" Then
            FiscalYear_Cbx.Text = FiscalYear
        End If

        PopulateType()

        New_Btm.Enabled = False
        Type_Cbx.Enabled = False

        ' These indexes follow the order in which PopulateType adds items: 0 blank, 1 JE, 2 GE, 3
        ' SO, 4 SI, 5 RC. A known caller locks its type and leaves New_Btm disabled; any other
        ' caller gets an unfiltered, editable type and can create new documents.
        If FromForm = "JE_Frm" Then
            Type_Cbx.SelectedIndex = 1
            GoTo BLK1
        ElseIf FromForm = "GE_Frm" Then
            Type_Cbx.SelectedIndex = 2
            GoTo BLK1
        ElseIf FromForm = "SO_Frm" Or FromForm = "SI_Frm_SO" Then
            Type_Cbx.SelectedIndex = 3
            GoTo BLK1
        ElseIf FromForm = "SI_Frm" Then
            Type_Cbx.SelectedIndex = 4
            GoTo BLK1
        ElseIf FromForm = "RC_Frm" Then
            Type_Cbx.SelectedIndex = 5
            GoTo BLK1
        Else
            Type_Cbx.SelectedIndex = 0
            New_Btm.Enabled = True
            Type_Cbx.Enabled = True
        End If

BLK1:

        ' Setting the text fires Search_Txt_TextChanged, which also refreshes the list; the
        ' explicit call below covers the case where no event fired.
        If SearchTxt <> "" Then
            Search_Txt.Text = SearchTxt
        End If

        PopulateDocList()

        Search_Txt.Focus()


    End Sub

    Public Sub PopulateFiscalYear()

        On Error Resume Next

        Dim callCtr As Integer


        FiscalYear_Cbx.Items.Clear()


        Month_Cbx.Items.Clear()
        ' The blank first month means no month filter, because PopulateDocList adds the month
        ' condition only when Month_Cbx.Text is not empty.
        Month_Cbx.Items.Add("")

        If FYSet = True Then

            For callCtr = 1 To 12

                ' Month names come from FYMthsName indexes 1 to 12; PopulateDocList converts the
                ' chosen name back into a month number through FYMthNameToMthNo.
                Month_Cbx.Items.Add(FYMthsName(callCtr).ToString)

            Next callCtr

            For callCtr = 0 To FYs.Count - 1

                FiscalYear_Cbx.Items.Add(FYs(callCtr))

                ' Setting Text on each pass selects the matching item as soon as it has been
                ' added, so an explicit FiscalYear takes priority over CurrentFY.
                If FiscalYear <> "" Then
                    FiscalYear_Cbx.Text = FiscalYear
                Else
                    If CurrentFY <> "" Then
                        FiscalYear_Cbx.Text = CurrentFY
                    End If
                End If
            Next

            ' If neither year matched an item, the last year in FYs is selected instead.
            If FiscalYear_Cbx.Text = "" Then
                FiscalYear_Cbx.SelectedIndex = FYs.Count - 1
            End If

        Else

            ' With no fiscal year set up, the only item is this placeholder; choosing it makes
            ' FiscalYear_Cbx_SelectedIndexChanged open the setup screens.
            FiscalYear_Cbx.Items.Add("...Setup...")

        End If

    End Sub

    Public Sub PopulateType()

        On Error Resume Next


        ' TypeDict is not cleared here, and Dictionary.Add raises on a key that is already
        ' present; under On Error Resume Next execution then moves on to the next statement.
        Type_Cbx.Items.Clear()

        Type_Cbx.Items.Add("")

        Type_Cbx.Items.Add("JE (Journal Entry)")
        TypeDict.Add("JE (Journal Entry)", "JE")

        Type_Cbx.Items.Add("GE (Guided Entry)")
        TypeDict.Add("GE (Guided Entry)", "GE")

        Type_Cbx.Items.Add("SO (Sales Order)")
        TypeDict.Add("SO (Sales Order)", "SO")

        Type_Cbx.Items.Add("SI (Sales Invoice)")
        TypeDict.Add("SI (Sales Invoice)", "SI")

        Type_Cbx.Items.Add("RC (Receipt)")
        TypeDict.Add("RC (Receipt)", "RC")

    End Sub

    ''' <summary>
    ''' Rebuilds the WHERE clause from the search text, type, fiscal year and month, runs the query
    ''' newest Trans_No first, and refills the grid. Its error path decides, through the shared
    ''' connection check, whether to close the form or only report the failure.
    ''' </summary>
    Public Sub PopulateDocList()

        On Error GoTo ErrHandler

        Dim conn As ADODB.Connection
        Dim conn1 As ADODB.Connection
        Dim rs1 As ADODB.Recordset
        Dim rs2 As ADODB.Recordset
        Dim rsCtr As Integer
        Dim strSQL As String
        Dim filter As String

        conn = New ADODB.Connection
        conn1 = New ADODB.Connection
        rs1 = New ADODB.Recordset
        rs2 = New ADODB.Recordset

        DG_Report.Rows.Clear()

        ' The filter starts with " Where " only when at least one of these three controls has
        ' text. Each branch below then adds its first condition without "and" and any further
        ' condition with "and".
        If Search_Txt.Text <> "" Or Type_Cbx.Text <> "" Or FiscalYear_Cbx.Text <> "" Then

            filter = " Where "

        Else
        End If

        If Search_Txt.Text <> "" Then


            ' Index 0 searches Trans_ID and any other index searches Trans_Desc. With text "100",
            ' index 0 and type "JE (Journal Entry)", the filter becomes " Where
            ' Transactions.Trans_ID like '%100%' and Transactions.Type = 'JE'", followed by a
            ' fiscal year condition when a year is chosen.
            If SearchBy_Cbx.SelectedIndex = 0 Then
                filter = filter & " Transactions.Trans_ID like '%" & ReplaceApost(Search_Txt.Text) & "%'"
            Else
                filter = filter & " Transactions.Trans_Desc like '%" & ReplaceApost(Search_Txt.Text) & "%'"
            End If

            If Type_Cbx.Text <> "" Then

                filter = filter & " and Transactions.Type = '" & TypeDict.Item(Type_Cbx.Text) & "'"

            End If

            If FiscalYear_Cbx.Text <> "" Then
                filter = filter & " and Transactions.Fiscal_Year = '" & FiscalYear_Cbx.Text & "'"
            End If

            If Month_Cbx.Text <> "" Then
                ' The month is compared as a number against Month() of Trans_Date, so it is added
                ' without quotes.
                filter = filter & " and Month(Transactions.Trans_Date) = " & FYMthNameToMthNo.Item(Month_Cbx.Text)
            End If


        ElseIf Type_Cbx.Text <> "" Then

            filter = filter & " Transactions.Type = '" & TypeDict.Item(Type_Cbx.Text) & "'"

            If FiscalYear <> "" Then

                filter = filter & " and Transactions.Fiscal_Year = '" & FiscalYear & "'"

            End If

            If Month_Cbx.Text <> "" Then
                filter = filter & " and Month(Transactions.Trans_Date) = " & FYMthNameToMthNo.Item(Month_Cbx.Text)
            End If

        Else

            If FiscalYear_Cbx.Text <> "" Then
                filter = filter & " Transactions.Fiscal_Year = '" & FiscalYear & "'"
            End If

            If Month_Cbx.Text <> "" Then
                filter = filter & " and Month(Transactions.Trans_Date) = " & FYMthNameToMthNo.Item(Month_Cbx.Text)
            End If

        End If


BLK3:


        ' The query sorts by descending Trans_No, so the newest transactions appear at the top of
        ' the grid.
        strSQL = "select * from Transactions " & filter & " order by Transactions.Trans_No Desc"


        conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        conn.Open()
        ' A static cursor is opened because a forward-only ADO cursor reports RecordCount as -1,
        ' and the loop below relies on the true count.
        rs1.Open(strSQL, conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If rs1.RecordCount > 0 Then

            rs1.MoveFirst()

            ' Because the grid was cleared at the start, row rsCtr is exactly the row just added.
            ' Column 3 holds Type, and columns 9 and 10 hold Trans_No and Fiscal_Year; Selected
            ' reads these three indexes.
            For rsCtr = 0 To rs1.RecordCount - 1

                DG_Report.Rows.Add()

                DG_Report.Rows(rsCtr).Cells(0).Value = rs1.Fields("Trans_ID").Value
                DG_Report.Rows(rsCtr).Cells(1).Value = FormatDateTime(rs1.Fields("Trans_Date").Value, DateFormat.ShortDate)
                DG_Report.Rows(rsCtr).Cells(2).Value = rs1.Fields("Trans_Desc").Value
                DG_Report.Rows(rsCtr).Cells(3).Value = rs1.Fields("Type").Value
                DG_Report.Rows(rsCtr).Cells(4).Value = rs1.Fields("Origin").Value
                DG_Report.Rows(rsCtr).Cells(5).Value = rs1.Fields("Date_Created").Value
                DG_Report.Rows(rsCtr).Cells(6).Value = rs1.Fields("Created_By").Value
                DG_Report.Rows(rsCtr).Cells(7).Value = rs1.Fields("Last_Updated").Value
                DG_Report.Rows(rsCtr).Cells(8).Value = rs1.Fields("Amount").Value
                DG_Report.Rows(rsCtr).Cells(9).Value = rs1.Fields("Trans_No").Value
                DG_Report.Rows(rsCtr).Cells(10).Value = rs1.Fields("Fiscal_Year").Value


                rs1.MoveNext()

            Next

        Else
        End If


        rs1.Close()
        conn.Close()


        ' Clearing the current cell leaves no row highlighted, so Enter or Ok does nothing until
        ' the user picks a row; Selected checks CurrentCell.
        If DG_Report.CurrentCell IsNot Nothing Then
            DG_Report.CurrentCell = Nothing
            DG_Report.ClearSelection()
        Else
        End If

        Exit Sub
ErrHandler:

        ' The connection is closed only if it reached the open state before the failure.
        If conn.State = ObjectStateEnum.adStateOpen Then
            conn.Close()
        End If

        ' DBCheckCommunicated refreshes DBConnected. A lost database closes this form, while any
        ' other error only shows a message.
        DBCheckCommunicated()

        If DBConnected = False Then

            Me.Dispose()
            GC.Collect()

        Else
            MsgBox("An error has occurred. Please try again later!", vbOKOnly, Me.Text)
        End If

    End Sub


    Private Sub SearchBy_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchBy_Cbx.SelectedIndexChanged

        On Error Resume Next

        PopulateDocList()

    End Sub

    Private Sub Search_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Search_Txt.KeyDown

        On Error Resume Next


        ' The Down arrow moves focus from the search box into the grid and selects the first row
        ' when it is the current row, so the list can be browsed from the keyboard.
        If e.KeyCode = Keys.Down Then

            If DG_Report.CurrentRow IsNot Nothing Then

                If DG_Report.CurrentRow.Index = 0 Then
                    DG_Report.Rows(0).Selected = True
                Else
                End If

            Else
            End If

            DG_Report.Focus()

        Else
        End If

    End Sub

    Private Sub Search_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search_Txt.TextChanged

        On Error Resume Next


        PopulateDocList()

    End Sub

    Private Sub Type_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Type_Cbx.SelectedIndexChanged

        On Error Resume Next


        PopulateDocList()

    End Sub

    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged

        On Error Resume Next


        ' Picking the setup placeholder opens the main control form, clicks through to its
        ' fiscal-year settings, resets the combo, and closes this list.
        If FiscalYear_Cbx.Text = "...Setup..." Then

            Main_Frm.Control_Btm.PerformClick()

            Control_Frm.Focus()
            Control_Frm.Activate()

            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.FiscalYear_Btm.PerformClick()
            Control_Frm.FYSettings_Btm.PerformClick()

            FiscalYear_Cbx.SelectedIndex = 0

            Me.Close()
            Me.Dispose()
            GC.Collect()

        Else

            ' The field is stored before the refresh because the type-only filter branch reads
            ' FiscalYear rather than the combo text.
            FiscalYear = FiscalYear_Cbx.Text

            PopulateDocList()

        End If

    End Sub

    Private Sub DG_Report_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG_Report.KeyDown

        On Error Resume Next


        ' Enter opens the current row in the same way as the Ok button does.
        If e.KeyCode = Keys.Enter Then
            Ok_Btm.PerformClick()
        End If

        If DG_Report.CurrentCell IsNot Nothing Then

            ' Pressing Up on the first row sends focus back to the search box and clears the
            ' highlight, which mirrors Search_Txt_KeyDown.
            If e.KeyCode = Keys.Up And DG_Report.CurrentCell.RowIndex = 0 Then
                Search_Txt.Focus()
                DG_Report.ClearSelection()
            End If

        End If

    End Sub

    Private Sub DG_Report_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DG_Report.SortCompare
        Try

            ' Nothing and DBNull values sort after real values in ascending order, and two empty
            ' cells compare as equal. Other values must implement IComparable; a failed cast or
            ' compare lands in the Catch block, which closes the form.
            If (e.CellValue1 Is Nothing OrElse e.CellValue1.Equals(System.DBNull.Value)) Then
                If (e.CellValue2 Is Nothing OrElse e.CellValue2.Equals(System.DBNull.Value)) Then
                    e.SortResult = 0
                Else
                    e.SortResult = 1
                End If
            ElseIf (e.CellValue2 Is Nothing OrElse e.CellValue2.Equals(System.DBNull.Value)) Then
                e.SortResult = -1
            Else
                e.SortResult = DirectCast(e.CellValue1, IComparable).CompareTo(DirectCast(e.CellValue2, IComparable))
            End If

            e.Handled = True

        Catch ex As Exception
            Me.Close()
        End Try

    End Sub

    Private Sub DG_Report_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellDoubleClick

        On Error Resume Next


        Ok_Btm.PerformClick()

    End Sub

    Private Sub Ok_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Btm.Click

        On Error Resume Next


        Selected()

    End Sub

    Private Sub Cancel_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click

        On Error Resume Next


        Me.Close()
        Me.Dispose()
        GC.Collect()

    End Sub

    Public Sub Selected()

        On Error Resume Next


        If DG_Report.CurrentCell IsNot Nothing Then

            ' The values come from the hidden Trans_No and Fiscal_Year columns of the current row.
            ' When no caller was given, the row's Type code plus "_Frm" selects the target, so
            ' type "RC" opens RC_Frm.
            SelectedTrans_No = DG_Report(9, DG_Report.CurrentRow.Index).Value
            SelectedFiscalYear = DG_Report(10, DG_Report.CurrentRow.Index).Value

            If FromForm = "" Then
                FromForm = DG_Report(3, DG_Report.CurrentRow.Index).Value & "_Frm"
            End If

        Else

            MsgBox("Please select a Document from the list below.", vbOKOnly, "Document Selection")

            Exit Sub

        End If


        ' Each target form is checked for an entry already in progress, through EditMode or a
        ' disabled New_Btm. FromForm is then reset so that the next attempt derives the target
        ' again from the row.
        If FromForm = "JE_Frm" Then

            If JE_Frm.EditMode = True Then

                MsgBox("This document can't be displayed now as another entry is currently in progress. Please save or cancel this entry and then try again!!", MsgBoxStyle.OkOnly, "Selection")

                FromForm = ""

                Exit Sub

            Else
            End If


            ' The form is shown before TransNo and the fiscal year are set, and both are set
            ' before FindEntry, which loads the entry.
            JE_Frm.MdiParent = Main_Frm
            JE_Frm.Show()
            JE_Frm.Focus()

            JE_Frm.TransNo = SelectedTrans_No
            JE_Frm.FiscalYear_Cbx.Text = SelectedFiscalYear

            JE_Frm.FindEntry()

        ElseIf FromForm = "GE_Frm" Then


            If GE_Frm.EditMode = True Then

                MsgBox("This document can't be displayed now as another entry is currently in progress. Please save or cancel this entry and then try again!!", MsgBoxStyle.OkOnly, "Selection")

                FromForm = ""

                Exit Sub

            Else
            End If


            GE_Frm.MdiParent = Main_Frm
            GE_Frm.Show()
            GE_Frm.Focus()

            GE_Frm.TransNo = SelectedTrans_No
            GE_Frm.FiscalYear_Cbx.Text = SelectedFiscalYear

            GE_Frm.FindEntry()

        ElseIf FromForm = "SI_Frm" Then

            If SI_Frm.New_Btm.Enabled = False Then

                MsgBox("This document can't be displayed now as another entry is currently in progress. Please save or cancel this entry and then try again!!", MsgBoxStyle.OkOnly, "Selection")

                FromForm = ""

                Exit Sub

            Else
            End If


            SI_Frm.MdiParent = Main_Frm
            SI_Frm.Show()
            SI_Frm.Focus()

            SI_Frm.TransNo = SelectedTrans_No
            SI_Frm.FiscalYear_Cbx.Text = SelectedFiscalYear

            SI_Frm.FindEntry()

        ElseIf FromForm = "SO_Frm" Then

            If SO_Frm.EditMode = True Then

                MsgBox("This document can't be displayed now as another entry is currently in progress. Please save or cancel this entry and then try again!!", MsgBoxStyle.OkOnly, "Selection")

                FromForm = ""

                Exit Sub

            Else
            End If


            SO_Frm.MdiParent = Main_Frm
            SO_Frm.Show()
            SO_Frm.Focus()

            SO_Frm.TransNo = SelectedTrans_No
            SO_Frm.FiscalYear_Cbx.Text = SelectedFiscalYear

            SO_Frm.FindEntry()

        ElseIf FromForm = "RC_Frm" Then


            If RC_Frm.New_Btm.Enabled = False Then

                MsgBox("This document can't be displayed now as another entry is currently in progress. Please save or cancel this entry and then try again!!", MsgBoxStyle.OkOnly, "Selection")

                FromForm = ""

                Exit Sub

            Else
            End If


            RC_Frm.MdiParent = Main_Frm
            RC_Frm.Show()
            RC_Frm.Focus()

            RC_Frm.TransNo = SelectedTrans_No
            RC_Frm.FiscalYear_Cbx.Text = SelectedFiscalYear

            RC_Frm.FindEntry()

        Else
        End If

        ' A FromForm that matches none of the names above still closes the list without opening
        ' anything.
        Me.Close()
        Me.Dispose()
        GC.Collect()

    End Sub

    Private Sub JE_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JE_Btm.Click

        On Error Resume Next


        ' Opens an empty journal entry form as an MDI child of Main_Frm by clicking its New
        ' button; the SI, SO, RC and GE handlers below follow the same pattern.
        JE_Frm.MdiParent = Main_Frm
        JE_Frm.Show()
        JE_Frm.Focus()

        JE_Frm.New_Btm.PerformClick()

        Me.Close()
        Me.Dispose()
        GC.Collect()

    End Sub

    Private Sub ExportToExcel_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.Click
        Try
            Dim i, j, r, iCol As Integer

            Dim wksheet As Excel.Worksheet

            'Start a new workbook
            ExcelWorkbook = ExcelApplication.Workbooks.Add

            wksheet = CType(ExcelWorkbook.ActiveSheet, Excel.Worksheet)

            'Add table headers going cell by cell
            j = 0
            ' Only visible grid columns are written. iCol counts visible columns only, so hidden
            ' columns such as Trans_No leave no gaps, and the headers go in bold on sheet row 1.
            For r = 0 To DG_Report.Columns.Count - 1 'this is Datagridview
                If DG_Report.Columns(j).Visible = True Then
                    iCol = iCol + 1
                    wksheet.Cells(1, iCol).Value = DG_Report.Columns(j).HeaderText
                    wksheet.Cells(1, iCol).font.bold = True
                End If
                j = j + 1
            Next
            wksheet.Rows(2).select()

            'Output Datagridview content
            iCol = 0
            ' Grid row r goes to sheet row r + 2, below the header. Empty cells are written as "".
            For r = 0 To DG_Report.Rows.Count - 1 'This is Datagridview
                j = 0
                iCol = 0
                For i = 0 To DG_Report.Columns.Count - 1
                    If DG_Report.Columns(j).Visible = True Then
                        iCol = iCol + 1
                        If DG_Report.Item(j, r).Value Is Nothing Then
                            wksheet.Cells(r + 2, iCol).value = ""
                        Else
                            wksheet.Cells(r + 2, iCol).value = DG_Report.Item(j, r).Value
                        End If
                    End If
                    j = j + 1
                Next
            Next
            ' For each visible grid column i, sheet column i + 1 is autofitted.
            For i = 0 To DG_Report.Columns.Count - 1
                iCol = i + 1
                If DG_Report.Columns(i).Visible = True Then
                    wksheet.Columns(iCol).AutoFit() ' Autofits each column according to content
                End If
            Next
            ' The workbook is shown and left under the user's control.
            ExcelApplication.Visible = True ' shows excel application
            ExcelApplication.UserControl = True 'Gives user control of Excel
        Catch ex As Exception
            MsgBox("An error has occurred. Please try again later!", vbOKOnly, Me.Text)
        Finally

        End Try
    End Sub

    Private Sub SI_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SI_Btm.Click

        On Error Resume Next


        SI_Frm.MdiParent = Main_Frm
        SI_Frm.Show()
        SI_Frm.Focus()

        SI_Frm.New_Btm.PerformClick()

        Me.Close()
        Me.Dispose()
        GC.Collect()

    End Sub

    Private Sub SO_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SO_Btm.Click

        On Error Resume Next


        SO_Frm.MdiParent = Main_Frm
        SO_Frm.Show()
        SO_Frm.Focus()

        SO_Frm.New_Btm.PerformClick()

        Me.Close()
        Me.Dispose()
        GC.Collect()

    End Sub

    Private Sub RC_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RC_Btm.Click

        On Error Resume Next


        RC_Frm.MdiParent = Main_Frm
        RC_Frm.Show()
        RC_Frm.Focus()

        RC_Frm.New_Btm.PerformClick()

        Me.Close()
        Me.Dispose()
        GC.Collect()

    End Sub

    Private Sub GE_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GE_Btm.Click

        On Error Resume Next


        GE_Frm.MdiParent = Main_Frm
        GE_Frm.Show()
        GE_Frm.Focus()

        GE_Frm.New_Btm.PerformClick()

        Me.Close()
        Me.Dispose()
        GC.Collect()

    End Sub

    Private Sub Print_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print_Btm.Click

        Try

            Dim printDoc As New System.Drawing.Printing.PrintDocument()
            AddHandler printDoc.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf PrintDocument1_PrintPage)

            ' The preview is opened at the size of this form and at 100% zoom.
            Dim printPrev As New PrintPreviewDialog()
            printPrev.Document = PrintDocument1
            printPrev.PrintPreviewControl.Zoom = 1.0F
            printPrev.Width = Width
            printPrev.Height = Height

            printPrev.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Try

            Me.PrintGridView(e.Graphics, e.MarginBounds.Bottom)
            ' Rows that did not fit above the bottom margin are printed on the next page.
            e.HasMorePages = (PrintRowIndex > 0)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", _
            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub DG_Report_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellContentClick

    End Sub

    Private Sub FiscalYear_Cbx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.Click

    End Sub

    ''' <summary>
    ''' Draws bold header captions along DG_Report.Top, using the grid's on-screen Left and Top as
    ''' page coordinates. Each caption starts at a vertical rule, and the whole header sits between
    ''' two horizontal rules one row height apart. The header is redrawn on every page.
    ''' </summary>
    Private Sub DrawGridViewHeader(ByVal GxPrint As System.Drawing.Graphics)

        Try

            Dim strHeader As String = String.Empty
            Dim iStart As Integer = DG_Report.Top
            Dim f As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            Dim drawFormat As New StringFormat()
            Dim idx As Integer = DG_Report.Left

            For Each col As DataGridViewColumn In DG_Report.Columns
                If col.Visible Then
                    strHeader = col.HeaderText
                    GxPrint.DrawString(strHeader, f, Brushes.Black, _
                        idx, iStart, drawFormat)
                    GxPrint.DrawLine(Pens.Black, idx, iStart, idx, iStart + DG_Report.Rows(0).Height)
                    ' Columns advance by their width times FontAdjustmentFactor, the same step
                    ' DrawGridViewRows uses, so header and cell rules line up; the sum is stored
                    ' back as an Integer.
                    idx = idx + col.Width * FontAdjustmentFactor
                End If
            Next


            GxPrint.DrawLine(Pens.Black, DG_Report.Left, DG_Report.Top, idx, DG_Report.Top)
            GxPrint.DrawLine(Pens.Black, DG_Report.Left, iStart + DG_Report.Rows(0).Height, idx, iStart + DG_Report.Rows(0).Height)

            f.Dispose()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub PrintGridView(ByVal GxPrint As System.Drawing.Graphics, ByVal PageBottom As Integer)

        Try
            ' Nothing is drawn for an empty grid, and PrintRowIndex stays 0, so only one page is
            ' printed.
            If DG_Report.Rows.Count > 0 Then
                DrawGridViewHeader(GxPrint)
                DrawGridViewRows(GxPrint, PageBottom)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", _
             MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the data rows that fit on the current page, starting at PrintRowIndex. It sets
    ''' PrintRowIndex to the first row that does not fit and then frames the rows drawn with rules.
    ''' With Top at 50, rows 22 high and PageBottom at 1000, row i ends at 50 + 22i + 22, so 42 rows
    ''' fit; the 43rd would end at 1018 and starts the next page.
    ''' </summary>
    Private Sub DrawGridViewRows(ByVal GxPrint As System.Drawing.Graphics, ByVal PageBottom As Integer)

        Try

            Dim i As Integer = 1
            Dim f As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            Dim f1 As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)

            Dim iBottom As Integer = DG_Report.Top
            Dim iStart As Integer
            Dim totalTop As Integer
            Dim idx As Integer
            Dim sRight As Integer
            ' This page starts at the row the last page stopped at. PrintRowIndex is set again
            ' only when a row does not fit, so a page that fails asks for no further page.
            Dim firstRow As Integer = PrintRowIndex
            Dim lastRow As Integer = DG_Report.RowCount - 1
            PrintRowIndex = 0


            For Each dgvRow As DataGridViewRow In DG_Report.Rows

                If dgvRow.Index < firstRow Then Continue For

                ' i starts at 1 on each page, so its first data row is drawn one row height below
                ' the header.
                iStart = DG_Report.Top + (i * dgvRow.Height)
                ' A row that would end below the bottom margin starts the next page; a page's
                ' first row is always printed.
                If i > 1 AndAlso iStart + dgvRow.Height > PageBottom Then
                    PrintRowIndex = dgvRow.Index
                    lastRow = dgvRow.Index - 1
                    Exit For
                End If
                ' ctrl counts every cell, hidden or not, so it stays equal to the column index
                ' used to read widths from DG_Report.Columns.
                Dim ctrl = 0
                idx = DG_Report.Left
                Dim drawFormat As New StringFormat()
                Dim dgvCell As DataGridViewCell
                For Each dgvCell In dgvRow.Cells
                    If dgvCell.Visible = True Then
                        Dim strCellData As String = String.Empty
                        If Not IsDBNull(dgvCell.Value) Then
                            strCellData = dgvCell.Value
                        End If
                        ' A cell reading "Total" sets totalTop to this row's top, and every later
                        ' cell in the same row is then drawn in bold.
                        If strCellData = "Total" Then
                            GxPrint.DrawString(strCellData, f1, Brushes.Black, idx, iStart)
                            totalTop = iStart
                        Else
                            If iStart = totalTop Then
                                GxPrint.DrawString(strCellData, f1, Brushes.Black, idx, iStart)
                            Else
                                GxPrint.DrawString(strCellData, f, Brushes.Black, idx, iStart)
                            End If
                        End If
                        ' Each visible cell gets a rule on its left edge; the right edge of the
                        ' row is drawn after the loop, from sRight.
                        GxPrint.DrawLine(Pens.Black, idx, iStart, idx, iStart + dgvRow.Height)
                        If DG_Report.Columns(ctrl).Visible = True Then
                            idx = idx + DG_Report.Columns(ctrl).Width * FontAdjustmentFactor
                        End If
                    End If
                    ctrl = ctrl + 1
                Next
                ' A horizontal rule under each row closes it, running up to the last column's
                ' right edge.
                GxPrint.DrawLine(Pens.Black, DG_Report.Left, iStart + dgvRow.Height, idx, iStart + dgvRow.Height)
                i += 1
                sRight = idx
            Next
            ' The closing line spans the header height plus the height of every row on this page.
            iBottom = iBottom + DG_Report.Rows(0).Height

            Dim ri As Integer

            For ri = firstRow To lastRow
                iBottom = iBottom + DG_Report.Rows(ri).Height
            Next

            ' sRight holds the right edge reached by the last row drawn, and the closing vertical
            ' rule runs there from the top of the header to the bottom of this page's rows.
            GxPrint.DrawLine(Pens.Black, sRight, DG_Report.Top, sRight, iBottom)

            f.Dispose()
            f1.Dispose()

        Catch ex As Exception
        End Try

    End Sub


    Private Sub Month_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Month_Cbx.SelectedIndexChanged

        On Error Resume Next


        ' A month change refreshes the list with the month filter included.
        PopulateDocList()

    End Sub
End Class
