''' <summary>
''' Lets the user build an ordered list of accounts (TV_S) from a chart-of-accounts tree (TV_M),
''' then hands that list to FinancialStatements_Frm as its account filter. Load builds TV_M from the
''' COA table and fills the group combo. If FinancialStatements_Frm already holds a filter, Load
''' rebuilds TV_S by matching the saved Acc_IDs against node keys in TV_M. The search box and the
''' group combo each replace the contents of TV_M, and emptying either one rebuilds the full tree.
''' The four move buttons reorder TV_S by exchanging Text, images and Name between fixed node
''' positions, and they rely on CTVSNodeIndex staying equal to the selected index. On OK,
''' SelectionMade turns TV_S into rows in DG_Details, which are copied to
''' FinancialStatements_Frm.DG_Filter; Add, Remove, the TV_S key handler and Validating keep that
''' form's AccFiltered flag and two of its controls in step with whether TV_S is empty.
''' </summary>
Public Class AccountScr2_Frm
    ''' <summary>
    ''' Position of the selected node in TV_S, set only by TV_S_AfterSelect, and -1 until something
    ''' is selected there. TV_S holds only root nodes, so this is the node's place in the list.
    ''' Every move button sets SelectedNode after it moves values, so AfterSelect keeps this equal
    ''' to SelectedNode.Index.
    ''' </summary>
    Public CTVSNodeIndex As Integer = -1
    ''' <summary>
    ''' Index of the selected TV_M node within its own sibling collection, not within the whole
    ''' tree. Add_Btm_Click adds only when this is above -1. Load selects the first root, which
    ''' raises AfterSelect and sets it to 0.
    ''' </summary>
    Public CTVMNodeIndex As Integer = -1
    ''' <summary>
    ''' Closing does no saving; FinancialStatements_Frm.DG_Filter changes only in OK_Btm_Click.
    ''' </summary>
    Private Sub AccountScr2_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub AccountScr2_Frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
        End If
    End Sub
    ''' <summary>
    ''' TV_M must be built before the filter restore below, because that code searches TV_M by key
    ''' and the lines that follow select Nodes(0). Setting the group combo text to empty rebuilds
    ''' the full tree through its TextChanged handler, but only if the combo held text before.
    ''' </summary>
    Private Sub AccountScr2_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under On Error Resume Next a failing statement, such as indexing Nodes(0) of an empty
        ' tree, is skipped and loading goes on with the next statement.
        On Error Resume Next
        Populate_ExpMatser_TV()
        '---------------------------------------------------------------------------
        ' Populate Group filter
        Populate_GroupFilter()
        '-------------------------------------------------------------------------
        'this will ensure that when you enter this screen and untill you collapse the node, manually
        ' you will see the first items
        TV_M.SelectedNode = TV_M.Nodes(0)
        ' Scrolls the first root into view so the list opens at its top.
        TV_M.Nodes(0).EnsureVisible()
        '----------------------------------------------------------
        GroupFilter_Cbx.Text = ""
        ' ----------------------------------------------------------------
        ' Check Filtering 
        'If account has been filtered from financial statement forms....list them in
        ' the selected box
        ' account names are stored in accfilter_dg
        '---------------------------------------------
        If (FinancialStatements_Frm.AccFiltered = True) And (FinancialStatements_Frm.DG_Filter.Rows.Count > 0) Then
            '-------------------------------------
            DG_Details.Rows.Clear()
            ' The restore runs only when FinancialStatements_Frm reports an active filter and its
            ' DG_Filter has rows. Otherwise TV_S is simply emptied.
            Dim I, K, J, L, M, N As Integer
            Dim RecCount1, RecCount2, RecCount3, RecCount4 As Integer
            ' Copies DG_Filter cell by cell into DG_Details, using the DG_Details column count, so
            ' both grids need the six-column layout that SelectionMade writes. Column 0 holds the
            ' Acc_ID.
            For I = 0 To FinancialStatements_Frm.DG_Filter.Rows.Count - 1
                DG_Details.Rows.Add()
                For K = 0 To DG_Details.Columns.Count - 1
                    DG_Details.Item(K, I).Value = FinancialStatements_Frm.DG_Filter.Item(K, I).Value
                Next K
            Next I
            '-----------------------------------------------------------------------------
            TV_S.Nodes.Clear()
            ' For each restored row, walks the TV_M roots and four nested levels, comparing each
            ' node's Name (its Acc_ID key) with column 0. A match is added to TV_S as a flat root
            ' node, so TV_S ends up in the saved row order. For example, rows for IDs B then A
            ' give TV_S the list B, A. A node more than five levels deep is never found.
            For I = 0 To DG_Details.Rows.Count - 1
                For K = 0 To TV_M.Nodes.Count - 1
                    ' The search descends only into a node whose Name does not match. The copy
                    ' keeps the key, text and image, and it uses ImageIndex for both the normal
                    ' and the selected image.
                    If TV_M.Nodes(K).Name = DG_Details.Item(0, I).Value Then
                        TV_S.Nodes.Add(TV_M.Nodes(K).Name, TV_M.Nodes(K).Text, TV_M.Nodes(K).ImageIndex, TV_M.Nodes(K).ImageIndex)
                    Else
                        '-------------------------------level1
                        RecCount1 = TV_M.Nodes(K).Nodes.Count
                        If RecCount1 > 0 Then
                            For J = 0 To RecCount1 - 1
                                If TV_M.Nodes(K).Nodes(J).Name = DG_Details.Item(0, I).Value Then
                                    TV_S.Nodes.Add(TV_M.Nodes(K).Nodes(J).Name, TV_M.Nodes(K).Nodes(J).Text, TV_M.Nodes(K).Nodes(J).ImageIndex, TV_M.Nodes(K).Nodes(J).ImageIndex)
                                Else
                                    ' Same test one level down. Each level repeats the pattern of
                                    ' checking the node, then its children if it does not match.
                                    RecCount2 = TV_M.Nodes(K).Nodes(J).Nodes.Count
                                    If RecCount2 > 0 Then
                                        'level 2 .....................
                                        For L = 0 To RecCount2 - 1
                                            If TV_M.Nodes(K).Nodes(J).Nodes(L).Name = DG_Details.Item(0, I).Value Then
                                                TV_S.Nodes.Add(TV_M.Nodes(K).Nodes(J).Nodes(L).Name, TV_M.Nodes(K).Nodes(J).Nodes(L).Text, TV_M.Nodes(K).Nodes(J).Nodes(L).ImageIndex, TV_M.Nodes(K).Nodes(J).Nodes(L).ImageIndex)
                                            Else
                                                RecCount3 = TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes.Count
                                                If RecCount3 > 0 Then
                                                    'level 3 .....................
                                                    For M = 0 To RecCount3 - 1
                                                        If TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).Name = DG_Details.Item(0, I).Value Then
                                                            TV_S.Nodes.Add(TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).Name, TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).Text, TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).ImageIndex, TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).ImageIndex)
                                                        Else
                                                            ' This is the deepest level searched; its children
                                                            ' are compared, but nothing below them is.
                                                            RecCount4 = TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).Nodes.Count
                                                            If RecCount4 > 0 Then
                                                                For N = 0 To RecCount4 - 1
                                                                    If TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).Nodes(N).Name = DG_Details.Item(0, I).Value Then
                                                                        TV_S.Nodes.Add(TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).Nodes(N).Name, TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).Nodes(N).Text, TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).Nodes(N).ImageIndex, TV_M.Nodes(K).Nodes(J).Nodes(L).Nodes(M).Nodes(N).ImageIndex)
                                                                    End If
                                                                Next N
                                                            End If
                                                        End If
                                                    Next M
                                                End If
                                            End If
                                        Next L
                                    End If
                                End If
                            Next J
                        End If
                    End If
                Next K
            Next I
        Else
            ' With no active filter, the selection list starts empty.
            TV_S.Nodes.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds TV_M from the whole COA table under two fixed roots, and clears DG_Details as well.
    ''' Load calls this before it refills DG_Details from the filter, so that order must be kept.
    ''' </summary>
    Sub Populate_ExpMatser_TV()
        Dim Sql As String
        Dim AccCode As String
        Dim searchIndex As Integer
        Dim I As Integer
        Dim SearchedList As TreeNode()
        Dim ParentImageIndex As Integer
        Dim CHeight, TVHeight, ptsize As Integer
        Dim ConE As New ADODB.Connection            ' For Statement type
        Dim RstExpStr As New ADODB.Recordset     ' For all statement type
        Try
            ' Both the tree and the resolved rows are cleared, so no node or row from an earlier
            ' build survives.
            TV_M.Nodes.Clear()
            DG_Details.Rows.Clear()
            Dim ConO As New ADODB.Connection            ' For Statement type
            Dim RstOpExp As New ADODB.Recordset
            '************************************
            TV_M.Nodes.Add("Balance Sheet", "Balance Sheet", 6, 6)
            TV_M.Nodes.Add("Profit & Loss", "Profit & Loss", 6, 6)
            '*************************
            Sql = "select * from COA Order by COA.LevelA ,  COA.Level0, COA.level, COA.Level1, COA.Level2, COA.Level3"
            ConE.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
            ConE.Open()
            RstExpStr.Open(Sql, ConE, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If RstExpStr.RecordCount > 0 Then
                RstExpStr.MoveFirst()
                For I = 0 To RstExpStr.RecordCount - 1
                    ' Only the display text depends on ShowAccID. With Acc_ID 1100 and Account
                    ' Cash the text is "1100-Cash", otherwise "Cash". The node key is the Acc_ID
                    ' in both cases, so lookups by key do not change.
                    If ShowAccID = True Then
                        AccCode = RstExpStr.Fields("Acc_ID").Value & "-" & RstExpStr.Fields("Account").Value
                    Else
                        AccCode = RstExpStr.Fields("Account").Value
                    End If
                    ' Leaf accounts get image 5 and group rows get image 1; the two roots use 6.
                    If RstExpStr.Fields("Type").Value = "Account" Then
                        ParentImageIndex = 5
                    Else
                        ParentImageIndex = 1
                    End If
                    ' Level picks how deep the parent chain goes. For a level-2 row with Level0=0
                    ' and Level1=2, the parent is root(LevelA).Nodes(0).Nodes(2), and the row is
                    ' inserted at position Level2 with Acc_ID as its key. A row whose Level is not
                    ' 0–3 is skipped.
                    If RstExpStr.Fields("Level").Value = 0 Then
                        TV_M.Nodes.Item(RstExpStr.Fields("LevelA").Value).Nodes.Insert(RstExpStr.Fields("Level0").Value, RstExpStr.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                    ElseIf RstExpStr.Fields("Level").Value = 1 Then
                        TV_M.Nodes.Item(RstExpStr.Fields("LevelA").Value).Nodes.Item(RstExpStr.Fields("Level0").Value).Nodes.Insert(RstExpStr.Fields("Level1").Value, RstExpStr.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                    ElseIf RstExpStr.Fields("Level").Value = "2" Then
                        TV_M.Nodes.Item(RstExpStr.Fields("LevelA").Value).Nodes.Item(RstExpStr.Fields("Level0").Value).Nodes.Item(RstExpStr.Fields("Level1").Value).Nodes.Insert(RstExpStr.Fields("Level2").Value, RstExpStr.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                    ElseIf RstExpStr.Fields("level").Value = "3" Then
                        TV_M.Nodes.Item(RstExpStr.Fields("LevelA").Value).Nodes.Item(RstExpStr.Fields("Level0").Value).Nodes.Item(RstExpStr.Fields("Level1").Value).Nodes.Item(RstExpStr.Fields("Level2").Value).Nodes.Insert(RstExpStr.Fields("Level3").Value, RstExpStr.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                    End If
                    ' The loop runs RecordCount times and advances by hand, so each record is read
                    ' once.
                    RstExpStr.MoveNext()
                Next I
            End If
            ' The recordset and connection are closed before the tree is expanded and searched.
            RstExpStr.Close()
            ConE.Close()
            TV_M.Nodes.Item(0).EnsureVisible()
            ' Expands every level so the whole chart shows at once.
            TV_M.ExpandAll()
            '-------------------------------------------
            If NewfromAccSelect <> "" Then
                SearchedList = TV_M.Nodes.Find(NewfromAccSelect, True)
                searchIndex = 0
                For I = 0 To SearchedList.Length - 1
                    TV_M.SelectedNode = SearchedList(I)
                Next I
                TV_M.Select()
                NewfromAccSelect = ""
            Else
                TV_M.Nodes.Item(0).EnsureVisible()
            End If
            '-------------------------------------------
        Catch ex As Exception
            ' On any failure, closes whatever is still open. The branch below reads DBConnected
            ' after DBCheckCommunicated runs: false disposes the form, and true shows a generic
            ' message.
            If RstExpStr.State <> ADODB.ObjectStateEnum.adStateClosed Then RstExpStr.Close()
            If ConE.State <> ADODB.ObjectStateEnum.adStateClosed Then ConE.Close()
            DBCheckCommunicated()
            If DBConnected = False Then
                Dispose()
                GC.Collect()
            Else
                MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Turns TV_S into DG_Details rows, in list order. Each node's Name is used as an Acc_ID in a
    ''' COA query, and the first matching record fills one row. An ID with no COA record adds no
    ''' row; rowcounter keeps the rows contiguous, so DG_Details can end up shorter than TV_S.
    ''' </summary>
    Sub SelectionMade()
        ''*******************************************
        Dim CoanRst As ADODB.Recordset, CoanCon As ADODB.Connection
        Dim NewRst As ADODB.Recordset, NewCon As ADODB.Connection
        Dim SQl As String, rowcounter As Integer
        Dim CurrentID As String
        Try
            DG_Details.Rows.Clear()
            CoanCon = New ADODB.Connection
            NewCon = New ADODB.Connection
            CoanRst = New ADODB.Recordset
            NewRst = New ADODB.Recordset
            CoanCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
            CoanCon.Open()
            NewCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
            NewCon.Open()
            ' rowcounter is the next free grid row; it is not the TV_S index, because skipped IDs
            ' add no row.
            rowcounter = 0
            ' Add items of TV-s to Ds_Filter
            For I As Integer = 0 To TV_S.Nodes.Count - 1
                ' Apostrophes in the ID are doubled so the Jet string literal stays intact; O'B
                ' becomes O''B.
                SQl = "select * from COA Where COA.Acc_ID='" & Replace(TV_S.Nodes(I).Name, "'", "''") & "' Order by COA.LevelA DESC,  COA.Level0, COA.level, COA.Level1, COA.Level2, COA.Level3"
                CoanRst.Open(SQl, CoanCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' Only the first record of the result is used for each ID.
                If CoanRst.RecordCount > 0 Then
                    CoanRst.MoveFirst()
                    DG_Details.Rows.Add()
                    ' Column layout 0–5: Acc_ID, Account, Acc_Desc, LevelA, Level, Type. Load
                    ' matches column 0 against node keys, so Acc_ID must stay first.
                    DG_Details.Item(0, rowcounter).Value = CoanRst.Fields("Acc_ID").Value
                    DG_Details.Item(1, rowcounter).Value = CoanRst.Fields("Account").Value
                    DG_Details.Item(2, rowcounter).Value = CoanRst.Fields("Acc_Desc").Value
                    DG_Details.Item(3, rowcounter).Value = CoanRst.Fields("LevelA").Value
                    DG_Details.Item(4, rowcounter).Value = CoanRst.Fields("Level").Value
                    DG_Details.Item(5, rowcounter).Value = CoanRst.Fields("Type").Value
                    rowcounter += 1
100:                CoanRst.MoveNext()
                End If
                ' The same Recordset object is reopened for the next ID, and opening one that is
                ' still open fails, so it is closed on every pass.
                CoanRst.Close()
            Next I
            CoanCon.Close()
            NewCon.Close()
        Catch ex As Exception
            ' On failure the connections are closed, and DG_Details keeps whatever rows were added
            ' before the error.
            If CoanCon IsNot Nothing AndAlso CoanCon.State <> ADODB.ObjectStateEnum.adStateClosed Then CoanCon.Close()
            If NewCon IsNot Nothing AndAlso NewCon.State <> ADODB.ObjectStateEnum.adStateClosed Then NewCon.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Resolves the selection, then sets FinancialStatements_Frm to match. With rows, it is marked
    ''' filtered and its controls and DG_Filter are updated. With none, the filter is cleared and
    ''' the saved statement type is restored.
    ''' </summary>
    Private Sub OK_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Btm.Click
        '*****************************************************
        On Error Resume Next
        ' Must run first: the decision below depends on DG_Details, not on TV_S. If none of the
        ' selected IDs has a COA record, the filter is cleared.
        SelectionMade()
        ' update account filtered variable in the accounts screen
        If DG_Details.Rows.Count > 0 Then
            ' Turns off ExpandLevel and AccountsOnly, turns on Clear Filter, shows image 1 of
            ' ImageList1 on the filter button, and clears the statement-type choice.
            FinancialStatements_Frm.AccFiltered = True
            FinancialStatements_Frm.ExpandLevel_Btm.Enabled = False
            FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = True
            FinancialStatements_Frm.FilterAccounts_Btm.Image = FinancialStatements_Frm.ImageList1.Images(1)
            FinancialStatements_Frm.Stat_Type_Lst.SelectedItem = Nothing
            FinancialStatements_Frm.AccountsOnly_Mitem.Enabled = False
            '---------------------------------------
            ' add items to financial_Statement_frm account filter datagrid FinancialStatements_Frm.Dg_Filter
            FinancialStatements_Frm.DG_Filter.Rows.Clear()
            For I As Integer = 0 To DG_Details.Rows.Count - 1
                FinancialStatements_Frm.DG_Filter.Rows.Add()
                For K As Integer = 0 To DG_Details.Columns.Count - 1
                    FinancialStatements_Frm.DG_Filter.Item(K, I).Value = DG_Details.Item(K, I).Value
                Next K
            Next I
            '-------------------------------------------------------------------------
            'reload TV account filter in financial statement screen
            '-------------------------------------------------
            FinancialStatements_Frm.Populate_AccSelection_TV()
        Else
            FinancialStatements_Frm.AccFiltered = False
            FinancialStatements_Frm.ExpandLevel_Btm.Enabled = True
            FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = False
            FinancialStatements_Frm.AccountsOnly_Mitem.Enabled = True
            FinancialStatements_Frm.DG_Filter.Rows.Clear()
            ' Puts back the statement type held in FilterStatType, because the filtered branch
            ' sets the selection to Nothing.
            FinancialStatements_Frm.Stat_Type_Lst.Text = FinancialStatements_Frm.FilterStatType
            FinancialStatements_Frm.Populate_AccSelection_TV()
        End If
        '*****************************************************
        If AutoRefresh = True Then
            ' Reruns the statements only after the filter state is fully set.
            FinancialStatements_Frm.Run()
        End If
        Close()
        '*****************************************************
    End Sub
    ''' <summary>
    ''' DG_Filter is left untouched, but Add, Remove, the TV_S key handler and Validating may
    ''' already have changed AccFiltered and the two menu/button states on FinancialStatements_Frm.
    ''' </summary>
    Private Sub Cancel_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click
        Close()
    End Sub
    Private Sub TV_S_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_S.AfterSelect
        ' TV_S has only roots, so this index is the list position the move buttons work on.
        CTVSNodeIndex = TV_S.SelectedNode.Index
    End Sub
    Private Sub TV_M_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_M.AfterSelect
        ' Index within the node's sibling collection; Add only tests that it is above -1.
        CTVMNodeIndex = TV_M.SelectedNode.Index
    End Sub
    Private Sub TV_M_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TV_M.DoubleClick
        ' Double-click runs the Add logic, so it behaves the same as pressing Add.
        Add_Btm_Click(Add_Btm, AcceptButton)
    End Sub
    ''' <summary>
    ''' Moves the selected entry up one place. Text, both image indexes and Name are exchanged with
    ''' the node above; the node objects do not move. With A, B, C and B selected, the list becomes
    ''' B, A, C, and index 0 is selected, which sets CTVSNodeIndex to 0. At the top it only
    ''' reselects the node.
    ''' </summary>
    Private Sub Up_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Up_Btm.Click
        'DG_Details    TV1
        Dim PText As String
        Dim PImage As Integer
        Dim PSelImage As Integer
        Dim CText As String
        Dim CImage As Integer
        Dim CSelImage As Integer
        Try
            '----------------------------------------------------
            If TV_S.Nodes.Count > 0 Then
                If Not TV_S.SelectedNode Is Nothing Then
                    If CTVSNodeIndex > 0 Then
                        PText = TV_S.Nodes(TV_S.SelectedNode.Index - 1).Text
                        PImage = TV_S.Nodes(TV_S.SelectedNode.Index - 1).ImageIndex
                        PSelImage = TV_S.Nodes(TV_S.SelectedNode.Index - 1).SelectedImageIndex
                        CText = TV_S.Nodes(TV_S.SelectedNode.Index).Text
                        CImage = TV_S.Nodes(TV_S.SelectedNode.Index).ImageIndex
                        CSelImage = TV_S.Nodes(TV_S.SelectedNode.Index).SelectedImageIndex
                        '-------------------------------------------------'
                        TV_S.Nodes(TV_S.SelectedNode.Index - 1).Text = CText
                        TV_S.Nodes(TV_S.SelectedNode.Index - 1).ImageIndex = CImage
                        TV_S.Nodes(TV_S.SelectedNode.Index - 1).SelectedImageIndex = CSelImage
                        TV_S.Nodes(TV_S.SelectedNode.Index).Text = PText
                        TV_S.Nodes(TV_S.SelectedNode.Index).ImageIndex = PImage
                        TV_S.Nodes(TV_S.SelectedNode.Index).SelectedImageIndex = PSelImage
                        ' Name has to move with the text, because SelectionMade reads Name as the
                        ' Acc_ID. Without this the list would show the new order but resolve to
                        ' the old IDs.
                        Dim PName As String = TV_S.Nodes(TV_S.SelectedNode.Index - 1).Name
                        TV_S.Nodes(TV_S.SelectedNode.Index - 1).Name = TV_S.Nodes(TV_S.SelectedNode.Index).Name
                        TV_S.Nodes(TV_S.SelectedNode.Index).Name = PName
                        ' Uses CTVSNodeIndex - 1, which is the upper slot only while CTVSNodeIndex
                        ' equals SelectedNode.Index.
                        TV_S.SelectedNode = TV_S.Nodes(CTVSNodeIndex - 1)
                        TV_S.Select()
                    Else
                        TV_S.SelectedNode = TV_S.Nodes(CTVSNodeIndex)
                        TV_S.Select()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of Up: exchanges the selected entry with the one below and selects that lower slot.
    ''' The guard stops at Count - 1, where the node is only reselected.
    ''' </summary>
    Private Sub Down_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Down_Btm.Click
        'DG_Details    TV1
        Dim PText As String
        Dim PImage As Integer
        Dim PSelImage As Integer
        Dim CText As String
        Dim CImage As Integer
        Dim CSelImage As Integer
        Try
            '----------------------------------------------------
            If TV_S.Nodes.Count > 0 Then
                If Not TV_S.SelectedNode Is Nothing Then
                    If CTVSNodeIndex < (TV_S.Nodes.Count - 1) Then
                        PText = TV_S.Nodes(TV_S.SelectedNode.Index).Text
                        PImage = TV_S.Nodes(TV_S.SelectedNode.Index).ImageIndex
                        PSelImage = TV_S.Nodes(TV_S.SelectedNode.Index).SelectedImageIndex
                        CText = TV_S.Nodes(TV_S.SelectedNode.Index + 1).Text
                        CImage = TV_S.Nodes(TV_S.SelectedNode.Index + 1).ImageIndex
                        CSelImage = TV_S.Nodes(TV_S.SelectedNode.Index + 1).SelectedImageIndex
                        '-------------------------------------------------'
                        TV_S.Nodes(TV_S.SelectedNode.Index).Text = CText
                        TV_S.Nodes(TV_S.SelectedNode.Index).ImageIndex = CImage
                        TV_S.Nodes(TV_S.SelectedNode.Index).SelectedImageIndex = CSelImage
                        TV_S.Nodes(TV_S.SelectedNode.Index + 1).Text = PText
                        TV_S.Nodes(TV_S.SelectedNode.Index + 1).ImageIndex = PImage
                        TV_S.Nodes(TV_S.SelectedNode.Index + 1).SelectedImageIndex = PSelImage
                        ' Name moves with the text so each slot still resolves to the ID it now
                        ' shows.
                        Dim PName As String = TV_S.Nodes(TV_S.SelectedNode.Index).Name
                        TV_S.Nodes(TV_S.SelectedNode.Index).Name = TV_S.Nodes(TV_S.SelectedNode.Index + 1).Name
                        TV_S.Nodes(TV_S.SelectedNode.Index + 1).Name = PName
                        TV_S.SelectedNode = TV_S.Nodes(CTVSNodeIndex + 1)
                        TV_S.Select()
                    Else
                        TV_S.SelectedNode = TV_S.Nodes(CTVSNodeIndex)
                        TV_S.Select()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves the selected entry to the top. Its values are saved first, then each slot from the
    ''' selection down to 1 takes the values of the slot above, and slot 0 gets the saved values.
    ''' With A, B, C, D and C selected, the list becomes C, A, B, D. At index 0 it only reselects.
    ''' </summary>
    Private Sub DUp_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DUp_Btm.Click
        Dim PText As String
        Dim PImage As Integer
        Dim PSelImage As Integer
        Dim CText As String
        Dim CImage As Integer
        Dim CSelImage As Integer
        Try
            '----------------------------------------------------
            If TV_S.Nodes.Count > 0 Then
                If Not TV_S.SelectedNode Is Nothing Then
                    PText = TV_S.Nodes(0).Text
                    PImage = TV_S.Nodes(0).ImageIndex
                    PSelImage = TV_S.Nodes(0).SelectedImageIndex
                    CText = TV_S.Nodes(TV_S.SelectedNode.Index).Text
                    CImage = TV_S.Nodes(TV_S.SelectedNode.Index).ImageIndex
                    CSelImage = TV_S.Nodes(TV_S.SelectedNode.Index).SelectedImageIndex
                    ' Saved before the loop, because the loop's first pass overwrites the selected
                    ' slot.
                    Dim CName As String = TV_S.Nodes(TV_S.SelectedNode.Index).Name
                    If CTVSNodeIndex > 0 Then
                        For I As Integer = CTVSNodeIndex To 0 Step -1
                            If I = 0 Then
                                TV_S.Nodes(I).Text = CText
                                TV_S.Nodes(I).ImageIndex = CImage
                                TV_S.Nodes(I).SelectedImageIndex = CSelImage
                                TV_S.Nodes(I).Name = CName
                            Else
                                PText = TV_S.Nodes(I - 1).Text
                                PImage = TV_S.Nodes(I - 1).ImageIndex
                                PSelImage = TV_S.Nodes(I - 1).SelectedImageIndex
                                '-----------------------------------
                                TV_S.Nodes(I).Text = PText
                                TV_S.Nodes(I).ImageIndex = PImage
                                TV_S.Nodes(I).SelectedImageIndex = PSelImage
                                TV_S.Nodes(I).Name = TV_S.Nodes(I - 1).Name
                            End If
                            '----------------------------------------------
                            TV_S.SelectedNode = TV_S.Nodes(0)
                            TV_S.Select()
                        Next I
                    Else
                        TV_S.SelectedNode = TV_S.Nodes(CTVSNodeIndex)
                        TV_S.Select()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Moves the selected entry to the bottom. Its values are saved, then each slot from the
    ''' selection onward takes the values of the next slot, and the last slot gets the saved values.
    ''' With A, B, C, D and B selected, the list becomes A, C, D, B.
    ''' </summary>
    Private Sub DDown_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DDown_Btm.Click
        Dim PText As String
        Dim PText0 As String
        Dim PImage As Integer
        Dim PImage0 As Integer
        Dim PSelImage As Integer
        Dim PSelImage0 As Integer
        Try
            '----------------------------------------------------
            If TV_S.Nodes.Count > 0 Then
                If Not TV_S.SelectedNode Is Nothing Then
                    PText = TV_S.Nodes(CTVSNodeIndex).Text
                    PImage = TV_S.Nodes(CTVSNodeIndex).ImageIndex
                    PSelImage = TV_S.Nodes(CTVSNodeIndex).SelectedImageIndex
                    PText0 = TV_S.Nodes(TV_S.SelectedNode.Index).Text
                    PImage0 = TV_S.Nodes(TV_S.SelectedNode.Index).ImageIndex
                    PSelImage0 = TV_S.Nodes(TV_S.SelectedNode.Index).SelectedImageIndex
                    Dim PName0 As String = TV_S.Nodes(TV_S.SelectedNode.Index).Name
                    ' When the selection is already last, the loop runs once with I = Count - 1
                    ' and writes the node's own values back.
                    If CTVSNodeIndex < (TV_S.Nodes.Count) Then
                        For I As Integer = CTVSNodeIndex To TV_S.Nodes.Count - 1
                            If I = (TV_S.Nodes.Count - 1) Then
                                TV_S.Nodes(I).Text = PText0
                                TV_S.Nodes(I).ImageIndex = PImage0
                                TV_S.Nodes(I).SelectedImageIndex = PSelImage0
                                TV_S.Nodes(I).Name = PName0
                            Else
                                PText = TV_S.Nodes(I + 1).Text
                                PImage = TV_S.Nodes(I + 1).ImageIndex
                                PSelImage = TV_S.Nodes(I + 1).SelectedImageIndex
                                TV_S.Nodes(I).Text = PText
                                TV_S.Nodes(I).ImageIndex = PImage
                                TV_S.Nodes(I).SelectedImageIndex = PSelImage
                                TV_S.Nodes(I).Name = TV_S.Nodes(I + 1).Name
                            End If
                            ' Selection is set to the last slot on every pass, so it ends on the
                            ' moved entry.
                            TV_S.SelectedNode = TV_S.Nodes(TV_S.Nodes.Count - 1)
                            TV_S.Select()
                        Next I
                    Else
                        TV_S.SelectedNode = TV_S.Nodes(CTVSNodeIndex)
                        TV_S.Select()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Adds the selected TV_M node to the end of TV_S and selects it. A root is refused, and so is
    ''' a node whose text is already in the list. The FinancialStatements_Frm flags are set from the
    ''' count before the add: adding the first item leaves AccFiltered False until Remove, the TV_S
    ''' key handler, Validating or OK sets it again.
    ''' </summary>
    Private Sub Add_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Add_Btm.Click
        '---------------------------------------------------
        ' Don't add if parent node has been selected
        '--------------------------------------------------
        Try
            ' With nothing selected in TV_M, reading Name throws, and the Catch below shows the
            ' message.
            If (TV_M.SelectedNode.Name = "Profit & Loss") Or (TV_M.SelectedNode.Name = "Balance Sheet") Then
                Exit Sub
            End If
            '-----------------------------------------------------------------
            If TV_S.Nodes.Count > 0 Then
                For I As Integer = 0 To TV_S.Nodes.Count - 1
                    If TV_M.SelectedNode IsNot Nothing Then
                        ' Duplicates are found by display Text, not by Name. With ShowAccID off,
                        ' two accounts with the same name therefore cannot both be added.
                        If TV_M.SelectedNode.Text = TV_S.Nodes(I).Text Then
                            Exit Sub
                        End If
                    End If
                Next
            End If
            If TV_S.Nodes.Count = 0 Then
                FinancialStatements_Frm.AccFiltered = False
                FinancialStatements_Frm.ExpandLevel_Btm.Enabled = True
                FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = False
            Else
                FinancialStatements_Frm.AccFiltered = True
                FinancialStatements_Frm.ExpandLevel_Btm.Enabled = False
                FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = True
            End If
            If CTVMNodeIndex > -1 Then
                If Not TV_M.SelectedNode Is Nothing Then
                    ' The copy keeps the key and text, and uses ImageIndex for both the normal and
                    ' the selected image.
                    TV_S.Nodes.Add(TV_M.SelectedNode.Name, TV_M.SelectedNode.Text, TV_M.SelectedNode.ImageIndex, TV_M.SelectedNode.ImageIndex)
                    TV_S.SelectedNode = TV_S.Nodes(TV_S.Nodes.Count - 1)
                    TV_S.Select()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the selected entry, if any, then sets the FinancialStatements_Frm flags from the
    ''' count that remains. Two entries minus one leaves AccFiltered True; one minus one sets it
    ''' False.
    ''' </summary>
    Private Sub Remove_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Remove_Btm.Click
        Try
            'remove item from TV_s after a check
            If TV_S.Nodes.Count > 0 Then
                If Not TV_S.SelectedNode Is Nothing Then
                    TV_S.SelectedNode.Remove()
                End If
            End If
            ' update account filtered variable in the accounts screen
            If TV_S.Nodes.Count = 0 Then
                FinancialStatements_Frm.AccFiltered = False
                FinancialStatements_Frm.ExpandLevel_Btm.Enabled = True
                FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = False
            Else
                FinancialStatements_Frm.AccFiltered = True
                FinancialStatements_Frm.ExpandLevel_Btm.Enabled = False
                FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Searches the Exp_M table of SCS_Main.mdb, not the COA database, for Account names that
    ''' contain the text. Matches are listed flat in TV_M with images 1, 2 or 5 by Type, keyed by
    ''' Account name. Other Types are left out. Empty text returns before the tree is cleared.
    ''' </summary>
    Private Sub Search_Lbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search_Lbl.Click
        '######################################################
        Dim NewCon As ADODB.Connection = Nothing
        Try
            If (Search_Txt.Text = "") Then Exit Sub
            Dim NewRst As ADODB.Recordset
            Dim SQL As String
            TV_M.Nodes.Clear()
            NewCon = New ADODB.Connection
            NewRst = New ADODB.Recordset
            SQL = "select * from Exp_M where Exp_M.Account like '%" & ReplaceApost(Search_Txt.Text) & "%' order by Exp_M.Level1,Exp_M.Level, Exp_M.Level2, Exp_M.Level3"
            NewCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & "\SCS_Main.mdb;Jet OLEDB:Database Password=<db-password>"
            NewCon.Open()
            NewRst.Open(SQL, NewCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If NewRst.RecordCount > 0 Then
                NewRst.MoveFirst()
                Dim I As Integer
                Dim Font1 As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                ' Runs RecordCount times and advances by hand.
                For I = 1 To NewRst.RecordCount
                    If NewRst.Fields("Type").Value = "Category" Then
                        TV_M.Nodes.Add(NewRst.Fields("Account").Value, NewRst.Fields("Account").Value, 1, 1)
                    ElseIf NewRst.Fields("Type").Value = "Subcategory" Then
                        TV_M.Nodes.Add(NewRst.Fields("Account").Value, NewRst.Fields("Account").Value, 2, 2)
                    ElseIf NewRst.Fields("Type").Value = "Expense" Then
                        TV_M.Nodes.Add(NewRst.Fields("Account").Value, NewRst.Fields("Account").Value, 5, 5)
                    End If
                    NewRst.MoveNext()
                Next I
            End If
            NewRst.Close()
            NewCon.Close()
            Exit Sub
        Catch ex As Exception
            ' Closes the connection if it is open, then reports the error.
            If NewCon IsNot Nothing AndAlso NewCon.State <> ADODB.ObjectStateEnum.adStateClosed Then NewCon.Close()
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '######################################################
    End Sub
    Private Sub Search_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Search_Txt.GotFocus
    End Sub
    ''' <summary>
    ''' Enter runs the same Exp_M search as the label. TextChanged has already filled TV_M from COA,
    ''' so Enter replaces those results. Down moves focus into TV_M, which pairs with Up in
    ''' TV_M_KeyDown.
    ''' </summary>
    Private Sub Search_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Search_Txt.KeyDown
        '######################################################
        Try
            If e.KeyCode = Keys.Enter Then
                TV_M.Nodes.Clear()
                Dim NewCon As New ADODB.Connection
                Dim NewRst As New ADODB.Recordset
                Dim SQL As String
                '---------------------------------------------
                SQL = "select * from Exp_M where Exp_M.Account like '%" & ReplaceApost(Search_Txt.Text) & "%' order by Exp_M.Level1,Exp_M.Level, Exp_M.Level2, Exp_M.Level3"
                NewCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & "\SCS_Main.mdb;Jet OLEDB:Database Password=<db-password>"
                NewCon.Open()
                NewRst.Open(SQL, NewCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If NewRst.RecordCount > 0 Then
                    NewRst.MoveFirst()
                    Dim I As Integer
                    Dim Font1 As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                    For I = 1 To NewRst.RecordCount
                        If NewRst.Fields("Type").Value = "Category" Then
                            TV_M.Nodes.Add(NewRst.Fields("Account").Value, NewRst.Fields("Account").Value, 1, 1)
                        ElseIf NewRst.Fields("Type").Value = "Subcategory" Then
                            TV_M.Nodes.Add(NewRst.Fields("Account").Value, NewRst.Fields("Account").Value, 2, 2)
                        ElseIf NewRst.Fields("Type").Value = "Expense" Then
                            TV_M.Nodes.Add(NewRst.Fields("Account").Value, NewRst.Fields("Account").Value, 5, 5)
                        End If
                        NewRst.MoveNext()
                    Next I
                End If
                NewRst.Close()
                NewCon.Close()
            ElseIf e.KeyCode = Keys.Down Then
                TV_M.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '######################################################
    End Sub
    ''' <summary>
    ''' Every edit of the search text runs Search, so the list follows each keystroke.
    ''' </summary>
    Private Sub Search_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search_Txt.TextChanged
        Search()
    End Sub
    ''' <summary>
    ''' Empty text restores the full tree and the group list. Otherwise it lists COA rows of Type
    ''' 'Account' whose name contains the text, sorted by name, as flat nodes keyed by Acc_ID.
    ''' </summary>
    Sub Search()
        ' handles textchange of seach text
        Dim SQL As String
        Try
            '-------------------------------
            If Search_Txt.Text = "" Then
                Populate_ExpMatser_TV()
                ' ----------------------------------------------------------------
                ' Populate Group filter
                Populate_GroupFilter()
                Exit Sub
            End If
            If (Search_Txt.Text = "") Then Exit Sub
            ' Emptying the combo raises GroupFilter_Cbx_TextChanged, which rebuilds the full tree
            ' and focuses TV_M; the Clear below then drops that tree.
            If GroupFilter_Cbx.Text <> "" Then
                GroupFilter_Cbx.Text = ""
            End If
            TV_M.Nodes.Clear()
            ' Repaints at once so the empty tree shows while the query runs.
            TV_M.Update()
            Dim NewCon As New ADODB.Connection
            Dim NewRst As New ADODB.Recordset
            '---------------------------------------------
            SQL = "select * from COA where COA.Account like '%" & ReplaceApost(Search_Txt.Text) & "%' and COA.Type='Account' order by COA.Account"
            NewCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
            NewCon.Open()
            NewRst.Open(SQL, NewCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If NewRst.RecordCount > 0 Then
                NewRst.MoveFirst()
                Dim I As Integer
                Dim Font1 As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
                For I = 1 To NewRst.RecordCount
                    ' The key is the Acc_ID, the same as in the full tree, so SelectionMade still
                    ' resolves these nodes. The text is the plain Account name whatever ShowAccID
                    ' is.
                    TV_M.Nodes.Add(NewRst.Fields("Acc_ID").Value, NewRst.Fields("Account").Value, 5, 5)
                    NewRst.MoveNext()
                Next I
            Else
                TV_M.Nodes.Clear()
            End If
            NewRst.Close()
            NewCon.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        '######################################################
    End Sub
    ''' <summary>
    ''' Fills the group combo with the names of the non-Account COA rows, in tree order. When
    ''' AccRequestor is "CustStatement_Frm", only rows tagged 'Customer' are included.
    ''' PopulateAccsWithGroupFilter looks the chosen name up again.
    ''' </summary>
    Sub Populate_GroupFilter()
        ' an item exist in COA Tv combobox
        On Error Resume Next
        GroupFilter_Cbx.Items.Clear()
        '----------------------------------------------------------------
        Dim Z, J As Integer
        Dim Sql1 As String
        Dim Sql0 As String
        Dim myCon1 As New ADODB.Connection
        Dim myCon0 As New ADODB.Connection
        Dim Rst0 As New ADODB.Recordset
        Dim Rst1 As New ADODB.Recordset
        If AccRequestor = "CustStatement_Frm" Then
            Sql1 = "select * from COA where COA.Tag = 'Customer' and COA.Type <> 'Account' Order by COA.LevelA,  COA.Level0, COA.level, COA.Level1, COA.Level2, COA.Level3"
        Else
            Sql1 = "select * from COA where COA.Type <> 'Account' Order by COA.LevelA,  COA.Level0, COA.level, COA.Level1, COA.Level2, COA.Level3"
        End If
        '-----------------------
        myCon1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
        myCon1.Open()
        Rst1.Open(Sql1, myCon1, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Rst1.RecordCount > 0 Then
            Rst1.MoveFirst()
            For Z = 0 To Rst1.RecordCount - 1
                '************************************************************
                GroupFilter_Cbx.Items.Add(Rst1.Fields("Account").Value)
                '******************************************************
                Rst1.MoveNext()
            Next Z
        End If
        Rst1.Close()
        myCon1.Close()
        '--------------------------------------------------
    End Sub
    Private Sub AccountScr2_Frm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Moving over the form puts the cursor back to the default.
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub TV_S_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TV_S.DoubleClick
        '**********************************************
        'DoubleClick.................................
        Try
            ' Removes the clicked entry. With no selection the error is ignored. The
            ' FinancialStatements_Frm flags are not updated here but by Validating or a later Add
            ' or Remove.
            TV_S.SelectedNode.Remove()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TV_S_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TV_S.KeyDown
        ' Delete Key.................................
        Try
            ' Delete reuses the Remove logic. The flag update after it runs on every key, Delete
            ' or not.
            If e.KeyCode = Keys.Delete Then
                Remove_Btm_Click(Remove_Btm, AcceptButton)
            End If
            If TV_S.Nodes.Count = 0 Then
                FinancialStatements_Frm.AccFiltered = False
                FinancialStatements_Frm.ExpandLevel_Btm.Enabled = True
                FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = False
            Else
                FinancialStatements_Frm.AccFiltered = True
                FinancialStatements_Frm.ExpandLevel_Btm.Enabled = False
                FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TV_M_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TV_M.KeyDown
        Try
            ' Enter adds the node. Up arrow returns focus to the search box.
            If e.KeyCode = Keys.Enter Then
                Add_Btm_Click(Add_Btm, AcceptButton)
            ElseIf e.KeyCode = Keys.Up Then
                Search_Txt.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows only the chosen group's subtree. The first query finds the group row by name; its
    ''' Acc_ID becomes parentid and its Level decides where the descendants go. The root node uses
    ''' the display text as its key, not the Acc_ID. The second query takes the rows whose Parent
    ''' starts with parentid and places them relative to the root.
    ''' </summary>
    Sub PopulateAccsWithGroupFilter()
        '*****************************************************
        Dim ConL As ADODB.Connection
        Dim ConL1 As ADODB.Connection
        Dim RstL As ADODB.Recordset
        Dim RstL1 As ADODB.Recordset
        Dim SQL1 As String
        Dim AccCode As String
        Dim LevelHolder, parentid As String
        Dim ParentImageIndex As Integer
        Dim I, LevelOfNextLoop, LI As Integer
        Try
            ' If the search box held text, this raises Search, which rebuilds the full tree; the
            ' Clear below drops it.
            Search_Txt.Text = ""
            '-------------------------------------
            TV_M.Nodes.Clear()
            ConL = New ADODB.Connection
            ConL1 = New ADODB.Connection
            RstL = New ADODB.Recordset
            RstL1 = New ADODB.Recordset
            ConL.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
            ConL.Open()
            ' Load the First parent
            '--------------------------------------------------
            SQL1 = "select * from COA where COA.account='" & ReplaceApost(GroupFilter_Cbx.Text) & "' and COA.Type<>'Account'"
            RstL.Open(SQL1, ConL, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If RstL.RecordCount > 0 Then
                RstL.MoveFirst()
                parentid = RstL.Fields("Acc_ID").Value
                LevelHolder = RstL.Fields("Level").Value
                ' A level-0 group root gets image 6, and any deeper group gets 1.
                If CDbl(LevelHolder) = 0 Then ParentImageIndex = 6 Else ParentImageIndex = 1
                If ShowAccID = True Then AccCode = RstL.Fields("Acc_ID").Value & "-" & RstL.Fields("Account").Value Else AccCode = RstL.Fields("Account").Value
                TV_M.Nodes.Add(AccCode, AccCode, ParentImageIndex, ParentImageIndex)
            Else
                TV_M.Nodes.Clear()
                RstL.Close()
                ConL.Close()
                Exit Sub
            End If
            RstL.Close()
            ConL.Close()
            '--------------------------------------------------
            SQL1 = "select * from COA where instr(COA.Parent,'" & Replace(parentid, "'", "''") & "') =1 Order by COA.LevelA,  COA.Level0, COA.level, COA.Level1, COA.Level2, COA.Level3"
            ' The connection object is reopened after the earlier Close.
            ConL.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<db-password>"
            ConL.Open()
            RstL.Open(SQL1, ConL, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If RstL.RecordCount > 0 Then
                RstL.MoveFirst()
                For LI = 0 To RstL.RecordCount - 1
                    If ShowAccID = True Then
                        AccCode = RstL.Fields("Acc_ID").Value & "-" & RstL.Fields("Account").Value
                    Else
                        AccCode = RstL.Fields("Account").Value
                    End If
                    If RstL.Fields("Type").Value = "Account" Then
                        ParentImageIndex = 5
                    Else
                        ParentImageIndex = 1
                    End If
                    ' Levels shift by the group's own level. For a level-0 group, a level-1 row
                    ' goes under the root at position Level1, and a level-3 row goes under
                    ' root.Nodes(Level1).Nodes(Level2). For a level-1 group, a level-2 row goes
                    ' under the root at Level2.
                    If CDbl(LevelHolder) = 0 Then
                        If RstL.Fields("Level").Value = 1 Then
                            TV_M.Nodes(0).Nodes.Insert(RstL.Fields("Level1").Value, RstL.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                        ElseIf RstL.Fields("Level").Value = "2" Then
                            TV_M.Nodes(0).Nodes.Item(RstL.Fields("Level1").Value).Nodes.Insert(RstL.Fields("Level2").Value, RstL.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                        ElseIf RstL.Fields("level").Value = "3" Then
                            TV_M.Nodes(0).Nodes.Item(RstL.Fields("Level1").Value).Nodes.Item(RstL.Fields("Level2").Value).Nodes.Insert(RstL.Fields("Level3").Value, RstL.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                        End If
                    ElseIf CDbl(LevelHolder) = 1 Then
                        If RstL.Fields("Level").Value = "2" Then
                            TV_M.Nodes(0).Nodes.Insert(RstL.Fields("Level2").Value, RstL.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                        ElseIf RstL.Fields("level").Value = "3" Then
                            TV_M.Nodes(0).Nodes.Item(RstL.Fields("Level2").Value).Nodes.Insert(RstL.Fields("Level3").Value, RstL.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                        End If
                    ElseIf CDbl(LevelHolder) = 2 Then
                        If RstL.Fields("level").Value = "3" Then
                            TV_M.Nodes(0).Nodes.Insert(RstL.Fields("Level3").Value, RstL.Fields("Acc_ID").Value, AccCode, ParentImageIndex, ParentImageIndex)
                        End If
                    End If
                    RstL.MoveNext()
                Next LI
            End If
            RstL.Close()
            ConL.Close()
            '****************************
            If NewfromAccSelect <> "" Then
                ' Searches only below the root, by key through every level. The last match is
                ' selected and then scrolled into view.
                Dim SearchedList = TV_M.Nodes(0).Nodes.Find(NewfromAccSelect, True)
                Dim searchIndex As Integer = 0
                For I = 0 To SearchedList.Length - 1
                    TV_M.SelectedNode = SearchedList(I)
                Next I
                TV_M.Select()
                TV_M.ExpandAll()
                ' This brings the matched node into view.
                If SearchedList.Length > 0 Then SearchedList(SearchedList.Length - 1).EnsureVisible()
                NewfromAccSelect = ""
            Else
                ' With nothing pending, the tree is expanded and its group root scrolled into
                ' view.
                TV_M.ExpandAll()
                TV_M.Nodes(0).EnsureVisible()
            End If
            '********************************************************************
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on any change of the combo text, including the changes made by Load and Search. Empty
    ''' text restores the full tree; other text shows the named group. TV_M then takes focus.
    ''' </summary>
    Private Sub GroupFilter_Cbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFilter_Cbx.TextChanged
        ' Errors in either rebuild are skipped, so focus still moves to TV_M.
        On Error Resume Next
        If GroupFilter_Cbx.Text = "" Then
            Populate_ExpMatser_TV()
        Else
            PopulateAccsWithGroupFilter()
        End If
        TV_M.Focus()
    End Sub
    ''' <summary>
    ''' When TV_S loses focus, sets the FinancialStatements_Frm flags from its count, using the same
    ''' rule as Add, Remove and the key handler.
    ''' </summary>
    Private Sub TV_S_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TV_S.Validating
        On Error Resume Next
        If TV_S.Nodes.Count = 0 Then
            FinancialStatements_Frm.AccFiltered = False
            FinancialStatements_Frm.ExpandLevel_Btm.Enabled = True
            FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = False
        Else
            FinancialStatements_Frm.AccFiltered = True
            FinancialStatements_Frm.ExpandLevel_Btm.Enabled = False
            FinancialStatements_Frm.ClearFilterToolStripMenuItem.Enabled = True
        End If
    End Sub
End Class
