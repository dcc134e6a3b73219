' Builds the customer-import tree from the COA table, switches the window between the Options and
' Chart of Accounts panels, and moves a selected account one place down among its siblings.
' Account order is held in the COA columns Level1 to Level3. Moving down swaps that ordinal
' between the selected row and the row below it, copies the new ordinal to each row whose Parent
' text starts with either swapped ID, and then moves the matching TreeView node. The database
' edits run on separate connections, each with its own transaction. These are committed only after
' the tree has been updated, or rolled back at Err1. Module-level values such as FolderPath,
' DBFileName, AR_ID, EditMode, CreateMode and CTVSNodeIndex are read and written here, so other
' code sees the same state.
Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds ImportCust_TV with two levels. The roots are the Group rows tagged Customer whose
    ''' Parent is AR_ID, and under each root are all rows whose Parent is that group's Acc_ID, both
    ''' sorted by the Level columns. Any exception closes whatever is still open, and the tree keeps
    ''' the nodes added up to that point.
    ''' </summary>
    Public Sub Populate_CustImport_TV()
        ' In VB.NET each name in "Dim a, b As New" gets its own new instance. Db1 and Rs1 are
        ' reopened and closed once per group inside the loop.
        Dim Db, Db1 As New ADODB.Connection
        Dim Rs, Rs1 As New ADODB.Recordset
        Try
            ImportCust_TV.Nodes.Clear()
            Dim Sql, Sql1 As String
            Dim Level, Level1 As Integer
            Dim NodeCount, SubNodeCount As Integer
            Dim Text As String

            NodeCount = 0 : SubNodeCount = 0
            ' Single quotes in AR_ID are doubled so the value stays inside the SQL string literal.
            Sql = "select * from COA where COA.Parent ='" & Replace(AR_ID, "'", "''") & "' " & _
                    "and COA.Tag='Customer' and COA.Type='Group' Order by COA.Level, COA.Level1, COA.Level2, COA.Level3"

            Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
            Db.Open()
            Rs.Open(Sql, Db, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The static cursor makes RecordCount usable, so each loop runs exactly RecordCount
            ' times and advances with MoveNext.
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()

                For Level = 0 To Rs.RecordCount - 1
                    If Show_CustImportID_Cbx.Checked Then
                        Text = Rs.Fields("Acc_ID").Value & " - " & Rs.Fields("Account").Value
                    Else
                        Text = Rs.Fields("Account").Value
                    End If
                    ' The tree was cleared first, so NodeCount always equals the index of the root
                    ' just added, and Nodes(NodeCount) addresses it. Roots are keyed by that
                    ' counter, and Name carries the Acc_ID.
                    ImportCust_TV.Nodes.Add(CStr(NodeCount), Text)
                    ImportCust_TV.Nodes(NodeCount).Name = Rs.Fields("Acc_ID").Value
                    ImportCust_TV.Nodes(NodeCount).EnsureVisible()

                    Sql1 = "select * from COA where COA.Parent='" & Replace(CStr(Rs.Fields("Acc_ID").Value), "'", "''") & "' Order by COA.Level, COA.Level1, COA.Level2, COA.Level3"

                    Db1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
                    Db1.Open()
                    Rs1.Open(Sql1, Db1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    If Rs1.RecordCount > 0 Then
                        Rs1.MoveFirst()
                        For Level1 = 0 To Rs1.RecordCount - 1
                            If Show_CustImportID_Cbx.Checked Then
                                Text = Rs1.Fields("Acc_ID").Value & " - " & Rs1.Fields("Account").Value
                            Else
                                Text = Rs1.Fields("Account").Value
                            End If
                            ' SubNodeCount is reset to zero after each group, so children go in at
                            ' 0, 1, 2 and keep the query's order. Children are keyed by Acc_ID.
                            ImportCust_TV.Nodes(NodeCount).Nodes.Insert(SubNodeCount, Rs1.Fields("Acc_ID").Value, Text)
                            ImportCust_TV.Nodes(NodeCount).Nodes(SubNodeCount).EnsureVisible()
                            SubNodeCount = SubNodeCount + 1
                            Rs1.MoveNext()
                        Next
                    End If
                    ' The same recordset and connection objects are reused for the next group, so
                    ' they must be closed before the next Open.
                    Rs1.Close()
                    Db1.Close()
                    NodeCount += 1
                    SubNodeCount = 0
                    Rs.MoveNext()
                Next
                ImportCust_TV.ExpandAll()
                ' This sits inside the RecordCount check, so Nodes(0) exists whenever this line
                ' runs.
                ImportCust_TV.Nodes(0).EnsureVisible()

            End If
            Rs.Close()
            Db.Close()
        Catch ex As Exception
            ' Cleanup goes in reverse order of opening, and only touches objects that are still
            ' open.
            If Rs1.State = ADODB.ObjectStateEnum.adStateOpen Then Rs1.Close()
            If Db1.State = ADODB.ObjectStateEnum.adStateOpen Then Db1.Close()
            If Rs.State = ADODB.ObjectStateEnum.adStateOpen Then Rs.Close()
            If Db.State = ADODB.ObjectStateEnum.adStateOpen Then Db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the tree so every label switches between "ID - name" and name only.
    ''' </summary>
    Private Sub Show_CustImportID_Cbx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Show_CustImportID_Cbx.CheckedChanged
        On Error Resume Next
        Populate_CustImport_TV()
    End Sub

    ''' <summary>
    ''' Does nothing when the database is unreachable. Otherwise it swaps panels, loads the saved
    ''' settings into the controls, and then opens the entries page by simulating its button click.
    ''' </summary>
    Private Sub Options_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Options_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If Not DBConnected Then Exit Sub

        First_Pnl.Visible = False
        Options_Pnl.Visible = True
        GetOptions()
        OptionsEntries_Btm.PerformClick()
    End Sub

    ''' <summary>
    ''' GetSettings runs first so the module values are current before each one is copied into its
    ''' control. Numeric settings become text for the combo boxes.
    ''' </summary>
    Public Sub GetOptions()
        On Error Resume Next
        GetSettings()

        ShowInfo_Chx.Checked = ShowInfo
        AutoOrderNo_Chx.Checked = AutoOrderNo
        AutoInvoiceNo_Chx.Checked = AutoInvoiceNo
        SOFolder_Txt.Text = SOFolder
        SIFolder_Txt.Text = SIFolder
        SOSaveFolder_Chx.Checked = SaveInSOFolder
        SISaveFolder_Chx.Checked = SaveInSIFolder
        AutoRefresh_Chx.Checked = AutoRefresh
        ExcludeZeros_Chx.Checked = ExcludeZeros
        ExpandLevel_Cbx.Text = CStr(Settings.ExpandLevel)
        Decimals_Cbx.Text = CStr(Decimals)
        Statusbar_Chx.Checked = Settings.Statusbar
        Toolbar_Chx.Checked = Settings.Toolbar
        Enable3D_Chx.Checked = Enable3D
        ChartType_Cbx.Text = ChartType
        VersionUpdate_Chx.Checked = VersionUpdate
    End Sub

    ''' <summary>
    ''' Exits at once if the panel is already showing. During an edit or create, only a Yes answer
    ''' discards both the customer and the account entry. No or Cancel leaves the current screen
    ''' untouched.
    ''' </summary>
    Private Sub COA_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles COA_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If Not DBConnected Then Exit Sub

        If COA_Pnl.Visible = True Then Exit Sub
        If EditMode = True Or CreateMode = True Then
            If MsgBox("You have to press the Save button to complete your entry! Would you like to cancel this entry? If you clicked Yes, the entry will not be saved.", MsgBoxStyle.YesNoCancel, "Accounts -- Chart of Accounts") = MsgBoxResult.Yes Then
                CancelCust()
                CustClearAll()
                Cancel()
                ClearAll()
            Else
                Exit Sub
            End If
        End If

        Customer_Pnl.Visible = False
        COA_Pnl.Visible = True
        COA_Pnl.Left = 0
        COA_Pnl.Top = 0
        COAEntry_Pnl.Left = 0
        COAEntry_Pnl.Top = 0
        Tools_Pnl.Visible = False
        CompanyInfo_Pnl.Visible = False

        ' The dark gray background marks the active button. Every other button in Tools_Pnl and
        ' Accounts_Pnl is reset to black.
        COA_Btm.BackColor = Color.FromArgb(64, 64, 64)

        For Each ctl As Control In Tools_Pnl.Controls
            ctl.BackColor = Color.Black
        Next

        For Each ctl As Control In Accounts_Pnl.Controls
            If ctl.Name <> "COA_Btm" Then
                ctl.BackColor = Color.Black
            End If
        Next

        Stat_Type_Lst.Text = "Balance Sheet"

        ' After the reload nothing is selected, so the move and delete buttons stay disabled until
        ' the user selects an account.
        ClearAll()
        Populate_COA_TV()
        Acc_TV.ExpandAll()
        Acc_TV.SelectedNode = Nothing
        Up_Btm.Enabled = False
        Down_Btm.Enabled = False
        Delete_Btm.Enabled = False
        Main_Frm.Delete_Tsm.Enabled = False
    End Sub

    ''' <summary>
    ''' Hides every child of MainBody_Pnl and then clicks COA_Btm, which chooses the panels that are
    ''' shown next.
    ''' </summary>
    Private Sub Accounts_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Accounts_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If Not DBConnected Then Exit Sub

        Accounts_Pnl.Visible = True
        Tools_Pnl.Visible = False

        For Each ctl As Object In Tools_Pnl.Controls
            If ctl.Name <> "Accounts_Btm" Then
                ctl.BackColor = Color.Black
            End If
        Next

        Main_Frm.FormTxt.Text = "Control\Tools\Accounts"
        For Each ctl As Object In MainBody_Pnl.Controls
            ctl.Visible = False
        Next
        COA_Btm.PerformClick()
    End Sub

    ''' <summary>
    ''' Edit and the second delete button are enabled only while an account ID is shown.
    ''' </summary>
    Private Sub AccID_Txt_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AccID_Txt.TextChanged
        On Error Resume Next
        If AccID_Txt.Text = "" Then
            Edit_Btm.Enabled = False
            Delete_Btm2.Enabled = False
        Else
            Edit_Btm.Enabled = True
            Delete_Btm2.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Any runtime error jumps to Err1, which rolls back every transaction that is still open.
    ''' </summary>
    Private Sub Down_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Down_Btm.Click
        On Error GoTo Err1
        Dim Level As Integer
        Dim AccType As String
        Dim YellowNode_Index As String
        Dim Db1, Db2 As New ADODB.Connection
        Dim Rs1, Rs2 As New ADODB.Recordset
        Dim Sql1, Sql2 As String
        Dim Db, Db3 As New ADODB.Connection
        Dim Rs, Rs3 As New ADODB.Recordset
        Dim Sql As String
        Dim SqlT, AccNo, Parent, [Type], Profile As String
        Dim Ind_Index, GP_Index As Integer
        Dim NCIndex, NNIndex, NPIndex As Integer
        Dim GLevel As Integer
        Dim CIsExpand As Boolean
        Dim YellowNodeLastChildIsExpanded As Boolean
        Dim YellowIsGroup As Boolean

        ' Root nodes have no siblings to swap with, so they cannot move.
        If Acc_TV.SelectedNode.Parent Is Nothing Then Exit Sub

        SqlT = "select * from COA where COA.Acc_ID ='" & Replace(Acc_TV.SelectedNode.Name, "'", "''") & "'"

        Db3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
        Db3.Open()
        Rs3.Open(SqlT, Db3, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If Rs3.RecordCount > 0 Then
            Rs3.MoveFirst()
            AccType = Rs3.Fields("Type").Value
            Level = Rs3.Fields("Level").Value
            ' Level names the column (Level1 to Level3) that holds this row's position among its
            ' siblings. For example, with Level = 2 and Level2 = 4, the row swaps with the sibling
            ' whose Level2 is 5.
            Ind_Index = Rs3.Fields("Level" & CStr(Level)).Value
            NNIndex = Ind_Index + 1
            AccNo = Rs3.Fields("Acc_ID").Value
            Parent = Rs3.Fields("Parent").Value
            [Type] = Rs3.Fields("Type").Value
            Profile = Rs3.Fields("Profile").Value

            ' The siblings are fetched in order of that same Level column.
            Sql = "select * from COA where COA.parent='" & Replace(Parent, "'", "''") & "' order by COA.level" & CStr(Level) & ""

            Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
            Db.Open()
            Db.BeginTrans()
            Rs.Open(Sql, Db, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                ' Rows are rewritten only when the number of siblings is greater than the current
                ' position value. Otherwise no ordinal changes in the database.
                If Rs.RecordCount > Ind_Index Then
                    While Not Rs.EOF
                        ' This swaps the two ordinals: the selected row takes NNIndex and its
                        ' lower neighbour takes Ind_Index. Update is called on every row,
                        ' including unchanged ones.
                        If Rs.Fields("level" & CStr(Level)).Value = Ind_Index Then
                            Rs.Fields("level" & CStr(Level)).Value = NNIndex
                        ElseIf Rs.Fields("level" & CStr(Level)).Value = NNIndex Then
                            Rs.Fields("level" & CStr(Level)).Value = Ind_Index
                            ' Keeps the swapped sibling's Acc_ID as text, so its
                            ' descendants can be renumbered below.
                            YellowNode_Index = Rs.Fields("Acc_ID").Value
                            YellowIsGroup = (CStr(Rs.Fields("Type").Value) = "Group")
                        End If
                        Rs.Update()
                        Rs.MoveNext()
                    End While
                End If
            End If

            If AccType = "Group" Then
                ' Descendants are matched where the Parent text begins with AccNo (InStr returns
                ' 1). Each one gets the moved account's new ordinal, so the subtree still sorts
                ' together with its root.
                Sql1 = "select * from COA where instr(COA.Parent,'" & Replace(AccNo, "'", "''") & "')=1"

                Db1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
                Db1.Open()
                ' Each connection opens its own transaction, and none is committed until the tree
                ' move below has finished.
                Db1.BeginTrans()
                Rs1.Open(Sql1, Db1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                If Rs1.RecordCount > 0 Then
                    Rs1.MoveFirst()
                    For GLevel = 0 To Rs1.RecordCount - 1
                        Rs1.Fields("level" & CStr(Level)).Value = NNIndex
                        Rs1.Update()
                        Rs1.MoveNext()
                    Next
                End If

            End If

            ' The lower sibling's descendants take the ordinal the sibling now holds.
            If YellowIsGroup Then
                Sql2 = "select * from COA where instr(COA.Parent,'" & Replace(YellowNode_Index, "'", "''") & "')=1"

                Db2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<database-password>"
                Db2.Open()
                Db2.BeginTrans()
                Rs2.Open(Sql2, Db2, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                If Rs2.RecordCount > 0 Then
                    Rs2.MoveFirst()
                    For GLevel = 0 To Rs2.RecordCount - 1
                        Rs2.Fields("level" & CStr(Level)).Value = Ind_Index
                        Rs2.Update()
                        Rs2.MoveNext()
                    Next
                End If
            End If

        End If

        ' The tree is changed to match the database. The node is cloned, removed, and reinserted
        ' one place lower under the same parent, addressed by an index path from the roots. A
        ' Level n node sits n steps below a root, so Level 3 needs the GP, NP and NC indices.
        If Not Acc_TV.SelectedNode Is Nothing Then
            CTVSNodeIndex = Acc_TV.SelectedNode.Index
            ' A last child has nothing below it, so the tree is left unchanged.
            If Not CTVSNodeIndex >= Acc_TV.SelectedNode.Parent.Nodes.Count - 1 Then
                If Level = 3 Then
                    NCIndex = Acc_TV.SelectedNode.Parent.Index
                    NPIndex = Acc_TV.SelectedNode.Parent.Parent.Index
                    GP_Index = Acc_TV.SelectedNode.Parent.Parent.Parent.Index

                    ' Clone copies the whole subtree. After Remove, the former next sibling moves
                    ' up into CTVSNodeIndex, so inserting at CTVSNodeIndex + 1 places the node
                    ' after it. For example, the child at index 2 of 5 ends up at index 3.
                    Dim GreenNode As TreeNode = CType(Acc_TV.SelectedNode.Clone, TreeNode)
                    Acc_TV.SelectedNode.Remove()
                    Acc_TV.Nodes(GP_Index).Nodes(NPIndex).Nodes(NCIndex).Nodes.Insert(CTVSNodeIndex + 1, GreenNode)
                    Acc_TV.SelectedNode = Acc_TV.Nodes(GP_Index).Nodes(NPIndex).Nodes(NCIndex).Nodes(CTVSNodeIndex + 1)

                ElseIf Level = 2 Then
                    NPIndex = Acc_TV.SelectedNode.Parent.Parent.Index
                    NCIndex = Acc_TV.SelectedNode.Parent.Index
                    Dim GreenNode As TreeNode = CType(Acc_TV.SelectedNode.Clone, TreeNode)

                    ' The expansion state is read before removal and reapplied to the reinserted
                    ' clone, which would otherwise keep the clone's own state.
                    If Acc_TV.SelectedNode.IsExpanded Then
                        CIsExpand = True
                    Else
                        CIsExpand = False
                    End If

                    Acc_TV.SelectedNode.Remove()
                    Acc_TV.Nodes(NPIndex).Nodes(NCIndex).Nodes.Insert(CTVSNodeIndex + 1, GreenNode)
                    Acc_TV.SelectedNode = Acc_TV.Nodes(NPIndex).Nodes(NCIndex).Nodes(CTVSNodeIndex + 1)

                    If CIsExpand = True Then
                        Acc_TV.SelectedNode.Expand()
                    ElseIf CIsExpand = False Then
                        Acc_TV.SelectedNode.Collapse()
                    End If

                ElseIf Level = 1 Then
                    NCIndex = Acc_TV.SelectedNode.Parent.Index

                    Dim GreenNode As TreeNode = CType(Acc_TV.SelectedNode.Clone, TreeNode)

                    ' At level 1, if the node and its first child are both expanded, the whole
                    ' subtree is expanded again. If only the node was expanded, only the node is
                    ' reopened.
                    If Acc_TV.SelectedNode.IsExpanded = True Then
                        CIsExpand = True
                        If Not Acc_TV.SelectedNode.Nodes(0) Is Nothing Then
                            If Acc_TV.SelectedNode.Nodes(0).IsExpanded = True Then
                                YellowNodeLastChildIsExpanded = True
                            Else
                                YellowNodeLastChildIsExpanded = False
                            End If
                        End If
                    Else
                        CIsExpand = False
                    End If

                    Acc_TV.SelectedNode.Remove()
                    Acc_TV.Nodes(NCIndex).Nodes.Insert(CTVSNodeIndex + 1, GreenNode)
                    Acc_TV.SelectedNode = Acc_TV.Nodes(NCIndex).Nodes(CTVSNodeIndex + 1)

                    If CIsExpand = True Then
                        If YellowNodeLastChildIsExpanded = True Then
                            Acc_TV.SelectedNode.ExpandAll()
                        Else
                            Acc_TV.SelectedNode.Expand()
                        End If
                    ElseIf CIsExpand = False Then
                        Acc_TV.SelectedNode.Collapse()
                    End If

                End If
            End If
        End If

        ' Keeps the moved node in view and gives focus back to the tree, so repeated moves can
        ' follow.
        Acc_TV.SelectedNode.EnsureVisible()
        Acc_TV.Select()

        ' A connection opened above only for a transaction is committed and closed here.
        If Db.State = ADODB.ObjectStateEnum.adStateOpen Then
            Db.CommitTrans()
            Rs.Close()
            Db.Close()
        End If

        If Db1.State = ADODB.ObjectStateEnum.adStateOpen Then
            Db1.CommitTrans()
            Rs1.Close()
            Db1.Close()
        End If

        If Db2.State = ADODB.ObjectStateEnum.adStateOpen Then
            Db2.CommitTrans()
            Rs2.Close()
            Db2.Close()
        End If

        ' Db3 was only read and had no transaction, so it is just closed.
        If Rs3.State = ADODB.ObjectStateEnum.adStateOpen Then Rs3.Close()
        If Db3.State = ADODB.ObjectStateEnum.adStateOpen Then Db3.Close()

        Exit Sub

' Every open transaction is rolled back, so the swap and both descendant updates are discarded
' together. The message is shown only if the database still answers.
Err1:
        If Db.State = ADODB.ObjectStateEnum.adStateOpen Then
            Db.RollbackTrans()
            Db.Close()
        End If

        If Db1.State = ADODB.ObjectStateEnum.adStateOpen Then
            Db1.RollbackTrans()
            Db1.Close()
        End If

        If Db2.State = ADODB.ObjectStateEnum.adStateOpen Then
            Db2.RollbackTrans()
            Db2.Close()
        End If

        If Rs3.State = ADODB.ObjectStateEnum.adStateOpen Then Rs3.Close()
        If Db3.State = ADODB.ObjectStateEnum.adStateOpen Then Db3.Close()

        DBCheckCommunicated()
        If Not DBConnected Then Exit Sub
        MsgBox("An error has occurred. Please try again later!", , Text)
    End Sub

    ''' <summary>
    ''' The button colour follows Enabled: light gray when usable, dark gray when not. The Down and
    ''' Delete handlers below use the same rule.
    ''' </summary>
    Private Sub Up_Btm_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Up_Btm.EnabledChanged
        On Error Resume Next
        If Up_Btm.Enabled Then
            Up_Btm.BackColor = Color.LightGray
        Else
            Up_Btm.BackColor = Color.FromArgb(64, 64, 64)
        End If
    End Sub

    ''' <summary>
    ''' Same colour rule as Up_Btm, applied to the Down button.
    ''' </summary>
    Private Sub Down_Btm_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Down_Btm.EnabledChanged
        On Error Resume Next
        If Down_Btm.Enabled Then
            Down_Btm.BackColor = Color.LightGray
        Else
            Down_Btm.BackColor = Color.FromArgb(64, 64, 64)
        End If
    End Sub

    ''' <summary>
    ''' Deletion is handled entirely by Delete.
    ''' </summary>
    Private Sub Delete_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Delete_Btm.Click
        On Error Resume Next
        Delete()
    End Sub

    ''' <summary>
    ''' Same colour rule as Up_Btm, applied to the Delete button.
    ''' </summary>
    Private Sub Delete_Btm_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Delete_Btm.EnabledChanged
        On Error Resume Next
        If Delete_Btm.Enabled Then
            Delete_Btm.BackColor = Color.LightGray
        Else
            Delete_Btm.BackColor = Color.FromArgb(64, 64, 64)
        End If
    End Sub

End Class
