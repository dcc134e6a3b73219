' Adds rows to the COA table from the form's entry fields and keeps the form's parent lists and
' edit state in step. CreateNewAcc rejects a duplicate name of the same Type and looks up the
' chosen parent group. From the parent's level and its existing children it derives the new row's
' Acc_ID, level columns and Index. It writes the COA row inside a transaction, then adds a
' matching blank Customers_Details row on a second connection. It then calls SaveDone, which locks
' the entry fields and calls Populate_Parent to reload the parent list. Each query opens its own
' Jet connection built from FolderPath and DBFileName.
Imports ADODB
Partial Public Class NewAccount_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form's entry as a new COA row under the group named in Parent_Cbx. Every refusal
    ''' shows a message, rolls back the main transaction and exits before anything is written.
    ''' </summary>
    Public Sub CreateNewAcc()
        ' Any runtime error jumps to L0, which rolls back whichever transactions are still open.
        On Error GoTo L0

        Dim MyConnection As New ADODB.Connection
        Dim MyRS As New ADODB.Recordset
        Dim strSQL1 As String
        ' Level1 to Level5 hold the values later written to the Level, LevelA, Level0, Level1 and
        ' Level2 columns, not to the columns of the same names.
        Dim Level1, Level2, Level3, Level4, Level5 As Integer
        Dim AccID, Index As Long

        ' The recordset filtered by the new name is also the one AddNew writes into later, so it
        ' stays open with an optimistic lock until the insert. Single quotes in the name are
        ' doubled for the SQL literal.
        strSQL1 = "select * from COA where COA.Account ='" & Replace(Account_Txt.Text, "'", "''") & "'"
        MyConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & FolderPath & DBFileName _
                        & ";Jet OLEDB:Database Password=<db-password>"

        MyConnection.Open()
        ' The transaction covers only the COA insert made through MyRS. The parent and sibling
        ' lookups below run on their own connections outside it.
        MyConnection.BeginTrans()

        MyRS.Open(strSQL1, MyConnection, _
          CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' Only the Type of the row at the cursor is compared. A name already used by a row of the
        ' other Type passes, so a Group may share its name with an Account.
        If MyRS.RecordCount > 0 AndAlso MyRS.Fields("Type").Value = Type_Cbx.Text Then
            If MyRS.Fields("Type").Value = "Account" Then
                MsgBox("An Account with the same name already exists. Please choose another name!")
            Else
                MsgBox("A Group with the same name already exists. Please choose another name!")
            End If
            MyRS.Close()
            MyConnection.RollbackTrans()
            MyConnection.Close()
            Account_Txt.Focus()
            Exit Sub
        End If

        Dim MyConnectionP As New ADODB.Connection
        Dim MyRSP As New ADODB.Recordset
        Dim strSQLP As String
        Dim Cat As String
        Dim ParentAR_ID As String
        Dim SerNo As Integer
        Dim Type0 As String

        ' The parent must be a row whose Type is not Account. This is the same filter
        ' Populate_Parent uses to fill Parent_Cbx.
        strSQLP = "select * from COA where COA.Account ='" & Replace(Parent_Cbx.Text, "'", "''") & "' and COA.Type <> " & Chr(39) & "Account" & Chr(39)
        MyConnectionP.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & FolderPath & DBFileName _
                        & ";Jet OLEDB:Database Password=<db-password>"

        MyConnectionP.Open()
        MyRSP.Open(strSQLP, MyConnectionP, _
          CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' If no parent row matches, the entry is refused and nothing is written.
        If MyRSP.RecordCount > 0 Then
            MyRSP.MoveFirst()

            ' The new row inherits the parent's Cat, and its Tag becomes Type0. A Null Tag is
            ' stored as an empty string.
            Cat = MyRSP.Fields("Cat").Value
            ParentAR_ID = MyRSP.Fields("Acc_ID").Value
            If Not IsDBNull(MyRSP.Fields("Tag").Value) Then
                Type0 = MyRSP.Fields("Tag").Value
            Else
                Type0 = ""
            End If

            '*********************** Creating an Account of Level 0 ***********************************************
            If MyRSP.Fields("Level").Value = 0 Then

                ' An Account can not be created in a Level 0. It must be a group and then the account can get added
                ' under the group.

                If Type_Cbx.Text = "Account" Then
                    MsgBox("Accounts can't be created on that level!" & vbCrLf & "Please create a Group and then create your Account under that Group")
                    MyConnectionP.Close()
                    MyConnection.RollbackTrans()
                    MyConnection.Close()
                    Exit Sub
                End If

                Dim MyConnection1P As New ADODB.Connection
                Dim MyRS1P As New ADODB.Recordset
                Dim strSQL1P, strSQL2P As String
                ' Counts the existing level 1 rows that share the parent's Level0 and Stat_Type.
                ' The count becomes Level4 and is written to the new row's Level1 column.
                strSQL1P = "select * from COA where COA.level = 1 and COA.level0=" _
                            & MyRSP.Fields("Level0").Value _
                            & " and COA.Stat_Type=" & CChar("'") _
                            & MyRSP.Fields("Stat_Type").Value & CChar("'")
                MyConnection1P.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                                & "Data Source=" & FolderPath & DBFileName _
                                & ";Jet OLEDB:Database Password=<db-password>"

                MyConnection1P.Open()
                MyRS1P.Open(strSQL1P, MyConnection1P, _
                  CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                ' Finding the new Index a Group can get in Level 1
                strSQL2P = "select max(COA.Index), count(COA.Index) " _
                                & "from COA where mid(COA.Acc_ID,1,1) =" & CChar("'") _
                                & MyRSP.Fields("Acc_ID").Value & CChar("'") _
                                & " and COA.level=1"

                ' The max query compares only the first character of Acc_ID with the parent's
                ' Acc_ID, so it finds the children of a one-digit level 0 parent.
                Dim MyConnection2P As New ADODB.Connection
                Dim MyRS2P As New ADODB.Recordset
                MyConnection2P.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                                & "Data Source=" & FolderPath & DBFileName _
                                & ";Jet OLEDB:Database Password=<db-password>"

                MyConnection2P.Open()
                MyRS2P.Open(strSQL2P, MyConnection2P, _
                  CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                Level1 = MyRSP.Fields("Level").Value + 1
                Level2 = MyRSP.Fields("LevelA").Value
                Level3 = MyRSP.Fields("Level0").Value
                Level4 = MyRS1P.RecordCount
                Level5 = 0
                SerNo = 0
                ' MAX returns Null when the parent has no level 1 child yet, giving Index 0.
                ' Otherwise the next Index is one past the highest, e.g. children with Index 0 to
                ' 4 give 5.
                If MyRS2P.Fields(0).Value Is DBNull.Value Then
                    Index = 0
                Else
                    Index = MyRS2P.Fields(0).Value + 1
                End If
                ' A next Index of exactly 99 is refused, so groups at this level get Index 0 to
                ' 98.
                If Index = 99 Then
                    MsgBox("You have reached the maximum number of Groups that can be created on this level! This Group can not be created!")
                    MyConnection2P.Close()
                    MyConnection1P.Close()
                    MyConnectionP.Close()
                    MyConnection.RollbackTrans()
                    MyConnection.Close()
                    Exit Sub
                End If
                ' The child appends two digits to the parent's Acc_ID, e.g. parent 3 with Index 5
                ' gives 305.
                AccID = MyRSP.Fields("Acc_ID").Value * 100 + Index

                ' Recordsets are closed before their connections. The parent recordset stays open
                ' because the code after this branch still reads from it.
                MyRS2P.Close()
                MyConnection2P.Close()
                MyRS1P.Close()
                MyConnection1P.Close()

                ' End of Creating a Group at Level 0

                '************************** Creating an Account at Level 1 ***************************************************
            ElseIf MyRSP.Fields("Level").Value = 1 Then

                Dim MyConnection1P As New ADODB.Connection
                Dim MyRS1P As New ADODB.Recordset
                Dim strSQL1P, strSQL2P As String
                ' Counts the level 2 rows under the same Level0, Level1 and Stat_Type as the
                ' parent. The count becomes Level5 and is written to the Level2 column.
                strSQL1P = "select * from COA where COA.Level=2 and COA.level0 =" _
                            & MyRSP.Fields("Level0").Value & " and COA.level1 =" _
                            & MyRSP.Fields("Level1").Value & " and COA.Stat_Type=" _
                            & CChar("'") & MyRSP.Fields("Stat_Type").Value & CChar("'")


                MyConnection1P.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                                & "Data Source=" & FolderPath & DBFileName _
                                & ";Jet OLEDB:Database Password=<db-password>"
                MyConnection1P.Open()
                MyRS1P.Open(strSQL1P, MyConnection1P, _
                  CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                ' Finding the new Index a Group or an Account can get in Level 2

                strSQL2P = "select max(COA.Index), count(COA.Index) " & _
                          "from COA where mid(COA.Acc_ID,1,3) =" & CChar("'") _
                          & MyRSP.Fields("Acc_ID").Value & CChar("'") _
                          & " and COA.level=2"

                ' The max query matches the first three characters of Acc_ID against the parent,
                ' i.e. a three-digit level 1 parent such as 305. Accounts and groups under it
                ' share this one Index sequence.
                Dim MyConnection2P As New ADODB.Connection
                Dim MyRS2P As New ADODB.Recordset
                MyConnection2P.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                                & "Data Source=" & FolderPath & DBFileName _
                                & ";Jet OLEDB:Database Password=<db-password>"

                MyConnection2P.Open()
                MyRS2P.Open(strSQL2P, MyConnection2P, _
                  CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                Level1 = MyRSP.Fields("Level").Value + 1
                Level2 = MyRSP.Fields("LevelA").Value
                Level3 = MyRSP.Fields("Level0").Value
                Level4 = MyRSP.Fields("Level1").Value
                Level5 = MyRS1P.RecordCount
                SerNo = 0

                If MyRS2P.Fields(0).Value Is DBNull.Value Then
                    Index = 0
                Else
                    Index = MyRS2P.Fields(0).Value + 1
                End If
                ' The same 99 limit as level 0 applies to both Groups and Accounts here.
                If Index = 99 Then
                    MsgBox("You have reached the maximum number of Groups that can be created on this level! This Group can not be created!")
                    MyConnection2P.Close()
                    MyConnection1P.Close()
                    MyConnectionP.Close()
                    MyConnection.RollbackTrans()
                    MyConnection.Close()
                    Exit Sub
                End If

                ' An Account appends four digits and a Group two, e.g. parent 305 with Index 2
                ' gives Account 3050002 or Group 30502.
                If Type_Cbx.Text = "Account" Then
                    AccID = MyRSP.Fields("Acc_ID").Value * 10000 + Index
                Else
                    AccID = MyRSP.Fields("Acc_ID").Value * 100 + Index
                End If

                MyRS2P.Close()
                MyConnection2P.Close()
                MyRS1P.Close()
                MyConnection1P.Close()

                '*********************** End of creating an Account at Level 1 ******************************************************


                '*********************** Creating an Account or a group at Level 2  *************************************************
            ElseIf MyRSP.Fields("Level").Value = 2 Then

                ' A Group can not be created in the Level 2. It must be an account

                If Type_Cbx.Text = "Group" Then
                    ' Level 2 is the last group level, so only an Account may be added under it.
                    MsgBox("You can't create a Group on this last Level! Please change your Type selection to Account")
                    MyConnectionP.Close()
                    MyConnection.RollbackTrans()
                    MyConnection.Close()
                    Exit Sub
                End If


                Dim MyConnection2P As New ADODB.Connection
                Dim MyRS2P As New ADODB.Recordset
                Dim strSQL0P, strSQL2P As String
                ' Counts the level 3 rows under the parent's Level0, Level1, Level2 and Stat_Type.
                ' The count becomes SerNo and is written to the Level3 column.
                strSQL0P = "select * from COA where COA.level = 3 and COA.level0 =" _
                            & MyRSP.Fields("Level0").Value & " and COA.level1 =" _
                            & MyRSP.Fields("Level1").Value & " and COA.level2 =" _
                            & MyRSP.Fields("Level2").Value & " and COA.Stat_Type=" _
                            & CChar("'") & MyRSP.Fields("Stat_Type").Value & CChar("'")

                MyConnection2P.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                            & "Data Source=" & FolderPath & DBFileName _
                            & ";Jet OLEDB:Database Password=<db-password>"

                MyConnection2P.Open()
                MyRS2P.Open(strSQL0P, MyConnection2P, _
                  CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                ' Finding the new Index a Group or an Account can get in Level 2

                strSQL2P = "select max(COA.Index), count(COA.Index) " & _
                          "from COA where mid(COA.Acc_ID,1,5) =" & CChar("'") _
                          & MyRSP.Fields("Acc_ID").Value & CChar("'") _
                          & " and COA.level=3"


                ' The max query matches the first five characters of Acc_ID, i.e. a five-digit
                ' level 2 group such as 30502.
                Dim MyConnection3P As New ADODB.Connection
                Dim MyRS3P As New ADODB.Recordset

                MyConnection3P.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                                & "Data Source=" & FolderPath & DBFileName _
                                & ";Jet OLEDB:Database Password=<db-password>"

                MyConnection3P.Open()

                MyRS3P.Open(strSQL2P, MyConnection3P, _
                  CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

                Level1 = MyRSP.Fields("Level").Value + 1
                Level2 = MyRSP.Fields("LevelA").Value
                Level3 = MyRSP.Fields("Level0").Value
                Level4 = MyRSP.Fields("Level1").Value
                Level5 = MyRSP.Fields("Level2").Value
                SerNo = MyRS2P.RecordCount

                ' This branch has no 99 limit. Index starts at 0 when no level 3 row exists under
                ' the parent.
                If MyRS3P.Fields(0).Value Is DBNull.Value Then
                    Index = 0
                Else
                    Index = MyRS3P.Fields(0).Value + 1
                End If

                ' Three digits are appended, e.g. parent 30502 with Index 7 gives 30502007.
                AccID = MyRSP.Fields("Acc_ID").Value * 1000 + Index

                MyRS3P.Close()
                MyConnection3P.Close()
                MyRS2P.Close()
                MyConnection2P.Close()

            End If

            ' The parent recordset is closed only after every branch has finished reading its
            ' fields.
            MyRSP.Close()
            MyConnectionP.Close()
        Else
            ' Reached when Parent_Cbx names no non-Account row, including when it is empty.
            MsgBox("Please choose a parent Group!")
            MyConnectionP.Close()
            MyConnection.RollbackTrans()
            MyConnection.Close()
            Exit Sub
        End If

        ' AddNew works on the name-filtered recordset. Update writes the row inside MyConnection's
        ' transaction, so it is kept only if the commit further down runs.
        MyRS.AddNew()
        MyRS.Fields("Acc_ID").Value = AccID
        MyRS.Fields("Account").Value = Account_Txt.Text
        MyRS.Fields("Acc_Desc").Value = AccDesc_Txt.Text
        MyRS.Fields("Type").Value = Type_Cbx.Text
        MyRS.Fields("Profile").Value = "Reg"
        ' Parent stores the parent's Acc_ID, while ParentName stores the name shown in Parent_Cbx.
        MyRS.Fields("Parent").Value = ParentAR_ID
        MyRS.Fields("ParentName").Value = Parent_Cbx.Text
        MyRS.Fields("Level").Value = Level1
        MyRS.Fields("LevelA").Value = Level2
        MyRS.Fields("Level0").Value = Level3
        MyRS.Fields("Level1").Value = Level4
        MyRS.Fields("Level2").Value = Level5
        MyRS.Fields("Level3").Value = SerNo
        MyRS.Fields("Index").Value = Index
        ' Stat_Type is taken from the list, which is also the filter Populate_Parent used to build
        ' the parent choices.
        MyRS.Fields("Stat_Type").Value = Stat_Type_Lst.Text
        MyRS.Fields("Status").Value = "Open"
        MyRS.Fields("Cat").Value = Cat
        MyRS.Fields("Tag").Value = Type0
        MyRS.Fields("Date_Opened").Value = Today
        MyRS.Update()

        ' The Customers_Details row goes through a separate connection with its own transaction,
        ' so the two tables commit separately.
        Dim MyConnectionC As New ADODB.Connection
        Dim CommandC As New ADODB.Command
        Dim Customer_ID As String

        Customer_ID = ""

        MyConnectionC.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & FolderPath & DBFileName _
                        & ";Jet OLEDB:Database Password=<db-password>"
        MyConnectionC.Open()
        MyConnectionC.BeginTrans()

        CommandC.ActiveConnection = MyConnectionC

        ' Only Acc_ID carries data. The other eight columns receive empty strings because
        ' Customer_ID is set to "".
        CommandC.CommandText = "Insert into Customers_Details " _
            & "(Acc_ID, Customer_ID, CustCompanyName,CustStreet, CustCity, CustZipCode, " _
            & "CustCountry, CustPhoneNo, CustFaxNo) values (" & CChar("'") & AccID _
            & CChar("'") & "," & CChar("'") & Customer_ID & CChar("'") & "," & CChar("'") _
            & Customer_ID & CChar("'") & "," & CChar("'") & Customer_ID & CChar("'") & "," _
            & CChar("'") & Customer_ID & CChar("'") & "," & CChar("'") & Customer_ID _
            & CChar("'") & "," & CChar("'") & Customer_ID & CChar("'") & "," & CChar("'") _
            & Customer_ID & CChar("'") & "," & CChar("'") & Customer_ID & CChar("'") & ")"

        CommandC.Execute()

        ' SaveDone locks the entry fields and reloads the parent list before either transaction is
        ' committed.
        SaveDone()
        AccID_Txt.Text = AccID
        Category_Txt.Text = Cat
        Timer1.Enabled = True

        NewInfo = "Account is saved!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        ' MyRS is closed before the commit. The COA row is committed first, then the
        ' Customers_Details row.
        If MyConnection.State = ADODB.ObjectStateEnum.adStateOpen Then
            MyRS.Close()
            MyConnection.CommitTrans()
            MyConnection.Close()
        End If
        If MyConnectionC.State = ADODB.ObjectStateEnum.adStateOpen Then
            MyConnectionC.CommitTrans()
            MyConnectionC.Close()
        End If
        Exit Sub
L0:
        ' Reports the error text. The rollbacks below undo whatever the open transactions had not
        ' yet committed.
        MsgBox("The following error occured: " & Err.Description & vbCrLf & "Account is not saved.")

        If MyConnection.State = ADODB.ObjectStateEnum.adStateOpen Then
            MyConnection.RollbackTrans()
            MyConnection.Close()
        End If
        ' MyConnectionC is created only when its declaration runs, so an error raised before that
        ' point reaches here with it still Nothing.
        If MyConnectionC IsNot Nothing AndAlso MyConnectionC.State = ADODB.ObjectStateEnum.adStateOpen Then
            MyConnectionC.RollbackTrans()
            MyConnectionC.Close()
        End If

        ' When DBCheckCommunicated leaves DBConnected False, the form is disposed. Otherwise a
        ' second message tells the user to retry.
        Call DBCheckCommunicated()
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Refills Parent_Cbx with every non-Account row of the Stat_Type chosen in Stat_Type_Lst.
    ''' These are the names CreateNewAcc accepts as a parent.
    ''' </summary>
    Public Sub Populate_Parent()
        Try
            Dim MyConnectionP As New ADODB.Connection
            Dim MyRSP As New ADODB.Recordset
            Dim strSQLP As String

            Parent_Cbx.Items.Clear()
            ' Rows are ordered by level0 first and then by level, so each top-level group is
            ' listed together with its lower-level groups.
            strSQLP = "select * from COA where COA.Stat_Type='" & Replace(Stat_Type_Lst.Text(), "'", "''") & "' and COA.Type <> 'Account' " _
                      & " order by COA.level0,COA.level, COA.level1, COA.level2 "
            MyConnectionP.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                                & "Data Source=" & FolderPath & DBFileName _
                                & ";Jet OLEDB:Database Password=<db-password>"

            MyConnectionP.Open()
            MyRSP.Open(strSQLP, MyConnectionP, _
              CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            ' Any error is reported from the Catch and may leave the list empty or only partly filled.
            If MyRSP.RecordCount > 0 Then
                MyRSP.MoveFirst()
                ' The static cursor supplies an exact RecordCount, which bounds the loop.
                For I = 1 To MyRSP.RecordCount
                    Parent_Cbx.Items.Add(MyRSP.Fields("Account").Value)
                    MyRSP.MoveNext()
                Next I

            End If
            MyRSP.Close()
            MyConnectionP.Close()
        Catch ex As Exception
            ' Any error is reported only when the database is still reachable. Items added before
            ' the failure stay in the list.
            DBCheckCommunicated()
            If DBConnected = True Then
                MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Refills CustParent_Cbx with the Customer-tagged groups whose Parent column equals AR_ID.
    ''' </summary>
    Public Sub Populate_CustParent()
        Try
            Dim MyConnectionP As New ADODB.Connection
            Dim MyRSP As New ADODB.Recordset
            Dim strSQLP As String

            CustParent_Cbx.Items.Clear()
            ' AR_ID is quote-escaped like the other text values, and rows are ordered by level,
            ' level2 and level3.
            strSQLP = "select * from COA where COA.Parent=" & Chr(39) & Replace(AR_ID, "'", "''") & Chr(39) _
                        & " and COA.Type = " & Chr(39) & "Group" & Chr(39) _
                        & " and COA.Tag=" & Chr(39) & "Customer" & Chr(39) _
                        & " order by COA.level, COA.level2, COA.level3 "
            MyConnectionP.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                                & "Data Source=" & FolderPath & DBFileName _
                                & ";Jet OLEDB:Database Password=<db-password>"
            MyConnectionP.Open()
            MyRSP.Open(strSQLP, MyConnectionP, _
              CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If MyRSP.RecordCount > 0 Then
                MyRSP.MoveFirst()
                For I = 1 To MyRSP.RecordCount
                    CustParent_Cbx.Items.Add(MyRSP.Fields("Account").Value)
                    MyRSP.MoveNext()
                Next I

            End If
            MyRSP.Close()
            MyConnectionP.Close()
        Catch ex As Exception
            DBCheckCommunicated()
            If DBConnected = True Then
                MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Locks the main entry fields. On Error Resume Next lets each remaining line run even if one
    ''' property set fails.
    ''' </summary>
    Public Sub CancelEdit()

        On Error Resume Next
        Account_Txt.ReadOnly = True
        AccDesc_Txt.ReadOnly = True
        Type_Cbx.Enabled = False
        Parent_Cbx.Enabled = False

    End Sub

    ''' <summary>
    ''' Locks every customer entry field and resets its background to white, continuing past any
    ''' failing line.
    ''' </summary>
    Public Sub CustCancelEdit()
        On Error Resume Next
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
        CustType_Cbx.Enabled = False
        CustParent_Cbx.Enabled = False

        CustAccount_Txt.BackColor = Color.White
        CustAccDesc_Txt.BackColor = Color.White
        CustType_Cbx.BackColor = Color.White
        CustomerID_Txt.BackColor = Color.White
        CustCompanyName_Txt.BackColor = Color.White
        CustStreet_Txt.BackColor = Color.White
        CustCity_Txt.BackColor = Color.White
        CustZipCode_Txt.BackColor = Color.White
        CustCountry_Txt.BackColor = Color.White
        CustPhoneNo_Mdt.BackColor = Color.White
        CustFaxNo_Mdt.BackColor = Color.White
        CustCompanyName_Txt.BackColor = Color.White
        CustParent_Cbx.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' Returns the form to browse state after a save, leaving New and Stat_Type_Lst enabled and
    ''' Save disabled.
    ''' </summary>
    Public Sub SaveDone()
        On Error Resume Next
        Account_Txt.ReadOnly = True
        AccDesc_Txt.ReadOnly = True
        Parent_Cbx.Enabled = False
        Type_Cbx.Enabled = False
        Stat_Type_Lst.Enabled = True
        New_Btm.Enabled = True
        Save_Btm.Enabled = False

        ' Reloading the list rebuilds Parent_Cbx for the current Stat_Type.
        Populate_Parent()

    End Sub

End Class
