' Rebuilds the invoicing report by calling Run whenever a filter control changes, and copies the
' report grid to a new Excel workbook. Most change handlers call Run only while both AutoRefresh
' and FormLoaded are True. Enter-key handlers and the Run button call Run without checking those
' flags. Reset and ResetFilter turn AutoRefresh off while they rewrite the controls, so the
' control-change handlers do not call Run once for each control. The wildcard filter is built from
' three controls: a field chosen in WildCard_Cbx, an operator list that depends on that field, and
' the text in WCCriteria_Txt. The export writes only the visible grid columns, through the shared
' ExcelApplication and ExcelWorkbook objects.
Imports System.Math
Imports ADODB
Imports Microsoft.Office.Interop.Excel

Partial Public Class InvoicingCollection_Frm
    Inherits System.Windows.Forms.Form


#Region " RESET "

    ''' <summary>
    ''' Moves the start date back to January 1st of the year it currently shows and the end date to
    ''' today, selects the transaction-date option, blanks the four combo filters and empties the
    ''' grid. It never calls Run, so the grid stays empty until something else refreshes it.
    ''' </summary>
    Public Sub ResetFilter()
        ' With Resume Next, any assignment that fails is skipped and the rest of the reset still
        ' runs.
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            ' Clearing the flag first makes the ValueChanged and CheckedChanged handlers skip Run
            ' while the dates and radio button are rewritten.
            AutoRefresh = False

            ' Reset filter settings.
            FromDate_Dtp.Text = "01/01/" & Year(FromDate_Dtp.Text)
            ToDate_Dtp.Text = Today
            TransDate_Rbn.Checked = True
            Customer_Cbx.Text = ""
            Status_Cbx.Text = ""
            Job_Cbx.Text = ""
            Salesperson_Cbx.Text = ""
            DG_Report.Rows.Clear()

            ' The flag is restored only in this branch, because this is the only branch that
            ' cleared it.
            AutoRefresh = True

        Else

            ' Reset filter settings.
            FromDate_Dtp.Text = "01/01/" & Year(FromDate_Dtp.Text)
            ToDate_Dtp.Text = Today
            TransDate_Rbn.Checked = True
            Customer_Cbx.Text = ""
            Status_Cbx.Text = ""
            Job_Cbx.Text = ""
            Salesperson_Cbx.Text = ""
            DG_Report.Rows.Clear()

        End If

    End Sub

#End Region

#Region " Selecting Custom Filters "

    Private Sub DocDate_Rbn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        ' The report is rebuilt only when automatic refresh is on and the form has finished
        ' loading, so setting controls during load or reset does not query the data.
        If AutoRefresh And FormLoaded Then

            ' Update report.
            Run()

        End If

    End Sub

    Private Sub DueDate_Rbn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueDate_Rbn.CheckedChanged
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            ' Update report.
            Run()

        End If

    End Sub

    Private Sub TransDate_Rbn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransDate_Rbn.CheckedChanged
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            ' Update report.
            Run()

        End If

    End Sub

    Private Sub Job_Cbx_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next

        ' Enter rebuilds the report even when automatic refresh is off, which gives a manual way
        ' to apply typed text.
        If e.KeyCode = Keys.Enter Then

            ' Update report.
            Run()

        End If

    End Sub

    Private Sub Job_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            ' Update report.
            Run()

        End If

    End Sub

    Private Sub Salesperson_Cbx_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next

        If e.KeyCode = Keys.Enter Then

            ' Update report.
            Run()

        End If

    End Sub

    Private Sub Salesperson_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            ' Update report.
            Run()

        End If

    End Sub

    Private Sub FromDate_Dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromDate_Dtp.ValueChanged
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            ' Update report.
            Run()

        End If

    End Sub

    Private Sub ToDate_Dtp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToDate_Dtp.ValueChanged
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            ' Update report.
            Run()

        End If

    End Sub

    Private Sub WildCard_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub WildCard_Cbx_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        'Whatever selected in the wildcard Cbx
        'determines the operators to be used
        If WildCard_Cbx.Text = "Invoice ID" Or WildCard_Cbx.Text = "Order ID" Or WildCard_Cbx.Text = "Order No." Or WildCard_Cbx.Text = "Invoice No." Then

            WCOperator_Cbx.Items.Clear()
            WCOperator_Cbx.Items.Add("=")
            WCOperator_Cbx.Items.Add("Not =")

        ElseIf WildCard_Cbx.Text = "Customer" Or WildCard_Cbx.Text = "Status" Or WildCard_Cbx.Text = "Trans. Description" Then

            WCOperator_Cbx.Items.Clear()
            WCOperator_Cbx.Items.Add("Is")
            WCOperator_Cbx.Items.Add("Is not")
            WCOperator_Cbx.Items.Add("Contains")
            WCOperator_Cbx.Items.Add("Doesn't contain")


        ElseIf WildCard_Cbx.Text = "Total" Then

            WCOperator_Cbx.Items.Clear()
            WCOperator_Cbx.Items.Add("=")
            WCOperator_Cbx.Items.Add(">")
            WCOperator_Cbx.Items.Add("<")


        ElseIf WildCard_Cbx.Text = "" Then

            WCOperator_Cbx.Items.Clear()

        End If

        If AutoRefresh And FormLoaded Then

            ' The report is rebuilt only when field, operator and criteria are all filled in, so a
            ' half-built wildcard filter never triggers Run.
            If Not WildCard_Cbx.Text = "" And Not WCOperator_Cbx.Text = "" And Not WCCriteria_Txt.Text = "" Then

                'If the very first criteria selected all the filters
                Run()

            End If

        End If

    End Sub

    Private Sub WCCriteria_Txt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        On Error Resume Next

        ' Keystrokes are filtered only for the numeric fields Total, Order No. and Invoice No.;
        ' any other field accepts every key.
        If WildCard_Cbx.Text = "Total" Or WildCard_Cbx.Text = "Order No." Or WildCard_Cbx.Text = "Invoice No." Then

            'Numeric only
            If Char.IsDigit(e.KeyChar) = False Then

                If e.KeyChar = "." Then

                    'do not allow a . if one already exists
                    If InStr(WCCriteria_Txt.Text, ".", CompareMethod.Text) <> 0 Then

                        e.Handled = True

                    Else

                        e.Handled = False

                    End If

                ElseIf e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr Then

                    e.Handled = False

                ElseIf e.KeyChar = ChrW(Keys.Escape) Then

                    e.Handled = False

                Else

                    ' Setting Handled to True drops the character before it reaches the text box.
                    e.Handled = True

                End If

            Else

                If e.KeyChar = "0" Then

                    'do not allow a 0 if one already starts with one
                    If WCCriteria_Txt.Text.StartsWith("0") Then

                        e.Handled = True

                    End If

                Else

                    e.Handled = False

                End If

            End If

        End If

    End Sub

    Private Sub Status_Cbx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status_Cbx.Click

    End Sub

    Private Sub WCCriteria_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            If Not WildCard_Cbx.Text = "" And Not WCOperator_Cbx.Text = "" And Not WCCriteria_Txt.Text = "" Then

                'If the very first criteria selected all the filters
                Run()

            End If

        End If

    End Sub

    Private Sub Status_Cbx_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Status_Cbx.KeyDown
        On Error Resume Next

        ' Enter runs the report regardless of AutoRefresh.
        If e.KeyCode = Keys.Enter Then

            Run()

        End If

    End Sub

    Private Sub Job_Cbx_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Job_Cbx.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Enter Then

            Run()

        End If

    End Sub

    Private Sub Job_Cbx_SelectedIndexChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Job_Cbx.SelectedIndexChanged
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            Run()

        End If

    End Sub

    Private Sub Customer_Cbx_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Customer_Cbx.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Enter Then

            Run()

        End If

    End Sub

    Private Sub Customer_Cbx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Customer_Cbx.LostFocus
        On Error Resume Next

        ' Leaving the customer combo applies typed text without Enter, as long as automatic
        ' refresh is on.
        If AutoRefresh And FormLoaded Then

            Run()

        End If

    End Sub

    Private Sub Customer_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Customer_Cbx.SelectedIndexChanged
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            Run()

        End If

    End Sub

    Private Sub Salesperson_Cbx_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Salesperson_Cbx.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Enter Then

            Run()

        End If

    End Sub

    Private Sub Salesperson_Cbx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Salesperson_Cbx.LostFocus
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            Run()

        End If

    End Sub

    Private Sub Salesperson_Cbx_SelectedIndexChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Salesperson_Cbx.SelectedIndexChanged
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            Run()

        End If

    End Sub

    ''' <summary>
    ''' Uses the same operator mapping as above and adds Receipt ID to the equality-only group.
    ''' Choosing the blank field also clears the criteria text.
    ''' </summary>
    Private Sub WildCard_Cbx_SelectedIndexChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles WildCard_Cbx.SelectedIndexChanged
        On Error Resume Next

        'Whatever selected in the wildcard Cbx
        'determines the operators to be used
        If WildCard_Cbx.Text = "Invoice ID" Or WildCard_Cbx.Text = "Order ID" Or WildCard_Cbx.Text = "Order No." Or WildCard_Cbx.Text = "Invoice No." _
        Or WildCard_Cbx.Text = "Receipt ID" Or WildCard_Cbx.Text = "Receipt ID" Then

            WCOperator_Cbx.Items.Clear()
            WCOperator_Cbx.Items.Add("=")
            WCOperator_Cbx.Items.Add("Not =")

        ElseIf WildCard_Cbx.Text = "Customer" Or WildCard_Cbx.Text = "Status" Or WildCard_Cbx.Text = "Trans. Description" Then

            WCOperator_Cbx.Items.Clear()
            WCOperator_Cbx.Items.Add("Is")
            WCOperator_Cbx.Items.Add("Is not")
            WCOperator_Cbx.Items.Add("Contains")
            WCOperator_Cbx.Items.Add("Doesn't contain")

        ElseIf WildCard_Cbx.Text = "Total" Then

            WCOperator_Cbx.Items.Clear()
            WCOperator_Cbx.Items.Add("=")
            WCOperator_Cbx.Items.Add(">")
            WCOperator_Cbx.Items.Add("<")

        ElseIf WildCard_Cbx.Text = "" Then

            WCOperator_Cbx.Items.Clear()
            ' When the criteria is cleared here, the criteria TextChanged handler finds the field
            ' blank and skips Run, so at most this handler's own Run executes.
            WCCriteria_Txt.Text = ""

        End If

        ' Unlike the operator and criteria handlers, this one calls Run as soon as the field
        ' changes, without waiting for an operator or criteria.
        If AutoRefresh And FormLoaded Then

            ' If the very first criteria selected all the filters
            Run()

        End If

    End Sub

    Private Sub WCOperator_Cbx_SelectedIndexChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles WCOperator_Cbx.SelectedIndexChanged
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            If Not WildCard_Cbx.Text = "" And Not WCOperator_Cbx.Text = "" And Not WCCriteria_Txt.Text = "" Then

                'If the very first criteria selected all the filters
                Run()

            End If

        End If

    End Sub

    Private Sub WCCriteria_Txt_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles WCCriteria_Txt.KeyPress
        On Error Resume Next

        ' The numeric keystroke rules apply only to Total, Order No. and Invoice No.; Receipt ID
        ' accepts any character.
        If WildCard_Cbx.Text = "Total" Or WildCard_Cbx.Text = "Order No." Or WildCard_Cbx.Text = "Invoice No." Then

            'Numeric only
            If Char.IsDigit(e.KeyChar) = False Then

                If e.KeyChar = "." Then

                    'do not allow a . if one already exists
                    If InStr(WCCriteria_Txt.Text, ".", CompareMethod.Text) <> 0 Then

                        e.Handled = True

                    Else

                        e.Handled = False

                    End If

                ElseIf e.KeyChar = ControlChars.Back Or e.KeyChar = ControlChars.Cr Then

                    e.Handled = False

                ElseIf e.KeyChar = ChrW(Keys.Escape) Then

                    e.Handled = False

                Else

                    e.Handled = True

                End If

            Else

                If e.KeyChar = "0" Then

                    'do not allow a 0 if one already starts with one
                    If WCCriteria_Txt.Text.StartsWith("0") Then e.Handled = True

                Else

                    e.Handled = False

                End If

            End If

        End If

    End Sub

    Private Sub WCCriteria_Txt_TextChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles WCCriteria_Txt.TextChanged
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            ' Only field and operator are required here, so erasing the criteria text also
            ' triggers Run.
            If Not WildCard_Cbx.Text = "" And Not WCOperator_Cbx.Text = "" Then

                'If the very first criteria selected all the filters
                Run()

            End If

        End If

    End Sub

    Private Sub OrderBy_Cbx_SelectedIndexChanged1(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            Run()

        End If

    End Sub

    Private Sub Refresh_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A manual run ignores AutoRefresh. If the run produces zero rows, the user is told
        ' through the main form's status label and a beep.
        On Error Resume Next

        ' Manually run the filter.
        Run()

        If DG_Report.RowCount = 0 Then

            NewInfo = "No records were found! Please check your selections and try again."
            ' The message is written to the main form's status bar rather than shown in a dialog,
            ' and InfoTimer is then enabled.
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            Main_Frm.InfoTimer.Enabled = True
            Console.Beep()

        End If

    End Sub

#End Region

    Private Sub Reset_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Reset()

    End Sub

    ''' <summary>
    ''' Restores every filter to its default, including the wildcard field, its operator list and
    ''' criteria, and the sort caption "Trans Date". It then calls Run once, in both branches, so
    ''' the grid is reloaded with the default filter even when automatic refresh is off.
    ''' </summary>
    Public Sub Reset()

        On Error Resume Next

        If AutoRefresh And FormLoaded Then

            ' With the flag off, the control-change handlers do nothing while the controls are
            ' rewritten, so the single Run below is the only rebuild.
            AutoRefresh = False

            ' Reset filter settings.
            FromDate_Dtp.Text = FromDate
            ToDate_Dtp.Text = Today
            TransDate_Rbn.Checked = True
            Customer_Cbx.Text = ""
            Status_Cbx.Text = ""
            Job_Cbx.Text = ""
            Salesperson_Cbx.Text = ""
            WildCard_Cbx.Text = ""
            WCOperator_Cbx.Items.Clear()
            WCCriteria_Txt.Text = ""
            Sort_Btm.Text = "Trans Date"
            DG_Report.Rows.Clear()

            Run()

            ' Automatic refresh is turned back on only after Run has finished with the default
            ' settings.
            AutoRefresh = True

        Else

            ' Reset filter settings.
            FromDate_Dtp.Text = FromDate
            ToDate_Dtp.Text = Today
            TransDate_Rbn.Checked = True
            Customer_Cbx.Text = ""
            Status_Cbx.Text = ""
            Job_Cbx.Text = ""
            Salesperson_Cbx.Text = ""
            WildCard_Cbx.Text = ""
            WCOperator_Cbx.Items.Clear()
            WCCriteria_Txt.Text = ""
            DG_Report.Rows.Clear()
            Sort_Btm.Text = "Trans Date"
            Run()

        End If

    End Sub

    ''' <summary>
    ''' Builds the same export as the handler further down, but without checking first whether Excel
    ''' is available.
    ''' </summary>
    Private Sub ExportToExcel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim j As Integer
        Dim k As Integer = 0
        Dim m As Integer = 0
        Dim p As Integer = 0

        On Error GoTo Err_Handler

        ' The workbook is made visible before any cell is written, so the user watches it fill.
        ExcelApplication.Visible = True
        ExcelWorkbook = ExcelApplication.Workbooks.Add
        Dim xl As Worksheet = ExcelWorkbook.ActiveSheet
  
        'Set the Headers
        For j = 0 To DG_Report.Columns.Count - 1
   
            If DG_Report.Columns(k).Visible = True Then

                p = p + 1
                xl.Cells(1, p).Value = DG_Report.Columns(k).HeaderText
                xl.Cells(1, p).font.bold = True

            End If

            k = k + 1

        Next j

        'rows selected
        xl.Rows(2).select()
        p = 0

        'Add data
        For i = 0 To DG_Report.Rows.Count - 1

            'reset column count
            k = 0
            p = 0

            'runs cols for each row
            For j = 0 To DG_Report.Columns.Count - 1

                If DG_Report.Columns(k).Visible = True Then

                    p = p + 1

                    If DG_Report(k, i).Value Is Nothing Then

                        xl.Cells(i + 2, p).value = ""

                    Else

                        xl.Cells(i + 2, p).value = DG_Report(k, i).Value

                    End If

                End If

                k = k + 1

            Next j

        Next i

        'Add Autofitting
        For l As Integer = 0 To DG_Report.Columns.Count - 1

            If DG_Report.Columns(l).Visible = True Then

                m = m + 1
                xl.Columns(m).AutoFit()

            End If

        Next

        ExcelApplication.Visible = True
        ExcelApplication.UserControl = True
        Exit Sub

