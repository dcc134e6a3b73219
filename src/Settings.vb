' Loads and stores per-user settings kept in a Settings table of a password-protected Jet
' database, found at GlobalSubs.FolderPath plus GlobalSubs.DBFileName. Each row pairs a UserName
' and a setting Name with a Type and one value column per type (TBoolean, TString, TInteger,
' TDecimal). GetSettings copies the current user's rows into the shared fields at the bottom of
' the class, and first clones the 'Default' user's rows when the user has none. SaveSettings
' writes one value back, either by updating the user's row or by adding a row typed like the
' matching Default row. The fields are Public Shared, so any code reads them without an instance.
Option Explicit On
Option Strict Off
Imports ADODB

Public Class Settings
    ''' <summary>
    ''' Reads every Settings row of GlobalSubs.Username and assigns each recognised Name to its
    ''' shared field, or seeds the user's rows from the 'Default' rows on first use.
    ''' </summary>
    Public Shared Sub GetSettings()
        ' A failing statement is skipped and the next one runs, so a failed conversion leaves that
        ' one setting at its previous value while the loop continues.
        On Error Resume Next
        Dim myConnection, myConnectionExe As New Connection
        Dim mySettings As New Recordset
        Dim myCommand As New Command, qryAddSettings As String
        ' Doubling single quotes keeps the user name inside the SQL literal, so a name like a'b
        ' becomes 'a''b'.
        qryAddSettings = "select * from Settings where Settings.UserName = '" & Replace(GlobalSubs.Username, "'", "''") & "'"
        myConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        myConnection.Open()
        ' A static cursor is used so that RecordCount gives the real row count, which the branch
        ' below depends on; a forward-only cursor can report -1.
        mySettings.Open(qryAddSettings, myConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' No rows means this user has no settings yet.
        If mySettings.RecordCount = 0 Then
            ' The read connection is closed before a separate connection is opened for the insert
            ' transaction.
            mySettings.Close()
            myConnection.Close()

            myConnectionExe.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            myConnectionExe.Open()
            myConnectionExe.BeginTrans()
            myCommand.ActiveConnection = myConnectionExe
            ' INSERT ... SELECT copies every 'Default' row with its Type and all value columns,
            ' swapping in the current user name. The shared fields are not filled in this call, so
            ' they keep their current values until the next GetSettings call reads the copied
            ' rows.
            myCommand.CommandText = "INSERT INTO Settings (UserName, Name, TBoolean, TString, TInteger, TDecimal, Type) Select '" & Replace(GlobalSubs.Username, "'", "''") & "', Settings.Name, Settings.TBoolean, Settings.TString, Settings.TInteger, Settings.TDecimal, Settings.Type From Settings where Settings.UserName= 'Default'"
            myCommand.Execute()
            ' Commit only while the connection is still open.
            If myConnectionExe.State = ObjectStateEnum.adStateOpen Then
                myConnectionExe.CommitTrans()
                myConnectionExe.Close()
            Else
                'ERROR
            End If
        Else
            If mySettings.RecordCount > 0 Then
                mySettings.MoveFirst()
                ' Each row's Name selects one field, and the value is taken from the column
                ' matching that field's type. Rows with an unrecognised Name are ignored, and if a
                ' Name occurs twice the later row wins. A null value makes CBool, CInt or CStr
                ' fail, which the error mode above skips.
                Do Until mySettings.EOF
                    If mySettings.Fields("Name").Value = "ExcludeZeros" Then
                        ExcludeZeros = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "AutoRefresh" Then
                        AutoRefresh = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "ShowAsCurr" Then
                        ShowAsCurr = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "Decimals" Then
                        ' Decimals is an integer count, so it is read from TInteger, not TDecimal.
                        Decimals = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "Enable3D" Then
                        Enable3D = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "VersionUpdate" Then
                        VersionUpdate = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "Statusbar" Then
                        Statusbar = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "Toolbar" Then
                        Toolbar = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "UseCurrMthAs" Then
                        UseCurrMthAs = CStr(mySettings.Fields("TString").Value)
                    ElseIf mySettings.Fields("Name").Value = "ReportNumAlignment" Then
                        ReportNumAlignment = CStr(mySettings.Fields("TString").Value)
                    ElseIf mySettings.Fields("Name").Value = "Level1Color" Then
                        Level1Color = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "Level1FontColor" Then
                        Level1FontColor = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "Level2Color" Then
                        Level2Color = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "Level2FontColor" Then
                        Level2FontColor = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "Level3Color" Then
                        Level3Color = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "Level3FontColor" Then
                        Level3FontColor = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "Level4Color" Then
                        Level4Color = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "Level4FontColor" Then
                        Level4FontColor = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "PLCalcColor" Then
                        PLCalcColor = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "PLCalcFontColor" Then
                        PLCalcFontColor = CInt(mySettings.Fields("TInteger").Value)
                    ElseIf mySettings.Fields("Name").Value = "ShowInfo" Then
                        ShowInfo = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "AutoOrderNo" Then
                        AutoOrderNo = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "AutoInvoiceNo" Then
                        AutoInvoiceNo = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "SOFolder" Then
                        ' A null or empty folder falls back to Dir, the user's Documents path, so
                        ' SOFolder is never left empty when its row exists.
                        If IsDBNull(mySettings.Fields("TString").Value) Then
                            SOFolder = Dir
                        ElseIf mySettings.Fields("TString").Value = "" Then
                            SOFolder = Dir
                        Else
                            SOFolder = mySettings.Fields("TString").Value
                        End If
                    ElseIf mySettings.Fields("Name").Value = "SIFolder" Then
                        ' Same fallback to Dir as SOFolder.
                        If IsDBNull(mySettings.Fields("TString").Value) Then
                            SIFolder = Dir
                        ElseIf mySettings.Fields("TString").Value = "" Then
                            SIFolder = Dir
                        Else
                            SIFolder = mySettings.Fields("TString").Value
                        End If
                    ElseIf mySettings.Fields("Name").Value = "ChartType" Then
                        ' No explicit conversion here; Option Strict Off lets the field value be
                        ' converted to String implicitly.
                        ChartType = mySettings.Fields("TString").Value
                    ElseIf mySettings.Fields("Name").Value = "SaveInSOFolder" Then
                        SaveInSOFolder = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "SaveInSIFolder" Then
                        SaveInSIFolder = CBool(mySettings.Fields("TBoolean").Value)
                    ElseIf mySettings.Fields("Name").Value = "ExpandLevel" Then
                        ExpandLevel = CInt(mySettings.Fields("TInteger").Value)
                    End If
                    mySettings.MoveNext()
                Loop
                ' The read connection is closed only in this branch; the seeding branch closed it
                ' earlier.
                mySettings.Close()
                myConnection.Close()
            End If
        End If
        Exit Sub
Err:
        If myConnectionExe.State = ObjectStateEnum.adStateOpen Then
            myConnectionExe.RollbackTrans()
            myConnectionExe.Close()
        End If
    End Sub
    ''' <summary>
    ''' Stores one setting for the current user inside a transaction. The caller supplies the value
    ''' in the optional argument matching the row's Type; the other value arguments are ignored.
    ''' </summary>
    Public Shared Sub SaveSettings(ByVal UserName As String, ByVal Name As String, Optional ByVal BooleanVal As Boolean = True, Optional ByVal StringVal As String = "", Optional ByVal IntegerVal As Integer = 0, Optional ByVal DecimalVal As Decimal = 0)
        ' Any error jumps to Err, which rolls back the transaction so no partial write is kept.
        On Error GoTo Err
        Dim myConnection As New Connection
        Dim mySettings As New Recordset
        Dim myCommand As New Command
        Dim RS As String

        ' The passed UserName is replaced, so the row is always written for GlobalSubs.Username
        ' whatever the caller gave.
        UserName = GlobalSubs.Username

        myConnection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        myConnection.Open()

        ' The lookup and the update or insert share one transaction, so they are committed or
        ' rolled back together.
        myConnection.BeginTrans()
        ' Both keys are quote-doubled the same way as in GetSettings.
        RS = "select * from Settings where Settings.Name ='" & Replace(Name, "'", "''") & "' and Settings.UserName ='" & Replace(UserName, "'", "''") & "'"
        mySettings.Open(RS, myConnection, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If mySettings.RecordCount > 0 Then
            ' Only the column named by Type is written. For example, GetSettings reads Decimals
            ' from TInteger, so a call with IntegerVal:=2 stores 2 when that row's Type is
            ' Integer.
            If mySettings.Fields("Type").Value = "Boolean" Then
                mySettings.Fields("TBoolean").Value = BooleanVal
            ElseIf mySettings.Fields("Type").Value = "String" Then
                mySettings.Fields("TString").Value = StringVal
            ElseIf mySettings.Fields("Type").Value = "Integer" Then
                mySettings.Fields("TInteger").Value = IntegerVal
            ElseIf mySettings.Fields("Type").Value = "Decimal" Then
                mySettings.Fields("TDecimal").Value = DecimalVal
            End If
            mySettings.Update()
        Else
            ' No row exists for this user and Name, so a new one is added with both keys set and
            ' the Type of the 'Default' row with the same Name.
            Dim myDefault As New Recordset
            ' The Type lookup runs on the same connection, so it reads inside the open
            ' transaction.
            myCommand.ActiveConnection = myConnection
            myCommand.CommandText = "select Type from Settings where Settings.Name = ? and Settings.UserName = 'Default'"
            ' The parameter size is the name length plus one, e.g. 8 for "Toolbar".
            myCommand.Parameters.Append(myCommand.CreateParameter("Name", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Len(Name) + 1, Name))
            ' The lookup is opened read-only; it is used only to copy Type onto the new row.
            myDefault.Open(myCommand, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            ' The new row is added through the recordset of the first query, which matched no rows
            ' but is updatable because of its optimistic lock.
            mySettings.AddNew()
            mySettings.Fields("Username").Value = UserName
            mySettings.Fields("Name").Value = Name
            ' If 'Default' has no row with this Name, Type stays unset on the new row.
            If myDefault.RecordCount > 0 Then
                mySettings.Fields("Type").Value = myDefault.Fields("Type").Value
            End If
            myDefault.Close()
            ' Same dispatch as the update branch, using the Type just copied from the Default row.
            If mySettings.Fields("Type").Value = "Boolean" Then
                mySettings.Fields("TBoolean").Value = BooleanVal
                mySettings.Fields("Type").Value = "Boolean"
            ElseIf mySettings.Fields("Type").Value = "String" Then
                mySettings.Fields("TString").Value = StringVal
                mySettings.Fields("Type").Value = "String"
            ElseIf mySettings.Fields("Type").Value = "Integer" Then
                mySettings.Fields("TInteger").Value = IntegerVal
                mySettings.Fields("Type").Value = "Integer"
            ElseIf mySettings.Fields("Type").Value = "Decimal" Then
                mySettings.Fields("TDecimal").Value = DecimalVal
                mySettings.Fields("Type").Value = "Decimal"
            End If
            mySettings.Update()
        End If
        ' The commit happens only while the connection is still open; the recordset is closed
        ' before its connection.
        If myConnection.State = ObjectStateEnum.adStateOpen Then
            myConnection.CommitTrans()
            mySettings.Close()
            myConnection.Close()
        Else
            'ERROR
        End If
        Exit Sub
Err:
        ' On error the open transaction is undone and the connection closed, so neither the update
        ' nor the added row is kept.
        If myConnection.State = ObjectStateEnum.adStateOpen Then
            myConnection.RollbackTrans()
            myConnection.Close()
        Else
            'ERROR
        End If
    End Sub

    ''' <summary>
    ''' Fallback folder used by GetSettings for SOFolder and SIFolder when their stored value is
    ''' null or empty.
    ''' </summary>
    Public Shared Dir As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    Public Shared CurrYear As String = "2015"

    ''' <summary>
    ''' Fields with a matching Name branch in GetSettings are loaded from the database. The others,
    ''' such as ShowTotal, ShowBW or DefaultView, keep the values set in this class unless other
    ''' code assigns them.
    ''' </summary>
    Public Shared ExcludeZeros As Boolean
    Public Shared AutoRefresh As Boolean
    Public Shared ShowTotal As Boolean
    Public Shared ShowAsCurr As Boolean
    Public Shared Decimals As Integer
    Public Shared ShowBW As Boolean
    Public Shared OrangeRed As Integer
    Public Shared UseCurrYear As Boolean
    Public Shared Enable3D As Boolean
    Public Shared ChartType As String
    Public Shared Statusbar As Boolean
    Public Shared Toolbar As Boolean
    Public Shared VersionUpdate As Boolean
    Public Shared UseCurrMth As Boolean
    Public Shared UseCurrMthAs As String
    Public Shared DefaultView As String
    Public Shared ReportNumAlignment As String
    Public Shared Level1Color As Integer
    Public Shared Level2Color As Integer
    Public Shared Level3Color As Integer
    Public Shared Level4Color As Integer
    Public Shared Level1FontColor As Integer
    Public Shared Level2FontColor As Integer
    Public Shared Level3FontColor As Integer
    Public Shared Level4FontColor As Integer
    Public Shared PLCalcColor As Integer
    Public Shared PLCalcFontColor As Integer
    Public Shared SelectedAcc As String
    Public Shared SelectedAccID As Long
    Public Shared CreateNewfromAccSelect As Boolean
    Public Shared ShowAccID As Boolean
    ''' <summary>
    ''' Starts True, unlike ShowInfo, which GetSettings loads from the table.
    ''' </summary>
    Public Shared ShowInfoPnl As Boolean = True
    Public Shared FromAccSelection As Boolean
    Public Shared ShowInfo As Boolean
    Public Shared Period1 As Integer
    Public Shared Back1 As String
    Public Shared Back2 As String
    Public Shared Back3 As String
    Public Shared AutoOrderNo As Boolean
    Public Shared AutoInvoiceNo As Boolean
    Public Shared SaveInSOFolder As Boolean
    Public Shared SaveInSIFolder As Boolean
    ''' <summary>
    ''' After GetSettings these hold either the stored path or Dir; they stay Nothing only if no
    ''' SOFolder or SIFolder row was read.
    ''' </summary>
    Public Shared SOFolder As String
    Public Shared SIFolder As String
    Public Shared FromForm As Form
    Public Shared EntryType As String
    Public Shared SearchTxt As String
    Public Shared NewfromAccSelect As String
    Public Shared AccRequestor As String
    Public Shared ExpandLevel As Integer

End Class
