' Loads, creates, edits and steps through journal entries on the form, reading an Access database
' through ADODB. FindEntry reads one Transactions header and its GL lines, and looks up each
' account name in COA to fill the DG_Entry grid. TransNavigation reads every transaction number
' for the current fiscal year and type and sets FirstTrans, LastTrans, NextTrans, PreviousTrans
' and CurrTrans. The four navigation buttons each call TransNavigation before they pass one of
' those values to FindEntry. CreateNew and Edit set EditMode and unlock the controls for input,
' and the focus handlers highlight the label of the active search field.
Imports ADODB

Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the database for the transaction chosen by the FiscalYear, TransType and
    ''' TransNo fields, and leaves the form in view mode. On an error it jumps to L1, which closes
    ''' whatever is still open.
    ''' </summary>
    Public Sub FindEntry()

        On Error GoTo L1

        ' Loading an entry always leaves edit mode, whether or not the entry is found.
        EditMode = False

        'validate fiscal year
        If FiscalYear_Cbx.Text = "" Then
            MsgBox("Please select a Fiscal Year!", , Me.Text)
            Exit Sub
        End If

        ' build ID by year and number
        TransID = FiscalYear & "-" & TransType & "-" & CStr(TransNo)

        Dim Conn1 As New Connection
        Dim Conn2 As New Connection
        Dim rs_Entry As New Recordset
        Dim rs_GL As New Recordset
        ' The key compared is TransID, built just above as year, type and number joined by dashes.
        ' Each value has its single quotes doubled so it stays inside its SQL string literal.
        Dim qry_Entry As String = "select * from Transactions where Transactions.Trans_ID ='" & Replace(TransID, "'", "''") & "' and Transactions.Type='" & Replace(TransType, "'", "''") & "'"

        'open connection Entry
        Conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
        Conn1.Open()
        ' A static cursor gives an accurate RecordCount, which the found/not-found test and the GL
        ' loop below rely on.
        rs_Entry.Open(qry_Entry, Conn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' get and read data if available
        If rs_Entry.RecordCount > 0 Then
            ' The grid is cleared before it is filled, so the row index i used with Rows.Add below
            ' matches the new rows from 0 upward.
            TransID_Txt.Text = ""
            TransDesc_Txt.Text = ""
            DG_Entry.Rows.Clear()
            'enable buttons        
            Delete_Btm.Enabled = True
            Edit_Btm.Enabled = True
            Copy_Btm.Enabled = True
            Reverse_Btm.Enabled = True

            rs_Entry.MoveFirst()

            TransDate_Dtp.Value = rs_Entry("Trans_Date").Value
            TransID_Txt.Text = rs_Entry("Trans_ID").Value
            FiscalYear_Cbx.Text = rs_Entry("Fiscal_Year").Value
            TransDesc_Txt.Text = rs_Entry("Trans_Desc").Value
            TransNo_Txt.Text = rs_Entry("Trans_No").Value

            ' Optional columns that are DBNull show as blank labels, because a null value cannot
            ' be assigned to Text.
            If IsDBNull(rs_Entry("Origin").Value) = False Then
                Origin_Lbl.Text = rs_Entry("Origin").Value
            Else
                Origin_Lbl.Text = ""
            End If

            DateCreated_Lbl.Text = rs_Entry("Date_Created").Value
            If IsDBNull(rs_Entry("Created_By").Value) = False Then
                CreatedBy_Lbl.Text = rs_Entry("Created_By").Value
            Else
                CreatedBy_Lbl.Text = ""
            End If

            If IsDBNull(rs_Entry("Last_Updated").Value) = False Then
                LastUpdated_Lbl.Text = rs_Entry("Last_Updated").Value
            Else
                LastUpdated_Lbl.Text = ""
            End If

        Else
            ' When no header matches, the user gets a beep and a status-bar message, and the
            ' InfoTimer is switched on for that message.
            NewInfo = "Please enter a valid Transaction number!"
            Console.Beep()
            'show timer text
            Main_Frm.InfoTimer.Enabled = True
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            rs_Entry.Close()
            Conn1.Close()
            ' Jumping to 100 skips the GL load and Calculate, but the grid is still deselected and
            ' the number box still gets focus for another try.
            Reset()
            GoTo 100

        End If

        ' close the connection
        rs_Entry.Close()
        Conn1.Close()

        ' The GL key is rebuilt from TransNo_Txt.Text, which now holds the number read from the
        ' header. Sorting by Line_Position keeps the grid rows in their stored order.
        Dim qry_GL As String = "select * from GL where GL.Trans_ID ='" & _
                                Replace(FiscalYear & "-" & TransType & "-" & TransNo_Txt.Text, "'", "''") & "' and GL.Trans_type='" & Replace(TransType, "'", "''") & "' order by GL.Line_Position"

        'open connection
        Conn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
        Conn2.Open()
        rs_GL.Open(qry_GL, Conn2, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' get and read data if available
        If rs_GL.RecordCount > 0 Then

            rs_GL.MoveFirst()

            Dim i As Integer
            ' One pass per GL row, so the grid gets exactly RecordCount rows.
            For i = 0 To rs_GL.RecordCount - 1

                qry_Entry = "select * from COA where COA.Acc_ID ='" & Replace(rs_GL("Acc_ID").Value & "", "'", "''") & "'"

                'open connection Entry
                Conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
                ' Conn1 and rs_Entry were closed above and are reopened here for each line, so
                ' every account lookup is a separate open and close.
                Conn1.Open()
                rs_Entry.Open(qry_Entry, Conn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                ' If no COA row has this Acc_ID, reading its Account field raises an error.
                ' Control then goes to L1 and the grid is left partly filled.
                rs_Entry.MoveFirst()

                'create new row
                DG_Entry.Rows.Add()
                ' The grid columns are 0 account name, 1 account ID, 2 Dr/Cr, 3 amount and 4 line
                ' description. Edit and txtEdit_KeyDown depend on this order.
                DG_Entry.Rows(i).Cells(0).Value = rs_Entry("Account").Value
                DG_Entry.Rows(i).Cells(1).Value = rs_GL("Acc_ID").Value

                ' construct the DrCR column value
                If rs_GL("Debit").Value <> 0 Then
                    DG_Entry.Rows(i).Cells(2).Value = "Dr"
                    DG_Entry.Rows(i).Cells(3).Value = rs_GL("Debit").Value
                Else
                    DG_Entry.Rows(i).Cells(2).Value = "Cr"
                    DG_Entry.Rows(i).Cells(3).Value = rs_GL("Credit").Value
                End If


                DG_Entry.Rows(i).Cells(4).Value = rs_GL("Line_Desc").Value

                ' close the connection
                rs_Entry.Close()
                Conn1.Close()

                rs_GL.MoveNext()

            Next i

        End If

        ' close the connection
        rs_GL.Close()
        Conn2.Close()

        ' Totals are recalculated only after every line has been added to the grid.
        Calculate()

100:
        ' ensure no row selected
        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.CurrentCell.Selected = False
            DG_Entry.CurrentCell = Nothing
        End If

        TransNo_Txt.Focus()
        TransNo_Txt.SelectAll()

        Exit Sub

L1:
        ' Each object is closed only if it is still open, because the error can happen at any step
        ' between the opens.
        If rs_Entry IsNot Nothing AndAlso rs_Entry.State <> ObjectStateEnum.adStateClosed Then rs_Entry.Close()
        If rs_GL IsNot Nothing AndAlso rs_GL.State <> ObjectStateEnum.adStateClosed Then rs_GL.Close()
        If Conn1 IsNot Nothing AndAlso Conn1.State <> ObjectStateEnum.adStateClosed Then Conn1.Close()
        If Conn2 IsNot Nothing AndAlso Conn2.State <> ObjectStateEnum.adStateClosed Then Conn2.Close()
        GlobalSubs.DBCheckCommunicated()
        ' If the database is unreachable, the form is disposed and no message is shown. Otherwise
        ' the user sees a generic error.
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)

    End Sub

    ''' <summary>
    ''' Clears the form and unlocks it for a new entry. It stops early if the database is
    ''' unreachable or the fiscal-year setup is incomplete.
    ''' </summary>
    Public Sub CreateNew()

        ' With Resume Next, any failing statement is skipped and the setup continues with the next
        ' line.
        On Error Resume Next

        ' The database is checked first, so a lost connection disposes the form before anything is
        ' changed.
        GlobalSubs.DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If

        ' check if there is fiscal years initital setup
        If InitialSettings.FYSet = False Then

            ' Every answer ends with Exit Sub, so no entry can start until FYSet is true. Yes also
            ' opens the setup screens.
            If MsgBox("Fiscal Years settings need to be completed first before posting any entries!" + vbCrLf _
                      + vbCrLf + "The setup will take just few seconds. Would you like to start it now?", _
                      MsgBoxStyle.YesNoCancel, Me.Text) = MsgBoxResult.Yes Then

                ' The clicks run in order: the main form opens the control form, then initial
                ' setup, fiscal year and FY settings are opened one after another.
                Main_Frm.Control_Btm.PerformClick()
                Control_Frm.Focus()
                Control_Frm.Activate()

                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.FiscalYear_Btm.PerformClick()
                Control_Frm.FYSettings_Btm.PerformClick()

            End If
            Exit Sub

        End If

        ' EditMode is set before the controls change, so handlers that run during the changes
        ' already see edit mode.
        EditMode = True

        ' A new entry is marked with origin "New", while Edit keeps the origin of the loaded
        ' entry.
        Origin = "New"

        ' Search and navigation are disabled so the entry being typed cannot be replaced by a
        ' lookup until it is saved or cancelled.
        FiscalYear_Cbx.SelectedItem = Nothing
        FiscalYear_Cbx.Enabled = False
        TransNo_Txt.Enabled = False
        DG_Entry.ReadOnly = False
        TransDate_Dtp.Enabled = True
        TransDesc_Txt.ReadOnly = False
        FindTrans_Btm.Enabled = False
        New_Btm.Enabled = False
        TransNavigation_Pnl.Enabled = False
        FindTrans_Btm.Enabled = False
        Cancel_Btm.Enabled = True
        DeleteRow_Btm.Enabled = False
        Edit_Btm.Enabled = False
        Copy_Btm.Enabled = False
        Reverse_Btm.Enabled = False
        GridCtr_Pnl.Enabled = True

        ' enable text box properties show it editable        
        TransNo_Txt.BackColor = Color.WhiteSmoke
        TransDesc_Txt.BackColor = Color.White

        ' set focus
        TransDate_Dtp.Focus()

        ' enable dataGridview - add it editing properties
        ' set header proerties        
        Account.HeaderCell.Style.BackColor = System.Drawing.Color.CadetBlue
        Account.HeaderCell.Style.ForeColor = System.Drawing.Color.White
        AccID.HeaderCell.Style.BackColor = System.Drawing.Color.CadetBlue
        AccID.HeaderCell.Style.ForeColor = System.Drawing.Color.White
        DrCR.HeaderCell.Style.BackColor = System.Drawing.Color.CadetBlue
        DrCR.HeaderCell.Style.ForeColor = System.Drawing.Color.White
        Amount.HeaderCell.Style.BackColor = System.Drawing.Color.CadetBlue
        Amount.HeaderCell.Style.ForeColor = System.Drawing.Color.White
        Desc.HeaderCell.Style.BackColor = System.Drawing.Color.CadetBlue
        Desc.HeaderCell.Style.ForeColor = System.Drawing.Color.White

        ' set grid properties
        DG_Entry.GridColor = Color.DodgerBlue
        ' cells row and backgrounds
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        ' New entries may add grid rows, while Edit turns this off so only existing lines can
        ' change.
        DG_Entry.AllowUserToAddRows = True

        ' diactivate and activate button controls

        GridCtr_Pnl.BackColor = Color.LightGray

        Dim GridButtons As Object
        ' The loop variable is late-bound, so each control in GridCtr_Pnl must expose
        ' FlatAppearance. If one does not, Resume Next skips it.
        For Each GridButtons In GridCtr_Pnl.Controls
            GridButtons.FlatAppearance.BorderColor = Color.SkyBlue
        Next

        ' set header FONT properties
        Dim mFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Account.HeaderCell.Style.Font = mFont
        AccID.HeaderCell.Style.Font = mFont
        DrCR.HeaderCell.Style.Font = mFont
        Amount.HeaderCell.Style.Font = mFont
        Desc.HeaderCell.Style.Font = mFont

        ' clearing text box control
        TransID_Txt.Text = ""
        TransDesc_Txt.Text = ""

        ' clearing dataGridview datasource
        DG_Entry.Rows.Clear()

        'initialize master/date controls   
        TransNo_Txt.Text = ""
        TransDate_Dtp.Value = Today
        Origin_Lbl.Text = ""
        DateCreated_Lbl.Text = ""
        CreatedBy_Lbl.Text = ""
        LastUpdated_Lbl.Text = ""

        ' initialize the tottals to zero
        Calculate()

        ' Only the status text is changed here, and the InfoTimer is not switched on as it is in
        ' the FindEntry not-found path.
        NewInfo = "Please click on the Validate button after you are done entering all details"

        ' change text
        Main_Frm.ToolStripStatusLabel.Text = NewInfo

    End Sub

    ''' <summary>
    ''' Unlocks the loaded entry for change, keeping the account columns fixed. It records the
    ''' period and line amounts as they were before editing.
    ''' </summary>
    Public Sub Edit()

        On Error Resume Next

        ' A blank origin label leaves Origin at its earlier value.
        If Origin_Lbl.Text <> "" Then
            Origin = Origin_Lbl.Text
        End If

        ' OldPeriod is taken from the date as loaded, before the date picker is enabled, so it
        ' reflects the entry's period before the edit.
        EditMode = True

        ' get old period
        OldPeriod = PeriodCol(FYMthsNoToIndex(TransDate_Dtp.Value.Month))

        ' enable buttons        
        TransNo_Txt.Enabled = False
        TransDate_Dtp.Enabled = True
        FiscalYear_Cbx.Enabled = False
        TransNavigation_Pnl.Enabled = False
        FindTrans_Btm.Enabled = False
        TransDesc_Txt.ReadOnly = False
        TransDesc_Txt.Focus()

        New_Btm.Enabled = False
        Validate_Btm.Enabled = True
        Save_Btm.Enabled = True
        Cancel_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Copy_Btm.Enabled = False
        Reverse_Btm.Enabled = False

        ' enable text box properties show it editable        
        TransNo_Txt.BackColor = Color.WhiteSmoke
        TransDesc_Txt.BackColor = Color.White

        ' enable dataGridview - add it editing properties
        DG_Entry.AllowUserToAddRows = False
        ' Only the existing lines can be edited. Amount and description stay editable, while the
        ' account and Dr/Cr columns are locked below.
        DG_Entry.ReadOnly = False

        ' set grid properties
        DG_Entry.GridColor = Color.DodgerBlue
        ' cells row and backgrounds
        DG_Entry.BackgroundColor = Color.White
        DG_Entry.DefaultCellStyle.BackColor = Color.White
        DG_Entry.RowTemplate.DefaultCellStyle.BackColor = Color.White
        AccID.ReadOnly = True
        Account.ReadOnly = True
        DrCR.ReadOnly = True

        ' diactivate and activate button controls
        GridCtr_Pnl.Enabled = False

        ' LineAmount is emptied first so that it holds only this grid's amounts, keyed by row
        ' index.
        LineAmount.Clear()

        ' update grid base on debit/credit
        Dim i As Integer
        Dim j As Integer

        ' Columns 0 to 2 get the grey of locked cells and the rest get white. Each row's column 3
        ' amount is stored under its row index.
        For i = 0 To DG_Entry.RowCount - 1
            ' Far Left column.
            For j = 0 To DG_Entry.Columns.Count - 1
                If Not j = 0 And Not j = 1 And Not j = 2 Then
                    DG_Entry.Item(j, i).Style.BackColor = Color.White
                Else
                    DG_Entry.Item(j, i).Style.BackColor = Color.WhiteSmoke
                End If
            Next
            ' collect line values
            LineAmount.Add(i, DG_Entry.Item(3, i).Value)

        Next

        ' set header FONT properties
        Dim mFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim aColumn As Object
        ' The late-bound loop styles every column header the same way, including columns not named
        ' in CreateNew.
        For Each aColumn In DG_Entry.Columns
            aColumn.headercell.style.backcolor = Color.CadetBlue
            aColumn.HeaderCell.Style.Font = mFont
            aColumn.HeaderCell.style.forecolor = Color.White
        Next

        If DG_Entry.CurrentCell IsNot Nothing Then
            DG_Entry.ClearSelection()
        End If

        ' set focus
        TransDate_Dtp.Focus()

    End Sub

#Region "Controls Events - Entry master/date and btn Controls"

    ''' <summary>
    ''' Highlights the number label while its box has focus. LostFocus below restores the plain
    ''' look.
    ''' </summary>
    Private Sub TransNo_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransNo_Txt.GotFocus

        On Error Resume Next

        ' change the look
        Dim mFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        TransNo_Lbl.Font = mFont
        TransNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        TransNo_Lbl.ForeColor = Color.White

    End Sub

    ''' <summary>
    ''' Enter loads the typed number, an empty box is ignored, and F2 opens the find dialog through
    ''' its button.
    ''' </summary>
    Private Sub TransNo_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TransNo_Txt.KeyDown

        On Error Resume Next

        If e.KeyCode = Keys.Enter Then
            If TransNo_Txt.Text <> "" Then
                ' Val reads the leading digits, so "12" gives 12. KeyPress lets only digits and a
                ' few control keys into the box.
                TransNo = Val(TransNo_Txt.Text)
                FindEntry()
            End If
        End If

        If e.KeyCode = Keys.F2 Then
            FindTrans_Btm.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Accepts digits, Backspace, Enter and Escape, and blocks every other character.
    ''' </summary>
    Private Sub TransNo_Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TransNo_Txt.KeyPress

        On Error Resume Next

        If Char.IsDigit(e.KeyChar) = False Then

            ' Keys.Back, Keys.Enter and Keys.Escape have the same numeric values as the backspace,
            ' carriage-return and escape characters, so they can be compared with AscW.
            If AscW(e.KeyChar) = Keys.Back Or AscW(e.KeyChar) = Keys.Enter Then
                e.Handled = False
            ElseIf AscW(e.KeyChar) = Keys.Escape Then
                e.Handled = False
            Else
                e.Handled = True
            End If

        Else
            ' A zero is blocked only when the text already starts with zero. Typing 0 into "0" is
            ' blocked, while typing 0 into "" or "5" is allowed.
            If e.KeyChar = "0" Then
                If TransNo_Txt.Text.StartsWith("0") Then
                    e.Handled = True
                End If
            Else
                e.Handled = False
            End If
        End If

    End Sub

    Private Sub TransNo_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransNo_Txt.LostFocus

        On Error Resume Next

        ' change the look
        Dim mFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        TransNo_Lbl.Font = mFont
        TransNo_Lbl.BackColor = Color.Transparent
        TransNo_Lbl.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Opens the account list when Enter is pressed in the account name or account ID column.
    ''' </summary>
    Private Sub txtEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEdit.KeyDown

        On Error Resume Next

        ' If there is no current cell, the error is skipped by Resume Next and nothing happens.
        If DG_Entry.CurrentCell.ColumnIndex = 0 Or DG_Entry.CurrentCell.ColumnIndex = 1 Then

            If e.KeyCode = Keys.Enter Then
                ' show Accounts list
                AccountList_Frm.FromForm = Me.Name
                ' FromForm tells the account list which form opened it, and the list is shown as a
                ' modal dialog.
                AccountList_Frm.ShowDialog()
            End If
        End If

    End Sub

    Private Sub ViewTrans_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindEntry()
    End Sub

    ''' <summary>
    ''' Refreshes the navigation values first, so the button acts on the current year, type and
    ''' typed number.
    ''' </summary>
    Private Sub TransFirst_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransFirst_Btm.Click
        On Error Resume Next
        TransNavigation()
        ' if not empty load it
        If FirstTrans <> Nothing Then
            TransNo_Txt.Text = FirstTrans
            TransNo = CInt(TransNo_Txt.Text)
            FindEntry()
        Else
            'assign text to messager
            NewInfo = "No Transactions found!"

            'show timer text
            Main_Frm.InfoTimer.Enabled = True

            'change text
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Works like the First button but moves to NextTrans. On the last entry, NextTrans equals
    ''' LastTrans, so the same entry reloads.
    ''' </summary>
    Private Sub TransNext_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNext_Btm.Click
        On Error Resume Next
        TransNavigation()
        ' if not empty load it
        If NextTrans <> Nothing Then
            TransNo_Txt.Text = NextTrans
            TransNo = CInt(TransNo_Txt.Text)
            FindEntry()
        Else
            'assign text to messager
            NewInfo = "No Transactions found!"

            'show timer text
            Main_Frm.InfoTimer.Enabled = True

            'change text
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Works like the First button but moves to LastTrans.
    ''' </summary>
    Private Sub TransLast_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransLast_Btm.Click
        On Error Resume Next
        TransNavigation()
        ' if not empty load it
        If LastTrans <> Nothing Then
            TransNo_Txt.Text = LastTrans
            TransNo = CInt(TransNo_Txt.Text)

            FindEntry()
        Else
            'assign text to messager
            NewInfo = "No Transactions found!"

            'show timer text
            Main_Frm.InfoTimer.Enabled = True

            'change text
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Works like the First button but moves to PreviousTrans. On the first entry, PreviousTrans
    ''' equals FirstTrans.
    ''' </summary>
    Private Sub TransPrevious_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransPrevious_Btm.Click
        On Error Resume Next
        TransNavigation()
        ' if not empty load it
        If PreviousTrans <> Nothing Then
            TransNo_Txt.Text = PreviousTrans
            TransNo = CInt(TransNo_Txt.Text)
            FindEntry()
        Else
            'assign text to messager
            NewInfo = "No Transactions found!"

            'show timer text
            Main_Frm.InfoTimer.Enabled = True

            'change text
            Main_Frm.ToolStripStatusLabel.Text = NewInfo

            TransNo_Txt.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Sets the First, Last, Current, Next and Previous transaction numbers from all transactions
    ''' of the current year and type, sorted by number. It uses the number typed in TransNo_Txt as
    ''' the current position.
    ''' </summary>
    Public Sub TransNavigation()


        On Error GoTo L1

        Dim Conn1 As New Connection
        Dim Conn2 As New Connection
        Dim rs_Entry As New Recordset
        Dim rs_GL As New Recordset
        ' The rows are sorted by Trans_No, so moving one row forward or back gives the next higher
        ' or lower number.
        Dim qry_Entry As String = "select * from Transactions where Transactions.Fiscal_Year='" & Replace(FiscalYear, "'", "''") & "' and Transactions.Type='" & Replace(TransType, "'", "''") & "' order by Transactions.Trans_No"

        'open connection
        Conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
        Conn1.Open()
        rs_Entry.Open(qry_Entry, Conn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' With no entries for this year and type, the First, Last, Next and Previous values are
        ' cleared.
        If rs_Entry.RecordCount > 0 Then
            ' get last in recordset set it to LastTrans variable
            rs_Entry.MoveLast()
            ' After MoveLast the cursor is on the highest number, and after MoveFirst it is on the
            ' lowest.
            LastTrans = rs_Entry("Trans_No").Value
            ' the first in the recordset
            rs_Entry.MoveFirst()
            FirstTrans = rs_Entry("Trans_No").Value

            'loop to find current, next and previous
            If TransNo_Txt.Text <> "" Then

                Dim i As Integer
                ' The first pass sets NextTrans. When the match is not the last row, it moves
                ' forward one row and leaves the loop.
                For i = 0 To rs_Entry.RecordCount - 1
                    If rs_Entry("Trans_No").Value = TransNo_Txt.Text Then
                        CurrTrans = rs_Entry("Trans_No").Value
                        ' get next
                        If i < rs_Entry.RecordCount - 1 Then
                            ' Example with numbers 3, 5 and 8 and "5" typed: the match is at i=1,
                            ' so NextTrans becomes 8.
                            rs_Entry.MoveNext()
                            NextTrans = rs_Entry("Trans_No").Value
                            Exit For
                        Else
                            ' On the last row there is no next row, so Next stays on the last
                            ' number.
                            NextTrans = LastTrans
                        End If
                        'get previous
                        If i > 1 Then
                            rs_Entry.MovePrevious()
                            rs_Entry.MovePrevious()
                            PreviousTrans = rs_Entry("Trans_No").Value
                        ElseIf i > 0 Then
                            rs_Entry.MovePrevious()
                            PreviousTrans = rs_Entry("Trans_No").Value
                        Else
                            PreviousTrans = FirstTrans
                        End If
                    End If
                    rs_Entry.MoveNext()
                Next
100:
                ' loop again to find previous
                rs_Entry.MoveFirst()
                ' The second pass starts again from the first row. Whenever the typed number is
                ' found, it sets PreviousTrans from the row before the match, replacing any value
                ' the first pass gave. With 3, 5 and 8 and "8" typed, the result is 5. If the
                ' number is not found, Next and Previous keep their earlier values.
                For i = 0 To rs_Entry.RecordCount - 1
                    If rs_Entry("Trans_No").Value = TransNo_Txt.Text Then
                        CurrTrans = rs_Entry("Trans_No").Value
                        If i > 0 Then
                            rs_Entry.MovePrevious()
                            PreviousTrans = rs_Entry("Trans_No").Value
                            Exit For
                        Else
                            PreviousTrans = FirstTrans
                        End If
                    End If
                    rs_Entry.MoveNext()
                Next
            Else ' if control search control is empty
                ' With an empty box, Next goes to the first number and Previous wraps to the last.
                ' With 3, 5 and 8, Next is 3 and Previous is 8.
                CurrTrans = FirstTrans
                NextTrans = FirstTrans
                PreviousTrans = LastTrans
            End If
200:
        Else
            FirstTrans = Nothing
            LastTrans = Nothing
            NextTrans = Nothing
            PreviousTrans = Nothing
        End If

        rs_Entry.Close()
        Conn1.Close()
        Exit Sub

' The handler closes the recordset and connection only if they are still open. If the database is
' lost, the form is disposed; otherwise the user sees a generic message.
L1:
        If rs_Entry IsNot Nothing AndAlso rs_Entry.State <> ObjectStateEnum.adStateClosed Then rs_Entry.Close()
        If Conn1 IsNot Nothing AndAlso Conn1.State <> ObjectStateEnum.adStateClosed Then Conn1.Close()
        GlobalSubs.DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
            Exit Sub
        End If
        MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)

    End Sub

#End Region

#Region "Navigation Controls event"

    ''' <summary>
    ''' Highlights the fiscal-year label while the combo box has focus. LostFocus below restores the
    ''' plain look.
    ''' </summary>
    Private Sub FiscalYear_Cbx_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.GotFocus

        On Error Resume Next

        ' change the look
        Dim rFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        FiscalYear_Lbl.Font = rFont
        FiscalYear_Lbl.BackColor = Color.FromArgb(242, 180, 9)
        FiscalYear_Lbl.ForeColor = Color.White

    End Sub

    Private Sub FiscalYear_Cbx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FiscalYear_Cbx.LostFocus

        On Error Resume Next

        ' change the look
        Dim mFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        FiscalYear_Lbl.Font = mFont
        FiscalYear_Lbl.BackColor = Color.Transparent
        FiscalYear_Lbl.ForeColor = Color.Black

    End Sub

#End Region

End Class
