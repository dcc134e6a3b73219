' Event handlers that link this form to its lookup dialogs, to the matching sales order in SO_Frm,
' and to the tax-rate setting in Control_Frm. The handlers also keep the form's cues in step with
' EditMode and TransID_Txt: the tooltip, the cursor and the export buttons. Before each lookup
' dialog is shown modally, it is given this form's Name as FromForm. Opening a sales order depends
' on call order: SO_Frm is shown first, then given TransNo, FiscalYear and TransType, and only
' then is FindEntry called. Each toolbar button's EnabledChanged event refreshes the main menu
' through ActivateMainMenu.
Partial Public Class SI_Frm
  Inherits System.Windows.Forms.Form

  Private Sub SelectSO_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindSO_Btm.Click
    On Error Resume Next
    ' Prefills the order picker with this form's name, a TransType of "SI_SO" and the current
    ' fiscal year.
    SO_SI_List_Frm.FromForm = Name
    SO_SI_List_Frm.TransType = "SI_SO"
    SO_SI_List_Frm.FiscalYear = FiscalYear

    ' When a customer is already chosen, the picker's customer filter is fixed to that customer,
    ' and its status filter is always locked to "Open".
    If Customer_Cbx.Text <> "" Then
      SO_SI_List_Frm.Customer_Cbx.Text = Customer_Cbx.Text
      SO_SI_List_Frm.Customer_Cbx.Enabled = False
    End If
    SO_SI_List_Frm.Status_Cbx.Text = "Open"
    SO_SI_List_Frm.Status_Cbx.Enabled = False
    SO_SI_List_Frm.ShowDialog()
  End Sub

  Private Sub SalesOrder_Txt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalesOrder_Txt.DoubleClick
    Dim No As Integer
    Dim Fy As String
    On Error GoTo ErrProc

    'connect db
    Dim _Conn As New ADODB.Connection
    Dim _Result As New ADODB.Recordset

    ' Navigation happens only outside edit mode and only for an entry that has an ID. If
    ' SalesOrder_Txt is empty, the query is skipped and No and Fy keep their defaults (0 and
    ' Nothing), which are still passed to SO_Frm.
    If Not EditMode And TransID_Txt.Text <> "" Then
      If SalesOrder_Txt.Text <> "" Then
        ' Refuses while SO_Frm is mid-edit, because the steps below overwrite its TransNo,
        ' FiscalYear and TransType and call FindEntry.
        If SO_Frm.EditMode = True Then
          MsgBox("Sales Orders can't be displayed now as another entry is currently in progress. Please save or cancel this entry and then try again!!", MsgBoxStyle.OkOnly, "Selection")
          Exit Sub
        End If

        Dim SQL As String

        SQL = "select * from SO where SO.Trans_ID = ?"

        _Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
        _Conn.Open()

        Dim _Cmd As New ADODB.Command
        _Cmd.ActiveConnection = _Conn
        _Cmd.CommandText = SQL
        ' The order text is bound as a parameter of up to 255 wide characters instead of being
        ' joined into the SQL.
        _Cmd.Parameters.Append(_Cmd.CreateParameter("Trans_ID", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, SalesOrder_Txt.Text))

        ' A static cursor makes RecordCount report the real row count. If several rows match, only
        ' the first is read.
        _Result.Open(_Cmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If _Result.RecordCount > 0 Then
          _Result.MoveFirst()
          No = _Result.Fields("Trans_No").Value
          Fy = _Result.Fields("Fiscal_Year").Value
        End If

        _Result.Close()
        _Conn.Close()

      End If

      SO_Frm.MdiParent = Main_Frm
      SO_Frm.Show()
      SO_Frm.Focus()

      SO_Frm.TransNo = No
      SO_Frm.FiscalYear = Fy
      SO_Frm.TransType = "SO"
      SO_Frm.FindEntry()
      ' Back1 records which form started this navigation.
      Back1 = "SI_Frm"
    End If

    Exit Sub
ErrProc:
    ' Closes whichever ADO objects are still open before checking the database link. If
    ' DBConnected is False, the form disposes itself; otherwise the user gets a generic message.
    If _Result.State = ADODB.ObjectStateEnum.adStateOpen Then _Result.Close()
    If _Conn.State = ADODB.ObjectStateEnum.adStateOpen Then _Conn.Close()
    DBCheckCommunicated()
    If DBConnected = False Then
      Me.Dispose()
      GC.Collect()
    Else
      MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)
    End If
  End Sub

  Private Sub SalesOrder_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesOrder_Txt.TextChanged
    On Error Resume Next
    ' The hand cursor and tooltip appear only when a double-click would navigate, that is, outside
    ' edit mode with text present.
    If EditMode = False Then
      If SalesOrder_Txt.Text <> "" Then
        ToolTip2.SetToolTip(SalesOrder_Txt, "Doubleclick to go to Sales Order")
        SalesOrder_Txt.Cursor = Cursors.Hand
      Else
        ToolTip2.SetToolTip(SalesOrder_Txt, "")
        SalesOrder_Txt.Cursor = Cursors.IBeam
      End If
    Else
      ToolTip2.SetToolTip(SalesOrder_Txt, "")
      SalesOrder_Txt.ForeColor = Color.Black
      SalesOrder_Txt.Cursor = Cursors.IBeam
    End If
  End Sub

  Private Sub FindAccount_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindAccount_Btm.Click
    On Error Resume Next
    AccountList_Frm.FromForm = Name
    AccountList_Frm.ShowDialog()
  End Sub

  Private Sub FindCustomer_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindCustomer_Btm.Click
    On Error Resume Next
    CustomerList_Frm.FromForm = Name
    CustomerList_Frm.ShowDialog()
  End Sub

  Private Sub TransID_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransID_Txt.TextChanged
    On Error Resume Next
    ' Export is offered only for an entry that has an ID and is not being edited. Clearing the ID
    ' also blanks Status_Lbl.
    If TransID_Txt.Text <> "" And EditMode = False Then
      ExportToExcel_Btm.Enabled = True
      ExportToPdf_Btm.Enabled = True
    Else
      ExportToExcel_Btm.Enabled = False
      ExportToPdf_Btm.Enabled = False
      Status_Lbl.Text = ""
    End If

    ' TransID changes only for non-empty text, so clearing the box leaves the previous value in
    ' place.
    If TransID_Txt.Text <> "" Then
      TransID = TransID_Txt.Text
    End If
  End Sub

  Private Sub New_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Btm.EnabledChanged
    On Error Resume Next
    ActivateMainMenu()
  End Sub

  Private Sub Edit_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_Btm.EnabledChanged
    On Error Resume Next
    ActivateMainMenu()
  End Sub

  Private Sub Delete_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete_Btm.EnabledChanged
    On Error Resume Next
    ActivateMainMenu()
  End Sub

  Private Sub Validate_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Validate_Btm.EnabledChanged
    On Error Resume Next
    ActivateMainMenu()
  End Sub

  Private Sub Save_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_Btm.EnabledChanged
    On Error Resume Next
    ActivateMainMenu()
  End Sub

  Private Sub Cancel_Btm_EnabledChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Btm.EnabledChanged
    On Error Resume Next
    ActivateMainMenu()
  End Sub

  Private Sub ExportToExcel_Btm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.EnabledChanged
    On Error Resume Next
    ActivateMainMenu()
  End Sub

  Private Sub ExportToPdf_Btm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToPdf_Btm.EnabledChanged
    On Error Resume Next
    ActivateMainMenu()
  End Sub

  Private Sub Tax_Lbl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Tax_Lbl.LinkClicked
    On Error Resume Next
    ' In edit mode, Save is disabled and Validate re-enabled before the user leaves to change the
    ' tax rate.
    If EditMode = True Then
      Validate_Btm.Enabled = True
      Save_Btm.Enabled = False
    End If
    ' Control_Frm is closed and reopened, then InitialSetup and CompanyInfo are clicked in that
    ' order so that TaxRate_Txt can take the focus.
    Control_Frm.Close()
    Control_Frm.MdiParent = Main_Frm
    Control_Frm.Show()
    Control_Frm.Focus()

    Control_Frm.InitialSetup_Btm.PerformClick()
    Control_Frm.CompanyInfo_Btm.PerformClick()
    Control_Frm.TaxRate_Txt.Focus()
  End Sub
End Class
