' Fills the form's account tree views and parent-account combo boxes from the COA table of the Jet
' database at FolderPath & DBFileName. Each method opens its own connection and recordset, reads
' rows in level order and closes them before returning. The tree methods open a second connection
' for each top-level row to read its children. The chart-of-accounts tree and Parent_Cbx follow
' the statement type chosen in Stat_Type_Lst, while the customer tree and the two customer-parent
' lists use rows whose Parent is AR_ID. On failure every method calls DBCheckCommunicated and
' shows a generic message only if DBConnected is still True.
Imports ADODB

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Acc_TV as a tree up to four deep for the statement type in Stat_Type_Lst. Level 0
    ''' rows become root nodes, and each root's rows are then attached under it by their Level1,
    ''' Level2 and Level3 positions.
    ''' </summary>
    Public Sub Populate_COA_TV()
        On Error GoTo Err_Control
        Dim Stat_Type_Rs As New Recordset
        Dim Grp_Db, Acc_Db As New Connection
        Dim Acc_Rs As New Recordset
        Dim Acc_SQL, TV_Acc_Name As String
        Dim Acc_Index, Grp_Index As Integer
        Dim Level0_f, Level1_f, Level2_f As Font
        Level0_f = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        Level1_f = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        Level2_f = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)

        ' Clearing first lets the method be called again, for example after a Show_ID_Cbx change,
        ' without duplicating nodes.
        Acc_TV.Nodes.Clear()
        'Sets Sql Command
        Acc_SQL = "select * from COA where COA.Stat_Type =" & "'" & Replace(Stat_Type_Lst.Text, "'", "''") & "' and COA.level=0 order by COA.level0"
        'Open connection
        Acc_Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
        ' The statement type is put inside a quoted SQL literal with each apostrophe doubled, so
        ' "Owner's Equity" becomes 'Owner''s Equity' and the statement stays valid.
        Acc_Db.Open()
        'Open Recordset
        Stat_Type_Rs.Open(Acc_SQL, Acc_Db, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        'Populate the treeview with the top level accounts from the COA
        If Stat_Type_Rs.RecordCount > 0 Then
            Stat_Type_Rs.MoveFirst()
            ' The loop position Acc_Index is reused below as the level0 value in the child query
            ' and as the root's index in Acc_TV, so roots are expected to have level0 values 0, 1,
            ' 2 and so on in order.
            For Acc_Index = 0 To Stat_Type_Rs.RecordCount - 1

                If Show_ID_Cbx.Checked = True Then
                    TV_Acc_Name = ((Stat_Type_Rs.Fields("Acc_ID").Value) & " - ")
                Else
                    TV_Acc_Name = ("")
                End If

                ' The Level0 value is the node's key, and the same value finds the node again on
                ' the next line and for every child insert.
                Acc_TV.Nodes.Add(Stat_Type_Rs.Fields("Level0").Value, TV_Acc_Name & (Stat_Type_Rs.Fields("Account").Value))
                ' Name holds Acc_ID, while Text carries the optional "Acc_ID - " prefix from
                ' Show_ID_Cbx.
                Acc_TV.Nodes.Item(Stat_Type_Rs.Fields("Level0").Value).Name = (Stat_Type_Rs.Fields("Acc_ID").Value)
                Acc_TV.Nodes(Acc_Index).EnsureVisible()

                'Populate the child accounts
                Acc_SQL = "select * from COA where COA.level0 =" & Acc_Index & " and COA.Stat_Type='" & Replace(Stat_Type_Lst.Text, "'", "''") & "' Order by COA.Level, COA.Level1, COA.Level2, COA.Level3"
                'open connection and recordset
                Grp_Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
                ' Grp_Db and Acc_Rs are reused for every root, so both are closed at the end of
                ' each pass before being opened again.
                Grp_Db.Open()
                Acc_Rs.Open(Acc_SQL, Grp_Db, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If Acc_Rs.RecordCount > 0 Then
                    Acc_Rs.MoveFirst()
                    For Grp_Index = 0 To Acc_Rs.RecordCount - 1

                        If Show_ID_Cbx.Checked = True Then
                            TV_Acc_Name = ((Acc_Rs.Fields("Acc_ID").Value) & " - ")
                        Else
                            TV_Acc_Name = ("")
                        End If

                        ' Ordering by COA.Level first adds all level 1 nodes before any level 2
                        ' row asks for its parent, and all level 2 nodes before level 3. Each
                        ' Insert uses the row's LevelN value as the child's position among its
                        ' siblings.
                        If Acc_Rs.Fields("Level").Value = "1" Then
                            Acc_TV.Nodes.Item(Stat_Type_Rs.Fields("Level0").Value).Nodes.Insert(Acc_Rs.Fields("Level1").Value, Acc_Rs.Fields("Acc_ID").Value, TV_Acc_Name & (Acc_Rs.Fields("Account").Value))
                            Acc_TV.Nodes.Item(Stat_Type_Rs.Fields("Level0").Value).Nodes(Acc_Rs.Fields("Level1").Value).EnsureVisible()
                        ElseIf Acc_Rs.Fields("Level").Value = "2" Then
                            Acc_TV.Nodes.Item(Stat_Type_Rs.Fields("Level0").Value).Nodes(Acc_Rs.Fields("Level1").Value).Nodes.insert(Acc_Rs.Fields("Level2").Value, Acc_Rs.Fields("Acc_ID").Value, TV_Acc_Name & (Acc_Rs.Fields("Account").Value))
                            Acc_TV.Nodes.Item(Stat_Type_Rs.Fields("Level0").Value).Nodes(Acc_Rs.Fields("Level1").Value).Nodes(Acc_Rs.Fields("Level2").Value).EnsureVisible()
                        ElseIf Acc_Rs.Fields("level").Value = "3" Then
                            ' A level 3 row finds its root by the loop position Acc_Index rather
                            ' than by the Level0 key, then walks down by its Level1 and Level2
                            ' positions.
                            Acc_TV.Nodes(Acc_Index).Nodes.Item(Acc_Rs.Fields("Level1").Value).Nodes(Acc_Rs.Fields("Level2").Value).Nodes.Insert(Acc_Rs.Fields("Level3").Value, Acc_Rs.Fields("Acc_ID").Value, TV_Acc_Name & (Acc_Rs.Fields("Account").Value))
                        End If
                        Acc_Rs.MoveNext()
                    Next
                End If
                Acc_Rs.Close()
                Grp_Db.Close()
                Stat_Type_Rs.MoveNext()
            Next
        End If
        Stat_Type_Rs.Close()
        Acc_Db.Close()

        ' All nodes are expanded so the whole chart is visible after a reload.
        Acc_TV.ExpandAll()
        ' With no top-level rows the tree is empty, so the first node is shown only when present.
        If Acc_TV.Nodes.Count > 0 Then
            Acc_TV.Nodes.Item(0).EnsureVisible()
        End If

        Exit Sub
Err_Control:
        ' Only the outer connection is checked here. The message is shown only when
        ' DBCheckCommunicated leaves DBConnected True.
        If Acc_Db.State <> ObjectStateEnum.adStateClosed Then Acc_Db.Close()
        'check database connection
        DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds Cust_TV as two levels. Customer groups are COA rows under AR_ID tagged Customer,
    ''' and each group's children are every COA row whose Parent is that group's Acc_ID.
    ''' </summary>
    Public Sub Populate_Cust_TV()

        On Error GoTo err_control

        'Empty the treeview
        Cust_TV.Nodes.Clear()

        Dim Acc_Db, AR_Child_Db As New Connection
        Dim AR_Rs, AR_Child_Rs As New Recordset
        Dim Acc_SQL, Child_Acc_SQL As String
        Dim Acc_Index, Child_Acc_Index As Integer
        Dim Acc_Name As String
        Dim Grp_No As Integer = 0
        Dim AR_Child_Ind As Integer = 0

        'Sets Sql Command
        Acc_SQL = "select * from COA where COA.Parent =" & "'" & Replace(AR_ID, "'", "''") & "' and COA.Tag='Customer' " & "Order by COA.Level, COA.Level1, COA.Level2, COA.Level3"
        'Open connection
        Acc_Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
        ' AR_ID is quoted and has its apostrophes doubled in the same way as the statement type in
        ' Populate_COA_TV.
        Acc_Db.Open()

        'Open Recordset
        AR_Rs.Open(Acc_SQL, Acc_Db, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If AR_Rs.RecordCount > 0 Then

            'Populates the Customer Treeview
            AR_Rs.MoveFirst()
            For Acc_Index = 0 To AR_Rs.RecordCount - 1

                If ShowCustID_Cbx.Checked = True Then
                    Acc_Name = ((AR_Rs.Fields("Acc_ID").Value) & " - " & (AR_Rs.Fields("Account").Value))
                Else
                    Acc_Name = ((AR_Rs.Fields("Account").Value))
                End If

                'Add a new node to the treeview with the name for the Heading Account
                Cust_TV.Nodes.Add(Grp_No, Acc_Name)
                ' Grp_No counts the groups added so far and is the new node's index. It is also
                ' passed above as the node's key, and Name is then set to Acc_ID.
                Cust_TV.Nodes(Grp_No).Name = (AR_Rs.Fields("Acc_ID").Value)
                Cust_TV.Nodes(Grp_No).EnsureVisible()

                'Populate the Child Nodes
                Child_Acc_SQL = "select * from COA where COA.Parent='" & Replace(AR_Rs.Fields("Acc_ID").Value & "", "'", "''") & "' " & "Order by COA.Level, COA.Level1, COA.Level2, COA.Level3"

                'Open the Connection
                AR_Child_Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
                ' AR_Child_Db and AR_Child_Rs are shared by all groups, so they are closed at the
                ' end of each group pass.
                AR_Child_Db.Open()

                'Open the Recordset
                AR_Child_Rs.Open(Child_Acc_SQL, AR_Child_Db, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                If AR_Child_Rs.RecordCount > 0 Then

                    AR_Child_Rs.MoveFirst()
                    For Child_Acc_Index = 0 To AR_Child_Rs.RecordCount - 1

                        If ShowCustID_Cbx.Checked = True Then
                            Acc_Name = ((AR_Child_Rs.Fields("Acc_ID").Value) & " - " & (AR_Child_Rs.Fields("Account").Value))
                        Else
                            Acc_Name = ((AR_Child_Rs.Fields("Account").Value))
                        End If

                        ' Children are inserted at AR_Child_Ind, which runs 0, 1, 2 and so on, so
                        ' they keep the recordset's Level/Level1/Level2/Level3 order.
                        Cust_TV.Nodes.Item(Grp_No).Nodes.Insert(AR_Child_Ind, (AR_Child_Rs.Fields("Acc_ID").Value), (Acc_Name))
                        Cust_TV.Nodes.Item(Grp_No).Nodes(AR_Child_Ind).EnsureVisible()
                        AR_Child_Ind = AR_Child_Ind + 1
                        AR_Child_Rs.MoveNext()
                    Next
                End If
                'Reset the control variables for the Child Nodes
                AR_Child_Rs.Close()
                AR_Child_Db.Close()
                ' Grp_No moves to the next group's index, and AR_Child_Ind restarts at 0 because
                ' each group numbers its children from zero.
                Grp_No = Grp_No + 1
                AR_Child_Ind = 0
                AR_Rs.MoveNext()
            Next
            Cust_TV.ExpandAll()
            ' This sits inside the RecordCount check, so Nodes(0) exists whenever it runs.
            Cust_TV.Nodes(0).EnsureVisible()
        End If

        'close AR account Recordset and Connection
        AR_Rs.Close()
        Acc_Db.Close()
        Exit Sub
        'Check if the DB is still connected
err_control:
        ' Each object is closed only if it is open, because the error may come before or after any
        ' Open or Close in the loop.
        If AR_Child_Rs.State <> ObjectStateEnum.adStateClosed Then AR_Child_Rs.Close()
        If AR_Child_Db.State <> ObjectStateEnum.adStateClosed Then AR_Child_Db.Close()
        If AR_Rs.State <> ObjectStateEnum.adStateClosed Then AR_Rs.Close()
        If Acc_Db.State <> ObjectStateEnum.adStateClosed Then Acc_Db.Close()
        DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills Parent_Cbx with the Account names of every non-Account row for the selected statement
    ''' type, in level0, level, level1, level2 order.
    ''' </summary>
    Sub Populate_Parent()
        ' Any failure is reported from the Catch and may leave the list cleared or partly filled.
        Try
            Dim COA_Db As New Connection
            Dim COA_Rs As New Recordset
            Dim COA_SQL As String
            Dim Parent_index As Integer

            Parent_Cbx.Items.Clear()
            'Populate COA ComboBox
            COA_SQL = "select * from COA where COA.Stat_Type=" & "'" & Replace(Stat_Type_Lst.Text, "'", "''") & "' and COA.Type <> 'Account' " & " order by COA.level0,COA.level, COA.level1, COA.level2 "
            COA_Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            COA_Db.Open()
            COA_Rs.Open(COA_SQL, COA_Db, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If COA_Rs.RecordCount > 0 Then
                COA_Rs.MoveFirst()
                ' The counter only bounds the loop to RecordCount rows; MoveNext advances the row.
                For Parent_index = 1 To COA_Rs.RecordCount
                    Parent_Cbx.Items.Add(COA_Rs.Fields("Account").Value)
                    COA_Rs.MoveNext()
                Next
            End If
            COA_Rs.Close()
            COA_Db.Close()
        Catch ex As Exception
            DBCheckCommunicated()
            If DBConnected = True Then
                MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills CustParent_Cbx with the Account names of rows of type Group tagged Customer directly
    ''' under AR_ID. These are the same groups that form the roots of Cust_TV, ordered by level,
    ''' level2 and level3.
    ''' </summary>
    Sub Populate_CustParent()
        Try
            Dim COA_Db As New Connection
            Dim COA_Rs As New Recordset
            Dim COA_SQL As String
            Dim Parent_index As Integer

            CustParent_Cbx.Items.Clear()
            'Populate COA ComboBox
            COA_SQL = "select * from COA where COA.Parent='" & Replace(AR_ID, "'", "''") & "' and COA.Type = 'Group' and COA.Tag='Customer' " & "order by COA.level, COA.level2, COA.level3 "
            COA_Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            COA_Db.Open()
            COA_Rs.Open(COA_SQL, COA_Db, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If COA_Rs.RecordCount > 0 Then
                COA_Rs.MoveFirst()

                For Parent_index = 1 To COA_Rs.RecordCount
                    CustParent_Cbx.Items.Add(COA_Rs.Fields("Account").Value)
                    COA_Rs.MoveNext()
                Next
            End If
            COA_Rs.Close()
            COA_Db.Close()
        Catch ex As Exception
            DBCheckCommunicated()
            If DBConnected = True Then
                MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same Group and Customer list under AR_ID as Populate_CustParent, but into
    ''' CustImportParent_Cbx. The two lists are filled by separate calls, so each is refreshed only
    ''' when its own method runs.
    ''' </summary>
    Sub Populate_ImportCustParent()
        Try
            Dim COA_Db As New Connection
            Dim COA_Rs As New Recordset
            Dim COA_SQL As String
            Dim Parent_index As Integer

            CustImportParent_Cbx.Items.Clear()
            'Populate COA ComboBox
            COA_SQL = "select * from COA where COA.Parent='" & Replace(AR_ID, "'", "''") & "' and COA.Type = 'Group' and COA.Tag='Customer' " & "order by COA.level, COA.level2, COA.level3 "
            COA_Db.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            COA_Db.Open()
            COA_Rs.Open(COA_SQL, COA_Db, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            If COA_Rs.RecordCount > 0 Then
                COA_Rs.MoveFirst()

                For Parent_index = 1 To COA_Rs.RecordCount
                    CustImportParent_Cbx.Items.Add(COA_Rs.Fields("Account").Value)
                    COA_Rs.MoveNext()
                Next
            End If
            COA_Rs.Close()
            COA_Db.Close()
        Catch ex As Exception
            DBCheckCommunicated()
            If DBConnected = True Then
                MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
            End If
        End Try
    End Sub

End Class
