' Imports customer accounts from an Excel template into the chart of accounts (COA table) under a
' chosen customer group. CustomerUpload first checks the form inputs and the sheet's header, then
' scans the sheet to find the last filled row. It reads the group's COA row and its existing child
' accounts to work out the next free account ID. Each sheet row then becomes one COA row, one
' Customers_Details row and one tree node under the group. The two tables are written through two
' connections, each holding its own transaction, and both commit only after every row is written.
' A duplicate name or any runtime error rolls both back and rebuilds the tree.
Imports Microsoft.Office.Interop

Partial Public Class Control_Frm
    Inherits Form

    Public Sub CustomerUpload()
        ' Any runtime error from here on jumps to Err_, which rolls back whichever transactions
        ' are open. The validation exits below return before any transaction exists.
        On Error GoTo Err_
        Dim CurrentRowCnt As Integer
        Dim EmptyRecord As Integer
        Dim RecordsCount As Integer
        Dim RecordsLeft As Integer
        ' The five UploadLvl counters hold the level columns copied onto every new row. They come
        ' from the parent's row shifted one column to the right, so the child sits one level
        ' deeper.
        Dim UploadLvl1_Cnt As Integer
        Dim UploadLvl2_Cnt As Integer
        Dim UploadLvl3_Cnt As Integer
        Dim UploadLvlA_Cnt As Integer
        Dim UploadLvl0_Cnt As Integer

        ' AccID is the full ID written for the current row. NewAcc is that row's index within the
        ' group and forms its last three digits.
        Dim AccID As Long
        Dim NewAcc As Long

        Dim MaxId As String
        Dim ParentValue As String
        Dim ParentName As String
        Dim Category As String
        Dim Tag As String

        Dim ChildDetails_SQL As String
        Dim HighestID_SQL As String

        Dim Gen_Conn As New ADODB.Connection
        Dim Gen_Rec As New ADODB.Recordset
        Dim Gen_SQL As String

        Dim Cat_Conn As New ADODB.Connection
        Dim Cat_Rec As New ADODB.Recordset
        Dim Cat_SQL As String

        Dim ChildDetails_Conn As New ADODB.Connection
        Dim ChildDetails_Rec As New ADODB.Recordset

        Dim HighestID_Conn As New ADODB.Connection
        Dim HighestID_Rec As New ADODB.Recordset

        Dim NewAcc_Conn As New ADODB.Connection
        Dim NewAcc_Rec As New ADODB.Recordset
        Dim NewAcc_SQL As String

        Dim Cmd As New ADODB.Command

        ' An empty group list means no customer group exists yet to hold the imported accounts.
        If CustImportParent_Cbx.Items.Count = 0 Then
            MsgBox("Please create a Customer Group first, where you want to have these customers rolling under then import the customer accounts.", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        Dim FilePath As String
        If CustUploadPath_Txt.Text <> "" Then
            FilePath = CustUploadPath_Txt.Text
        Else
            CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please press on the Browse button and select the upload file")
            Console.Beep()

            CustImportBrowse_Btm.Focus()

            Exit Sub
        End If

        If CustImportParent_Cbx.Text = "" Then
            CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please select the Customer's Group where the accounts will be rolling under!")
            Console.Beep()
            CustImportParent_Cbx.Focus()
            Exit Sub
        End If

        If Not FileIO.FileSystem.FileExists(FilePath) Then
            CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please enter a valid path for the upload file")
            Console.Beep()
            Exit Sub
        End If

        ' A running Excel instance is reused; a new one is created only when the tracked process
        ' has exited.
        ExcelSubs.CheckExcelProccess()

        If Not ExcelProcess.HasExited Then
            ' Workbooks.Add with a path creates a new workbook based on the file, so the selected
            ' file itself is not opened for editing.
            ExcelWorkbook = ExcelApplication.Workbooks.Add(FilePath)
        Else

            ExcelApplication = New Excel.ApplicationClass
            ExcelWorkbook = ExcelApplication.Workbooks.Add(FilePath)
        End If

        ' Row 1 of the first sheet holds the template's column headers.
        If ExcelWorkbook.Worksheets(1).cells(1, 1).value <> "Account Name" And ExcelWorkbook.Worksheets(1).cells(1, 2).value <> "Description" Then
            MsgBox("Please use the correct customer Import Template. Click on the Open Upload File button to download the file and try again!", MsgBoxStyle.Critical, Me.Text)

            CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please use the correct customer Import Template. Click on the Open Upload File button to download the file and try again!")

            Exit Sub
        End If

        CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "ELLEVIO is validating the upload file")

        CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please wait...")

        ' The scan runs from row 2 and leaves EmptyRecord at the last filled row. Nothing is
        ' written to the database during this pass, so any abort here leaves the data untouched.
        CurrentRowCnt = 2
        While CurrentRowCnt <= 1001
            ' A name with an empty description aborts the whole import, not just that row.
            If ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 1).value <> "" And ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 2).value = "" Then
                CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Some Customers are missing values for Account Description. Account Description is a required field. Please check your entries!")
                CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Import function aborted!")
                Console.Beep()
                Exit Sub
            End If

            ' Reaching row 1000 aborts, so the last filled row may be at most 998. That allows 997
            ' customers per file.
            If CurrentRowCnt > 999 Then
                CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Maximum accounts count that can be rolling under a group is 999 accounts. Please create a new group and split the accounts into multiple groups.")
                CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Import function aborted!" & vbNewLine)
                Console.Beep()
                Exit Sub
            End If

            ' Row 2 must hold the first customer. An empty row 2 is reported instead of importing
            ' nothing.
            If CurrentRowCnt = 2 And ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 1).value = "" Then
                CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Please fill out the template starting from the second row of Customer Details sheet!")
                CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Import function aborted!")
                Console.Beep()
                Exit Sub
            End If

            ' Both branches give the last filled row. For example, if rows 2 to 5 are filled and
            ' row 6 is empty, the scan exits at 6 with EmptyRecord = 5, which means four
            ' customers.
            If CurrentRowCnt = 3 Then
                If ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 1).value = "" Then
                    EmptyRecord = 2
                    Exit While
                End If
            Else
                If ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 1).value = "" Then
                    EmptyRecord = CurrentRowCnt - 1
                    Exit While
                End If

            End If
            CurrentRowCnt += 1
        End While

        CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Data validation completed!")

        ' The group is looked up by its account name. The name passes through ReplaceApost before
        ' it goes into the quoted SQL literal.
        Cat_SQL = "select * from COA where COA.Account ='" & ReplaceApost(CustImportParent_Cbx.Text) & "'"

        Cat_Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
        Cat_Conn.Open()

        Cat_Rec.Open(Cat_SQL, Cat_Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        If Cat_Rec.RecordCount > 0 Then
            Cat_Rec.MoveFirst()

            ParentValue = Cat_Rec.Fields("Acc_ID").Value
            ParentName = Cat_Rec.Fields("ParentName").Value
            Tag = Cat_Rec.Fields("Tag").Value

            ' instr(...)=1 selects accounts whose Acc_ID text starts with the group's ID. Only
            ' rows of type 'Account' count, so these are the accounts already under the group.
            ChildDetails_SQL = "select * from COA where instr(COA.Acc_ID,'" & Cat_Rec.Fields("Acc_ID").Value & "')=1 and COA.Type='Account' Order by COA.Level, COA.Level1, COA.Level2, COA.Level3"
            ChildDetails_Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            ChildDetails_Conn.Open()

            ChildDetails_Rec.Open(ChildDetails_SQL, ChildDetails_Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            ' Field 0 is the highest Index already used under the group; the count in field 1 is
            ' not read.
            HighestID_SQL = "select max(COA.Index), count(COA.Index) from COA where instr(COA.Acc_ID,'" & Cat_Rec.Fields("Acc_ID").Value & "')=1 and COA.Type='Account' "
            HighestID_Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
            HighestID_Conn.Open()

            HighestID_Rec.Open(HighestID_SQL, HighestID_Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            Category = Cat_Rec.Fields("Cat").Value
            ' The new level is the parent's level plus one. Each of the parent's LevelA, Level0
            ' and Level1 values moves one column down for the child.
            UploadLvlA_Cnt = Cat_Rec.Fields("Level").Value + 1
            UploadLvl0_Cnt = Cat_Rec.Fields("LevelA").Value
            UploadLvl1_Cnt = Cat_Rec.Fields("Level0").Value
            UploadLvl2_Cnt = Cat_Rec.Fields("Level1").Value

            ' For a parent at level 2, Level3 numbering continues after the existing children. For
            ' a parent at level 1, the child count goes into Level2 instead. Any other level
            ' leaves both values at zero.
            If Cat_Rec.Fields("Level").Value = 2 Then
                UploadLvl3_Cnt = Cat_Rec.Fields("Level2").Value
                RecordsLeft = ChildDetails_Rec.RecordCount
            ElseIf Cat_Rec.Fields("Level").Value = 1 Then
                UploadLvl3_Cnt = ChildDetails_Rec.RecordCount
                RecordsLeft = 0
            End If

            ' Max over no rows returns Null, so a group's first account gets index 0.
            If HighestID_Rec.Fields(0).Value Is DBNull.Value Then
                NewAcc = 0
            Else
                NewAcc = HighestID_Rec.Fields(0).Value + 1
            End If

            ' The index fills the three lowest decimal digits. For example, parent 12 with highest
            ' index 4 gives NewAcc 5 and AccID 12005. MaxId keeps this first new ID as the tree
            ' key.
            AccID = Cat_Rec.Fields("Acc_ID").Value * 1000 + NewAcc
            MaxId = CStr(AccID)

        End If

        ' The lookup connections are closed before the write connections open.
        HighestID_Rec.Close()
        HighestID_Conn.Close()

        ChildDetails_Rec.Close()
        ChildDetails_Conn.Close()

        Cat_Rec.Close()
        Cat_Conn.Close()

        ' This check keeps the three-digit slot from overflowing for every row: rows 2 to
        ' EmptyRecord take consecutive indexes from NewAcc, so the last row's index is checked. It
        ' runs before any transaction opens, so nothing is written when it fails.
        If NewAcc + EmptyRecord - 2 > 999 Then
            CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Maximum accounts count that can be rolling under a group is 999 accounts. Please create a new group and split the accounts into multiple groups.")
            Console.Beep()
            Exit Sub
        End If

        CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Import function started!")
        CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Processing....." & vbNewLine)

        Gen_Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
        Gen_Conn.Open()

        ' Gen_Conn's transaction covers every COA insert.
        Gen_Conn.BeginTrans()

        NewAcc_Conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=DB_PASSWORD"
        NewAcc_Conn.Open()

        ' NewAcc_Conn holds a separate transaction for the Customers_Details inserts.
        NewAcc_Conn.BeginTrans()

        Cmd.ActiveConnection = NewAcc_Conn

        CurrentRowCnt = 2

        While CurrentRowCnt <= EmptyRecord

            ' The duplicate check runs on Gen_Conn inside its open transaction. Names inserted
            ' earlier in this same run are therefore found too, and a repeated name within the
            ' sheet aborts the import.
            Gen_SQL = "select * from COA where COA.Account ='" & ReplaceApost(ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 1).value) & "'"
            Gen_Rec.Open(Gen_SQL, Gen_Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            If Gen_Rec.RecordCount > 0 AndAlso Gen_Rec.Fields("Type").Value = "Account" Then
                If Gen_Rec.Fields("Type").Value = "Account" Then
                    CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "An Account with the name " & ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 1).value & " already exists. Please choose another name!")

                    CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Import function aborted!")
                    Console.Beep()
                End If
                Gen_Rec.Close()
                ' Both transactions are rolled back, so no row from this run survives a duplicate.
                Gen_Conn.RollbackTrans()
                Gen_Conn.Close()
                NewAcc_Conn.RollbackTrans()
                NewAcc_Conn.Close()
                ' Tree nodes of the rows added before this one are gone with the rollback.
                Populate_CustImport_TV()
                Exit Sub
            End If

            ' Columns 1 and 2 of the sheet feed the COA row. Parent, tag and category are
            ' inherited from the group.
            Gen_Rec.AddNew()

            Gen_Rec.Fields("Acc_ID").Value = AccID

            Gen_Rec.Fields("Account").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 1).value
            Gen_Rec.Fields("Acc_Desc").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 2).value
            Gen_Rec.Fields("Type").Value = "Account"

            Gen_Rec.Fields("Parent").Value = ParentValue
            Gen_Rec.Fields("ParentName").Value = ParentName

            Gen_Rec.Fields("Tag").Value = Tag

            Gen_Rec.Fields("Level").Value = UploadLvlA_Cnt
            Gen_Rec.Fields("LevelA").Value = UploadLvl0_Cnt
            Gen_Rec.Fields("Level0").Value = UploadLvl1_Cnt
            Gen_Rec.Fields("Level1").Value = UploadLvl2_Cnt
            Gen_Rec.Fields("Level2").Value = UploadLvl3_Cnt
            ' RecordsLeft grows by one per row, so consecutive rows get consecutive values in this
            ' column.
            Gen_Rec.Fields("Level3").Value = RecordsLeft
            ' Index equals the last three digits of AccID, and the next run's max(Index) lookup
            ' reads it.
            Gen_Rec.Fields("Index").Value = NewAcc

            Gen_Rec.Fields("Profile").Value = "User"

            Gen_Rec.Fields("Stat_Type").Value = "Balance Sheet"

            Gen_Rec.Fields("Status").Value = "Open"

            Gen_Rec.Fields("Cat").Value = Category

            Gen_Rec.Fields("Date_Opened").Value = Today()

            Gen_Rec.Update()

            NewAcc_SQL = "select * from Customers_Details"

            ' The recordset is reopened on NewAcc_Conn for every row. Acc_ID links the detail row
            ' to the COA row just added, and columns 3 to 10 hold the customer details.
            NewAcc_Rec.Open(NewAcc_SQL, NewAcc_Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            NewAcc_Rec.AddNew()

            NewAcc_Rec.Fields("Acc_ID").Value = AccID
            NewAcc_Rec.Fields("Customer_ID").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 3).value
            NewAcc_Rec.Fields("CustCompanyName").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 4).value
            NewAcc_Rec.Fields("CustStreet").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 5).value
            NewAcc_Rec.Fields("CustCity").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 6).value
            NewAcc_Rec.Fields("CustZipCode").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 7).value
            NewAcc_Rec.Fields("CustCountry").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 8).value
            NewAcc_Rec.Fields("CustPhoneNo").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 9).value
            NewAcc_Rec.Fields("CustFaxNo").Value = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 10).value

            NewAcc_Rec.Update()

            ' AccID, RecordsLeft and NewAcc advance together, so the next row takes the next slot
            ' in each.
            AccID += 1

            RecordsLeft += 1

            NewAcc += 1

            Dim AccountName As String
            ' AccID was advanced above, so this row's own ID is AccID - 1.
            If Show_CustImportID_Cbx.Checked = True Then
                AccountName = CStr(AccID - 1) & " - " & ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 1).value
            Else
                AccountName = ExcelWorkbook.Worksheets(1).cells(CurrentRowCnt, 1).value
            End If

            Dim RecordUploadIndex As Integer
            ' Each new node goes at the end of the group node's children. Nodes are looked up by
            ' the group's Acc_ID as the key.
            RecordUploadIndex = ImportCust_TV.Nodes(ParentValue).Nodes.Count
            ImportCust_TV.Nodes(ParentValue).Nodes.Insert(RecordUploadIndex, MaxId, AccountName)
            ImportCust_TV.Nodes(ParentValue).Nodes(MaxId).EnsureVisible()
            ImportCust_TV.SelectedNode = ImportCust_TV.Nodes(ParentValue).Nodes(MaxId)
            ' Progress is the current row over the last row. For example, row 3 with EmptyRecord =
            ' 5 shows 60%.
            CustRecordsPerc_Lbl.Text = FormatPercent(CurrentRowCnt / EmptyRecord, 0, TriState.True, TriState.True, TriState.True)
            ' The label is kept right-aligned 5 pixels inside the info box's width.
            CustRecordsPerc_Lbl.Left = CustUploadInfo_Txt.Width - CustRecordsPerc_Lbl.Width - 5
            ImportCust_TV.Nodes(0).ExpandAll()
            ImportCust_TV.Nodes(0).EnsureVisible()

            Gen_Rec.Close()
            NewAcc_Rec.Close()

            ' RecordsCount ends as the last processed row. Row numbers start at 2, so the customer
            ' count is one less; rows 2 to 5 give 4.
            RecordsCount = CurrentRowCnt

            CurrentRowCnt += 1
        End While

        Dim CompleteMsg As String
        If RecordsCount = 2 Then
            CompleteMsg = "1 customer imported successfully!"
            MsgBox("1 Customer imposrted successfully!", MsgBoxStyle.OkOnly, "Contro")
        Else
            RecordsCount -= 1
            CompleteMsg = RecordsCount & " customers imported successfully!"
            MsgBox(RecordsCount & " Customers imposrted successfully!", MsgBoxStyle.OkOnly, "Contro")
        End If

        UploadAcc_Btm.Enabled = False
        CustRecordsPerc_Lbl.Text = ""

        ' The success text is logged before either commit runs. A failing commit then jumps to
        ' Err_ and logs the failure above it.
        CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & CompleteMsg)

        ' A commit is attempted only on an open connection.
        If Gen_Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            ' The COA transaction commits first and the Customers_Details transaction second. They
            ' are separate transactions, so each commits on its own.
            Gen_Conn.CommitTrans()
            Gen_Conn.Close()
        End If

        If NewAcc_Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            NewAcc_Conn.CommitTrans()
            NewAcc_Conn.Close()
        End If
        Exit Sub
Err_:
        ' Only connections still open have a pending transaction to roll back.
        If Gen_Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            Gen_Conn.RollbackTrans()
            Gen_Rec.Close()
            Gen_Conn.Close()
        End If

        If NewAcc_Conn.State = ADODB.ObjectStateEnum.adStateOpen Then
            NewAcc_Conn.RollbackTrans()
            NewAcc_Conn.Close()
        End If

        CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & Err.Description)
        CustUploadInfo_Txt.Text = CustUploadInfo_Txt.Text.Insert(0, vbNewLine & "Customer Import Failed. Please try again!")

        ' The tree is rebuilt from the database so that nodes added for rolled-back rows
        ' disappear.
        Populate_CustImport_TV()

        Console.Beep()

        ' The generic error box appears only when DBConnected is True after DBCheckCommunicated
        ' runs. Otherwise the handler ends after the logged messages.
        DBCheckCommunicated()

        If DBConnected = True Then
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If
    End Sub
End Class
