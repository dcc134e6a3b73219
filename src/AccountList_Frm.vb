' Lets the user pick an account from the COA table of a Jet database. The choice is handed back to
' whichever form FromForm names, or an account statement is opened for it. PopulatedAccList
' re-queries and refills the grid whenever the group filter, the search text or the form's
' activation changes, using the group-name-to-ID map that Populate_GroupFilter builds at load.
' Enter, double-click and the OK button all reach Ok_Btm_Click, which writes into the caller's
' controls before closing this form. The grid can also be exported to an Excel workbook or printed
' across pages, with PrintRowIndex carrying the next page's starting row from one PrintPage event
' to the next.
Imports Microsoft.Office.Interop

Public Class AccountList_Frm

    ''' <summary>
    ''' Name of the calling form. It decides whether group rows are hidden, which group is fixed,
    ''' and where Ok_Btm_Click writes the chosen account. An empty or unmatched value falls through
    ''' to opening AccStatement_Frm.
    ''' </summary>
    Public FromForm As String
    ''' <summary>
    ''' When set, narrows the list by COA.Tag, except for the value "Expense", which is matched
    ''' against COA.Cat instead.
    ''' </summary>
    Public AccTag As String
    ''' <summary>
    ''' Filled from columns 1 (Account) and 0 (Acc_ID) of the current grid row when a choice is
    ''' confirmed.
    ''' </summary>
    Public SelectedAcc, SelectedAcc_ID As String
    ''' <summary>
    ''' Maps each group's Account name, as shown in GroupFilter_Cbx, to its Acc_ID; PopulatedAccList
    ''' looks the selected name up here to build its Parent prefix test.
    ''' </summary>
    Public GroupDict As New Dictionary(Of String, String)
    ''' <summary>
    ''' Scales each column's on-screen width when printing, so a 100-pixel column takes 110 page
    ''' units.
    ''' </summary>
    Private Const FontAdjustmentFactor As Double = 1.1
    ' The grid row the next printed page starts at; 0 once the last row is printed.
    Private PrintRowIndex As Integer = 0

    ''' <summary>
    ''' Clears and refills the grid from a new query on every call. Clearing first is what lets the
    ''' fill loop address the row it just added as row X1.
    ''' </summary>
    Public Sub PopulatedAccList()
        On Error GoTo Err_
        Dim CnStr As String
        Dim AccDes As ADODB.Recordset
        Dim Apo As New ADODB.Connection
        Dim ReadAccListSQL, Condition As String

        AccDes = New ADODB.Recordset

        DG_Report.Rows.Clear()
        ' Callers other than AccStatement_Frm and SalesAnalysis_Frm see only rows of Type
        ' 'Account'. With FromForm empty or one of those two, group rows are listed too.
        If FromForm <> "" And FromForm <> "AccStatement_Frm" And FromForm <> "SalesAnalysis_Frm" Then
            Condition = " Where COA.Type='Account'"
            ' InStr(...)=1 is a prefix test: COA.Parent must start with the group's Acc_ID. When a
            ' search term is also given, Acc_ID must start with the term, so "101" matches "10105"
            ' but not "2101".
            If GroupFilter_Cbx.Text <> "" And Search_Txt.Text <> "" Then
                Condition += " and instr(COA.Parent,'" & ReplaceApost(GroupDict(GroupFilter_Cbx.Text)) & "') =1 and (COA.Account like '%" & ReplaceApost(Search_Txt.Text) & "%' or instr(COA.Acc_ID ,'" & ReplaceApost(Search_Txt.Text) & "')=1)"
            Else
                If GroupFilter_Cbx.Text <> "" And Search_Txt.Text = "" Then
                    Condition += " and instr(COA.Parent,'" & ReplaceApost(GroupDict(GroupFilter_Cbx.Text)) & "') =1 "
                ElseIf GroupFilter_Cbx.Text = "" And Search_Txt.Text <> "" Then
                    ' Without a group, the term may appear anywhere in the name or the Acc_ID, so
                    ' "101" here also matches "2101".
                    Condition += " and (COA.Account like '%" & ReplaceApost(Search_Txt.Text) & "%' or COA.Acc_ID like '%" & ReplaceApost(Search_Txt.Text) & "%')"
                End If
            End If
        Else
            ' Same group and search tests as above but with no Type restriction, so this branch
            ' opens the WHERE clause itself.
            If GroupFilter_Cbx.Text <> "" And Search_Txt.Text <> "" Then
                Condition = " Where instr(COA.Parent,'" & ReplaceApost(GroupDict(GroupFilter_Cbx.Text)) & "') =1 and (COA.Account like '%" & ReplaceApost(Search_Txt.Text) & "%' or instr(COA.Acc_ID ,'" & ReplaceApost(Search_Txt.Text) & "')=1)"
            Else
                If GroupFilter_Cbx.Text <> "" And Search_Txt.Text = "" Then
                    Condition = " Where instr(COA.Parent,'" & ReplaceApost(GroupDict(GroupFilter_Cbx.Text)) & "') =1 "
                ElseIf GroupFilter_Cbx.Text = "" And Search_Txt.Text <> "" Then
                    Condition = " Where (COA.Account like '%" & ReplaceApost(Search_Txt.Text) & "%' or COA.Acc_ID like '%" & ReplaceApost(Search_Txt.Text) & "%')"
                End If
            End If
        End If
        ' The tag test is appended after the group and search tests. When neither produced a
        ' clause, it starts the WHERE clause itself.
        If AccTag <> "" Then
            If AccTag <> "Expense" Then
                If Condition <> "" Then
                    Condition = Condition & "and COA.Tag='" & ReplaceApost(AccTag) & "'"
                Else
                    Condition = "where COA.Tag='" & ReplaceApost(AccTag) & "'"
                End If
            Else
                If Condition <> "" Then
                    Condition = Condition & "and COA.Cat='" & ReplaceApost(AccTag) & "'"
                Else
                    Condition = "where COA.Cat='" & ReplaceApost(AccTag) & "'"
                End If
            End If
        End If
        ' Sorted by the LevelA and Level0 columns and then by Acc_ID, not by name. The eight
        ' selected fields map one-to-one onto grid columns 0 to 7.
        ReadAccListSQL = "select COA.Acc_ID,COA.Account, COA.Acc_Desc, COA.Parent , COA.ParentName, COA.TYpe, COA.Cat, COA.Date_Opened from COA  " & Condition & " order by COA.LevelA, COA.Level0, COA.Acc_ID"

        ' Each call opens and closes its own connection, built from the shared FolderPath and
        ' DBFileName.
        CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Apo.ConnectionString = CnStr
        Apo.Open()

        ' A static cursor reports a real RecordCount, and the loop below depends on that count.
        AccDes.Open(ReadAccListSQL, Apo, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If AccDes.RecordCount > 0 Then
            AccDes.MoveFirst()
            Dim X1 As Integer
            For X1 = 0 To (AccDes.RecordCount - 1)

                DG_Report.Rows.Add()
                DG_Report.Item(0, X1).Value = AccDes.Fields(0).Value
                DG_Report.Item(1, X1).Value = AccDes.Fields(1).Value
                DG_Report.Item(2, X1).Value = AccDes.Fields(2).Value
                DG_Report.Item(3, X1).Value = AccDes.Fields(3).Value
                DG_Report.Item(4, X1).Value = AccDes.Fields(4).Value
                DG_Report.Item(5, X1).Value = AccDes.Fields(5).Value
                DG_Report.Item(6, X1).Value = AccDes.Fields(6).Value
                ' Date_Opened is written as a short-date string and left blank when null, so
                ' column 7 holds text and the custom sort compares it as strings.
                If Not IsDBNull(AccDes.Fields(7).Value) Then
                    DG_Report.Item(7, X1).Value = FormatDateTime(AccDes.Fields(7).Value, DateFormat.ShortDate)

                End If

                ' Advancing in step with X1 keeps record and grid row aligned for exactly
                ' RecordCount passes.
                AccDes.MoveNext()

            Next X1
        End If
        AccDes.Close()
        Apo.Close()

        ' After a reload no row is current or selected. Pressing OK before the user picks a row
        ' therefore shows the selection message instead of taking the first row.
        If DG_Report.CurrentCell IsNot Nothing Then
            DG_Report.CurrentCell = Nothing
            DG_Report.ClearSelection()
        End If

        Exit Sub

Err_:
        ' The connection is closed only when it actually opened.
        If Apo.State = ADODB.ObjectStateEnum.adStateOpen Then Apo.Close()
        ' A GroupDict lookup on a group name that was never loaded also lands here. Afterwards, if
        ' DBConnected is False, the form disposes itself with no message. Otherwise the user sees
        ' a generic message and the grid keeps any rows added before the error.
        DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)
    End Sub

    ''' <summary>
    ''' Loads every non-Account COA row as a filter choice, in the same level order as the account
    ''' list. The blank first entry means no group filter, because PopulatedAccList skips the group
    ''' tests when the box text is empty. A failed query leaves only that blank entry.
    ''' </summary>
    Public Sub Populate_GroupFilter()
        On Error Resume Next
        Dim ReadAccSQL As String
        Dim Apo As New ADODB.Connection
        Dim Apo2 As New ADODB.Connection
        Dim RsAcc As New ADODB.Recordset
        Dim RsAcc2 As New ADODB.Recordset
        Dim CnStr As String

        GroupFilter_Cbx.Items.Clear()
        GroupFilter_Cbx.Items.Add("")

        GroupDict.Clear()

        ReadAccSQL = "select * from COA where COA.Type <> 'Account' Order by COA.LevelA,  COA.Level0, COA.level, COA.Level1, COA.Level2, COA.Level3"
        CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        Apo.ConnectionString = CnStr
        Apo.Open()

        RsAcc.Open(ReadAccSQL, Apo, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If RsAcc.RecordCount > 0 Then
            RsAcc.MoveFirst()
            Dim X As Integer
            For X = 0 To RsAcc.RecordCount - 1
                GroupFilter_Cbx.Items.Add(RsAcc.Fields("Account").Value)
                ' Under On Error Resume Next, a duplicate group name makes Add fail and be
                ' skipped. The name then appears twice in the box but maps to the first row's
                ' Acc_ID.
                GroupDict.Add(RsAcc.Fields("Account").Value, RsAcc.Fields("Acc_ID").Value)
                RsAcc.MoveNext()
            Next X
        End If
        RsAcc.Close()
        Apo.Close()

    End Sub

    ''' <summary>
    ''' Runs on every activation, including return from the NewAccount_Frm dialog, so the list is
    ''' re-read each time. It also reapplies the fixed group for SO_Frm, SI_Frm and RC_Frm. That
    ''' text must match a group loaded into GroupDict, or the lookup in PopulatedAccList raises.
    ''' </summary>
    Private Sub AccountList_Frm_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        On Error Resume Next
        If FromForm = "SO_Frm" Or FromForm = "SI_Frm" Then
            GroupFilter_Cbx.Text = "REVENUE"
            GroupFilter_Cbx.Enabled = False
        Else
            If FromForm = "RC_Frm" Then
                GroupFilter_Cbx.Text = "Cash and Cash Equivalents"
                GroupFilter_Cbx.Enabled = False
            End If
        End If
        PopulatedAccList()
    End Sub

    ''' <summary>
    ''' Clears SearchTxt and Settings.FromForm, the latter pointed at this form by New_Btm_Click, so
    ''' neither carries over to the next form that reads them.
    ''' </summary>
    Private Sub AccountList_Frm_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Me.Dispose()
        GC.Collect()
        SearchTxt = ""
        Settings.FromForm = Nothing

    End Sub

    Private Sub AccountList_Frm_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Me.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Down moves focus from the search box into the grid. Row 0 is selected only when it is
    ''' already current, which pairs with DG_Report_KeyDown clearing the selection when Up leaves
    ''' row 0.
    ''' </summary>
    Private Sub Seach_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Search_Txt.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Down Then
            If DG_Report.CurrentRow IsNot Nothing Then
                If DG_Report.CurrentRow.Index = 0 Then
                    DG_Report.Rows(0).Selected = True
                End If
            End If
            DG_Report.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke re-runs the full query.
    ''' </summary>
    Private Sub Seach_Txt_TextChanged(sender As System.Object, e As System.EventArgs) Handles Search_Txt.TextChanged
        On Error Resume Next
        PopulatedAccList()
    End Sub

    Private Sub DG_Report_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellDoubleClick
        On Error Resume Next
        Ok_Btm.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter confirms the same way the OK button does. Up on the first row hands focus back to the
    ''' search box and clears the selection, the reverse of Seach_Txt_KeyDown.
    ''' </summary>
    Private Sub DG_Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG_Report.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            Call Ok_Btm.PerformClick()
        End If
        If DG_Report.CurrentCell IsNot Nothing Then
            If e.KeyCode = Keys.Up And DG_Report.CurrentCell.RowIndex = 0 Then
                Search_Txt.Focus()
                DG_Report.ClearSelection()
            End If
        End If
    End Sub

    ''' <summary>
    ''' In ascending order, Nothing and DBNull sort after real values, because 1 places CellValue1
    ''' later; two nulls compare equal. Other pairs use their own CompareTo. Values of different
    ''' types, or values that are not IComparable, raise, and the Catch closes the form.
    ''' </summary>
    Private Sub DG_Report_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DG_Report.SortCompare
        Try
            If e.CellValue1 Is Nothing OrElse e.CellValue1.Equals(DBNull.Value) Then
                If e.CellValue2 Is Nothing OrElse e.CellValue2.Equals(DBNull.Value) Then
                    e.SortResult = 0
                Else
                    e.SortResult = 1
                End If
            Else
                If e.CellValue2 Is Nothing OrElse e.CellValue2.Equals(DBNull.Value) Then
                    e.SortResult = -1
                Else
                    e.SortResult = DirectCast(e.CellValue1, IComparable).CompareTo(DirectCast(e.CellValue2, IComparable))
                End If
            End If

            e.Handled = True

        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a group reloads the list and moves focus to the grid for arrow-key picking.
    ''' </summary>
    Private Sub GroupFilter_Cbx_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles GroupFilter_Cbx.SelectedIndexChanged
        On Error Resume Next
        PopulatedAccList()
        DG_Report.Focus()
    End Sub

    Private Sub DG_Report_Sorted(sender As Object, e As System.EventArgs) Handles DG_Report.Sorted
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the group box first because PopulatedAccList needs GroupDict to look up any fixed
    ''' group set below. A carried-over Settings.SearchTxt fires Seach_Txt_TextChanged and its own
    ''' reload before the explicit one.
    ''' </summary>
    Private Sub AccountList_Frm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Search_Txt.TextBox.MinimumSize = Search_Txt.Size

        Search_Txt.Focus()

        Populate_GroupFilter()

        ' SalesByCust_Frm and SalesAnalysis_Frm get the fixed REVENUE group only here, while
        ' Activated reapplies it just for SO_Frm and SI_Frm. The disabled box keeps its text
        ' either way.
        If FromForm = "SO_Frm" Or FromForm = "SI_Frm" Or FromForm = "SalesByCust_Frm" Or FromForm = "SalesAnalysis_Frm" Then
            GroupFilter_Cbx.Text = "REVENUE"
            GroupFilter_Cbx.Enabled = False
        ElseIf FromForm = "RC_Frm" Then
            GroupFilter_Cbx.Text = "Cash and Cash Equivalents"
            GroupFilter_Cbx.Enabled = False
        End If

        If Settings.SearchTxt <> "" Then
            Search_Txt.Text = Settings.SearchTxt
        End If

        PopulatedAccList()

    End Sub

    ''' <summary>
    ''' Takes the Account and Acc_ID from the current row and writes them into the form named by
    ''' FromForm. Every branch that does not Exit Sub ends by closing this form. For JE_Frm and
    ''' GE_Frm, ID "3010001" is refused with the control-account message and the picker stays open.
    ''' </summary>
    Private Sub Ok_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Btm.Click
        On Error Resume Next
        If DG_Report.CurrentCell IsNot Nothing Then
            SelectedAcc = DG_Report.Item(1, DG_Report.CurrentRow.Index).Value
            SelectedAcc_ID = DG_Report.Item(0, DG_Report.CurrentRow.Index).Value
        Else
            MsgBox("Please select an Accouunt from the list below.", , "Account Selection")
            Exit Sub
        End If
        If FromForm = "SO_Frm" Then
            SO_Frm.Populate_SalesAcc()
            SO_Frm.SalesAcc_Cbx.Text = SelectedAcc
            SO_Frm.Focus()
        Else
            If FromForm = "SI_Frm" Then
                SI_Frm.Populate_SalesAcc()
                SI_Frm.SalesAcc_Cbx.Text = SelectedAcc
                SI_Frm.Focus()
            Else
                If FromForm = "RC_Frm" Then
                    RC_Frm.Populate_CashAccs()
                    RC_Frm.CashAcc_Cbx.Text = SelectedAcc
                    RC_Frm.Focus()
                Else
                    If FromForm = "JE_Frm" Then
                        If SelectedAcc_ID = "3010001" Then
                            MsgBox("This is a control account! No entries can be directly made to that account. Please select another account")
                            ' Clearing the search text fires Seach_Txt_TextChanged, so the list is
                            ' reloaded without the text filter for another pick. GE_Frm's branch
                            ' keeps the search.
                            Search_Txt.Text = ""
                            Exit Sub
                        End If
                        ' The ID goes to column 1 and the name to column 0 of JE_Frm's current
                        ' entry row. Both are reset to black, and the shared FromAccSelection flag
                        ' is set before the current cell enters edit mode.
                        JE_Frm.DG_Entry.Item(1, JE_Frm.DG_Entry.CurrentRow.Index).Value = SelectedAcc_ID
                        JE_Frm.DG_Entry.Item(0, JE_Frm.DG_Entry.CurrentRow.Index).Value = SelectedAcc
                        JE_Frm.DG_Entry.Item(1, JE_Frm.DG_Entry.CurrentRow.Index).Style.ForeColor = Color.Black
                        JE_Frm.DG_Entry.Item(0, JE_Frm.DG_Entry.CurrentRow.Index).Style.ForeColor = Color.Black
                        FromAccSelection = True
                        JE_Frm.DG_Entry.BeginEdit(True)
                        JE_Frm.TransDate_Dtp.Focus()
                        JE_Frm.Focus()
                    Else
                        If FromForm = "GE_Frm" Then
                            If SelectedAcc_ID = "3010001" Then
                                MsgBox("This is a control account! No entries can be directly made to that account. Please select another account")
                                Exit Sub
                            End If
                            ' Any GridType other than "DrGrid" writes to the credit grid.
                            If GE_Frm.GridType = "DrGrid" Then
                                GE_Frm.Dr_Entry.Item(1, GE_Frm.Dr_Entry.CurrentRow.Index).Value = SelectedAcc_ID
                                GE_Frm.Dr_Entry.Item(0, GE_Frm.Dr_Entry.CurrentRow.Index).Value = SelectedAcc
                                GE_Frm.Dr_Entry.Item(1, GE_Frm.Dr_Entry.CurrentRow.Index).Style.ForeColor = Color.Black
                                GE_Frm.Dr_Entry.Item(0, GE_Frm.Dr_Entry.CurrentRow.Index).Style.ForeColor = Color.Black
                                GE_Frm.Dr_Entry.BeginEdit(True)
                            Else
                                GE_Frm.Cr_Entry.Item(1, GE_Frm.Cr_Entry.CurrentRow.Index).Value = SelectedAcc_ID
                                GE_Frm.Cr_Entry.Item(0, GE_Frm.Cr_Entry.CurrentRow.Index).Value = SelectedAcc
                                GE_Frm.Cr_Entry.Item(1, GE_Frm.Cr_Entry.CurrentRow.Index).Style.ForeColor = Color.Black
                                GE_Frm.Cr_Entry.Item(0, GE_Frm.Cr_Entry.CurrentRow.Index).Style.ForeColor = Color.Black
                                GE_Frm.Cr_Entry.BeginEdit(True)
                            End If
                        Else
                            If FromForm = "SalesAnalysis_Frm" Then
                                SalesAnalysis_Frm.SalesAcc_Cbx.Text = SelectedAcc
                                SalesAnalysis_Frm.Focus()
                            Else
                                If FromForm = "AccStatement_Frm" Then
                                    AccStatement_Frm.AccID_Txt.Text = SelectedAcc_ID
                                    AccStatement_Frm.Account_Txt.Text = SelectedAcc
                                    AccStatement_Frm.Focus()
                                    AccStatement_Frm.AccCheckType = "ID"
                                    AccStatement_Frm.CheckAccount()
                                Else
                                    ' Any other FromForm, including an empty one, opens
                                    ' AccStatement_Frm as an MDI child of Main_Frm and loads the
                                    ' chosen account by ID.
                                    AccStatement_Frm.MdiParent = Main_Frm
                                    AccStatement_Frm.Show()
                                    AccStatement_Frm.AccCheckType = "ID"
                                    AccStatement_Frm.AccID_Txt.Text = SelectedAcc_ID
                                    AccStatement_Frm.CheckAccount()
                                    AccStatement_Frm.Focus()
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Me.Close()
        Me.Dispose()
        GC.Collect()
    End Sub

    Private Sub Cancel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click
        On Error Resume Next
        Me.Close()
        Me.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Marks this form as the caller and the entry type as Account before opening NewAccount_Frm
    ''' modally.
    ''' </summary>
    Private Sub New_Btm_Click(sender As System.Object, e As System.EventArgs) Handles New_Btm.Click
        On Error Resume Next
        Settings.FromForm = Me
        Settings.EntryType = "Account"
        NewAccount_Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies visible columns only, packed to the left. Headers go to row 1 in bold, and grid row c
    ''' goes to sheet row c+2. Empty cells are written as empty strings.
    ''' </summary>
    Private Sub ExportToExcel_Btm_Click(sender As System.Object, e As System.EventArgs) Handles ExportToExcel_Btm.Click
        Dim xlWorkSheet As Excel.Worksheet
        Dim c As Integer
        Dim I, col As Integer

        Try
            ExcelApplication.Visible = True
            'Instantiate Excel and start a new workbook.
            ExcelWorkbook = ExcelApplication.Workbooks.Add

            xlWorkSheet = ExcelWorkbook.ActiveSheet

            'First we will write the headers.
            For c = 0 To DG_Report.Columns.Count - 1
                If DG_Report.Columns(c).Visible = True Then
                    I = I + 1
                    xlWorkSheet.Cells(1, I).Value = DG_Report.Columns(c).HeaderText
                    xlWorkSheet.Cells(1, I).font.bold = True
                End If
            Next
            xlWorkSheet.Rows(2).select()
            'Now, step through each row in the DataGridView, and copy the necessary cells to the new spreadsheet.
            col = 0
            I = 0
            Dim cInc As Integer
            For c = 0 To DG_Report.Rows.Count - 1
                col = 0
                I = 0
                For cInc = 0 To DG_Report.Columns.Count - 1
                    If DG_Report.Columns(col).Visible = True Then
                        I = I + 1
                        If DG_Report.Item(col, c).Value Is Nothing Then
                            xlWorkSheet.Cells(c + 2, I).value = ""
                        Else
                            xlWorkSheet.Cells(c + 2, I).value = DG_Report.Item(col, c).Value

                        End If
                    End If
                    col = col + 1
                Next
            Next
            For col = 0 To DG_Report.Columns.Count - 1
                I = col + 1
                If DG_Report.Columns(col).Visible = True Then
                End If
            Next
            ExcelApplication.Visible = True
            ExcelApplication.UserControl = True
            ExcelApplication.WindowState = Excel.XlWindowState.xlMaximized
        Catch ex As Exception
            MsgBox("An error has occurred. Please try again later!", , Text)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Previews PrintDocument1 at 100% zoom in a dialog sized like this form. Each rendered page
    ''' raises PrintDocument1_PrintPage.
    ''' </summary>
    Private Sub Print_Btm_Click(sender As System.Object, e As System.EventArgs) Handles Print_Btm.Click
        Try
            Dim PrintDoc As New Printing.PrintDocument
            AddHandler PrintDoc.PrintPage, AddressOf PrintDocument1_PrintPage

            Dim PrintPreviewDialog As New PrintPreviewDialog

            PrintPreviewDialog.Document = PrintDocument1
            PrintPreviewDialog.PrintPreviewControl.Zoom = 1
            PrintPreviewDialog.Width = Me.Width
            PrintPreviewDialog.Height = Me.Height
            PrintPreviewDialog.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Called once per page. PrintGridView draws from PrintRowIndex onward and leaves it at the
    ''' next page's first row, or at 0 after the last row, so a later preview or print starts again
    ''' from the top.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Try

            PrintGridView(e.Graphics, e.MarginBounds.Bottom)
            ' Rows that did not fit above the bottom margin are printed on the next page.
            e.HasMorePages = (PrintRowIndex > 0)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub DG_Report_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellContentClick

    End Sub
    ''' <summary>
    ''' Uses the grid's on-form Left and Top as page coordinates and the first data row's height as
    ''' the header height, which is why PrintGridView calls it only when rows exist. The header's
    ''' right edge comes from the closing vertical line in DrawGridViewRows.
    ''' </summary>
    Private Sub DrawGridViewHeader(GxPrint As Graphics)
        Try
            Dim _cellString As String = String.Empty
            Dim hOffset As Integer
            Dim vOffset As Integer = DG_Report.Top
            Dim headerFont As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            Dim strFormat As New StringFormat
            hOffset = DG_Report.Left

            For Each _column As DataGridViewColumn In DG_Report.Columns
                If _column.Visible = True Then
                    _cellString = _column.HeaderText

                    ' Draw the GridView Header
                    GxPrint.DrawString(_cellString, headerFont, Brushes.Black, hOffset, vOffset, strFormat)
                    'Draw Vertical lines
                    GxPrint.DrawLine(Pens.Black, hOffset, vOffset, hOffset, vOffset + DG_Report.Rows.Item(0).Height)
                    ' hOffset is an Integer, so each scaled width is rounded as it is added;
                    ' 100-pixel columns step 110 units.
                    hOffset += _column.Width * FontAdjustmentFactor
                End If
            Next

            'Draw Horizontals Lines
            GxPrint.DrawLine(Pens.Black, DG_Report.Left, DG_Report.Top, hOffset, DG_Report.Top)
            'Draw Bottom Line 
            GxPrint.DrawLine(Pens.Black, DG_Report.Left, vOffset + DG_Report.Rows.Item(0).Height, hOffset, vOffset + DG_Report.Rows.Item(0).Height)
            headerFont.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The header is redrawn at the top of every page before that page's rows. An empty grid draws
    ''' nothing and leaves PrintRowIndex unchanged.
    ''' </summary>
    Private Sub PrintGridView(ByVal GxPrint As Graphics, ByVal PageBottom As Integer)
        Try

            If DG_Report.Rows.Count > 0 Then
                'Draw DataGridView Header
                DrawGridViewHeader(GxPrint)
                DrawGridViewRows(GxPrint, PageBottom)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' A page's row N is drawn at Top + N × its height, which puts the page's first data row
    ''' directly below the header.
    ''' </summary>
    Private Sub DrawGridViewRows(ByVal GxPrint As Graphics, ByVal PageBottom As Integer)
        Try
            Dim RowNumber As Integer = 1
            Dim regularFont As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
            Dim headerFont As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            Dim vOffset As Integer = DG_Report.Top

            Dim hOffset As Integer
            Dim rowVOffset As Integer
            Dim totalTop As Integer
            Dim j As Integer
            ' This page starts at the row the last page stopped at. PrintRowIndex is set again
            ' only when a row does not fit, so a page that fails asks for no further page.
            Dim firstRow As Integer = PrintRowIndex
            ' Becomes the last row drawn on this page. It stays RowCount−1 unless the loop stops
            ' early.
            Dim lastRow As Integer = DG_Report.RowCount - 1
            PrintRowIndex = 0
            For Each _row As DataGridViewRow In DG_Report.Rows
                ' Rows printed on earlier pages are skipped without advancing RowNumber.
                If _row.Index < firstRow Then Continue For
                ' This assumes every row shares this row's height. With Top 50, height 22 and
                ' PageBottom 1000, page rows 1 to 42 fit (50+42×22+22=996), and the 43rd (1018)
                ' starts the next page.
                rowVOffset = DG_Report.Top + (RowNumber * _row.Height)
                ' A row that would end below the bottom margin starts the next page; a page's
                ' first row is always printed.
                If RowNumber > 1 AndAlso rowVOffset + _row.Height > PageBottom Then
                    PrintRowIndex = _row.Index
                    lastRow = _row.Index - 1
                    Exit For
                End If
                Dim ColNumber As Integer = 0
                hOffset = DG_Report.Left
                Dim strFormat As New StringFormat
                For Each cell As DataGridViewCell In _row.Cells
                    If cell.Visible = True Then
                        Dim _cellString As String
                        _cellString = String.Empty

                        ' A DBNull value prints as an empty string.
                        If Not IsDBNull(cell.Value) Then
                            _cellString = CType(cell.Value, String) 'Casting Cell Value
                        End If
                        ' A cell reading "Total" is bold. totalTop records that row's y, so the
                        ' cells after it on the same line are bold too.
                        If _cellString = "Total" Then
                            GxPrint.DrawString(_cellString, headerFont, Brushes.Black, hOffset, rowVOffset)
                            totalTop = rowVOffset
                        Else
                            If rowVOffset = totalTop Then
                                GxPrint.DrawString(_cellString, headerFont, Brushes.Black, hOffset, rowVOffset)
                            Else
                                GxPrint.DrawString(_cellString, regularFont, Brushes.Black, hOffset, rowVOffset)
                            End If
                        End If

                        'Draw Vertical Lines
                        GxPrint.DrawLine(Pens.Black, hOffset, rowVOffset, hOffset, rowVOffset + _row.Height)

                        If DG_Report.Columns(ColNumber).Visible = True Then

                            hOffset += DG_Report.Columns(ColNumber).Width * FontAdjustmentFactor

                        End If
                    End If
                    ColNumber += 1
                Next
                'Draw Bottom Lines
                GxPrint.DrawLine(Pens.Black, DG_Report.Left, rowVOffset + _row.Height, hOffset, rowVOffset + _row.Height)

                RowNumber += 1
                ' j keeps the right edge of the last row drawn, for the closing vertical line.
                j = hOffset
            Next

            'DrawLine Bottom Rows 
            vOffset = vOffset + DG_Report.Rows.Item(0).Height
            For k As Integer = firstRow To lastRow
                vOffset += DG_Report.Rows.Item(k).Height
            Next
            'Draw Last Vertical Lines
            GxPrint.DrawLine(Pens.Black, j, DG_Report.Top, j, vOffset)
            regularFont.Dispose()
            headerFont.Dispose()
        Catch ex As Exception
        End Try
    End Sub

End Class
