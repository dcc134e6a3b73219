' Deletes the chart-of-accounts entry whose ID is in AccID_Txt. It refuses system entries and
' entries with posted balances, then closes the gap in its siblings' ordering, removes customer
' default rows, and drops the tree node before refreshing the button states. Delete opens a
' separate Jet connection for each read. COA deletes and renumbering updates run inside one
' transaction on Cn2, and customer row deletes run inside a second transaction on Cn4; both are
' committed at the end or rolled back in the error handler. SwitchToView returns the detail
' controls to read-only view mode.
Imports ADODB
Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs its checks before any write: the system-profile check, a confirmation prompt, then the
    ''' balances check. It only opens the transactional connections once all of these pass.
    ''' </summary>
    Public Sub Delete()
        Dim Acc_Type As String, Acc_Parent As String
        Dim BackLevel As Integer, CurLevel As Integer
        Dim ActIndex As Integer
        ' Any runtime error jumps to ErrHand, which closes whatever read connections are open and
        ' rolls back both transactions.
        On Error GoTo ErrHand

        Dim Cn1 As New Connection, RS1 As New Recordset
        Dim SQL As String, Acc_Name As String, ChildrenAccID As String
        Dim Cn2 As New Connection, RS2 As New Recordset
        Dim AddCatAccount As New Command
        Dim Cn3 As New Connection, RS3 As New Recordset
        Dim SQL3 As String
        Dim Cn6 As New Connection, RS6 As New Recordset
        Dim UpdCommand As New Command
        Dim SQL2 As String
        Dim Cn4 As New Connection, RS4 As New Recordset
        Dim AddCustAccount As New Command
        Dim ParentCount As Integer

        ' An empty ID text makes the method do nothing apart from the final state checks.
        If AccID_Txt.Text <> "" Then
            ' Replace doubles single quotes so an apostrophe in the ID stays inside the SQL string
            ' literal.
            SQL = "select * from COA where COA.Acc_ID='" & Replace(AccID_Txt.Text, "'", "''") & "'"
            Cn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            Cn1.Open()
            RS1.Open(SQL, Cn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If RS1.RecordCount > 0 Then
                RS1.MoveFirst()
                Acc_Type = CStr(RS1.Fields("Type").Value)
                Acc_Name = CStr(RS1.Fields("Account").Value)
                Acc_Parent = CStr(RS1.Fields("Parent").Value)
                CurLevel = CInt(RS1.Fields("level").Value)
                ' The column read is "level" followed by the entry's depth; for example, depth 3
                ' reads level3. This value serves below as the entry's position among its
                ' siblings.
                BackLevel = CInt(RS1.Fields("level" & CStr(CurLevel)).Value)
                ' Entries whose Profile is "System" are refused before any prompt or write.
                If RS1.Fields("Profile").Value = "System" Then
                    MsgBox("Account: " & Acc_Name & " is a system Account/Group. System accounts can't be deleted!", MsgBoxStyle.OkOnly)
                    RS1.Close()
                    Cn1.Close()
                    Exit Sub
                End If
                ' The node is highlighted red while the user confirms and is set back to black on
                ' refusal.
                Acc_TV.SelectedNode.BackColor = Color.Red
                If Acc_Type = "Account" Then
                    ' Both No and Cancel abort; only Yes continues.
                    If MsgBox("Are you sure you want to delete this account?", vbYesNoCancel) <> vbYes Then
                        RS1.Close()
                        Cn1.Close()
                        Acc_TV.SelectedNode.BackColor = Color.Black
                        Acc_TV.Select()
                        Me.Focus()
                        Exit Sub
                    End If
                Else
                    If MsgBox("Are you sure you want to delete this group?", vbYesNoCancel) <> vbYes Then
                        RS1.Close()
                        Cn1.Close()
                        Acc_TV.SelectedNode.BackColor = Color.Black
                        Acc_TV.Select()
                        Me.Focus()
                        Exit Sub
                    End If
                End If
            End If
            RS1.Close()
            Cn1.Close()

            If Acc_Type = "Account" Then
                SQL = "select * from Balances where Balances.Acc_ID='" & Replace(AccID_Txt.Text, "'", "''") & "'"
            Else
                ' A group matches by prefix: instr(...)=1 selects every Acc_ID that begins with
                ' the group ID. For example, group 12 matches 12 and 1205. This relies on
                ' descendant IDs starting with the group's ID.
                SQL = "select * from Balances where instr(balances.Acc_ID,'" & Replace(AccID_Txt.Text, "'", "''") & "')=1"
            End If
            Cn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            Cn1.Open()
            RS1.Open(SQL, Cn1, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' A single balance row in any year blocks the delete.
            If RS1.RecordCount > 0 Then
                If Acc_Type = "Account" Then
                    MsgBox("This account can not be deleted because amounts are posted to it in either this year or a previous fiscal year.")
                Else
                    MsgBox("This group can't be deleted because one (or more) of it's children accounts contain balances in either this year or a previous fiscal year.")
                End If
                RS1.Close()
                Cn1.Close()
                Me.Focus()
                Exit Sub
            End If
            RS1.Close()
            Cn1.Close()
            Cn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            Cn2.Open()
            ' The COA deletes and all level renumbering below go through AddCatAccount on Cn2, so
            ' they commit or roll back together.
            Cn2.BeginTrans()
            AddCatAccount.ActiveConnection = Cn2
            If Acc_Type = "Account" Then
                AddCatAccount.CommandText = "Delete from COA where COA.Acc_ID='" & Replace(AccID_Txt.Text, "'", "''") & "'"
                AddCatAccount.Execute()
            Else
                AddCatAccount.CommandText = "Delete from COA where COA.Acc_ID='" & Replace(AccID_Txt.Text, "'", "''") & "'"
                AddCatAccount.Execute()
                ' Removes every entry whose Parent starts with the group ID, which takes the
                ' group's descendants along with it.
                AddCatAccount.CommandText = "Delete from COA where instr(COA.Parent,'" & Replace(AccID_Txt.Text, "'", "''") & "') =1"
                AddCatAccount.Execute()
            End If
            ' Reads the siblings that share the deleted entry's parent, so their positions can be
            ' shifted.
            SQL3 = "select * from COA where COA.parent ='" & Replace(Acc_Parent, "'", "''") & "'"
            Cn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            Cn3.Open()
            RS3.Open(SQL3, Cn3, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If RS3.RecordCount > 0 Then
                RS3.MoveFirst()
                ParentCount = RS3.RecordCount - 1
                For A = 0 To ParentCount
                    ' Only siblings positioned after the deleted entry move up by one. For
                    ' example, if siblings sit at 1, 2, 3 and 4 and entry 2 is deleted, 3 and 4
                    ' become 2 and 3, while 1 stays unchanged.
                    If RS3.Fields("level" & CStr(CurLevel)).Value > BackLevel Then
                        ChildrenAccID = CStr(RS3.Fields("Acc_ID").Value)
                        AddCatAccount.CommandText = "Update COA set COA.level" & CStr(CurLevel) & "= " & RS3.Fields("level" & CStr(CurLevel)).Value - 1 & " where " & "COA.Acc_ID= '" & RS3.Fields("Acc_ID").Value & "'"
                        AddCatAccount.Execute()
                        ' When the shifted sibling is a group, every row whose Parent starts with
                        ' its ID also gets the same level column decremented. This keeps the
                        ' descendants' stored position at this depth in step with the moved group.
                        If RS3.Fields("Type").Value = "Group" Then
                            SQL2 = "Select * from COA where instr(COA.Parent,'" & Replace(ChildrenAccID, "'", "''") & "')=1"
                            Cn6.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                            Cn6.Open()
                            RS6.Open(SQL2, Cn6, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            If RS6.RecordCount > 0 Then
                                RS6.MoveFirst()
                                ' ParentCount is reused here, but the outer For bound was fixed
                                ' when that loop began, so the outer loop still visits every
                                ' sibling.
                                ParentCount = RS6.RecordCount - 1
                                For I = 0 To ParentCount
                                    AddCatAccount.CommandText = "Update COA set COA.level" & CStr(CurLevel) & "= " & RS6.Fields("level" & CStr(CurLevel)).Value - 1 & " where " & "COA.Acc_ID= '" & RS6.Fields("Acc_ID").Value & "'"
                                    AddCatAccount.Execute()
                                    RS6.MoveNext()
                                Next
                            End If
                            RS6.Close()
                            Cn6.Close()
                        End If
                    End If
                    RS3.MoveNext()
                Next
            End If
            RS3.Close()
            Cn3.Close()

            Cn4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            Cn4.Open()
            ' Customer default rows are deleted under their own transaction on Cn4.
            Cn4.BeginTrans()
            'Deleting customer default account
            AddCustAccount.ActiveConnection = Cn4
            ' Customer default rows are matched by exact ID for an account and by prefix for a group, so a group takes its customers' rows with it.
            If Acc_Type = "Account" Then
                AddCustAccount.CommandText = "Delete from Customers_Details where Customers_Details.Acc_ID='" & Replace(AccID_Txt.Text, "'", "''") & "'"
            Else
                AddCustAccount.CommandText = "Delete from Customers_Details where instr(Customers_Details.Acc_ID,'" & Replace(AccID_Txt.Text, "'", "''") & "')=1"
            End If
            AddCustAccount.Execute()
            'End of deleting customer default account
            If Not Acc_TV.SelectedNode.NextNode Is Nothing Then
                Acc_TV.SelectedNode = Acc_TV.SelectedNode.NextNode
                Acc_TV.SelectedNode.PrevNode.Remove()
            ElseIf Not Acc_TV.SelectedNode.PrevNode Is Nothing Then
                Acc_TV.SelectedNode = Acc_TV.SelectedNode.PrevNode
                Acc_TV.SelectedNode.NextNode.Remove()
            Else
                Acc_TV.SelectedNode = Acc_TV.SelectedNode.Parent
                Acc_TV.SelectedNode.FirstNode.Remove()
            End If
            Acc_TV.SelectedNode.EnsureVisible()
            Acc_TV.Select()
            ViewAccDetails()
            ' CTVSNodeIndex holds the new selection's position among its siblings and drives the
            ' Up/Down states below.
            CTVSNodeIndex = Acc_TV.SelectedNode.Index
            ' ActIndex is set only when the new selection is a root node; otherwise it keeps its
            ' initial 0, so the first root's child count decides the button states.
            If Acc_TV.SelectedNode.Parent Is Nothing Then
                ActIndex = Acc_TV.SelectedNode.Index
            End If
            ' When that root has no children, moving, deleting and expanding are disabled.
            If Acc_TV.Nodes(ActIndex).Nodes.Count = 0 Then
                Up_Btm.Enabled = False
                Down_Btm.Enabled = False
                Delete_Btm.Enabled = False
                Delete_Btm2.Enabled = False
                PlusMinus_Btm.Enabled = False
                Main_Frm.Delete_Tsm.Enabled = False
                PlusMinus_Btm.Enabled = False
            Else
                If Acc_TV.Nodes(ActIndex).Nodes.Count > 0 Then
                    Up_Btm.Enabled = True
                    Down_Btm.Enabled = True
                    Delete_Btm.Enabled = True
                    PlusMinus_Btm.Enabled = True
                    Main_Frm.Delete_Tsm.Enabled = True
                    PlusMinus_Btm.Enabled = True
                End If
            End If
            If Acc_TV.Nodes(ActIndex).Nodes.Count > 0 Then

                ' The last position disables Down, and if it is also the first, Up is disabled
                ' too. The first position disables Up only. A middle position leaves both buttons
                ' as set above.
                If CTVSNodeIndex = Acc_TV.SelectedNode.Parent.Nodes.Count - 1 Then
                    If CTVSNodeIndex = 0 Then
                        Up_Btm.Enabled = False
                        Down_Btm.Enabled = False
                    Else
                        Up_Btm.Enabled = True
                        Down_Btm.Enabled = False
                    End If
                Else
                    If CTVSNodeIndex = 0 Then
                        If Acc_TV.SelectedNode.Parent.Nodes.Count = 1 Then
                            Up_Btm.Enabled = False
                            Down_Btm.Enabled = False
                        Else
                            Up_Btm.Enabled = False
                            Down_Btm.Enabled = True
                        End If
                    End If
                End If
            Else
                Up_Btm.Enabled = False
                Down_Btm.Enabled = False
            End If
            Timer2.Enabled = True
            ' Shows the status text on the main form and starts its timer.
            NewInfo = "Account deleted!"
            Main_Frm.ToolStripStatusLabel.Text = NewInfo
            Main_Frm.InfoTimer.Enabled = True
            Timer2.Enabled = True
            SelectedNode = Acc_TV.SelectedNode.Text
            CTVSNodeIndex = Acc_TV.SelectedNode.Index
            ' Refreshes the details for the node that is now selected.
            ViewAccDetails()
            Cancel_Btm.Enabled = False
        End If
        ' The commits are reached only on the success path. When the ID text is empty, neither
        ' connection was opened, so both commits are skipped.
        If Cn2.State = ObjectStateEnum.adStateOpen Then
            Cn2.CommitTrans()
            Cn2.Close()
        End If
        If Cn4.State = ObjectStateEnum.adStateOpen Then
            Cn4.CommitTrans()
            Cn4.Close()
        End If
        Exit Sub
' Read connections are closed first. Then the two transactional connections roll back every COA
' and customer change made so far.
ErrHand:
        If RS1.State = ObjectStateEnum.adStateOpen Then RS1.Close()
        If Cn1.State = ObjectStateEnum.adStateOpen Then Cn1.Close()
        If RS3.State = ObjectStateEnum.adStateOpen Then RS3.Close()
        If Cn3.State = ObjectStateEnum.adStateOpen Then Cn3.Close()
        If RS6.State = ObjectStateEnum.adStateOpen Then RS6.Close()
        If Cn6.State = ObjectStateEnum.adStateOpen Then Cn6.Close()
        Acc_TV.SelectedNode.BackColor = Color.Black
        Acc_TV.Select()
        If Cn2.State = ObjectStateEnum.adStateOpen Then
            Cn2.RollbackTrans()
            Cn2.Close()
        End If
        If Cn4.State = ObjectStateEnum.adStateOpen Then
            Cn4.RollbackTrans()
            Cn4.Close()
        End If
        ' The error message is shown only when DBConnected is true after DBCheckCommunicated runs.
        DBCheckCommunicated()
        If DBConnected Then
            MsgBox("An error has occurred. Please try again later!", vbOKOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Locks the name, description, parent and type controls and clears both edit flags, so the
    ''' form shows the entry without allowing changes.
    ''' </summary>
    Public Sub SwitchToView()
        ' Any failing assignment is skipped and the remaining ones still run, so both flags end up
        ' False.
        On Error Resume Next
        Account_Txt.ReadOnly = True
        AccDesc_Txt.ReadOnly = True
        Parent_Cbx.Enabled = False
        Type_Cbx.Enabled = False
        Stat_Type_Lst.Enabled = True
        EditMode = False
        CreateMode = False
    End Sub
End Class
