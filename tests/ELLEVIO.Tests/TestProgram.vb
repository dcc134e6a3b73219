Imports ELLEVIO

''' <summary>
''' Puts the program in the state a user's start leaves it in: a blank database configured in a
''' folder of the test's own (as Database Configuration leaves it), then Main_Frm shown.
''' The version check is pointed at a closed port of this machine.
''' </summary>
Public Module TestProgram
    Friend ReadOnly Property Forms As Global.ELLEVIO.My.MyProject.MyForms
        Get
            Return Global.ELLEVIO.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Closes every window of the program, as Windows ▸ Close All and exit do.</summary>
    Public Sub CloseAll()
        GlobalSubs.CloseForVerUpdate = True
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.ShowInTaskbar OrElse f.MdiParent IsNot Nothing OrElse TypeOf f Is Main_Frm Then
                f.Close()
                f.Dispose()
            End If
        Next
        ' Windows shown as dialogs are only hidden when closed: dispose every default instance, so
        ' that none is left for the finalizers at the end of the run.
        For Each field In Forms.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
            Dim f = TryCast(field.GetValue(Forms), Form)
            If f IsNot Nothing Then f.Dispose()
        Next
        GlobalSubs.CloseForVerUpdate = False
        UI.Pump()
        UI.Messages.Clear()
    End Sub

    ''' <summary>Starts on a fresh database and returns its folder (FolderPath).</summary>
    Public Function StartWithDatabase() As String
        CloseAll()
        GlobalSubs.URL = "http://127.0.0.1:9"
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "ellevio-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir & "/ETARDB")
        IO.File.Copy(Application.StartupPath & "/ELLEVIO.mdb", dir & "/ETARDB/ELLEVIO.mdb")
        IO.File.Copy(Application.StartupPath & "/SCS_Main.mdb", dir & "/ETARDB/SCS_Main.mdb")
        IO.File.WriteAllText(dir & "/ConnString.txt", dir & vbNewLine)
        GlobalSubs.LocalFolderPath = dir
        Forms.Main_Frm.Show()
        UI.Pump()
        Return GlobalSubs.FolderPath
    End Function

    ''' <summary>Runs a query on the test's database and returns the first column of each row.</summary>
    Public Function Query(ByVal sql As String) As List(Of Object)
        Dim cnn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName
        cnn.Open()
        rs.Open(sql, cnn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Dim values As New List(Of Object)
        Do Until rs.EOF
            values.Add(rs.Fields(0).Value)
            rs.MoveNext()
        Loop
        rs.Close()
        cnn.Close()
        Return values
    End Function

    ''' <summary>Runs an INSERT, UPDATE or DELETE on the test's database, with ? parameters.</summary>
    Public Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cnn As New ADODB.Connection
        Dim cmd As New ADODB.Command
        cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName
        cnn.Open()
        cmd.ActiveConnection = cnn
        cmd.CommandText = sql
        For Each v In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
        Next
        cmd.Execute()
        cnn.Close()
    End Sub
End Module
