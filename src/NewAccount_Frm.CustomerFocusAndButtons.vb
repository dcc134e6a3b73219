' Highlights the caption label of a customer entry field while that field has focus, validates and
' saves either a plain account or a customer account, and handles the New and Cancel buttons. The
' GotFocus and LostFocus handlers each serve many controls and branch on the sender's Name, so the
' Case strings must match the designer names exactly. Save and New branch on Settings.EntryType:
' "Account" selects the plain-account controls, and any other value selects the customer controls.
' New unlocks the fields, disables itself and enables Save, and Cancel reads Save_Btm.Enabled to
' decide whether to ask for confirmation. Every handler begins with On Error Resume Next, so a
' failing statement is skipped and the next one runs.
Partial Public Class NewAccount_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marks the field being edited by turning its caption label amber (242, 180, 9) with bold
    ''' 10-point white text. Highlighting happens only while the field is editable (ReadOnly =
    ''' False), so a record shown read-only gets no highlight.
    ''' </summary>
    Private Sub CustAccount_Txt_GotFocus(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles _
CustAccount_Txt.GotFocus, _
CustAccDesc_Txt.GotFocus, _
CustomerID_Txt.GotFocus, _
CustCompanyName_Txt.GotFocus, _
CustStreet_Txt.GotFocus, _
CustCity_Txt.GotFocus, _
CustZipCode_Txt.GotFocus, _
CustCountry_Txt.GotFocus, _
CustPhoneNo_Mdt.GotFocus, _
CustFaxNo_Mdt.GotFocus
        On Error Resume Next

        Dim innerControl As Control = CType(sender, Control)
        ' A new Font is built on every focus change and shared by every label the matching Case
        ' touches.
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", _
10, FontStyle.Bold)

        ' Dispatch is by control name rather than by reference. If a control is renamed in the
        ' designer, no Case matches it and its label silently stops highlighting.
        Select Case innerControl.Name


            Case "CustAccount_Txt"
                If CustAccount_Txt.ReadOnly = False Then
                    CustAccount_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustAccount_Lbl.Font = newFont
                    CustAccount_Lbl.ForeColor = Color.White
                End If
            Case "CustAccDesc_Txt"
                If CustAccDesc_Txt.ReadOnly = False Then
                    CustAccDesc_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustAccDesc_Lbl.Font = newFont
                    CustAccDesc_Lbl.ForeColor = Color.White
                End If
            Case "CustomerID_Txt"
                If CustomerID_Txt.ReadOnly = False Then
                    CustomerID_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustomerID_Lbl.Font = newFont
                    CustomerID_Lbl.ForeColor = Color.White
                End If
            Case "CustCompanyName_Txt"
                If CustCompanyName_Txt.ReadOnly = False Then
                    CustCompanyName_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustCompanyName_Lbl.Font = newFont
                    CustCompanyName_Lbl.ForeColor = Color.White
                End If
            Case "CustStreet_Txt"
                If CustStreet_Txt.ReadOnly = False Then
                    CustStreet_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustStreet_Lbl.Font = newFont
                    CustStreet_Lbl.ForeColor = Color.White

                    ' CustAddress_Lbl is a group caption. Street, city, zip code, country, phone
                    ' and fax all light it along with their own label.
                    CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustCity_Txt"
                If CustCity_Txt.ReadOnly = False Then
                    CustCity_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustCity_Lbl.Font = newFont
                    CustCity_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustZipCode_Txt"
                If CustZipCode_Txt.ReadOnly = False Then
                    CustZipCode_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustZipCode_Lbl.Font = newFont
                    CustZipCode_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustCountry_Txt"
                If CustCountry_Txt.ReadOnly = False Then
                    CustCountry_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustCountry_Lbl.Font = newFont
                    CustCountry_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustPhoneNo_Mdt"
                If CustPhoneNo_Mdt.ReadOnly = False Then
                    CustPhoneNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustPhoneNo_Lbl.Font = newFont
                    CustPhoneNo_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustFaxNo_Mdt"
                If CustFaxNo_Mdt.ReadOnly = False Then
                    CustFaxNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustFaxNo_Lbl.Font = newFont
                    CustFaxNo_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Reverses the GotFocus styling by setting a black background, regular 10-point weight and
    ''' white text. It uses the same ReadOnly check, so only fields that were highlighted get reset.
    ''' </summary>
    Private Sub CustAccount_Txt_LostFocus(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles _
CustAccount_Txt.LostFocus, _
CustAccDesc_Txt.LostFocus, _
CustomerID_Txt.LostFocus, _
CustCompanyName_Txt.LostFocus, _
CustStreet_Txt.LostFocus, _
CustCity_Txt.LostFocus, _
CustZipCode_Txt.LostFocus, _
CustCountry_Txt.LostFocus, _
CustPhoneNo_Mdt.LostFocus, _
CustFaxNo_Mdt.LostFocus
        On Error Resume Next

        Dim innerControl As Control = CType(sender, Control)
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", _
10, FontStyle.Regular)

        Select Case innerControl.Name

            Case "CustAccount_Txt"
                If CustAccount_Txt.ReadOnly = False Then
                    CustAccount_Lbl.BackColor = Color.Black
                    CustAccount_Lbl.Font = newFont
                    CustAccount_Lbl.ForeColor = Color.White
                End If
            Case "CustAccDesc_Txt"
                If CustAccDesc_Txt.ReadOnly = False Then
                    CustAccDesc_Lbl.BackColor = Color.Black
                    CustAccDesc_Lbl.Font = newFont
                    CustAccDesc_Lbl.ForeColor = Color.White
                End If
            Case "CustomerID_Txt"
                If CustomerID_Txt.ReadOnly = False Then
                    CustomerID_Lbl.BackColor = Color.Black
                    CustomerID_Lbl.Font = newFont
                    CustomerID_Lbl.ForeColor = Color.White
                End If
            Case "CustCompanyName_Txt"
                If CustCompanyName_Txt.ReadOnly = False Then
                    CustCompanyName_Lbl.BackColor = Color.Black
                    CustCompanyName_Lbl.Font = newFont
                    CustCompanyName_Lbl.ForeColor = Color.White
                End If
            Case "CustStreet_Txt"
                If CustStreet_Txt.ReadOnly = False Then
                    CustStreet_Lbl.BackColor = Color.Black
                    CustStreet_Lbl.Font = newFont
                    CustStreet_Lbl.ForeColor = Color.White

                    ' Leaving any address, phone or fax field resets the shared CustAddress_Lbl.
                    ' If focus moves to another field in that group, that field's GotFocus
                    ' highlights the label again.
                    CustAddress_Lbl.BackColor = Color.Black
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustCity_Txt"
                If CustCity_Txt.ReadOnly = False Then
                    CustCity_Lbl.BackColor = Color.Black
                    CustCity_Lbl.Font = newFont
                    CustCity_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.Black
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustZipCode_Txt"
                If CustZipCode_Txt.ReadOnly = False Then
                    CustZipCode_Lbl.BackColor = Color.Black
                    CustZipCode_Lbl.Font = newFont
                    CustZipCode_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.Black
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustCountry_Txt"
                If CustCountry_Txt.ReadOnly = False Then
                    CustCountry_Lbl.BackColor = Color.Black
                    CustCountry_Lbl.Font = newFont
                    CustCountry_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.Black
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustPhoneNo_Mdt"
                If CustPhoneNo_Mdt.ReadOnly = False Then
                    CustPhoneNo_Lbl.BackColor = Color.Black
                    CustPhoneNo_Lbl.Font = newFont
                    CustPhoneNo_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.Black
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
            Case "CustFaxNo_Mdt"
                If CustFaxNo_Mdt.ReadOnly = False Then
                    CustFaxNo_Lbl.BackColor = Color.Black
                    CustFaxNo_Lbl.Font = newFont
                    CustFaxNo_Lbl.ForeColor = Color.White

                    CustAddress_Lbl.BackColor = Color.Black
                    CustAddress_Lbl.Font = newFont
                    CustAddress_Lbl.ForeColor = Color.White
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Resets the type and parent labels to the unfocused style. Combo boxes are locked through
    ''' Enabled rather than ReadOnly, so there is no editability check here.
    ''' </summary>
    Private Sub CustParent_Cbx_LostFocus(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles CustParent_Cbx.LostFocus, _
CustType_Cbx.LostFocus
        On Error Resume Next

        Dim innerControl As Control = CType(sender, Control)
        Dim newFont As New System.Drawing.Font("Microsoft Sans Serif", _
10, FontStyle.Regular)

        Select Case innerControl.Name


            Case "CustType_Cbx"
                CustType_Lbl.BackColor = Color.Black
                CustType_Lbl.Font = newFont
                CustType_Lbl.ForeColor = Color.White
            Case "CustParent_Cbx"
                CustParent_Lbl.BackColor = Color.Black
                CustParent_Lbl.Font = newFont
                CustParent_Lbl.ForeColor = Color.White
        End Select
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order: name, description, type, parent. The first empty field
    ''' shows a message, takes focus and ends the handler, so nothing is saved. For example, with
    ''' the name filled and the description empty, the user sees the description message and
    ''' CreateNewAcc is never called.
    ''' </summary>
    Private Sub Save_Btm_Click(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles Save_Btm.Click
        On Error Resume Next

        ' Only the exact value "Account" takes this branch. Any other EntryType goes to the
        ' customer validation and CreateNewCust.
        If Settings.EntryType = "Account" Then
            ' The test is only for an empty string, so a value made of spaces passes validation.
            If Account_Txt.Text = "" Then
                MsgBox("Please enter the Account name!", , _
"Chart of Account: New Account/Group")
                Account_Txt.Focus()
                Exit Sub
            End If

            If AccDesc_Txt.Text = "" Then
                MsgBox("Please enter the Account Description!", , _
"Chart of Account: New Account/Group")
                AccDesc_Txt.Focus()
                Exit Sub
            End If

            If Type_Cbx.Text = "" Then
                MsgBox("Please select the Account Type!", , _
"Chart of Account: New Account/Group")
                Type_Cbx.Focus()
                Exit Sub
            End If

            If Parent_Cbx.Text = "" Then
                MsgBox("Please select the Account Parent!", , _
"Chart of Account: New Account/Group")
                Parent_Cbx.Focus()
                Exit Sub
            End If

            ' The Lavender backgrounds mark the fields as saved, and New_Btm_Click turns them back
            ' to White. Because of On Error Resume Next, the colours change even if CreateNewAcc
            ' raises an error.
            CreateNewAcc()
            Account_Txt.BackColor = Color.Lavender
            AccDesc_Txt.BackColor = Color.Lavender
            Parent_Cbx.BackColor = Color.Lavender
            Type_Cbx.BackColor = Color.Lavender
        Else
            ' Uses the same rules and order as the account branch, but checks the customer
            ' controls.
            If CustAccount_Txt.Text = "" Then
                MsgBox("Please enter the Account name!", , _
"Chart of Account: New Account/Group")
                CustAccount_Txt.Focus()
                Exit Sub
            End If

            If CustAccDesc_Txt.Text = "" Then
                MsgBox("Please enter the Account Description!", , _
"Chart of Account: New Account/Group")
                CustAccDesc_Txt.Focus()
                Exit Sub
            End If

            If CustType_Cbx.Text = "" Then
                MsgBox("Please select the Account Type!", , _
"Chart of Account: New Account/Group")
                CustType_Cbx.Focus()
                Exit Sub
            End If

            If CustParent_Cbx.Text = "" Then
                MsgBox("Please select the Account Parent!", , _
"Chart of Account: New Account/Group")
                CustParent_Cbx.Focus()
                Exit Sub
            End If

            CreateNewCust()
        End If

    End Sub

    ''' <summary>
    ''' Closes the form. It asks for confirmation only while an entry is in progress.
    ''' </summary>
    Private Sub Cancel_btm_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Cancel_btm.Click

        On Error Resume Next

        ' Save_Btm.Enabled serves as the in-progress flag: New_Btm_Click sets it to True.
        If Save_Btm.Enabled = True Then
            ' The prompt offers Yes, No and Cancel, but only Yes closes the form. No and Cancel
            ' both leave the form open. TypeText supplies the noun in the question.
            If MsgBox("Are you sure you want to cancel creating this new " & _
TypeText & "?", MsgBoxStyle.YesNoCancel, "New Account") = vbYes Then
                ' Close is called before Dispose, and GC.Collect then forces a collection after
                ' the form is released.
                Me.Close()
                Me.Dispose()
                GC.Collect()
            Else
                Exit Sub
            End If
        Else
            Me.Close()
            Me.Dispose()
            GC.Collect()
        End If

    End Sub
    ''' <summary>
    ''' Starts a new entry. It clears the fields for the current entry type, unlocks them and moves
    ''' focus to the first field. This also turns on focus highlighting, because the GotFocus and
    ''' LostFocus handlers act only on fields that are not read-only.
    ''' </summary>
    Private Sub New_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.Click
        On Error Resume Next
        If Settings.EntryType = "Account" Then
            ' The gold indicator shows that an entry is being created.
            LightIndicator_Osp.BackColor = Color.Gold

            ClearAll()

            ' Clears the Lavender "saved" colouring that Save_Btm_Click applies to these controls.
            Account_Txt.BackColor = Color.White
            AccDesc_Txt.BackColor = Color.White
            Parent_Cbx.BackColor = Color.White
            Type_Cbx.BackColor = Color.White
            Stat_Type_Lst.BackColor = Color.White

            Stat_Type_Lst.Enabled = True
            Account_Txt.ReadOnly = False
            AccDesc_Txt.ReadOnly = False
            Type_Cbx.Enabled = True
            Type_Cbx.Enabled = True
            ' Parent_Cbx text is blanked explicitly after ClearAll, so no earlier parent is
            ' carried into the new account.
            Parent_Cbx.Text = ""
            Parent_Cbx.Enabled = True
            Account_Txt.Focus()
        Else
            ' The customer fields are cleared and activated before being unlocked.
            CustClearAll()
            TurnActive()
            LightIndicator_Osp2.BackColor = Color.Gold


            ' Unlocking these fields is what lets CustAccount_Txt_GotFocus and
            ' CustAccount_Txt_LostFocus style their labels.
            CustAccount_Txt.ReadOnly = False
            CustAccDesc_Txt.ReadOnly = False
            CustType_Cbx.Enabled = True
            CustParent_Cbx.Text = ""
            CustParent_Cbx.Enabled = True
            CustomerID_Txt.ReadOnly = False
            CustCompanyName_Txt.ReadOnly = False
            CustStreet_Txt.ReadOnly = False
            CustCity_Txt.ReadOnly = False
            CustZipCode_Txt.ReadOnly = False
            CustCountry_Txt.ReadOnly = False
            CustPhoneNo_Mdt.ReadOnly = False
            CustFaxNo_Mdt.ReadOnly = False
            ' Fills the parent list after the controls are enabled and before focus moves to the
            ' first field.
            Populate_CustParent()

            CustAccount_Txt.Focus()
        End If
        ' Disabling New and enabling Save is the state that Cancel_btm_Click reads to decide
        ' whether to confirm before closing.
        New_Btm.Enabled = False
        Save_Btm.Enabled = True

    End Sub


End Class
