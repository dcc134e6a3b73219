' Shared settings and helpers for a desktop accounting program that keeps its data in one
' password-protected Jet database file. Paths and flags sit in public shared fields that other
' code reads. CopySysFiles sets up a per-machine data folder and seeds it from the program folder.
' DBCheck then reads the connection file in that folder to find the database, and
' DBCheckCommunicated sends the user to setup when either step fails. CalculateBalance, GetAccount
' and GetAcc_ID each open their own ADODB connection to FolderPath + DBFileName, so FolderPath
' must be set by DBCheck before any of them runs.
Imports Microsoft.Office.Interop
Imports ADODB

Public Class GlobalSubs
    ''' <summary>
    ''' ConnStrFound and DBConnected are set only by DBCheck: the first says whether the connection
    ''' file gave a folder, the second whether the database file exists under it.
    ''' </summary>
    Public Shared ConnStrFound As Boolean
    Public Shared DBConnected As Boolean
    Public Shared Username As String
    Public Shared PFFolderPath As String
    ''' <summary>
    ''' Each file name starts with a backslash so it can be appended straight to a folder path with
    ''' no separator of its own.
    ''' </summary>
    Public Shared DBFileName As String = "\ELLEVIO.mdb"
    Public Shared ConnStringFileName As String = "\ConnString.txt"
    Public Shared ImportCustAccountsFileName As String = "\ImportCustomersAccounts.xls"
    Public Shared ImportOpeningBalancesFileName As String = "\ImportOpeningBalances.xls"
    Public Shared SITemplateFileName As String = "\Sales Invoice Template.xls"
    Public Shared SOTemplateFileName As String = "\Sales Order Template.xls"
    ''' <summary>
    ''' Reads the GuidAttribute on the running assembly and wraps its standard text form in
    ''' parentheses. The assembly must carry that attribute, because element 0 of the attribute
    ''' array is read when the class is first used.
    ''' </summary>
    Public Shared ELLEVIOGuid As String = "(" + New Guid(CType(Reflection.Assembly.GetExecutingAssembly.GetCustomAttributes(GetType(System.Runtime.InteropServices.GuidAttribute), False)(0), System.Runtime.InteropServices.GuidAttribute).Value).ToString() + ")"
    ''' <summary>
    ''' A per-machine folder under common application data, named by that bracketed GUID.
    ''' CopySysFiles replaces it with the program folder when the major OS version is below 6.
    ''' </summary>
    Public Shared LocalFolderPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\" + ELLEVIOGuid
    ''' <summary>
    ''' Both paths are filled by DBCheck: SubFolderPath is the first line of the connection file,
    ''' and FolderPath is that line with "/ETARDB" added.
    ''' </summary>
    Public Shared FolderPath As String
    Public Shared SubFolderPath As String
    Public Shared DBPass As String = "<DB_PASSWORD>"
    Public Shared URL As String = "http://www.product-vendor.example"
    Public Shared CloseForVerUpdate As Boolean = False
    ''' <summary>
    ''' With On Error Resume Next, a missing or empty connection file makes the indexed read fail
    ''' and leaves ConnStringPath as Nothing. Visual Basic compares Nothing as equal to "", so that
    ''' case takes the Else branch and clears both flags.
    ''' </summary>
    Public Shared Sub DBCheck()
        On Error Resume Next
        Dim ConnStringPath As String
        ConnStringPath = IO.File.ReadAllLines(LocalFolderPath + ConnStringFileName)(0)
        If ConnStringPath <> "" Then
            ConnStrFound = True
            SubFolderPath = ConnStringPath
            ' For example, a first line of D:\Data gives FolderPath "D:\Data/ETARDB", and the
            ' database is looked for at that folder plus DBFileName.
            FolderPath = SubFolderPath + "/ETARDB"
            If My.Computer.FileSystem.FileExists(FolderPath + DBFileName) Then
                DBConnected = True
            Else
                DBConnected = False
            End If
        Else
            ConnStrFound = False
            DBConnected = False
        End If
    End Sub
    ''' <summary>
    ''' Runs DBCheck and, when the file names no folder or the database file is not found there,
    ''' shows the matching message. Both failure branches then take the same form steps and differ
    ''' only in their text.
    ''' </summary>
    Public Shared Sub DBCheckCommunicated()
        On Error Resume Next
        DBCheck()
        If ConnStrFound = False Then
            MsgBox("Please complete ELLEVIO Database configuration!", , "Initial Setup")
            ' Close disposes the default form instance, so the next reference builds a fresh form,
            ' which is attached to Main_Frm as an MDI child before it is shown.
            Control_Frm.Close()
            Control_Frm.MdiParent = Main_Frm
            Control_Frm.Show()
            Control_Frm.Focus()
            ' The two buttons are clicked in this order to bring the form to its database
            ' configuration the same way a user would.
            Control_Frm.InitialSetup_Btm.PerformClick()
            Control_Frm.DBConfig_Btm.PerformClick()
        Else
            If DBConnected = False Then
                MsgBox("A problem related to Database access has occured! Please check your network sharing and connection settings!", , "Initial Setup")
                Control_Frm.Close()
                Control_Frm.MdiParent = Main_Frm
                Control_Frm.Show()
                Control_Frm.Focus()
                Control_Frm.InitialSetup_Btm.PerformClick()
                Control_Frm.DBConfig_Btm.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes the program folder from Application.StartupPath. On OS major version 6 or later it
    ''' makes sure the local folder exists and copies each of the five files only when it is not
    ''' already there, so copies already in the local folder are never overwritten. On a fresh
    ''' machine this must run before DBCheck, which reads the connection file from LocalFolderPath.
    ''' Failed copies are passed over by On Error Resume Next.
    ''' </summary>
    Public Shared Sub CopySysFiles()
        On Error Resume Next
        PFFolderPath = Application.StartupPath
        If Environment.OSVersion.Version.Major >= 6 Then
            If My.Computer.FileSystem.DirectoryExists(LocalFolderPath) = False Then
                IO.Directory.CreateDirectory(LocalFolderPath)
            End If
            If My.Computer.FileSystem.FileExists(LocalFolderPath + ConnStringFileName) = False Then
                My.Computer.FileSystem.CopyFile(PFFolderPath + ConnStringFileName, LocalFolderPath + ConnStringFileName)
            End If
            If My.Computer.FileSystem.FileExists(LocalFolderPath + ImportCustAccountsFileName) = False Then
                My.Computer.FileSystem.CopyFile(PFFolderPath + ImportCustAccountsFileName, LocalFolderPath + ImportCustAccountsFileName)
            End If
            If My.Computer.FileSystem.FileExists(LocalFolderPath + ImportOpeningBalancesFileName) = False Then
                My.Computer.FileSystem.CopyFile(PFFolderPath + ImportOpeningBalancesFileName, LocalFolderPath + ImportOpeningBalancesFileName)
            End If
            If My.Computer.FileSystem.FileExists(LocalFolderPath + SOTemplateFileName) = False Then
                My.Computer.FileSystem.CopyFile(PFFolderPath + SOTemplateFileName, LocalFolderPath + SOTemplateFileName)
            End If
            If My.Computer.FileSystem.FileExists(LocalFolderPath + SITemplateFileName) = False Then
                My.Computer.FileSystem.CopyFile(PFFolderPath + SITemplateFileName, LocalFolderPath + SITemplateFileName)
            End If
        Else
            ' On older systems the files are used in place in the program folder, and nothing is
            ' copied.
            LocalFolderPath = PFFolderPath
        End If
    End Sub
    ''' <summary>
    ''' Doubles every single quote so text can sit inside a single-quoted SQL literal: O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Public Shared Function ReplaceApost(ByVal TextIn As String) As String
        On Error Resume Next
        ReplaceApost = Replace(TextIn, "'", "''")
    End Function
    Public Shared Function GetTypeFromProgID(ByVal ProdgId As String) As System.Type
        Return Nothing
    End Function
    ''' <summary>
    ''' Writes running balances for one account and fiscal year. Pass n, from 0 to 12, sums OB and
    ''' Period1 through PeriodN of the Movements row and stores the sum in the matching Balances
    ''' column. For example, OB 100, Period1 20 and Period2 -5 give Balances OB 100, Period1 120 and
    ''' Period2 115. On Error GoTo 0 lets any error reach the caller, unlike the other helpers here.
    ''' </summary>
    Public Shared Sub CalculateBalance(ByVal FiscalYear As String, ByVal Acc_ID As String)
        On Error GoTo 0

        'Balances
        Dim ScnDBConn As New Connection
        Dim BalDBConn As New Connection
        Dim BusRuleConn As New Connection
        Dim lmo As New Recordset
        Dim ScnDBTable1 As New Recordset
        Dim ScnDBTable2 As New Recordset
        Dim OBFieldCount As Integer = 0
        Dim OBSearchField As String
        Dim BalRecQ As String 'Query to search Balance Record
        Dim AccOBQ As String 'Query to search DB for Account opening balance
        Dim NextYearQ As String
        Dim ColName As String
        Dim AccOB As Decimal

        'Loop through recordset until 12 (1 -- not applying at the moment)
        While OBFieldCount <= 12
            AccOB = 0 'Reset Account balance
            If OBFieldCount = 0 Then
                AccOBQ = "select Movements.OB from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "OB"
            ElseIf OBFieldCount = 1 Then
                AccOBQ = "select Movements.OB , Movements.period1 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period1"
            ElseIf OBFieldCount = 2 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period2"
            ElseIf OBFieldCount = 3 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period3"
            ElseIf OBFieldCount = 4 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 , Movements.period4 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period4"
            ElseIf OBFieldCount = 5 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 , Movements.period4 , Movements.period5 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period5"
            ElseIf OBFieldCount = 6 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 , Movements.period4 , Movements.period5 , Movements.period6 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period6"
            ElseIf OBFieldCount = 7 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 , Movements.period4 , Movements.period5 , Movements.period6 , Movements.period7 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period7"
            ElseIf OBFieldCount = 8 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 , Movements.period4 , Movements.period5 , Movements.period6 , Movements.period7 , Movements.period8 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period8"
            ElseIf OBFieldCount = 9 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 , Movements.period4 , Movements.period5 , Movements.period6 , Movements.period7 , Movements.period8 , Movements.period9 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period9"
            ElseIf OBFieldCount = 10 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 , Movements.period4 , Movements.period5 , Movements.period6 , Movements.period7 , Movements.period8 , Movements.period9 , Movements.period10 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period10"
            ElseIf OBFieldCount = 11 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 , Movements.period4 , Movements.period5 , Movements.period6 , Movements.period7 , Movements.period8 , Movements.period9 , Movements.period10 , Movements.period11 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period11"
            ElseIf OBFieldCount = 12 Then
                AccOBQ = "select Movements.OB , Movements.period1 , Movements.period2 , Movements.period3 , Movements.period4 , Movements.period5 , Movements.period6 , Movements.period7 , Movements.period8 , Movements.period9 , Movements.period10 , Movements.period11 , Movements.period12 from Movements where Movements.Acc_ID='" + ReplaceApost(Acc_ID) + "' and Movements.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
                OBSearchField = "Period12"
            End If

            'Open Scenario DB
            ScnDBConn.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;" & ("Data Source=" & (FolderPath + DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")))
            ScnDBConn.Open()
            ScnDBTable1.Open(AccOBQ, ScnDBConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            'Do Another Loop in case of multiple records???
            If ScnDBTable1.RecordCount > 0 Then
                Dim counter As Integer = 0
                ' Counter runs from 0 to OBFieldCount inclusive, which is OBFieldCount + 1 fields,
                ' exactly those selected. Null fields are skipped and so count as zero.
                Do Until counter > OBFieldCount
                    If Not ScnDBTable1.Fields(counter).Value Is System.DBNull.Value Then
                        AccOB += ScnDBTable1.Fields(counter).Value
                    End If
                    counter = counter + 1
                Loop
            End If
            ScnDBTable1.Close()
            ScnDBConn.Close()

            'Opening Balances DB
            BalRecQ = "select * from Balances where Balances.Acc_ID = '" + ReplaceApost(Acc_ID) + "' and Balances.FiscalYear='" + ReplaceApost(FiscalYear) + "'"
            BalDBConn.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;" & ("Data Source=" & (FolderPath + DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")))
            BalDBConn.Open()
            ScnDBTable2.Open(BalRecQ, BalDBConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' Pass 0 inserts the Balances row with its keys when none exists. Passes 1 to 12 then
            ' find that row and update only their own column.
            If ScnDBTable2.RecordCount > 0 Then
                ScnDBTable2.Fields(OBSearchField).Value = AccOB
            Else
                ScnDBTable2.AddNew()
                ScnDBTable2.Fields("Acc_ID").Value = Acc_ID
                ScnDBTable2.Fields("FiscalYear").Value = FiscalYear
                ScnDBTable2.Fields(OBSearchField).Value = AccOB
            End If
            ScnDBTable2.Update()
            ScnDBTable2.Close()
            BalDBConn.Close()

            OBFieldCount = OBFieldCount + 1
        End While

        'Open Business Rules DB to check next period
        BusRuleConn.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;" & ("Data Source=" & (FolderPath + DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")))
        ' FiscalYear must be numeric text, since CDbl raises an error otherwise, and that error
        ' comes after all 13 balance columns are written. A FiscalYear of N looks up the
        ' FiscalYears row whose FY is the text of N + 1.
        NextYearQ = "select * from FiscalYears where FiscalYears.FY='" + CStr(CDbl(FiscalYear) + 1) + "'"
        BusRuleConn.Open()
        lmo.Open(NextYearQ, BusRuleConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If lmo.RecordCount > 0 Then
            ' AndAlso keeps a null OB_CF from being compared with "Y". Only a following year
            ' marked for carry-forward is flagged for a refresh of its opening balances.
            If Not IsDBNull(lmo.Fields("OB_CF").Value) AndAlso lmo.Fields("OB_CF").Value = "Y" Then
                lmo.Fields("OB_Refresh").Value = "Y"
                lmo.Update()
            End If
        End If
        lmo.Close()
        BusRuleConn.Close()
    End Sub
    ''' <summary>
    ''' Maps an index from 0 to 12 to the same column names CalculateBalance uses. Any other value
    ''' matches no Case and leaves the result Nothing. MonthIndex is untyped, so Select Case
    ''' compares it with each integer.
    ''' </summary>
    Public Shared Function PeriodCol(ByVal MonthIndex) As String
        On Error Resume Next
        Select Case MonthIndex
            Case 0
                PeriodCol = "OB"
            Case 1
                PeriodCol = "Period1"
            Case 2
                PeriodCol = "Period2"
            Case 3
                PeriodCol = "Period3"
            Case 4
                PeriodCol = "Period4"
            Case 5
                PeriodCol = "Period5"
            Case 6
                PeriodCol = "Period6"
            Case 7
                PeriodCol = "Period7"
            Case 8
                PeriodCol = "Period8"
            Case 9
                PeriodCol = "Period9"
            Case 10
                PeriodCol = "Period10"
            Case 11
                PeriodCol = "Period11"
            Case 12
                PeriodCol = "Period12"
        End Select
    End Function
    Public Shared Sub GetUserName()
        On Error Resume Next
        If TypeOf My.User.CurrentPrincipal Is System.Security.Principal.WindowsPrincipal Then
            ' The application is using Windows authentication. 
            ' The name format is DOMAIN\USERNAME. 
            Dim parts() As String = Split(My.User.Name, "\")
            Username = parts(1)
        Else
            ' The application is using custom authentication. 
            Username = My.User.Name
        End If
    End Sub
    ''' <summary>
    ''' Returns the Account field of the first COA row whose Acc_ID matches. With no match, or on
    ''' any error, the function returns its default, Nothing.
    ''' </summary>
    Public Shared Function GetAccount(ByVal Acc_ID As String) As String
        On Error Resume Next
        Dim BusRuleConn As New Connection
        Dim lmo As New Recordset
        Dim BusRuleQuery As String
        BusRuleQuery = "select * from COA where COA.Acc_ID ='" + ReplaceApost(Acc_ID) + "'"
        BusRuleConn.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;" & ("Data Source=" & (FolderPath + DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")))
        BusRuleConn.Open()
        lmo.Open(BusRuleQuery, BusRuleConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If lmo.RecordCount > 0 Then
            lmo.MoveFirst()
            GetAccount = lmo.Fields("Account").Value
            lmo.Close()
        End If
        BusRuleConn.Close()
    End Function
    ''' <summary>
    ''' Does the reverse of GetAccount, from account name to Acc_ID, with the same first-row and
    ''' Nothing-on-no-match behaviour.
    ''' </summary>
    Public Shared Function GetAcc_ID(ByVal Account As String) As String
        On Error Resume Next
        Dim BusRuleConn As New Connection
        Dim lmo As New Recordset
        Dim BusRuleQuery As String
        ' The Type = 'Account' test limits the lookup to COA rows of that type, so a row of
        ' another type with the same name is never returned.
        BusRuleQuery = "select * from COA where COA.Account ='" + ReplaceApost(Account) + "' and COA.Type='Account'"
        BusRuleConn.ConnectionString = ("Provider=Microsoft.Jet.OLEDB.4.0;" & ("Data Source=" & (FolderPath + DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>")))
        BusRuleConn.Open()
        lmo.Open(BusRuleQuery, BusRuleConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If lmo.RecordCount > 0 Then
            lmo.MoveFirst()
            GetAcc_ID = lmo.Fields("Acc_ID").Value
            lmo.Close()
        End If
        BusRuleConn.Close()
    End Function
    ''' <summary>
    ''' Shows an error that a data routine met, naming the module and routine where it happened.
    ''' </summary>
    Public Shared Sub CReportError(ByVal ErrObj As ErrObject, ByVal ModuleName As String, ByVal ProcName As String)
        ' The box title joins the module and routine names with " - ", and the error's own
        ' description is the message.
        MsgBox(ErrObj.Description, MsgBoxStyle.Critical, ModuleName & " - " & ProcName)
    End Sub
    ''' <summary>
    ''' Ends the entry in a grid and turns off its new row. Under Mono the edit is cancelled first,
    ''' while the new row is still there: a current cell on the new row counts as an entry begun
    ''' there, which AllowUserToAddRows = False would leave open (the grid then never shows a new
    ''' row again); and a cell left in edit mode whose text does not convert back to its value
    ''' (currency text, or the empty text of a row added by code) keeps the grid from moving its
    ''' current cell, so a later Rows.Clear leaves it on a removed row and the next one fails.
    ''' </summary>
    Public Shared Sub NoNewRow(ByVal Grid As DataGridView)
        Grid.CancelEdit()
        Grid.AllowUserToAddRows = False
    End Sub
    ''' <summary>
    ''' Makes the line begun on the grid's new row a line of its own, with a new row under it, as
    ''' .NET does once the user starts on it. Mono keeps it the new row until its edit has ended,
    ''' after CellEndEdit, and reads every cell of the new row as Nothing until then, so an account
    ''' picked or typed there was lost. The steps Mono's grid takes when that edit ends are taken
    ''' here, through its own private members; .NET has no such members, and nothing is done.
    ''' </summary>
    Public Shared Sub BeginNewRow(ByVal Grid As DataGridView)
        Const Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim EditingRow = GetType(DataGridView).GetField("editing_row", Flags)
        ' The field lookup returns Nothing only where the grid lacks Mono's private member. Where
        ' the member exists, Grid.CurrentRow must not be Nothing, since its IsNewRow is read. The
        ' editing row and its flag are cleared before PrepareEditingRow is invoked, following the
        ' order Mono's grid uses when an edit ends.
        If EditingRow Is Nothing OrElse Not Grid.CurrentRow.IsNewRow Then Exit Sub
        EditingRow.SetValue(Grid, Nothing)
        GetType(DataGridView).GetField("new_row_editing", Flags).SetValue(Grid, False)
        GetType(DataGridView).GetMethod("PrepareEditingRow", Flags).Invoke(Grid, New Object() {True, False})
    End Sub
End Class
