' Maintains the chart-of-accounts screen. It moves an account one place up among its siblings,
' both in the COA table and in the tree view, and cycles how deeply the tree is expanded. It also
' highlights field labels while their controls have focus, cancels account and customer edits, and
' blinks an indicator light. Up_Btm_Click reads the selected row, swaps ordering numbers with the
' sibling above inside transactions, carries those numbers to the descendants of a Group, and then
' repositions the tree node to match. Cancel and CancelCust share the form-level EditMode and
' CreateMode flags. Timer1_Tick counts through a blink sequence in the form-level IntervalCount.
#Region "Imports"
Imports ADODB
#End Region

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps the selected account's ordering number in the Level&lt;n&gt; column with the sibling
    ''' just above, renumbers descendants when the row is a Group, then moves the tree node to
    ''' index-1 under the same parent. Any runtime error jumps to ErrorHandler. That includes an
    ''' error from reading Parent when no node is selected.
    ''' </summary>
    Private Sub Up_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Up_Btm.Click
        On Error GoTo ErrorHandler
        ' AccDBConn only reads the selected row and never begins a transaction, so the exit paths
        ' close it without a commit or rollback.
        Dim AccDBConn As New Connection
        Dim RS As New Recordset
        Dim SQL As String
        Dim Acc_type As String
        Dim NextID As String
        Dim LevelNo, CurrentLvl As Integer

        ' Each of the three updating connections below holds its own transaction, and they are
        ' committed one after another at the end rather than as a single unit.
        Dim ChildDBConn As New Connection
        Dim ChildRS As New Recordset
        Dim ChildSQL As String
        Dim ChildAccID As String
        Dim ChildType As String
        Dim ChildParent As String
        Dim ChildProfile As String

        Dim OtherDBConn As New Connection
        Dim OtherRS As New Recordset
        Dim OtherSQL As String

        Dim OtherOtherDBConn As New Connection
        Dim OtherOtherRS As New Recordset
        Dim OtherOtherSQL As String

        ' Root nodes have no Parent, so they skip both the database renumbering and the tree move.
        If Not Acc_TV.SelectedNode.Parent Is Nothing Then

            ' Doubling apostrophes keeps a quote inside the node name from ending the SQL string
            ' literal early.
            SQL = "select * from COA where COA.Acc_ID ='" & Replace(Acc_TV.SelectedNode.Name, "'", "''") & "'"
            AccDBConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            AccDBConn.Open()
            RS.Open(SQL, AccDBConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If RS.RecordCount > 0 Then
                RS.MoveFirst()
                Acc_type = RS.Fields("Type").Value

                ' Every later query and update builds its column name from LevelNo, so a Level
                ' value with no matching Level<n> column raises an error and lands in
                ' ErrorHandler.
                LevelNo = RS.Fields("Level").Value ' using this to get value of the level no = to 1 or 2 or 3 and is the field name
                CurrentLvl = RS.Fields("Level" & LevelNo).Value ' get current ordering no. eg 1 or 2 or 3

                Dim PreviousLvl As Integer ' get the ordering no of next acc
                ' Example: a row at position 3 gives PreviousLvl 2, the slot of the sibling it
                ' swaps with. A row at position 0 would give -1, which is why the renumbering
                ' below requires CurrentLvl > 0.
                PreviousLvl = CurrentLvl - 1
                ChildAccID = RS.Fields("Acc_ID").Value
                ChildParent = RS.Fields("Parent").Value
                ChildType = RS.Fields("Type").Value
                ChildProfile = RS.Fields("Profile").Value

                ' Loads every sibling sharing this row's Parent, including the selected row,
                ' sorted by the active ordering column.
                ChildSQL = "select * from COA where COA.parent='" & Replace(ChildParent, "'", "''") & "' order by COA.level" & LevelNo & ""

                ChildDBConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                ChildDBConn.Open()
                ' The transaction begins before the recordset opens, so every sibling update can
                ' be undone by RollbackTrans in ErrorHandler.
                ChildDBConn.BeginTrans()
                ChildRS.Open(ChildSQL, ChildDBConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                If ChildRS.RecordCount > 0 Then
                    ChildRS.MoveFirst()
                    If CurrentLvl > 0 Then
                        Do While Not ChildRS.EOF
                            ' Swap example with CurrentLvl 3: the row holding 3 becomes 2, the row
                            ' holding 2 becomes 3, and every other sibling keeps its number. If no
                            ' sibling holds PreviousLvl, the selected row still drops to it and
                            ' NextID stays empty.
                            If ChildRS.Fields("level" & LevelNo).Value = CurrentLvl Then
                                ChildRS.Fields("level" & LevelNo).Value = PreviousLvl  'current lvl is index... l0 = 0, 1, 2, 3...
                            ElseIf ChildRS.Fields("level" & LevelNo).Value = PreviousLvl Then ' when equals to next lvl, assign using currentlvl
                                ChildRS.Fields("level" & LevelNo).Value = CurrentLvl ' assign next no to current id
                                NextID = ChildRS.Fields("Acc_ID").Value ' so that we can use this value next time
                            End If
                            ' Update is called for every row, including rows whose number did not
                            ' change.
                            ChildRS.Update()
                            ChildRS.MoveNext()
                        Loop
                    End If
                End If

                ' For a Group row, the descendants are given the group's new number in the same
                ' Level<n> column so they keep sorting with it.
                If Acc_type = "Group" AndAlso CurrentLvl > 0 Then

                    ' instr(...)=1 is a prefix test: it matches any row whose Parent text begins
                    ' with the group's Acc_ID, not only rows whose Parent equals it.
                    OtherSQL = "select * from COA where instr(COA.Parent,'" & Replace(ChildAccID, "'", "''") & "')=1"

                    OtherDBConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                    OtherDBConn.Open()
                    OtherDBConn.BeginTrans()
                    OtherRS.Open(OtherSQL, OtherDBConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                    If OtherRS.RecordCount > 0 Then
                        OtherRS.MoveFirst()

                        ' Loops RecordCount times instead of testing EOF; the static cursor fixes
                        ' the count at the moment the recordset opens.
                        For x As Integer = 0 To OtherRS.RecordCount - 1
                            OtherRS.Fields("level" & LevelNo).Value = PreviousLvl
                            OtherRS.Update()

                            OtherRS.MoveNext()
                        Next
                    End If

                    ' NextID is set only when a sibling held PreviousLvl. That sibling's
                    ' descendants then take CurrentLvl, the mirror of the step above. This runs
                    ' only when the selected row is a Group, whatever the sibling's own Type.
                    If NextID <> "" Then
                        OtherOtherSQL = "select * from COA where instr(COA.Parent,'" & Replace(NextID, "'", "''") & "')=1"

                        OtherOtherDBConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                        OtherOtherDBConn.Open()
                        OtherOtherDBConn.BeginTrans()
                        OtherOtherRS.Open(OtherOtherSQL, OtherOtherDBConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                        If OtherOtherRS.RecordCount > 0 Then
                            OtherOtherRS.MoveFirst()

                            For k As Integer = 0 To OtherOtherRS.RecordCount - 1
                                OtherOtherRS.Fields("level" & LevelNo).Value = CurrentLvl
                                OtherOtherRS.Update()

                                OtherOtherRS.MoveNext()
                            Next
                        End If
                    End If

                End If


            End If

            ' The tree is rearranged after the database updates but before they are committed, so
            ' an error raised here still rolls those updates back.
            If Not Acc_TV.SelectedNode Is Nothing Then
                ' Move node of treeview up
                CTVSNodeIndex = Acc_TV.SelectedNode.Index 'get the current selectednode index, the index is in a order from 0 onwards
                Dim NextCTVSNodeIndex As Integer
                ' Both branches yield index-1, so the last-child test does not change the result.
                If CTVSNodeIndex = Acc_TV.SelectedNode.Parent.Nodes.Count - 1 Then
                    NextCTVSNodeIndex = CTVSNodeIndex - 1
                Else
                    NextCTVSNodeIndex = CTVSNodeIndex - 1
                End If

                ' A node at index 0 is already the first child, so the tree is left as it is.
                If CTVSNodeIndex > 0 Then
                    ' LevelNo decides how many parent indices are read, and the new position is
                    ' then reached again from Acc_TV.Nodes. The indices are captured before
                    ' Remove, because the removed node no longer has a Parent afterwards.
                    If LevelNo = 3 Then
                        ' Clone and Move node
                        Dim LParentIndex, GrandLParentIndex, GGrandLParentIndex As Integer
                        LParentIndex = Acc_TV.SelectedNode.Parent.Index
                        GrandLParentIndex = Acc_TV.SelectedNode.Parent.Parent.Index
                        GGrandLParentIndex = Acc_TV.SelectedNode.Parent.Parent.Parent.Index
                        ' The node and its subtree are cloned, the original is removed, and the
                        ' clone is inserted one slot earlier and selected. This level does not
                        ' record or restore expansion state.
                        Dim CloneNode As Windows.Forms.TreeNode = Acc_TV.SelectedNode.Clone
                        Acc_TV.SelectedNode.Remove()
                        Acc_TV.Nodes(GGrandLParentIndex).Nodes(GrandLParentIndex).Nodes(LParentIndex).Nodes.Insert(NextCTVSNodeIndex, CloneNode)
                        Acc_TV.SelectedNode = Acc_TV.Nodes(GGrandLParentIndex).Nodes(GrandLParentIndex).Nodes(LParentIndex).Nodes(NextCTVSNodeIndex)

                    ElseIf LevelNo = 2 Then
                        Dim LParentIndex, GrandLParentIndex As Integer
                        Dim ExpandL2 As Boolean
                        GrandLParentIndex = Acc_TV.SelectedNode.Parent.Parent.Index
                        LParentIndex = Acc_TV.SelectedNode.Parent.Index

                        Dim CloneNode As Windows.Forms.TreeNode = Acc_TV.SelectedNode.Clone
                        ' Expansion state is read before Remove and reapplied to the inserted
                        ' clone afterwards.
                        If Acc_TV.SelectedNode.IsExpanded Then
                            ExpandL2 = True
                        Else
                            ExpandL2 = False
                        End If
                        Acc_TV.SelectedNode.Remove()
                        Acc_TV.Nodes(GrandLParentIndex).Nodes(LParentIndex).Nodes.Insert(NextCTVSNodeIndex, CloneNode)
                        Acc_TV.SelectedNode = Acc_TV.Nodes(GrandLParentIndex).Nodes(LParentIndex).Nodes(NextCTVSNodeIndex)
                        If ExpandL2 = True Then
                            Acc_TV.SelectedNode.Expand()
                        ElseIf ExpandL2 = False Then
                            Acc_TV.SelectedNode.Collapse()
                        End If

                    ElseIf LevelNo = 1 Then
                        Dim LParentIndex As Integer
                        Dim ExpandL1, ExpandL2 As Boolean

                        LParentIndex = Acc_TV.SelectedNode.Parent.Index

                        Dim CloneNode As Windows.Forms.TreeNode = Acc_TV.SelectedNode.Clone
                        If Acc_TV.SelectedNode.IsExpanded Then
                            ExpandL1 = True
                            ' Only the first child's state decides between ExpandAll for the whole
                            ' subtree and Expand for the node itself.
                            If Acc_TV.SelectedNode.Nodes(0) IsNot Nothing Then
                                If Acc_TV.SelectedNode.Nodes(0).IsExpanded Then
                                    ExpandL2 = True
                                Else
                                    ExpandL2 = False
                                End If
                            End If
                        Else
                            ExpandL1 = False
                        End If

                        Acc_TV.SelectedNode.Remove()
                        Acc_TV.Nodes(LParentIndex).Nodes.Insert(NextCTVSNodeIndex, CloneNode)
                        Acc_TV.SelectedNode = Acc_TV.Nodes(LParentIndex).Nodes(NextCTVSNodeIndex)
                        If ExpandL1 = True Then
                            If ExpandL2 = True Then
                                Acc_TV.SelectedNode.ExpandAll()
                            ElseIf ExpandL2 = False Then
                                Acc_TV.SelectedNode.Expand()
                            End If
                        ElseIf ExpandL1 = False Then
                            Acc_TV.SelectedNode.Collapse()
                        End If
                    End If
                End If

            End If
            ' Scrolls the tree to the moved node and gives focus back to the tree control.
            Acc_TV.SelectedNode.EnsureVisible()
            Acc_TV.Select()

        End If

        ' Commits run in order: siblings first, then the group's descendants, then the swapped
        ' sibling's descendants. Each recordset is closed after its own commit.
        If ChildDBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            ChildDBConn.CommitTrans()

            ChildRS.Close()
            ChildDBConn.Close()
        End If

        ' The group connections are opened only for Group accounts, so only those are committed
        ' here.
        If OtherDBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            OtherDBConn.CommitTrans()

            OtherRS.Close()
            OtherDBConn.Close()
        End If

        If OtherOtherDBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            OtherOtherDBConn.CommitTrans()

            OtherOtherRS.Close()
            OtherOtherDBConn.Close()
        End If

        ' AccDBConn carried no transaction, so it is only closed.
        If AccDBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            RS.Close()
            AccDBConn.Close()
        End If

        Exit Sub

' Reached on any runtime error. Each updating connection that is still open is rolled back and
' then closed.
ErrorHandler:
        If ChildDBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            ChildDBConn.RollbackTrans()
            ChildDBConn.Close()
        End If

        If OtherDBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            OtherDBConn.RollbackTrans()
            OtherDBConn.Close()
        End If

        If OtherOtherDBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            OtherOtherDBConn.RollbackTrans()
            OtherOtherDBConn.Close()
        End If

        If AccDBConn.State = ADODB.ObjectStateEnum.adStateOpen Then
            AccDBConn.Close()
        End If

        ' The error message appears only when DBConnected is True after DBCheckCommunicated runs;
        ' otherwise the handler ends without a message.
        DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Each click steps ExpandLevel down one depth and then wraps around. At 3 it collapses
    ''' third-level nodes and becomes 2, at 2 it collapses second-level nodes and becomes 1, at 1 it
    ''' collapses the roots and becomes 0, and at 0 it expands everything and becomes 3. The button
    ''' shows the minus image only after the full expand.
    ''' </summary>
    Private Sub PlusMinus_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles PlusMinus_Btm.Click

        Dim s1, s2 As Integer
        Dim z As Integer

        ' Any exception is swallowed, for example Nodes(0) failing on an empty tree. Steps already
        ' done before the exception stay applied.
        Try
            If ExpandLevel = 3 Then
                ' Collapses only the nodes two steps below each root, so roots and their direct
                ' children stay open.
                For s1 = 0 To Acc_TV.Nodes.Count - 1
                    For s2 = 0 To Acc_TV.Nodes.Item(s1).Nodes.Count - 1
                        For z = 0 To Acc_TV.Nodes.Item(s1).Nodes.Item(s2).Nodes.Count - 1
                            Acc_TV.Nodes.Item(s1).Nodes.Item(s2).Nodes.Item(z).Collapse()
                        Next
                    Next
                Next
                ExpandLevel = 2
                PlusMinus_Btm.BackgroundImage = My.Resources.button_plus_blue48x48
            ElseIf ExpandLevel = 2 Then 'collapse L2
                For s1 = 0 To Acc_TV.Nodes.Count - 1
                    For s2 = 0 To Acc_TV.Nodes.Item(s1).Nodes.Count - 1
                        Acc_TV.Nodes.Item(s1).Nodes.Item(s2).Collapse()
                    Next
                Next
                ExpandLevel = 1
                PlusMinus_Btm.BackgroundImage = My.Resources.button_plus_blue48x48
            ElseIf ExpandLevel = 1 Then 'collapse L1
                For s1 = 0 To Acc_TV.Nodes.Count - 1
                    Acc_TV.Nodes.Item(s1).Collapse()
                Next
                ExpandLevel = 0
            ElseIf ExpandLevel = 0 Then 'expand all
                Acc_TV.ExpandAll()
                ExpandLevel = 3
                PlusMinus_Btm.BackgroundImage = My.Resources.button_minus_blue48x48
            End If

            ' The selection is moved to the first root, and the move and delete commands are
            ' turned off along with it.
            Up_Btm.Enabled = False
            Down_Btm.Enabled = False
            Delete_Btm.Enabled = False
            Main_Frm.Delete_Tsm.Enabled = False

            Acc_TV.SelectedNode = Acc_TV.Nodes(0)
            Acc_TV.Select()
            Acc_TV.Nodes(0).EnsureVisible() 'make selecte node visible
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the tree panel disables the move, delete and expand buttons and the main menu's
    ''' delete item, and cancels any account edit through CancelEdit. On Error Resume Next lets the
    ''' remaining lines run even if one of them fails.
    ''' </summary>
    Private Sub COA_TV_Pnl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles COA_TV_Pnl.LostFocus
        On Error Resume Next

        Up_Btm.Enabled = False
        Down_Btm.Enabled = False
        Delete_Btm.Enabled = False
        PlusMinus_Btm.Enabled = False

        CancelEdit()

        Main_Frm.Delete_Tsm.Enabled = False

    End Sub

    ''' <summary>
    ''' Toggling the checkbox clears the tree and fills it again; errors in either call are ignored.
    ''' </summary>
    Private Sub Show_ID_Cbx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Show_ID_Cbx.CheckedChanged

        On Error Resume Next

        ClearAll()
        Populate_COA_TV()

    End Sub

    ''' <summary>
    ''' One handler serves both text boxes and tells them apart by control name. A label is
    ''' highlighted only when its box is editable. The Static font is created on the first call and
    ''' reused on every later call.
    ''' </summary>
    Private Sub Account_Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Account_Txt.GotFocus, AccDesc_Txt.GotFocus

        On Error Resume Next
        Dim ctl As Control = CType(sender, Control)
        Static FBold As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)


        If ctl.Name = "Account_Txt" Then
            If Account_Txt.ReadOnly = False Then
                Account_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                Account_Lbl.Font = FBold
                Account_Lbl.ForeColor = Color.White
            End If
        ElseIf ctl.Name = "AccDesc_Txt" Then
            If AccDesc_Txt.ReadOnly = False Then
                AccDesc_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                AccDesc_Lbl.Font = FBold
                AccDesc_Lbl.ForeColor = Color.White
            End If

        End If
    End Sub

    ''' <summary>
    ''' Unlike the text box handler, these labels are highlighted without checking whether their
    ''' control is editable.
    ''' </summary>
    Private Sub Type_Cbx_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Type_Cbx.GotFocus, Parent_Cbx.GotFocus, Stat_Type_Lst.GotFocus

        On Error Resume Next
        Dim ctl As Control = CType(sender, Control)
        Static FBold As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)

        If ctl.Name = "Stat_Type_Lst" Then
            StatType_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            StatType_Lbl.Font = FBold
            StatType_Lbl.ForeColor = Color.White
        ElseIf ctl.Name = "Type_Cbx" Then
            LineType_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            LineType_Lbl.Font = fbold
            LineType_Lbl.ForeColor = Color.White
        ElseIf ctl.Name = "Parent_Cbx" Then
            Parent_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            Parent_Lbl.Font = FBold
            Parent_Lbl.ForeColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Applies the same amber, bold highlight to the customer type and parent labels.
    ''' </summary>
    Private Sub CustType_Cbx_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CustType_Cbx.GotFocus, CustParent_Cbx.GotFocus

        On Error Resume Next
        Dim ctl As Control = CType(sender, Control)
        Static FBold As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)

        If ctl.Name = "CustType_Cbx" Then
            CustType_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CustType_Lbl.ForeColor = Color.White
            CustType_Lbl.Font = FBold
        ElseIf ctl.Name = "CustParent_Cbx" Then
            CustParent_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CustParent_Lbl.ForeColor = Color.White
            CustParent_Lbl.Font = FBold
        End If

    End Sub

    ''' <summary>
    ''' Restores the dark grey, 8-point regular look when focus leaves. There is no editable check,
    ''' so this also runs for controls that were never highlighted.
    ''' </summary>
    Private Sub Parent_Cbx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Parent_Cbx.LostFocus, Type_Cbx.LostFocus, Stat_Type_Lst.LostFocus

        On Error Resume Next
        Dim ctl As Control = CType(sender, Control)
        Static FReg As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

        If ctl.Name = "Stat_Type_Lst" Then
            StatType_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            StatType_Lbl.Font = FReg
            StatType_Lbl.ForeColor = Color.White
        ElseIf ctl.Name = "Type_Cbx" Then
            LineType_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            LineType_Lbl.Font = FReg
            LineType_Lbl.ForeColor = Color.White
        ElseIf ctl.Name = "Parent_Cbx" Then
            Parent_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            Parent_Lbl.Font = FReg
            Parent_Lbl.ForeColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Resets the two text box labels whether or not the box was editable when it gained focus.
    ''' </summary>
    Private Sub AccDesc_Txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles AccDesc_Txt.LostFocus, Account_Txt.LostFocus

        On Error Resume Next
        Dim ctl As Control = CType(sender, Control)
        Static FReg As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

        If ctl.Name = "Account_Txt" Then
            Account_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            Account_Lbl.Font = FReg
            Account_Lbl.ForeColor = Color.White
        ElseIf ctl.Name = "AccDesc_Txt" Then
            AccDesc_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            AccDesc_Lbl.Font = FReg
            AccDesc_Lbl.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Passes the click to Cancel, with any error ignored.
    ''' </summary>
    Private Sub Cancel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        On Error Resume Next
        Cancel()

    End Sub

    ''' <summary>
    ''' Cancels a customer edit or create. The edit branch is tested first and clears both flags, so
    ''' when both flags are set only the edit branch runs.
    ''' </summary>
    Public Sub CancelCust()

        On Error Resume Next
        LightIndicator_Osp2.BackColor = Color.FromArgb(64, 64, 64)

        If EditMode = True Then
            EditMode = False
            CreateMode = False
            CustCancelEdit()
            ViewCustDetails() 'to retrieve the original data
            CustCancel_Btm.Enabled = False
            CustSave_Btm.Enabled = False
            CustEdit_Btm.Enabled = True
            CustNew_Btm.Enabled = True
            CustDelete_Btm2.Enabled = True
            CustDelete_Btm.Enabled = True
            CustAccount_Txt.ReadOnly = True
            CustAccDesc_Txt.ReadOnly = True
            CustomerID_Txt.ReadOnly = True
            CustCompanyName_Txt.ReadOnly = True
            CustStreet_Txt.ReadOnly = True
            CustCity_Txt.ReadOnly = True
            CustZipCode_Txt.ReadOnly = True
            CustCountry_Txt.ReadOnly = True
            CustPhoneNo_Mdt.ReadOnly = True
            CustFaxNo_Mdt.ReadOnly = True
            CustPlusMinus_Btm.Enabled = True
            CustTV_Pnl.Enabled = True

            ' Puts the selected node back to black and white, because the blink timer may have
            ' left it lime.
            If Not Cust_TV.SelectedNode Is Nothing Then
                Cust_TV.SelectedNode.BackColor = Color.Black
                Cust_TV.SelectedNode.ForeColor = Color.White
            End If


            ' These assignments override the ones just above. After an edit is cancelled, Edit and
            ' CustDelete_Btm2 end disabled while CustDelete_Btm stays enabled.
            CustCancel_Btm.Enabled = False
            CustSave_Btm.Enabled = False
            CustEdit_Btm.Enabled = False
            CustNew_Btm.Enabled = True
            CustDelete_Btm2.Enabled = False

        End If

        If CreateMode = True Then
            CreateMode = False
            EditMode = False


            ' Cancelling a create clears every customer field and both combo selections, including
            ' SelectedItem, so no earlier choice remains.
            CustCancelCreate()
            CustClearAll()
            CustAccount_Txt.Text = ""
            CustAccDesc_Txt.Text = ""
            CustType_Cbx.Text = ""
            CustType_Cbx.SelectedItem = Nothing
            CustParent_Cbx.Text = ""
            CustParent_Cbx.SelectedItem = Nothing
            CustomerID_Txt.Text = ""
            CustCompanyName_Txt.Text = ""
            CustPhoneNo_Mdt.Text = ""
            CustFaxNo_Mdt.Text = ""
            CustStreet_Txt.Text = ""
            CustCity_Txt.Text = ""
            CustZipCode_Txt.Text = ""
            CustCountry_Txt.Text = ""

            CustCancel_Btm.Enabled = False
            CustSave_Btm.Enabled = False
            CustEdit_Btm.Enabled = False
            CustNew_Btm.Enabled = True
            CustDelete_Btm2.Enabled = False
            CustPlusMinus_Btm.Enabled = True

        End If

        ' Backgrounds return to lavender in both branches, and also when neither flag was set.
        CustAccount_Txt.BackColor = Color.Lavender
        CustAccDesc_Txt.BackColor = Color.Lavender
        CustType_Cbx.BackColor = Color.Lavender
        CustParent_Cbx.BackColor = Color.Lavender
        CustomerID_Txt.BackColor = Color.Lavender
        CustCompanyName_Txt.BackColor = Color.Lavender
        CustStreet_Txt.BackColor = Color.Lavender
        CustCity_Txt.BackColor = Color.Lavender
        CustZipCode_Txt.BackColor = Color.Lavender
        CustCountry_Txt.BackColor = Color.Lavender
        CustPhoneNo_Mdt.BackColor = Color.Lavender
        CustFaxNo_Mdt.BackColor = Color.Lavender

        ' The status text is posted and InfoTimer started even when nothing was being edited.
        NewInfo = "Customer entry is cancelled!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True

        ' When another form opened this one, this form closes and that form is shown modally.
        ' ShowDialog blocks here until that form closes.
        If Not FromForm Is Nothing Then
            NewfromAccSelect = ""
            Close()
            FromForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Account counterpart of CancelCust with the same flag order: the edit branch clears
    ''' CreateMode, so the create branch runs only when only CreateMode was set.
    ''' </summary>
    Public Sub Cancel()

        On Error Resume Next
        LightIndicator_Osp.BackColor = Color.FromArgb(64, 64, 64)

        If EditMode = True Then
            EditMode = False
            CreateMode = False


            CancelEdit()
            Stat_Type_Lst.Enabled = True
            ViewAccDetails() 'to retrieve the original data
            Cancel_Btm.Enabled = False
            Delete_Btm2.Enabled = False
            Edit_Btm.Enabled = True
            New_Btm.Enabled = True
            Delete_Btm.Enabled = True
            Account_Txt.ReadOnly = True
            AccDesc_Txt.ReadOnly = True
            COA_TV_Pnl.Enabled = True
            PlusMinus_Btm.Enabled = True

            If Not Acc_TV.SelectedNode Is Nothing Then
                Acc_TV.SelectedNode.BackColor = Color.Black
                Acc_TV.SelectedNode.ForeColor = Color.White
            End If
        End If

        ' Create cancel leaves Save, Edit and Delete_Btm2 disabled and only New enabled, ready for
        ' a fresh entry.
        If CreateMode = True Then
            CreateMode = False
            EditMode = False

            CancelCreate()
            Account_Txt.Text = ""
            AccDesc_Txt.Text = ""
            Type_Cbx.Text = ""
            Type_Cbx.SelectedItem = Nothing
            Parent_Cbx.Text = ""
            Parent_Cbx.SelectedItem = Nothing
            New_Btm.Enabled = True
            Cancel_Btm.Enabled = False
            Save_Btm.Enabled = False
            Edit_Btm.Enabled = False
            Delete_Btm2.Enabled = False
            PlusMinus_Btm.Enabled = True
        End If

        ' Show_ID_Cbx is re-enabled on every cancel, so the tree can be rebuilt with or without
        ' IDs again.
        Show_ID_Cbx.BackColor = Color.FromArgb(64, 64, 64)
        Show_ID_Cbx.Enabled = True

        Account_Txt.BackColor = Color.Lavender
        AccDesc_Txt.BackColor = Color.Lavender
        Parent_Cbx.BackColor = Color.Lavender
        Type_Cbx.BackColor = Color.Lavender

        NewInfo = "Account entry is cancelled"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' IntervalCount rises by 100 on each tick, so it counts ticks rather than time. From 0 to 1400
    ''' takes 15 ticks, and then every highlight returns to grey or black and the timer stops.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Timer1.Tick

        On Error Resume Next

        ' Resetting IntervalCount to 0 lets the next Timer1.Enabled start a full blink cycle from
        ' the beginning.
        If IntervalCount >= 1400 Then
            LightIndicator_Osp.BackColor = Color.FromArgb(64, 64, 64)
            LightIndicator_Osp2.BackColor = Color.FromArgb(64, 64, 64)
            If Not Acc_TV.SelectedNode Is Nothing Then
                Acc_TV.SelectedNode.BackColor = Color.Black
                Acc_TV.SelectedNode.ForeColor = Color.White
            End If

            If Not Cust_TV.SelectedNode Is Nothing Then
                Cust_TV.SelectedNode.BackColor = Color.Black
                Cust_TV.SelectedNode.ForeColor = Color.White
            End If

            IntervalCount = 0
            Timer1.Enabled = False

        Else

            ' The on ticks are 0, 100, 300, 500, 700, 900, 1000, 1100 and 1200, giving four single
            ' flashes and then a steady run. Example: at 200 and 400 both indicators go grey.
            If IntervalCount = 0 Or IntervalCount = 100 Or IntervalCount = 300 Or _
              IntervalCount = 500 Or IntervalCount = 700 Or IntervalCount = 900 Or _
              IntervalCount = 1000 Or IntervalCount = 1100 Or IntervalCount = 1200 Then

                LightIndicator_Osp.BackColor = Color.Lime   ' to make visible the light for the "on" portion of blink
                LightIndicator_Osp2.BackColor = Color.Lime
                ' Tree nodes are turned lime here but are not reset on off ticks, so they stay
                ' lime until the final reset at 1400; only the two indicators actually flash.
                If Not Acc_TV.SelectedNode Is Nothing Then
                    Acc_TV.SelectedNode.BackColor = Color.Lime
                    Acc_TV.SelectedNode.ForeColor = Color.Black
                End If

                If Not Cust_TV.SelectedNode Is Nothing Then
                    Cust_TV.SelectedNode.BackColor = Color.Lime
                    Cust_TV.SelectedNode.ForeColor = Color.Black
                End If
            Else

                LightIndicator_Osp.BackColor = Color.FromArgb(64, 64, 64)
                LightIndicator_Osp2.BackColor = Color.FromArgb(64, 64, 64)

            End If

            IntervalCount = IntervalCount + 100
        End If
    End Sub

End Class
