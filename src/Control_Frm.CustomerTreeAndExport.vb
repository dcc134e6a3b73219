' Drives the customer side of the accounts form and exports the chart of accounts to Excel. The
' export reads the COA rows for the chosen statement type through ADO from the password-protected
' Jet database. It writes one worksheet row per account and then hands the visible workbook to the
' user. The customer handlers switch the form to the customer panel and rebuild Cust_TV. They keep
' the up, down and delete buttons in step with the selected node, and they lock or unlock the
' entry fields by customer type. The shared EditMode and CreateMode flags gate most handlers, so
' an unsaved entry must be cancelled before the panel changes.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Data
Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

#Region "Controls"
#End Region
#Region "Variables Decleration"
#End Region
#Region "Subroutines"
    ''' <summary>
    ''' Fills the first worksheet of a new workbook with a 13-column header and one row per account
    ''' of the statement type chosen in Stat_Type_Lst, in hierarchy order. On any error, control
    ''' jumps to the handler at the end.
    ''' </summary>
    Private Sub ExportToExcel_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportToExcel_Btm.Click
        On Error GoTo Err_ExportToExcel_Btm_Click
        Dim i, j, Col, Row, aRS As Integer
        Dim Dblcnnstr, strsql As String
        Dim Dblcnn As New ADODB.Connection
        Dim aRSs As New ADODB.Recordset
        Dim COAWorksheet As Excel.Worksheet
        ' CheckExcelProccess runs first because the next test reads ExcelProcess. If that process
        ' is still running, its ExcelApplication is reused; otherwise a new Excel instance is
        ' started before the workbook is added.
        CheckExcelProccess()
        If Not ExcelProcess.HasExited Then
            ExcelWorkbook = ExcelApplication.Workbooks.Add
        Else
            ExcelApplication = New Excel.Application
            ExcelWorkbook = ExcelApplication.Workbooks.Add
        End If
        COAWorksheet = ExcelWorkbook.Worksheets.Item(1)
        ' Row starts at 2 so that account data begins just under the header row.
        Row = 2 : j = 1
        'Insert Header
        COAWorksheet.Cells(1, 1).Value = "Level1" : COAWorksheet.Cells(1, 2).Value = "Level2"
        COAWorksheet.Cells(1, 3).Value = "Level3" : COAWorksheet.Cells(1, 4).Value = "Level4"
        COAWorksheet.Cells(1, 5).Value = "ID" : COAWorksheet.Cells(1, 6).Value = "Name"
        COAWorksheet.Cells(1, 7).Value = "Description" : COAWorksheet.Cells(1, 8).Value = "Parent ID"
        COAWorksheet.Cells(1, 9).Value = "Statetment Type" : COAWorksheet.Cells(1, 10).Value = "Line Type"
        COAWorksheet.Cells(1, 11).Value = "Level" : COAWorksheet.Cells(1, 12).Value = "Category"
        COAWorksheet.Cells(1, 13).Value = "Date Created"
        'Bold the Header
        For i = 0 To 12
            ' Col starts at 0, so the 13 passes bold header cells 1 through 13.
            Col = Col + 1
            COAWorksheet.Cells(1, Col).font.bold = True
        Next i
        ' Single quotes in the list text are doubled so the value stays one SQL string literal.
        ' Sorting by the level columns, then Level, keeps each child after its parent in the
        ' sheet.
        strsql = "select * from COA where COA.Stat_Type ='" & Replace(Stat_Type_Lst.Text, "'", "''") & "' Order by COA.Level0, COA.Level1, COA.Level2, COA.Level3,COA.Level"
        Dblcnnstr = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        ' A static cursor gives a real RecordCount, which the loop below depends on; a
        ' forward-only cursor reports -1, and the loop would write no rows.
        Dblcnn.ConnectionString = Dblcnnstr : Dblcnn.Open() : aRSs.Open(strsql, Dblcnn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' An empty result skips the loop, leaving a workbook that holds only the header.
        If (aRSs.RecordCount > 0) Then
            aRSs.MoveFirst()
            For aRS = 0 To aRSs.RecordCount - 1
                ' Only Level 0 to 3 get an indented "ID-Name" label, in columns 1 to 4; other
                ' levels leave those columns blank. For example, a Level 2 row with Acc_ID 1100
                ' and Account Cash puts "1100-Cash" in column 3 and 3 in column 11.
                If aRSs.Fields("Level").Value = 0 Then COAWorksheet.Cells(Row, 1).Value = aRSs.Fields("Acc_ID").Value & "-" & aRSs.Fields("Account").Value _
                Else If aRSs.Fields("Level").Value = 1 Then COAWorksheet.Cells(Row, 2).Value = aRSs.Fields("Acc_ID").Value & "-" & aRSs.Fields("Account").Value _
                Else If aRSs.Fields("Level").Value = 2 Then COAWorksheet.Cells(Row, 3).Value = aRSs.Fields("Acc_ID").Value & "-" & aRSs.Fields("Account").Value _
                Else If aRSs.Fields("Level").Value = 3 Then COAWorksheet.Cells(Row, 4).Value = aRSs.Fields("Acc_ID").Value & "-" & aRSs.Fields("Account").Value
                COAWorksheet.Cells(Row, 5).Value = aRSs.Fields("Acc_ID").Value
                COAWorksheet.Cells(Row, 6).Value = aRSs.Fields("Account").Value
                COAWorksheet.Cells(Row, 7).Value = aRSs.Fields("Acc_Desc").Value
                COAWorksheet.Cells(Row, 8).Value = aRSs.Fields("Parent").Value
                COAWorksheet.Cells(Row, 9).Value = aRSs.Fields("Stat_Type").Value
                COAWorksheet.Cells(Row, 10).Value = aRSs.Fields("Type").Value
                ' The stored level is zero-based, so the sheet shows it plus one.
                COAWorksheet.Cells(Row, 11).Value = aRSs.Fields("level").Value + 1
                COAWorksheet.Cells(Row, 12).Value = aRSs.Fields("Cat").Value
                COAWorksheet.Cells(Row, 13).Value = aRSs.Fields("Date_Opened").Value
                ' Both the row counter and the recordset advance once per pass; the loop count
                ' comes from RecordCount, not from EOF.
                Row = Row + 1 : aRSs.MoveNext()
            Next aRS
        End If
        ' The connection is closed before the slow column autofit and display steps.
        aRSs.Close() : Dblcnn.Close()
        'Wuto fit the cells
        For j = 1 To 13 Step 1
            COAWorksheet.Columns(j).AutoFit()
        Next
        'Proccess Done!
        ExcelApplication.Visible = True : ExcelApplication.UserControl = True
        Exit Sub
Err_ExportToExcel_Btm_Click:
        ' The recordset and connection are closed only if they are still open, since the error may
        ' occur before or after they are opened.
        If aRSs.State = ADODB.ObjectStateEnum.adStateOpen Then aRSs.Close()
        If Dblcnn.State = ADODB.ObjectStateEnum.adStateOpen Then Dblcnn.Close()
        MsgBox("An error has occurred. Please try again later!", , Me.Text) : Exit Sub
    End Sub
    'Customer->Add
    Private Sub Customer_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Customer_Btm.Click
        ' With Resume Next, a failing statement is skipped and the rest of the panel switch still
        ' runs.
        On Error Resume Next
        Dim mctr_ctrl As Control
        'check the Connection
        DBCheckCommunicated()
        ' Nothing happens unless the database flag is set after the check, or if the customer
        ' panel is already showing, so the tree is not rebuilt needlessly.
        If Not DBConnected Then Exit Sub
        If Customer_Pnl.Visible Then Exit Sub
        If EditMode Or CreateMode Then
            ' Yes discards the pending entry on both the chart-of-accounts and customer sides. No
            ' or Cancel leaves the current panel and its entry untouched.
            If MsgBox("You have to press the Save button to complete your entry!" & _
                " Would you like to cancel this entry? " & _
                "If you clicked Yes, the entry will not be saved.", _
                 MsgBoxStyle.YesNoCancel, "Accounts -- Chart of Accounts") = MsgBoxResult.Yes Then
                Cancel()
                ClearAll()
                CancelCust()
                CustClearAll()
            Else
                Exit Sub
            End If
        End If
        COA_Pnl.Visible = False : Customer_Pnl.Visible = True : Customer_Pnl.Left = 0
        CustomerEntry_Pnl.Left = 0 : CustomerEntry_Pnl.Top = 0
        Populate_Cust_TV()
        Tools_Pnl.Visible = False : CompanyInfo_Pnl.Visible = False
        ' Marks this button as the active one in dark grey and resets every other menu button to
        ' black.
        Customer_Btm.BackColor = Color.FromArgb(64, 64, 64)
        For Each mctr_ctrl In Tools_Pnl.Controls
            mctr_ctrl.BackColor = Color.Black
        Next
        For Each mctr_ctrl In Accounts_Pnl.Controls
            If mctr_ctrl.Name <> "Customer_Btm" Then mctr_ctrl.BackColor = Color.Black
        Next
        ' Clearing the selection means no customer node is chosen. For that reason the move and
        ' delete buttons, and the main form's delete menu item, start disabled.
        Cust_TV.ExpandAll() : Cust_TV.SelectedNode = Nothing
        CustUp_Btm.Enabled = False : CustDown_Btm.Enabled = False : CustDelete_Btm.Enabled = False
        Main_Frm.Delete_Tsm.Enabled = False
    End Sub
    'Collapse or Expand all TV items
    Private Sub CustExpColl_Btm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CustPlusMinus_Btm.Click
        Try
            Dim ctr1 As Integer
            If CustExpandLevel = 1 Then
                For ctr1 = 0 To Cust_TV.Nodes.Count - 1
                    Cust_TV.Nodes.Item(ctr1).Collapse()
                Next
                CustExpandLevel = 0
            ElseIf CustExpandLevel = 0 Then
                Cust_TV.ExpandAll()
                CustExpandLevel = 1
                CustPlusMinus_Btm.BackgroundImage = My.Resources.button_minus_blue48x48
            End If
            CustUp_Btm.Enabled = False : CustDown_Btm.Enabled = False : CustDelete_Btm.Enabled = False
            Main_Frm.Delete_Tsm.Enabled = False
            'Make the first level of the tv selected so that all the entries will be visible.
            Cust_TV.SelectedNode = Cust_TV.Nodes.Item(0)
            Cust_TV.Select()
            Cust_TV.Nodes.Item(0).EnsureVisible()
        Catch ex As Exception
            MsgBox("An error has occurred. Please try again later!", , Me.Text) : Exit Sub
        End Try
    End Sub
    'Make the details of the selected account in the CustCntrl_TV appear in a proper textboxes
    Private Sub CustTV_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Cust_TV.AfterSelect
        On Error Resume Next
        ' Outside edit and create mode, a selection loads that node's details and sets which
        ' buttons apply. In create mode it only picks the matching parent in CustParent_Cbx.
        If Not EditMode And Not CreateMode Then
            SelectedNode = Cust_TV.SelectedNode.Text

            CTVSNodeIndex = Cust_TV.SelectedNode.Index

            'always we check the account selected 
            ViewCustDetails()

            ' Root nodes cannot be moved or deleted; only child nodes enable delete.
            If Cust_TV.SelectedNode.Parent Is Nothing Then
                'up page 
                CustUp_Btm.Enabled = False
                'down page 
                CustDown_Btm.Enabled = False
                'Delete
                CustDelete_Btm.Enabled = False
                Main_Frm.Delete_Tsm.Enabled = False
            ElseIf Not Cust_TV.SelectedNode.Parent Is Nothing Then
                Dim CurrentIndex, ParentCount As Integer

                CurrentIndex = Cust_TV.SelectedNode.Index
                ' ParentCount is the index of the last sibling. For example, a parent with 3
                ' children gives ParentCount 2, so a node at index 1 enables both up and down.
                ParentCount = Cust_TV.SelectedNode.Parent.Nodes.Count - 1

                'Delele
                CustDelete_Btm.Enabled = True : Main_Frm.Delete_Tsm.Enabled = True

                If CurrentIndex = 0 And ParentCount = 0 Then
                    'first item - first level node At the moment we have only one node
                    'up page 
                    CustUp_Btm.Enabled = False
                    'down page 
                    CustDown_Btm.Enabled = False

                ElseIf CurrentIndex = 0 And CurrentIndex < ParentCount Then
                    'first item but we will have more than one node
                    'up page 
                    CustUp_Btm.Enabled = False
                    'down page 
                    CustDown_Btm.Enabled = True

                ElseIf CurrentIndex = ParentCount And CurrentIndex <> 0 Then
                    ' last node!
                    'up page 
                    CustUp_Btm.Enabled = True
                    'down page 
                    CustDown_Btm.Enabled = False

                ElseIf CurrentIndex = ParentCount Then
                    'up page 
                    CustUp_Btm.Enabled = False

                ElseIf CurrentIndex < ParentCount And CurrentIndex <> 0 Then
                    'more than one node and we are not the first item
                    CustUp_Btm.Enabled = True
                    CustDown_Btm.Enabled = True
                End If
            End If
        ElseIf CreateMode Then
            Dim ctr As Integer
            For ctr = 0 To CustParent_Cbx.Items.Count - 1
                If ShowCustID_Cbx.Checked = True Then
                    ' When IDs are shown, the node text before the first hyphen, plus one more
                    ' character, is dropped before matching. For a node text of "1200 - Retail",
                    ' the hyphen sits at position 6, so Mid starts at 8 and yields "Retail". The
                    ' loop does not stop at a match, so the last matching item wins.
                    If CustParent_Cbx.Items.Item(ctr) = Mid(Cust_TV.SelectedNode.Text, InStr(Cust_TV.SelectedNode.Text, "-", CompareMethod.Text) + 2, 50) Then
                        CustParent_Cbx.SelectedIndex = ctr
                    End If
                Else
                    If CustParent_Cbx.Items.Item(ctr) = Cust_TV.SelectedNode.Text Then
                        CustParent_Cbx.SelectedIndex = ctr
                    End If
                End If
            Next
        End If
    End Sub
    Private Sub CustType_Cbx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CustType_Cbx.SelectedIndexChanged
        On Error Resume Next
        If EditMode Or CreateMode Then
            ' A group can only sit under "Accounts Receivable". Its contact fields are made
            ' read-only, tinted lavender and emptied, so no customer details are stored for a
            ' group.
            If CustType_Cbx.Text = "Group" Then
                CustParent_Cbx.Items.Clear()
                CustParent_Cbx.Items.Add("Accounts Receivable")
                CustParent_Cbx.SelectedIndex = 0
                CustParent_Cbx.Select()
                'Rename the Customer Group Label to Parent 
                CustParent_Lbl.Text = "Parent"
                CustomerID_Txt.ReadOnly = True
                CustCompanyName_Txt.ReadOnly = True
                CustStreet_Txt.ReadOnly = True : CustCity_Txt.ReadOnly = True
                CustZipCode_Txt.ReadOnly = True : CustCountry_Txt.ReadOnly = True
                CustPhoneNo_Mdt.ReadOnly = True : CustFaxNo_Mdt.ReadOnly = True
                'Lavender Back Colors
                CustomerID_Txt.BackColor = Color.Lavender : CustCompanyName_Txt.BackColor = Color.Lavender
                CustStreet_Txt.BackColor = Color.Lavender : CustCity_Txt.BackColor = Color.Lavender
                CustZipCode_Txt.BackColor = Color.Lavender : CustCountry_Txt.BackColor = Color.Lavender
                CustPhoneNo_Mdt.BackColor = Color.Lavender : CustFaxNo_Mdt.BackColor = Color.Lavender
                'Clear all inner texts
                CustomerID_Txt.Text = ""
                CustCompanyName_Txt.Text = ""
                CustPhoneNo_Mdt.Text = "" : CustFaxNo_Mdt.Text = ""
                CustStreet_Txt.Text = "" : CustCity_Txt.Text = ""
                CustZipCode_Txt.Text = "" : CustCountry_Txt.Text = ""
            Else
                'Populate the Parent ComboBox with existing CUSTGroups
                Populate_CustParent()
                'Rename the customer Group Label
                CustParent_Lbl.Text = "Customer Group"
                CustomerID_Txt.ReadOnly = False
                CustCompanyName_Txt.ReadOnly = False
                CustStreet_Txt.ReadOnly = False : CustCity_Txt.ReadOnly = False
                CustZipCode_Txt.ReadOnly = False : CustCountry_Txt.ReadOnly = False
                CustPhoneNo_Mdt.ReadOnly = False : CustFaxNo_Mdt.ReadOnly = False
                'White Back Colors
                CustomerID_Txt.BackColor = Color.White : CustCompanyName_Txt.BackColor = Color.White
                CustStreet_Txt.BackColor = Color.White : CustCity_Txt.BackColor = Color.White
                CustZipCode_Txt.BackColor = Color.White : CustCountry_Txt.BackColor = Color.White
                CustPhoneNo_Mdt.BackColor = Color.White : CustFaxNo_Mdt.BackColor = Color.White
            End If
        End If
    End Sub
    ''' <summary>
    ''' Repeats the SelectedIndexChanged logic so that typed text in the type box gets the same
    ''' locking. A list selection changes both the index and the text, so both handlers run.
    ''' </summary>
    Private Sub CustType_Cbx_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CustType_Cbx.TextChanged
        On Error Resume Next
        If EditMode Or CreateMode Then
            If CustType_Cbx.Text = "Group" Then
                CustParent_Cbx.Items.Clear()
                CustParent_Cbx.Items.Add("Accounts Receivable")
                CustParent_Cbx.SelectedIndex = 0
                CustParent_Cbx.Select()
                'Rename the Customer Group Label to Parent 
                CustParent_Lbl.Text = "Parent"
                CustomerID_Txt.ReadOnly = True
                CustCompanyName_Txt.ReadOnly = True
                CustStreet_Txt.ReadOnly = True : CustCity_Txt.ReadOnly = True
                CustZipCode_Txt.ReadOnly = True : CustCountry_Txt.ReadOnly = True
                CustPhoneNo_Mdt.ReadOnly = True : CustFaxNo_Mdt.ReadOnly = True
                'Lavender Back Colors
                CustomerID_Txt.BackColor = Color.Lavender : CustCompanyName_Txt.BackColor = Color.Lavender
                CustStreet_Txt.BackColor = Color.Lavender : CustCity_Txt.BackColor = Color.Lavender
                CustZipCode_Txt.BackColor = Color.Lavender : CustCountry_Txt.BackColor = Color.Lavender
                CustPhoneNo_Mdt.BackColor = Color.Lavender : CustFaxNo_Mdt.BackColor = Color.Lavender
                'Clear all inner texts
                CustomerID_Txt.Text = "" : CustCompanyName_Txt.Text = ""
                CustStreet_Txt.Text = "" : CustCity_Txt.Text = ""
                CustZipCode_Txt.Text = "" : CustCountry_Txt.Text = ""
                CustPhoneNo_Mdt.Text = "" : CustFaxNo_Mdt.Text = ""
            Else
                'Populate the Parent ComboBox with existing CUSTGroups
                Populate_CustParent()
                'Rename the customer Group Label
                CustParent_Lbl.Text = "Customer Group"
                CustomerID_Txt.ReadOnly = False
                CustCompanyName_Txt.ReadOnly = False
                CustStreet_Txt.ReadOnly = False : CustCity_Txt.ReadOnly = False
                CustZipCode_Txt.ReadOnly = False : CustCountry_Txt.ReadOnly = False
                CustPhoneNo_Mdt.ReadOnly = False : CustFaxNo_Mdt.ReadOnly = False
                'White Back Colors
                CustomerID_Txt.BackColor = Color.White : CustCompanyName_Txt.BackColor = Color.White
                CustStreet_Txt.BackColor = Color.White : CustCity_Txt.BackColor = Color.White
                CustZipCode_Txt.BackColor = Color.White : CustCountry_Txt.BackColor = Color.White
                CustPhoneNo_Mdt.BackColor = Color.White : CustFaxNo_Mdt.BackColor = Color.White
            End If
        End If
    End Sub
    Private Sub ShowCustID_Cbx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ShowCustID_Cbx.CheckedChanged
        On Error Resume Next
        'Clear all inner texts
        CustClearAll()
        Populate_Cust_TV()
    End Sub
#End Region
End Class
