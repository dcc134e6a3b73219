' Fills the customer, job and salesperson filter lists from the Jet database and turns
' document-number cells in the report grid into links that open the matching sales order, sales
' invoice or receipt form. Each list loader opens its own connection, runs one query and appends
' the rows after a blank first item. The job and salesperson queries choose the SO or SI table
' from Type_Cbx and are narrowed by the customer text. Grid mouse events switch the cursor over
' link cells, while click, double-click and Enter call JumpToDoc. JumpToDoc picks a table and form
' from Type_Cbx and the current cell's column, refuses to load while that form has an edit in
' progress, and otherwise hands the record's fiscal year and transaction number to the form's
' FindEntry. A change to the customer text reloads the job list and can rerun the report.
Partial Public Class InvoicingCollection_Frm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds Customer_Cbx from COA rows tagged 'Customer' whose Type is 'Account', in Index
    ''' order. Any exception is swallowed by the empty Catch, so a failed open leaves the list with
    ''' only the blank entry and skips the Close calls below.
    ''' </summary>
    Public Sub Populate_Customers()
        Try
            Dim conn As New ADODB.Connection
            Dim conn2 As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim rs2 As New ADODB.Recordset
            Dim strSQL As String
            Dim strAcc As String
            Dim strName As String
            Dim lngI As Integer


            ' The leading blank item lets the user clear the filter. Populate_Job and
            ' Populate_salesperson treat Customer_Cbx.Text = "" as no customer restriction.
            Customer_Cbx.Items.Clear()
            Customer_Cbx.Items.Add("")

            strSQL = "select * from COA where COA.Tag='Customer' and COA.Type='Account' Order by COA.Index"


            ' FolderPath and DBFileName are joined with no separator between them, so FolderPath
            ' has to carry its own trailing path separator for the Data Source to resolve.
            conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            conn.Open()

            ' A static cursor is used so RecordCount holds the real row count. The loop below
            ' depends on that count, because forward-only ADO cursors can report -1.
            rs.Open(strSQL, conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                ' Walks exactly RecordCount rows. With 3 customers, lngI runs 0 to 2 and MoveNext
                ' is called three times, which ends at EOF without reading it.
                For lngI = 0 To rs.RecordCount - 1
                    Customer_Cbx.Items.Add(rs.Fields("Account").Value)
                    rs.MoveNext()
                Next
            End If

            rs.Close()
            conn.Close()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds Job_Cbx with the distinct non-empty Job values from SO when Type_Cbx is "Orders",
    ''' and from SI otherwise. The values are restricted to the selected customer account when one
    ''' is given. Errors are swallowed, as in Populate_Customers.
    ''' </summary>
    Public Sub Populate_Job()
        Try
            Dim conn As New ADODB.Connection
            Dim conn2 As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim rs2 As New ADODB.Recordset
            Dim strSQL As String
            Dim strTblCode As String
            Dim lngI As Integer


            ' Only the exact text "Orders" selects SO. "Invoices", "Receipts" or any other text
            ' falls through to SI.
            If Type_Cbx.Text = "Orders" Then
                strTblCode = "SO"
            Else
                strTblCode = "SI"
            End If

            Job_Cbx.Items.Clear()
            Job_Cbx.Items.Add("")

            ' An empty customer text drops the CustomerAcc condition, so every customer's jobs are
            ' listed.
            If Customer_Cbx.Text <> "" Then
                ' Single quotes in the account are doubled so the literal stays intact. For
                ' example, O'Neil becomes 'O''Neil' in the WHERE clause. The Job <> '' condition
                ' keeps blank jobs out, so the blank entry is the only empty item.
                strSQL = "select distinct " & strTblCode & ".Job from " & strTblCode & " where " & strTblCode & ".CustomerAcc = '" & Replace(Customer_Cbx.Text, "'", "''") & "' and " & strTblCode & ".Job <> '' "
            Else
                strSQL = "select distinct " & strTblCode & ".Job from " & strTblCode & " where " & strTblCode & ".Job <> '' "
            End If



            conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            conn.Open()

            ' The same static-cursor and fixed-count loop as Populate_Customers applies here,
            ' reading the Job field of each row.
            rs.Open(strSQL, conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                For lngI = 0 To rs.RecordCount - 1
                    Job_Cbx.Items.Add(rs.Fields("Job").Value)
                    rs.MoveNext()
                Next
            End If

            rs.Close()
            conn.Close()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as Populate_Job but returns distinct non-empty Salesperson values. SO is
    ''' used for "Orders" and SI for everything else, with the optional CustomerAcc filter.
    ''' </summary>
    Public Sub Populate_salesperson()
        Try
            Dim conn As New ADODB.Connection
            Dim conn2 As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim rs2 As New ADODB.Recordset
            Dim strSQL As String
            Dim strTblCode As String
            Dim lngI As Integer


            If Type_Cbx.Text = "Orders" Then
                strTblCode = "SO"
            Else
                strTblCode = "SI"
            End If

            Salesperson_Cbx.Items.Clear()
            Salesperson_Cbx.Items.Add("")

            ' The customer text is quote-doubled in the same way as in Populate_Job before it is
            ' placed in the SQL literal.
            If Customer_Cbx.Text <> "" Then
                strSQL = "select distinct " & strTblCode & ".Salesperson from " & strTblCode & " where " & strTblCode & ".CustomerAcc = '" & Replace(Customer_Cbx.Text, "'", "''") & "' and " & strTblCode & ".Salesperson <> '' "
            Else
                strSQL = "select distinct " & strTblCode & ".Salesperson from " & strTblCode & " where " & strTblCode & ".Salesperson <> '' "
            End If



            conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            conn.Open()

            ' Rows go into Salesperson_Cbx in whatever order the DISTINCT query returns them,
            ' because no ORDER BY is applied.
            rs.Open(strSQL, conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.RecordCount > 0 Then
                rs.MoveFirst()
                For lngI = 0 To rs.RecordCount - 1
                    Salesperson_Cbx.Items.Add(rs.Fields("Salesperson").Value)
                    rs.MoveNext()
                Next
            End If

            rs.Close()
            conn.Close()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether a clicked cell is a document link. Columns 1 and 6 are links in every mode
    ''' except "Receipts", which uses 1 and 7. RowIndex &gt;= 0 excludes the header row. Appending
    ''' "" turns a Nothing cell value into "", so empty cells never trigger navigation. The
    ''' AppStarting cursor is not reset here; the next CellMouseMove sets it back.
    ''' </summary>
    Private Sub DG_Report_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellClick
        On Error Resume Next

        If Type_Cbx.Text <> "Receipts" Then
            If (e.ColumnIndex = 1 Or e.ColumnIndex = 6) And e.RowIndex >= 0 Then
                If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value & "" <> "" Then
                    DG_Report.Cursor = Cursors.AppStarting

                    ' JumpToDoc reads DG_Report.CurrentRow and CurrentCell rather than e, so it
                    ' acts on whichever cell the grid holds as current.
                    JumpToDoc()
                End If
            End If
        Else
            If (e.ColumnIndex = 1 Or e.ColumnIndex = 7) And e.RowIndex >= 0 Then
                If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value & "" <> "" Then
                    DG_Report.Cursor = Cursors.AppStarting

                    JumpToDoc()
                End If
            End If
        End If
    End Sub


    Private Sub DG_Report_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellContentClick
    End Sub


    ''' <summary>
    ''' Opens the document behind the current grid cell. The mapping is as follows. Under "Orders",
    ''' column 1 opens SO in SO_Frm and column 6 opens SI in SI_Frm. Under "Invoices", column 1
    ''' opens SI in SI_Frm and column 6 opens RC in RC_Frm. Under "Receipts", column 1 opens RC in
    ''' RC_Frm and column 7 opens SI in SI_Frm. Any other Type_Cbx text or column just closes the
    ''' connection.
    ''' </summary>
    Public Sub JumpToDoc()
        On Error GoTo err_

        Dim Conn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Dim strSQL As String

        Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        Conn.Open()

        ' The last grid row is never navigated. With 10 rows, CurrentRow.Index 9 equals RowCount -
        ' 1, so nothing opens.
        If DG_Report.RowCount > 0 Then
            If DG_Report.CurrentRow.Index <> DG_Report.RowCount - 1 Then
                If Type_Cbx.Text = "Orders" Then
                    If DG_Report.CurrentCell.ColumnIndex = 1 Then
                        ' While the target form is in EditMode, the lookup is abandoned so the
                        ' pending entry is not replaced. Answering Yes only brings that form
                        ' forward; No or Cancel does nothing. Both paths close the connection
                        ' before exiting.
                        If SO_Frm.EditMode = True Then
                            If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbNewLine & vbNewLine & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, "Sales Order") = MsgBoxResult.Yes Then
                                SO_Frm.MdiParent = Main_Frm

                                SO_Frm.Show()
                                SO_Frm.Focus()
                            End If
                            Conn.Close()
                            Exit Sub
                        End If

                        ' The Trans_ID comes from column 1 of the current row, with single quotes
                        ' doubled. If no SO row matches, RecordCount is 0 and no form is shown.
                        strSQL = "select * from SO where SO.Trans_ID='" & Replace(DG_Report.Item(1, DG_Report.CurrentRow.Index).Value & "", "'", "''") & "'"
                        rs.Open(strSQL, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                        If rs.RecordCount > 0 Then
                            rs.MoveFirst()

                            ' In every branch the form is shown and given FiscalYear_Cbx,
                            ' TransNo_Txt and TransNo from the record before FindEntry runs. Here
                            ' Show comes first; the SI and RC branches set the fields first. In
                            ' all branches, FindEntry is called after both Show and the field
                            ' assignments.
                            SO_Frm.MdiParent = Main_Frm
                            SO_Frm.Show()

                            SO_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                            SO_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                            SO_Frm.TransNo = rs.Fields("Trans_No").Value

                            SO_Frm.FindEntry()
                            SO_Frm.Focus()

                            rs.Close()
                        End If
                    Else
                        ' Under "Orders", column 6 holds an SI Trans_ID, so this branch opens the
                        ' related invoice rather than the order.
                        If DG_Report.CurrentCell.ColumnIndex = 6 Then
                            If SI_Frm.EditMode = True Then
                                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbNewLine & vbNewLine & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, "Sales Invoice") = MsgBoxResult.Yes Then
                                    SI_Frm.MdiParent = Main_Frm

                                    SI_Frm.Show()
                                    SI_Frm.Focus()
                                End If
                                Conn.Close()
                                Exit Sub
                            End If

                            strSQL = "select * from SI where SI.Trans_ID='" & Replace(DG_Report.Item(6, DG_Report.CurrentRow.Index).Value & "", "'", "''") & "'"
                            rs.Open(strSQL, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                            If rs.RecordCount > 0 Then
                                rs.MoveFirst()
                                SI_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                                SI_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                                SI_Frm.TransNo = rs.Fields("Trans_No").Value
                                SI_Frm.MdiParent = Main_Frm
                                SI_Frm.Show()

                                SI_Frm.FindEntry()
                                SI_Frm.Focus()
                                rs.Close()
                            End If
                        End If
                    End If
                ElseIf Type_Cbx.Text = "Invoices" Then
                    If DG_Report.CurrentCell.ColumnIndex = 1 Then
                        If SI_Frm.EditMode = True Then
                            If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbNewLine & vbNewLine & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, "Sales Invoice") = MsgBoxResult.Yes Then
                                SI_Frm.MdiParent = Main_Frm

                                SI_Frm.Show()
                                SI_Frm.Focus()
                            End If
                            Conn.Close()
                            Exit Sub
                        End If

                        strSQL = "select * from SI where SI.Trans_ID='" & Replace(DG_Report.Item(1, DG_Report.CurrentRow.Index).Value & "", "'", "''") & "'"
                        rs.Open(strSQL, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                        If rs.RecordCount > 0 Then
                            rs.MoveFirst()

                            SI_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                            SI_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                            SI_Frm.TransNo = rs.Fields("Trans_No").Value
                            SI_Frm.MdiParent = Main_Frm

                            SI_Frm.Show()
                            SI_Frm.FindEntry()
                            SI_Frm.Focus()
                            rs.Close()
                        End If
                    Else
                        ' Column 6 in invoice mode is looked up in RC, and a match is shown in
                        ' RC_Frm after the same EditMode guard.
                        If DG_Report.CurrentCell.ColumnIndex = 6 Then
                            If RC_Frm.EditMode = True Then
                                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbNewLine & vbNewLine & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, "Receipt") = MsgBoxResult.Yes Then
                                    RC_Frm.MdiParent = Main_Frm

                                    RC_Frm.Show()
                                    RC_Frm.Focus()
                                End If
                                Conn.Close()
                                Exit Sub
                            End If

                            strSQL = "select * from RC where RC.Trans_ID='" & Replace(DG_Report.Item(6, DG_Report.CurrentRow.Index).Value & "", "'", "''") & "'"
                            rs.Open(strSQL, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                            If rs.RecordCount > 0 Then
                                rs.MoveFirst()
                                RC_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                                RC_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                                RC_Frm.TransNo = rs.Fields("Trans_No").Value
                                RC_Frm.MdiParent = Main_Frm
                                RC_Frm.Show()

                                RC_Frm.FindEntry()
                                RC_Frm.Focus()
                                rs.Close()
                            End If
                        End If
                    End If
                ElseIf Type_Cbx.Text = "Receipts" Then
                    If DG_Report.CurrentCell.ColumnIndex = 1 Then
                        If RC_Frm.EditMode = True Then
                            If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbNewLine & vbNewLine & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, "Receipt") = MsgBoxResult.Yes Then
                                RC_Frm.MdiParent = Main_Frm

                                RC_Frm.Show()
                                RC_Frm.Focus()
                            End If
                            Conn.Close()
                            Exit Sub
                        End If

                        strSQL = "select * from RC where RC.Trans_ID='" & Replace(DG_Report.Item(1, DG_Report.CurrentRow.Index).Value & "", "'", "''") & "'"
                        rs.Open(strSQL, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                        If rs.RecordCount > 0 Then
                            rs.MoveFirst()
                            RC_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                            RC_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                            RC_Frm.TransNo = rs.Fields("Trans_No").Value
                            RC_Frm.MdiParent = Main_Frm

                            RC_Frm.Show()
                            RC_Frm.FindEntry()
                            RC_Frm.Focus()
                            rs.Close()
                        End If
                    Else
                        ' Only column 7 reaches the invoice lookup in receipt mode. A current cell
                        ' in column 6 falls through and nothing opens.
                        If DG_Report.CurrentCell.ColumnIndex = 7 Then
                            If SI_Frm.EditMode = True Then
                                If MsgBox("This document can't be displayed now as another entry is currently in progress! Please save or cancel this entry first." & vbNewLine & vbNewLine & "Would like to go to this entry?", MsgBoxStyle.YesNoCancel, "Sales Invoice") = MsgBoxResult.Yes Then
                                    SI_Frm.MdiParent = Main_Frm

                                    SI_Frm.Show()
                                    SI_Frm.Focus()
                                End If
                                Conn.Close()
                                Exit Sub
                            End If

                            strSQL = "select * from SI where SI.Trans_ID='" & Replace(DG_Report.Item(7, DG_Report.CurrentRow.Index).Value & "", "'", "''") & "'"
                            rs.Open(strSQL, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                            If rs.RecordCount > 0 Then
                                rs.MoveFirst()
                                SI_Frm.FiscalYear_Cbx.Text = rs.Fields("Fiscal_Year").Value
                                SI_Frm.TransNo_Txt.Text = rs.Fields("Trans_No").Value
                                SI_Frm.TransNo = rs.Fields("Trans_No").Value
                                SI_Frm.MdiParent = Main_Frm

                                SI_Frm.Show()
                                SI_Frm.FindEntry()
                                SI_Frm.Focus()
                                rs.Close()
                            End If
                        End If
                    End If
                End If
            End If
        End If


        ' This is the normal exit. Closing here covers every branch that did not already exit
        ' after the EditMode prompt.
        Conn.Close()
        Exit Sub
' Any error in the lookup lands here. The connection is closed if open. Then
' DBConnected, as left by DBCheckCommunicated, decides between disposing this form and showing a
' generic message.
err_:
        If Conn.State = ADODB.ObjectStateEnum.adStateOpen Then Conn.Close()
        Call DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same column and empty-value rules as DG_Report_CellClick and then calls
    ''' JumpToDoc for the current cell.
    ''' </summary>
    Private Sub DG_Report_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG_Report.CellDoubleClick
        On Error Resume Next

        If Type_Cbx.Text <> "Receipts" Then
            If (e.ColumnIndex = 1 Or e.ColumnIndex = 6) And e.RowIndex >= 0 Then
                If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value & "" <> "" Then
                    DG_Report.Cursor = Cursors.AppStarting

                    JumpToDoc()
                End If
            End If
        Else
            If (e.ColumnIndex = 1 Or e.ColumnIndex = 7) And e.RowIndex >= 0 Then
                If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value & "" <> "" Then
                    DG_Report.Cursor = Cursors.AppStarting

                    JumpToDoc()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shows the hand cursor on mouse down over columns 1 and 6 without consulting Type_Cbx. It
    ''' compares Value directly rather than Value &amp; "".
    ''' </summary>
    Private Sub DG_Report_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.CellMouseDown
        On Error Resume Next

        If (e.ColumnIndex = 1 Or e.ColumnIndex = 6) And e.RowIndex >= 0 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                DG_Report.Cursor = Cursors.Hand
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the cursor in step with the pointer. It shows a hand over non-empty link cells for the
    ''' current mode (1 and 6, or 1 and 7 under "Receipts") and the default cursor everywhere else,
    ''' including the header row. This also clears the AppStarting cursor left by a click as soon as
    ''' the mouse moves.
    ''' </summary>
    Private Sub DG_Report_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.CellMouseMove
        On Error Resume Next

        If Type_Cbx.Text <> "Receipts" Then
            If (e.ColumnIndex = 1 Or e.ColumnIndex = 6) And e.RowIndex >= 0 Then
                If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                    DG_Report.Cursor = Cursors.Hand
                Else
                    DG_Report.Cursor = Cursors.Default
                End If
            Else
                DG_Report.Cursor = Cursors.Default
            End If
        Else
            If (e.ColumnIndex = 1 Or e.ColumnIndex = 7) And e.RowIndex >= 0 Then
                If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                    DG_Report.Cursor = Cursors.Hand
                Else
                    DG_Report.Cursor = Cursors.Default
                End If
            Else
                DG_Report.Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the busy cursor on release over column 1 in any mode, or over column 6 when the mode is
    ''' not "Receipts". It does not navigate; navigation comes from the click handlers.
    ''' </summary>
    Private Sub DG_Report_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DG_Report.CellMouseUp
        On Error Resume Next

        If (e.ColumnIndex = 1 Or (e.ColumnIndex = 6 And Type_Cbx.Text <> "Receipts")) And e.RowIndex >= 0 Then
            If DG_Report.Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                DG_Report.Cursor = Cursors.AppStarting

            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter calls JumpToDoc with no column or empty-cell check of its own. The column tests inside
    ''' JumpToDoc decide whether anything opens, so Enter on a non-link cell does nothing.
    ''' </summary>
    Private Sub DG_Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG_Report.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Enter Then
            JumpToDoc()
        End If
    End Sub


    ''' <summary>
    ''' Pressing Enter in the customer box reruns the report through Run, whatever the AutoRefresh
    ''' setting.
    ''' </summary>
    Private Sub Customer_Cbx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next

        If e.KeyCode = Keys.Enter Then
            Run()
        End If
    End Sub

    ''' <summary>
    ''' Every change to the customer text reloads Job_Cbx so it matches the new customer.
    ''' Salesperson_Cbx is not reloaded here and keeps its current items. Run is called only when
    ''' AutoRefresh and FormLoaded are both True, so text set while FormLoaded is still False
    ''' refreshes the job list without running the report.
    ''' </summary>
    Private Sub Customer_Cbx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next

        Call Populate_Job()

        If AutoRefresh = True And FormLoaded = True Then Call Run()
    End Sub


End Class
