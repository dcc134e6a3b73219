' Stand-in for ADODB.Connection: opens the Jet "Data Source" file, which is a SQLite database.
' All Connections on one file share one SQLite connection, so several of them can hold open
' transactions at once; each BeginTrans becomes a SQLite savepoint when its Connection first writes
' (so a BeginTrans that is never ended, but wrote nothing, holds nothing open).
Imports System.IO
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Class Connection
        Public Property ConnectionString As String = ""
        Friend Db As Database
        Friend Recordsets As New List(Of Recordset)
        Private TransLevel As Integer
        Friend Unstarted As Integer     ' levels begun that have no savepoint yet

        Public ReadOnly Property State As Integer
            Get
                Return If(Db Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If Db IsNot Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim source As String = Nothing
            For Each part In Me.ConnectionString.Split(";"c)
                Dim eq = part.IndexOf("="c)
                If eq > 0 AndAlso part.Substring(0, eq).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then source = part.Substring(eq + 1).Trim()
            Next
            If String.IsNullOrEmpty(source) Then Throw New ArgumentException("The connection string names no Data Source.")
            Db = Database.Attach(source)
        End Sub

        Public Sub Close()
            If Db Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            For Each rs In Recordsets.ToArray()
                rs.Close()
            Next
            While TransLevel > 0
                RollbackTrans()
            End While
            Db.Detach()
            Db = Nothing
        End Sub

        Friend Function OpenDb() As Database
            If Db Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Return Db
        End Function

        Public Function BeginTrans() As Integer
            OpenDb()
            TransLevel += 1
            Unstarted += 1
            Return TransLevel
        End Function

        Public Sub CommitTrans()
            EndTrans(True)
        End Sub

        Public Sub RollbackTrans()
            EndTrans(False)
        End Sub

        Private Sub EndTrans(commit As Boolean)
            If TransLevel = 0 Then Throw New InvalidOperationException("No transaction is active.")
            TransLevel -= 1
            If Unstarted > 0 Then
                Unstarted -= 1
            Else
                OpenDb().Finish(Me, commit)
            End If
        End Sub
    End Class

    ' One database file opened through SQLite, shared by every Connection opened on it.
    Friend Class Database
        Private Shared ReadOnly Files As New Dictionary(Of String, Database)(StringComparer.Ordinal)
        Private Shared Counter As Integer
        Private ReadOnly Key As String
        Private ReadOnly Sqlite As SqliteConnection
        Private Users As Integer
        ' Open savepoints, innermost last: the Connection that began each, its name, and whether
        ' that Connection has already committed it.
        Private ReadOnly Marks As New List(Of Mark)

        Private Class Mark
            Friend Owner As Connection
            Friend Name As String
            Friend Committed As Boolean
        End Class

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(InstrFunction))
            SqliteFunction.RegisterFunction(GetType(MonthFunction))
            SqliteFunction.RegisterFunction(GetType(JetTypeFunction))
        End Sub

        Private Sub New(path As String)
            Key = path
            Sqlite = New SqliteConnection("Data Source=" & path & ";FailIfMissing=True")
            Sqlite.Open()
            ' Every row written to a table gets its typed columns converted by jettype, as Jet
            ' converts what INSERT and UPDATE write; the triggers are temporary, so the file keeps none.
            Dim tables As New List(Of String)
            Using cmd = NewCommand("SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%'", Nothing), r = cmd.ExecuteReader()
                While r.Read()
                    tables.Add(r.GetString(0))
                End While
            End Using
            Dim triggers As New List(Of String)
            For Each t In tables
                Dim sets As New List(Of String)
                Using cmd = NewCommand("PRAGMA table_info(""" & t & """)", Nothing), r = cmd.ExecuteReader()
                    While r.Read()
                        Dim k = Kind(Convert.ToString(r.GetValue(2)))
                        If k <> "" AndAlso k <> "TEXT" Then sets.Add(String.Format("""{0}"" = jettype(""{0}"", '{1}')", r.GetString(1), k))
                    End While
                End Using
                If sets.Count = 0 Then Continue For
                For Each ev In {"INSERT", "UPDATE"}
                    triggers.Add(String.Format("CREATE TEMP TRIGGER ""jet_{1}_{0}"" AFTER {1} ON ""{0}"" BEGIN UPDATE ""{0}"" SET {2} WHERE rowid = NEW.rowid; END", t, ev, String.Join(", ", sets)))
                Next
            Next
            If triggers.Count > 0 Then Execute(String.Join("; ", triggers))
        End Sub

        ' Jet paths mix "\" and "/" ("/x/ETARDB\ELLEVIO.mdb"); Jet fails on a missing file.
        Friend Shared Function Attach(source As String) As Database
            Dim p = source.Replace("\"c, "/"c)
            While p.Contains("//")
                p = p.Replace("//", "/")
            End While
            p = Path.GetFullPath(p)
            If Not File.Exists(p) Then Throw New FileNotFoundException("Could not find file '" & p & "'.", p)
            Dim db As Database = Nothing
            If Not Files.TryGetValue(p, db) Then
                db = New Database(p)
                Files(p) = db
            End If
            db.Users += 1
            Return db
        End Function

        Friend Sub Detach()
            Users -= 1
            If Users = 0 Then
                Sqlite.Close()
                Files.Remove(Key)
            End If
        End Sub

        Friend Function NewCommand(sqlText As String, args As IEnumerable(Of Object)) As SqliteCommand
            Dim cmd = Sqlite.CreateCommand()
            cmd.CommandText = sqlText
            If args IsNot Nothing Then
                For Each a In args
                    cmd.Parameters.Add(New SqliteParameter With {.Value = a})
                Next
            End If
            Return cmd
        End Function

        Friend Function Execute(sqlText As String, Optional args As IEnumerable(Of Object) = Nothing) As Integer
            Using cmd = NewCommand(sqlText, args)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ' A write through owner: its begun transactions start here.
        Friend Function Write(owner As Connection, sqlText As String, Optional args As IEnumerable(Of Object) = Nothing) As Integer
            While owner.Unstarted > 0
                Counter += 1
                Dim name = "jet" & Counter
                Execute("SAVEPOINT " & name)
                Marks.Add(New Mark With {.Owner = owner, .Name = name})
                owner.Unstarted -= 1
            End While
            Return Execute(sqlText, args)
        End Function

        ' Commit only marks the owner's savepoint; savepoints are released (and the outermost one
        ' commits) once every savepoint above them is finished. A rollback undoes the owner's
        ' savepoint and everything done after it, including other Connections' work.
        Friend Sub Finish(owner As Connection, commit As Boolean)
            Dim i = Marks.FindLastIndex(Function(m) m.Owner Is owner AndAlso Not m.Committed)
            If i >= 0 Then
                If commit Then
                    Marks(i).Committed = True
                Else
                    Execute("ROLLBACK TO " & Marks(i).Name)
                    Execute("RELEASE " & Marks(i).Name)
                    Marks.RemoveRange(i, Marks.Count - i)
                End If
            End If
            While Marks.Count > 0 AndAlso Marks(Marks.Count - 1).Committed
                Execute("RELEASE " & Marks(Marks.Count - 1).Name)
                Marks.RemoveAt(Marks.Count - 1)
            End While
        End Sub
    End Class

End Namespace
