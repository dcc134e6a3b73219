' Customer-tab handlers of Control_Frm reorder customer accounts stored in the COA table of a Jet
' database and mirror each change in the Cust_TV tree. The Up and Down buttons find the selected
' account by its node Name. They swap its sibling position with the neighbour's, in the column
' named "Level" plus the row's Level value. For Group accounts they also rewrite that column on
' rows whose Parent starts with either ID. These writes stay in open transactions while the tree
' node is cloned, removed and reinserted, and are committed only afterwards. The remaining
' handlers recolour buttons, forward deletes to DeleteCust and highlight a field's label when it
' gets focus.
Imports System.Data.OleDb
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the selected customer account one place up among its siblings, first in COA and then
    ''' in the tree. The sibling swap and the two Group updates each run on their own connection and
    ''' transaction, and all three are committed only after the tree has been rearranged.
    ''' </summary>
    Private Sub CustUp_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustUp_Btm.Click
        ' A statement that raises an error jumps to label 100, which rolls back the open
        ' transactions and closes the connections.
        On Error GoTo 100

        ' TempConnection only reads the selected account's row and is closed before the tree is
        ' touched; the three other connections stay open with uncommitted work until the commits
        ' at the end.
        Dim TempConnection As New Connection
        Dim TempRecordset As New Recordset
        Dim TempSQLString As String

        Dim ChildrenConnection As New Connection, ChildrenRecordset As New Recordset, ChildrenSQLString As String
        Dim AccountType As String

        Dim l As Integer
        Dim NeighbourAccID As Integer

        Dim MaxLevel As Integer
        Dim EndLevel As Integer
        Dim LevelChanged As Integer
        Dim i As Integer

        'edit account and change levels
        Dim Account_ID, PAccount, AccountProfile As String

        'sort accounts TreeView
        Dim SameParent_ConnCount2 As New Connection
        Dim SameParent_RecordsetCount2 As New Recordset
        Dim SameParent_SQLStringCount2 As String

        Dim ChildrenConnCount3 As New Connection
        Dim ChildrenRecordsetCount3 As New Recordset
        Dim ChildrenSQLStringCount3 As String

        Dim ParentIndex As Integer
        Dim GrandParentIndex As Integer

        Dim IsExpnded As Boolean
        Dim SiblingNodeIndex As Integer

        If Cust_TV.SelectedNode.Parent IsNot Nothing Then

            'is Top selected node in group
            'edit account and change levels
            TempSQLString = "select * from COA where COA.Acc_ID ='" & Replace(Cust_TV.SelectedNode.Name, "'", "''") & "'"
            ' The tree node's Name is used as the Acc_ID key, and doubling single quotes keeps an
            ' apostrophe in it from ending the SQL literal.
            TempConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            TempConnection.Open()
            TempRecordset.Open(TempSQLString, TempConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' If no row matches, MaxLevel and EndLevel stay 0 and no COA row is changed.
            If TempRecordset.RecordCount > 0 Then
                TempRecordset.MoveFirst()
                AccountType = TempRecordset.Fields.Item("Type").Value
                MaxLevel = TempRecordset.Fields.Item("Level").Value
                ' Example: a Level of 2 makes the code read column "Level2"; if that holds 3, the
                ' account is fourth among its siblings counted from 0, and LevelChanged becomes 2,
                ' the slot it moves into.
                EndLevel = TempRecordset.Fields.Item("Level" & CStr(MaxLevel)).Value
                LevelChanged = EndLevel - 1
                Account_ID = TempRecordset.Fields.Item("Acc_ID").Value
                PAccount = TempRecordset.Fields.Item("Parent").Value
                AccountType = TempRecordset.Fields.Item("Type").Value
                AccountProfile = TempRecordset.Fields.Item("Profile").Value

                ' Every row sharing the account's Parent is loaded in position order, so both the
                ' account and the sibling holding LevelChanged are in this set.
                ChildrenSQLString = "select * from COA where COA.parent='" & Replace(PAccount, "'", "''") & "' order by COA.level" & CStr(MaxLevel) & ""

                ChildrenConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                ChildrenConnection.Open()
                ' Opening the transaction here keeps the swap uncommitted until the tree has been
                ' updated, so an error anywhere later can still undo it.
                ChildrenConnection.BeginTrans()

                ChildrenRecordset.Open(ChildrenSQLString, ChildrenConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                If ChildrenRecordset.RecordCount > 0 Then
                    ChildrenRecordset.MoveFirst()
                    ' A position of 0 means the account is already first, so nothing is swapped
                    ' and the Group branch below is skipped as well.
                    If EndLevel > 0 Then
                        While (ChildrenRecordset.EOF = False)
                            ' Trace with positions 0, 1, 2, 3 and the account at 2: the account's
                            ' row becomes 1, the row at 1 becomes 2 and its Acc_ID is kept, and
                            ' the rows at 0 and 3 are written back unchanged.
                            If ChildrenRecordset.Fields.Item("level" & CStr(MaxLevel)).Value = EndLevel Then
                                ChildrenRecordset.Fields.Item("level" & CStr(MaxLevel)).Value = LevelChanged
                            ElseIf ChildrenRecordset.Fields.Item("level" & CStr(MaxLevel)).Value = LevelChanged Then
                                ChildrenRecordset.Fields.Item("level" & CStr(MaxLevel)).Value = EndLevel
                                ' NeighbourAccID is an Integer, so the neighbour's Acc_ID is
                                ' converted to a number here; it stays 0 when no sibling held
                                ' LevelChanged.
                                NeighbourAccID = ChildrenRecordset.Fields.Item("Acc_ID").Value
                            End If
                            ' Update is called for each sibling row, changed or not.
                            ChildrenRecordset.Update()
                            ChildrenRecordset.MoveNext()
                        End While
                    End If
                End If

                'sort treview accounts
                If AccountType = "Group" AndAlso EndLevel > 0 Then
                    'edit children of selected node
                    SameParent_SQLStringCount2 = "select * from COA where instr(COA.Parent,'" & Replace(Account_ID, "'", "''") & "')=1"
                    ' For a Group account, rows whose Parent begins with the account's ID (InStr
                    ' returning 1) are loaded; the test is a prefix match, so any Parent value
                    ' starting with the same characters is included.
                    SameParent_ConnCount2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    SameParent_ConnCount2.Open()
                    SameParent_ConnCount2.BeginTrans()
                    SameParent_RecordsetCount2.Open(SameParent_SQLStringCount2, SameParent_ConnCount2, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    If SameParent_RecordsetCount2.RecordCount > 0 Then
                        SameParent_RecordsetCount2.MoveFirst()
                        'edit parent and grand parent accounts //edit children of selected node
                        For l = 0 To (SameParent_RecordsetCount2.RecordCount - 1)
                            ' The loop runs RecordCount times from the first row and gives each
                            ' matched row LevelChanged, whatever its old value was.
                            SameParent_RecordsetCount2.Fields.Item("level" & CStr(MaxLevel)).Value = LevelChanged
                            SameParent_RecordsetCount2.Update()
                            SameParent_RecordsetCount2.MoveNext()
                        Next
                    End If

                    'edit parent and grand parent accounts selected node and sub nodes of selected node and grand parent node and sub nodes of selected node
                    ChildrenSQLStringCount3 = "select * from COA where instr(COA.Parent,'" & NeighbourAccID & "')=1"
                    ' The neighbour's rows are found by the same prefix test on NeighbourAccID and
                    ' given EndLevel, the account's old position, so both sets of matched rows
                    ' receive the swapped values.
                    ChildrenConnCount3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    ChildrenConnCount3.Open()
                    ChildrenConnCount3.BeginTrans()
                    ChildrenRecordsetCount3.Open(ChildrenSQLStringCount3, ChildrenConnCount3, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    If ChildrenRecordsetCount3.RecordCount > 0 Then
                        ChildrenRecordsetCount3.MoveFirst()
                        For i = 0 To ChildrenRecordsetCount3.RecordCount - 1
                            ChildrenRecordsetCount3.Fields.Item("level" & CStr(MaxLevel)).Value = EndLevel
                            ChildrenRecordsetCount3.Update()
                            ChildrenRecordsetCount3.MoveNext()
                        Next
                    End If
                End If
            End If

            ' Only the lookup connection is closed here; the transaction connections stay open
            ' over the tree update below.
            If TempRecordset.State = ObjectStateEnum.adStateOpen Then TempRecordset.Close()
            If TempConnection.State = ObjectStateEnum.adStateOpen Then TempConnection.Close()

            'depends on  selected node
            If Cust_TV.SelectedNode IsNot Nothing Then
                ' CTVSNodeIndex is not local, so this handler leaves the node's pre-move index in
                ' it.
                CTVSNodeIndex = Cust_TV.SelectedNode.Index
                ' Both branches give the slot one above the current index. Trace with children A,
                ' B, C and C selected at 2: the slot is 1, removing C leaves A, B, and inserting
                ' at 1 gives A, C, B.
                If CTVSNodeIndex = Cust_TV.SelectedNode.Parent.Nodes.Count - 1 Then
                    SiblingNodeIndex = CTVSNodeIndex - 1
                Else
                    'depends on  selected node
                    SiblingNodeIndex = CTVSNodeIndex - 1
                End If
                ' At index 0 the node is already first in the tree, so it is not moved.
                If CTVSNodeIndex > 0 Then
                    ' Cust_TV's roots are the customer groups, so an account of COA level 3 sits
                    ' one level down here. If no COA row matched, MaxLevel stays 0 and only the
                    ' final EnsureVisible runs.
                    If MaxLevel = 3 AndAlso Cust_TV.SelectedNode.Level = 2 Then
                        ' Parent and grandparent indexes are read before Remove, because the new
                        ' slot is addressed from the roots of Cust_TV after the node has left the
                        ' tree.
                        ParentIndex = Cust_TV.SelectedNode.Parent.Index
                        GrandParentIndex = Cust_TV.SelectedNode.Parent.Parent.Index
                        ' Clone copies the node together with its child nodes; the copy is what
                        ' gets reinserted, and in this branch its expanded state is not restored.
                        Dim selected As TreeNode = Cust_TV.SelectedNode.Clone
                        Cust_TV.SelectedNode.Remove()
                        Cust_TV.Nodes(GrandParentIndex).Nodes(ParentIndex).Nodes.Insert(SiblingNodeIndex, selected)
                        Cust_TV.SelectedNode = Cust_TV.Nodes(GrandParentIndex).Nodes(ParentIndex).Nodes(SiblingNodeIndex)
                    ElseIf MaxLevel > 0 Then
                        ' Here the node is taken to sit directly under a root, so its new slot is
                        ' addressed as Cust_TV.Nodes(ParentIndex).
                        ParentIndex = Cust_TV.SelectedNode.Parent.Index
                        Dim selected As TreeNode = Cust_TV.SelectedNode.Clone
                        ' The expanded state is read before Remove and reapplied to the inserted
                        ' clone once it is selected.
                        If Cust_TV.SelectedNode.IsExpanded = True Then
                            IsExpnded = True
                        Else
                            IsExpnded = False
                        End If

                        Cust_TV.SelectedNode.Remove()
                        Cust_TV.Nodes(ParentIndex).Nodes.Insert(SiblingNodeIndex, selected)
                        Cust_TV.SelectedNode = Cust_TV.Nodes(ParentIndex).Nodes(SiblingNodeIndex)
                        If IsExpnded = True Then
                            Cust_TV.SelectedNode.Expand()
                        ElseIf IsExpnded = False Then
                            Cust_TV.SelectedNode.Collapse()
                        End If
                    End If
                End If
            End If

            ' This runs whether or not the node moved, scrolling the selection into view and
            ' giving focus back to the tree.
            Cust_TV.SelectedNode.EnsureVisible()
            Cust_TV.Select()
        End If

        ' The sibling swap is committed first, then each Group connection only if it was opened.
        ' Each connection commits on its own, so an error after one commit leaves that commit in
        ' place and rolls back only the connections still open.
        ChildrenConnection.CommitTrans()
        ChildrenRecordset.Close()
        ChildrenConnection.Close()

        'sort treeview accounts
        If SameParent_ConnCount2.State = ObjectStateEnum.adStateOpen Then
            SameParent_ConnCount2.CommitTrans()
            SameParent_RecordsetCount2.Close()
            SameParent_ConnCount2.Close()
        End If
        If ChildrenConnCount3.State = ObjectStateEnum.adStateOpen Then
            ChildrenConnCount3.CommitTrans()
            ChildrenRecordsetCount3.Close()
            ChildrenConnCount3.Close()
        End If

        Exit Sub
100:

        ' Only connections still open are rolled back and closed; TempConnection holds no
        ' transaction and is just closed. Tree changes made before the error stay in place.
        If ChildrenConnection.State = ObjectStateEnum.adStateOpen Then
            ChildrenConnection.RollbackTrans()
            ChildrenConnection.Close()
        End If
        If TempConnection.State = ObjectStateEnum.adStateOpen Then TempConnection.Close()

        'sort treeview accounts
        If SameParent_ConnCount2.State = ObjectStateEnum.adStateOpen Then
            SameParent_ConnCount2.RollbackTrans()

            SameParent_ConnCount2.Close()
        End If
        If ChildrenConnCount3.State = ObjectStateEnum.adStateOpen Then
            ChildrenConnCount3.RollbackTrans()

            ChildrenConnCount3.Close()
        End If

    End Sub

    ''' <summary>
    ''' Enabled buttons get light gray and disabled ones dark gray; any error while repainting is
    ''' ignored.
    ''' </summary>
    Private Sub CustUp_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustUp_Btm.EnabledChanged
        On Error Resume Next

        If CustUp_Btm.Enabled = True Then
            CustUp_Btm.BackColor = Color.LightGray
        Else
            CustUp_Btm.BackColor = Color.FromArgb(64, 64, 64)
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected account one place down. It follows the same steps as CustUp_Btm_Click,
    ''' but LevelChanged is EndLevel + 1 and the range check compares against the sibling count
    ''' instead of 0.
    ''' </summary>
    Private Sub CustDown_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustDown_Btm.Click
        ' A statement that raises an error jumps to label 100, which rolls back the open
        ' transactions and closes the connections.
        On Error GoTo 100

        Dim TempConnection As New Connection
        Dim TempRecordset As New Recordset
        Dim TempSQLString As String

        Dim ChildrenConnection As New Connection, ChildrenRecordset As New Recordset, ChildrenSQLString As String
        Dim AccountType As String

        Dim l As Integer
        Dim NeighbourAccID As Integer

        Dim MaxLevel As Integer
        Dim EndLevel As Integer
        Dim LevelChanged As Integer
        Dim i As Integer

        'edit account and change levels
        Dim Account_ID, PAccount, AccountProfile As String

        'sort accounts
        Dim SameParent_ConnCount2 As New Connection
        Dim SameParent_RecordsetCount2 As New Recordset
        Dim SameParent_SQLStringCount2 As String

        Dim ChildrenConnCount3 As New Connection
        Dim ChildrenRecordsetCount3 As New Recordset
        Dim ChildrenSQLStringCount3 As String
        'sort accounts

        Dim ParentIndex As Integer
        Dim GrandParentIndex As Integer

        Dim IsExpnded As Boolean
        Dim SiblingNodeIndex As Integer

        If Cust_TV.SelectedNode.Parent IsNot Nothing Then
            'is Top selected node in group

            'edit account and change levels
            TempSQLString = "select * from COA where COA.Acc_ID ='" & Replace(Cust_TV.SelectedNode.Name, "'", "''") & "'"
            TempConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            TempConnection.Open()
            TempRecordset.Open(TempSQLString, TempConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If TempRecordset.RecordCount > 0 Then
                TempRecordset.MoveFirst()
                AccountType = TempRecordset.Fields.Item("Type").Value
                MaxLevel = TempRecordset.Fields.Item("Level").Value
                EndLevel = TempRecordset.Fields.Item("Level" & CStr(MaxLevel)).Value
                ' Example: an account at position 1 gets LevelChanged 2, and the sibling at 2
                ' takes position 1.
                LevelChanged = EndLevel + 1
                Account_ID = TempRecordset.Fields.Item("Acc_ID").Value
                PAccount = TempRecordset.Fields.Item("Parent").Value
                AccountType = TempRecordset.Fields.Item("Type").Value
                AccountProfile = TempRecordset.Fields.Item("Profile").Value

                ChildrenSQLString = "select * from COA where COA.parent='" & Replace(PAccount, "'", "''") & "' order by COA.level" & CStr(MaxLevel) & ""

                ChildrenConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                ChildrenConnection.Open()
                ChildrenConnection.BeginTrans()

                ChildrenRecordset.Open(ChildrenSQLString, ChildrenConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                If ChildrenRecordset.RecordCount > 0 Then
                    ChildrenRecordset.MoveFirst()
                    ' With positions numbered 0 to count-1, a next slot exists only when the count
                    ' exceeds LevelChanged. Four siblings with the account at 3 give LevelChanged
                    ' 4, so 4 > 4 fails and nothing is swapped.
                    If ChildrenRecordset.RecordCount > LevelChanged Then
                        While (ChildrenRecordset.EOF = False)
                            If ChildrenRecordset.Fields.Item("level" & CStr(MaxLevel)).Value = EndLevel Then
                                ChildrenRecordset.Fields.Item("level" & CStr(MaxLevel)).Value = LevelChanged
                            ElseIf ChildrenRecordset.Fields.Item("level" & CStr(MaxLevel)).Value = LevelChanged Then
                                ChildrenRecordset.Fields.Item("level" & CStr(MaxLevel)).Value = EndLevel
                                NeighbourAccID = ChildrenRecordset.Fields.Item("Acc_ID").Value
                            End If
                            ChildrenRecordset.Update()
                            ChildrenRecordset.MoveNext()
                        End While
                    End If
                End If

                'sort treview accounts
                If AccountType = "Group" AndAlso ChildrenRecordset.RecordCount > LevelChanged Then
                    'edit children of selected node
                    SameParent_SQLStringCount2 = "select * from COA where instr(COA.Parent,'" & Replace(Account_ID, "'", "''") & "')=1"
                    ' The same test on the still-open sibling recordset gates the Group updates,
                    ' so they follow the same condition as the swap.
                    SameParent_ConnCount2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    SameParent_ConnCount2.Open()
                    SameParent_ConnCount2.BeginTrans()
                    SameParent_RecordsetCount2.Open(SameParent_SQLStringCount2, SameParent_ConnCount2, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    If SameParent_RecordsetCount2.RecordCount > 0 Then
                        SameParent_RecordsetCount2.MoveFirst()
                        'edit parent and grand parent accounts //edit children of selected node
                        For l = 0 To (SameParent_RecordsetCount2.RecordCount - 1)
                            SameParent_RecordsetCount2.Fields.Item("level" & CStr(MaxLevel)).Value = LevelChanged
                            SameParent_RecordsetCount2.Update()
                            SameParent_RecordsetCount2.MoveNext()
                        Next
                    End If


                    'edit parent and grand parent accounts selected node and sub nodes of selected node and grand parent node and sub nodes of selected node
                    ChildrenSQLStringCount3 = "select * from COA where instr(COA.Parent,'" & NeighbourAccID & "')=1"
                    ' As in the Up handler, the neighbour found in the swap loop supplies the
                    ' prefix for this update, and its matched rows take EndLevel.
                    ChildrenConnCount3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    ChildrenConnCount3.Open()
                    ChildrenConnCount3.BeginTrans()
                    ChildrenRecordsetCount3.Open(ChildrenSQLStringCount3, ChildrenConnCount3, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    If ChildrenRecordsetCount3.RecordCount > 0 Then
                        ChildrenRecordsetCount3.MoveFirst()
                        For i = 0 To ChildrenRecordsetCount3.RecordCount - 1
                            ChildrenRecordsetCount3.Fields.Item("level" & CStr(MaxLevel)).Value = EndLevel
                            ChildrenRecordsetCount3.Update()
                            ChildrenRecordsetCount3.MoveNext()
                        Next
                    End If

                End If
                'sort treeview accounts
            End If
            If TempRecordset.State = ObjectStateEnum.adStateOpen Then TempRecordset.Close()
            If TempConnection.State = ObjectStateEnum.adStateOpen Then TempConnection.Close()

            If Cust_TV.SelectedNode IsNot Nothing Then
                CTVSNodeIndex = Cust_TV.SelectedNode.Index
                'depends on selected node
                If CTVSNodeIndex = Cust_TV.SelectedNode.Parent.Nodes.Count - 1 Then
                    ' For the last child the slot stays at its own index; otherwise it is one past
                    ' it, because removing the node first shifts the later siblings up. Trace:
                    ' with A, B, C and B at 1 the slot is 2, Remove leaves A, C, and inserting at
                    ' 2 gives A, C, B.
                    SiblingNodeIndex = CTVSNodeIndex
                Else
                    SiblingNodeIndex = CTVSNodeIndex + 1
                End If
                ' The last child is not moved in the tree, so the slot chosen for it above is
                ' never used.
                If CTVSNodeIndex < Cust_TV.SelectedNode.Parent.Nodes.Count - 1 Then
                    ' Cust_TV's roots are the customer groups, so an account of COA level 3 sits
                    ' one level down here. If no COA row matched, MaxLevel stays 0 and only the
                    ' final EnsureVisible runs.
                    If MaxLevel = 3 AndAlso Cust_TV.SelectedNode.Level = 2 Then

                        ParentIndex = Cust_TV.SelectedNode.Parent.Index
                        GrandParentIndex = Cust_TV.SelectedNode.Parent.Parent.Index
                        Dim selected As TreeNode = Cust_TV.SelectedNode.Clone
                        Cust_TV.SelectedNode.Remove()
                        Cust_TV.Nodes(GrandParentIndex).Nodes(ParentIndex).Nodes.Insert(SiblingNodeIndex, selected)
                        Cust_TV.SelectedNode = Cust_TV.Nodes(GrandParentIndex).Nodes(ParentIndex).Nodes(SiblingNodeIndex)
                    ElseIf MaxLevel > 0 Then
                        ParentIndex = Cust_TV.SelectedNode.Parent.Index
                        Dim selected As TreeNode = Cust_TV.SelectedNode.Clone
                        If Cust_TV.SelectedNode.IsExpanded = True Then
                            IsExpnded = True
                        Else
                            IsExpnded = False
                        End If

                        Cust_TV.SelectedNode.Remove()
                        Cust_TV.Nodes(ParentIndex).Nodes.Insert(SiblingNodeIndex, selected)

                        Cust_TV.SelectedNode = Cust_TV.Nodes(ParentIndex).Nodes(SiblingNodeIndex)
                        If IsExpnded = True Then
                            Cust_TV.SelectedNode.Expand()
                        ElseIf IsExpnded = False Then
                            Cust_TV.SelectedNode.Collapse()
                        End If
                    End If

                End If
            End If

            Cust_TV.SelectedNode.EnsureVisible()
            Cust_TV.Select()

        End If

        ' As in the Up handler, the commits happen only after the tree move, each on its own
        ' connection.
        ChildrenConnection.CommitTrans()
        ChildrenRecordset.Close()
        ChildrenConnection.Close()

        'sort treeview accounts
        If SameParent_ConnCount2.State = ObjectStateEnum.adStateOpen Then
            SameParent_ConnCount2.CommitTrans()
            SameParent_RecordsetCount2.Close()
            SameParent_ConnCount2.Close()
        End If

        If ChildrenConnCount3.State = ObjectStateEnum.adStateOpen Then
            ChildrenConnCount3.CommitTrans()
            ChildrenRecordsetCount3.Close()
            ChildrenConnCount3.Close()
        End If
        'sort treeview accounts

        Exit Sub
100:

        ' Rollback mirrors the Up handler, and the TreeView is left as it was when the error
        ' occurred.
        If ChildrenConnection.State = ObjectStateEnum.adStateOpen Then
            ChildrenConnection.RollbackTrans()
            ChildrenConnection.Close()
        End If
        If TempConnection.State = ObjectStateEnum.adStateOpen Then TempConnection.Close()

        If SameParent_ConnCount2.State = ObjectStateEnum.adStateOpen Then
            SameParent_ConnCount2.RollbackTrans()
            SameParent_ConnCount2.Close()
        End If
        If ChildrenConnCount3.State = ObjectStateEnum.adStateOpen Then
            ChildrenConnCount3.RollbackTrans()
            ChildrenConnCount3.Close()
        End If

    End Sub

    Private Sub CustDown_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustDown_Btm.EnabledChanged
        On Error Resume Next
        If CustDown_Btm.Enabled = True Then
            CustDown_Btm.BackColor = Color.LightGray
        Else
            CustDown_Btm.BackColor = Color.FromArgb(64, 64, 64)
        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes this handler ignore any error raised out of DeleteCust.
    ''' </summary>
    Private Sub CustDelete_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustDelete_Btm.Click
        On Error Resume Next
        DeleteCust()
    End Sub

    Private Sub CustDelete_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustDelete_Btm.EnabledChanged
        On Error Resume Next
        If CustDelete_Btm.Enabled = True Then _
            CustDelete_Btm.BackColor = Color.LightGray _
        Else _
            CustDelete_Btm.BackColor = Color.FromArgb(64, 64, 64)
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only where it is attached with AddHandler; it
    ''' does the same as CustDelete_Btm_Click.
    ''' </summary>
    Private Sub CustDelete_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next

        DeleteCust()
    End Sub

    ''' <summary>
    ''' One handler serves ten input controls and picks its action from the sender's Name. For an
    ''' editable field it paints the matching label with the highlight colour, bold font and white
    ''' text. The street, city, zip, country, phone and fax fields also highlight CustAddress_Lbl.
    ''' </summary>
    Private Sub CustAccount_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustAccount_Txt.GotFocus, CustAccDesc_Txt.GotFocus, CustomerID_Txt.GotFocus, CustCompanyName_Txt.GotFocus, _
                                                                                                   CustStreet_Txt.GotFocus, CustCity_Txt.GotFocus, CustZipCode_Txt.GotFocus, _
                                                                                                    CustCountry_Txt.GotFocus, CustPhoneNo_Mdt.GotFocus, CustFaxNo_Mdt.GotFocus
        On Error Resume Next

        Dim CustControl As Control = CType(sender, Control)
        ' Static keeps a single Font for this method on each form instance; it is created on the
        ' first focus and reused afterwards instead of being built anew each time.
        Static LCustAccount_LblFont As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)

        ' A read-only field exits before any label is painted, and a sender whose Name matches no
        ' case leaves every label unchanged.
        Select Case CustControl.Name
            Case "CustAccount_Txt"
                'Textbox is always enabled, so event handler must check for ReadOnly status
                If CustAccount_Txt.ReadOnly = True Then Exit Sub
                CustAccount_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustAccount_Lbl.Font = LCustAccount_LblFont
                CustAccount_Lbl.ForeColor = Color.White

            Case "CustAccDesc_Txt"
                'Textbox is always enabled, so event handler must check for ReadOnly status
                If CustAccDesc_Txt.ReadOnly = True Then Exit Sub
                CustAccDesc_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustAccDesc_Lbl.Font = LCustAccount_LblFont
                CustAccDesc_Lbl.ForeColor = Color.White

            Case "CustomerID_Txt"
                'Textbox is always enabled, so event handler must check for ReadOnly status
                If CustomerID_Txt.ReadOnly = True Then Exit Sub
                CustomerID_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustomerID_Lbl.Font = LCustAccount_LblFont
                CustomerID_Lbl.ForeColor = Color.White

            Case "CustCompanyName_Txt"
                'Textbox is always enabled, so event handler must check for ReadOnly status
                If CustCompanyName_Txt.ReadOnly = True Then Exit Sub
                CustCompanyName_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustCompanyName_Lbl.Font = LCustAccount_LblFont
                CustCompanyName_Lbl.ForeColor = Color.White

            Case "CustStreet_Txt"
                'Textbox is always enabled, so event handler must check for ReadOnly status
                If CustStreet_Txt.ReadOnly = True Then Exit Sub
                CustStreet_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustStreet_Lbl.Font = LCustAccount_LblFont
                CustStreet_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustAddress_Lbl.Font = LCustAccount_LblFont
                CustAddress_Lbl.ForeColor = Color.White

            Case "CustCity_Txt"
                'Textbox is always enabled, so event handler must check for ReadOnly status
                If CustCity_Txt.ReadOnly = True Then Exit Sub
                CustCity_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustCity_Lbl.Font = LCustAccount_LblFont
                CustCity_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustAddress_Lbl.Font = LCustAccount_LblFont
                CustAddress_Lbl.ForeColor = Color.White

            Case "CustZipCode_Txt"
                'Textbox is always enabled, so event handler must check for ReadOnly status
                If CustZipCode_Txt.ReadOnly = True Then Exit Sub
                CustZipCode_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustZipCode_Lbl.Font = LCustAccount_LblFont
                CustZipCode_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustAddress_Lbl.Font = LCustAccount_LblFont
                CustAddress_Lbl.ForeColor = Color.White

            Case "CustCountry_Txt"
                'Textbox is always enabled, so event handler must check for ReadOnly status
                If CustCountry_Txt.ReadOnly = True Then Exit Sub
                CustCountry_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustCountry_Lbl.Font = LCustAccount_LblFont
                CustCountry_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustAddress_Lbl.Font = LCustAccount_LblFont
                CustAddress_Lbl.ForeColor = Color.White

            Case "CustPhoneNo_Mdt"
                'MaskedTextbox is always enabled, so event handler must check for ReadOnly status
                If CustPhoneNo_Mdt.ReadOnly = True Then Exit Sub
                CustPhoneNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustPhoneNo_Lbl.Font = LCustAccount_LblFont
                CustPhoneNo_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustAddress_Lbl.Font = LCustAccount_LblFont
                CustAddress_Lbl.ForeColor = Color.White

            Case "CustFaxNo_Mdt"
                'MaskedTextbox is always enabled, so event handler must check for ReadOnly status
                If CustFaxNo_Mdt.ReadOnly = True Then Exit Sub
                CustFaxNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustFaxNo_Lbl.Font = LCustAccount_LblFont
                CustFaxNo_Lbl.ForeColor = Color.White
                CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                CustAddress_Lbl.Font = LCustAccount_LblFont
                CustAddress_Lbl.ForeColor = Color.White

        End Select
    End Sub

End Class
