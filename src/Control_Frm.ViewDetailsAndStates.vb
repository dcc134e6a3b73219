' Loads chart-of-accounts and customer account records for the node picked in two tree views, and
' switches the form's detail fields and buttons between viewing, editing and creating states.
' Selecting a node in Acc_TV runs ViewAccDetails, which queries the COA table through ADODB,
' filtered by the chosen statement type. ViewCustDetails does the same for Cust_TV and then reads
' the matching Customers_Details row. The other routines only set ReadOnly, Enabled, BackColor and
' Text on controls, with White marking editable fields and Lavender marking viewed ones. The
' form-level flags EditMode and CreateMode decide whether a tree selection loads details or picks
' a parent for a new account.
Option Explicit On
Imports ADODB
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports NumericUpDown = System.Windows.Forms.NumericUpDown

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

#Region "COA Management"
    ''' <summary>
    ''' Fills the account detail controls from the first COA row whose Acc_ID equals the selected
    ''' node's Name and whose Stat_Type equals Stat_Type_Lst.Text. A child node also filters on its
    ''' parent's Name, and a root node leaves that filter out. If no row matches, the controls and
    ''' buttons keep what they showed before.
    ''' </summary>
    Sub ViewAccDetails()

        ' Any runtime error jumps to ErrorHandle, and the controls may then be left partly filled.
        ' This includes a null Account, Cat, Profile or Type value being assigned to a Text
        ' property.
        On Error GoTo ErrorHandle

        ' Each name in a Dim ... As New list gets its own instance, so CONN1, RST1 and CMD1 are
        ' fresh objects on every call and CMD1 starts with no parameters.
        Dim CONN1, CONN2 As New ADODB.Connection
        Dim RST1, RST2 As New ADODB.Recordset
        Dim CMD1 As New ADODB.Command
        Dim strSQL, ID, Parent As String

        ' A node with empty Text is ignored, so nothing is queried or cleared.
        If (Not Acc_TV.SelectedNode Is Nothing) Then
            If (Acc_TV.SelectedNode.Text <> "") Then
                ID = Acc_TV.SelectedNode.Name
                If (Not Acc_TV.SelectedNode.Parent Is Nothing) Then
                    Parent = Acc_TV.SelectedNode.Parent.Name
                    ' The ? placeholders are positional. The parameters below must be appended in
                    ' exactly this order (Stat_Type, Acc_ID, then Parent), or the values bind to
                    ' the wrong columns.
                    strSQL = "select * from COA where COA.Stat_Type=? and COA.Acc_ID = ? and COA.Parent = ?"
                Else
                    strSQL = "select * from COA where COA.Stat_Type=? and COA.Acc_ID = ?"
                End If
                With CONN1
                    .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    .Open()
                End With
                With CMD1
                    .ActiveConnection = CONN1
                    .CommandType = ADODB.CommandTypeEnum.adCmdText
                    .CommandText = strSQL
                    ' The declared size is the string length plus one, so an empty statement type
                    ' still gets size 1 rather than 0.
                    .Parameters.Append(.CreateParameter("Stat_Type", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(Stat_Type_Lst.Text) + 1, Stat_Type_Lst.Text))
                    .Parameters.Append(.CreateParameter("Acc_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(ID) + 1, ID))
                    ' This repeats the test used to choose the SQL, so the parameter count always
                    ' matches the number of placeholders.
                    If (Not Acc_TV.SelectedNode.Parent Is Nothing) Then
                        .Parameters.Append(.CreateParameter("Parent", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(Parent) + 1, Parent))
                    End If
                End With
                With RST1
                    ' A static cursor is opened because RecordCount below needs a real count. A
                    ' forward-only cursor would report -1, and the details would never be shown.
                    .Open(CMD1, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                End With
                ' Only the first matching row is used, and any further matches are ignored.
                If RST1.RecordCount > 0 Then
                    RST1.MoveFirst()
                    AccID_Txt.Text = RST1.Fields("Acc_ID").Value
                    Account_Txt.Text = RST1.Fields("Account").Value
                    If Not RST1.Fields("Acc_Desc").Value Is DBNull.Value Then
                        AccDesc_Txt.Text = RST1.Fields("Acc_Desc").Value
                    Else
                        AccDesc_Txt.Text = ""
                    End If
                    Category_Txt.Text = RST1.Fields("Cat").Value
                    Profile_Txt.Text = RST1.Fields("Profile").Value
                    Type_Cbx.Text = RST1.Fields("Type").Value
                    ' A null ParentName clears the combo's selection. Otherwise the parent's name
                    ' is written into its Text.
                    If RST1.Fields("ParentName").Value Is DBNull.Value Then
                        Parent_Cbx.SelectedItem = Nothing
                    Else
                        Parent_Cbx.Text = RST1.Fields("ParentName").Value
                    End If
                    ' System-profile accounts can never be deleted here, and they can be edited
                    ' only when their Level is not 0. Other accounts get both Edit and Delete. In
                    ' both cases New is on and Save/Cancel are off, which is the viewing state.
                    If RST1.Fields("Profile").Value = "System" Then
                        New_Btm.Enabled = True
                        Cancel_Btm.Enabled = False
                        Save_Btm.Enabled = False
                        If RST1.Fields("Level").Value <> 0 Then
                            Edit_Btm.Enabled = True
                        Else
                            Edit_Btm.Enabled = False
                        End If
                        Delete_Btm2.Enabled = False
                    Else
                        New_Btm.Enabled = True
                        Cancel_Btm.Enabled = False
                        Save_Btm.Enabled = False
                        Edit_Btm.Enabled = True
                        Delete_Btm2.Enabled = True
                    End If
                End If
                RST1.Close()
                CONN1.Close()
            End If
        End If
        Exit Sub

' Closes only what is actually open, tested by bitmask because State can combine flags. It then
' has GlobalSubs.DBCheckCommunicated refresh DBConnected, and the generic message appears only
' while DBConnected is True.
ErrorHandle:
        If (RST1.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RST1.Close()
        If (CONN1.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then CONN1.Close()
        GlobalSubs.DBCheckCommunicated()
        If GlobalSubs.DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Customer-tree counterpart of ViewAccDetails, with no statement-type filter on the COA query.
    ''' A second query loads the company, address and phone fields from Customers_Details for the
    ''' same Acc_ID. Those contact fields are updated only when a COA row is found.
    ''' </summary>
    Sub ViewCustDetails()

        On Error GoTo ErrorHandle

        Dim CONN1, CONN2, CONN3 As New ADODB.Connection
        Dim RST1, RST2, RST3 As New ADODB.Recordset
        Dim CMD1, CMD3 As New ADODB.Command
        Dim strSQL, strSQL2, ID, Parent As String

        If (Not Cust_TV.SelectedNode Is Nothing) Then
            If (Cust_TV.SelectedNode.Text <> "") Then
                ID = Cust_TV.SelectedNode.Name
                If (Not Cust_TV.SelectedNode.Parent Is Nothing) Then
                    Parent = Cust_TV.SelectedNode.Parent.Name
                    ' The placeholders are Acc_ID then Parent, and the parameters below are
                    ' appended in that order.
                    strSQL = "select * from COA where COA.Acc_ID = ? and COA.Parent = ?"
                Else
                    strSQL = "select * from COA where COA.Acc_ID = ?"
                End If
                With CONN1
                    .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                    .Open()
                End With
                With CMD1
                    .ActiveConnection = CONN1
                    .CommandType = ADODB.CommandTypeEnum.adCmdText
                    .CommandText = strSQL
                    .Parameters.Append(.CreateParameter("Acc_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(ID) + 1, ID))
                    If (Not Cust_TV.SelectedNode.Parent Is Nothing) Then
                        .Parameters.Append(.CreateParameter("Parent", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(Parent) + 1, Parent))
                    End If
                End With
                With RST1
                    .Open(CMD1, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                End With
                If RST1.RecordCount > 0 Then
                    RST1.MoveFirst()
                    CustAccID_Txt.Text = RST1.Fields("Acc_ID").Value
                    CustAccount_Txt.Text = RST1.Fields("Account").Value
                    If Not RST1.Fields("Acc_Desc").Value Is DBNull.Value Then
                        CustAccDesc_Txt.Text = RST1.Fields("Acc_Desc").Value
                    Else
                        CustAccDesc_Txt.Text = ""
                    End If
                    CustCategory_Txt.Text = RST1.Fields("Cat").Value
                    CustType_Cbx.Text = RST1.Fields("Type").Value
                    ' CustParent_Cbx shows a parent only for rows of Type "Account" whose Parent
                    ' differs from AR_ID. For such a row, the combo's item list is replaced by
                    ' that single name, so earlier items are discarded. A Type "Account" row whose
                    ' Parent equals AR_ID leaves the selection empty.
                    If RST1.Fields("Type").Value <> "Account" Then
                        CustParent_Cbx.SelectedItem = Nothing
                    Else
                        If RST1.Fields("Parent").Value = AR_ID Then
                            CustParent_Cbx.SelectedItem = Nothing
                        Else
                            CustParent_Cbx.Items.Clear()
                            CustParent_Cbx.Items.Add(RST1.Fields("ParentName").Value)
                            CustParent_Cbx.Text = RST1.Fields("ParentName").Value
                        End If
                    End If
                    ' The key is CustAccID_Txt.Text, which was set from the COA row above, so this
                    ' query must stay after that assignment.
                    strSQL2 = "select * from Customers_Details where Customers_Details.Acc_ID = ?"
                    ' A separate connection is opened while CONN1 and RST1 stay open, because RST1
                    ' is read again further down.
                    With CONN3
                        .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
                        .Open()
                    End With
                    With CMD3
                        .ActiveConnection = CONN3
                        .CommandType = ADODB.CommandTypeEnum.adCmdText
                        .CommandText = strSQL2
                        .Parameters.Append(.CreateParameter("Acc_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(CustAccID_Txt.Text) + 1, CustAccID_Txt.Text))
                    End With

                    With RST3
                        .Open(CMD3, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    End With
                    ' Each null column becomes an empty string. When no Customers_Details row
                    ' exists, all contact fields are blanked so none keep the previous customer's
                    ' values.
                    If RST3.RecordCount > 0 Then
                        RST3.MoveFirst()
                        If Not IsDBNull(RST3.Fields("Customer_ID").Value) Then
                            CustomerID_Txt.Text = RST3.Fields("Customer_ID").Value
                        Else
                            CustomerID_Txt.Text = ""
                        End If
                        If Not IsDBNull(RST3.Fields("CustCompanyName").Value) Then
                            CustCompanyName_Txt.Text = RST3.Fields("CustCompanyName").Value
                        Else
                            CustCompanyName_Txt.Text = ""
                        End If
                        If Not IsDBNull(RST3.Fields("CustStreet").Value) Then
                            CustStreet_Txt.Text = RST3.Fields("CustStreet").Value
                        Else
                            CustStreet_Txt.Text = ""
                        End If
                        If Not IsDBNull(RST3.Fields("CustCity").Value) Then
                            CustCity_Txt.Text = RST3.Fields("CustCity").Value
                        Else
                            CustCity_Txt.Text = ""
                        End If
                        If Not IsDBNull(RST3.Fields("CustZipCode").Value) Then
                            CustZipCode_Txt.Text = RST3.Fields("CustZipCode").Value
                        Else
                            CustZipCode_Txt.Text = ""
                        End If
                        If Not IsDBNull(RST3.Fields("CustCountry").Value) Then
                            CustCountry_Txt.Text = RST3.Fields("CustCountry").Value
                        Else
                            CustCountry_Txt.Text = ""
                        End If
                        If Not IsDBNull(RST3.Fields("CustPhoneNo").Value) Then
                            CustPhoneNo_Mdt.Text = RST3.Fields("CustPhoneNo").Value
                        Else
                            CustPhoneNo_Mdt.Text = ""
                        End If
                        If Not IsDBNull(RST3.Fields("CustFaxNo").Value) Then
                            CustFaxNo_Mdt.Text = RST3.Fields("CustFaxNo").Value
                        Else
                            CustFaxNo_Mdt.Text = ""
                        End If
                    Else
                        CustomerID_Txt.Text = ""
                        CustCompanyName_Txt.Text = ""
                        CustStreet_Txt.Text = ""
                        CustCity_Txt.Text = ""
                        CustZipCode_Txt.Text = ""
                        CustCountry_Txt.Text = ""
                        CustPhoneNo_Mdt.Text = ""
                        CustFaxNo_Mdt.Text = ""
                    End If
                    ' RST3 and CONN3 are closed before the button states are set, but RST1 must
                    ' still be open because Profile is read from it next.
                    RST3.Close()
                    CONN3.Close()
                    ' Only the Delete button depends on the profile, since System accounts cannot
                    ' be deleted. Every other button is set the same in both branches.
                    If RST1.Fields("Profile").Value = "System" Then
                        CustCancel_Btm.Enabled = False
                        CustSave_Btm.Enabled = False
                        CustEdit_Btm.Enabled = True
                        CustNew_Btm.Enabled = True
                        CustDelete_Btm2.Enabled = False
                    Else
                        CustCancel_Btm.Enabled = False
                        CustSave_Btm.Enabled = False
                        CustEdit_Btm.Enabled = True
                        CustNew_Btm.Enabled = True
                        CustDelete_Btm2.Enabled = True
                    End If
                End If
                RST1.Close()
                CONN1.Close()
            End If
        End If
        Exit Sub

ErrorHandle:
        ' Closes the inner objects first, then the outer ones, each only if open, because the
        ' error may come before CONN3 or RST3 were ever opened.
        If (RST3.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RST3.Close()
        If (CONN3.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then CONN3.Close()
        If (RST1.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RST1.Close()
        If (CONN1.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then CONN1.Close()
        GlobalSubs.DBCheckCommunicated()
        If GlobalSubs.DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Locks the account fields and disables the Up, Down and Delete buttons, without clearing
    ''' their text or resetting colors.
    ''' </summary>
    Sub CancelEdit()
        On Error Resume Next
        Account_Txt.ReadOnly = True
        AccDesc_Txt.ReadOnly = True
        Type_Cbx.Enabled = False
        Parent_Cbx.Enabled = False
        Up_Btm.Enabled = False
        Down_Btm.Enabled = False
        Delete_Btm.Enabled = False
    End Sub

    ''' <summary>
    ''' Locks every customer field, disables reordering and delete, and sets the backgrounds back to
    ''' white. On Error Resume Next lets the remaining lines run even if one control assignment
    ''' fails.
    ''' </summary>
    Sub CustCancelEdit()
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
        CustUp_Btm.Enabled = False
        CustDown_Btm.Enabled = False
        CustDelete_Btm.Enabled = False
        'Returning the TextBox Back to its ActiveColor 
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
        ' The show-ID checkbox is re-enabled so the tree labels can be toggled again.
        ShowCustID_Cbx.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns the account pane to viewing after a save, with lavender read-only fields. The tree
    ''' panel, statement-type list and show-ID box become usable again, Save/Cancel go off and
    ''' Edit/New come on.
    ''' </summary>
    Sub SaveDone()
        On Error Resume Next
        Account_Txt.BackColor = Color.Lavender
        AccDesc_Txt.BackColor = Color.Lavender
        Parent_Cbx.BackColor = Color.Lavender
        Type_Cbx.BackColor = Color.Lavender
        Account_Txt.ReadOnly = True
        AccDesc_Txt.ReadOnly = True
        COA_TV_Pnl.Enabled = True
        COA_Pnl.Focus()
        Parent_Cbx.Enabled = False
        Type_Cbx.Enabled = False
        Stat_Type_Lst.Enabled = True
        Show_ID_Cbx.BackColor = Color.FromArgb(64, 64, 64)
        Show_ID_Cbx.Enabled = True
        Cancel_Btm.Enabled = False
        Save_Btm.Enabled = False
        ' Follows the same rule as ViewAccDetails, so System-profile accounts keep both Delete
        ' buttons disabled. The test reads Profile_Txt, which must already hold the saved
        ' account's profile.
        If Profile_Txt.Text <> "System" Then
            Delete_Btm.Enabled = True
            Delete_Btm2.Enabled = True
        Else
            Delete_Btm.Enabled = False
            Delete_Btm2.Enabled = False
        End If
        Edit_Btm.Enabled = True
        New_Btm.Enabled = True
        PlusMinus_Btm.Enabled = True
    End Sub

    ''' <summary>
    ''' Customer counterpart of SaveDone. Here CustDelete_Btm2 is enabled without a profile check,
    ''' and the next ViewCustDetails call sets it again from the loaded row's Profile.
    ''' </summary>
    Sub CustSaveDone()
        On Error Resume Next
        CustAccount_Txt.ReadOnly = True
        CustAccDesc_Txt.ReadOnly = True
        CustParent_Cbx.Enabled = False
        CustType_Cbx.Enabled = False
        CustomerID_Txt.ReadOnly = True
        CustCompanyName_Txt.ReadOnly = True
        CustStreet_Txt.ReadOnly = True
        CustCity_Txt.ReadOnly = True
        CustZipCode_Txt.ReadOnly = True
        CustCountry_Txt.ReadOnly = True
        CustPhoneNo_Mdt.ReadOnly = True
        CustFaxNo_Mdt.ReadOnly = True
        CustPlusMinus_Btm.Enabled = True
        ShowCustID_Cbx.Enabled = True
        CustTV_Pnl.Enabled = True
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
        CustCancel_Btm.Enabled = False
        CustSave_Btm.Enabled = False
        CustEdit_Btm.Enabled = True
        CustNew_Btm.Enabled = True
        CustDelete_Btm2.Enabled = True
    End Sub

    ''' <summary>
    ''' Blanks and locks every account detail control, with the same steps as ClearAll.
    ''' </summary>
    Sub CancelCreate()

        On Error Resume Next

        AccID_Txt.Text = ""
        Account_Txt.Text = ""
        Account_Txt.Text = ""
        AccDesc_Txt.Text = ""
        AccID_Txt.Text = ""
        ' Each combo has both Text and SelectedItem cleared, so neither a typed value nor a
        ' selected item survives.
        Type_Cbx.Text = ""
        Parent_Cbx.SelectedItem = Nothing
        Category_Txt.Text = ""
        Profile_Txt.Text = ""
        Type_Cbx.SelectedItem = Nothing
        Parent_Cbx.Text = ""
        Account_Txt.ReadOnly = True
        AccDesc_Txt.ReadOnly = True
        Type_Cbx.Enabled = False
        Parent_Cbx.Enabled = False
        Up_Btm.Enabled = False
        Down_Btm.Enabled = False
        Delete_Btm.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears and locks all customer fields through CustClearAll, then turns their backgrounds
    ''' lavender through CustTurnInActive. The two touch different properties, so their order does
    ''' not change the result.
    ''' </summary>
    Sub CustCancelCreate()

        On Error Resume Next

        CustClearAll()
        CustTurnInActive()
    End Sub

    ''' <summary>
    ''' Sets the customer fields' backgrounds to lavender, the reverse of TurnActive. It does not
    ''' change ReadOnly or Enabled.
    ''' </summary>
    Sub CustTurnInActive()

        On Error Resume Next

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
    End Sub

    ''' <summary>
    ''' Runs the same steps as CancelCreate.
    ''' </summary>
    Sub ClearAll()

        On Error Resume Next

        AccID_Txt.Text = ""
        Account_Txt.Text = ""
        Account_Txt.Text = ""
        AccDesc_Txt.Text = ""
        AccID_Txt.Text = ""
        Type_Cbx.Text = ""
        Parent_Cbx.SelectedItem = Nothing
        Category_Txt.Text = ""
        Profile_Txt.Text = ""
        Type_Cbx.SelectedItem = Nothing
        Parent_Cbx.Text = ""
        Account_Txt.ReadOnly = True
        AccDesc_Txt.ReadOnly = True
        Type_Cbx.Enabled = False
        Parent_Cbx.Enabled = False
        Up_Btm.Enabled = False
        Down_Btm.Enabled = False
        Delete_Btm.Enabled = False
    End Sub

    ''' <summary>
    ''' Blanks and locks every customer field, disables reordering and delete, and leaves the
    ''' show-ID box enabled. Background colors are left as they were.
    ''' </summary>
    Sub CustClearAll()

        On Error Resume Next

        CustAccID_Txt.Text = ""
        CustAccount_Txt.Text = ""
        CustAccDesc_Txt.Text = ""
        CustAccID_Txt.Text = ""
        CustType_Cbx.Text = ""
        CustomerID_Txt.Text = ""
        CustCompanyName_Txt.Text = ""
        CustStreet_Txt.Text = ""
        CustCity_Txt.Text = ""
        CustZipCode_Txt.Text = ""
        CustCountry_Txt.Text = ""
        CustPhoneNo_Mdt.Text = ""
        CustFaxNo_Mdt.Text = ""
        CustCompanyName_Txt.Text = ""
        CustParent_Cbx.SelectedItem = Nothing
        CustCategory_Txt.Text = ""
        CustType_Cbx.SelectedItem = Nothing
        CustParent_Cbx.Text = ""
        CustAccount_Txt.ReadOnly = True
        CustAccDesc_Txt.ReadOnly = True
        CustType_Cbx.Enabled = False
        CustParent_Cbx.Enabled = False
        CustomerID_Txt.ReadOnly = True
        CustCompanyName_Txt.ReadOnly = True
        CustStreet_Txt.ReadOnly = True
        CustCity_Txt.ReadOnly = True
        CustZipCode_Txt.ReadOnly = True
        CustCountry_Txt.ReadOnly = True
        CustPhoneNo_Mdt.ReadOnly = True
        CustFaxNo_Mdt.ReadOnly = True
        CustUp_Btm.Enabled = False
        CustDown_Btm.Enabled = False
        CustDelete_Btm.Enabled = False
        ShowCustID_Cbx.Enabled = True
    End Sub

    ''' <summary>
    ''' Despite having no Cust prefix, it acts only on the customer controls, setting their
    ''' backgrounds to white. ReadOnly and Enabled are left to the caller.
    ''' </summary>
    Sub TurnActive()

        On Error Resume Next

        CustAccount_Txt.BackColor = Color.White
        CustAccDesc_Txt.BackColor = Color.White
        CustParent_Cbx.BackColor = Color.White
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
    End Sub

    ''' <summary>
    ''' In viewing mode, it stores the selected node's Text and Index in form-level fields, loads
    ''' the node's details, and sets Up/Down/Delete from its position among its siblings. In create
    ''' mode a click picks the new account's parent instead. In edit mode a click does nothing
    ''' further.
    ''' </summary>
    Private Sub Acc_TV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Acc_TV.AfterSelect
        Try
            If EditMode = False And CreateMode = False Then
                SelectedNode = Acc_TV.SelectedNode.Text
                CTVSNodeIndex = Acc_TV.SelectedNode.Index
                ViewAccDetails()
                ' Root nodes cannot be moved or deleted, so both this form's delete button and the
                ' main window's delete command are turned off.
                If Acc_TV.SelectedNode.Parent Is Nothing Then
                    Up_Btm.Enabled = False
                    Down_Btm.Enabled = False
                    Delete_Btm.Enabled = False
                    Main_Frm.Delete_Tsm.Enabled = False
                ElseIf Not Acc_TV.SelectedNode.Parent Is Nothing Then
                    ' no is the node's position and maxno is the last sibling index. With three
                    ' siblings (maxno 2), index 0 enables only Down, index 2 only Up, and index 1
                    ' both. A lone child (0 and 0) gets neither.
                    Dim no As Integer = Acc_TV.SelectedNode.Index
                    Dim maxno As Integer = Acc_TV.SelectedNode.Parent.Nodes.Count - 1
                    Delete_Btm.Enabled = True
                    Main_Frm.Delete_Tsm.Enabled = True
                    If no = 0 And maxno = 0 Then
                        Up_Btm.Enabled = False
                        Down_Btm.Enabled = False
                    ElseIf no = 0 And no < maxno Then
                        Up_Btm.Enabled = False
                        Down_Btm.Enabled = True
                    ElseIf no = maxno And no <> 0 Then
                        Up_Btm.Enabled = True
                        Down_Btm.Enabled = False
                    ElseIf no = maxno Then
                        Up_Btm.Enabled = False
                    ElseIf no < maxno And no <> 0 Then
                        Up_Btm.Enabled = True
                        Down_Btm.Enabled = True
                    End If
                End If
            Else
                If CreateMode Then
                    ' The loop does not stop at a match, so if several items match, the last one
                    ' is selected. If none match, the selection is left unchanged.
                    For A = 0 To Parent_Cbx.Items.Count - 1
                        If Show_ID_Cbx.Checked = True Then
                            ' With IDs shown, node text is treated as ID, dash, one separator
                            ' character, then the name. Mid starts two characters after the first
                            ' dash and takes up to 50 characters. For example, "1100 - Cash" has
                            ' its dash at 6, so the name starts at 8 and reads "Cash". Text with
                            ' no dash gives InStr 0, which drops only the first character.
                            If Parent_Cbx.Items(A) = Mid(Acc_TV.SelectedNode.Text, InStr(Acc_TV.SelectedNode.Text, "-", CompareMethod.Text) + 2, 50) Then
                                Parent_Cbx.SelectedIndex = A
                            End If
                        Else
                            If Parent_Cbx.Items(A) = Acc_TV.SelectedNode.Text Then
                                Parent_Cbx.SelectedIndex = A
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' Exceptions from this handler's own code, such as SelectedNode being Nothing, are
            ' shown in a message box. ViewAccDetails reports its own errors and raises none here.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Switching the statement type rebuilds the account tree and the parent list. Outside edit and
    ''' create mode it then blanks the detail pane, so the pane does not show an account loaded
    ''' under the previous statement type.
    ''' </summary>
    Private Sub Stat_Type_Lst_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Stat_Type_Lst.SelectedIndexChanged
        ' With Resume Next, a failure in Populate_COA_TV does not stop Populate_Parent or the
        ' clearing step.
        On Error Resume Next
        Populate_COA_TV()
        Populate_Parent()
        If EditMode = False And CreateMode = False Then
            CancelCreate()
        End If
    End Sub
End Class
