' Deletes the customer account or group whose ID is in CustAccID_Txt from the Jet database and
' removes its node from Cust_TV. DeleteCust reads the COA row to learn its type, parent and level
' position. It refuses system rows, asks for confirmation, and refuses again if Balances holds
' rows for the account or, for a group, for any ID starting with the group ID. Deletion then runs
' in two transactions: cnn2 removes COA rows and renumbers the level column of later siblings and
' their descendants, and cnn4 removes Customers_Details rows. Both commit only after the tree and
' buttons are updated, and any error jumps to L0, which rolls back whichever transaction is open.
Imports ADODB

Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    Public Sub DeleteCust()
        ' Every runtime error lands at L0, including errors in the tree and button updates after
        ' the SQL has run, so those failures also roll back the database changes.
        On Error GoTo L0

        ' Variables Declaration
        Dim cnn As Connection
        Dim rst As Recordset
        cnn = New Connection
        rst = New Recordset
        ' lvl is the level number stored on the row, and lvlrst is the value in the column named
        ' level plus that number, so lvl 2 reads column level2.
        Dim lvl As Integer, [type] As String, acc As String, parentAcc As String, lvlrst As Integer
        Dim strAccName As String

        Cust_TV.Select()

        Dim cnn2 As Connection
        Dim rst2 As Recordset
        Dim cmd2 As Command
        cnn2 = New Connection
        rst2 = New Recordset
        cmd2 = New Command
        Dim cnnChild As Connection
        Dim rstChild As Recordset
        cnnChild = New Connection
        rstChild = New Recordset
        Dim cnn3 As Connection
        Dim rst3 As Recordset
        Dim cmd3 As Command
        cnn3 = New Connection
        rst3 = New Recordset
        cmd3 = New Command
        Dim cnn4 As Connection
        Dim rst4 As Recordset
        Dim cmd4 As Command
        cnn4 = New Connection
        rst4 = New Recordset
        cmd4 = New Command

        ' An empty ID ends the method before any connection is opened.
        If CustAccID_Txt.Text = "" Then
            Exit Sub
        End If

        ' Single quotes are doubled so that an ID such as O'B becomes the literal 'O''B' in the
        ' SQL text.
        strAccName = "select * from COA where COA.Acc_ID='" & Replace(CustAccID_Txt.Text, "'", "''") & "'"
        cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        cnn.Open()
        rst.Open(strAccName, cnn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If rst.RecordCount > 0 Then
            rst.MoveFirst()
            [type] = rst.Fields("Type").Value
            acc = rst.Fields("Account").Value
            parentAcc = rst.Fields("Parent").Value
            lvl = rst.Fields("level").Value
            lvlrst = rst.Fields("level" & lvl).Value
            ' System rows are refused before the node is highlighted, so no colour change needs
            ' undoing here.
            If rst.Fields("Profile").Value = "System" Then
                MsgBox("Account: " & acc & " is a system Account/Group. System accounts can't be deleted!")
                rst.Close()
                cnn.Close()
                Exit Sub

            End If
            ' The node stays red while the user confirms, and every abort path below sets it back
            ' to black.
            Cust_TV.SelectedNode.BackColor = Color.Red
            If [type] = "Account" Then
                ' Both No and Cancel abort; only Yes continues.
                If MsgBox("Are you sure you want to delete this customer account?", MsgBoxStyle.YesNoCancel) <> vbYes Then
                    Cust_TV.SelectedNode.BackColor = Color.Black
                    Cust_TV.Select()
                    rst.Close()
                    cnn.Close()
                    Exit Sub
                End If
            Else
                If MsgBox("Are you sure you want to delete this customer group?", MsgBoxStyle.YesNoCancel) <> vbYes Then
                    Cust_TV.SelectedNode.BackColor = Color.Black
                    Cust_TV.Select()
                    rst.Close()
                    cnn.Close()
                    Exit Sub
                End If


            End If

        End If
        ' The same connection and recordset objects are closed here so they can be reopened with
        ' the Balances query.
        rst.Close()
        cnn.Close()

        If [type] = "Account" Then
            strAccName = "select * from Balances where Balances.Acc_ID='" & Replace(CustAccID_Txt.Text, "'", "''") & "'"
        Else
            ' instr(...)=1 is a prefix match, so group ID 12 also matches balance rows for 12, 121
            ' and 1205.
            strAccName = "select * from Balances where instr(balances.Acc_ID,'" & Replace(CustAccID_Txt.Text, "'", "''") & "')=1"
        End If
        cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        cnn.Open()
        rst.Open(strAccName, cnn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' Any balance row blocks the deletion, and since nothing has been deleted yet, closing the
        ' recordset is enough.
        If rst.RecordCount > 0 Then
            If [type] = "Account" Then
                MsgBox("This account can not be deleted because amounts are posted to it in either this year or a previous fiscal year.")
                Cust_TV.SelectedNode.BackColor = Color.Black
                rst.Close()
                cnn.Close()
                Exit Sub
            Else
                MsgBox("This group can't be deleted because one (or more) of it's children accounts contain balances in either this year or a previous fiscal year.")
                Cust_TV.SelectedNode.BackColor = Color.Black
                rst.Close()
                cnn.Close()
                Exit Sub
            End If

        End If

        rst.Close()
        cnn.Close()

        cnn2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        cnn2.Open()
        ' The COA deletes and level renumbering share this transaction, which is committed only at
        ' the very end of the method.
        cnn2.BeginTrans()

        cmd2.ActiveConnection = cnn2
        If [type] = "Account" Then
            cmd2.CommandText = "Delete from COA where COA.Acc_ID='" & Replace(CustAccID_Txt.Text, "'", "''") & "'"
            cmd2.Execute()
        Else
            cmd2.CommandText = "Delete from COA where COA.Acc_ID='" & Replace(CustAccID_Txt.Text, "'", "''") & "'"
            cmd2.Execute()
            ' A group removes its own row and every row whose Parent starts with the group ID,
            ' which takes nested descendants as well.
            cmd2.CommandText = "Delete from COA where instr(COA.Parent,'" & Replace(CustAccID_Txt.Text, "'", "''") & "') =1"
            cmd2.Execute()
        End If

        Dim strAcc As String
        Dim strAccName2 As String


        ' The remaining siblings are rows with the same parent as the deleted row, read through a
        ' separate connection, cnnChild.
        strAccName = "select * from COA where COA.parent ='" & Replace(parentAcc, "'", "''") & "'"
        cnnChild.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        cnnChild.Open()
        rstChild.Open(strAccName, cnnChild, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rstChild.RecordCount > 0 Then
            rstChild.MoveFirst()
            For i = 0 To rstChild.RecordCount - 1
                ' Siblings positioned after the deleted row shift down by one to close the gap.
                ' For example, if the deleted row held 3, siblings holding 4 and 5 become 3 and 4,
                ' while one holding 2 is unchanged.
                If rstChild.Fields("level" & lvl).Value > lvlrst Then

                    strAcc = rstChild.Fields("Acc_ID").Value
                    ' The new value is computed from the value read, not from the current table,
                    ' so each sibling is decremented exactly once.
                    cmd2.CommandText = "Update COA set COA.level" & lvl & "= " & rstChild.Fields("level" & lvl).Value - 1 & " where " & "COA.Acc_ID= '" & Replace(strAcc, "'", "''") & "'"
                    cmd2.Execute()


                    ' For a sibling group, every row whose Parent starts with that group's ID gets
                    ' the same level column decremented, which keeps its descendants in step with
                    ' it.
                    If rstChild.Fields("Type").Value = "Group" Then


                        strAccName2 = "select * from COA where instr(COA.Parent,'" & Replace(strAcc, "'", "''") & "')=1"
                        cnn3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
                        ' cnn3 is opened and closed once for each sibling group, so the objects
                        ' can be reused on the next pass.
                        cnn3.Open()
                        rst3.Open(strAccName2, cnn3, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                        If rst3.RecordCount > 0 Then
                            rst3.MoveFirst()
                            For c = 0 To rst3.RecordCount - 1
                                cmd2.CommandText = "Update COA set COA.level" & lvl & "= " & rst3.Fields("level" & lvl).Value - 1 & " where " & "COA.Acc_ID= '" & rst3.Fields("Acc_ID").Value & "'"
                                cmd2.Execute()
                                rst3.MoveNext()
                            Next
                        End If


                        rst3.Close()
                        cnn3.Close()
                    End If

                End If
                rstChild.MoveNext()
            Next
        End If


        rstChild.Close()
        cnnChild.Close()

        cnn4.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        cnn4.Open()
        ' Customers_Details is changed in a second, independent transaction on cnn4.
        cnn4.BeginTrans()

        cmd4.ActiveConnection = cnn4

        ' Customer details are removed by exact ID for an account and by ID prefix for a group.
        If [type] = "Account" Then
            cmd4.CommandText = "Delete from Customers_Details where Customers_Details.Acc_ID='" & Replace(CustAccID_Txt.Text, "'", "''") & "'"
        Else
            cmd4.CommandText = "Delete from Customers_Details where instr(Customers_Details.Acc_ID,'" & Replace(CustAccID_Txt.Text, "'", "''") & "')=1"
        End If
        cmd4.Execute()

        ' Selection moves to the next sibling first, otherwise to the previous one, before the
        ' node is removed, so a nearby node stays selected. For a node with no siblings the
        ' parent is selected first.
        If Cust_TV.SelectedNode.NextNode IsNot Nothing Then
            Cust_TV.SelectedNode = Cust_TV.SelectedNode.NextNode
            Cust_TV.SelectedNode.PrevNode.Remove()
            Cust_TV.SelectedNode.EnsureVisible()
        Else
            If Cust_TV.SelectedNode.PrevNode IsNot Nothing Then
                Cust_TV.SelectedNode = Cust_TV.SelectedNode.PrevNode
                Cust_TV.SelectedNode.NextNode.Remove()
                Cust_TV.SelectedNode.EnsureVisible()
            Else
                ' A node with no siblings is the first child of its parent, so FirstNode of the
                ' parent is the node being deleted.
                Cust_TV.SelectedNode = Cust_TV.SelectedNode.Parent
                Cust_TV.SelectedNode.FirstNode.Remove()
            End If
        End If
        Cust_TV.Select()
        ViewCustDetails()
        ' CTVSNodeIndex holds the index of the new selection within its parent and drives the
        ' Up/Down logic below.
        CTVSNodeIndex = Cust_TV.SelectedNode.Index
        ' Nodes(0) is the root, and when it has no children left, every editing button and the
        ' main menu's delete item are disabled.
        If Cust_TV.Nodes(0).Nodes.Count = 0 Then
            CustUp_Btm.Enabled = False
            CustDown_Btm.Enabled = False
            CustDelete_Btm.Enabled = False
            CustDelete_Btm2.Enabled = False
            CustPlusMinus_Btm.Enabled = False
            Main_Frm.Delete_Tsm.Enabled = False
        ElseIf Cust_TV.Nodes(0).Nodes.Count > 0 Then
            CustUp_Btm.Enabled = True
            CustDown_Btm.Enabled = True
            CustDelete_Btm.Enabled = True
            CustPlusMinus_Btm.Enabled = True
            Main_Frm.Delete_Tsm.Enabled = True
            CustPlusMinus_Btm.Enabled = True
        End If
        If Cust_TV.Nodes(0).Nodes.Count > 0 Then

            ' Up is disabled at index 0 and Down at the last index. For example, with three
            ' children and index 2, Up is on and Down is off, and a single child disables both.
            If CTVSNodeIndex = Cust_TV.SelectedNode.Parent.Nodes.Count - 1 Then
                If CTVSNodeIndex = 0 Then
                    CustUp_Btm.Enabled = False
                    CustDown_Btm.Enabled = False
                Else
                    CustUp_Btm.Enabled = True
                    CustDown_Btm.Enabled = False
                End If
            Else
                If CTVSNodeIndex = 0 Then
                    If Cust_TV.SelectedNode.Parent.Nodes.Count = 1 Then
                        CustUp_Btm.Enabled = False
                        CustDown_Btm.Enabled = False
                    Else
                        CustUp_Btm.Enabled = False
                        CustDown_Btm.Enabled = True
                    End If
                Else
                    CustUp_Btm.Enabled = True
                    CustDown_Btm.Enabled = True
                End If
            End If
        Else
            CustUp_Btm.Enabled = False
            CustDown_Btm.Enabled = False
        End If

        ' The status text is shown in the main form's status label, and both timers are started.
        NewInfo = "Customer deleted!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
        Timer2.Enabled = True
        ' SelectedNode and CTVSNodeIndex are form-level state that record the new selection after
        ' the deletion.
        SelectedNode = Cust_TV.SelectedNode.Text
        CTVSNodeIndex = Cust_TV.SelectedNode.Index
        ViewCustDetails()
        CustCancel_Btm.Enabled = False

        ' Commits happen only here, after all UI updates have succeeded; the state checks skip a
        ' connection that is not open.
        If cnn2.State = ObjectStateEnum.adStateOpen Then
            cnn2.CommitTrans()
            cnn2.Close()
        End If
        If cnn4.State = ObjectStateEnum.adStateOpen Then
            cnn4.CommitTrans()
            cnn4.Close()
        End If
        Exit Sub
' Cleanup path: the node colour is restored, open transactions are rolled back, and every
' recordset and connection still open is closed.
L0:

        Cust_TV.SelectedNode.BackColor = Color.Black
        Cust_TV.Select()
        If cnn2.State = ObjectStateEnum.adStateOpen Then
            cnn2.RollbackTrans()
            cnn2.Close()
        End If
        If cnn4.State = ObjectStateEnum.adStateOpen Then
            cnn4.RollbackTrans()
            cnn4.Close()
        End If
        If rst.State = ObjectStateEnum.adStateOpen Then rst.Close()
        If cnn.State = ObjectStateEnum.adStateOpen Then cnn.Close()
        If rstChild.State = ObjectStateEnum.adStateOpen Then rstChild.Close()
        If cnnChild.State = ObjectStateEnum.adStateOpen Then cnnChild.Close()
        If rst3.State = ObjectStateEnum.adStateOpen Then rst3.Close()
        If cnn3.State = ObjectStateEnum.adStateOpen Then cnn3.Close()
        ' The generic error message appears only when DBConnected is true after
        ' DBCheckCommunicated runs.
        DBCheckCommunicated()
        If DBConnected Then
            MsgBox("An error has occurred. Please try again later!", , Me.Text)
        End If
    End Sub

End Class
