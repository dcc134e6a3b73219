' Adds a customer ledger entry as a row in the COA table under a chosen parent group, plus a
' matching row in Customers_Details. CreateNewCust first refuses a name already used with the same
' Type. It then reads the parent row and derives the new row's level fields, Index and Acc_ID from
' the parent and its existing children. It writes the COA row through the recordset left open by
' the duplicate check, inside one transaction. It writes Customers_Details through a parameterized
' command inside a second transaction on its own connection, then commits both, or rolls back
' whichever is still open if an error occurs.
Option Explicit On

Imports ADODB

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

#Region "ACCOUNTS MANAGEMENT"
#Region "Create_NEW_ACCOUNT"
    ''' <summary>
    ''' Takes its inputs from the form's customer controls and from the Jet database at FolderPath
    ''' &amp; DBFileName. Any runtime error jumps to ErrHandler.
    ''' </summary>
    Public Sub CreateNewCust()
        On Error GoTo ErrHandler
        ' NewAccountAA receives the computed Acc_ID. Lvl through Lvl3 and Indx are copied into the
        ' new COA row's level and Index columns.
        Dim NewAccountAA As Long
        Dim Lvl, LvlA, Lvl0, Lvl1, Lvl2, Lvl3 As Integer
        Dim Indx As Long
        Dim Cat, ParentID, Tg As String
        ' Five connections are used: CN for the duplicate check and the COA insert, CNP for the
        ' parent lookup, CND and CNM for counting siblings and finding their highest Index, and
        ' CNI for the Customers_Details insert.
        Dim CN As New Connection
        Dim CNRst As New Recordset
        Dim SQL As String

        Dim CNP As New Connection
        Dim CNPRst As New Recordset
        Dim SQLP As String

        Dim CND As New Connection
        Dim CNDRst As New Recordset
        Dim SQLD As String

        Dim CNM As New Connection
        Dim CNMax As New Recordset
        Dim SQLM As String

        Dim CNI As New Connection
        Dim CNIRst As New Recordset
        Dim CNInsert As New Command

        ' The typed name passes through ReplaceApost before being placed inside the quoted SQL
        ' literal.
        SQL = "select * from COA where COA.Account ='" & ReplaceApost(CustAccount_Txt.Text) & "'"

        With CN
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            ' This transaction covers the later AddNew on CNRst, so the COA row stays uncommitted
            ' until CommitTrans after the Customers_Details insert.
            .BeginTrans()
            CNRst.Open(SQL, CN, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' AndAlso keeps Fields from being read on an empty result. Only the first match's Type
            ' is compared, so a Group and an Account may share a name; in that case CNRst still
            ' holds the matching row when AddNew runs.
            If CNRst.RecordCount > 0 AndAlso CNRst.Fields("Type").Value = CustType_Cbx.Text Then
                If CNRst.Fields("Type").Value = "Account" Then
                    MsgBox("An Account with the same name already exists. Please choose another name!")
                Else
                    MsgBox("A Group with the same name already exists. Please choose another name!")
                End If
                CNRst.Close()
                CN.RollbackTrans()
                CN.Close()
                CustAccount_Txt.Focus()
                Exit Sub
            End If
        End With

        ' Only rows whose Type is not 'Account' qualify, so an Account can never become a parent.
        SQLP = "select * from COA where COA.Account ='" & _
               ReplaceApost(CustParent_Cbx.Text) & "' and COA.Type <> 'Account'"
        With CNP
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            CNPRst.Open(SQLP, CNP, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' When no parent matches, the entry is refused and nothing is written.
            If CNPRst.RecordCount > 0 Then
                ' If several groups share the chosen name, only the first matching row is used as
                ' the parent.
                CNPRst.MoveFirst()
                ' Every row created here gets Cat "Asset", while Tg is inherited from the parent.
                Cat = "Asset"
                ParentID = CNPRst.Fields("Acc_ID").Value
                Tg = CNPRst.Fields("Tag").Value
                ' A level-0 parent yields a level-1 child. SQLD selects existing level-1 rows
                ' sharing the parent's Level0 and Stat_Type, and their count becomes Lvl1.
                If CNPRst.Fields("Level").Value = 0 Then
                    SQLD = "select * from COA where COA.level = 1 and COA.level0=" & _
                                      CNPRst.Fields("Level0").Value & _
                                      " and COA.Stat_Type='" & CNPRst.Fields("Stat_Type").Value & "'"
                    With CND
                        .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                        .Open()
                        CNDRst.Open(SQLD, CND, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                        ' Children are matched by Acc_ID prefix. Width 1 fits a one-character
                        ' parent Acc_ID, whose children are parent*100+Indx and so three digits
                        ' long.
                        SQLM = "select max(COA.Index), count(COA.Index) from COA where mid(COA.Acc_ID,1,1) ='" & _
                                          CNPRst.Fields("Acc_ID").Value & "' and COA.level=1"
                        With CNM
                            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                            .Open()
                            CNMax.Open(SQLM, CNM, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            Lvl = CNPRst.Fields("Level").Value + 1
                            LvlA = CNPRst.Fields("LevelA").Value
                            Lvl0 = CNPRst.Fields("Level0").Value
                            ' RecordCount is read before the insert, so with three existing
                            ' siblings the new row gets Lvl1 = 3.
                            Lvl1 = CNDRst.RecordCount
                            Lvl2 = 0
                            Lvl3 = 0
                            ' With no children yet, MAX returns Null and the first child gets
                            ' Index 0. Otherwise it takes one past the highest Index, so gaps in
                            ' the sequence are not reused.
                            If CNMax.Fields(0).Value Is DBNull.Value Then
                                Indx = 0
                            Else
                                Indx = CNMax.Fields(0).Value + 1
                            End If
                            ' Index fills the last two digits of the new Acc_ID, so Indx 99 is
                            ' refused and the highest accepted value is 98.
                            If Indx = 99 Then
                                MsgBox("You have reached the maximum number of Groups that can be created on this level! This Group can not be created!")
                                Exit Sub
                            Else
                                ' Example: parent Acc_ID 1 whose children reach Index 4 gives Indx
                                ' 5 and Acc_ID 1*100+5 = 105.
                                NewAccountAA = CNPRst.Fields("Acc_ID").Value * 100 + Indx
                            End If
                            CNMax.Close()
                            CNM.Close()
                            CNDRst.Close()
                            CND.Close()
                        End With
                    End With
                Else
                    ' A level-1 parent yields a level-2 child, counted among level-2 rows sharing
                    ' its Level0, Level1 and Stat_Type.
                    If CNPRst.Fields("Level").Value = 1 Then
                        SQLD = "select * from COA where COA.Level=2 and COA.level0 =" & _
                                          CNPRst.Fields("Level0").Value & _
                                          " and COA.level1 =" & _
                                          CNPRst.Fields("Level1").Value & _
                                          " and COA.Stat_Type='" & CNPRst.Fields("Stat_Type").Value & "'"
                        With CND
                            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                            .Open()
                            CNDRst.Open(SQLD, CND, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            ' The three-character prefix matches a three-digit parent Acc_ID such
                            ' as 105.
                            SQLM = "select max(COA.Index), count(COA.Index) from COA where mid(COA.Acc_ID,1,3) ='" & _
                                              CNPRst.Fields("Acc_ID").Value & "' and COA.level=2"
                            With CNM
                                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                                .Open()
                                CNMax.Open(SQLM, CNM, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                                Lvl = CNPRst.Fields("Level").Value + 1
                                LvlA = CNPRst.Fields("LevelA").Value
                                Lvl0 = CNPRst.Fields("Level0").Value
                                Lvl1 = CNPRst.Fields("Level1").Value
                                Lvl2 = CNDRst.RecordCount
                                Lvl3 = 0
                                If CNMax.Fields(0).Value Is DBNull.Value Then
                                    Indx = 0
                                Else
                                    Indx = CNMax.Fields(0).Value + 1
                                End If
                                If Indx = 99 Then
                                    MsgBox("You have reached the maximum number of Groups that can be created on this level! This Group can not be created!")
                                    Exit Sub
                                Else
                                    ' Accounts get four trailing digits and Groups two. With
                                    ' parent 105 and Indx 0, an Account becomes 1050000 and a
                                    ' Group 10500. Both draw on one Index sequence, since SQLM
                                    ' does not filter on Type.
                                    If CustType_Cbx.Text = "Account" Then
                                        NewAccountAA = CNPRst.Fields("Acc_ID").Value * 10000 + Indx
                                    Else
                                        NewAccountAA = CNPRst.Fields("Acc_ID").Value * 100 + Indx
                                    End If
                                End If
                                CNMax.Close()
                                CNM.Close()
                                CNDRst.Close()
                                CND.Close()
                            End With
                        End With
                    Else
                        ' A level-2 parent can only take Accounts, which become level 3.
                        If CNPRst.Fields("Level").Value = 2 Then
                            If CustType_Cbx.Text = "Group" Then
                                MsgBox("You can't create a Group on this last Level! Please change your Type selection to Account")
                                ' CN's transaction is rolled back before returning, so nothing is
                                ' written for a refused Group.
                                CNP.Close()
                                CN.RollbackTrans()
                                CN.Close()
                                Exit Sub
                            End If
                            ' Level-3 siblings must match all three of the parent's level columns
                            ' and its Stat_Type.
                            SQLD = "select * from COA where COA.level = 3 and COA.level0 =" & _
                                              CNPRst.Fields("Level0").Value & _
                                              " and COA.level1 =" & _
                                              CNPRst.Fields("Level1").Value & _
                                              " and COA.level2 =" & _
                                              CNPRst.Fields("Level2").Value & _
                                              " and COA.Stat_Type='" & CNPRst.Fields("Stat_Type").Value & "'"
                            With CND
                                .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                                .Open()
                                CNDRst.Open(SQLD, CND, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                                ' The five-character prefix matches a five-digit Group Acc_ID such
                                ' as 10500.
                                SQLM = "select max(COA.Index), count(COA.Index) from COA where mid(COA.Acc_ID,1,5) ='" & _
                                                  CNPRst.Fields("Acc_ID").Value & "' and COA.level=3"
                                With CNM
                                    .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                                    .Open()
                                    CNMax.Open(SQLM, CNM, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                                    Lvl = CNPRst.Fields("Level").Value + 1
                                    LvlA = CNPRst.Fields("LevelA").Value
                                    Lvl0 = CNPRst.Fields("Level0").Value
                                    Lvl1 = CNPRst.Fields("Level1").Value
                                    Lvl2 = CNPRst.Fields("Level2").Value
                                    ' Lvl3 is the count of existing level-3 siblings, while Indx
                                    ' comes from their highest Index, so the two can differ once
                                    ' gaps exist.
                                    Lvl3 = CNDRst.RecordCount
                                    If CNMax.Fields(0).Value Is DBNull.Value Then
                                        Indx = 0
                                    Else
                                        Indx = CNMax.Fields(0).Value + 1
                                    End If

                                    ' Three trailing digits are used here. Example: parent 10500
                                    ' with highest child Index 1 gives Indx 2 and Acc_ID
                                    ' 10500*1000+2 = 10500002.
                                    NewAccountAA = CNPRst.Fields("Acc_ID").Value * 1000 + Indx

                                    CNMax.Close()
                                    CNM.Close()
                                    CNDRst.Close()
                                    CND.Close()
                                End With
                            End With
                        End If
                    End If
                End If
                CNPRst.Close()
                CNP.Close()
            Else
                MsgBox("Please choose a parent Group!")
                CNP.Close()
                CN.RollbackTrans()
                CN.Close()
                Exit Sub
            End If
        End With

        ' The new row is added to CNRst, the recordset from the duplicate check, so it is written
        ' under CN's still-open transaction.
        CNRst.AddNew()
        CNRst.Fields("Acc_ID").Value = NewAccountAA
        CNRst.Fields("Account").Value = CustAccount_Txt.Text
        CNRst.Fields("Acc_Desc").Value = CustAccDesc_Txt.Text
        CNRst.Fields("Type").Value = CustType_Cbx.Text
        ' Profile, Stat_Type and Status receive fixed values for every row created here.
        CNRst.Fields("Profile").Value = "User"
        CNRst.Fields("Parent").Value = ParentID
        CNRst.Fields("ParentName").Value = CustParent_Cbx.Text
        CNRst.Fields("Level").Value = Lvl
        CNRst.Fields("LevelA").Value = LvlA
        CNRst.Fields("Level0").Value = Lvl0
        CNRst.Fields("Level1").Value = Lvl1
        CNRst.Fields("Level2").Value = Lvl2
        CNRst.Fields("Level3").Value = Lvl3
        CNRst.Fields("Index").Value = Indx
        CNRst.Fields("Stat_Type").Value = "Balance Sheet"
        CNRst.Fields("Status").Value = "Open"
        CNRst.Fields("Cat").Value = Cat
        CNRst.Fields("Tag").Value = Tg
        ' Today supplies the current date with no time of day.
        CNRst.Fields("Date_Opened").Value = Today
        CNRst.Update()

        With CNI
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            .Open()
            ' This transaction is separate from CN's, and each is committed or rolled back on its
            ' own below.
            .BeginTrans()
            CNInsert.ActiveConnection = CNI
            CNInsert.CommandText = "Insert into Customers_Details " & _
                           "(Acc_ID, Customer_ID, CustCompanyName, CustStreet, CustCity" & _
                           "  , CustZipCode, CustCountry, CustPhoneNo, CustFaxNo) " & _
                           "values (?, ?, ?, ?, ?, ?, ?, ?, ?)"
            ' ADO binds these parameters by position to the ? markers, so the Append order must
            ' follow the column list. Acc_ID is sent as text through CStr, and every value is
            ' declared as a wide string of up to 255 characters.
            CNInsert.Parameters.Append(CNInsert.CreateParameter("Acc_ID", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CStr(NewAccountAA)))
            CNInsert.Parameters.Append(CNInsert.CreateParameter("Customer_ID", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CustomerID_Txt.Text))
            CNInsert.Parameters.Append(CNInsert.CreateParameter("CustCompanyName", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CustCompanyName_Txt.Text))
            CNInsert.Parameters.Append(CNInsert.CreateParameter("CustStreet", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CustStreet_Txt.Text))
            CNInsert.Parameters.Append(CNInsert.CreateParameter("CustCity", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CustCity_Txt.Text))
            CNInsert.Parameters.Append(CNInsert.CreateParameter("CustZipCode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CustZipCode_Txt.Text))
            CNInsert.Parameters.Append(CNInsert.CreateParameter("CustCountry", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CustCountry_Txt.Text))
            CNInsert.Parameters.Append(CNInsert.CreateParameter("CustPhoneNo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CustPhoneNo_Mdt.Text))
            CNInsert.Parameters.Append(CNInsert.CreateParameter("CustFaxNo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CustFaxNo_Mdt.Text))
            CNInsert.Execute()
        End With

        Dim sustomerID As String
        If ShowCustID_Cbx.Checked = False Then
            sustomerID = ""
        Else
            sustomerID = NewAccountAA & " - "
        End If

        ' Clearing CreateMode and EditMode and showing the new Acc_ID and category returns the
        ' form to viewing. The success text is also shown in Main_Frm's status label, and its
        ' InfoTimer is enabled.
        CreateMode = False
        EditMode = False
        CustAccID_Txt.Text = NewAccountAA
        CustCategory_Txt.Text = Cat
        Timer1.Enabled = True
        NewInfo = "Account saved Successfully!"
        My.Forms.Main_Frm.ToolStripStatusLabel.Text = NewInfo
        My.Forms.Main_Frm.InfoTimer.Enabled = True

        ' CN is committed before CNI, and each commit runs only if that connection is still open.
        If CN.State = ADODB.ObjectStateEnum.adStateOpen Then
            CNRst.Close()
            CN.CommitTrans()
            CN.Close()
        End If
        If CNI.State = ADODB.ObjectStateEnum.adStateOpen Then
            CNI.CommitTrans()
            CNI.Close()
        End If

        ' Populate_Cust_TV and CustSaveDone run only after both commits have completed.
        Populate_Cust_TV()
        CustSaveDone()
        Exit Sub
' Reached on any runtime error in the method. CancelCust runs first, then each connection that is
' still open has its transaction rolled back and is closed.
ErrHandler:
        CancelCust()
        If CN.State = ADODB.ObjectStateEnum.adStateOpen Then
            CNRst.Close()
            CN.RollbackTrans()
            CN.Close()
        End If
        If CNI.State = ADODB.ObjectStateEnum.adStateOpen Then
            CNI.RollbackTrans()
            CNI.Close()
        End If
        ' The error message appears only when DBConnected is True after DBCheckCommunicated runs.
        DBCheckCommunicated()
        If DBConnected = True Then MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)
    End Sub
#End Region
#End Region
End Class
