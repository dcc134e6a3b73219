' Builds and edits the account list that drives the financial statement grid, reading the chart of
' accounts (COA) and Balances tables from a password-protected Jet database. DG_Details holds one
' row per report line (column 0 Acc_ID, 1 Account, 2 Acc_Desc, 3 LevelA, 4 Level, 5 Type, 6
' Parent, 7 "Y" when a group's children are loaded), and its row indexes are kept in step with
' DG_Report so one index addresses both grids. DG_Filter is a snapshot of DG_Details that
' Populate_AccSelection_TV rebuilds from while AccFiltered is True. Expanding, collapsing, hiding
' or keeping rows edits DG_Details, re-snapshots it with Populate_Filtered_TV and then calls Run
' to redraw the report. The remaining handlers keep menu items, the filter state and number
' formatting in line with the grid.
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class FinancialStatements_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills DG_Details either from the database, filtered by statement type, ExpandLevel and
    ''' AccountsOnly, or by copying DG_Filter when a hide/keep filter is active. Subtotal lines
    ''' carry Level -1 and no Acc_ID, so Expand cannot open them.
    ''' </summary>
    Sub Populate_AccSelection_TV()
        Dim CB As New ADODB.Connection
        Dim CF As New ADODB.Connection
        Try
            ' With no fiscal year chosen the balance lookups have nothing to match, so the grid is
            ' left as it is.
            If FiscalYear_Cbx.Text = "" Then
                Exit Sub
            End If
            DG_Details.Rows.Clear()
            ' The grid is about to be rebuilt and no row is selected, so the hide and keep menu
            ' items stay disabled until RowEnter enables them again.
            HideSelectedItemsToolStripMenuItem.Enabled = False
            Hideselecteditems_CMItem.Enabled = False
            KeepOnlySelectedItemsToolStripMenuItem.Enabled = False
            KeepOnlySelectedItemsCMItem.Enabled = False
            Dim Sqlstring, Sqlstring2 As String
            Dim FilterCount As Integer
            Dim ColCount, X As Integer
            Dim XCount As Integer
            Dim RS, RS2 As New ADODB.Recordset
            Dim ErrN As Integer

            Dim Parent As String

            ' CF is used only for the Balances lookups. Keeping it separate from CB lets RS2 be
            ' opened and closed while RS is still open on CB.
            CF.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
            & "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            CF.Open()
            If AccFiltered = False Then
                If AccountsOnly = False Then
                    ' Rows are limited to Level <= ExpandLevel. Sorting on Level0 to Level3 and
                    ' then Level places each child straight after its parent group.
                    Sqlstring = "select * from COA where COA.Stat_Type='" & Replace(Stat_Type_Lst.Text, "'", "''") & "' and COA.Level <= " & ExpandLevel & " Order by COA.Level0, COA.Level1, COA.Level2, COA.Level3, COA.level"
                Else
                    ' AccountsOnly drops every group row and ignores ExpandLevel, so no row gets
                    ' the "Y" flag and no subtotal is added at the end.
                    Sqlstring = "select * from COA where COA.Stat_Type='" & Replace(Stat_Type_Lst.Text, "'", "''") & "' and COA.Type ='Account' Order by COA.Level0, COA.Level1, COA.Level2, COA.Level3, COA.level"
                End If

                CB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                & "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                CB.Open()
                ' A static cursor reports a real RecordCount, which the For loop needs; a
                ' forward-only cursor would give -1.
                RS.Open(Sqlstring, CB, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                If RS.RecordCount > 0 Then
                    RS.MoveFirst()
                    ' XCount is the next free DG_Details row. It runs apart from X because
                    ' subtotal rows add rows and skipped zero-balance accounts add none.
                    XCount = 0
                    For X = 0 To RS.RecordCount - 1
                        ' A computed subtotal row is placed before the accounts with Acc_ID 6 and
                        ' 7. Its Level of -1 sets it apart from real accounts.
                        If RS.Fields("Acc_ID").Value = 6 Then
                            DG_Details.Rows.Add()
                            DG_Details.Item(1, XCount).Value = "Gross Margin"
                            DG_Details.Item(4, XCount).Value = -1
                            XCount += 1
                        ElseIf RS.Fields("Acc_ID").Value = 7 Then
                            DG_Details.Rows.Add()
                            DG_Details.Item(1, XCount).Value = "Net Income Before Tax"
                            DG_Details.Item(4, XCount).Value = -1
                            XCount += 1
                        End If
                        ' Level 0 rows are always kept. Deeper rows are dropped when no Balances
                        ' row for the fiscal year has an Acc_ID starting with theirs.
                        If ExcludeZeros_Chx.Checked = True And RS.Fields("Level").Value > 0 Then
                            ' InStr(...)=1 is a prefix test: for an account "41", a Balances row
                            ' "4105" matches and keeps the row, while "5410" does not.
                            Sqlstring2 = "select * from Balances where instr(Balances.Acc_ID, '" & Replace(RS.Fields("Acc_ID").Value & "", "'", "''") & "')=1 and Balances.FiscalYear = '" & Replace(FiscalYear & "", "'", "''") & "'"
                            RS2.Open(Sqlstring2, CF, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                            If RS2.RecordCount = 0 Then
                                RS2.Close()
                                ' Jumping to label 100 skips the row add and the XCount increment,
                                ' but MoveNext still runs, so the loop moves on to the next
                                ' record.
                                GoTo 100
                            End If
                            RS2.Close()
                        End If
                        DG_Details.Rows.Add()
                        DG_Details.Item(0, XCount).Value = RS.Fields("Acc_ID").Value
                        DG_Details.Item(1, XCount).Value = RS.Fields("Account").Value
                        DG_Details.Item(2, XCount).Value = RS.Fields("Acc_Desc").Value
                        DG_Details.Item(3, XCount).Value = RS.Fields("LevelA").Value
                        DG_Details.Item(4, XCount).Value = RS.Fields("Level").Value
                        DG_Details.Item(5, XCount).Value = RS.Fields("Type").Value
                        DG_Details.Item(6, XCount).Value = RS.Fields("Parent").Value
                        If RS.Fields("Type").Value = "Group" Then
                            ' Groups above the deepest loaded level already have their children
                            ' listed, so "Y" marks them as expanded. A later Expand on such a
                            ' group therefore collapses it.
                            If RS.Fields("Level").Value < ExpandLevel Then
                                DG_Details.Item(7, XCount).Value = "Y"
                            End If
                        End If
                        XCount += 1
100:                    ErrN = 100
                        RS.MoveNext()
                    Next
                    ' The closing subtotal is added only for Profit & Loss when groups are shown.
                    ' XCount already points at the new row, so no increment is needed.
                    If Stat_Type_Lst.Text = "Profit & Loss" And AccountsOnly = False Then
                        DG_Details.Rows.Add()
                        DG_Details.Item(1, XCount).Value = "Net Income After Tax"
                        DG_Details.Item(4, XCount).Value = -1
                    End If

                End If
                RS.Close()
                CB.Close()
                NewfromAccSelect = ""
            Else
                ' Filtered mode rebuilds from the DG_Filter snapshot, so rows the user hid stay
                ' hidden. The zero-balance test is run again because ExcludeZeros may have changed
                ' since the snapshot was taken.
                DG_Details.Rows.Clear()
                XCount = 0
                CB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
            & "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                CB.Open()
                For FilterCount = 0 To DG_Filter.Rows.Count - 1
                    ' This branch reads the ExcludeZeros variable, which the checkbox handler
                    ' keeps equal to ExcludeZeros_Chx.Checked.
                    If ExcludeZeros = True Then
                        Sqlstring = "select * from Balances where instr(Balances.Acc_ID, '" & Replace(DG_Filter.Item(0, FilterCount).Value & "", "'", "''") & "')=1 and Balances.FiscalYear = '" & Replace(FiscalYear & "", "'", "''") & "'"
                        RS.Open(Sqlstring, CB, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                        If RS.RecordCount = 0 Then
                            RS.Close()
                            GoTo 200
                        End If
                        RS.Close()
                    End If
                    DG_Details.Rows.Add()

                    ' Columns are copied by position, so DG_Filter must have the same column order
                    ' as DG_Details.
                    For ColCount = 0 To DG_Filter.Columns.Count - 1
                        DG_Details.Item(ColCount, XCount).Value = DG_Filter.Item(ColCount, FilterCount).Value
                    Next
                    XCount += 1
200:                ErrN = 200
                Next
                CB.Close()
            End If
            CF.Close()
        Catch ex As Exception
            ' Both connections are closed before the database check so no handle stays open. A
            ' lost connection closes the form, while any other error only shows a message.
            If CF.State <> ADODB.ObjectStateEnum.adStateClosed Then CF.Close()
            If CB.State <> ADODB.ObjectStateEnum.adStateClosed Then CB.Close()
            DBCheckCommunicated()
            If DBConnected = False Then
                MyBase.Dispose()
                GC.Collect()
            Else
                MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Replaces DG_Filter with a cell-by-cell copy of DG_Details. It must run after each change to
    ''' DG_Details while filtered, or the next Populate_AccSelection_TV would bring back the old
    ''' rows.
    ''' </summary>
    Sub Populate_Filtered_TV()
        On Error Resume Next

        Dim Sqlstring As String
        Dim FilterCount As Integer
        Dim ColCount As Integer
        Dim CB As New ADODB.Connection
        Dim CF As New ADODB.Connection
        Dim RS, RS2 As New ADODB.Recordset

        CF.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