Err_Handler:

        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)

    End Sub

    Private Sub Reset_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_Btm.Click

        Reset()

    End Sub

    ''' <summary>
    ''' Toggles automatic refresh and keeps the button's checked state and tooltip in step with the
    ''' flag. If the form is not yet marked loaded, a click always switches refresh on. Switching it
    ''' on does not call Run, so the grid stays as it is until the next filter change.
    ''' </summary>
    Private Sub AutoRefresh_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoRefresh_Btm.Click
        On Error Resume Next

        If AutoRefresh And FormLoaded Then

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
    ''' Copies the report grid into the first sheet of a new workbook. k walks every grid column,
    ''' while p counts only the visible ones, so Excel columns stay contiguous. For example, with
    ''' grid columns 0 visible, 1 hidden and 2 visible, headers go to Excel columns 1 and 2 from
    ''' grid columns 0 and 2. Any error jumps to the handler at the end and leaves the partly filled
    ''' workbook open.
    ''' </summary>
    Private Sub ExportToExcel_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.Click
        Dim j As Integer
        Dim k As Integer = 0
        Dim m As Integer = 0
        Dim p As Integer = 0

        On Error GoTo Err_Handler

        If GetTypeFromProgID("Excel.Application") Is DBNull.Value Then

            MsgBox("Export can not be completed. Microsoft Excel is not installed on this computer!", MsgBoxStyle.Critical, Me.Text)

            Exit Sub

        End If

        ExcelApplication.Visible = True
        ' A new workbook is added on every export, so earlier exports stay open as separate
        ' workbooks.
        ExcelWorkbook = ExcelApplication.Workbooks.Add
        ' The active sheet of the new workbook receives both headers and data.
        Dim xl As Worksheet = ExcelWorkbook.ActiveSheet

        'Set the Headers
        For j = 0 To DG_Report.Columns.Count - 1

            If DG_Report.Columns(k).Visible = True Then

                p = p + 1

                ' Row 1 holds the headers of the visible columns, in bold.
                xl.Cells(1, p).Value = DG_Report.Columns(k).HeaderText

                xl.Cells(1, p).font.bold = True

            End If

            k = k + 1

        Next j

        'rows selected
        xl.Rows(2).select()

        p = 0

        'Add data
        For i = 0 To DG_Report.Rows.Count - 1

            'reset column count
            k = 0

            ' p restarts for each row so that cell numbering matches the header row.
            p = 0

            'runs cols for each row
            For j = 0 To DG_Report.Columns.Count - 1

                If DG_Report.Columns(k).Visible = True Then

                    p = p + 1

                    ' An empty grid cell is written as an empty string rather than as the Nothing
                    ' value.
                    If DG_Report(k, i).Value Is Nothing Then

                        xl.Cells(i + 2, p).value = ""

                    Else

                        ' Grid row i goes to Excel row i + 2, because Excel rows are 1-based and
                        ' row 1 is taken by the headers.
                        xl.Cells(i + 2, p).value = DG_Report(k, i).Value

                    End If

                End If

                k = k + 1

            Next j

        Next i

        'Add Autofitting
        For l As Integer = 0 To DG_Report.Columns.Count - 1

            ' m counts visible columns the same way p did, so AutoFit reaches exactly the Excel
            ' columns that were filled.
            If DG_Report.Columns(l).Visible = True Then

                m = m + 1
                xl.Columns(m).AutoFit()

            End If

        Next

        ExcelApplication.Visible = True

        ' UserControl hands the Excel instance to the user, so it stays open after the program's
        ' references to it are released.
        ExcelApplication.UserControl = True

        ' Exiting here keeps the successful path from falling through into the error message.
        Exit Sub

Err_Handler:

200:

        ' Every failure, at any step, ends in this generic message.
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)

    End Sub

    ''' <summary>
    ''' The Run button's wired handler behaves the same as the manual run above, including the
    ''' zero-row notice.
    ''' </summary>
    Private Sub Refresh_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Run_Btm.Click
        On Error Resume Next

        ' Manually run the filter.
        Run()

        ' RowCount is read after Run returns, so the notice reflects the grid Run has just
        ' produced.
        If DG_Report.RowCount = 0 Then

            NewInfo = "No records were found! Please check your selections and try again."
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            Main_Frm.InfoTimer.Enabled = True
            Console.Beep()

        End If

    End Sub

End Class
