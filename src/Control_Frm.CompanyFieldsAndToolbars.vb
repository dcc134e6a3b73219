' Drives the company-information fields, the fiscal-year toolbar button and the
' New/Edit/Save/Cancel/Delete toolbars of the chart-of-accounts and customer panels on
' Control_Frm. Focus handlers highlight the caption label beside the focused company field and
' restore it when focus leaves. Typing in a company box enables its Save button and sets EditMode.
' EditMode is the form-wide flag that the account and customer Save handlers also read to choose
' between updating the current record and creating a new one. Edit and New put the controls into
' the right state and set EditMode or CreateMode, so they must run before Save; database work is
' left to helper routines such as SaveChanges, CreateNewAcc, CreateNewCust, FYActivation and
' Delete.
Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared GotFocus handler for eleven controls; it picks the caption label to highlight by
    ''' comparing the sender's Name, so renaming a control in the designer silently breaks its
    ''' branch. No branch matches CompanyAddress_Lbl itself, so focusing it changes nothing, and On
    ''' Error Resume Next skips any failing step without notice.
    ''' </summary>
    Private Sub CompanyName_Txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyWebsite_Txt.GotFocus, CompanyPhoneNo_Mkt.GotFocus, CompanyName_Txt.GotFocus, CompanyFaxNo_Mkt.GotFocus, CompanyEmail_Txt.GotFocus, CompanyCountry_Txt.GotFocus, CompanyCity_Txt.GotFocus, CompanyZipCode_Txt.GotFocus, CompanyStreet_Txt.GotFocus, CompanyAddress_Lbl.GotFocus, TaxRate_Txt.GotFocus
        On Error Resume Next
        Dim sndr As Control = CType(sender, Control)
        ' A Static local is built once and reused on every call, so all highlighted labels share
        ' this single 10pt bold Font object instead of allocating a new one per focus change.
        Static fonts As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        If sndr.Name = "CompanyName_Txt" Then
            ' RGB(242,180,9) is the highlight fill; the LostFocus handler puts back the dark grey
            ' RGB(64,64,64), so the two colours and fonts must be changed together.
            CompanyName_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyName_Lbl.Font = fonts
            CompanyName_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyPhoneNo_Mkt" Then
            CompanyPhoneNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyPhoneNo_Lbl.Font = fonts
            CompanyPhoneNo_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyFaxNo_Mkt" Then
            CompanyFaxNo_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyFaxNo_Lbl.Font = fonts
            CompanyFaxNo_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyEmail_Txt" Then
            CompanyEmail_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyEmail_Lbl.Font = fonts
            CompanyEmail_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyWebsite_Txt" Then
            CompanyWebsite_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyWebsite_Lbl.Font = fonts
            CompanyWebsite_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyStreet_Txt" Then
            CompanyStreet_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyStreet_Lbl.Font = fonts
            CompanyStreet_Lbl.ForeColor = Color.White
            ' The four address parts (street, city, zip, country) also light up the common
            ' CompanyAddress_Lbl group caption as well as their own label.
            CompanyAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyAddress_Lbl.Font = fonts
            CompanyAddress_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyCity_Txt" Then
            CompanyCity_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyCity_Lbl.Font = fonts
            CompanyCity_Lbl.ForeColor = Color.White
            CompanyAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyAddress_Lbl.Font = fonts
            CompanyAddress_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyZipCode_Txt" Then
            CompanyZipCode_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyZipCode_Lbl.Font = fonts
            CompanyZipCode_Lbl.ForeColor = Color.White
            CompanyAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyAddress_Lbl.Font = fonts
            CompanyAddress_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyCountry_Txt" Then
            CompanyCountry_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyCountry_Lbl.Font = fonts
            CompanyCountry_Lbl.ForeColor = Color.White
            CompanyAddress_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            CompanyAddress_Lbl.Font = fonts
            CompanyAddress_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "TaxRate_Txt" Then
            TaxRate_Lbl.BackColor = Color.FromArgb(242, 180, 9)
            TaxRate_Lbl.Font = fonts
            TaxRate_Lbl.ForeColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the GotFocus handler with the same control list and branches; a field added to one
    ''' handler but not the other leaves its label stuck highlighted or never highlighted.
    ''' </summary>
    Private Sub CompanyName_Txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyWebsite_Txt.LostFocus, CompanyPhoneNo_Mkt.LostFocus, CompanyName_Txt.LostFocus, CompanyFaxNo_Mkt.LostFocus, CompanyEmail_Txt.LostFocus, CompanyCountry_Txt.LostFocus, CompanyCity_Txt.LostFocus, CompanyZipCode_Txt.LostFocus, CompanyStreet_Txt.LostFocus, CompanyAddress_Lbl.LostFocus, TaxRate_Txt.LostFocus
        On Error Resume Next
        Dim sndr As Control = CType(sender, Control)
        ' Static again, so a single 8pt regular Font is reused for every label being restored.
        Static fonts As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        If sndr.Name = "CompanyName_Txt" Then
            CompanyName_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyName_Lbl.Font = fonts
            CompanyName_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyPhoneNo_Mkt" Then
            CompanyPhoneNo_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyPhoneNo_Lbl.Font = fonts
            CompanyPhoneNo_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyFaxNo_Mkt" Then
            CompanyFaxNo_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyFaxNo_Lbl.Font = fonts
            CompanyFaxNo_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyEmail_Txt" Then
            CompanyEmail_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyEmail_Lbl.Font = fonts
            CompanyEmail_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyWebsite_Txt" Then
            CompanyWebsite_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyWebsite_Lbl.Font = fonts
            CompanyWebsite_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyStreet_Txt" Then
            CompanyStreet_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyStreet_Lbl.Font = fonts
            CompanyStreet_Lbl.ForeColor = Color.White
            ' Moving from street to city first resets the group caption here, then the city
            ' field's GotFocus re-highlights it, because Windows sends the losing control's
            ' kill-focus before the gaining control's set-focus; the caption therefore stays lit
            ' while focus moves between address fields.
            CompanyAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyAddress_Lbl.Font = fonts
            CompanyAddress_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyCity_Txt" Then
            CompanyCity_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyCity_Lbl.Font = fonts
            CompanyCity_Lbl.ForeColor = Color.White
            CompanyAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyAddress_Lbl.Font = fonts
            CompanyAddress_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyZipCode_Txt" Then
            CompanyZipCode_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyZipCode_Lbl.Font = fonts
            CompanyZipCode_Lbl.ForeColor = Color.White
            CompanyAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyAddress_Lbl.Font = fonts
            CompanyAddress_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "CompanyCountry_Txt" Then
            CompanyCountry_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyCountry_Lbl.Font = fonts
            CompanyCountry_Lbl.ForeColor = Color.White
            CompanyAddress_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            CompanyAddress_Lbl.Font = fonts
            CompanyAddress_Lbl.ForeColor = Color.White
        ElseIf sndr.Name = "TaxRate_Txt" Then
            TaxRate_Lbl.BackColor = Color.FromArgb(64, 64, 64)
            TaxRate_Lbl.Font = fonts
            TaxRate_Lbl.ForeColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Any edit of a company field enables the company Save button and sets EditMode. Assigning
    ''' Text from code also raises TextChanged, so filling these boxes programmatically has the same
    ''' effect.
    ''' </summary>
    Private Sub CompanyName_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyName_Txt.TextChanged
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub

    ''' <summary>
    ''' Masked phone box: TextChanged fires on each change to its text, so one keystroke is enough
    ''' to mark the record as edited.
    ''' </summary>
    Private Sub CompanyPhoneNo_Mkt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyPhoneNo_Mkt.TextChanged
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub


    Private Sub CompanyFaxNo_Mkt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyFaxNo_Mkt.TextChanged
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub

    Private Sub CompanyEmail_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyEmail_Txt.TextChanged
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub

    Private Sub CompanyWebsite_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyWebsite_Txt.TextChanged
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub

    ''' <summary>
    ''' Each address part marks the record as edited in the same way; TaxRate_Txt has focus
    ''' highlighting above but no handler here.
    ''' </summary>
    Private Sub CompanyStreet_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyStreet_Txt.TextChanged
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub

    Private Sub CompanyCity_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyCity_Txt.TextChanged
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub

    Private Sub CompanyZipCode_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyZipCode_Txt.TextChanged
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub

    Private Sub CompanyCountry_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyCountry_Txt.TextChanged
        On Error Resume Next
        CompanySave_Btm.Enabled = True
        EditMode = True
    End Sub

    ''' <summary>
    ''' Saving is left entirely to SaveCompanyInfo; any error it raises is swallowed here.
    ''' </summary>
    Private Sub CompanySave_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanySave_Btm.Click
        On Error Resume Next
        SaveCompanyInfo()
    End Sub

    ''' <summary>
    ''' Hiding the company panel clears EditMode so that a pending company edit does not send the
    ''' shared account and customer Save handlers down their update path. Showing the panel leaves
    ''' the flag alone.
    ''' </summary>
    Private Sub CompanyInfo_Pnl_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyInfo_Pnl.VisibleChanged
        On Error Resume Next
        If CompanyInfo_Pnl.Visible = False Then
            EditMode = False
        End If
    End Sub


    ''' <summary>
    ''' DBCheckCommunicated is called first so that DBConnected reflects the current connection;
    ''' when it is False the button does nothing.
    ''' </summary>
    Private Sub FiscalYear_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiscalYear_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then
            Exit Sub
        Else
            ' With FYSet False the fiscal-year panel is never shown, and the user is redirected to
            ' the initial settings instead.
            If FYSet = True Then
                FiscalYear_Pnl.Visible = True
                ViewFYStatus()
                FiscalYear_Btm.BackColor = Color.FromArgb(64, 64, 64)
                Dim ctrl As Control
                ' Every other control in Tools_Pnl is painted black and only this button stays
                ' dark grey, which marks it as the selected tool.
                For Each ctrl In Tools_Pnl.Controls
                    If ctrl.Name = "FiscalYear_Btm" Then
                    Else
                        ctrl.BackColor = Color.Black
                    End If
                Next ctrl
                ' Every sibling in MainBody_Pnl except FiscalYear_Pnl is hidden, so only the
                ' fiscal-year panel remains visible in the body.
                For Each ctrl In MainBody_Pnl.Controls
                    If ctrl.Name = "FiscalYear_Pnl" Then
                    Else
                        ctrl.Visible = False
                    End If
                Next ctrl
            Else
                MsgBox("Fiscal Years initial settings need to be completed first before activating any new Fiscal Years!")
                ' The three PerformClick calls navigate: back on Main_Frm, open initial setup,
                ' then open the fiscal-year settings. Button.PerformClick does nothing while a
                ' button is disabled or hidden, so each step must leave the next button usable,
                ' and the order matters.
                My.Forms.Main_Frm.Back_Btm.PerformClick()
                InitialSetup_Btm.PerformClick()
                FYSettings_Btm.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Together with the TextChanged handler below, this keeps the activate button enabled only
    ''' while the combo text is non-empty; this one covers picks from the list and the other covers
    ''' typing.
    ''' </summary>
    Private Sub FYActivation_Cbx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FYActivation_Cbx.SelectedIndexChanged
        On Error Resume Next
        If FYActivation_Cbx.Text = "" Then
            FYActivation_Btm.Enabled = False
        Else
            FYActivation_Btm.Enabled = True
        End If
    End Sub

    Private Sub FYActivation_Cbx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FYActivation_Cbx.TextChanged
        On Error Resume Next
        If FYActivation_Cbx.Text = "" Then
            FYActivation_Btm.Enabled = False
        Else
            FYActivation_Btm.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The empty-text guard is repeated here because the button can still be clicked
    ''' programmatically; the combo text is passed to FYActivation as it stands.
    ''' </summary>
    Private Sub FYActivation_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FYActivation_Btm.Click
        On Error Resume Next
        If FYActivation_Cbx.Text = "" Then
            Exit Sub
        Else
            FYActivation(FYActivation_Cbx.Text)
        End If
    End Sub

    Private Sub Delete_Btm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Delete()
    End Sub

    ''' <summary>
    ''' The chart-of-accounts Save has two paths. With EditMode True it checks only name and
    ''' description, because Edit unlocks only those two fields, and then calls SaveChanges.
    ''' Otherwise it also requires a type and a parent and calls CreateNewAcc. Example: EditMode
    ''' False, name "Cash", description filled, type empty gives the type message, focuses Type_Cbx,
    ''' and nothing is created.
    ''' </summary>
    Private Sub Save_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Btm.Click
        On Error Resume Next
        If EditMode = True Then
            If Account_Txt.Text = "" Then
                MsgBox("Please enter the Account name!", , "Chart of Account: New Account/Group")
                Account_Txt.Focus()
                Exit Sub
            ElseIf AccDesc_Txt.Text = "" Then
                MsgBox("Please enter the Account Description!", , "Chart of Account: New Account/Group")
                AccDesc_Txt.Focus()
                Exit Sub
            End If
            ' Exit Sub keeps the update path from falling through into the create-path checks
            ' below.
            SaveChanges()
            Exit Sub
        End If
        ' Any state other than EditMode True reaches this create path; CreateMode is not checked.
        If Account_Txt.Text = "" Then
            MsgBox("Please enter the Account name!", , "Chart of Account: New Account/Group")
            Account_Txt.Focus()
            Exit Sub
        ElseIf AccDesc_Txt.Text = "" Then
            MsgBox("Please enter the Account Description!", , "Chart of Account: New Account/Group")
            AccDesc_Txt.Focus()
            Exit Sub
        ElseIf Type_Cbx.Text = "" Then
            MsgBox("Please select the Account Type!", , "Chart of Account: New Account/Group")
            Type_Cbx.Focus()
            Exit Sub
        ElseIf Parent_Cbx.Text = "" Then
            MsgBox("Please select the Account Parent!", , "Chart of Account: New Account/Group")
            Parent_Cbx.Focus()
            Exit Sub
        Else
            CreateNewAcc()
        End If
    End Sub

    Private Sub Delete_Btm2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_Btm2.Click
        On Error Resume Next
        Delete()
    End Sub

    ''' <summary>
    ''' An empty AccID_Txt means no account is loaded, so the click does nothing. Otherwise only
    ''' name and description are unlocked. The tree panel and the reorder, delete and expand buttons
    ''' are disabled so the selection cannot change while the edit is pending.
    ''' </summary>
    Private Sub Edit_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_Btm.Click
        On Error Resume Next
        If AccID_Txt.Text = "" Then
        Else
            EditMode = True
            Account_Txt.BackColor = Color.White
            AccDesc_Txt.BackColor = Color.White
            LightIndicator_Osp.BackColor = Color.Gold
            ' An account ID can be present without a selected tree node, so the node is only
            ' recoloured when one exists.
            If Acc_TV.SelectedNode Is Nothing Then
            Else
                Acc_TV.SelectedNode.BackColor = Color.Gold
                Acc_TV.SelectedNode.ForeColor = Color.Black
            End If
            COA_TV_Pnl.Enabled = False
            Account_Txt.ReadOnly = False
            AccDesc_Txt.ReadOnly = False
            Edit_Btm.Enabled = False
            Show_ID_Cbx.Enabled = False
            Show_ID_Cbx.BackColor = Color.FromArgb(64, 64, 64)
            Stat_Type_Lst.Enabled = False
            Up_Btm.Enabled = False
            Down_Btm.Enabled = False
            Delete_Btm.Enabled = False
            PlusMinus_Btm.Enabled = False
            Account_Txt.Focus()
            ' Puts the caret after the existing name so typing appends rather than replacing it.
            Account_Txt.SelectionStart = Account_Txt.Text.Length
            New_Btm.Enabled = False
            Cancel_Btm.Enabled = True
            Save_Btm.Enabled = True
            Edit_Btm.Enabled = False
            Delete_Btm2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Prepares a blank entry: sets CreateMode, empties the fields through ClearAll, and unlocks
    ''' name, description, type and parent. Unlike Edit, the tree panel stays enabled.
    ''' </summary>
    Private Sub New_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.Click
        On Error Resume Next
        CreateMode = True
        LightIndicator_Osp.BackColor = Color.Gold
        ClearAll()
        Account_Txt.BackColor = Color.White
        AccDesc_Txt.BackColor = Color.White
        Parent_Cbx.BackColor = Color.White
        Type_Cbx.BackColor = Color.White
        Show_ID_Cbx.Enabled = False
        Stat_Type_Lst.Enabled = True
        New_Btm.Enabled = False
        Cancel_Btm.Enabled = True
        Save_Btm.Enabled = True
        Edit_Btm.Enabled = False
        Delete_Btm2.Enabled = False
        Account_Txt.ReadOnly = False
        AccDesc_Txt.ReadOnly = False
        Type_Cbx.Enabled = True
        Type_Cbx.Enabled = True
        ' The parent text is cleared before Populate_Parent refills the list, so a parent from the
        ' previously shown account does not carry over into the new one.
        Parent_Cbx.Text = ""
        Parent_Cbx.Enabled = True
        Up_Btm.Enabled = False
        Down_Btm.Enabled = False
        Delete_Btm.Enabled = False
        PlusMinus_Btm.Enabled = False
        Populate_Parent()
        Account_Txt.Focus()
    End Sub

    Private Sub Cancel_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.Click
        On Error Resume Next
        Cancel()
    End Sub

    ''' <summary>
    ''' Reverting the customer panel is left to CancelCust.
    ''' </summary>
    Private Sub CustCancel_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustCancel_Btm.Click
        On Error Resume Next
        CancelCust()

    End Sub

    ''' <summary>
    ''' Same two-path logic as the account Save, applied to the customer controls: SaveCustChanges
    ''' when EditMode is True, otherwise full validation and CreateNewCust. The message titles are
    ''' the chart-of-account ones.
    ''' </summary>
    Private Sub CustSave_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustSave_Btm.Click
        On Error Resume Next
        If EditMode = True Then
            If CustAccount_Txt.Text = "" Then
                MsgBox("Please enter the Account name!", , "Chart of Account: New Account/Group")
                CustAccount_Txt.Focus()
                Exit Sub
            ElseIf CustAccDesc_Txt.Text = "" Then
                MsgBox("Please enter the Account Description!", , "Chart of Account: New Account/Group")
                CustAccDesc_Txt.Focus()
                Exit Sub
            End If
            SaveCustChanges()
            Exit Sub
        End If
        If CustAccount_Txt.Text = "" Then
            MsgBox("Please enter the Account name!", , "Chart of Account: New Account/Group")
            CustAccount_Txt.Focus()
            Exit Sub
        ElseIf CustAccDesc_Txt.Text = "" Then
            MsgBox("Please enter the Account Description!", , "Chart of Account: New Account/Group")
            CustAccDesc_Txt.Focus()
            Exit Sub
        ElseIf CustType_Cbx.Text = "" Then
            MsgBox("Please select the Account Type!", , "Chart of Account: New Account/Group")
            CustType_Cbx.Focus()
            Exit Sub
        ElseIf CustParent_Cbx.Text = "" Then
            MsgBox("Please select the Account Parent!", , "Chart of Account: New Account/Group")
            CustParent_Cbx.Focus()
            Exit Sub
        Else
            CreateNewCust()
        End If
    End Sub

    ''' <summary>
    ''' The database connection is checked before anything is unlocked, so a new customer entry is
    ''' never started without a connection.
    ''' </summary>
    Private Sub CustNew_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustNew_Btm.Click
        On Error Resume Next
        DBCheckCommunicated()
        If DBConnected = False Then
            CancelCust()
            ' MyBase.Dispose releases the whole form and its controls, so the handler must exit
            ' right after and not touch any control; GC.Collect then forces a collection.
            MyBase.Dispose()
            GC.Collect()
            Exit Sub
        End If
        CreateMode = True
        CustClearAll()
        ShowCustID_Cbx.Enabled = False
        ' TurnActive runs after CustClearAll, so whatever state it sets is not wiped by the
        ' clearing step.
        TurnActive()
        LightIndicator_Osp2.BackColor = Color.Gold
        CustSave_Btm.Enabled = True
        CustAccount_Txt.ReadOnly = False
        CustAccDesc_Txt.ReadOnly = False
        CustType_Cbx.Enabled = True
        CustType_Cbx.Enabled = True
        CustParent_Cbx.Text = ""
        CustParent_Cbx.Enabled = True

        ' New customers also need the contact and address fields editable, unlike
        ' chart-of-accounts entries, which have only name and description.
        CustomerID_Txt.ReadOnly = False
        CustCompanyName_Txt.ReadOnly = False
        CustStreet_Txt.ReadOnly = False
        CustCity_Txt.ReadOnly = False
        CustZipCode_Txt.ReadOnly = False
        CustCountry_Txt.ReadOnly = False
        CustPhoneNo_Mdt.ReadOnly = False
        CustFaxNo_Mdt.ReadOnly = False

        CustPlusMinus_Btm.Enabled = False
        ' The customer parent list is refilled after the parent text is cleared, for the same
        ' reason as in the account New handler.
        Populate_CustParent()
        CustAccount_Txt.Focus()

        CustCancel_Btm.Enabled = True
        CustSave_Btm.Enabled = True
        CustEdit_Btm.Enabled = False
        CustNew_Btm.Enabled = False
        CustDelete_Btm2.Enabled = False
    End Sub

    ''' <summary>
    ''' An empty CustAccID_Txt means no customer is loaded, so the click does nothing. Type and
    ''' parent stay locked, which matches the edit-path validation in the customer Save that does
    ''' not check them.
    ''' </summary>
    Private Sub CustEdit_Btm_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustEdit_Btm.Click
        On Error Resume Next

        If CustAccID_Txt.Text = "" Then
        Else
            EditMode = True
            LightIndicator_Osp2.BackColor = Color.Gold
            CustAccount_Txt.ReadOnly = False
            CustAccDesc_Txt.ReadOnly = False

            CustomerID_Txt.ReadOnly = False
            CustCompanyName_Txt.ReadOnly = False
            CustStreet_Txt.ReadOnly = False
            CustCity_Txt.ReadOnly = False
            CustZipCode_Txt.ReadOnly = False
            CustCountry_Txt.ReadOnly = False
            CustPhoneNo_Mdt.ReadOnly = False
            CustFaxNo_Mdt.ReadOnly = False

            CustEdit_Btm.Enabled = False

            CustUp_Btm.Enabled = False
            CustDown_Btm.Enabled = False
            CustDelete_Btm.Enabled = False
            CustPlusMinus_Btm.Enabled = False
            ' Disabling the tree panel freezes the customer selection until the edit is saved or
            ' cancelled.
            CustTV_Pnl.Enabled = False
            CustAccount_Txt.BackColor = Color.White
            CustAccDesc_Txt.BackColor = Color.White

            CustomerID_Txt.BackColor = Color.White
            CustCompanyName_Txt.BackColor = Color.White
            CustStreet_Txt.BackColor = Color.White
            CustCity_Txt.BackColor = Color.White
            CustZipCode_Txt.BackColor = Color.White
            CustCountry_Txt.BackColor = Color.White
            CustCompanyName_Txt.BackColor = Color.White
            CustPhoneNo_Mdt.BackColor = Color.White
            CustFaxNo_Mdt.BackColor = Color.White
            ' The customer tree can have no selected node even when an ID is shown, hence the null
            ' check before recolouring.
            If Cust_TV.SelectedNode Is Nothing Then
            Else
                Cust_TV.SelectedNode.BackColor = Color.Gold
                Cust_TV.SelectedNode.ForeColor = Color.Black
            End If

            CustAccount_Txt.Focus()
            CustAccount_Txt.SelectionStart = CustAccount_Txt.Text.Length

            CustCancel_Btm.Enabled = True
            CustSave_Btm.Enabled = True
            CustEdit_Btm.Enabled = False
            CustNew_Btm.Enabled = False
            CustDelete_Btm2.Enabled = False
            ShowCustID_Cbx.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Deleting the customer is left to DeleteCust, and any error it raises is swallowed.
    ''' </summary>
    Private Sub CustDelete_Btm2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustDelete_Btm2.Click
        On Error Resume Next
        DeleteCust()
    End Sub
End Class
