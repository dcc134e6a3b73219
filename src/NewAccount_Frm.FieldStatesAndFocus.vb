' Switches the form's account and customer entry fields between locked and editable states, clears
' them, and restyles the field labels as focus moves. Locked fields are made ReadOnly or disabled
' and painted Lavender, while editable ones are painted White. The customer type choice decides
' which of the two states the customer detail fields get. Cancel and CancelCust reset their side
' of the form and post a message to Main_Frm's status label, then start its InfoTimer. Timer1
' blinks the two light indicators by stepping IntervalCount, and every routine runs under On Error
' Resume Next, so a failing statement is skipped and the rest still run.
Partial Public Class NewAccount_Frm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Puts the customer side into its after-save state: every customer field is locked and shaded
    ''' Lavender, New is enabled and Save disabled, so the same record cannot be saved twice from
    ''' this screen without pressing New.
    ''' </summary>
    Sub CustSaveDone()
        ' With this in effect, a failing assignment, for example on a control that cannot take the
        ' value, is passed over silently and the remaining lines still run.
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

        New_Btm.Enabled = True
        Save_Btm.Enabled = False

        ' Populate_CustParent runs last, only after the fields are locked and the buttons have
        ' been switched.
        Populate_CustParent()
    End Sub
    ''' <summary>
    ''' Empties the account-side fields and locks them by making the text boxes ReadOnly and
    ''' disabling both combos. It leaves their colours alone, which Cancel sets afterwards.
    ''' </summary>
    Sub CancelCreate()
        On Error Resume Next
        AccID_Txt.Text = ""
        Account_Txt.Text = ""
        Account_Txt.Text = ""
        AccDesc_Txt.Text = ""
        AccID_Txt.Text = ""
        Type_Cbx.Text = ""
        Parent_Cbx.SelectedItem = Nothing
        Category_Txt.Text = ""
        Type_Cbx.SelectedItem = Nothing
        Parent_Cbx.Text = ""
        Account_Txt.ReadOnly = True
        AccDesc_Txt.ReadOnly = True
        Type_Cbx.Enabled = False
        Parent_Cbx.Enabled = False


    End Sub

    ''' <summary>
    ''' Clears the customer fields first and then shades them, so they end up empty, locked and
    ''' Lavender.
    ''' </summary>
    Sub CustCancelCreate()
        On Error Resume Next
        CustClearAll()
        CustTurnInActive()
    End Sub
    ''' <summary>
    ''' Changes colour only. ReadOnly and Enabled are left as they are, so callers must lock the
    ''' fields themselves, as CustCancelCreate does through CustClearAll.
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
    ''' Has the same effect as CancelCreate: the account fields are emptied, then locked.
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
        Type_Cbx.SelectedItem = Nothing
        Parent_Cbx.Text = ""
        Account_Txt.ReadOnly = True
        AccDesc_Txt.ReadOnly = True
        Type_Cbx.Enabled = False
        Parent_Cbx.Enabled = False
    End Sub

    ''' <summary>
    ''' Each combo's Text is blanked and its SelectedItem set to Nothing, so neither a typed nor a
    ''' selected value remains.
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
        ' Only the account and description boxes and the two combos are locked at first; the
        ' customer detail fields follow below, so every customer field ends up locked.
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



    End Sub

    ''' <summary>
    ''' Paints the customer fields White to mark them as editable, but does not clear ReadOnly or
    ''' enable the combos; that has to be done separately.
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
    ''' Every change of selection in Stat_Type_Lst calls Populate_Parent again.
    ''' </summary>
    Private Sub Stat_Type_Lst_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stat_Type_Lst.SelectedIndexChanged
        On Error Resume Next
        Populate_Parent()
    End Sub

    ''' <summary>
    ''' One handler serves both text boxes and tells them apart by the control's Name string, so
    ''' renaming either control in the designer makes its branch stop matching without any error.
    ''' </summary>
    Private Sub Account_Txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Account_Txt.GotFocus, AccDesc_Txt.GotFocus
        On Error Resume Next
        Dim ctrl As Control
        ctrl = DirectCast(sender, Control)
        ' Bold 10-point font used for the focused-label highlight; the LostFocus handlers put back
        ' the Regular style.
        Dim font2 As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)

        If ctrl.Name = "Account_Txt" Then
            ' The label is highlighted only while the box is editable, so focusing a locked box
            ' leaves its label unchanged.
            If Account_Txt.ReadOnly = False Then
                With Account_Lbl
                    .BackColor = Color.FromArgb(242, 180, 9)
                    .Font = font2
                    .ForeColor = Color.White
                End With
            End If

        ElseIf ctrl.Name = "AccDesc_Txt" Then
            If AccDesc_Txt.ReadOnly = False Then
                With AccDesc_Lbl
                    .BackColor = Color.FromArgb(242, 180, 9)
                    .Font = font2
                    .ForeColor = Color.White
                End With
            End If
        End If


    End Sub

    ''' <summary>
    ''' Cancel is enabled once the account box holds any text. Clearing the text here does not
    ''' disable it again.
    ''' </summary>
    Private Sub Account_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Account_Txt.TextChanged
        On Error Resume Next
        If Account_Txt.Text <> "" Then
            Cancel_btm.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Unlike the text-box handler, these labels are highlighted whatever the enabled state of the
    ''' control, again chosen by matching the sender's Name.
    ''' </summary>
    Private Sub Type_Cbx_GotFocus(sender As Object, e As EventArgs) Handles Parent_Cbx.GotFocus, Type_Cbx.GotFocus, Stat_Type_Lst.GotFocus
        On Error Resume Next
        Dim ctrl As Control
        ctrl = DirectCast(sender, Control)
        Dim font2 As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        If ctrl.Name = "Stat_Type_Lst" Then

            With StatType_Lbl
                .BackColor = Color.FromArgb(242, 180, 9)
                .Font = font2
                .ForeColor = Color.White
            End With

        ElseIf ctrl.Name = "Type_Cbx" Then
            With LineType_Lbl
                .BackColor = Color.FromArgb(242, 180, 9)
                .Font = font2
                .ForeColor = Color.White
            End With

        ElseIf ctrl.Name = "Parent_Cbx" Then
            With Parent_Lbl
                .BackColor = Color.FromArgb(242, 180, 9)
                .Font = font2
                .ForeColor = Color.White
            End With
        End If
    End Sub
    ''' <summary>
    ''' Applies the same highlight to the customer type and parent labels when their combos get
    ''' focus.
    ''' </summary>
    Private Sub CustType_Cbx_GotFocus(sender As Object, e As EventArgs) Handles CustParent_Cbx.GotFocus, CustType_Cbx.GotFocus
        On Error Resume Next
        Dim ctrl As Control
        ctrl = DirectCast(sender, Control)
        Dim font1 As New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        If ctrl.Name = "CustType_Cbx" Then

            With CustType_Lbl
                .BackColor = Color.FromArgb(242, 180, 9)
                .ForeColor = Color.White
                .Font = font1
            End With
        ElseIf ctrl.Name = "CustParent_Cbx" Then
            With CustParent_Lbl
                .BackColor = Color.FromArgb(242, 180, 9)
                .ForeColor = Color.White
                .Font = font1
            End With
        End If

    End Sub

    ''' <summary>
    ''' Enables Cancel when a type has been selected, so the user can abandon a partly entered
    ''' account.
    ''' </summary>
    Private Sub Type_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Type_Cbx.SelectedIndexChanged
        On Error Resume Next
        If Type_Cbx.SelectedItem <> Nothing Then
            Cancel_btm.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Undoes the focus highlight: the label goes back to a black background with Regular weight,
    ''' and the white text is kept.
    ''' </summary>
    Private Sub Parent_Cbx_LostFocus(sender As Object, e As EventArgs) Handles Parent_Cbx.LostFocus, Type_Cbx.LostFocus, Stat_Type_Lst.LostFocus
        On Error Resume Next
        Dim ctrl As Control
        ctrl = DirectCast(sender, Control)
        Dim font1 As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        If ctrl.Name = "Stat_Type_Lst" Then

            With StatType_Lbl
                .BackColor = Color.Black
                .Font = font1
                .ForeColor = Color.White
            End With
        ElseIf ctrl.Name = "Type_Cbx" Then
            With LineType_Lbl
                .BackColor = Color.Black
                .Font = font1
                .ForeColor = Color.White
            End With
        ElseIf ctrl.Name = "Parent_Cbx" Then
            With Parent_Lbl
                .BackColor = Color.Black
                .Font = font1
                .ForeColor = Color.White
            End With
        End If


    End Sub

    ''' <summary>
    ''' The text-box counterpart of the combo LostFocus handler. It resets the label whether the box
    ''' was editable or not, which is harmless since a label that was never highlighted already
    ''' looks this way.
    ''' </summary>
    Private Sub AccDesc_Txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccDesc_Txt.LostFocus, Account_Txt.LostFocus
        On Error Resume Next
        Dim ctrl As Control
        ctrl = DirectCast(sender, Control)
        Dim font1 As New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        If ctrl.Name = "Account_Txt" Then

            With Account_Lbl
                .BackColor = Color.Black
                .Font = font1
                .ForeColor = Color.White
            End With
        ElseIf ctrl.Name = "AccDesc_Txt" Then
            With AccDesc_Lbl
                .BackColor = Color.Black
                .Font = font1
                .ForeColor = Color.White
            End With
        End If
    End Sub

    ''' <summary>
    ''' Cancels a customer entry. The light indicator goes black and the customer fields end up
    ''' empty, locked and Lavender, then a cancellation notice is posted to the main form.
    ''' </summary>
    Sub CancelCust()
        On Error Resume Next
        LightIndicator_Osp2.BackColor = Color.Black
        ' CustCancelCreate already clears and shades the fields. The explicit assignments that
        ' follow repeat that work, so the end state holds whatever the called routines do.
        CustCancelCreate()
        CustClearAll()
        CustAccount_Txt.Text = ""
        CustAccDesc_Txt.Text = ""
        CustType_Cbx.Text = ""
        CustType_Cbx.SelectedItem = Nothing
        CustParent_Cbx.Text = ""
        CustParent_Cbx.SelectedItem = Nothing
        CustomerID_Txt.Text = ""
        CustCompanyName_Txt.Text = ""
        CustPhoneNo_Mdt.Text = ""
        CustFaxNo_Mdt.Text = ""
        CustStreet_Txt.Text = ""
        CustCity_Txt.Text = ""
        CustZipCode_Txt.Text = ""
        CustCountry_Txt.Text = ""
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
        ' The message is kept in NewInfo and shown in Main_Frm's status strip. Enabling InfoTimer
        ' hands any later change of that label to Main_Frm.
        NewInfo = "Customer entry is cancelled!"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Cancels an account entry: indicator off, fields cleared and locked through CancelCreate,
    ''' then the four account controls are shaded Lavender and the status message is posted.
    ''' </summary>
    Sub Cancel()
        On Error Resume Next
        LightIndicator_Osp.BackColor = Color.Black
        CancelCreate()
        Account_Txt.Text = ""
        AccDesc_Txt.Text = ""
        Type_Cbx.Text = ""
        Type_Cbx.SelectedItem = Nothing
        Parent_Cbx.Text = ""
        Parent_Cbx.SelectedItem = Nothing
        Account_Txt.BackColor = Color.Lavender
        AccDesc_Txt.BackColor = Color.Lavender
        Parent_Cbx.BackColor = Color.Lavender
        Type_Cbx.BackColor = Color.Lavender
        NewInfo = "Account entry is cancelled"
        Main_Frm.ToolStripStatusLabel.Text = NewInfo
        Main_Frm.InfoTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Enables Cancel once the description box holds any text.
    ''' </summary>
    Private Sub AccDesc_Txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccDesc_Txt.TextChanged
        On Error Resume Next
        If AccDesc_Txt.Text <> "" Then
            Cancel_btm.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Enables Cancel when a parent has been selected.
    ''' </summary>
    Private Sub Parent_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Parent_Cbx.SelectedIndexChanged
        On Error Resume Next
        If Parent_Cbx.SelectedItem <> Nothing Then
            Cancel_btm.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Blinks both indicators once per tick. Starting from IntervalCount = 0, the ticks at 0, 100,
    ''' 300, 500, 700 and 900 show green and those at 200, 400, 600 and 800 show black, so the first
    ''' two ticks both stay green. After the tick at 900 the count reaches 1000, and the next tick
    ''' turns both indicators black, resets the count to 0 and stops the timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' This branch ends the sequence and resets the count, so the next time Timer1 is enabled
        ' the blink pattern starts again from 0.
        If IntervalCount >= 1000 Then
            LightIndicator_Osp.BackColor = Color.Black
            LightIndicator_Osp2.BackColor = Color.Black
            IntervalCount = 0
            Timer1.Enabled = False
        Else
            If IntervalCount = 0 Or IntervalCount = 100 Or IntervalCount = 300 Or IntervalCount = 500 Or IntervalCount = 700 Or IntervalCount = 900 Or IntervalCount = 1000 Or IntervalCount = 1100 Or IntervalCount = 1200 Then
                LightIndicator_Osp.BackColor = Color.Green
                LightIndicator_Osp2.BackColor = Color.Green
            Else
                LightIndicator_Osp.BackColor = Color.Black
                LightIndicator_Osp2.BackColor = Color.Black
            End If
            ' The count advances by 100 on each tick whatever the colour, which is why the tested
            ' values are all multiples of 100.
            IntervalCount = IntervalCount + 100
        End If
    End Sub

    ''' <summary>
    ''' When the type text equals "Group", the parent list is replaced by the single entry "Accounts
    ''' Receivable" and the customer detail fields are locked, shaded and emptied. Any other type
    ''' refills the parent list through Populate_CustParent, relabels it "Customer Group" and
    ''' unlocks the detail fields in White.
    ''' </summary>
    Private Sub CustType_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustType_Cbx.SelectedIndexChanged
        On Error Resume Next
        If CustType_Cbx.Text = "Group" Then
            ' Clearing before adding leaves exactly one item, so SelectedIndex 0 below always
            ' selects "Accounts Receivable".
            CustParent_Cbx.Items.Clear()
            CustParent_Cbx.Items.Add("Accounts Receivable")
            CustParent_Cbx.SelectedIndex = 0
            ' Moves focus to the parent combo, which fires its GotFocus handler and highlights
            ' CustParent_Lbl.
            CustParent_Cbx.Select()
            CustParent_Lbl.Text = "Parent"
            CustomerID_Txt.ReadOnly = True
            CustCompanyName_Txt.ReadOnly = True
            CustStreet_Txt.ReadOnly = True
            CustCity_Txt.ReadOnly = True
            CustZipCode_Txt.ReadOnly = True
            CustCountry_Txt.ReadOnly = True
            CustPhoneNo_Mdt.ReadOnly = True
            CustFaxNo_Mdt.ReadOnly = True

            CustomerID_Txt.BackColor = Color.Lavender
            CustCompanyName_Txt.BackColor = Color.Lavender
            CustStreet_Txt.BackColor = Color.Lavender
            CustCity_Txt.BackColor = Color.Lavender
            CustZipCode_Txt.BackColor = Color.Lavender
            CustCountry_Txt.BackColor = Color.Lavender
            CustPhoneNo_Mdt.BackColor = Color.Lavender
            CustFaxNo_Mdt.BackColor = Color.Lavender

            CustomerID_Txt.Text = ""
            CustCompanyName_Txt.Text = ""
            CustPhoneNo_Mdt.Text = ""
            CustFaxNo_Mdt.Text = ""
            CustStreet_Txt.Text = ""
            CustCity_Txt.Text = ""
            CustZipCode_Txt.Text = ""
            CustCountry_Txt.Text = ""

        Else
            ' The non-group path leaves the parent choice to Populate_CustParent and then makes
            ' the detail fields editable, keeping the White-means-editable pairing used throughout
            ' the form.
            Populate_CustParent()
            CustParent_Lbl.Text = "Customer Group"

            CustomerID_Txt.ReadOnly = False
            CustCompanyName_Txt.ReadOnly = False
            CustStreet_Txt.ReadOnly = False
            CustCity_Txt.ReadOnly = False
            CustZipCode_Txt.ReadOnly = False
            CustCountry_Txt.ReadOnly = False
            CustPhoneNo_Mdt.ReadOnly = False
            CustFaxNo_Mdt.ReadOnly = False

            CustomerID_Txt.BackColor = Color.White
            CustCompanyName_Txt.BackColor = Color.White
            CustStreet_Txt.BackColor = Color.White
            CustCity_Txt.BackColor = Color.White
            CustZipCode_Txt.BackColor = Color.White
            CustCountry_Txt.BackColor = Color.White
            CustPhoneNo_Mdt.BackColor = Color.White
            CustFaxNo_Mdt.BackColor = Color.White
        End If



    End Sub

    ''' <summary>
    ''' Repeats the SelectedIndexChanged logic for typed text, so typing "Group" has the same effect
    ''' as selecting it. A single selection can raise both events, so the block may run twice, which
    ''' gives the same end state.
    ''' </summary>
    Private Sub CustType_Cbx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustType_Cbx.TextChanged
        On Error Resume Next
        ' Only text equal to "Group" takes the locking path. Any other text, including an empty
        ' one after a clear, unlocks the detail fields and refills the parent list.
        If CustType_Cbx.Text = "Group" Then
            CustParent_Cbx.Items.Clear()
            CustParent_Cbx.Items.Add("Accounts Receivable")
            CustParent_Cbx.SelectedIndex = 0
            CustParent_Cbx.Select()
            CustParent_Lbl.Text = "Parent"
            CustomerID_Txt.ReadOnly = True
            CustCompanyName_Txt.ReadOnly = True
            CustStreet_Txt.ReadOnly = True
            CustCity_Txt.ReadOnly = True
            CustZipCode_Txt.ReadOnly = True
            CustCountry_Txt.ReadOnly = True
            CustPhoneNo_Mdt.ReadOnly = True
            CustFaxNo_Mdt.ReadOnly = True

            CustomerID_Txt.BackColor = Color.Lavender
            CustCompanyName_Txt.BackColor = Color.Lavender
            CustStreet_Txt.BackColor = Color.Lavender
            CustCity_Txt.BackColor = Color.Lavender
            CustZipCode_Txt.BackColor = Color.Lavender
            CustCountry_Txt.BackColor = Color.Lavender
            CustPhoneNo_Mdt.BackColor = Color.Lavender
            CustFaxNo_Mdt.BackColor = Color.Lavender
            CustomerID_Txt.Text = ""
            CustCompanyName_Txt.Text = ""
            CustStreet_Txt.Text = ""
            CustCity_Txt.Text = ""
            CustZipCode_Txt.Text = ""
            CustCountry_Txt.Text = ""
            CustPhoneNo_Mdt.Text = ""
            CustFaxNo_Mdt.Text = ""

        Else
            Populate_CustParent()
            CustParent_Lbl.Text = "Customer Group"
            CustomerID_Txt.ReadOnly = False
            CustCompanyName_Txt.ReadOnly = False
            CustStreet_Txt.ReadOnly = False
            CustCity_Txt.ReadOnly = False
            CustZipCode_Txt.ReadOnly = False
            CustCountry_Txt.ReadOnly = False
            CustPhoneNo_Mdt.ReadOnly = False
            CustFaxNo_Mdt.ReadOnly = False


            CustomerID_Txt.BackColor = Color.White
            CustCompanyName_Txt.BackColor = Color.White
            CustStreet_Txt.BackColor = Color.White
            CustCity_Txt.BackColor = Color.White
            CustZipCode_Txt.BackColor = Color.White
            CustCountry_Txt.BackColor = Color.White
            CustPhoneNo_Mdt.BackColor = Color.White
            CustFaxNo_Mdt.BackColor = Color.White
        End If
    End Sub

End Class
