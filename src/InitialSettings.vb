' Loads the application's start-up settings from the Jet database through ADODB into shared fields
' that any other code can read. GetInitialSettings runs three queries in a fixed order on one
' reused connection and recordset: the InitialSettings row, then the FiscalYears rows, then the
' TimePeriod rows. Each recordset and connection is closed before being reopened. The month and
' quarter lookups it builds are keyed so that calendar month numbers, fiscal positions and month
' names can be converted into each other.
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic
Imports ADODB


Public Class InitialSettings
    ''' <summary>
    ''' Flags copied from the first InitialSettings row; they keep their previous value if that row
    ''' is missing or a field cannot be read.
    ''' </summary>
    Public Shared CompanyInfoSet As Boolean
    Public Shared FYSet As Boolean
    Public Shared OBSet As Boolean
    Public Shared CompanySet As Boolean
    ''' <summary>
    ''' Kept as strings exactly as stored, and left unchanged when the column is null.
    ''' </summary>
    Public Shared OBMth As String
    Public Shared OBYear As String
    Public Shared COASet As Boolean
    Public Shared CompanyName As String
    Public Shared CompanyStreet As String
    Public Shared CompanyCity As String
    Public Shared CompanyZipCode As String
    Public Shared CompanyCountry As String
    Public Shared CompanyPhoneNo As String
    Public Shared CompanyFaxNo As String
    Public Shared CompanyWebsite As String
    Public Shared CompanyEmail As String
    Public Shared TaxRate As Decimal
    Public Shared CurrentFY As String
    'Format https://www.simple-talk.com/dotnet/.net-framework/an-explanation-of-the-.net-version-numbering--rebuild--and-revision/  
    Public Shared ELLEVIO_Version As String = [Assembly].GetExecutingAssembly().GetName().Version.ToString()
    Public Shared CurrentMth As String
    Public Shared CurrentQuarter As String
    Public Shared FirstMonth As Integer
    Public Shared LastMonth As Integer
    Public Shared FirstDayinCurrFY As Date
    Public Shared LastDayinCurrFY As Date
    Public Shared OBFirstDay As Date
    ''' <summary>
    ''' Fiscal year labels in the order the FiscalYears recordset returns them.
    ''' </summary>
    Public Shared FYs As New List(Of String)

    ''' <summary>
    ''' Two-way maps between a month's fiscal position (Index), its calendar number (MthNo) and its
    ''' name (Mth), all filled from TimePeriod.
    ''' </summary>
    Public Shared FYMthsNo As New Dictionary(Of Integer, Integer)
    Public Shared FYMthsNoToIndex As New Dictionary(Of Integer, Integer)
    Public Shared FYMthNameToNo As New Dictionary(Of String, Integer)
    Public Shared FYMthNameToMthNo As New Dictionary(Of String, Integer)
    Public Shared FYMthsName As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' FYQ is keyed by calendar month number, while the quarter and half dictionaries are keyed by
    ''' fiscal Index and hold month names.
    ''' </summary>
    Public Shared FYQ As New Dictionary(Of Integer, String)
    Public Shared FYQ1 As New Dictionary(Of Integer, String)
    Public Shared FYQ2 As New Dictionary(Of Integer, String)
    Public Shared FYQ3 As New Dictionary(Of Integer, String)
    Public Shared FYQ4 As New Dictionary(Of Integer, String)
    Public Shared FYH1 As New Dictionary(Of Integer, String)
    Public Shared FYH2 As New Dictionary(Of Integer, String)

    Public Shared Sub GetInitialSettings()
        ' Any failing statement is skipped and execution continues, so a missing table, field or
        ' duplicate key leaves the affected shared values as they were instead of stopping
        ' start-up.
        On Error Resume Next

        Dim FYConn As ADODB.Connection = New ADODB.Connection
        Dim FYrs As ADODB.Recordset = New ADODB.Recordset

        ' CurrentMth depends only on the system clock and is set even if the database cannot be
        ' opened.
        Select Case Today.Month
            Case 1
                CurrentMth = "Jan"
            Case 2
                CurrentMth = "Feb"
            Case 3
                CurrentMth = "Mar"
            Case 4
                CurrentMth = "Apr"
            Case 5
                CurrentMth = "May"
            Case 6
                CurrentMth = "Jun"
            Case 7
                CurrentMth = "Jul"
            Case 8
                CurrentMth = "Aug"
            Case 9
                CurrentMth = "Sep"
            Case 10
                CurrentMth = "Oct"
            Case 11
                CurrentMth = "Nov"
            Case 12
                CurrentMth = "Dec"
        End Select


        Dim strSQLFY As String
        strSQLFY = "select * from InitialSettings"
        ' The folder and file name are joined with no separator, so FolderPath must already end
        ' with one.
        FYConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

        FYConn.Open()
        ' A static cursor is used so that RecordCount returns the real row count; the branches and
        ' loops below depend on it.
        FYrs.Open(strSQLFY, FYConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' Only the first row is read; any further rows are ignored.
        If FYrs.RecordCount > 0 Then
            FYrs.MoveFirst()
            ' These three fields are assigned without a null check, so a null raises an error that
            ' is skipped, and the flag keeps its earlier value.
            FYSet = FYrs.Fields("FYSet").Value
            OBSet = FYrs.Fields("OBSet").Value
            CompanySet = FYrs.Fields("CompanySet").Value
            ' Unlike the company fields below, null opening-balance fields are not reset and keep
            ' any earlier value.
            If Not FYrs.Fields("OBMth").Value Is System.DBNull.Value Then
                OBMth = FYrs.Fields("OBMth").Value
            End If
            If Not FYrs.Fields("OBYear").Value Is System.DBNull.Value Then
                OBYear = FYrs.Fields("OBYear").Value
            End If
            If Not FYrs.Fields("OBFirstDay").Value Is System.DBNull.Value Then
                OBFirstDay = FYrs.Fields("OBFirstDay").Value
            End If

            ' Null company text fields become empty strings, so callers can concatenate them
            ' without their own null checks.
            If (Not IsDBNull((FYrs.Fields("CompanyName").Value))) Then
                CompanyName = FYrs.Fields("CompanyName").Value 'Skip data if NULL
            Else
                CompanyName = ""
            End If
            If (Not IsDBNull((FYrs.Fields("CompanyPhoneNo").Value))) Then
                CompanyPhoneNo = FYrs.Fields("CompanyPhoneNo").Value 'Skip data if NULL
            Else
                CompanyPhoneNo = ""
            End If
            If (Not IsDBNull((FYrs.Fields("CompanyFaxNo").Value))) Then
                CompanyFaxNo = FYrs.Fields("CompanyFaxNo").Value 'Skip data if NULL
            Else
                CompanyFaxNo = ""
            End If
            If (Not IsDBNull((FYrs.Fields("CompanyEmail").Value))) Then
                CompanyEmail = FYrs.Fields("CompanyEmail").Value 'Skip data if NULL
            Else
                CompanyEmail = ""
            End If
            If (Not IsDBNull((FYrs.Fields("CompanyWebsite").Value))) Then
                CompanyWebsite = FYrs.Fields("CompanyWebsite").Value 'Skip data if NULL
            Else
                CompanyWebsite = ""
            End If
            If (Not IsDBNull((FYrs.Fields("CompanyStreet").Value))) Then
                CompanyStreet = FYrs.Fields("CompanyStreet").Value 'Skip data if NULL
            Else
                CompanyStreet = ""
            End If
            If (Not IsDBNull((FYrs.Fields("CompanyCity").Value))) Then
                CompanyCity = FYrs.Fields("CompanyCity").Value 'Skip data if NULL
            Else
                CompanyCity = ""
            End If
            If (Not IsDBNull((FYrs.Fields("CompanyZipCode").Value))) Then
                CompanyZipCode = FYrs.Fields("CompanyZipCode").Value 'Skip data if NULL
            Else
                CompanyZipCode = ""
            End If
            If (Not IsDBNull((FYrs.Fields("CompanyCountry").Value))) Then
                CompanyCountry = FYrs.Fields("CompanyCountry").Value 'Skip data if NULL
            Else
                CompanyCountry = ""
            End If
            If (Not IsDBNull((FYrs.Fields("TaxRate").Value))) Then
                TaxRate = FYrs.Fields("TaxRate").Value 'Skip data if NULL
            Else
                ' A null tax rate becomes zero.
                TaxRate = 0.0
            End If
        End If
        ' Both objects are reused for the next query, so they must be closed before being opened
        ' again.
        FYrs.Close()
        FYConn.Close()

        ''''GET NO OF FYs STORED IN FiscalYears TABLE INTO FYs LIST
        FYs.Clear()
        strSQLFY = "select * from FiscalYears"
        FYConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"

        FYConn.Open()
        FYrs.Open(strSQLFY, FYConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If FYrs.RecordCount > 0 Then
            FYrs.MoveFirst()
            ' With a single fiscal year, that year becomes current whatever today's date is.
            If FYrs.RecordCount = 1 Then
                CurrentFY = FYrs.Fields("FY").Value 'Only --  FY
                FirstDayinCurrFY = FYrs.Fields("FirstDayinFY").Value
                LastDayinCurrFY = FYrs.Fields("LastDayinFY").Value
                FYs.Add(FYrs.Fields("FY").Value)
            Else
                ' Every row is added to FYs. A row becomes current when today falls within its
                ' first and last day, both ends included. If two rows both contain today, the
                ' later one wins. If none does, CurrentFY and its bounds keep their previous
                ' values.
                For i As Integer = 0 To FYrs.RecordCount - 1
                    FYs.Add(FYrs.Fields("FY").Value)
                    ''''CHECK FOR CURRENT FY AND SET FIRST/LAST DAY OF CURRENT FY AS THOSE VALUES RECORDED AGAINST
                    If Today.Date <= FYrs.Fields("LastDayinFY").Value And Today.Date >= FYrs.Fields("FirstDayinFY").Value Then
                        CurrentFY = FYrs.Fields("FY").Value
                        FirstDayinCurrFY = FYrs.Fields("FirstDayinFY").Value
                        LastDayinCurrFY = FYrs.Fields("LastDayinFY").Value
                    End If
                    FYrs.MoveNext()
                Next

            End If

        End If
        FYrs.Close()
        FYConn.Close()

        ''''GET TIMEPERIOD DATA - NO. OF MONTHS, QUARTERS ETC. INTO DICTIONARIES
        FYMthsNo.Clear()
        FYMthsNoToIndex.Clear()
        FYMthsName.Clear()
        FYMthNameToNo.Clear()
        FYMthNameToMthNo.Clear()
        FYQ.Clear()
        FYQ1.Clear()
        FYQ2.Clear()
        FYQ3.Clear()
        FYQ4.Clear()
        FYH1.Clear()
        FYH2.Clear()

        ' Rows whose Mth is empty are excluded, so every month-name key below is a real name.
        strSQLFY = "select * from TimePeriod where TimePeriod.Mth <>''"
        FYConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        FYConn.Open()
        FYrs.Open(strSQLFY, FYConn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If FYrs.RecordCount > 0 Then
            FYrs.MoveFirst()
            For i As Integer = 0 To FYrs.RecordCount - 1
                ' For example, a row with Index 1, MthNo 4 and Mth "Apr" gives FYMthsNo(1)=4,
                ' FYMthsNoToIndex(4)=1, FYMthsName(1)="Apr", FYMthNameToNo("Apr")=1 and
                ' FYMthNameToMthNo("Apr")=4.
                FYMthsNo.Add(FYrs.Fields("Index").Value, FYrs.Fields("MthNo").Value)
                FYMthsNoToIndex.Add(FYrs.Fields("MthNo").Value, FYrs.Fields("Index").Value)
                FYMthsName.Add(FYrs.Fields("Index").Value, FYrs.Fields("Mth").Value)
                FYMthNameToNo.Add(FYrs.Fields("Mth").Value, FYrs.Fields("Index").Value)
                FYMthNameToMthNo.Add(FYrs.Fields("Mth").Value, FYrs.Fields("MthNo").Value)
                ' Keyed by calendar month number so that the lookup after the loop can use
                ' Today.Month directly.
                FYQ.Add(FYrs.Fields("MthNo").Value, FYrs.Fields("Quarter").Value)
                ' Quarter values other than Q1 to Q4 appear only in FYQ, not in any per-quarter
                ' dictionary.
                If FYrs.Fields("Quarter").Value = "Q1" Then
                    FYQ1.Add(FYrs.Fields("Index").Value, FYrs.Fields("Mth").Value)
                ElseIf FYrs.Fields("Quarter").Value = "Q2" Then
                    FYQ2.Add(FYrs.Fields("Index").Value, FYrs.Fields("Mth").Value)
                ElseIf FYrs.Fields("Quarter").Value = "Q3" Then
                    FYQ3.Add(FYrs.Fields("Index").Value, FYrs.Fields("Mth").Value)
                ElseIf FYrs.Fields("Quarter").Value = "Q4" Then
                    FYQ4.Add(FYrs.Fields("Index").Value, FYrs.Fields("Mth").Value)
                End If
                ' Rows whose H1_H2 value is neither H1 nor H2 are left out of both half-year
                ' dictionaries.
                If FYrs.Fields("H1_H2").Value = "H1" Then
                    FYH1.Add(FYrs.Fields("Index").Value, FYrs.Fields("Mth").Value)
                ElseIf FYrs.Fields("H1_H2").Value = "H2" Then
                    FYH2.Add(FYrs.Fields("Index").Value, FYrs.Fields("Mth").Value)
                End If
                FYrs.MoveNext()
            Next
            ' If today's month has no TimePeriod row, the lookup fails and is skipped, and
            ' CurrentQuarter keeps its previous value.
            CurrentQuarter = FYQ(Today.Month)
        End If

        ' Closed so that a later call can open the same connection string again.
        FYrs.Close()
        FYConn.Close()
    End Sub

    
End Class
