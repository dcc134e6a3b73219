Imports System.Data.SqlClient
Imports ADODB
Public Class ADOSubs
    Public Shared ELLEVIOConnection As ADODB.Connection
    ''' <summary>
    ''' Read once, when the class is first used; a changed setting is seen only after a restart.
    ''' </summary>
    Public Shared ELLEVIOConnectionString As String = My.Settings.ELLEVIOConnectionString
    Public Shared ELLEVIORecordset As ADODB.Recordset
    ''' <summary>
    ''' This routine executes the query  statement and returns a single recordset
    ''' </summary>
    ''' <param name="SQL"></param>
    ''' <remarks></remarks>
    Public Shared Function OpenRecordset(ByVal SQL As String) As ADODB.Recordset

        Dim SQLErr As String
        If SQL = "" Then
            SQL = ""
        End If
        ELLEVIORecordset = New ADODB.Recordset
        Return ELLEVIORecordset
HOpenRecordset:
        Exit Function

ErrorHandler:
        Call CReportError(Err, "ADO_Module", "OpenRecordset")
        Resume HOpenRecordset

    End Function
    ''' <summary>
    ''' This routine executes the query  statement and returns a single recordset
    ''' </summary>
    ''' <param name="ELLEVIODatabaseConnection"></param>
    ''' <param name="SQL"></param>
    ''' <remarks></remarks>
    Public Shared Function AdoOpenRecordset(ByRef ELLEVIODatabaseConnection As ADODB.Connection, ByVal SQL As String) As ADODB.Recordset
        Dim ELLEVIOAdoOpenRecordset As ADODB.Recordset
        Dim SQLErr As String
        ELLEVIOAdoOpenRecordset = New ADODB.Recordset
        ' With a client-side cursor ADO gives a static cursor whatever type is asked for, so the
        ' whole result is fetched and the record count is known.
        ELLEVIOAdoOpenRecordset.CursorLocation = CursorLocationEnum.adUseClient
        ' With the optimistic lock type, rows are locked only while an update is written.
        ELLEVIOAdoOpenRecordset.Open(SQL, ELLEVIODatabaseConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        If Not SQLErr = "" Then GoTo ErrorHandler
        Return ELLEVIOAdoOpenRecordset

HOpenRecordset:
        Exit Function

ErrorHandler:
        Call CReportError(Err, "ADO_Module", "AdoOpenRecordset")
        Resume HOpenRecordset

    End Function
End Class
