' Adds a customer to the COA chart-of-accounts table in an Access database, opened through ADODB
' with the Jet OLE DB provider, and stores the customer's contact details in Customers_Details.
' When the form loads, EntryType decides whether the account panel or the customer panel is used,
' the caption is set, and New_Btm is clicked. CreateNewCust checks for a duplicate name, finds the
' chosen parent group and works out the new row's level fields, index and Acc_ID from the parent's
' level. It then appends the COA row, inserts the details row and commits both transactions. Any
' runtime error goes to one handler, which rolls back whatever transactions are still open.
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.ToolStripItem
Imports VB = Microsoft.VisualBasic
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Security.Cryptography
Imports ADODB
Partial Public Class NewAccount_Frm
    Inherits System.Windows.Forms.Form

    Private WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LightIndicator_Osp2 As Microsoft.VisualBasic.PowerPacks.OvalShape

    Private Sub NewAccount_Frm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try

        Catch

        End Try
    End Sub
    Private Sub NewAccount_Frm_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Try

        Catch

        End Try
    End Sub

    Private Sub NewAccount_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try

        Catch ex As Exception

        End Try
    End Sub


    Private Sub NewAccount_Frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub NewAccount_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With On Error Resume Next, a statement that fails is skipped instead of stopping the
        ' load, so the caption is still set and New_Btm is still clicked.
        On Error Resume Next

        ' Any EntryType other than "Account" is treated as a customer entry, so the
        ' chart-of-accounts panel is hidden and the customer panel is shown.
        If EntryType <> "Account" Then

            COAEntry_Pnl.Visible = False
            CustomerEntry_Pnl.Visible = True
            TypeText = "Customer"
        Else
            Stat_Type_Lst.SelectedIndex = 0

            TypeText = "Account"
        End If

        ' The caption becomes "New Customer" or "New Account" from TypeText.
        Me.Text = "New " & TypeText
        ' PerformClick runs New_Btm's Click handler as if the user had pressed it, so the form
        ' opens in whatever state that handler prepares.
        New_Btm.PerformClick()
    End Sub
    ''' <summary>
    ''' Builds one COA row and one Customers_Details row from the customer panel's controls. The
    ''' parent's Level value (0, 1 or 2) decides how the child's level fields, Index and Acc_ID are
    ''' derived.
    ''' </summary>
    Public Sub CreateNewCust()
        ' Every runtime error below jumps to CPUStartF_Error, which rolls back the open
        ' transactions.
        On Error GoTo CPUStartF_Error

        Dim CountLevel As Integer
        Dim SQLR, SQLIP, CustSQL, CustSQLP As String
        Dim ConCust, ConCustP, ConR, ConIP, ConCustD As New ADODB.Connection
        Dim RecordCust, RecordCustP, RecordR, RecordIP, RecordCustD As New ADODB.Recordset
        Dim CmConCust As New ADODB.Command

        Dim CountACC, CountGroup As Integer
        Dim CountIndex As Long
        Dim AccID As Long
        Dim TypeLvl, TypeLvlA, TypeLvl0, TypeLvl1, TypeLvl2, TypeLvl3 As Integer
        Dim Cat, AccParID, AccParTag As String


        ' Single quotes are doubled so the name stays inside the SQL literal; for example, Bob's
        ' Cafe becomes Bob''s Cafe.
        CustSQL = "select * from COA where COA.Account ='" & Replace(CustAccount_Txt.Text, "'", "''") & "'"

        ConCust.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        ConCust.Open()

        ' This transaction covers the COA insert. It is rolled back on the duplicate, level-2
        ' Group and missing-parent exits, committed after the details insert, and rolled back by
        ' the error handler.
        ConCust.BeginTrans()  'Start Savepoint.


        ' The same recordset is used twice: first for the duplicate check, and later AddNew
        ' appends the new row through it, so the insert falls under ConCust's transaction.
        RecordCust.Open(CustSQL, ConCust, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' A name is refused only when the existing row's Type equals the chosen type, so a Group
        ' and an Account may share a name.
        If RecordCust.RecordCount > 0 AndAlso RecordCust.Fields("Type").Value = CustType_Cbx.Text Then

            If RecordCust.Fields("Type").Value = "Account" Then

                MsgBox("An Account with the same name already exists. Please choose another name!")

            Else
                MsgBox("A Group with the same name already exists. Please choose another name!")


            End If

            RecordCust.Close()
            ConCust.RollbackTrans()
            ConCust.Close()

            CustAccount_Txt.Focus()
            Exit Sub
        End If



        ' The parent must be a row whose Type is not "Account", so only groups can be chosen as
        ' parents.
        CustSQLP = "select * from COA where COA.Account ='" & Replace(CustParent_Cbx.Text, "'", "''") & "' and COA.Type <> 'Account'"

        ' The parent lookup uses its own connection, outside ConCust's transaction.
        ConCustP.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        ConCustP.Open()

        RecordCustP.Open(CustSQLP, ConCustP, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)


        If RecordCustP.RecordCount > 0 Then
            RecordCustP.MoveFirst()

            ' Every new row gets the category "Asset", whatever its parent is.
            Cat = "Asset"
            AccParID = RecordCustP.Fields("Acc_ID").Value
            AccParTag = RecordCustP.Fields("Tag").Value


            ' Each branch builds SQLR to count the existing children at the new level under the
            ' same ancestors and Stat_Type. It also builds SQLIP to find the highest Index among
            ' rows whose Acc_ID starts with the parent's Acc_ID.
            If RecordCustP.Fields("Level").Value = 0 Then
                SQLR = "select * from COA where COA.level = 1 and COA.level0=" & RecordCustP.Fields("Level0").Value & " and COA.Stat_Type='" & RecordCustP.Fields("Stat_Type").Value & "'"

                ConR.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                ConR.Open()
                RecordR.Open(SQLR, ConR, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                ' mid(Acc_ID,1,1) compares only the first character, so it matches only when the
                ' parent's Acc_ID is one character long. The level-1 and level-2 branches compare
                ' 3 and 5 characters instead.
                SQLIP = "select max(COA.Index), count(COA.Index) from COA where mid(COA.Acc_ID,1,1) ='" & RecordCustP.Fields("Acc_ID").Value & "' and COA.level=1"

                ConIP.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                ConIP.Open()
                RecordIP.Open(SQLIP, ConIP, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                TypeLvl = RecordCustP.Fields("Level").Value + 1
                TypeLvlA = RecordCustP.Fields("LevelA").Value
                TypeLvl0 = RecordCustP.Fields("Level0").Value
                ' The new row's Level1 is the number of existing level-1 siblings under this
                ' level-0 parent.
                TypeLvl1 = RecordR.RecordCount
                TypeLvl2 = 0
                TypeLvl3 = 0
                ' Max(Index) is Null when the parent has no children yet, and then the first child
                ' gets Index 0. Otherwise the next Index is the maximum plus one; for example,
                ' siblings 0, 1 and 4 give 5.
                If RecordIP.Fields(0).Value Is DBNull.Value Then
                    CountIndex = 0
                Else
                    CountIndex = RecordIP.Fields(0).Value + 1
                End If
                ' Only an Index of exactly 99 is refused here, and the level-2 branch has no such
                ' check.
                If CountIndex = 99 Then
                    MsgBox("You have reached the maximum number of Groups that can be created on this level! This Group can not be created!")
                    Exit Sub
                End If

                ' Two digits are appended to the parent's ID; for example, parent 3 with Index 5
                ' gives 305.
                AccID = RecordCustP.Fields("Acc_ID").Value * 100 + CountIndex

                RecordIP.Close()
                ConIP.Close()


                RecordR.Close()
                ConR.Close()
            Else
                If RecordCustP.Fields("Level").Value = 1 Then
                    SQLR = "select * from COA where COA.Level=2 and COA.level0 =" & RecordCustP.Fields("Level0").Value & " and COA.level1 =" & RecordCustP.Fields("Level1").Value & " and COA.Stat_Type='" & RecordCustP.Fields("Stat_Type").Value & "'"
                    ConR.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                    ConR.Open()

                    RecordR.Open(SQLR, ConR, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)


                    SQLIP = "select max(COA.Index), count(COA.Index) from COA where mid(COA.Acc_ID,1,3) ='" & RecordCustP.Fields("Acc_ID").Value & "' and COA.level=2"
                    ConIP.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                    ConIP.Open()
                    RecordIP.Open(SQLIP, ConIP, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                    TypeLvl = RecordCustP.Fields("Level").Value + 1
                    TypeLvlA = RecordCustP.Fields("LevelA").Value
                    TypeLvl0 = RecordCustP.Fields("Level0").Value
                    TypeLvl1 = RecordCustP.Fields("Level1").Value
                    TypeLvl2 = RecordR.RecordCount
                    TypeLvl3 = 0


                    If RecordIP.Fields(0).Value Is DBNull.Value Then
                        CountIndex = 0
                    Else
                        CountIndex = RecordIP.Fields(0).Value + 1
                    End If

                    If CountIndex = 99 Then

                        MsgBox("You have reached the maximum number of Groups that can be created on this level! This Group can not be created!")
                        Exit Sub
                    End If


                    ' Under a level-1 parent, an Account gets four extra digits and a Group gets
                    ' two. For example, parent 305 with Index 2 gives Account 3050002 or Group
                    ' 30502.
                    If CustType_Cbx.Text = "Account" Then

                        AccID = RecordCustP.Fields("Acc_ID").Value * 10000 + CountIndex
                    Else
                        AccID = RecordCustP.Fields("Acc_ID").Value * 100 + CountIndex
                    End If


                    RecordIP.Close()
                    ConIP.Close()
                    RecordR.Close()
                    ConR.Close()
                Else
                    If RecordCustP.Fields("Level").Value = 2 Then
                        ' Level 3 is the deepest level, so a level-2 parent accepts only Accounts.
                        ' Choosing Group rolls back and returns.
                        If CustType_Cbx.Text = "Group" Then

                            MsgBox("You can't create a Group on this last Level! Please change your Type selection to Account")
                            ConCustP.Close()
                            ConCust.RollbackTrans()
                            ConCust.Close()
                            Exit Sub

                        End If

                        SQLR = "select * from COA where COA.level = 3 and COA.level0 =" & RecordCustP.Fields("Level0").Value & " and COA.level1 =" & RecordCustP.Fields("Level1").Value & " and COA.level2 =" & RecordCustP.Fields("Level2").Value & " and COA.Stat_Type='" & RecordCustP.Fields("Stat_Type").Value & "'"

                        ConR.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                        ConR.Open()
                        RecordR.Open(SQLR, ConR, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)


                        SQLIP = "select max(COA.Index), count(COA.Index) from COA where mid(COA.Acc_ID,1,5) ='" & RecordCustP.Fields("Acc_ID").Value & "' and COA.level=3"
                        ConIP.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                        ConIP.Open()
                        RecordIP.Open(SQLIP, ConIP, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                        TypeLvl = RecordCustP.Fields("Level").Value + 1
                        TypeLvlA = RecordCustP.Fields("LevelA").Value
                        TypeLvl0 = RecordCustP.Fields("Level0").Value
                        TypeLvl1 = RecordCustP.Fields("Level1").Value
                        TypeLvl2 = RecordCustP.Fields("Level2").Value
                        TypeLvl3 = RecordR.RecordCount

                        If RecordIP.Fields(0).Value Is DBNull.Value Then
                            CountIndex = 0
                        Else

                            CountIndex = RecordIP.Fields(0).Value + 1
                        End If

                        ' Three digits are appended here; for example, parent 30502 with Index 7
                        ' gives 30502007.
                        AccID = RecordCustP.Fields("Acc_ID").Value * 1000 + CountIndex


                        RecordIP.Close()
                        ConIP.Close()
                        RecordR.Close()
                        ConR.Close()
                    End If
                End If
            End If
            RecordCustP.Close()
            ConCustP.Close()
        Else
            ' No matching group was found for the parent text, so nothing is written and the
            ' transaction is rolled back.
            MsgBox("Please choose a parent Group!")
            ConCustP.Close()
            ConCust.RollbackTrans()
            ConCust.Close()
            Exit Sub
        End If

        ' At this point AccID, CountIndex, Cat, AccParID, AccParTag and every TypeLvl value have
        ' been set by the parent branch.
        RecordCust.AddNew()

        RecordCust.Fields("Acc_ID").Value = AccID
        RecordCust.Fields("Account").Value = CustAccount_Txt.Text
        RecordCust.Fields("Acc_Desc").Value = CustAccDesc_Txt.Text
        RecordCust.Fields("Type").Value = CustType_Cbx.Text
        RecordCust.Fields("Profile").Value = "Reg"
        RecordCust.Fields("Parent").Value = AccParID
        RecordCust.Fields("ParentName").Value = CustParent_Cbx.Text
        RecordCust.Fields("Level").Value = TypeLvl
        RecordCust.Fields("LevelA").Value = TypeLvlA
        RecordCust.Fields("Level0").Value = TypeLvl0
        RecordCust.Fields("Level1").Value = TypeLvl1
        RecordCust.Fields("Level2").Value = TypeLvl2
        RecordCust.Fields("Level3").Value = TypeLvl3
        RecordCust.Fields("Index").Value = CountIndex
        ' Stat_Type is always stored as "Balance Sheet", even though the sibling queries above
        ' filter on the parent's Stat_Type.
        RecordCust.Fields("Stat_Type").Value = "Balance Sheet"
        RecordCust.Fields("Status").Value = "Open"

        RecordCust.Fields("Cat").Value = Cat
        ' Tag is copied from the parent group.
        RecordCust.Fields("Tag").Value = AccParTag

        RecordCust.Fields("Date_Opened").Value = Today()

        RecordCust.Update()

        ' The details insert uses a separate connection and its own transaction, which is
        ' committed after ConCust's transaction.
        ConCustD.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        ConCustD.Open()
        ConCustD.BeginTrans()
        CmConCust.ActiveConnection = ConCustD


        ' AccID links the details row to the new COA row and is written as a quoted literal. Every
        ' text field is quote-escaped the same way as the account name.
        CmConCust.CommandText = "Insert into Customers_Details (Acc_ID, Customer_ID, CustCompanyName, CustStreet, CustCity  , CustZipCode, CustCountry, CustPhoneNo, CustFaxNo) values ('" & AccID & "', '" & Replace(CustomerID_Txt.Text, "'", "''") & "', '" & Replace(CustCompanyName_Txt.Text, "'", "''") & "' ,'" & Replace(CustStreet_Txt.Text, "'", "''") & "','" & Replace(CustCity_Txt.Text, "'", "''") & "','" & Replace(CustZipCode_Txt.Text, "'", "''") & "','" & Replace(CustCountry_Txt.Text, "'", "''") & "','" & Replace(CustPhoneNo_Mdt.Text, "'", "''") & "','" & Replace(CustFaxNo_Mdt.Text, "'", "''") & "')"
        CmConCust.Execute()

        If TypeLvl = 3 Then
            CountLevel = TypeLvl2
            CountGroup = TypeLvl1
            CountACC = TypeLvl3
        Else
            If TypeLvl = 2 Then
                CountLevel = TypeLvl1
                CountACC = TypeLvl2
            End If
        End If
        ' Shows the generated ID and the category on the form, and reports the save in Main_Frm's
        ' status label, which InfoTimer is started for.
        CustAccID_Txt.Text = AccID
        CustCategory_Txt.Text = Cat
        Timer1.Enabled = True
        NewInfo = "Account saved Successfully!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True


        ' Checking State commits only a connection that is still open, and ConCust is committed
        ' before ConCustD.
        If ConCust.State = ADODB.ObjectStateEnum.adStateOpen Then
            RecordCust.Close()
            ConCust.CommitTrans()
            ConCust.Close()
        End If

        If ConCustD.State = ADODB.ObjectStateEnum.adStateOpen Then

            ConCustD.CommitTrans()
            ConCustD.Close()
        End If


        ' CustSaveDone runs only after both commits succeed.
        CustSaveDone()

        Exit Sub

' Only ConCust and ConCustD carry transactions, so these are the only two rolled back here.
CPUStartF_Error:

        If ConCust.State = ADODB.ObjectStateEnum.adStateOpen Then
            ConCust.RollbackTrans()
            ConCust.Close()
        End If

        If ConCustD.State = ADODB.ObjectStateEnum.adStateOpen Then
            ConCustD.RollbackTrans()
            ConCustD.Close()
        End If

        DBCheckCommunicated()

        ' DBConnected is read after DBCheckCommunicated. When it is False the form is disposed and
        ' a garbage collection is forced; otherwise a generic retry message appears, titled with
        ' the form caption.
        If DBConnected = False Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub

End Class
