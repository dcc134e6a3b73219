' Saves edits made on the account and customer forms back to a Jet database through ADO.
' SaveChanges renames an account or group in the COA table. SaveCustChanges does the same for a
' customer account and then updates or inserts its Customers_Details row. Both find the row by its
' ID, refuse a name that another row of the same type already uses, and write the change inside a
' connection transaction. They then relabel the selected tree node and report on the main form's
' status bar. On any runtime error, control jumps to exit_, which cancels the edit and rolls back
' and closes each connection still open.
Imports ADODB
Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If Acc_TV has no selected node, setting its text raises an error and control goes to exit_
    ''' before rs.Update runs, so the rename is rolled back.
    ''' </summary>
    Public Sub SaveChanges()
        ' Any failed Open, query or Update from here on lands at exit_ rather than propagating to
        ' the caller.
        On Error GoTo exit_

        'Create ADO connection and recordset
        Dim conn As New Connection
        Dim rs As New ADODB.Recordset
        Dim Sql As String
        Dim conn1 As New Connection
        Dim rs1 As New ADODB.Recordset
        Dim Sql1 As String
        Dim mAccConnection As New Connection
        Dim mAccRecordset As New ADODB.Recordset
        Dim AccCommand As New Command
        Dim Connection As New Connection
        Dim recordset As New ADODB.Recordset

        mAccConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        mAccConnection.Open()
        mAccConnection.BeginTrans()

        ' Apostrophes are doubled so an ID such as O'1 stays inside the quoted literal, giving
        ' Acc_ID ='O''1'.
        Sql = "select * from COA where COA.Acc_ID ='" & Replace(AccID_Txt.Text, "'", "''") & "'"
        conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        conn.Open()
        conn.BeginTrans()
        ' A static cursor makes RecordCount return the real row count instead of -1, which the
        ' test below relies on.
        rs.Open(Sql, conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' When no COA row has this ID, nothing is written and control drops to the cleanup below
        ' without any message to the user.
        If rs.RecordCount > 0 Then
            ' The Acc_ID <> clause leaves out the row being edited, so saving a row under its own
            ' unchanged name is not treated as a duplicate.
            Sql1 = "select * from COA where COA.Account ='" & GlobalSubs.ReplaceApost(Account_Txt.Text) & "' and COA.Type='" & Replace(Type_Cbx.Text, "'", "''") & "' and COA.Acc_ID <>'" & Replace(AccID_Txt.Text, "'", "''") & "'"
            conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            conn1.Open()
            rs1.Open(Sql1, conn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If rs1.RecordCount > 0 Then
                ' The message wording follows the Type stored on the edited row, not the value in
                ' Type_Cbx.
                If rs.Fields("Type").Value = "Account" Then
                    MsgBox("An Account with the same name already exists. Please choose another name!")
                Else
                    MsgBox("A Group with the same name already exists. Please choose another name!")
                End If
                Account_Txt.Focus()
                rs1.Close()
                conn1.Close()
                rs.Close()
                ' The transaction begun on conn is ended before the connection closes on this
                ' early exit.
                conn.RollbackTrans()
                conn.Close()
                mAccConnection.RollbackTrans()
                mAccConnection.Close()
                Exit Sub
            End If
            rs1.Close()
            conn1.Close()
            ' If several rows share the ID, only the first one is changed.
            rs.MoveFirst()
            Dim OldAcc As String
            OldAcc = rs.Fields("Account").Value
            rs.Fields("Account").Value = Account_Txt.Text
            rs.Fields("Acc_Desc").Value = AccDesc_Txt.Text
            If Show_ID_Cbx.Checked = False Then
                ' With IDs shown, the label is ID plus name, so ID 1010 and name Cash give
                ' "1010-Cash".
                Acc_TV.SelectedNode.Text = Account_Txt.Text
            Else
                Acc_TV.SelectedNode.Text = rs.Fields("Acc_ID").Value & "-" & Account_Txt.Text
            End If

            ' The update is written inside conn's transaction and becomes permanent only at
            ' CommitTrans below.
            rs.Update()

            rs.Close()
            conn.CommitTrans()
            conn.Close()

            Dim TempNode As TreeNode
            TempNode = Acc_TV.SelectedNode
            CreateMode = False
            EditMode = False
            ' Clearing the selection and setting it back changes the selection twice, so the
            ' tree's selection handling runs again for the renamed node.
            Acc_TV.SelectedNode = Nothing
            Acc_TV.SelectedNode = TempNode
            Acc_TV.Select()
            Acc_TV.SelectedNode.EnsureVisible()
            Timer1.Enabled = True
            NewInfo = "Account is saved!"
            My.Forms.Main_Frm.ToolStripStatusLabel.Text = NewInfo
            My.Forms.Main_Frm.InfoTimer.Enabled = True
            SaveDone()
        End If
        ' Reached both after a save and when the ID was not found. After a save conn is already
        ' closed, so only the not-found case rolls back here.
        If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
        If conn.State = ObjectStateEnum.adStateOpen Then
            conn.RollbackTrans()
            conn.Close()
        End If
        mAccConnection.RollbackTrans()
        mAccConnection.Close()
        Exit Sub

exit_:

        ' The edit is cancelled first, and only then are the open objects rolled back and closed.
        Cancel()
        ' The rollback is attempted only on a connection that is still open.
        If conn.State = ObjectStateEnum.adStateOpen Then
            conn.RollbackTrans()
            conn.Close()
        End If
        If rs1.State = ObjectStateEnum.adStateOpen Then rs1.Close()
        If conn1.State = ObjectStateEnum.adStateOpen Then conn1.Close()
        If mAccConnection.State = ObjectStateEnum.adStateOpen Then
            mAccConnection.RollbackTrans()
            mAccConnection.Close()
        End If

        ' The generic error message appears only when DBConnected is True after
        ' DBCheckCommunicated runs; otherwise the sub ends without a message here.
        GlobalSubs.DBCheckCommunicated()
        If GlobalSubs.DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as SaveChanges, using the customer controls and Cust_TV, and adds a
    ''' write to Customers_Details keyed by the same Acc_ID.
    ''' </summary>
    Public Sub SaveCustChanges()
        On Error GoTo exit_

        'Create ADO connection and recordset
        Dim conn As New Connection
        Dim rs As New ADODB.Recordset
        Dim Sql As String
        Dim conn1 As New Connection
        Dim rs1 As New ADODB.Recordset
        Dim Sql1 As String
        Dim mAccConnection As New Connection
        Dim mAccRecordset As New ADODB.Recordset
        Dim AccCommand As New Command
        Dim conn2 As New Connection
        Dim rs2 As New ADODB.Recordset

        mAccConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        mAccConnection.Open()
        mAccConnection.BeginTrans()

        Sql = "select * from COA where COA.Acc_ID ='" & Replace(CustAccID_Txt.Text, "'", "''") & "'"
        conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        conn.Open()
        conn.BeginTrans()
        rs.Open(Sql, conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs.RecordCount > 0 Then
            ' As in SaveChanges, the edited row is excluded so that only another row with the same
            ' name and type counts as a clash.
            Sql1 = "select * from COA where COA.Account ='" & GlobalSubs.ReplaceApost(CustAccount_Txt.Text) & "' and COA.Type='" & Replace(CustType_Cbx.Text, "'", "''") & "' and COA.Acc_ID <>'" & Replace(CustAccID_Txt.Text, "'", "''") & "'"
            conn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            conn1.Open()
            rs1.Open(Sql1, conn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If rs1.RecordCount > 0 Then
                If rs.Fields("Type").Value = "Account" Then
                    MsgBox("An Account with the same name already exists. Please choose another name!")
                Else
                    MsgBox("A Group with the same name already exists. Please choose another name!")
                End If
                CustAccount_Txt.Focus()
                rs1.Close()
                conn1.Close()
                rs.Close()
                conn.RollbackTrans()
                conn.Close()
                mAccConnection.RollbackTrans()
                mAccConnection.Close()
                Exit Sub
            End If
            rs1.Close()
            conn1.Close()
            rs.MoveFirst()
            Dim Sql2 As String
            Dim OldCust As String
            OldCust = rs.Fields("Account").Value
            rs.Fields("Account").Value = CustAccount_Txt.Text
            rs.Fields("Acc_Desc").Value = CustAccDesc_Txt.Text

            If ShowCustID_Cbx.Checked = False Then
                Cust_TV.SelectedNode.Text = CustAccount_Txt.Text
            Else
                Cust_TV.SelectedNode.Text = rs.Fields("Acc_ID").Value & "-" & CustAccount_Txt.Text
            End If

            ' The COA change stays uncommitted on conn until the details below are committed. A
            ' failure while writing the details therefore reaches exit_ with conn still open, and
            ' the rename is rolled back too.
            rs.Update()
            rs.Close()

            ' The details row is read on a separate connection with its own transaction.
            Sql2 = "select * from Customers_Details where Customers_Details.Acc_ID ='" & Replace(CustAccID_Txt.Text, "'", "''") & "'"
            conn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            conn2.Open()
            conn2.BeginTrans()

            rs2.Open(Sql2, conn2, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' This acts as an upsert: an existing details row for this Acc_ID is overwritten field
            ' by field, otherwise a new row is added.
            If rs2.RecordCount > 0 Then
                rs2.Fields("Customer_ID").Value = CustomerID_Txt.Text
                rs2.Fields("CustCompanyName").Value = CustCompanyName_Txt.Text
                rs2.Fields("CustStreet").Value = CustStreet_Txt.Text
                rs2.Fields("CustCity").Value = CustCity_Txt.Text
                rs2.Fields("CustZipCode").Value = CustZipCode_Txt.Text
                rs2.Fields("CustCountry").Value = CustCountry_Txt.Text
                rs2.Fields("CustPhoneNo").Value = CustPhoneNo_Mdt.Text
                rs2.Fields("CustFaxNo").Value = CustFaxNo_Mdt.Text
                rs2.Update()

            Else
                rs2.AddNew()
                ' Acc_ID is set only on insert, because an existing row already carries the ID it
                ' was found by.
                rs2.Fields("Acc_ID").Value = CustAccID_Txt.Text
                rs2.Fields("Customer_ID").Value = CustomerID_Txt.Text
                rs2.Fields("CustCompanyName").Value = CustCompanyName_Txt.Text
                rs2.Fields("CustStreet").Value = CustStreet_Txt.Text
                rs2.Fields("CustCity").Value = CustCity_Txt.Text
                rs2.Fields("CustZipCode").Value = CustZipCode_Txt.Text
                rs2.Fields("CustCountry").Value = CustCountry_Txt.Text
                rs2.Fields("CustPhoneNo").Value = CustPhoneNo_Mdt.Text
                rs2.Fields("CustFaxNo").Value = CustFaxNo_Mdt.Text
                rs2.Update()
            End If
            rs2.Close()
            ' conn2 is committed before conn, so the details are saved first and the COA rename
            ' right after.
            conn2.CommitTrans()
            conn2.Close()

            conn.CommitTrans()
            conn.Close()

            Dim TempNode As TreeNode
            TempNode = Cust_TV.SelectedNode
            CreateMode = False
            EditMode = False
            Cust_TV.SelectedNode = Nothing
            Cust_TV.SelectedNode = TempNode
            Cust_TV.Select()
            Cust_TV.SelectedNode.EnsureVisible()
            Timer1.Enabled = True
            NewInfo = "Changes are saved!"
            My.Forms.Main_Frm.ToolStripStatusLabel.Text = NewInfo
            My.Forms.Main_Frm.InfoTimer.Enabled = True
            CustSaveDone()

        End If
        If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
        If conn.State = ObjectStateEnum.adStateOpen Then
            conn.RollbackTrans()
            conn.Close()
        End If
        mAccConnection.RollbackTrans()
        mAccConnection.Close()
        Exit Sub

exit_:

        ' Beyond SaveChanges' cleanup, the handler also rolls back conn2. conn2 is open only if
        ' the failure happened between its Open and its Close.
        CancelCust()
        If conn.State = ObjectStateEnum.adStateOpen Then
            conn.RollbackTrans()
            conn.Close()
        End If
        If conn2.State = ObjectStateEnum.adStateOpen Then
            conn2.RollbackTrans()
            conn2.Close()
        End If
        If conn1.State = ObjectStateEnum.adStateOpen Then conn1.Close()
        If mAccConnection.State = ObjectStateEnum.adStateOpen Then
            mAccConnection.RollbackTrans()
            mAccConnection.Close()
        End If
        GlobalSubs.DBCheckCommunicated()
        If GlobalSubs.DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
            Exit Sub
        End If
    End Sub

End Class
