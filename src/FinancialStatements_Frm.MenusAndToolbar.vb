' Handles the toolbar, menu and context-menu actions of a financial statement report that is shown
' in DG_Report, with a parallel DG_Details grid that holds per-row metadata. Most handlers first
' change shared form state (ExpandLevel, AccountsOnly, AccFiltered, AutoRefresh). They then
' rebuild the account tree with Populate_Filtered_TV or Populate_AccSelection_TV before calling
' Run, so the tree matches the new state before the report is regenerated. Other handlers save the
' current format to a Settings table in a Jet database through ADO, reload the defaults, and
' export the visible grid columns to a new Excel workbook. Most handlers use On Error Resume Next,
' so a failing statement is skipped and the rest still run.
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class FinancialStatements_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the in-memory format values into this user's existing Settings rows, which are keyed
    ''' by the Name field. Booleans, integers, strings and colours go to the TBoolean, TInteger and
    ''' TString columns. Both format links are disabled before the write starts.
    ''' </summary>
    Private Sub FormatSaveDefault_Lbl_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FormatSaveDefault_Lbl.LinkClicked
        FormatReset_Lbl.Enabled = False
        FormatSaveDefault_Lbl.Enabled = False
        Dim Conn1 As New ADODB.Connection
        Dim Rs1 As New ADODB.Recordset
        ' Single quotes in Username are doubled so the name stays inside one SQL string literal;
        ' for example, O'Neil becomes O''Neil.
        Dim SqlStat1 As String = "select * from Settings where Settings.UserName = '" & Replace(Username, "'", "''") & "'"
        Conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        Conn1.Open()
        ' A static cursor with optimistic locking gives a usable RecordCount and lets fields be
        ' edited in place.
        Rs1.Open(SqlStat1, Conn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        Try
        ' Rows are only updated, never added. If the user has no Settings rows, or a Name matches
        ' no branch below, nothing is stored for that name.
        If Rs1.RecordCount > 0 Then
            Rs1.MoveFirst()
            Do While Rs1.EOF = False
                If Rs1.Fields("Name").Value = "ExcludeZeros" Then
                    Rs1.Fields("TBoolean").Value = ExcludeZeros
                ElseIf Rs1.Fields("Name").Value = "ShowAsCurr" Then
                    Rs1.Fields("TBoolean").Value = ShowAsCurr
                ElseIf Rs1.Fields("Name").Value = "Decimals" Then
                    Rs1.Fields("TInteger").Value = Decimals
                ElseIf Rs1.Fields("Name").Value = "ReportNumAlignment" Then
                    Rs1.Fields("TString").Value = ReportNumAlignment
                ElseIf Rs1.Fields("Name").Value = "Level1Color" Then
                    ' Colours are stored as their 32-bit ARGB integer. For example, opaque white
                    ' is stored as -1.
                    Rs1.Fields("TInteger").Value = Level1Color.ToArgb
                ElseIf Rs1.Fields("Name").Value = "Level1FontColor" Then
                    Rs1.Fields("TInteger").Value = Level1FontColor.ToArgb
                ElseIf Rs1.Fields("Name").Value = "Level2Color" Then
                    Rs1.Fields("TInteger").Value = Level2Color.ToArgb
                ElseIf Rs1.Fields("Name").Value = "Level2FontColor" Then
                    Rs1.Fields("TInteger").Value = Level2FontColor.ToArgb
                ElseIf Rs1.Fields("Name").Value = "Level3Color" Then
                    Rs1.Fields("TInteger").Value = Level3Color.ToArgb
                ElseIf Rs1.Fields("Name").Value = "Level3FontColor" Then
                    Rs1.Fields("TInteger").Value = Level3FontColor.ToArgb
                ElseIf Rs1.Fields("Name").Value = "Level4Color" Then
                    Rs1.Fields("TInteger").Value = Level4Color.ToArgb
                ElseIf Rs1.Fields("Name").Value = "Level4FontColor" Then
                    Rs1.Fields("TInteger").Value = Level4FontColor.ToArgb
                ElseIf Rs1.Fields("Name").Value = "PLCalcColor" Then
                    Rs1.Fields("TInteger").Value = PLCalcColor.ToArgb
                ElseIf Rs1.Fields("Name").Value = "PLCalcFontColor" Then
                    Rs1.Fields("TInteger").Value = PLCalcFontColor.ToArgb
                End If
                ' Moving off an edited record makes ADO commit that row's pending change, so each
                ' matched row is saved as the loop advances.
                Rs1.MoveNext()
            Loop
        End If
        Finally
            ' Any edit still pending when an error leaves the loop is discarded rather than
            ' written.
            If Rs1.EditMode <> EditModeEnum.adEditNone Then Rs1.CancelUpdate()
            Rs1.Close()
            Conn1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the chosen level's font and back colours on a sample label. In label text a single
    ''' '&amp;' marks a mnemonic, so "P&amp;L Calc." is stored as "P&amp;&amp;L Calc." to display
    ''' the ampersand. For that reason the later comparison must use the doubled form.
    ''' </summary>
    Private Sub LevelSelection_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LevelSelection_Cbx.SelectedIndexChanged
        On Error Resume Next
        If LevelSelection_Cbx.Text = "P&L Calc." Then
            LevelColor_Lbl.Text = "P&&L Calc."
        Else
            LevelColor_Lbl.Text = LevelSelection_Cbx.Text
        End If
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
    End Sub

    Private Sub ShowAccountID_Chx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAccountID_Chx.CheckedChanged
        On Error Resume Next
        ' The `=` binds tighter than `And`, so this reads as AutoRefresh And (FormLoaded = True).
        ' The report is rerun only after the form has loaded and auto refresh is on.
        If AutoRefresh And FormLoaded = True Then
            Run()
            DG_Report.Focus()
            DG_Report.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' The four expand buttons set ExpandLevel to 0 through 3 in turn (button 1 → 0, button 4 → 3).
    ''' Each rebuilds the tree that matches the current filter state and reruns only under auto
    ''' refresh. It then leaves exactly its own button checked.
    ''' </summary>
    Private Sub ExpandLevel1_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpandLevel1_Btm.Click
        On Error Resume Next
        ExpandLevel = 0
        ClearFilterToolStripMenuItem.Enabled = True
        If AccFiltered = True Then
            Populate_Filtered_TV()
        Else
            Populate_AccSelection_TV()
        End If
        If AutoRefresh And FormLoaded = True Then
            Run()
        End If
        ExpandLevel1_Btm.Checked = True
        ExpandLevel2_Btm.Checked = False
        ExpandLevel3_Btm.Checked = False
        ExpandLevel4_Btm.Checked = False
        DG_Report.Focus()
        DG_Report.ClearSelection()
    End Sub

    Private Sub ExpandLevel2_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpandLevel2_Btm.Click
        On Error Resume Next
        ExpandLevel = 1
        ClearFilterToolStripMenuItem.Enabled = True
        If AccFiltered = True Then
            Populate_Filtered_TV()
        Else
            Populate_AccSelection_TV()
        End If
        If AutoRefresh And FormLoaded = True Then
            Run()
        End If
        ExpandLevel2_Btm.Checked = True
        ExpandLevel1_Btm.Checked = False
        ExpandLevel3_Btm.Checked = False
        ExpandLevel4_Btm.Checked = False
        DG_Report.Focus()
        DG_Report.ClearSelection()
    End Sub

    Private Sub ExpandLevel3_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpandLevel3_Btm.Click
        On Error Resume Next
        ExpandLevel = 2
        ClearFilterToolStripMenuItem.Enabled = True
        If AccFiltered = True Then
            Populate_Filtered_TV()
        Else
            Populate_AccSelection_TV()
        End If
        If AutoRefresh And FormLoaded = True Then
            Run()
        End If
        ExpandLevel3_Btm.Checked = True
        ExpandLevel1_Btm.Checked = False
        ExpandLevel2_Btm.Checked = False
        ExpandLevel4_Btm.Checked = False
        DG_Report.Focus()
        DG_Report.ClearSelection()
    End Sub

    Private Sub ExpandLevel4_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpandLevel4_Btm.Click
        On Error Resume Next
        ExpandLevel = 3
        ClearFilterToolStripMenuItem.Enabled = True
        If AccFiltered = True Then
            Populate_Filtered_TV()
        Else
            Populate_AccSelection_TV()
        End If
        If AutoRefresh And FormLoaded = True Then
            Run()
        End If
        ExpandLevel4_Btm.Checked = True
        ExpandLevel1_Btm.Checked = False
        ExpandLevel2_Btm.Checked = False
        ExpandLevel3_Btm.Checked = False
        DG_Report.Focus()
        DG_Report.ClearSelection()
    End Sub

    ''' <summary>
    ''' Turns on the accounts-only view. Unlike the expand buttons, Run is called whatever the
    ''' auto-refresh setting. Afterwards the form is marked filtered and the filtered tree is
    ''' rebuilt a second time, so the tree reflects AccFiltered = True. Expanding by level is
    ''' disabled while filtered.
    ''' </summary>
    Private Sub AccountOnly_Mitem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountsOnly_Mitem.Click
        On Error Resume Next
        AccountsOnly = True
        ClearFilterToolStripMenuItem.Enabled = True
        If AccFiltered = True Then
            Populate_Filtered_TV()
        Else
            Populate_AccSelection_TV()
        End If
        Run()
        AccountsOnly_Mitem.Checked = True
        FilterAccounts_Btm.Image = ImageList1.Images(1)
        AccFiltered = True
        Populate_Filtered_TV()
        ExpandLevel_Btm.Enabled = False
        ClearFilterToolStripMenuItem.Enabled = True
        Stat_Type_Lst.Text = ""
        DG_Report.Focus()
        DG_Report.ClearSelection()
    End Sub

    Private Sub AccountsOnly_Mitem_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountsOnly_Mitem.EnabledChanged

    End Sub

    Private Sub ExpandLevel_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpandLevel_Btm.Click

    End Sub

    Private Sub ContextMenuStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.Click

    End Sub

    ''' <summary>
    ''' Needs at least two rows, so a one-row report cannot be emptied. Rows are walked from the
    ''' last index down, so removing a row never shifts an index that is still to be visited. For
    ''' example, with rows 0–4 and rows 1 and 3 selected, row 3 goes first, then row 1, leaving the
    ''' old rows 0, 2 and 4.
    ''' </summary>
    Private Sub Hideselecteditems_CMItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hideselecteditems_CMItem.Click
        On Error Resume Next
        If DG_Report.RowCount > 1 Then
            For Row = DG_Report.RowCount - 1 To 0 Step -1
                If DG_Report.Rows(Row).Selected = True Then
                    DG_Report.Rows.RemoveAt(Row)
                    ' DG_Details is kept row-for-row parallel to DG_Report by index, so the same
                    ' row is removed from both.
                    DG_Details.Rows.RemoveAt(Row)
                End If
            Next
            ' For each surviving row whose detail column 5 is "Group", detail column 7 is cleared
            ' and the report row header is set to "+".
            For row = 0 To DG_Report.RowCount - 1
                If DG_Details.Item(5, row).Value = "Group" Then
                    DG_Details.Item(7, row).Value = ""
                    DG_Report.Rows(row).HeaderCell.Value = "+"
                End If
            Next
            FilterAccounts_Btm.Image = ImageList1.Images(1)
            AccFiltered = True
            ' After a manual row filter, the accounts-only choice and level expansion are disabled
            ' until the filter is cleared.
            AccountsOnly_Mitem.Enabled = False
            AccountsOnly_CMItem.Enabled = False
            Populate_Filtered_TV()
            ExpandLevel_Btm.Enabled = False
            ClearFilterToolStripMenuItem.Enabled = True
            Stat_Type_Lst.SelectedItem = Nothing
            DG_Report.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' The inverse of hiding: it removes every row that is not selected, with the same reverse walk
    ''' and the same parallel removal from DG_Details.
    ''' </summary>
    Private Sub KeepOnlySelectedItemsCMItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeepOnlySelectedItemsCMItem.Click
        On Error Resume Next
        If DG_Report.RowCount > 1 Then
            For Row = DG_Report.RowCount - 1 To 0 Step -1
                If DG_Report.Rows(Row).Selected = False Then
                    DG_Report.Rows.RemoveAt(Row)
                    DG_Details.Rows.RemoveAt(Row)
                End If
            Next
            For row = 0 To DG_Report.RowCount - 1
                If DG_Details.Item(5, row).Value = "Group" Then
                    DG_Details.Item(7, row).Value = ""
                    DG_Report.Rows(row).HeaderCell.Value = "+"
                End If
            Next
            FilterAccounts_Btm.Image = ImageList1.Images(1)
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

    ''' <summary>
    ''' The context-menu twin of the accounts-only menu item. It updates the check mark on
    ''' AccountsOnly_Mitem, not on this context item.
    ''' </summary>
    Private Sub AccountsOnly_CMItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountsOnly_CMItem.Click
        On Error Resume Next
        AccountsOnly = True
        ClearFilterToolStripMenuItem.Enabled = True
        If AccFiltered = True Then
            Populate_Filtered_TV()
        Else
            Populate_AccSelection_TV()
        End If
        Run()
        AccountsOnly_Mitem.Checked = True
        FilterAccounts_Btm.Image = ImageList1.Images(1)
        AccFiltered = True
        Populate_Filtered_TV()
        ExpandLevel_Btm.Enabled = False
        ClearFilterToolStripMenuItem.Enabled = True
        Stat_Type_Lst.Text = ""
        DG_Report.Focus()
        DG_Report.ClearSelection()
    End Sub

    Private Sub DG_Details_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Details.CellContentClick

    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this opens the account list only when attached with
    ''' AddHandler. ShowDialog blocks until that form closes.
    ''' </summary>
    Private Sub Find_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        AccountList_Frm.ShowDialog()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' Copies the headers and cell text of the visible report columns into a new workbook. The
    ''' workbook reference is kept in the shared ExcelWorkbook field, replacing any earlier one.
    ''' </summary>
    Private Sub ExportToExcel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.Click
        Dim xlWorkSheet1 As Excel.Worksheet
        Dim i, j, jj, ColumnShift As Integer
        Try
            ExcelApplication.Visible = True
            ExcelWorkbook = ExcelApplication.Workbooks.Add()
            xlWorkSheet1 = CType(ExcelWorkbook.ActiveSheet, Excel.Worksheet)

            'Copy the column names to the first row of the Excel spreadsheet
            j = 0
            ' j always equals jj here. ColumnShift counts only visible columns, so hidden columns
            ' leave no gaps: with column 0 visible, column 1 hidden and column 2 visible, the data
            ' lands in Excel columns 1 and 2.
            For jj = 0 To DG_Report.Columns.Count - 1
                If DG_Report.Columns.Item(j).Visible = True Then
                    ColumnShift = ColumnShift + 1
                    xlWorkSheet1.Cells(1, ColumnShift).Value = DG_Report.Columns.Item(j).HeaderText
                    xlWorkSheet1.Cells(1, ColumnShift).font.bold = True
                End If
                j += 1
            Next

            xlWorkSheet1.Rows(2).select()

            'Copy the DataGridView rows below the column names in the first row
            ColumnShift = 0
            ' Excel cells are 1-based and row 1 holds the headers, so grid row i is written to
            ' sheet row i + 2. Empty cells are written as "", and every other value as its
            ' ToString text.
            For i = 0 To DG_Report.Rows.Count - 1
                j = 0
                ColumnShift = 0
                For jj = 0 To DG_Report.Columns.Count - 1
                    If DG_Report.Columns.Item(j).Visible = True Then
                        ColumnShift = ColumnShift + 1
                        If DG_Report.Item(j, i).Value Is Nothing Then
                            xlWorkSheet1.Cells(i + 2, ColumnShift).value = ""
                        Else
                            xlWorkSheet1.Cells(i + 2, ColumnShift).value = DG_Report.Item(j, i).Value.ToString
                        End If
                    End If
                    If DG_Report.Columns.Item(j).Visible = True Then
                        xlWorkSheet1.Columns(ColumnShift).AutoFit()
                    End If
                    j += 1
                Next
            Next

            ExcelApplication.Visible = True
            ' UserControl hands the Excel instance to the user, so it stays open after the export.
            ExcelApplication.UserControl = True

        Catch ex As Exception
            ' On any error the user sees a generic message, and the partly filled workbook is left
            ' open.
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' A manual run always rebuilds the tree and reruns, whatever the auto-refresh setting.
    ''' </summary>
    Private Sub Run_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Run_Btm.Click
        On Error Resume Next
        If AccFiltered = True Then
            Populate_Filtered_TV()
        Else
            Populate_AccSelection_TV()
        End If
        Run()
    End Sub

    Private Sub AutoRefresh_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoRefresh_Btm.Click
        On Error Resume Next
        ' The toggle turns auto refresh off only when it is on and the form has loaded. Otherwise
        ' it always turns it on, so a click before FormLoaded leaves it on.
        If AutoRefresh And FormLoaded = True Then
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
    ''' Reloads the saved defaults into the form fields and redraws the controls that show them.
    ''' When a filter is active, clearing is handed to the Clear Filter item's click handler instead
    ''' of rebuilding the tree and rerunning here.
    ''' </summary>
    Private Sub Reset_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_Btm.Click
        On Error Resume Next
        Settings.GetSettings()
        Decimals = Settings.Decimals
        ShowAsCurr = Settings.ShowAsCurr
        ExcludeZeros = Settings.ExcludeZeros
        ExpandLevel = Settings.ExpandLevel
        If ShowAsCurr = True Then
            ' Whether values show as currency is indicated only by the button colour: white when
            ' on, light grey when off.
            ShowAsCurr_Btm.BackColor = Color.White
        Else
            ShowAsCurr_Btm.BackColor = Color.LightGray
        End If
        If ExcludeZeros = True Then
            ExcludeZeros_Chx.Checked = True
        Else
            ExcludeZeros_Chx.Checked = False
        End If
        ResetFormat()
        If AccFiltered = True Then
            ClearFilterToolStripMenuItem.PerformClick()
        Else
            Populate_AccSelection_TV()
            Run()
        End If
        ' Restores the single check mark for the saved expand level. A level outside 0–3 leaves
        ' the current marks unchanged.
        If ExpandLevel = 0 Then
            ExpandLevel1_Btm.Checked = True
            ExpandLevel2_Btm.Checked = False
            ExpandLevel3_Btm.Checked = False
            ExpandLevel4_Btm.Checked = False
        ElseIf ExpandLevel = 1 Then
            ExpandLevel1_Btm.Checked = False
            ExpandLevel2_Btm.Checked = True
            ExpandLevel3_Btm.Checked = False
            ExpandLevel4_Btm.Checked = False
        ElseIf ExpandLevel = 2 Then
            ExpandLevel1_Btm.Checked = False
            ExpandLevel2_Btm.Checked = False
            ExpandLevel3_Btm.Checked = True
            ExpandLevel4_Btm.Checked = False
        ElseIf ExpandLevel = 3 Then
            ExpandLevel1_Btm.Checked = False
            ExpandLevel2_Btm.Checked = False
            ExpandLevel3_Btm.Checked = False
            ExpandLevel4_Btm.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the report grid exactly filling its panel as the panel resizes.
    ''' </summary>
    Private Sub Grid_Pnl_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid_Pnl.SizeChanged
        On Error Resume Next
        DG_Report.Size = Grid_Pnl.Size
    End Sub

End Class