& "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        CF.Open()
        DG_Filter.Rows.Clear()
        For FilterCount = 0 To DG_Details.Rows.Count - 1
            DG_Filter.Rows.Add()
            For ColCount = 0 To DG_Details.Columns.Count - 1
                DG_Filter.Item(ColCount, FilterCount).Value = DG_Details.Item(ColCount, FilterCount).Value

            Next
        Next
        CF.Close()
    End Sub
    ''' <summary>
    ''' Toggles the group on the current report row. A collapsed group gets its direct children
    ''' inserted below it; an expanded group, or any row that is not a group, has rows removed whose
    ''' Parent starts with its Acc_ID.
    ''' </summary>
    Sub Expand()
        On Error Resume Next
        Dim Sqlstring, Sqlstring2 As String
        Dim CF, CF2 As New ADODB.Connection
        Dim RS, RS2 As New ADODB.Recordset
        Dim Parent As String
        Dim K As Integer
        Dim X As Integer
        If DG_Report.CurrentRow Is Nothing Then Exit Sub


        Dim CurrentRow As Integer
        ' The DG_Report row index is used directly on DG_Details, which relies on both grids
        ' holding the same rows in the same order.
        CurrentRow = DG_Report.CurrentRow.Index
        ' Subtotal rows have no Acc_ID and cannot be expanded.
        If DG_Details.Item(0, CurrentRow).Value = "" Then Exit Sub

        ' An empty column 7 on a group means its children are not yet in the grid.
        If DG_Details.Item(5, CurrentRow).Value = "Group" And DG_Details.Item(7, CurrentRow).Value = "" Then


            CF.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
            & "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            CF.Open()
            ' CF2 carries the Balances checks while RS stays open on CF.
            CF2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
            & "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            CF2.Open()
            Sqlstring = "select * from  COA  where COA.Parent='" & Replace(DG_Details.Item(0, DG_Report.CurrentRow.Index).Value & "", "'", "''") & "' Order by COA.Level0, COA.Level1, COA.Level2, COA.Level3, COA.level"
            RS.Open(Sqlstring, CF, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If RS.RecordCount > 0 Then
                RS.MoveFirst()
                ' K starts just below the clicked group and goes up only for rows actually
                ' inserted. The children therefore stay together and in COA order.
                K = DG_Report.CurrentRow.Index + 1
                For X = 0 To RS.RecordCount - 1


                    If ExcludeZeros_Chx.Checked = True And RS.Fields("Level").Value > 0 Then
                        Sqlstring = "select * from Balances where instr(Balances.Acc_ID, '" & Replace(RS.Fields("Acc_ID").Value & "", "'", "''") & "')=1 and Balances.FiscalYear = '" & Replace(FiscalYear & "", "'", "''") & "'"
                        RS2.Open(Sqlstring, CF2, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                        If RS2.RecordCount = 0 Then
                            RS2.Close()
                            GoTo 100
                        End If
                        RS2.Close()
                    End If

                    DG_Details.Rows.Insert(K)


                    DG_Details.Item(0, K).Value = RS.Fields("Acc_ID").Value
                    DG_Details.Item(1, K).Value = RS.Fields("Account").Value
                    DG_Details.Item(2, K).Value = RS.Fields("Acc_Desc").Value
                    DG_Details.Item(3, K).Value = RS.Fields("LevelA").Value
                    DG_Details.Item(4, K).Value = RS.Fields("Level").Value
                    DG_Details.Item(5, K).Value = RS.Fields("Type").Value
                    DG_Details.Item(6, K).Value = RS.Fields("Parent").Value

                    If RS.Fields("Type").Value = "Group" Then

                        ' Inserted child groups start collapsed, so a later Expand on them loads
                        ' their own children.
                        DG_Details.Item(7, K).Value = ""

                    End If
                    K += 1
100:                RS.MoveNext()
                Next
                ' The group is marked "Y" only when at least one child record existed. A group
                ' with no children stays unmarked.
                DG_Details.Item(7, CurrentRow).Value = "Y"
            End If
            RS.Close()
            CF.Close()
            CF2.Close()
        Else
            ' Rows are removed from the bottom up, so each removal shifts only rows that have
            ' already been checked.
            For X = DG_Details.RowCount - 1 To 0 Step -1
                If IsDBNull(DG_Details.Item(6, X).Value) Then
                    GoTo 200
                End If
                Parent = DG_Details.Item(6, X).Value
                ' This is a prefix match on Parent, so it also removes deeper rows whose Parent
                ' begins with this Acc_ID, not just direct children.
                If InStr(Parent, DG_Details.Item(0, CurrentRow).Value) = 1 Then
                    DG_Details.Rows.RemoveAt(X)
                End If
200:
            Next
            DG_Details.Item(7, CurrentRow).Value = ""
        End If


        ' The new rows are snapshotted into DG_Filter before Run rebuilds DG_Report. After that,
        ' the clicked row is selected again and scrolled to the top so the user keeps their place.
        Populate_Filtered_TV()
        Run()
        DG_Report.CurrentCell = DG_Report.Rows(CurrentRow).Cells(0)
        DG_Report.Rows(CurrentRow).Selected = True

        DG_Report.FirstDisplayedScrollingRowIndex = CurrentRow

    End Sub

    Private Sub Expand_Btm_Click(sender As System.Object, e As System.EventArgs)
        On Error Resume Next
        ' This handler does nothing unless a hide/keep filter is active.
        If AccFiltered = False Then Exit Sub
        Expand()
    End Sub
    Private Sub AdvanceFilterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AdvanceFilterToolStripMenuItem.Click
        On Error Resume Next
        AccountScr2_Frm.ShowDialog()
    End Sub
    Private Sub Stat_Type_Lst_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Stat_Type_Lst.SelectedIndexChanged
        On Error Resume Next
        ' Hide and Keep set SelectedItem to Nothing, which raises this event. Leaving here stops
        ' that from undoing the filter they just applied.
        If Stat_Type_Lst.SelectedItem Is Nothing Then Exit Sub
        FilterAccounts_Btm.Image = ImageList1.Images.Item(0)
        FilterStatType = Stat_Type_Lst.Text
        ' Choosing a statement type always starts a fresh unfiltered list, with level expansion
        ' available again.
        AccFiltered = False
        ExpandLevel_Btm.Enabled = True
        Populate_AccSelection_TV()
        DG_Report.Focus()
        DG_Report.ClearSelection()
        If AutoRefresh = True Then Run()
    End Sub
    Private Sub ClearFilterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClearFilterToolStripMenuItem.Click
        On Error Resume Next
        ' Changing SelectedIndex raises Stat_Type_Lst_SelectedIndexChanged, which repopulates
        ' before AccountsOnly is reset below.
        If FilterStatType = "Balance Sheet" Then
            Stat_Type_Lst.SelectedIndex = 0
        Else
            Stat_Type_Lst.SelectedIndex = 1
        End If
        ClearFilterToolStripMenuItem.Enabled = False
        FilterAccounts_Btm.Image = ImageList1.Images.Item(0)
        AccFiltered = False
        AccountsOnly_Mitem.Checked = False
        AccountsOnly_Mitem.Enabled = True
        AccountsOnly_CMItem.Enabled = True
        AccountsOnly = False
        ExpandLevel_Btm.Enabled = True
        ' Repopulating here picks up AccountsOnly = False. It also covers the case where the index
        ' did not change and the event did not fire.
        Populate_AccSelection_TV()
        If AutoRefresh = True Then Run()
    End Sub
    Private Sub DG_Report_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellDoubleClick
        On Error Resume Next
        ' Only rows with text in their row header react to a double-click.
        If DG_Report.CurrentRow IsNot Nothing And DG_Report.CurrentRow.HeaderCell.Value <> "" Then

            Expand()
        End If
    End Sub
    Private Sub DG_Report_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DG_Report.KeyDown
        On Error Resume Next
        ' Escape clears every selection and turns off the hide/keep items, which need a selection.
        If e.KeyCode = Keys.Escape Then
            If DG_Report.SelectedRows IsNot Nothing Then
                For X As Integer = 0 To DG_Report.RowCount - 1
                    If DG_Report.Rows.Item(X).Selected = True Then DG_Report.Rows.Item(X).Selected = False

                Next
                HideSelectedItemsToolStripMenuItem.Enabled = False
                Hideselecteditems_CMItem.Enabled = False
                KeepOnlySelectedItemsToolStripMenuItem.Enabled = False
                KeepOnlySelectedItemsCMItem.Enabled = False
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If DG_Report.CurrentRow IsNot Nothing Then
                DG_Report.CurrentRow.Selected = True
                ' Marking the key handled stops the grid's default Enter behaviour of moving to
                ' the next row, so CurrentRow still names the row being expanded.
                e.Handled = True
                Expand()
            End If

        End If
    End Sub
    Private Sub DG_Report_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DG_Report.MouseDown
        Try
            ' The context menu is offered only when the grid has more than one row.
            If DG_Report.Rows.Count > 1 Then
                DG_Report.ContextMenuStrip = ContextMenuStrip1
            Else
                DG_Report.ContextMenuStrip = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DG_Report_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DG_Report.MouseUp
        Try
            If DG_Report.Rows.Count > 1 Then
                DG_Report.ContextMenuStrip = ContextMenuStrip1
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' Removing before adding keeps exactly one Click subscription however many
                    ' right-clicks occur. RemoveHandler does nothing when no handler is attached.
                    RemoveHandler ContextMenuStrip1.Click, AddressOf ContextMenuStrip1_Click
                    AddHandler ContextMenuStrip1.Click, AddressOf ContextMenuStrip1_Click
                End If

            Else
                DG_Report.ContextMenuStrip = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DG_Report_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.RowEnter
        On Error Resume Next
        ' With one row or fewer there is nothing to hide or keep, so the menu items stay as they
        ' are.
        If DG_Report.RowCount <= 1 Then Exit Sub
        HideSelectedItemsToolStripMenuItem.Enabled = True
        Hideselecteditems_CMItem.Enabled = True
        KeepOnlySelectedItemsToolStripMenuItem.Enabled = True
        KeepOnlySelectedItemsCMItem.Enabled = True
    End Sub

    Private Sub DG_Report_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.RowHeaderMouseClick
        On Error Resume Next
        If DG_Report.CurrentRow IsNot Nothing And DG_Report.CurrentRow.HeaderCell.Value <> "" Then
            Expand()
        End If
    End Sub
    Private Sub DG_Report_RowLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.RowLeave
        On Error Resume Next
        ' The hide/keep items are turned off only when no row is selected anymore.
        If DG_Report.SelectedRows.Count = 0 Then
            HideSelectedItemsToolStripMenuItem.Enabled = False
            Hideselecteditems_CMItem.Enabled = False
            KeepOnlySelectedItemsToolStripMenuItem.Enabled = False
            KeepOnlySelectedItemsCMItem.Enabled = False
        End If
    End Sub
    Private Sub Control_Pnl_Click(sender As System.Object, e As System.EventArgs) Handles Control_Pnl.Click
        On Error Resume Next
        ' A click on the control panel clears every report selection, the same way Escape does.
        If DG_Report.SelectedRows IsNot Nothing Then
            For X As Integer = 0 To DG_Report.RowCount - 1
                If DG_Report.Rows.Item(X).Selected = True Then DG_Report.Rows.Item(X).Selected = False
            Next
            HideSelectedItemsToolStripMenuItem.Enabled = False
            Hideselecteditems_CMItem.Enabled = False
            KeepOnlySelectedItemsToolStripMenuItem.Enabled = False
            KeepOnlySelectedItemsCMItem.Enabled = False
        End If
    End Sub
    Private Sub HideSelectedItemsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HideSelectedItemsToolStripMenuItem.Click
        On Error Resume Next
        If DG_Report.RowCount > 1 Then
            ' Selected rows are deleted bottom-up from both grids at the same index, so DG_Report
            ' and DG_Details stay aligned.
            For X As Integer = DG_Report.RowCount - 1 To 0 Step -1
                If DG_Report.Rows.Item(X).Selected = True Then
                    DG_Report.Rows.RemoveAt(X)
                    DG_Details.Rows.RemoveAt(X)
                End If
            Next
            FilterAccounts_Btm.Image = ImageList1.Images.Item(1)
            AccFiltered = True
            AccountsOnly_Mitem.Enabled = False
            AccountsOnly_CMItem.Enabled = False
            ' The reduced DG_Details becomes the new DG_Filter. ExpandLevel is disabled because
            ' level expansion would reload from the database and lose the filter.
            Populate_Filtered_TV()
            ExpandLevel_Btm.Enabled = False
            ClearFilterToolStripMenuItem.Enabled = True
            ' Clearing the statement type shows that the list no longer matches a plain type. The
            ' SelectedIndexChanged handler leaves on Nothing, so the filter survives.
            Stat_Type_Lst.SelectedItem = Nothing
            DG_Report.ClearSelection()

        End If
    End Sub
    Private Sub ShowOnlySelectedItemsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KeepOnlySelectedItemsToolStripMenuItem.Click
        On Error Resume Next
        If DG_Report.RowCount > 1 Then

            ' This is the reverse of Hide: every row that is not selected is removed from both
            ' grids, bottom-up and at matching indexes.
            For X As Integer = DG_Report.RowCount - 1 To 0 Step -1
                If DG_Report.Rows.Item(X).Selected = False Then
                    DG_Report.Rows.RemoveAt(X)
                    DG_Details.Rows.RemoveAt(X)
                End If
            Next

            FilterAccounts_Btm.Image = ImageList1.Images.Item(1)
            AccountsOnly_Mitem.Enabled = False
            AccountsOnly_CMItem.Enabled = False
            AccFiltered = True
            Stat_Type_Lst.SelectedItem = Nothing
            Populate_Filtered_TV()
            ExpandLevel_Btm.Enabled = False
            ClearFilterToolStripMenuItem.Enabled = True
            DG_Report.ClearSelection()
        End If
    End Sub

    Private Sub ShowMonths_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowMonths_Chx.CheckedChanged
        On Error Resume Next
        ' FormLoaded keeps Run from firing while controls are being set up during load, and
        ' AutoRefresh lets the user turn automatic redraws off.
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            DG_Report.Focus()
            DG_Report.ClearSelection()
        End If
    End Sub

    Private Sub YTD_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YTD_Chx.CheckedChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            DG_Report.Focus()
            DG_Report.ClearSelection()
        End If
    End Sub

    Private Sub FiscalYear_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FiscalYear_Cbx.Text <> "" Then
            ' The "...Setup..." entry opens the fiscal-year settings through a chain of button
            ' clicks. It then moves the selection back to the first entry, which raises this event
            ' again with a real year.
            If FiscalYear_Cbx.Text = "...Setup..." Then
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()
                FiscalYear_Cbx.SelectedIndex = 0
            Else
                ' FiscalYear is the value the Balances lookups compare against.
                FiscalYear = FiscalYear_Cbx.Text
            End If
        End If
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            DG_Report.Focus()
            DG_Report.ClearSelection()
        End If
    End Sub

    Private Sub Month_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Month_Cbx.SelectedIndexChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            DG_Report.Focus()
            DG_Report.ClearSelection()
        End If
    End Sub

    Private Sub Predefined_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Predefined_Cbx.SelectedIndexChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            DG_Report.Focus()
            DG_Report.ClearSelection()
        End If
    End Sub


    Private Sub PredefinedDate_Rbt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PredefinedDate_Rbt.CheckedChanged
        On Error Resume Next
        If AutoRefresh = True And FormLoaded = True Then
            Run()
            DG_Report.Focus()
            DG_Report.ClearSelection()
        End If
    End Sub
    Private Sub ExcludeZeros_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcludeZeros_Chx.CheckedChanged
        On Error Resume Next
        ' The variable is kept because the filtered branch of Populate_AccSelection_TV reads it
        ' rather than the checkbox.
        If ExcludeZeros_Chx.Checked = False Then
            ExcludeZeros = False
        Else
            ExcludeZeros = True
        End If
        If AutoRefresh = True And FormLoaded = True Then
            ' The account list is rebuilt before Run so rows with zero balances are added or
            ' dropped before the report is drawn.
            If FiscalYear_Cbx.Text <> "" Then
                Populate_AccSelection_TV()
                Run()
                DG_Report.Focus()
                DG_Report.ClearSelection()
            End If
        End If
    End Sub
    Private Sub IncreaseDec_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncreaseDec_Btm.Click
        Try
            FormatReset_Lbl.Enabled = True
            FormatSaveDefault_Lbl.Enabled = True
            ' Decimals tops out at 5; further clicks leave it at 5.
            If Decimals < 5 Then
                Decimals += 1
            Else
                If Decimals = 5 Then Decimals = 5
            End If

            ' The format is a .NET standard numeric string. With Decimals at 2, one click gives
            ' "n3", which shows 1234.5678 as 1,234.568, or "c3" for currency.
            If ShowAsCurr = True Then
                NumFormat = "c" & Decimals
            Else
                NumFormat = "n" & Decimals
            End If
            ' Formatting starts at column 1, so column 0 keeps its own format.
            For X As Integer = 1 To DG_Report.ColumnCount - 1
                DG_Report.Columns.Item(X).DefaultCellStyle.Format = NumFormat
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
