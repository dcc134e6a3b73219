Imports ADODB
Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the entry typed on the form under the group chosen in Parent_Cbx. It rejects a
    ''' same-name entry of the same type, derives Acc_ID, Index and the level fields from the
    ''' parent, writes the COA row, and for parents tagged "Customer" adds an empty
    ''' Customers_Details row. It then inserts and selects the matching node in Acc_TV.
    ''' </summary>
    Public Sub CreateNewAcc()
        On Error GoTo err_control_frm
        Dim Conn1 As New ADODB.Connection
        Dim Rs1 As New ADODB.Recordset
        Dim SQL1 As String
        Dim RcdC1 As Integer
        Dim Conn2 As New ADODB.Connection
        Dim Rs2 As New ADODB.Recordset
        Dim SQL2 As String
        Dim Conn3 As New ADODB.Connection
        Dim Rs3 As New ADODB.Recordset
        Dim SQL3 As String
        Dim Conn_Index As New ADODB.Connection
        Dim Rs_Index As New ADODB.Recordset
        Dim SQL_Index As String
        Dim Conn_Det As New ADODB.Connection
        Dim Rs_Det As New ADODB.Recordset
        Dim Comm_Det As New ADODB.Command
        SQL1 = "select * from COA where COA.Account ='" & ReplaceApost(Account_Txt.Text) & "'"      'see if the account name already exists
        Conn1.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")
        Conn1.Open()
        ' The new COA row is written later through Rs1, so it belongs to this transaction. It is
        ' committed only after the tree and status updates succeed, and the error handler rolls it
        ' back.
        Conn1.BeginTrans()
        Rs1.Open(SQL1, Conn1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If Rs1.RecordCount > 0 Then
            Rs1.MoveFirst()
            For RcdC1 = 0 To Rs1.RecordCount - 1
                'See whether and account or a group with the same name already exists. This is because an account can not have sub-accounts and a group 
                'can not have both a sub-group and an accounts.
                If Rs1.Fields("Type").Value = Type_Cbx.Text Then
                    ' A name is refused only when an entry of the same Type already uses it, so an
                    ' Account and a Group may share a name.
                    If Rs1.Fields("Type").Value = "Account" Then
                        MsgBox("An Account with the same name already exists. Please choose another name!")
                    Else
                        MsgBox("A Group with the same name already exists. Please choose another name!")
                    End If
                    Account_Txt.Focus()
                    If Conn1.State = ObjectStateEnum.adStateOpen Then
                        Conn1.RollbackTrans()
                        Conn1.Close()
                    End If
                    Return
                End If
                Rs1.MoveNext()
            Next
        End If

        Dim Acc_ID_New As Long
        Dim Index_New As Long
        Dim Level_New, LevelA_New, Level0_New, Level1_New, Level2_New, Level3_New As Integer
        Dim Cat_New, ParentID_New, TagNew As String

        ' Rows of Type 'Account' are excluded, so only a group can become the parent.
        SQL2 = "select * from COA where COA.Account ='" & ReplaceApost(Parent_Cbx.Text) & "' and COA.Type <> 'Account'"    'It is considered that an account can not have sub-accounts
        Conn2.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")
        Conn2.Open()
        Rs2.Open(SQL2, Conn2, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Rs2.RecordCount > 0 Then
            Rs2.MoveFirst()
            Cat_New = Rs2.Fields("Cat").Value
            ParentID_New = Rs2.Fields("Acc_ID").Value
            If IsDBNull(Rs2.Fields("Tag").Value) = False Then
                TagNew = Rs2.Fields("Tag").Value
            Else
                TagNew = ""
            End If

            If Rs2.Fields("Level").Value = 0 Then
                If Type_Cbx.Text = "Account" Then
                    MsgBox("Accounts can't be created on that level!" & vbCrLf & "Please create a Group and then create your Account under that Group")
                    Conn2.Close()
                    Conn1.RollbackTrans()
                    Conn1.Close()
                    Return
                Else
                    SQL3 = "select * from COA where COA.level = 1 and COA.level0=" & Rs2.Fields("Level0").Value & " and COA.Stat_Type='" & Rs2.Fields("Stat_Type").Value & "'"
                    Conn3.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")
                    Conn3.Open()
                    Rs3.Open(SQL3, Conn3, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    ' The parent Acc_ID is one digit at level 0, three at level 1 and five at
                    ' level 2, so mid() with that length matches only that parent's children.
                    SQL_Index = "select max(COA.Index), count(COA.Index) from COA where mid(COA.Acc_ID,1,1) ='" & Rs2.Fields("Acc_ID").Value & "' and COA.level=1"
                    Conn_Index.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")        'Get last index/count to see how many Groups were created
                    Conn_Index.Open()
                    Rs_Index.Open(SQL_Index, Conn_Index, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    '--------We are using this formula to create the new Acc_ID: Take the parent account's Acc_ID and multiply it with 100 and then add 
                    '--------the value of the index of the new account on that level. That will be eventually the number of wanted accounts on that level. 
                    '--------(You are Okay if you have 1,2,3,..., 99 values per level but you are done if you have only 1 digit in that level.)
                    '--------Parent ID etc. are used to navigate and create the new account under the correct parent (if any)
                    Level_New = Rs2.Fields("Level").Value + 1
                    ' Level1_New is the number of existing siblings. It is also the position the
                    ' new node gets in Acc_TV, since Nodes.Add appends, so the tree must hold the
                    ' same children as COA.
                    LevelA_New = Rs2.Fields("LevelA").Value
                    Level0_New = Rs2.Fields("Level0").Value
                    Level1_New = Rs3.RecordCount
                    Level2_New = 0
                    Level3_New = 0

                    ' With no children yet, max() is null and the first child gets Index 0. Later
                    ' children get the highest Index plus one.
                    If Rs_Index.Fields(0).Value Is System.DBNull.Value Then
                        Index_New = 0
                    Else
                        Index_New = Rs_Index.Fields(0).Value + 1
                    End If
                    ' Indexes 0 to 98 fit in the two digits added below. Example: parent 4 with
                    ' index 3 gives 4 * 100 + 3 = 403.
                    If Index_New = 99 Then
                        MsgBox("You have reached the maximum number of Groups that can be created on this level! This Group can not be created!")
                        Conn_Index.Close()
                        Conn3.Close()
                        Conn2.Close()
                        Conn1.RollbackTrans()
                        Conn1.Close()
                        Return
                    End If
                    ' For a level-1 parent, accounts and groups share one Index sequence, because
                    ' the index query counts every level-2 row.
                    Acc_ID_New = Rs2.Fields("Acc_ID").Value * 100 + Index_New
                    Rs_Index.Close()
                    Conn_Index.Close()
                    Rs3.Close()
                    Conn3.Close()
                End If
            ElseIf Rs2.Fields("Level").Value = 1 Then
                SQL3 = "select * from COA where COA.Level=2 and COA.level0 =" & Rs2.Fields("Level0").Value & " and COA.level1 =" & Rs2.Fields("Level1").Value & " and COA.Stat_Type='" & Rs2.Fields("Stat_Type").Value & "'"        'See how many Groups already created
                Conn3.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")
                Conn3.Open()
                Rs3.Open(SQL3, Conn3, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                SQL_Index = "select max(COA.Index), count(COA.Index) from COA where mid(COA.Acc_ID,1,3) ='" & Rs2.Fields("Acc_ID").Value & "' and COA.level=2"       'Get last index/count to see how many Groups were created
                Conn_Index.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")
                Conn_Index.Open()
                Rs_Index.Open(SQL_Index, Conn_Index, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                '--------the value of the index of the new account on that level. That will be eventually the number of wanted accounts on that level. 
                '--------(You are Okay if you have 1,2,3,..., 99 values per level but you are done if you have only 1 digit in that level.)
                '--------Parent ID etc. are used to navigate and create the new account under the correct parent (if any)
                Level_New = Rs2.Fields("Level").Value + 1
                LevelA_New = Rs2.Fields("LevelA").Value
                Level0_New = Rs2.Fields("Level0").Value
                Level1_New = Rs2.Fields("Level1").Value
                Level2_New = Rs3.RecordCount
                Level3_New = 0
                If Rs_Index.Fields(0).Value Is System.DBNull.Value Then
                    Index_New = 0
                Else
                    Index_New = Rs_Index.Fields(0).Value + 1
                End If
                If Index_New = 99 Then
                    MsgBox("You have reached the maximum number of Groups that can be created on this level! This Group can not be created!")
                    Conn_Index.Close()
                    Conn3.Close()
                    Conn2.Close()
                    Conn1.RollbackTrans()
                    Conn1.Close()
                    Return
                Else
                    If Type_Cbx.Text = "Account" Then
                        ' Accounts get four extra digits and groups two, so both share an Index
                        ' without sharing an Acc_ID. Example: under 403 with index 5, an account
                        ' gets 4030005 and a group gets 40305.
                        Acc_ID_New = Rs2.Fields("Acc_ID").Value * 10000 + Index_New
                    Else
                        Acc_ID_New = Rs2.Fields("Acc_ID").Value * 100 + Index_New
                    End If
                End If
                Rs_Index.Close()
                Conn_Index.Close()
                Rs3.Close()
                Conn3.Close()
            ElseIf Rs2.Fields("Level").Value = 2 Then
                ' Level 3 is the last level, so everything created under a level-2 group is an
                ' Account.
                If Type_Cbx.Text = "Group" Then
                    MsgBox("You can't create a Group on this last Level! Please change your Type selection to Account")
                    Conn2.Close()
                    Conn1.RollbackTrans()
                    Conn1.Close()
                    Return
                End If

                SQL3 = "select * from COA where COA.level = 3 and COA.level0 =" & Rs2.Fields("Level0").Value & " and COA.level1 =" & Rs2.Fields("Level1").Value & " and COA.level2 =" & Rs2.Fields("Level2").Value & " and COA.Stat_Type='" & Rs2.Fields("Stat_Type").Value & "'"
                Conn3.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")
                Conn3.Open()
                Rs3.Open(SQL3, Conn3, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                SQL_Index = "select max(COA.Index), count(COA.Index) from COA where mid(COA.Acc_ID,1,5) ='" & Rs2.Fields("Acc_ID").Value & "' and COA.level=3"
                Conn_Index.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")
                Conn_Index.Open()
                Rs_Index.Open(SQL_Index, Conn_Index, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                '--------the value of the index of the new account on that level. That will be eventually the number of wanted accounts on that level. 
                '--------(You are Okay if you have 1,2,3,..., 99 values per level but you are done if you have only 1 digit in that level.)
                '--------Parent ID etc. are used to navigate and create the new account under the correct parent (if any)
                Level_New = Rs2.Fields("Level").Value + 1
                LevelA_New = Rs2.Fields("LevelA").Value
                Level0_New = Rs2.Fields("Level0").Value
                Level1_New = Rs2.Fields("Level1").Value
                Level2_New = Rs2.Fields("Level2").Value
                Level3_New = Rs3.RecordCount

                If Rs_Index.Fields(0).Value Is System.DBNull.Value Then
                    Index_New = 0
                Else
                    Index_New = Rs_Index.Fields(0).Value + 1
                End If
                ' Three extra digits, and no 99 limit on this level. Example: under 40307 with
                ' index 12, the ID is 40307012.
                Acc_ID_New = Rs2.Fields("Acc_ID").Value * 1000 + Index_New
                Rs_Index.Close()
                Conn_Index.Close()
                Rs3.Close()
                Conn3.Close()
            End If

            Rs2.Close()
            Conn2.Close()
        Else
            MsgBox("Please choose a parent Group!")
            Conn2.Close()
            Conn1.RollbackTrans()
            Conn1.Close()
            Return
        End If

        ' Rs1, opened for the name check, is reused to insert the row, so it must stay open until
        ' here.
        Rs1.AddNew()
        'This part writes the new record in the COA databases
        Rs1.Fields("Acc_ID").Value = Acc_ID_New
        Rs1.Fields("Account").Value = Account_Txt.Text
        Rs1.Fields("Acc_Desc").Value = AccDesc_Txt.Text
        Rs1.Fields("Type").Value = Type_Cbx.Text
        Rs1.Fields("Profile").Value = "User"
        Rs1.Fields("Parent").Value = ParentID_New
        Rs1.Fields("ParentName").Value = Parent_Cbx.Text
        Rs1.Fields("Level").Value = Level_New
        Rs1.Fields("LevelA").Value = LevelA_New
        Rs1.Fields("Level0").Value = Level0_New
        Rs1.Fields("Level1").Value = Level1_New
        Rs1.Fields("Level2").Value = Level2_New
        Rs1.Fields("Level3").Value = Level3_New
        Rs1.Fields("Index").Value = Index_New
        Rs1.Fields("Stat_Type").Value = Stat_Type_Lst.Text
        Rs1.Fields("Status").Value = "Open"
        Rs1.Fields("Cat").Value = Cat_New
        ' Tag is inherited from the parent group, or is empty when the parent has none.
        Rs1.Fields("Tag").Value = TagNew
        Rs1.Fields("Date_Opened").Value = Today
        Rs1.Update()

        Dim ShowInfo As String
        Dim CustomerInfo As String
        CustomerInfo = ""

        ' Only entries whose parent is tagged "Customer" get a Customers_Details row, and it is
        ' keyed by the new Acc_ID. Every other column is an empty string because CustomerInfo is
        ' never set.
        If TagNew = "Customer" Then
            Conn_Det.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")
            Conn_Det.Open()
            ' This insert runs in its own transaction on a second connection. It is committed
            ' after the COA transaction and rolled back by the error handler.
            Conn_Det.BeginTrans()
            Comm_Det.ActiveConnection = Conn_Det
            Comm_Det.CommandText = "Insert into Customers_Details (Acc_ID, Customer_ID, CustCompanyName,CustStreet, CustCity, CustZipCode, CustCountry, CustPhoneNo, CustFaxNo) values ('" & Acc_ID_New & "','" & CustomerInfo & "','" & CustomerInfo & "','" & CustomerInfo & "','" & CustomerInfo & "','" & CustomerInfo & "','" & CustomerInfo & "','" & CustomerInfo & "','" & CustomerInfo & "')"
            Comm_Det.Execute()
        End If
        If Show_ID_Cbx.Checked = False Then
            ShowInfo = ""
        Else
            ShowInfo = Acc_ID_New & " - "
        End If

        CreateMode = False
        EditMode = False

        ' Each tree index below is the position computed from the sibling count. Level0_New is
        ' used directly as the root node index.
        If Level_New = 3 Then
            ' Image 5 marks accounts, 2 level-2 groups and 1 level-1 groups.
            Acc_TV.Nodes(Level0_New).Nodes(Level1_New).Nodes(Level2_New).Nodes.Add(CStr(Acc_ID_New), ShowInfo & Account_Txt.Text, 5, 5)
            ' Level3_New is the sibling count before the add, which is the index of the node just
            ' appended.
            Acc_TV.SelectedNode = Acc_TV.Nodes(Level0_New).Nodes(Level1_New).Nodes(Level2_New).Nodes(Level3_New)
            ' The node name is set to the new Acc_ID, the same value used as its key.
            Acc_TV.Nodes(Level0_New).Nodes(Level1_New).Nodes(Level2_New).Nodes(Level3_New).Name = Acc_ID_New
        ElseIf Level_New = 2 Then
            If Type_Cbx.Text = "Account" Then
                Acc_TV.Nodes(Level0_New).Nodes(Level1_New).Nodes.Add(CStr(Acc_ID_New), ShowInfo & Account_Txt.Text, 5, 5)
            ElseIf Type_Cbx.Text = "Group" Then
                Acc_TV.Nodes(Level0_New).Nodes(Level1_New).Nodes.Add(CStr(Acc_ID_New), ShowInfo & Account_Txt.Text, 2, 2)
            End If
            Acc_TV.Nodes(Level0_New).Nodes(Level1_New).Nodes(Level2_New).Name = Acc_ID_New
            Acc_TV.SelectedNode = Acc_TV.Nodes(Level0_New).Nodes(Level1_New).Nodes(Level2_New)
        ElseIf Level_New = 1 Then
            ' Level 1 entries are always Groups, because creating an Account under a level-0
            ' parent returns earlier.
            Acc_TV.Nodes(Level0_New).Nodes.Add(CStr(Acc_ID_New), ShowInfo & Account_Txt.Text, 1, 1)
            Acc_TV.Nodes(Level0_New).Nodes(Level1_New).Name = Acc_ID_New
            Acc_TV.SelectedNode = Acc_TV.Nodes(Level0_New).Nodes(Level1_New)
        End If
        Acc_TV.SelectedNode.EnsureVisible()
        Acc_TV.Select()
        SaveDone()

        AccID_Txt.Text = Acc_ID_New
        Category_Txt.Text = Cat_New

        Timer1.Enabled = True
        NewInfo = "Account is saved!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True

        ' The commits come last, so a failure in the tree or form updates still rolls back the
        ' new rows.
        If Conn1.State = ObjectStateEnum.adStateOpen Then
            Rs1.Close()
            Conn1.CommitTrans()
            Conn1.Close()
        End If
        If Conn_Det.State = ObjectStateEnum.adStateOpen Then
            Conn_Det.CommitTrans()
            Conn_Det.Close()
        End If
        Exit Sub
' Any runtime error lands here. It runs Cancel(), rolls back whichever transactions are still
' open, and shows the generic message only when DBCheckCommunicated leaves DBConnected True.
err_control_frm:
        Cancel()
        If Conn1.State = ObjectStateEnum.adStateOpen Then
            Conn1.RollbackTrans()
            Conn1.Close()
        End If
        If Conn_Det.State = ObjectStateEnum.adStateOpen Then
            Conn_Det.RollbackTrans()
            Conn_Det.Close()
        End If
        If Conn2.State = ObjectStateEnum.adStateOpen Then Conn2.Close()
        If Conn3.State = ObjectStateEnum.adStateOpen Then Conn3.Close()
        If Conn_Index.State = ObjectStateEnum.adStateOpen Then Conn_Index.Close()
        GlobalSubs.DBCheckCommunicated()
        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

End Class
