' Lists customer accounts from the COA table, joined with their customer details, in a grid that
' the search box filters. It hands the chosen account name and ID back to whichever caller
' FromForm names. PopulatedCustList rebuilds the grid on load, on every activation and on every
' keystroke in the search box; Load first copies any Settings.SearchTxt into the box. Arrow keys
' move focus between the search box and the grid, while Enter and double-click both route through
' Ok_Btm. The grid can also be sent to a new Excel workbook, and New_Btm opens the account entry
' form with this form recorded in Settings.FromForm.
Imports Microsoft.Office.Interop
Public Class CustomerList_Frm
    ''' <summary>
    ''' Set from outside; Ok_Btm compares it with "SO_Frm", "SI_Frm", "RC_Frm" and
    ''' "CustStatement_Frm", and any other value opens the statement form as an MDI child.
    ''' </summary>
    Public FromForm As String
    ''' <summary>
    ''' Filled by Ok_Btm from grid column 0 of the current row, with SelectedAcc_ID taken from
    ''' column 1 (the Acc_ID field).
    ''' </summary>
    Public SelectedAcc As String
    Public SelectedAcc_ID As String

    ''' <summary>
    ''' Rebuilds the grid from scratch and copies the seven selected fields by position into cells 0
    ''' to 6, so the select list order must match the grid column order.
    ''' </summary>
    Sub PopulatedCustList()
        On Error GoTo Line1
        Dim Cn As New ADODB.Connection, Rs As New ADODB.Recordset, Cmd As New ADODB.Command
        Dim Qr, Qr1 As String
        Dim I As Integer
        DG_Report.Rows.Clear()

        ' An empty search lists every customer account; otherwise the single ? placeholder filters
        ' Account with LIKE.
        If Search_Txt.Text = "" Then
            Qr1 = "where COA.Tag ='Customer' and COA.Type='Account'"
        Else
            Qr1 = "where COA.Tag ='Customer' and COA.Type='Account' and COA.Account like ?"
        End If

        ' The LEFT OUTER JOIN keeps accounts that have no Customers_Details row; their detail
        ' columns come back as DBNull, which SortCompare handles.
        Qr = "select COA.Account, COA.Acc_ID, COA.ParentName," & _
            "Customers_Details.Customer_ID, Customers_Details.CustCompanyName, Customers_Details.CustCity, Customers_Details.CustCountry " & _
            "from COA LEFT OUTER JOIN Customers_Details ON COA.Acc_ID = Customers_Details.Acc_ID " & _
            "" & Qr1 & " order by COA.Account"

        With Cn
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=" & "<DB_PASSWORD>" & ""
            .Open()
        End With

        With Cmd
            .ActiveConnection = Cn
            .CommandText = Qr
            ' Wraps the text in % on both sides for a contains match, sized as the text length
            ' plus 2, so "ab" becomes "%ab%" with size 4. The parameter is appended only when the
            ' text is non-empty, matching the placeholder added to Qr1.
            If Search_Txt.Text <> "" Then .Parameters.Append(.CreateParameter("Account", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(Search_Txt.Text) + 2, "%" & Search_Txt.Text & "%"))
        End With

        With Rs
            .Open(Cmd, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If .RecordCount > 0 Then
                .MoveFirst()
                For I = 0 To .RecordCount - 1
                    DG_Report.Rows.Add()
                    DG_Report.Item(0, I).Value = .Fields(0).Value
                    DG_Report.Item(1, I).Value = .Fields(1).Value
                    DG_Report.Item(2, I).Value = .Fields(2).Value
                    DG_Report.Item(3, I).Value = .Fields(3).Value
                    DG_Report.Item(4, I).Value = .Fields(4).Value
                    DG_Report.Item(5, I).Value = .Fields(5).Value
                    DG_Report.Item(6, I).Value = .Fields(6).Value
                    .MoveNext()
                Next
            End If
            .Close()
        End With

        Cn.Close()

        ' Clearing the current cell and selection leaves no row chosen, so Ok_Btm shows its prompt
        ' until the user picks one.
        If DG_Report.CurrentCell IsNot Nothing Then
            DG_Report.CurrentCell = Nothing
            DG_Report.ClearSelection()
        End If

        Exit Sub
' The connection is only closed if it was opened. If the database is
' unreachable the form disposes itself; otherwise the user gets a message and the form stays open.
Line1:
        If Cn.State = ADODB.ObjectStateEnum.adStateOpen Then Cn.Close()

        Call DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", vbOKOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Reloading on every activation makes an account added through New_Btm appear once the entry
    ''' dialog closes and this form regains focus.
    ''' </summary>
    Private Sub CustomerList_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        PopulatedCustList()
    End Sub

    Private Sub CustomerList_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Me.Dispose()
        GC.Collect()
        ' Clears the shared search text and caller so the next opening starts unfiltered.
        Settings.SearchTxt = ""
        Settings.FromForm = Nothing
    End Sub

    Private Sub CustomerList_Frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Me.Dispose()
            GC.Collect()
        End If
    End Sub

    Private Sub CustomerList_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Search_Txt.TextBox.MinimumSize = Search_Txt.Size
        Search_Txt.Focus()

        ' Assigning Text also raises TextChanged, which reloads the list before the explicit call
        ' below.
        If Settings.SearchTxt <> "" Then Search_Txt.Text = Settings.SearchTxt
        Call PopulatedCustList()
    End Sub

    Private Sub Seach_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Search_Txt.KeyDown
        On Error Resume Next
        ' Down moves focus into the grid, and the first row is selected explicitly when it is
        ' current, because PopulatedCustList clears the selection.
        If e.KeyCode = Keys.Down Then
            If DG_Report.CurrentRow IsNot Nothing Then
                If DG_Report.CurrentRow.Index = 0 Then DG_Report.Rows(0).Selected = True
            End If
            DG_Report.Focus()
        End If
    End Sub

    Private Sub Seach_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Search_Txt.TextChanged
        On Error Resume Next
        PopulatedCustList()
    End Sub

    Private Sub DG_Report_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellDoubleClick
        On Error Resume Next
        Ok_Btm.PerformClick()
    End Sub

    Private Sub DG_Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG_Report.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then Ok_Btm.PerformClick()
        If DG_Report.CurrentCell Is Nothing Then Exit Sub
        ' Up on the top row returns focus to the search box and drops the selection, mirroring the
        ' Down handling in the search box.
        If e.KeyCode = Keys.Up And DG_Report.CurrentCell.RowIndex = 0 Then
            Search_Txt.Focus()
            DG_Report.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Two empty cells compare equal, and an empty cell sorts after any value (1 when only the
    ''' first is empty, -1 when only the second is), so blanks go last in ascending order. Other
    ''' values compare through IComparable; if that throws, the form closes.
    ''' </summary>
    Private Sub DG_Report_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DG_Report.SortCompare
        Try
            If e.CellValue1 Is Nothing OrElse e.CellValue1.Equals(DBNull.Value) Then
                If e.CellValue2 Is Nothing OrElse e.CellValue2.Equals(DBNull.Value) Then e.SortResult = 0 Else e.SortResult = 1
            Else
                If e.CellValue2 Is Nothing OrElse e.CellValue2.Equals(DBNull.Value) Then e.SortResult = -1 Else e.SortResult = DirectCast(e.CellValue1, IComparable).CompareTo(e.CellValue2)
            End If
            e.Handled = True
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub DG_Report_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG_Report.Sorted
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Cancel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click
        On Error Resume Next
        Me.Close()
        Me.Dispose()
        GC.Collect()
    End Sub

    Private Sub New_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.Click
        On Error Resume Next
        ' Settings carries this form and the "Customer" entry type to NewAccount_Frm; PerformClick
        ' runs only after the modal dialog returns.
        Settings.FromForm = Me
        Settings.EntryType = "Customer"
        NewAccount_Frm.ShowDialog()
        NewAccount_Frm.New_Btm.PerformClick()
    End Sub

    Private Sub ExportToExcel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.Click
        ' Only visible columns are written, packed left through virtualcol: with columns 0 and 2
        ' visible and 1 hidden, they land in sheet columns 1 and 2. Headers go in row 1 in bold,
        ' and grid row r goes to sheet row r + 2.
        Dim XLWkShts As Excel.Worksheet
        Dim rownum, colnum, row, col, virtualcol As Integer
        Try
            ExcelApplication.Visible = True
            ExcelWorkbook = ExcelApplication.Workbooks.Add
            XLWkShts = ExcelWorkbook.ActiveSheet
            col = 0
            With DG_Report

                For row = 0 To .Columns.Count - 1
                    If .Columns(col).Visible = True Then
                        virtualcol += 1
                        XLWkShts.Cells(1, virtualcol).Value = .Columns(col).HeaderText
                        XLWkShts.Cells(1, virtualcol).font.bold = True
                    End If
                    col += 1
                Next

                XLWkShts.Rows(2).select()
                virtualcol = 0
                For rownum = 0 To .Rows.Count - 1
                    col = 0
                    virtualcol = 0
                    For colnum = 0 To .Columns.Count - 1
                        If .Columns(col).Visible = True Then
                            virtualcol += 1
                            ' Empty cells are written as empty strings.
                            If .Item(col, rownum).Value Is Nothing Then
                                XLWkShts.Cells(rownum + 2, virtualcol).value = ""
                            Else
                                XLWkShts.Cells(rownum + 2, virtualcol).value = .Item(col, rownum).Value
                            End If
                        End If
                        col += 1
                    Next
                Next
                virtualcol = 0
                For col = 0 To .Columns.Count - 1
                    If .Columns(col).Visible = True Then
                        virtualcol += 1
                        XLWkShts.Columns(virtualcol).AutoFit()
                    End If
                Next col
            End With

            ExcelApplication.Visible = True
            ' UserControl leaves the workbook open in Excel for the user after the export
            ' finishes.
            ExcelApplication.UserControl = True

        Catch ex As Exception
            MsgBox("An error has occurred. Please try again later!", vbOKOnly, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the name and ID from the current row and pushes them into the caller. Order, invoice
    ''' and receipt forms refresh their customer list before the combo text is set, so the name is
    ''' present in the list.
    ''' </summary>
    Private Sub Ok_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ok_Btm.Click
        On Error Resume Next
        If DG_Report.CurrentCell IsNot Nothing Then
            SelectedAcc = DG_Report.Item(0, DG_Report.CurrentRow.Index).Value
            SelectedAcc_ID = DG_Report.Item(1, DG_Report.CurrentRow.Index).Value
        Else
            MsgBox("Please select a Customer from the list below.", vbOKOnly, "Customer Selection")
            Exit Sub
        End If

        If DG_Report.CurrentCell IsNot Nothing Then
            SelectedAcc = DG_Report.Item(0, DG_Report.CurrentRow.Index).Value
        Else
            MsgBox("Please select a Customer from the list below.", vbOKOnly, "Customer Selection")
            Exit Sub
        End If

        If FromForm = "SO_Frm" Then
            SO_Frm.Populate_Customers()
            SO_Frm.Customer_Cbx.Text = SelectedAcc
            SO_Frm.Focus()
        ElseIf FromForm = "SI_Frm" Then
            SI_Frm.Populate_Customers()
            SI_Frm.Customer_Cbx.Text = SelectedAcc
            SI_Frm.Focus()
        ElseIf FromForm = "RC_Frm" Then
            RC_Frm.Populate_Customers()
            RC_Frm.Customer_Cbx.Text = SelectedAcc
            RC_Frm.Focus()
        ElseIf FromForm = "CustStatement_Frm" Then
            ' The statement form receives both ID and name, then CheckAccount runs with
            ' AccCheckType "ID".
            CustStatement_Frm.AccID_Txt.Text = SelectedAcc_ID
            CustStatement_Frm.Account_Txt.Text = SelectedAcc
            CustStatement_Frm.Focus()
            CustStatement_Frm.AccCheckType = "ID"
            CustStatement_Frm.CheckAccount()
        Else
            ' With no known caller, the statement form opens as an MDI child of Main_Frm, and
            ' AccCheckType and the ID are set before CheckAccount.
            CustStatement_Frm.MdiParent = Main_Frm
            CustStatement_Frm.Show()
            CustStatement_Frm.AccCheckType = "ID"
            CustStatement_Frm.AccID_Txt.Text = SelectedAcc_ID
            CustStatement_Frm.CheckAccount()
            CustStatement_Frm.Focus()
        End If

        ' The form closes only after a row was read and the caller updated; the earlier Exit Sub
        ' paths keep it open.
        Me.Close()
        Me.Dispose()
        GC.Collect()
    End Sub
End Class
